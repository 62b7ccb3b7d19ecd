''' <summary>
''' Builds an underwire bra pattern in the active CAD drawing from udtMeas, udtSetting and udtStyle.
''' UnderwireBraBase drives it. It derives the dart point and the chest, shoulder, centre-front,
''' centre-back and side-seam points into the module fields, and balances the seam total against
''' BustCurve. It then calls the centre piece, upper cup, lower cup, back band and strap routines in
''' that order, before scaling, seaming and separating pieces by layer number. The drawing routines
''' read those shared fields and overwrite some in place, so each depends on the ones run before it.
''' ShapeTemplate repeats the geometry and overlays every cup-shape curve.
''' </summary>
Module modBraStyles

    ''' <summary>
    ''' Set to udtMeas.BraBustPt in CalcBraWaistDartAngle and CalcBraBodiceSideBustDart. It gives
    ''' WaistRight its X offset and is subtracted from the front waist to size the side-waist slide.
    ''' </summary>
    Dim Cwd As Double
    ''' <summary>
    ''' Dart leg length in CalcBraWaistDartAngle and CalcBraBodiceSideBustDart. In the latter it is
    ''' the SideTop distance, later lengthened by BustAdj/2.
    ''' </summary>
    Dim DartLength As Double

    ''' <summary>
    ''' The module copy is written only by CalcBraWaistDartAngle; GetBraChest works on a local of
    ''' the same name.
    ''' </summary>
    Dim ChestDiff As Double
    Dim StrapWidth As Double
    Dim StrapLength As Double
    ''' <summary>
    ''' X carries one of the BraStretchReduction settings and Y is held at 1 for every
    ''' ScaleSelectedPieces call.
    ''' </summary>
    Dim ScalePoint As Point2d
    ''' <summary>
    ''' Both seam lengths are rounded to one decimal. The diagonal cup routines compare them and
    ''' keep bowing their curves until the upper and lower seams pass each other.
    ''' </summary>
    Dim UpperBustSeamLength As Double
    Dim LowerBustSeamLength As Double
    Dim HorizontalDartAngle As Double
    Dim CFDartAngle As Double
    ''' <summary>
    ''' Angle at FUDartPoint between UFSSMid and LFSSMid. It is set by the diagonal upper cup and
    ''' the back band routines, and read by GetLowerBustlineSeamLength and DrawBraLowerCupDiagonal
    ''' to turn LtDiagBottom.
    ''' </summary>
    Dim SSDartAngle As Double
    Dim MidLtDiagTop As Point2d
    Dim MidLtDiagBottom As Point2d
    Dim MidRtDiagBottom As Point2d
    Dim RtDiagBottom As Point2d
    Dim LtDiagTop As Point2d
    Dim LtDiagBottom As Point2d
    ''' <summary>
    ''' Centre-piece points left by DrawBraCenterPiece. Their height difference is reused by both
    ''' back band routines to place WaistLeft.
    ''' </summary>
    Dim CPCfUpperMid As Point2d
    Dim CPMidRtWireCurve As Point2d
    Dim CPWaistRight As Point2d
    ''' <summary>
    ''' Written only by GetLowerBustlineSeamLength. Each drawing routine declares a local
    ''' BustSeamAdj that shadows this field.
    ''' </summary>
    Dim BustSeamAdj As Double
    ''' <summary>
    ''' Signed share of the seam-total mismatch in UnderwireBraBase; ShapeTemplate uses its own
    ''' local instead.
    ''' </summary>
    Dim CurveAdj As Double
    ''' <summary>
    ''' Set to the front shoulder midpoint by the base routines. The upper cup routines declare a
    ''' local FStrapPt, so their strap construction leaves this one unchanged.
    ''' </summary>
    Dim FStrapPt As Point2d
    Dim BStrapPt As Point2d
    ''' <summary>
    ''' Strap width widened by its BraStretchReduction0 share, e.g. 0.5 with 0.2 gives 0.6.
    ''' </summary>
    Dim dStrapWidthAdj As Double
    Dim Cb As Double
    ''' <summary>
    ''' Upper and lower ends of the side seam at the bust. Both equal FSSMid when the seam total is
    ''' within 1/4 of BustCurve, and they are pulled apart by CurveAdj otherwise.
    ''' </summary>
    Dim UFSSMid As Point2d
    Dim LFSSMid As Point2d
    ''' <summary>
    ''' Arc length CFLowerMid to WaistRight measured at the end of UnderwireBraBase. The centre
    ''' piece uses it to place CPWaistRight, and cup routines use half of it for band marks.
    ''' </summary>
    Dim RtWireCurveLength As Double
    ''' <summary>
    ''' Arc length LFSSMid to WaistLeft from UnderwireBraBase. The back band routines place
    ''' WaistLeft along this length, and the lower cup routines use it for band marks.
    ''' </summary>
    Dim LtWireCurveLength As Double
    Dim BWaistDartAngle As Double
    Dim BWaistRight As Point2d
    Dim BWaistLeft As Point2d
    Dim BDartPoint As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim SideDartAngle As Double
    Dim WaistDartAngle As Double
    Dim ShoulderDartAngle As Double
    Dim SideTop As Point2d
    Dim SideBottom As Point2d
    Dim WaistLeft As Point2d
    Dim WaistRight As Point2d
    Dim FWaist As Double
    Dim BChest As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim FChest As Double
    ''' <summary>
    ''' Half of the Cb value in use. The base routines take it from CalcNeckline, while
    ''' CalcBraBodiceSideBustDart and CalcBraWaistDartAngle take it from udtMeas.Cb.
    ''' </summary>
    Dim Depth As Double
    Dim BWaist As Double
    Dim SideWaist As Point2d
    ''' <summary>
    ''' Bust dart apex from GetFrontBraDartPoint, shifted BraCfWidth/2 in X by the base routines.
    ''' Nearly every rotation and Locate in the module pivots on it.
    ''' </summary>
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    ''' <summary>
    ''' Turn applied to the centre piece about its top corner; see DrawBraCenterPiece.
    ''' </summary>
    Dim dAngle As Double
    Dim CbWaist As Double
    ''' <summary>
    ''' Back dart width from BraBackDartWidth. It also fixes where BDartPoint and the back waist
    ''' legs sit relative to the CB line.
    ''' </summary>
    Dim BWaistDart As Double
    Dim ArmDepth As Point2d
    Dim BustAdj As Double
    ''' <summary>
    ''' Distance from centre front (X = 0) to the centre-back line; CBTop and CBBottom are placed at
    ''' X = -nBodyWidth.
    ''' </summary>
    Dim nBodyWidth As Double
    Dim MidBustCurve As Point2d
    Dim MidLtWireCurve As Point2d
    Dim MidRtWireCurve As Point2d
    Dim MidLtBustCurve As Point2d
    Dim MidRtBustCurve As Point2d
    Dim RtWireCurve As Point2d
    Dim LtWireCurve As Point2d
    Dim CfTop As Point2d
    Dim CFBottom As Point2d
    Dim CfMid As Point2d
    ''' <summary>
    ''' CFUpperMid and CFLowerMid start on the dart level at X = 0. The seam balance and the cup
    ''' routines then move them separately, the upper one for the upper cup and the lower one for
    ''' the lower cup.
    ''' </summary>
    Dim CFUpperMid As Point2d
    Dim CFLowerMid As Point2d
    Dim CBTop As Point2d
    Dim CBBottom As Point2d
    Dim SSTop As Point2d
    Dim SSBottom As Point2d
    Dim FSSTop As Point2d
    Dim FSSBottom As Point2d
    Dim FSSMid As Point2d
    Dim CurveLength1 As Double
    Dim CurveLength2 As Double
    Dim CurveLength3 As Double
    Dim CurveLength4 As Double

    ''' <summary>
    ''' Every step below writes module fields the next steps read, so reordering the calls changes
    ''' the geometry. On an exception the error goes to GeneralError with this method's name, and
    ''' nothing here removes pieces already drawn.
    ''' </summary>
    Friend Sub UnderwireBraBase()

        Try

            ' Layer 0 with colUFront holds the upper cup. The layer numbers chosen in this module
            ' are the same numbers passed later to ScaleSelectedPieces, AddSeams and
            ' SeparatePieces.
            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            ' Adjustment to FBust for larger cup sizes over the
            ' bust/under bust.
            BraBustCupAdjustment(BustAdj)

            ' Adjust Dart Point toward CF because underwire support
            ' point is higher
            GetFrontBraDartPoint(FUDartPoint)

            ' Calculate new FChest, BChest
            GetBraChest(FChest, BChest)

            ' CALCULATE FWaist, BWaist
            GetWaist(FWaist, BWaist)

            ' Calculate front and back neckline
            CalcNeckline(Cb)

            ' Obtain neckline and shoulder points for calculation
            ' of the dart and the garment length
            CalcNeckShoulderPoints(BustAdj)

            ' Calculate Depth, CbWaist 
            Depth = Cb / 2
            ' Depth comes from the Cb filled by CalcNeckline, so CbWaist is 1 plus half the gap
            ' between that Cb and udtMeas.Cb; e.g. 16 and 15 give 8 + 1 - 7.5 = 1.5.
            CbWaist = Depth + 1 - udtMeas.Cb / 2

            ' Adjust dart point to the diagonal
            FUDartPoint.X += udtSetting.BraCfWidth / 2

            ' Obtain width of sidebody at the bustline
            BWaistDart = BraBackDartWidth()

            ' Calculate front and back strap points on the shoulder
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            ' The front strap length runs from the shifted dart point to the front shoulder
            ' midpoint, so it has to follow the BraCfWidth/2 shift.
            udtSetting.FStrapLength = LINELENGTH(FUDartPoint, FStrapPt)

            ' BStrapPt is the back shoulder midpoint. The back strap length is later measured from
            ' BDartPoint to it, once BDartPoint exists.
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            ' Calculate SideBody, side dart angle, side waist, armdepth points
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)
            ' CalcBraBodiceSideBustDart leaves ArmDepth.X at -FChest as computed by GetBraChest,
            ' but its inner call to CalcBraWaistDartAngle resets BChest to (UnderBust + 4)/4. So
            ' FChest 9 with UnderBust 32 gives 9 + 9 = 18, putting the CB line at X = -18.
            nBodyWidth = -(ArmDepth.X - BChest)

            ' If waist point is in CF dart area, adjust to clear dart
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            ' Adjust shoulder point to clear CF dart
            ' Set shoulder point tapes at shoulder strap point
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            ' ShoulderRight starts at the front shoulder midpoint, and ShoulderLeft is that leg
            ' turned about the dart point by SideDartAngle. ShoulderRight is then re-placed at
            ' BraHeight from the dart point.
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)

            ' Adjust shoulder point for underarm dart
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            ' ShoulderLeft is rebuilt from the shortened ShoulderRight, so both shoulder legs have
            ' the same length from the dart point.
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Centered underarm dart
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' Each leg is then turned by a quarter of SideDartAngle, in opposite directions, and
            ' ShoulderDartAngle is measured afterwards from the two results. DrawBraUpperCup later
            ' turns CfTop and CFUpperMid by that angle.
            LinePt(FUDartPoint, ShoulderRight, LegLength, -SideDartAngle / 4, ShoulderRight)

            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle / 4, ShoulderLeft)

            ' Calculate shoulder dart angle
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            ' Calculate CfTop, CFBottom, CfMid
            CfTop.X = 0
            ' Centre front lies on X = 0, with BraCfHeight split evenly about the dart level; a
            ' dart Y of 6 and height 2 give CfTop Y 7 and CFBottom Y 5.
            CfTop.Y = FUDartPoint.Y + udtSetting.BraCfHeight / 2
            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - udtSetting.BraCfHeight / 2
            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y
            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y
            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            ' Calculate CB points for band sew to strap
            CBTop.X = -nBodyWidth
            ' The CB band runs from 1/2 above the dart level down to BraCbHeight + BraBand - 1/2
            ' below it; BraCbHeight 3 and BraBand 1 put CBBottom 3.5 below.
            CBTop.Y = FUDartPoint.Y + 1 / 2
            CBBottom.X = -nBodyWidth
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight + udtSetting.BraBand - 1 / 2)

            ' Calculate back waist dart with the same adjustments as
            ' front body
            BDartPoint.X = -(nBodyWidth - 3 - BWaistDart / 2)
            ' The back dart is centred 3 + BWaistDart/2 in from the CB line. With nBodyWidth 18
            ' and BWaistDart 0.5, BWaistLeft.X = -15, BWaistRight.X = -14.5 and BDartPoint.X =
            ' -14.75, with BDartPoint 1 above the dart level and both legs on Y = 0.
            BDartPoint.Y = FUDartPoint.Y + 1
            BWaistRight.X = -(nBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0
            BWaistLeft.X = -(nBodyWidth - 3)
            BWaistLeft.Y = 0

            ' Calculate Back Strap Length
            udtSetting.BStrapLength = LINELENGTH(BDartPoint, BStrapPt)

            ' Calculate back waist dart angle
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            ' The measured angle is doubled, and each leg is turned by half of the doubled value
            ' in opposite directions, then cut to BraCbHeight + 1/4. The angle is measured again
            ' from the final legs, and that value later turns CBTop and CBBottom.
            BWaistDartAngle *= 2
            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, BWaistDartAngle / 2, BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 1 / 4, BWaistRight)
            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 1 / 4, BWaistLeft)
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            '------------------------------ Sidebody & Shoulder Point
            dpP0.X = ArmDepth.X
            ' dpP0 and dpP1 form a vertical reference at ArmDepth.X, 1 above and 1 below the dart
            ' level. FindInt takes it with the CBTop–BDartPoint line to give SSTop, and SSBottom
            ' lies BraCbHeight + 1/2 from SSTop toward dpP1.
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            Call FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)
            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 1 / 2, SSBottom)
            ' A second vertical reference at X = -(BustMound - BraCfWidth/2) gives FSSTop on the
            ' SSTop–ShoulderLeft line; BustMound 8 with BraCfWidth 1 gives X = -7.5.
            dpP0.X = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.Y = FUDartPoint.Y
            dpP1.X = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP1.Y = FUDartPoint.Y - 1
            Call FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)
            ' FSSTop and a point 5 below it form a vertical through FSSTop. FSSBottom is taken
            ' from it and the SSBottom–WaistLeft line, then shifted +0.375 in X.
            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5
            Call FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)
            FSSBottom.X = FSSBottom.X + 0.375
            ' FSSTop is raised by BraUnderarmHeight only after FSSBottom was found from its old
            ' position. FSSMid then comes from the horizontal through the dart point and the new
            ' FSSTop–FSSBottom side seam.
            FSSTop.Y = FSSTop.Y + udtSetting.BraUnderarmHeight
            dpP0.X = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.Y = FUDartPoint.Y
            Call FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            ' Lengthen back bodyside waist dart point
            LegLength = LINELENGTH(BDartPoint, CBTop)
            ' CBTop and CBBottom are turned about BDartPoint by the final back dart angle, keeping
            ' their distances from it.
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)
            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            '-------------------------------------------------------------------
            ' Calculate lengths of the arcs
            CurveLength1 = LINELENGTH(FSSTop, FSSMid)
            Locate(WaistLeft, FSSBottom, 1 / 4, MidLtWireCurve)
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)
            Locate(WaistRight, CFBottom, 1 / 4, MidRtWireCurve)
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)
            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight

            ' A mismatch under 1/4 either way keeps FSSMid as both seam ends. Otherwise a quarter
            ' of the signed mismatch is applied: 12.5 against a BustCurve of 11.5 gives CurveAdj
            ' 0.25, while 11 against 12 gives -0.25, which moves every adjusted point the opposite
            ' way.
            If (Math.Abs(CurveLength4 - udtMeas.BustCurve)) < 1 / 4 Then

                UFSSMid.X = FSSMid.X
                UFSSMid.Y = FSSMid.Y
                LFSSMid.X = FSSMid.X
                LFSSMid.Y = FSSMid.Y

            ElseIf Math.Abs(CurveLength4 - udtMeas.BustCurve) >= 1 / 4 Then

                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 4

                ' FSSTop is nudged 0.15 toward FSSMid, then UFSSMid moves CurveAdj toward FSSTop
                ' and CFUpperMid toward CfTop. LFSSMid, CFLowerMid and both waist points move
                ' CurveAdj along their wire arcs, so the upper and lower seam ends separate.
                Locate(FSSTop, FSSMid, 0.15, FSSTop)
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid)
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid)
                ' CfTop is rebuilt straight above the moved CFUpperMid so the CF edge keeps its
                ' full BraCfHeight.
                CfTop.X = CFUpperMid.X
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid)
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid)
                ' After sliding along its arc, each waist point is set back to BustRadius from the
                ' dart point, so the wire keeps its radius around FUDartPoint.
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight)
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)

            End If

            ' Both wire bow points are rebuilt from the final seam ends and dropped 0.1 in Y
            ' before the two arc lengths are measured into the module fields.
            Locate(WaistLeft, LFSSMid, 1 / 4, MidLtWireCurve)
            MidLtWireCurve.Y -= 0.1

            ' New Right LowerBust seam
            Locate(WaistRight, CFLowerMid, 1 / 4, MidRtWireCurve)
            MidRtWireCurve.Y -= 0.1

            ' Calculate length of the Left Side & Right Lower Bust Seams
            RtWireCurveLength = LENGTHOFARC(CFLowerMid, MidRtWireCurve, WaistRight)
            ' The drawing calls below read these lengths and the shared points as left here.
            ' DrawBraCenterPiece has to precede DrawBraBackFullBand, whose WaistLeft uses the
            ' centre piece's CPCfUpperMid and CPWaistRight.
            LtWireCurveLength = LENGTHOFARC(LFSSMid, MidLtWireCurve, WaistLeft)

            ' Draw Center Piece
            DrawBraCenterPiece()

            ' Draw UCF
            DrawBraUpperCup()

            ' Draw LCF
            DrawBraLowerCupHorizontal()

            'Draw LB
            DrawBraBackFullBand()

            ' Draw Straps
            Straps(ShoulderLeft.Y + udtSetting.BraHeight * 2)

            ' Center Front/Upper Back Expand Flatten
            If udtSetting.BraStretchType0 > 0 Then
                ' Each stretch setting passes one piece number and ScalePoint to
                ' ScaleSelectedPieces. Going by the layers drawn above, piece 0 is the upper cup,
                ' 2 the lower cup, 1 the back band and 6 the centre piece.
                ScalePoint.X = udtSetting.BraStretchReduction0
                ScalePoint.Y = 1
                Call ScaleSelectedPieces(0, dpP0, ScalePoint)
            End If

            ' Lower Cup Expand Flatten
            If udtSetting.BraStretchType1 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction1
                ScalePoint.Y = 1
                Call ScaleSelectedPieces(2, dpP0, ScalePoint)
            End If

            ' Upper Cup Expand Flatten, bra piece 1 to prevent strap twisting
            If udtSetting.BraStretchType2 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction2
                ScalePoint.Y = 1
                Call ScaleSelectedPieces(1, dpP0, ScalePoint)
            End If

            ' Center Piece Expand Flatten
            If udtSetting.BraStretchType4 > 0 Then
                ScalePoint.X = udtSetting.BraStretchReduction4
                ScalePoint.Y = 1
                Call ScaleSelectedPieces(6, dpP0, ScalePoint)
            End If

            ' Seams are added per piece, each with the colour it was drawn in, after all scaling
            ' calls. Piece 3 only has content when back style 2 draws its centre-back part on
            ' layer 3.
            If udtSetting.SeamAll > 0 Then AddSeams(0, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(2, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(6, colUCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(1, colUBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(3, colUSBack, True)

            ' Layer 4 holds the pocket or underlay. Mastectomy and nursing styles move it with
            ' (-12, 5) or (-12, 3) respectively, and mastectomy wins when both flags are set.
            If udtStyle.Mastectomy = True Then

                dpP0.X = -12
                dpP0.Y = 5
                Call SeparatePieces(4, dpP0)
                If udtSetting.SeamAll > 0 Then AddSeams(4, colUSSFront, True)

            ElseIf udtStyle.NursingStyle = True Then

                dpP0.X = -12
                dpP0.Y = 3
                Call SeparatePieces(4, dpP0)
                If udtSetting.SeamAll > 0 Then AddSeams(4, colUSSFront, True)

            End If

            ' Last marking point to set up center pieces
            dpP0.X = 7
            ' Final placement passes (7, 0) for the centre piece, (0, -2) for the upper cup and
            ' (0, -5) for the lower cup; the back band is given (-9, -2) last.
            dpP0.Y = 0
            Call SeparatePieces(6, dpP0)
            dpP0.X = 0
            dpP0.Y = -2
            Call SeparatePieces(0, dpP0)
            dpP0.X = 0
            dpP0.Y = -5
            Call SeparatePieces(2, dpP0)

            ' Piece 7 is the right half drawn by LowerBraCupHorizontalTwoPc on layer 7; it is
            ' separated and seamed only for two cup seams.
            If udtStyle.BraNumCupSeams = 2 Then

                dpP0.X = 5
                dpP0.Y = -6
                Call SeparatePieces(7, dpP0)
                If udtSetting.SeamAll > 0 Then AddSeams(7, colUCBack, True)

            End If

            ' Draw LB
            dpP0.X = -9
            dpP0.Y = -2
            Call SeparatePieces(1, dpP0)

        Catch ex As Exception

            ' GetCurrentMethod inside the Catch yields this method's name for GeneralError.
            Dim strProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
            Call GeneralError(strProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the centre piece on layer 6 from FUDartPoint, WaistRight and RtWireCurveLength left by
    ''' UnderwireBraBase, and measures its bottom band into gdFRBottomBand. It also leaves
    ''' CPCfUpperMid and CPWaistRight for the back band routines.
    ''' </summary>
    Friend Sub DrawBraCenterPiece()

        ' Both band lengths are zeroed first, so a branch that measures neither leaves 0 rather
        ' than a value from an earlier run.
        gdFLBottomBand = 0
        gdFRBottomBand = 0

        ' Draw Center Piece
        gActiveCAD.SetLayer(-1, 6)
        gActiveCAD.SetColor(-1, colUCFront)

        ' udtStyle.BraLowerBand is set to 1 here, so the Select takes Case 1, and later readers of
        ' that style field in the same run also see 1.
        udtStyle.BraLowerBand = 1

        Select Case udtStyle.BraLowerBand

            Case 1
                'Center Piece Bottom is the band
                ' calculate arc length of upper bust seam
                CPCfUpperMid.X = 0
                CPCfUpperMid.Y = FUDartPoint.Y

                ' Draw CF to side stop at Armdepth + 1/4"
                Locate(CPCfUpperMid, WaistRight, 1 / 4, CPMidRtWireCurve)
                ' The wire bow point lies 1/4 from CPCfUpperMid toward WaistRight and is pushed
                ' +0.15 in X. CPWaistRight is then placed RtWireCurveLength along that arc, so the
                ' edge matches the measured right wire.
                CPMidRtWireCurve.X += 0.15

                'adjust curve so it goes through waist point 2
                LocatePtArc(CPCfUpperMid, CPMidRtWireCurve, WaistRight, RtWireCurveLength, CPWaistRight)

                'Find intersection without rotate point function
                Dim Check As Point2d = New Point2d
                Dim dLength1 As Double
                Dim dLength2 As Double
                Dim tmp As Point2d

                ' Check is the top corner of the piece, at half the CF width and one BraCfHeight
                ' above the dart level; it is the pivot for the turn below.
                Check.X = udtSetting.BraCfWidth / 2 'y = mx + b
                Check.Y = CPCfUpperMid.Y + udtSetting.BraCfHeight

                dpP1.X = udtSetting.BraCfWidth / 2
                dpP1.Y = CPWaistRight.Y
                ' dLength1 is the horizontal gap from CPWaistRight to the half-width vertical.
                ' dLength2 adds 1/4 to what remains of half the bust point measurement: BustPoint
                ' 8 with a gap of 2.5 gives 4 - 2.5 + 0.25 = 1.75, which INCHtoRAD turns into
                ' dAngle about Check.
                dLength1 = LINELENGTH(CPWaistRight, dpP1)
                dLength2 = ((udtMeas.BustPoint / 2) - dLength1) + 1 / 4
                dAngle = INCHtoRAD(Check, dpP1, dLength2)

                'rotatePoint
                dpP0.X = 0
                dpP0.Y = CPCfUpperMid.Y + udtSetting.BraCfHeight
                LinePt(Check, dpP0, udtSetting.BraCfWidth / 2, -dAngle, tmp)
                LegLength = LINELENGTH(Check, CPCfUpperMid)

                ' CPCfUpperMid, the bow point and CPWaistRight are each turned by -dAngle about
                ' Check at their own distances, so the wire edge pivots rigidly about the top
                ' corner.
                LinePt(Check, CPCfUpperMid, LegLength, -dAngle, CPCfUpperMid)
                LegLength = LINELENGTH(Check, CPMidRtWireCurve)
                LinePt(Check, CPMidRtWireCurve, LegLength, -dAngle, CPMidRtWireCurve)
                LegLength = LINELENGTH(Check, CPWaistRight)
                LinePt(Check, CPWaistRight, LegLength, -dAngle, CPWaistRight)

                ' tmp becomes the top CF corner, one BraCfHeight above the turned CPCfUpperMid.
                ' The top edge runs from it half the CF width in +X.
                tmp.X = CPCfUpperMid.X
                tmp.Y = CPCfUpperMid.Y + udtSetting.BraCfHeight

                'Draw Upper Bust Seam
                dpP0.X = tmp.X + (udtSetting.BraCfWidth / 2)
                dpP0.Y = tmp.Y
                AddLineBP(tmp, dpP0)
                AddLineBP(tmp, CPCfUpperMid)
                AddArcBP(CPCfUpperMid, CPMidRtWireCurve, CPWaistRight)

                'this is the band waist side
                dpP0.X = CPWaistRight.X
                ' The band side drops twice BraBand from CPWaistRight, e.g. 0.75 gives 1.5. The
                ' bottom curve runs from there through a point 1/4 short of the half width to the
                ' half width at one BraBand below CPWaistRight, and its length becomes
                ' gdFRBottomBand.
                dpP0.Y = CPWaistRight.Y - udtSetting.BraBand * 2 ' double band width
                AddLineBP(CPWaistRight, dpP0)

                'this is the part that sews to the band side
                dpP0.X = CPWaistRight.X
                dpP0.Y = CPWaistRight.Y - udtSetting.BraBand * 2 ' double band width

                dpP1.X = CPCfUpperMid.X + (udtSetting.BraCfWidth / 2) - 1 / 4
                dpP1.Y = CPWaistRight.Y - udtSetting.BraBand

                dpP2.X = CPCfUpperMid.X + (udtSetting.BraCfWidth / 2)
                dpP2.Y = CPWaistRight.Y - udtSetting.BraBand

                AddArcBP(dpP0, dpP1, dpP2)
                gdFRBottomBand = LENGTHOFARC(dpP0, dpP1, dpP2)

                ' A circle marks the CF end of the wire edge and a filled rectangle its band end.
                Call CircleMarking(CPCfUpperMid)
                Call FilledRectangleMarking(CPWaistRight)
                ' Draw CF Marking
                Select Case udtStyle.BraClosure

                    ' dpP0 and dpP1 share one X, so piece 6 is mirrored about the vertical at half
                    ' the CF width, from the top edge down two band widths. A line on that
                    ' vertical then marks the fold down to one band width.
                    Case 1

                        ' Fold top band over as facing for hook and bar
                        ' Mirror whole band 1/2"
                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2

                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y - udtSetting.BraBand * 2
                        Call MirrorPiece(6, dpP0, dpP1)

                        'make line 
                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y - udtSetting.BraBand
                        Call AddLineBP(dpP0, dpP1)

                    ' Hook-and-eye closures get a closed strip 3/8 wide outside the half-width
                    ' line, from the top edge down one band width.
                    Case 2, 4

                        ' This works for hook and eye only
                        ' Facing along CF for hook sew to eye fold

                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2

                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y - udtSetting.BraBand ' just one band width

                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP1.Y = tmp.Y
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP1.Y = CPWaistRight.Y - udtSetting.BraBand ' just one band width
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP0.Y = CPWaistRight.Y - udtSetting.BraBand
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y - udtSetting.BraBand
                        AddLineBP(dpP0, dpP1)
                End Select

                ' This is to flip the CF pattern piece down to bottom portion 
                dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                dpP0.Y = CPWaistRight.Y + 1 / 2

                gsPieceName = "Center Piece"
                Call DrawText(dpP0, 6)

            ' Builds and turns the edge exactly as Case 1; only the bottom edge and the closure
            ' drawing differ.
            Case 2
                'Center Piece Bottom is just upper Bust width
                ' calculate arc length of upper bust seam
                CPCfUpperMid.X = 0
                CPCfUpperMid.Y = FUDartPoint.Y

                ' Draw CF to side stop at Armdepth + 1/4"
                Locate(CPCfUpperMid, WaistRight, 1 / 4, CPMidRtWireCurve)
                CPMidRtWireCurve.X += 0.15

                'adjust curve so it goes through waist point 2
                LocatePtArc(CPCfUpperMid, CPMidRtWireCurve, WaistRight, RtWireCurveLength, CPWaistRight)

                'Find intersection without rotate point function
                Dim Check As Point2d = New Point2d
                Dim dLength1 As Double
                Dim dLength2 As Double
                Dim tmp As Point2d

                Check.X = udtSetting.BraCfWidth / 2 'y = mx + b
                Check.Y = CPCfUpperMid.Y + udtSetting.BraCfHeight

                dpP1.X = udtSetting.BraCfWidth / 2
                dpP1.Y = CPWaistRight.Y
                dLength1 = LINELENGTH(CPWaistRight, dpP1)
                dLength2 = ((udtMeas.BustPoint / 2) - dLength1) + 1 / 4
                dAngle = INCHtoRAD(Check, dpP1, dLength2)

                'rotatePoint
                dpP0.X = 0
                dpP0.Y = CPCfUpperMid.Y + udtSetting.BraCfHeight
                LinePt(Check, dpP0, udtSetting.BraCfWidth / 2, -dAngle, tmp)
                LegLength = LINELENGTH(Check, CPCfUpperMid)
                LinePt(Check, CPCfUpperMid, LegLength, -dAngle, CPCfUpperMid)
                LegLength = LINELENGTH(Check, CPMidRtWireCurve)
                LinePt(Check, CPMidRtWireCurve, LegLength, -dAngle, CPMidRtWireCurve)
                LegLength = LINELENGTH(Check, CPWaistRight)
                LinePt(Check, CPWaistRight, LegLength, -dAngle, CPWaistRight)

                'Draw Upper Bust Seam
                tmp.X = CPCfUpperMid.X + (udtSetting.BraCfWidth / 4)

                Select Case udtStyle.BraClosure
                    Case 1, 2, 4

                        dpP0.X = CPCfUpperMid.X + (udtSetting.BraCfWidth / 2)
                        dpP0.Y = tmp.Y
                        AddLineBP(tmp, dpP0)
                        AddLineBP(tmp, CPCfUpperMid)
                        ' CPWaistRight is moved again to half of RtWireCurveLength along the
                        ' turned arc, so this wire edge is half the measured right wire. The
                        ' bottom edge is then a straight horizontal back to the half width, and
                        ' its length goes to gdFRBottomBand.
                        LocatePtArc(CPCfUpperMid, CPMidRtWireCurve, CPWaistRight, RtWireCurveLength / 2, CPWaistRight)
                        AddArcBP(CPCfUpperMid, CPMidRtWireCurve, CPWaistRight)

                        ' align band waist line to bust CF
                        dpP2.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP2.Y = CPWaistRight.Y
                        AddLineBP(dpP2, CPWaistRight)
                        gdFRBottomBand = LINELENGTH(dpP2, CPWaistRight)

                        Call CircleMarking(CPCfUpperMid)
                        Call FilledRectangleMarking(CPWaistRight)

                End Select
                ' Closure 1 mirrors the piece as in Case 1, labels it 1/2 above CPWaistRight and
                ' runs DrawMarkings down the fold line from the top to CPWaistRight.
                Select Case udtStyle.BraClosure

                    Case 1

                        ' Fold top band over as facing for hook and bar
                        ' Mirror whole band 1/2"
                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2

                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y - udtSetting.BraBand * 2
                        Call MirrorPiece(6, dpP0, dpP1)

                        'this puts the pattern for the band above the band when it is flipped
                        dpP0.X = tmp.X - udtSetting.BraCfWidth / 2
                        ' adjust so last marking piece is top of cup
                        dpP0.Y = CPWaistRight.Y + 1 / 2
                        gsPieceName = "Center Piece"
                        Call DrawText(dpP0, 6)

                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y
                        Call DrawMarkings(dpP0, dpP1)

                    ' Closure 3 only outlines an upright rectangle BraCfWidth wide and BraCfHeight
                    ' tall from X = 0 at the dart level, ignoring the turned edge.
                    Case 3
                        'just draws a rectangle as CF template
                        dpP0.X = 0
                        dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                        dpP1.X = udtSetting.BraCfWidth
                        dpP1.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight
                        dpP1.X = 0
                        dpP1.Y = FUDartPoint.Y

                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = udtSetting.BraCfWidth
                        dpP0.Y = FUDartPoint.Y + udtSetting.BraCfHeight

                        dpP1.X = udtSetting.BraCfWidth
                        dpP1.Y = FUDartPoint.Y
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FUDartPoint.Y

                        dpP1.X = udtSetting.BraCfWidth
                        dpP1.Y = FUDartPoint.Y
                        Call AddLineBP(dpP0, dpP1)

                    ' Closures 2 and 4 mark the half-width line and add the 3/8 facing strip down
                    ' to CPWaistRight, not one band lower as in Case 1.
                    Case 2, 4

                        ' This works for hook and eye only
                        ' Facing along CF for hook sew to eye fold

                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2

                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y
                        Call DrawMarkings(dpP0, dpP1)

                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP1.Y = tmp.Y
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP0.Y = tmp.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP1.Y = CPWaistRight.Y
                        Call AddLineBP(dpP0, dpP1)

                        dpP0.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2 + 3 / 8
                        dpP0.Y = CPWaistRight.Y
                        dpP1.X = CPCfUpperMid.X + udtSetting.BraCfWidth / 2
                        dpP1.Y = CPWaistRight.Y
                        Call AddLineBP(dpP0, dpP1)
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Draws the upper cup on layer 0, plus a pocket on layer 4 for mastectomy styles. It turns the
    ''' shared CfTop and CFUpperMid in place, so a second call would turn them again. It leaves
    ''' MidBustCurve, which DrawBraLowerCupHorizontal uses for its BP label.
    ''' </summary>
    Friend Sub DrawBraUpperCup()

        ' These locals shadow the module fields, so the module FStrapPt from UnderwireBraBase is
        ' left as it was.
        Dim BustSeamAdj As Double
        Dim FStrapPt As Point2d

        ' Both neckline lengths start at 0. A cup style other than 1, 2 or 3 leaves both at 0, and
        ' style 3 sets only gdNecklineElastic.
        gdNecklineElastic = 0
        gdFLTopBand = 0

        LegLength = LINELENGTH(FUDartPoint, CfTop)
        ' CfTop and CFUpperMid are turned about the dart point by -ShoulderDartAngle, keeping
        ' their distances from it.
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)
        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)

        ' BustSeamAdj sets how far from the dart point, toward CFUpperMid, the seam's bow point
        ' sits. Shape 0 takes half of LegLength, 1 three-eighths, 2 a quarter, 3 an eighth and 4
        ' none, which puts the curve through the dart point. LegLength 4 with shape 1 gives 1.5.
        ' An unlisted shape leaves the local at 0, as for 4.
        Select Case udtStyle.BraCupShape

            Case 0
                BustSeamAdj = LegLength * 0.5
            Case 1
                BustSeamAdj = LegLength * 0.375
            Case 2
                BustSeamAdj = LegLength * 0.25
            Case 3
                BustSeamAdj = LegLength * 0.125
            Case 4
                BustSeamAdj = 0

        End Select

        ' Draw Upper Cup Front
        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)
        ' CfTop is put directly above CFUpperMid and re-placed at BraCfHeight from it, so the CF
        ' edge keeps its height after the turn.
        CfTop.X = CFUpperMid.X
        Locate(CFUpperMid, CfTop, udtSetting.BraCfHeight, CfTop)
        AddLineBP(CFUpperMid, CfTop)

        ' Draw Strap
        FStrapPt.X = ShoulderLeft.X + udtSetting.FStrapOffset
        FStrapPt.Y = ShoulderLeft.Y

        FindInt(UFSSMid, CFUpperMid, FUDartPoint, FStrapPt, Int1)
        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, FStrapPt)

        Select Case udtStyle.BraUpperCupStyle

            Case 1 ' Tape Binding

                ' Draw CF Bind
                Locate(CfTop, FStrapPt, 1 / 4, P0)
                P0.Y -= 1 / 20
                AddArcBP(CfTop, P0, FStrapPt)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, FStrapPt)
                ' Draw FLBind
                Locate(FSSTop, FStrapPt, 1 / 4, P0)
                P0.Y -= 1 / 20
                AddArcBP(FSSTop, P0, FStrapPt)
                gdFLTopBand = LENGTHOFARC(FSSTop, P0, FStrapPt)

                ' Draw Top of the LUCF back on top of pattern without offset
                gActiveCAD.SetLayer(-1, 0)
                gActiveCAD.SetColor(-1, colUFront)

            Case 2 ' Top Band Not Bound
                ' Draw LUCF offset from CF and complete the strap but do not bind
                dStrapWidthAdj = udtSetting.StrapWidth + (udtSetting.StrapWidth * udtSetting.BraStretchReduction0)

                Locate(FStrapPt, FUDartPoint, dStrapWidthAdj / 2, P0)
                LinePt(FStrapPt, P0, dStrapWidthAdj / 2, gdRAngle, P0)
                Locate(P0, FStrapPt, dStrapWidthAdj, P1)
                Locate(P0, P1, udtSetting.StrapWidth * 2, P2)
                Locate(P1, P0, udtSetting.StrapWidth * 2, P3)
                Call LinePt(P0, P2, udtSetting.StrapWidth * 2, -gdRAngle, P2)
                Call LinePt(P1, P3, udtSetting.StrapWidth * 2, gdRAngle, P3)
                P3.Y += 1 / 5

                Call AddLineBP(P2, P3)
                ' The neckline arcs end at P2 and P3 rather than at the strap point, each bowing
                ' 1/10 below its 1/4 point.
                Locate(CfTop, P0, 1 / 4, P0)
                P0.Y -= 1 / 10
                AddArcBP(CfTop, P0, P2)

                gdNecklineElastic = LENGTHOFARC(CfTop, P0, P2)

                ' Draw FL side of neckline without binding
                Locate(FSSTop, P1, 1 / 4, P1)
                P1.Y -= 1 / 10
                AddArcBP(FSSTop, P1, P3)
                gdFLTopBand = LENGTHOFARC(FSSTop, P1, P3)

            ' Style 3 draws one arc from CfTop through the strap point to FSSTop, so gdFLTopBand
            ' stays 0.
            Case 3 'no top band at bra top
                AddArcBP(CfTop, FStrapPt, FSSTop)
                gdNecklineElastic = LENGTHOFARC(CfTop, FStrapPt, FSSTop)

        End Select

        ' MidBustCurve sits BustSeamAdj from the dart point toward CFUpperMid and bows the bust
        ' seam. It stays in the module field for later routines.
        Locate(FUDartPoint, CFUpperMid, BustSeamAdj, MidBustCurve)
        AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

        If udtStyle.BraCupShape = 4 Then

            CircleMarking(MidBustCurve)
            gsPieceName = "BP"
            AddTextBP(MidBustCurve, gsPieceName)

        End If

        CircleMarking(CFUpperMid)

        ' A notch 2 along the seam from UFSSMid, with the circle at CFUpperMid and the filled
        ' circle at UFSSMid, marks the bust seam for matching to the lower cup.
        LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P1)
        CircleMarking(P1)
        AddLineBP(UFSSMid, FSSTop)

        ' Add centerline markings
        FilledCircleMarking(UFSSMid)

        ' The DOGS marking runs between a point 1 below CfTop and one 1 below and 1 right of
        ' FSSTop. The first end is pulled 1.5 toward the second, then the second 1 back toward it.
        P0.X = CfTop.X
        P0.Y = CfTop.Y - 1

        P1.X = FSSTop.X + 1
        P1.Y = FSSTop.Y - 1

        Locate(P0, P1, 1.5, P0)
        Locate(P1, P0, 1, P1)

        Call DrawDOGS(P0, P1)

        ' Add text on CF
        dpP0.X = FUDartPoint.X - 1
        dpP0.Y = UFSSMid.Y + 1 + 1 / 2
        gsPieceName = "Upper Cup"
        Call DrawText(dpP0, 0)

        dpP0.X = UFSSMid.X
        dpP0.Y = CFUpperMid.Y
        ' AlignPieces gets piece 0, the seam UFSSMid–CFUpperMid and a target with UFSSMid's X and
        ' CFUpperMid's Y, a horizontal through CFUpperMid.
        Call AlignPieces(0, UFSSMid, CFUpperMid, dpP0, CFUpperMid)

        If udtStyle.Mastectomy = True Then

            ' Draw Inside Mastectomy Pocket as an underlay
            gActiveCAD.SetLayer(-1, 4)
            gActiveCAD.SetColor(-1, colUSSFront)

            ' The pocket edge runs from the midpoint of FSSTop–UFSSMid to a point 1/4 from CfTop
            ' toward CFUpperMid, through their midpoint raised 0.3. A line to CFUpperMid closes
            ' the CF side.
            Call LocateMid(FSSTop, UFSSMid, P0)
            Locate(CfTop, CFUpperMid, 1 / 4, P1)

            LocateMid(P0, P1, P2)

            ' Adjust midpoint for sleeve fullness and center dart
            P2.Y += 0.3

            AddArcBP(P0, P2, P1)
            AddLineBP(CFUpperMid, P1)

            ' Draw LUCF back on top of inside mastectomy pocket
            Locate(FUDartPoint, CFUpperMid, BustSeamAdj, MidBustCurve)
            AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

            If udtStyle.BraCupShape = 4 Then

                CircleMarking(MidBustCurve)

            End If

            CircleMarking(CFUpperMid)

            LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P1)
            CircleMarking(P1)
            AddLineBP(UFSSMid, P0)

            FilledCircleMarking(UFSSMid)

            ' Add marking on mastectomy line for uniform placement during sewing
            DrawMarkings(UFSSMid, CFUpperMid)

            dpP0.X = FUDartPoint.X - 1
            dpP0.Y = FUDartPoint.Y + 1

            gsPieceName = "Mastectomy Pocket"
            Call DrawText(dpP0, 4)

            dpP0.X = UFSSMid.X
            dpP0.Y = CFUpperMid.Y

        End If
    End Sub
    ''' <summary>
    ''' Nursing variant of the upper cup. The outer layer-0 piece stops at half the CF height and
    ''' half the upper side seam, joined by an opening edge, and a full-height underlay is drawn on
    ''' layer 4. It shares the rotation, BustSeamAdj fractions and strap construction of
    ''' DrawBraUpperCup, so it needs the same state from UnderwireBraBase.
    ''' </summary>
    Friend Sub DrawBraUpperCupNursingStyle()

        Dim BustSeamAdj As Double
        Dim FStrapPt As Point2d
        Dim StrapP2 As Point2d
        Dim StrapP3 As Point2d
        Dim CfHalf As Point2d
        Dim SideHalf As Point2d
        Dim NeckEnd As Point2d
        Dim SideEnd As Point2d

        gdNecklineElastic = 0
        gdFLTopBand = 0

        LegLength = LINELENGTH(FUDartPoint, CfTop)
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)
        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)

        Select Case udtStyle.BraCupShape

            Case 0
                BustSeamAdj = LegLength * 0.5
            Case 1
                BustSeamAdj = LegLength * 0.375
            Case 2
                BustSeamAdj = LegLength * 0.25
            Case 3
                BustSeamAdj = LegLength * 0.125
            Case 4
                BustSeamAdj = 0

        End Select

        ' Strap point
        FStrapPt.X = ShoulderLeft.X + udtSetting.FStrapOffset
        FStrapPt.Y = ShoulderLeft.Y

        FindInt(UFSSMid, CFUpperMid, FUDartPoint, FStrapPt, Int1)
        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, FStrapPt)

        ' Complete the strap
        dStrapWidthAdj = udtSetting.StrapWidth + (udtSetting.StrapWidth * udtSetting.BraStretchReduction0)

        Locate(FStrapPt, FUDartPoint, dStrapWidthAdj / 2, P0)
        LinePt(FStrapPt, P0, dStrapWidthAdj / 2, gdRAngle, P0)
        Locate(P0, FStrapPt, dStrapWidthAdj, P1)
        Locate(P0, P1, udtSetting.StrapWidth * 2, StrapP2)
        Locate(P1, P0, udtSetting.StrapWidth * 2, StrapP3)
        Call LinePt(P0, StrapP2, udtSetting.StrapWidth * 2, -gdRAngle, StrapP2)
        Call LinePt(P1, StrapP3, udtSetting.StrapWidth * 2, gdRAngle, StrapP3)
        StrapP3.Y += 1 / 5

        ' Draw Upper Cup Front
        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)
        CfTop.X = CFUpperMid.X
        ' CfHalf is the midpoint of CFUpperMid and CfTop, and the outer CF edge only runs up to
        ' it.
        LocateMid(CFUpperMid, CfTop, CfHalf)
        AddLineBP(CfHalf, CFUpperMid)

        ' Nursing opening neckline
        Locate(CfHalf, P0, 1 / 4, P4)
        P4.Y -= 1 / 10
        LocatePtArc(StrapP2, P4, CfHalf, 3 / 8, NeckEnd)
        AddArcBP(CfHalf, P4, NeckEnd)
        gdNecklineElastic = LENGTHOFARC(CfHalf, P4, NeckEnd)

        ' SideHalf is the midpoint of FSSMid and FSSTop. SideEnd starts 3/8 from StrapP3, then is
        ' placed StrapWidth - 1/10 from NeckEnd (0.5 gives 0.4), and the line NeckEnd–SideEnd
        ' closes the opening.
        LocateMid(FSSMid, FSSTop, SideHalf)
        Locate(SideHalf, P1, 1 / 4, P5)
        P5.Y -= 1 / 10
        LocatePtArc(StrapP3, P5, SideHalf, 3 / 8, SideEnd)
        Locate(NeckEnd, SideEnd, udtSetting.StrapWidth - 1 / 10, SideEnd)
        AddArcBP(SideHalf, P5, SideEnd)
        gdFLTopBand = LENGTHOFARC(SideHalf, P5, SideEnd)
        AddLineBP(NeckEnd, SideEnd)

        Locate(FUDartPoint, CFUpperMid, BustSeamAdj, MidBustCurve)
        AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

        If udtStyle.BraCupShape = 4 Then

            CircleMarking(MidBustCurve)
            gsPieceName = "BP"
            AddTextBP(MidBustCurve, gsPieceName)

        End If

        CircleMarking(CFUpperMid)

        LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P4)
        CircleMarking(P4)
        AddLineBP(UFSSMid, SideHalf)

        FilledCircleMarking(UFSSMid)
        DrawMarkings(UFSSMid, CFUpperMid)

        ' Draw Upper Cup Underlay
        gActiveCAD.SetLayer(-1, 4)
        gActiveCAD.SetColor(-1, colUSSFront)

        ' The underlay takes the full CF edge, the strap end and both full neckline arcs to
        ' StrapP2 and StrapP3. Its own bust seam bows 1/10 above the 1/4 point.
        AddLineBP(CFUpperMid, CfTop)
        AddLineBP(StrapP2, StrapP3)
        Locate(CfTop, P0, 1 / 4, P0)
        P0.Y -= 1 / 10
        AddArcBP(CfTop, P0, StrapP2)

        Locate(FSSTop, P1, 1 / 4, P1)
        P1.Y -= 1 / 10
        AddArcBP(FSSTop, P1, StrapP3)

        Locate(UFSSMid, CFUpperMid, 1 / 4, P4)
        P4.Y += 1 / 10
        AddArcBP(UFSSMid, P4, CFUpperMid)

        CircleMarking(CFUpperMid)
        FilledCircleMarking(UFSSMid)
        AddLineBP(UFSSMid, FSSTop)

        dpP0.X = UFSSMid.X + 1
        dpP0.Y = UFSSMid.Y + 1
        dpP1.X = UFSSMid.X + 3
        dpP1.Y = UFSSMid.Y + 1

        ' Add text on CF
        dpP0.X = FUDartPoint.X - 1
        dpP0.Y = UFSSMid.Y + 1
        gsPieceName = "Upper Cup"
        Call DrawText(dpP0, 0)

        dpP0.X = UFSSMid.X + 3
        dpP0.Y = UFSSMid.Y + 3
        gsPieceName = "Upper Cup Underlay"
        Call DrawText(dpP0, 4)

        dpP0.X = UFSSMid.X
        dpP0.Y = CFUpperMid.Y
        dpP0.X = UFSSMid.X
        dpP0.Y = CFUpperMid.Y

    End Sub
    ''' <summary>
    ''' Draws the lower cup on layer 2 between LFSSMid, CFLowerMid and the wire through WaistLeft,
    ''' then aligns it on its seam. It turns the shared CFLowerMid in place and reads MidBustCurve
    ''' left by the upper cup.
    ''' </summary>
    Friend Sub DrawBraLowerCupHorizontal()

        Dim BustSeamAdj As Double

        gActiveCAD.SetLayer(-1, 2)
        gActiveCAD.SetColor(-1, colUSFront)

        ' CFLowerMid is turned about the dart point by the waist dart angle. A trial turn by
        ' -WaistDartAngle goes to P0; if P0 ends above the dart level the real turn uses
        ' +WaistDartAngle, otherwise the trial sign.
        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

        If P0.Y > FUDartPoint.Y Then

            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)

        Else

            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)

        End If

        '------------------------------------------------------------------------
        Select Case udtStyle.BraCupShape

            ' Same shape fractions as the upper cup, applied to the dart-point-to-CFLowerMid
            ' distance. Shape 4 circles the dart point and writes BP at MidBustCurve.
            Case 0
                BustSeamAdj = LegLength * 0.5
            Case 1
                BustSeamAdj = LegLength * 0.375
            Case 2
                BustSeamAdj = LegLength * 0.25
            Case 3
                BustSeamAdj = LegLength * 0.125
            Case 4
                BustSeamAdj = 0
                CircleMarking(FUDartPoint)
                gsPieceName = "BP"
                AddTextBP(MidBustCurve, gsPieceName)
        End Select

        ' The bust seam bows through MidRtBustCurve, while the wire edge is a three-point arc
        ' through WaistLeft itself.
        Locate(FUDartPoint, CFLowerMid, BustSeamAdj, MidRtBustCurve)
        AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)

        CircleMarking(CFLowerMid)

        AddArcBP(LFSSMid, WaistLeft, CFLowerMid)

        ' Band style 1 puts one filled rectangle at the wire arc's midpoint. Style 2 puts one at
        ' half of each wire length, measured from opposite ends.
        If udtStyle.BraLowerBand = 1 Then
            'band sewing add marking to tell where to add L seam end point specifically for eyelet band
            LocateMidArc(LFSSMid, WaistLeft, CFLowerMid, dpP0)
            FilledRectangleMarking(dpP0)

        ElseIf udtStyle.BraLowerBand = 2 Then
            LocatePtArc(UFSSMid, WaistLeft, CFLowerMid, LtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)
            LocatePtArc(CFLowerMid, WaistLeft, UFSSMid, RtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)

        End If

        FilledCircleMarking(LFSSMid)

        ' A notch 2 along the bust seam from LFSSMid matches the upper cup's notch.
        LocatePtArc(LFSSMid, MidRtBustCurve, CFLowerMid, 2, P1)
        CircleMarking(P1)

        ' Add centerline markings
        dpP0.X = WaistLeft.X
        dpP0.Y = WaistLeft.Y + 1 / 2
        Call DrawDOGS(MidRtBustCurve, dpP0)

        dpP0.X = FUDartPoint.X - 2
        dpP0.Y = FUDartPoint.Y - 2
        gsPieceName = "Lower Bra Cup"
        Call DrawText(dpP0, 2)

        If udtStyle.Mastectomy = True Then

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FUDartPoint.Y - 2.25
            gsPieceName = "Lower Mastectomy Pocket"
            AddTextBP(dpP0, gsPieceName)
            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FUDartPoint.Y - 2.375
            gsPieceName = "Cut Four"
            AddTextBP(dpP0, gsPieceName)

        End If

        dpP0.X = LFSSMid.X
        dpP0.Y = CFLowerMid.Y

        ' Piece 2 is aligned on LFSSMid–CFLowerMid the same way the upper cup is aligned on its
        ' seam.
        Call AlignPieces(2, LFSSMid, CFLowerMid, dpP0, CFLowerMid)

    End Sub
    ''' <summary>
    ''' Splits the lower cup into a left part on layer 2 and a right part on layer 7 along a seam
    ''' from ApexPt to WaistLeft. It turns CFLowerMid in place and uses the same shape fractions as
    ''' DrawBraLowerCupHorizontal.
    ''' </summary>
    Friend Sub LowerBraCupHorizontalTwoPc()

        Dim BustSeamAdj As Double
        Dim ApexPt As Point2d

        gActiveCAD.SetLayer(-1, 2)
        gActiveCAD.SetColor(-1, colUSFront)

        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

        If P0.Y > FUDartPoint.Y Then

            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)

        Else

            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)

        End If

        '------------------------------------------------------------------------
        Select Case udtStyle.BraCupShape

            Case 0
                BustSeamAdj = LegLength * 0.5
            Case 1
                BustSeamAdj = LegLength * 0.375
            Case 2
                BustSeamAdj = LegLength * 0.25
            Case 3
                BustSeamAdj = LegLength * 0.125
            Case 4
                BustSeamAdj = 0

        End Select

        ' ApexPt sits BustSeamAdj from the dart point toward CFLowerMid, so shape 4 puts it on the
        ' dart point.
        Locate(FUDartPoint, CFLowerMid, BustSeamAdj, ApexPt)

        ' Lower Bust Seam Adjustment for Curves with same center
        LocatePtArc(LFSSMid, ApexPt, CFLowerMid, 1 / 4, MidLtBustCurve)
        LocatePtArc(CFLowerMid, ApexPt, LFSSMid, 1 / 4, MidRtBustCurve)

        ' Draw wire curve
        LocatePtArc(LFSSMid, WaistLeft, CFLowerMid, 1 / 4, LtWireCurve)
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, 1 / 4, RtWireCurve)

        ' Draw LBack First
        gActiveCAD.SetLayer(-1, 2)
        gActiveCAD.SetColor(-1, colUSFront)

        AddArcBP(LFSSMid, MidLtBustCurve, ApexPt)
        AddArcBP(LFSSMid, LtWireCurve, WaistLeft)
        ' The split seam bows through the ApexPt–WaistLeft midpoint shifted +1/5 in X for the left
        ' part and -1/5 for the right, so the two sides curve in opposite directions.
        LocateMid(ApexPt, WaistLeft, P0)
        P0.X += 1 / 5
        AddArcBP(ApexPt, P0, WaistLeft)

        CircleMarking(LFSSMid)

        ' The DOGS marking spans the split seam between points 1/2 in from each end.
        Locate(WaistLeft, ApexPt, 1 / 2, P0)
        Locate(ApexPt, WaistLeft, 1 / 2, P1)
        DrawDOGS(P0, P1)

        LocatePtArc(LFSSMid, MidLtBustCurve, ApexPt, 2, P1)
        CircleMarking(P1)

        If udtStyle.BraCupShape = 4 Then
            'BP
            CircleMarking(ApexPt)
            gsPieceName = "BP"
            AddTextBP(ApexPt, gsPieceName)
        End If

        FilledRectangleMarking(WaistLeft)

        'Draw LB Facing now
        '==================================================================
        gActiveCAD.SetLayer(-1, 7)
        gActiveCAD.SetColor(-1, colUCBack)

        AddArcBP(CFLowerMid, MidRtBustCurve, ApexPt)
        AddArcBP(CFLowerMid, RtWireCurve, WaistLeft)
        LocateMid(ApexPt, WaistLeft, P0)
        P0.X -= 1 / 5
        AddArcBP(ApexPt, P0, WaistLeft)

        FilledCircleMarking(CFLowerMid)

        Locate(WaistLeft, ApexPt, 1 / 2, P0)
        Locate(ApexPt, WaistLeft, 1 / 2, P1)
        DrawDOGS(P0, P1)

        If udtStyle.BraCupShape = 4 Then
            'BP
            CircleMarking(ApexPt)
            gsPieceName = "BP"
            AddTextBP(ApexPt, gsPieceName)
        End If

        FilledRectangleMarking(WaistLeft)

        ' The two labels are offset so they fall on their own parts, layers 2 and 7.
        dpP0.X = FUDartPoint.X - 3
        dpP0.Y = FUDartPoint.Y - 2
        gsPieceName = "Lower Bra Cup Left Side"
        Call DrawText(dpP0, 2)
        dpP0.X = FUDartPoint.X - 1
        dpP0.Y = FUDartPoint.Y - 4
        gsPieceName = "Lower Bra Cup Right Side"
        Call DrawText(dpP0, 7)

        If udtStyle.Mastectomy = True Then

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FUDartPoint.Y - 2.25
            gsPieceName = "Lower Mastectomy Pocket"
            AddTextBP(dpP0, gsPieceName)
            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FUDartPoint.Y - 2.375
            gsPieceName = "Cut Four"
            AddTextBP(dpP0, gsPieceName)

        End If

        dpP0.X = LFSSMid.X
        dpP0.Y = WaistLeft.Y
        dpP0.X = WaistLeft.X
        dpP0.Y = CFLowerMid.Y

    End Sub
    ''' <summary>
    ''' Upper cup for a diagonal seam. It derives LtDiagBottom, RtDiagBottom and LtDiagTop, draws
    ''' the cup on layer 0, and bows its bust seam until it is longer than the lower seam from
    ''' GetLowerBustlineSeamLength. DrawBraLowerCupDiagonal reads LtDiagTop, LtDiagBottom,
    ''' SSDartAngle and UpperBustSeamLength afterwards, so it has to follow this routine.
    ''' </summary>
    Friend Sub DrawBraUpperCupDiagonal()

        Dim BustSeamAdj As Double
        Dim FStrapPt As Point2d
        Dim CurvePt As Point2d

        gdNecklineElastic = 0
        gdFLTopBand = 0

        LegLength = LINELENGTH(FUDartPoint, CfTop)
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)
        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)

        ' CFLowerMid gets the same trial-and-sign turn as in DrawBraLowerCupHorizontal.
        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

        If P0.Y > FUDartPoint.Y Then

            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)

        Else

            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)

        End If

        '------------------------------------------------------------------------
        LegLength = LENGTHOFARC(CFLowerMid, WaistLeft, LFSSMid)
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, LegLength / 3, LtDiagBottom)
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, 1 / 4, MidRtDiagBottom)
        LocatePtArc(LFSSMid, WaistLeft, CFLowerMid, 1 / 4, MidLtDiagBottom)
        SSDartAngle = CalcAngle(FUDartPoint, UFSSMid, LFSSMid)

        ' dpP0 at (0, dart level) gives a horizontal from the dart point. LtDiagBottom is turned
        ' first by the angle between CFLowerMid and that horizontal, then the result by the angle
        ' between the horizontal and CFUpperMid, giving RtDiagBottom at the same distance from the
        ' dart point.
        dpP0.X = 0
        dpP0.Y = FUDartPoint.Y
        HorizontalDartAngle = CalcAngle(FUDartPoint, CFLowerMid, dpP0)
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        LinePt(FUDartPoint, LtDiagBottom, LegLength, HorizontalDartAngle, P0)

        dpP0.X = 0
        dpP0.Y = FUDartPoint.Y
        HorizontalDartAngle = CalcAngle(FUDartPoint, dpP0, CFUpperMid)
        LegLength = LINELENGTH(FUDartPoint, P0)
        LinePt(FUDartPoint, P0, LegLength, HorizontalDartAngle, RtDiagBottom)

        ' Draw Upper Cup Front
        gActiveCAD.SetLayer(-1, 0)
        gActiveCAD.SetColor(-1, colUFront)
        ' Here the shape fractions apply to the distance from the dart point to RtDiagBottom.
        LegLength = LINELENGTH(FUDartPoint, RtDiagBottom)

        Select Case udtStyle.BraCupShape

            Case 0
                BustSeamAdj = LegLength * 0.5
            Case 1
                BustSeamAdj = LegLength * 0.375
            Case 2
                BustSeamAdj = LegLength * 0.25
            Case 3
                BustSeamAdj = LegLength * 0.125
            Case 4
                BustSeamAdj = 0

        End Select

        CfTop.X = CFUpperMid.X
        Locate(CFUpperMid, CfTop, udtSetting.BraCfHeight, CfTop)
        AddLineBP(CFUpperMid, CfTop)

        ' Draw Strap
        FStrapPt.X = ShoulderLeft.X + udtSetting.FStrapOffset
        FStrapPt.Y = ShoulderLeft.Y

        FindInt(UFSSMid, CFUpperMid, FUDartPoint, FStrapPt, Int1)
        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, FStrapPt)

        Select Case udtStyle.BraUpperCupStyle

            Case 1 ' Tape Binding

                ' Draw CF Bind
                Locate(CfTop, FStrapPt, 1 / 4, P0)
                P0.Y -= 1 / 20
                AddArcBP(CfTop, P0, FStrapPt)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, FStrapPt)
                ' Draw FLBind
                Locate(FStrapPt, FSSTop, 1 / 4, CurvePt)
                CurvePt.Y -= 1 / 20
                LegLength = LENGTHOFARC(FSSTop, CurvePt, FStrapPt)
                LocatePtArc(FSSTop, CurvePt, FStrapPt, LegLength / 3, LtDiagTop)
                AddArcBP(LtDiagTop, CurvePt, FStrapPt)
                gdFLTopBand = LENGTHOFARC(LtDiagTop, CurvePt, FStrapPt)

            Case 2 ' Top Band Not Bound

                'Shoulder Strap
                dStrapWidthAdj = udtSetting.StrapWidth + (udtSetting.StrapWidth * udtSetting.BraStretchReduction0)
                ' The strap is built as in DrawBraUpperCup, with CurvePt in the role of P0.
                Locate(FStrapPt, FUDartPoint, dStrapWidthAdj / 2, CurvePt)
                LinePt(FStrapPt, CurvePt, dStrapWidthAdj / 2, gdRAngle, CurvePt)
                Locate(CurvePt, FStrapPt, dStrapWidthAdj, P1)

                Locate(CurvePt, P1, udtSetting.StrapWidth * 2, P2)
                Locate(P1, CurvePt, udtSetting.StrapWidth * 2, P3)
                Call LinePt(CurvePt, P2, udtSetting.StrapWidth * 2, -gdRAngle, P2)
                Call LinePt(P1, P3, udtSetting.StrapWidth * 2, gdRAngle, P3)

                P3.Y += 1 / 5

                Call AddLineBP(P2, P3)

                Locate(CfTop, CurvePt, 1 / 4, P0)

                ' Lower CF Bind
                P0.Y -= 1 / 10
                AddArcBP(CfTop, P0, P2)

                gdNecklineElastic = LENGTHOFARC(CfTop, P0, P2)

                Locate(FSSTop, P1, 1 / 4, P1)
                P1.Y -= 1 / 10
                LegLength = LENGTHOFARC(FSSTop, P1, P3)
                ' LtDiagTop is a third along the side neckline from FSSTop, and MidLtDiagTop
                ' another 1/4 further, bowing the arc drawn from LtDiagTop to P3.
                LocatePtArc(FSSTop, P1, P3, LegLength / 3, LtDiagTop)
                LocatePtArc(FSSTop, P1, P3, LegLength / 3 + 1 / 4, MidLtDiagTop)
                'draw ss upper from FSSTop going to coherent point at left underarm
                AddArcBP(LtDiagTop, MidLtDiagTop, P3)

                gdFLTopBand = LENGTHOFARC(LtDiagTop, MidLtDiagTop, P3)

            Case 3 'no top band at bra top

                ' Draw FL side of neckline without binding
                LegLength = LENGTHOFARC(CfTop, FStrapPt, FSSTop)
                LocatePtArc(FSSTop, FStrapPt, CfTop, LegLength / 3, LtDiagTop)
                AddArcBP(CfTop, FStrapPt, LtDiagTop)
                gdNecklineElastic = LENGTHOFARC(CfTop, FStrapPt, LtDiagTop)
                CurvePt.X = FStrapPt.X
                CurvePt.Y = FStrapPt.Y

        End Select

        ' A rectangle marks LtDiagTop, where the lower cup's strap line starts. The CF edge then
        ' bows 1/20 in +X from CFUpperMid to RtDiagBottom.
        RectangleMarking(LtDiagTop)
        Locate(CFUpperMid, RtDiagBottom, 1 / 4, P0)
        P0.X += 1 / 20
        AddArcBP(CFUpperMid, P0, RtDiagBottom)

        ' Band style 2 marks half of RtWireCurveLength along the CF edge.
        If udtStyle.BraLowerBand = 2 Then
            LocatePtArc(CFUpperMid, P0, RtDiagBottom, RtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)
        End If

        ' UpperBustSeamLength is the arc RtDiagBottom–MidBustCurve–LtDiagTop rounded to 0.1. As
        ' side effects, GetLowerBustlineSeamLength turns the shared LtDiagBottom and sets
        ' MidLtBustCurve and the module BustSeamAdj.
        Locate(FUDartPoint, RtDiagBottom, BustSeamAdj, MidBustCurve)
        UpperBustSeamLength = System.Math.Round(LENGTHOFARC(RtDiagBottom, MidBustCurve, LtDiagTop), 1)
        LowerBustSeamLength = GetLowerBustlineSeamLength()

        ' Make length of upper dart equal to the lower dart line for grading apex adjust
        If UpperBustSeamLength < LowerBustSeamLength Then
            While UpperBustSeamLength <= LowerBustSeamLength

                MidBustCurve.Y -= 1 / 10
                UpperBustSeamLength = System.Math.Round(LENGTHOFARC(RtDiagBottom, MidBustCurve, LtDiagTop), 1)

            End While
        End If

        AddArcBP(RtDiagBottom, MidBustCurve, LtDiagTop)

        If udtStyle.BraCupShape = 4 Then

            CircleMarking(MidBustCurve)
            gsPieceName = "BP"
            AddTextBP(MidBustCurve, gsPieceName)

        End If

        CircleMarking(CFUpperMid)

        LocatePtArc(LtDiagTop, MidBustCurve, RtDiagBottom, 2, P1)
        FilledCircleMarking(P1)
        CircleMarking(RtDiagBottom)

        ' The DOGS marking runs between points 1.5 below CFUpperMid and CurvePt.
        P0.X = CFUpperMid.X
        P0.Y = CFUpperMid.Y - 1.5
        P1.X = CurvePt.X
        P1.Y = CurvePt.Y - 1.5
        Call DrawDOGS(P0, P1)

        ' Add text on CF
        dpP0.X = FUDartPoint.X + 1
        dpP0.Y = UFSSMid.Y + 2
        gsPieceName = "Upper Cup"
        Call DrawText(dpP0, 0)

        dpP0.X = UFSSMid.X
        dpP0.Y = CFUpperMid.Y

    End Sub
    ''' <summary>
    ''' Draws the diagonal lower cup on layer 2 from the points the diagonal upper cup left: the
    ''' strap line LtDiagTop–FSSTop, the side dart arc and the bust seam. The bust seam is bowed
    ''' until it is longer than UpperBustSeamLength.
    ''' </summary>
    Friend Sub DrawBraLowerCupDiagonal()

        Dim BustSeamAdj As Double

        'Added to handle calls from balance module
        gActiveCAD.SetLayer(-1, 2)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Draw strap
        AddLineBP(LtDiagTop, FSSTop)
        RectangleMarking(LtDiagTop)

        ' Side dart
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        LinePt(FUDartPoint, LtDiagBottom, LegLength, -SSDartAngle, LtDiagBottom)
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)

        ' These fractions are larger than the upper cup's: shape 0 takes three-quarters of
        ' LegLength, 1 five-eighths, 2 three-eighths and 3 a quarter, so LegLength 4 with shape 0
        ' gives 3.
        Select Case udtStyle.BraCupShape
            Case 0
                BustSeamAdj = LegLength * 0.75
            Case 1
                BustSeamAdj = LegLength * 0.625
            Case 2
                BustSeamAdj = LegLength * 0.375
            Case 3
                BustSeamAdj = LegLength * 0.25
            Case 4
                BustSeamAdj = 0

        End Select

        ' The side dart arc bows through a point 1/4 from UFSSMid toward LtDiagBottom, shifted
        ' -0.08 in X.
        Locate(UFSSMid, LtDiagBottom, 1 / 4, MidLtDiagBottom)
        MidLtDiagBottom.X -= 0.08

        ' Draw Arc for Side Dart
        AddArcBP(UFSSMid, MidLtDiagBottom, LtDiagBottom)
        AddLineBP(UFSSMid, FSSTop)

        Locate(FUDartPoint, LtDiagBottom, BustSeamAdj, MidLtBustCurve)
        LowerBustSeamLength = System.Math.Round(LENGTHOFARC(LtDiagTop, MidLtBustCurve, LtDiagBottom), 1)

        ' Make length of Lower dart equal to the Upper dart line for grading apex adjust
        If UpperBustSeamLength > LowerBustSeamLength Then
            While UpperBustSeamLength >= LowerBustSeamLength

                MidLtBustCurve.X += 1 / 10
                LowerBustSeamLength = System.Math.Round(LENGTHOFARC(LtDiagTop, MidLtBustCurve, LtDiagBottom), 1)

            End While
        End If

        AddArcBP(LtDiagTop, MidLtBustCurve, LtDiagBottom)

        LocatePtArc(LtDiagTop, MidLtBustCurve, LtDiagBottom, 2, P1)
        FilledCircleMarking(P1)
        CircleMarking(LtDiagBottom)

        ' Band style 1 marks the full LtWireCurveLength along the side dart arc from UFSSMid, and
        ' style 2 half of it.
        If udtStyle.BraLowerBand = 1 Then
            LocatePtArc(UFSSMid, MidLtDiagBottom, LtDiagBottom, LtWireCurveLength, dpP0)
            FilledRectangleMarking(dpP0)
        ElseIf udtStyle.BraLowerBand = 2 Then
            ' Half band height for elastic
            LocatePtArc(UFSSMid, MidLtDiagBottom, LtDiagBottom, LtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)
        End If

        If udtStyle.BraCupShape = 4 Then

            CircleMarking(MidLtBustCurve)
            gsPieceName = "BP"
            AddTextBP(MidLtBustCurve, gsPieceName)

        End If

        FilledCircleMarking(UFSSMid)

        ' The DOGS marking spans the bust-seam and side-dart bow points, 1/2 in from each.
        Call Locate(MidLtBustCurve, MidLtDiagBottom, 1 / 2, P0)
        Call Locate(MidLtDiagBottom, MidLtBustCurve, 1 / 2, P1)
        Call DrawDOGS(P0, P1)

        dpP0.X = FUDartPoint.X - 4
        dpP0.Y = FUDartPoint.Y + 1
        gsPieceName = "Lower Bra Cup"
        Call DrawText(dpP0, 2)

        dpP0.X = LFSSMid.X
        dpP0.Y = CFLowerMid.Y

    End Sub
    ''' <summary>
    ''' Back band variant whose wire edge uses half of LtWireCurveLength and whose bottom band ends
    ''' at WaistLeft, drawn on layer 1. It shares the set-up of DrawBraBackFullBand and zeroes
    ''' gdBLTopBand, gdBRTopBand, gdBLBottomBand and gdBMidBottomBand.
    ''' </summary>
    Friend Sub DrawBraBackPartialBand()

        Dim BandCorner As Point2d

        gdBLTopBand = 0
        gdBRTopBand = 0
        gdBLBottomBand = 0
        gdBMidBottomBand = 0

        Locate(WaistRight, CFLowerMid, 1 / 4, MidRtWireCurve)
        MidRtWireCurve.Y -= 1 / 20
        ' WaistRight is turned by CFDartAngle and WaistLeft by -SSDartAngle about the dart point,
        ' both angles measured from the current seam ends. The bow points are then rebuilt 1/4
        ' from the seam ends and dropped 1/10.
        CFDartAngle = CalcAngle(FUDartPoint, CFLowerMid, CFUpperMid)
        SSDartAngle = CalcAngle(FUDartPoint, UFSSMid, LFSSMid)
        LegLength = LINELENGTH(FUDartPoint, WaistRight)
        LinePt(FUDartPoint, WaistRight, LegLength, CFDartAngle, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, WaistLeft)
        LinePt(FUDartPoint, WaistLeft, LegLength, -SSDartAngle, WaistLeft)
        Locate(CFUpperMid, WaistRight, 1 / 4, MidRtWireCurve)
        MidRtWireCurve.Y -= 1 / 10

        Locate(UFSSMid, WaistLeft, 1 / 4, MidLtWireCurve)
        MidLtWireCurve.Y -= 1 / 10

        If udtSetting.SeamAll < udtSetting.BraBand Then

            Dim dSADiff As Double

            dSADiff = udtSetting.BraBand - udtSetting.SeamAll

        End If

        ' Draw Left & Right Bra Back
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        Dim dDiff As Double
        ' Draw Left Bra Back
        dDiff = CPCfUpperMid.Y - CPWaistRight.Y

        WaistLeft.X = UFSSMid.X + LtWireCurveLength
        WaistLeft.Y = UFSSMid.Y - dDiff

        Locate(WaistLeft, UFSSMid, 1 / 4, MidLtWireCurve)
        MidLtWireCurve.Y -= 1 / 10
        ' WaistLeft then moves to half of LtWireCurveLength along the arc from UFSSMid, and its
        ' bow point is rebuilt for the shorter arc.
        LocatePtArc(UFSSMid, MidLtWireCurve, WaistLeft, LtWireCurveLength / 2, WaistLeft)

        Locate(WaistLeft, UFSSMid, 1 / 4, MidLtWireCurve)
        MidLtWireCurve.Y -= 1 / 10

        ' BStrapOffset is added to the shared BDartPoint itself, so the offset stays in place for
        ' any later reader.
        BDartPoint.X += udtSetting.BStrapOffset

        Select Case udtStyle.BraBackStyle
            Case 1

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                AddLineBP(FSSTop, UFSSMid)
                ' The top edge runs from the strap point, StrapWidth above BDartPoint, to FSSTop,
                ' with its length in gdBRTopBand, and from CBTop to that strap point.
                dpP0.X = BDartPoint.X
                dpP0.Y = BDartPoint.Y + udtSetting.StrapWidth
                Locate(FSSTop, dpP0, 1 / 4, P0)
                P0.Y -= 1 / 20
                AddArcBP(dpP0, P0, FSSTop)
                gdBRTopBand = LENGTHOFARC(dpP0, P0, FSSTop)
                dpP0.X = BDartPoint.X
                dpP0.Y = BDartPoint.Y + udtSetting.StrapWidth
                Locate(CBTop, dpP0, 1 / 4, P0)
                P0.Y -= 1 / 10
                AddArcBP(CBTop, P0, dpP0)
                AddLineBP(CBTop, CBBottom)
                ' BandCorner is CBTop turned about CBBottom by -gdRAngle. The bottom band bows
                ' through it from CBBottom to WaistLeft, and its length goes to gdBLBottomBand.
                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, BandCorner)
                AddArcBP(CBBottom, BandCorner, WaistLeft)
                gdBLBottomBand = LENGTHOFARC(CBBottom, BandCorner, WaistLeft)

                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)
                ' The DOGS marking starts at the CB midpoint and runs 8 along the same turned
                ' direction.
                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)

                Locate(P0, P1, 8, P1)
                Call DrawDOGS(P0, P1)

            Case 3

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                AddLineBP(FSSTop, UFSSMid)
                AddLineBP(FSSTop, CBTop)
                gdBRTopBand = LINELENGTH(FSSTop, CBTop)
                ' Style 3 has a straight top from FSSTop to CBTop, and the circle falls 3 +
                ' BWaistDart/2 from CBTop, e.g. 3.25 for a 1/2 dart.
                LegLength = 3 + BWaistDart / 2 ' to center of back waist dart from Bust Dart marking
                Call Locate(CBTop, FSSTop, LegLength, P0)
                CircleMarking(P0)

                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)

                'Band on bottom on back
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, BandCorner)
                AddArcBP(CBBottom, BandCorner, WaistLeft)
                gdBLBottomBand = LENGTHOFARC(CBBottom, BandCorner, WaistLeft)

                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)

                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)

                Locate(P0, P1, 8, P1)
                Call DrawDOGS(P0, P1)

        End Select

        dpP0.X = UFSSMid.X - 2
        dpP0.Y = UFSSMid.Y - 1 / 2
        gsPieceName = "Bra Back"
        Call DrawText(dpP0, 1)

    End Sub

    ''' <summary>
    ''' Draws the back band on layer 1; style 2 moves its centre-back part to layer 3. The wire edge
    ''' uses the whole LtWireCurveLength, and the bottom band splits at BandEnd into gdBRBottomBand
    ''' and gdBLBottomBand. All five band globals are zeroed first, so one a style skips reads 0.
    ''' </summary>
    Friend Sub DrawBraBackFullBand()

        Dim BandCorner As Point2d
        Dim BandEnd As Point2d

        gdBLTopBand = 0
        gdBRTopBand = 0
        gdBLBottomBand = 0
        gdBRBottomBand = 0
        gdBMidBottomBand = 0

        Locate(WaistRight, CFLowerMid, 1 / 4, MidRtWireCurve)
        MidRtWireCurve.Y -= 1 / 20
        CFDartAngle = CalcAngle(FUDartPoint, CFLowerMid, CFUpperMid)
        SSDartAngle = CalcAngle(FUDartPoint, UFSSMid, LFSSMid)
        LegLength = LINELENGTH(FUDartPoint, WaistRight)
        LinePt(FUDartPoint, WaistRight, LegLength, CFDartAngle, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, WaistLeft)
        LinePt(FUDartPoint, WaistLeft, LegLength, -SSDartAngle, WaistLeft)
        Locate(CFUpperMid, WaistRight, 1 / 4, MidRtWireCurve)
        MidRtWireCurve.Y -= 1 / 10
        Locate(UFSSMid, WaistLeft, 1 / 4, MidLtWireCurve)
        MidLtWireCurve.Y -= 1 / 10

        If udtSetting.SeamAll < udtSetting.BraBand Then

            Dim dSADiff As Double

            dSADiff = udtSetting.BraBand - udtSetting.SeamAll

        End If

        ' Draw Left & Right Bra Back
        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        Dim dDiff As Double
        ' Draw Left Bra Back
        dDiff = CPCfUpperMid.Y - CPWaistRight.Y

        WaistLeft.X = UFSSMid.X + LtWireCurveLength
        WaistLeft.Y = UFSSMid.Y - dDiff

        Locate(WaistLeft, UFSSMid, 1 / 4, MidLtWireCurve)
        MidLtWireCurve.Y -= 1 / 10
        ' WaistLeft ends LtWireCurveLength along the arc from UFSSMid, so the band's wire edge
        ' equals the measured left wire.
        LocatePtArc(UFSSMid, MidLtWireCurve, WaistLeft, LtWireCurveLength, WaistLeft)

        Locate(WaistLeft, UFSSMid, 1 / 4, MidLtWireCurve)
        MidLtWireCurve.Y -= 1 / 10

        BDartPoint.X += udtSetting.BStrapOffset

        Select Case udtStyle.BraBackStyle
            Case 1

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                ' A side line drops twice BraBand from WaistLeft, the same depth the centre
                ' piece's band side uses.
                dpP0.X = WaistLeft.X
                dpP0.Y = WaistLeft.Y - udtSetting.BraBand * 2
                AddLineBP(WaistLeft, dpP0)
                AddLineBP(FSSTop, UFSSMid)
                dpP0.X = BDartPoint.X
                dpP0.Y = BDartPoint.Y + udtSetting.StrapWidth
                Locate(FSSTop, dpP0, 1 / 4, P0)
                P0.Y -= 1 / 10
                AddArcBP(dpP0, P0, FSSTop)
                gdBRTopBand = LENGTHOFARC(dpP0, P0, FSSTop)
                dpP0.X = BDartPoint.X
                dpP0.Y = BDartPoint.Y + udtSetting.StrapWidth
                Locate(CBTop, dpP0, 1 / 4, P0)
                P0.Y -= 1 / 10
                AddArcBP(CBTop, P0, dpP0)
                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, BandCorner)
                ' P1 is halfway along the wire arc from WaistLeft and P2 lies twice BraBand less
                ' far along it. BandEnd is P2 turned about P1 by -gdRAngle at twice BraBand, then
                ' shifted 2 in -X and 1/4 down in styles 1 and 3.
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2, P1)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2 - udtSetting.BraBand * 2, P2)
                LinePt(P1, P2, udtSetting.BraBand * 2, -gdRAngle, BandEnd)
                BandEnd.X -= 2
                BandEnd.Y -= 1 / 4

                ' The right bottom band bows from the foot of the side line through a point 1/4 to
                ' its left to BandEnd. The left one runs from CBBottom through BandCorner to the
                ' same BandEnd, so the two lengths meet there.
                dpP0.X = WaistLeft.X
                dpP0.Y = WaistLeft.Y - udtSetting.BraBand * 2
                dpP1.X = WaistLeft.X - 1 / 4
                dpP1.Y = WaistLeft.Y - udtSetting.BraBand * 2
                AddArcBP(dpP0, dpP1, BandEnd)
                gdBRBottomBand = LENGTHOFARC(dpP0, dpP1, BandEnd)

                AddArcBP(CBBottom, BandCorner, BandEnd)
                gdBLBottomBand = LENGTHOFARC(CBBottom, BandCorner, BandEnd)

                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)
                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)

                Locate(P0, P1, 8, P1)
                Call DrawDOGS(P0, P1)

            Case 2

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                dpP0.X = WaistLeft.X
                dpP0.Y = WaistLeft.Y - udtSetting.BraBand * 2
                AddLineBP(WaistLeft, dpP0)
                AddLineBP(FSSTop, UFSSMid)
                dpP0.X = BDartPoint.X
                dpP0.Y = BDartPoint.Y + udtSetting.StrapWidth
                Locate(FSSTop, dpP0, 1 / 4, P0)
                P0.Y -= 1 / 10
                AddArcBP(dpP0, P0, FSSTop)
                gdBRTopBand = LENGTHOFARC(dpP0, P0, FSSTop)
                LegLength = LENGTHOFARC(FSSTop, P0, dpP0)
                LocatePtArc(FSSTop, P0, dpP0, LegLength / 4, P1)
                ' From here style 2 draws the centre-back part on layer 3 with colUSBack: its top
                ' arc, CB line and left bottom band. BandEnd is not shifted and no DOGS marking is
                ' added.
                gActiveCAD.SetLayer(-1, 3)
                gActiveCAD.SetColor(-1, colUSBack)
                dpP0.X = BDartPoint.X
                dpP0.Y = BDartPoint.Y + udtSetting.StrapWidth
                Locate(CBTop, dpP0, 1 / 4, P0)
                P0.Y -= 1 / 10
                AddArcBP(CBTop, P0, dpP0)
                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, BandCorner)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2, P1)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2 - udtSetting.BraBand * 2, P2)
                LinePt(P1, P2, udtSetting.BraBand * 2, -gdRAngle, BandEnd)

                dpP0.X = WaistLeft.X
                dpP0.Y = WaistLeft.Y - udtSetting.BraBand * 2
                dpP1.X = WaistLeft.X - 1 / 4
                dpP1.Y = WaistLeft.Y - udtSetting.BraBand * 2
                AddArcBP(dpP0, dpP1, BandEnd)
                gdBRBottomBand = LENGTHOFARC(dpP0, dpP1, BandEnd)

                AddArcBP(CBBottom, BandCorner, BandEnd)
                gdBLBottomBand = LENGTHOFARC(CBBottom, BandCorner, BandEnd)
                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)

            Case 3

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                dpP0.X = WaistLeft.X
                dpP0.Y = WaistLeft.Y - udtSetting.BraBand * 2
                AddLineBP(WaistLeft, dpP0)
                AddLineBP(FSSTop, UFSSMid)
                ' Style 3 has a straight top edge and the same bottom band as style 1, plus a
                ' circle 3 + BWaistDart/2 from CBTop.
                AddLineBP(FSSTop, CBTop)
                gdBRTopBand = LINELENGTH(FSSTop, CBTop)
                LegLength = 3 + BWaistDart / 2 ' to center of back waist dart from Bust Dart marking
                Call Locate(CBTop, FSSTop, LegLength, P0)
                CircleMarking(P0)

                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)

                'Band on bottom on back
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, BandCorner)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2, P1)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2 - udtSetting.BraBand * 2, P2)
                LinePt(P1, P2, udtSetting.BraBand * 2, -gdRAngle, BandEnd)
                BandEnd.X -= 2
                BandEnd.Y -= 1 / 4

                dpP0.X = WaistLeft.X
                dpP0.Y = WaistLeft.Y - udtSetting.BraBand * 2
                dpP1.X = WaistLeft.X - 1 / 4
                dpP1.Y = WaistLeft.Y - udtSetting.BraBand * 2
                AddArcBP(dpP0, dpP1, BandEnd)
                gdBRBottomBand = LENGTHOFARC(dpP0, dpP1, BandEnd)

                AddArcBP(CBBottom, BandCorner, BandEnd)
                gdBLBottomBand = LENGTHOFARC(CBBottom, BandCorner, BandEnd)

                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)
                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)

                Locate(P0, P1, 8, P1)
                Call DrawDOGS(P0, P1)

        End Select

        dpP0.X = UFSSMid.X - 2
        dpP0.Y = UFSSMid.Y - 1 / 2
        gsPieceName = "Bra Back"
        Call DrawText(dpP0, 1)

    End Sub

    ''' <summary>
    ''' Rebuilds the base geometry like UnderwireBraBase, with a shorter CB drop and a gentler seam
    ''' balance. It then draws every cup-shape bust curve at once on layers 0 and 2, at fractions
    ''' 1/2, 3/8, 1/4 and 1/8 and through the dart point, with guide lines. It writes the same
    ''' module fields that UnderwireBraBase uses.
    ''' </summary>
    Friend Sub ShapeTemplate()

        Try

            ' Local CurveAdj shadows the module field, which stays untouched here.
            Dim CurveAdj As Double

            ' Reset to Front View
            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            ' Adjustment to FBust for larger cup sizes over the
            ' bust/under bust.
            BraBustCupAdjustment(BustAdj)

            ' Adjust Dart Point toward CF because underwire support
            ' point is higher
            GetFrontBraDartPoint(FUDartPoint)

            ' Get Front Chest - Since LSeam is smaller than 
            ' BustPoint/2 on top, make adjustments to pattern
            GetChest(FChest, BChest)
            ' GetBraChest assigns both fields, so its values replace those GetChest just set.
            GetBraChest(FChest, BChest)

            ' CALCULATE FWaist, BWaist
            GetWaist(FWaist, BWaist)

            ' Calculate front and back neckline
            CalcNeckline(Cb)

            ' Obtain neckline and shoulder points for calculation
            ' of the dart and the garment length
            CalcNeckShoulderPoints(BustAdj)

            ' Calculate Depth, CbWaist 
            Depth = Cb / 2
            CbWaist = Depth + 1 - udtMeas.Cb / 2

            ' Adjust dart point to the diagonal
            FUDartPoint.X += udtSetting.BraCfWidth / 2

            ' Obtain width of sidebody at the bustline
            BWaistDart = BraBackDartWidth()

            ' Calculate front and back strap points on the shoulder
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            ' Calculate SideBody, side dart angle, side waist, armdepth points
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)
            nBodyWidth = -(ArmDepth.X - BChest)

            ' If waist point is in CF dart area, adjust to clear dart
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            ' Adjust shoulder point to clear CF dart
            ' Set shoulder point tapes at shoulder strap point
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)

            ' Adjust shoulder point for underarm dart
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Centered underarm dart
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -SideDartAngle / 4, ShoulderRight)

            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle / 4, ShoulderLeft)

            ' Calculate CfTop, CFBottom, CfMid
            CfTop.X = 0
            CfTop.Y = FUDartPoint.Y + udtSetting.BraCfHeight / 2
            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - udtSetting.BraCfHeight / 2
            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y
            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y
            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            ' Calculate CB points for band sew to strap
            CBTop.X = -nBodyWidth
            CBTop.Y = FUDartPoint.Y + 1 / 2
            CBBottom.X = -nBodyWidth

            ' Part of band sewed into waist dart so no 1/2" gap at bottom
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight - 1 / 2)

            ' Calculate back waist dart with the same adjustments as
            ' front body
            BDartPoint.X = -(nBodyWidth - 3 - BWaistDart / 2)
            BDartPoint.Y = FUDartPoint.Y + 1
            BWaistRight.X = -(nBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0
            BWaistLeft.X = -(nBodyWidth - 3)
            BWaistLeft.Y = 0

            ' Calculate back waist dart angle
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            BWaistDartAngle *= 2

            ' Adjust back waistline for the underwire upper
            ' Check calculations on pattern of the bra back neckline.
            ' If BStrapPt, angle inside underwire sling, or bra back
            ' neckline waistline is incorrect - fix that first.
            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, BWaistDartAngle / 2, BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 1 / 4, BWaistRight)
            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 1 / 4, BWaistLeft)
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            '------------------------------ Sidebody & Shoulder Point
            dpP0.X = ArmDepth.X
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            Call FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            ' Part of band sewed into waist dart so no 1/2" gap at bottom
            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 1 / 2, SSBottom)

            dpP0.X = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.Y = FUDartPoint.Y
            dpP1.X = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP1.Y = FUDartPoint.Y - 1
            Call FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)
            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5
            Call FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)

            ' 1/3 + 1/24 = 9/24 = 0.375, the same X shift UnderwireBraBase applies. Unlike there,
            ' FSSTop is not raised by BraUnderarmHeight.
            FSSBottom.X = FSSBottom.X + 1 / 3 + 1 / 24
            dpP0.X = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.Y = FUDartPoint.Y
            Call FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            ' Lengthen back bodyside waist dart point
            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)
            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            '-------------------------------------------------------------------
            ' Calculate lengths of the arcs

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)
            Locate(WaistLeft, FSSBottom, 1 / 4, MidLtWireCurve)

            '-------------- Curve Length 2 is LtWireCurveLength ----------------
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            '-------------- Curve Length 3 is Rt Lower Bust Diff ---------------
            Locate(WaistRight, CFBottom, 1 / 4, MidRtWireCurve)
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)

            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight

            ' There is no Math.Abs here, so only a curve longer than BustCurve by 1/4 or more is
            ' adjusted, by a sixth of the excess. Otherwise both seam mids are the unadjusted
            ' FSSMid.
            If (CurveLength4 - udtMeas.BustCurve) < 1 / 4 Then

                UFSSMid.X = FSSMid.X
                UFSSMid.Y = FSSMid.Y
                LFSSMid.X = FSSMid.X
                LFSSMid.Y = FSSMid.Y

            ElseIf (CurveLength4 - udtMeas.BustCurve) >= 1 / 4 Then

                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6
                Locate(FSSTop, FSSMid, 0.15, FSSTop)
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid)
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid)
                CfTop.X = CFUpperMid.X
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid)
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid)
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight)
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)

            End If

            ' Both angles are measured after the balance. CfTop, CFUpperMid and CFLowerMid are
            ' then each turned once, by -ShoulderDartAngle and -WaistDartAngle, without the sign
            ' test the lower cup routine makes.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, CfTop)
            LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
            LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
            LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)
            LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)

            ' Draw Upper Cup Front
            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            ' LegLength is the dart point's distance to CFUpperMid and is reused for the lower cup
            ' fractions too. A length of 4 puts bow points 2, 1.5, 1 and 0.5 from the dart point,
            ' plus the arc through it.
            LegLength = LINELENGTH(CFUpperMid, FUDartPoint)
            Locate(FUDartPoint, CFUpperMid, LegLength * 0.5, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            Locate(FUDartPoint, CFUpperMid, LegLength * 0.375, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            Locate(FUDartPoint, CFUpperMid, LegLength * 0.25, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            Locate(FUDartPoint, CFUpperMid, LegLength * 0.125, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            AddArcBP(CFUpperMid, FUDartPoint, UFSSMid)
            AddLineBP(CFUpperMid, CfTop)
            ' Guide lines outline the upper cup, and the dart point is joined to CFUpperMid and
            ' FSSMid.
            AddLineBP(CfTop, ShoulderLeft)
            AddLineBP(ShoulderLeft, FSSTop)
            AddLineBP(UFSSMid, FSSTop)
            AddLineBP(CFUpperMid, FUDartPoint)
            AddLineBP(FUDartPoint, FSSMid)

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FUDartPoint.Y + 1
            gsPieceName = "Upper Cup"
            Call DrawText(dpP0, 0)

            ' Draw Lower Cup Front
            gActiveCAD.SetLayer(-1, 2)
            gActiveCAD.SetColor(-1, colUSFront)

            Locate(FUDartPoint, CFLowerMid, LegLength * 0.5, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            Locate(FUDartPoint, CFLowerMid, LegLength * 0.375, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            Locate(FUDartPoint, CFLowerMid, LegLength * 0.25, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            Locate(FUDartPoint, CFLowerMid, LegLength * 0.125, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            AddArcBP(LFSSMid, FUDartPoint, CFLowerMid)
            AddArcBP(LFSSMid, WaistLeft, CFLowerMid)
            AddLineBP(FUDartPoint, FSSMid)
            AddLineBP(CFLowerMid, FUDartPoint)

            ' Only the lower cup, piece 2, is moved, with (0, -3), so the two templates sit apart.
            dpP0.X = 0
            dpP0.Y = -3
            Call SeparatePieces(2, dpP0)

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = FUDartPoint.Y - 4
            gsPieceName = "Lower Cup"
            Call DrawText(dpP0, 2)

        Catch ex As Exception

            Dim strProcName As String = (System.Reflection.MethodBase.GetCurrentMethod().Name)
            Call GeneralError(strProcName, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Returns the diagonal lower bust seam length, rounded to 0.1, for the upper cup's balance
    ''' loop. It turns the shared LtDiagBottom by -SSDartAngle in place and writes the module
    ''' BustSeamAdj and MidLtBustCurve, so SSDartAngle and LtDiagTop must already be set.
    ''' </summary>
    Friend Function GetLowerBustlineSeamLength() As Double

        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        LinePt(FUDartPoint, LtDiagBottom, LegLength, -SSDartAngle, LtDiagBottom)
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)

        ' Draw Arc for Side Dart
        Select Case udtStyle.BraCupShape

            ' Same fractions as DrawBraLowerCupDiagonal, so both measure the seam the same way.
            Case 0
                BustSeamAdj = LegLength * 0.75
            Case 1
                BustSeamAdj = LegLength * 0.625
            Case 2
                BustSeamAdj = LegLength * 0.375
            Case 3
                BustSeamAdj = LegLength * 0.25
            Case 4
                BustSeamAdj = 0

        End Select

        Locate(FUDartPoint, LtDiagBottom, BustSeamAdj, MidLtBustCurve)

        Return System.Math.Round(LENGTHOFARC(LtDiagTop, MidLtBustCurve, LtDiagBottom), 1)

    End Function
    ''' <summary>
    ''' Maps the gap between BraBustCir and UnderBust + 4 to BustAdj. dDiff is an Integer, so the
    ''' Double gap is rounded on assignment, ties to even: 1.5 gives 2. Gaps -1 to 2 use fixed
    ''' values. Any other gap, below -1 included, uses (dDiff - 2) * 3/16, so 5 gives 0.5625 and -3
    ''' gives -0.9375.
    ''' </summary>
    Friend Sub BraBustCupAdjustment(ByRef BustAdj As Double)

        Dim dDiff As Integer
        dDiff = udtMeas.BraBustCir - (udtMeas.UnderBust + 4)

        Select Case dDiff

            Case -1
                BustAdj = -0.375
            Case 0
                BustAdj = -0.25
            Case 1
                BustAdj = -0.1875
            Case 2
                BustAdj = 0
            Case Else
                BustAdj = ((dDiff - 2) * (3 / 8)) / 2

        End Select

    End Sub

    ''' <summary>
    ''' Sets chest, waist and side-waist fields from the measurements and builds the two front waist
    ''' dart legs. It overwrites the module fields Depth, nBodyWidth, BChest, ChestDiff, FChest,
    ''' BWaist, FWaist, Cwd, CbWaist, BWaistDart and SideWaist, replacing the caller's earlier
    ''' values.
    ''' </summary>
    Friend Sub CalcBraWaistDartAngle(ByRef WaistLeft As Point2d, ByRef WaistRight As Point2d, ByRef WaistDartAngle As Double)

        Dim d1 As Double

        ' d1 is the smaller of UnderBust and WaistCir, dropped to BraBustCir - 6 when it reaches
        ' BraBustCir. UnderBust 32 with WaistCir 30 gives 30, so BWaist 7.125 and FWaist 7.875.
        If udtMeas.UnderBust < udtMeas.WaistCir Then d1 = udtMeas.UnderBust Else d1 = udtMeas.WaistCir

        If d1 >= udtMeas.BraBustCir Then d1 = udtMeas.BraBustCir - 6
        Depth = udtMeas.Cb / 2
        nBodyWidth = udtMeas.BraBustCir / 2

        ' Calculate chest before size height as a function of 
        ' Total Across Chest
        BChest = (udtMeas.UnderBust + 4) / 4
        ' FChest adds, to a quarter of BraBustCir, the amount that quarter exceeds BChest.
        ' BraBustCir 38 with UnderBust 32 gives BChest 9, ChestDiff 0.5 and FChest 10.
        ChestDiff = udtMeas.BraBustCir / 4 - BChest
        FChest = udtMeas.BraBustCir / 4 + ChestDiff

        ' Calculate Front and back waist from measurement of waist
        BWaist = (d1 / 4) - 3 / 8
        FWaist = (d1 / 4) + 3 / 8

        Cwd = udtMeas.BraBustPt

        ' Calculate CbWaist
        CbWaist = Depth + 1 - udtMeas.Cb / 2

        ' Make Back dart the same as back for band to SS triangle 
        BWaistDart = BraBackDartWidth()

        ' Calculate Side Waist Point
        SideWaist.X = -(nBodyWidth - BWaist - BWaistDart)
        ' Depth was just set to udtMeas.Cb / 2, so CbWaist comes to 1 and SideWaist sits 5/8 up,
        ' BWaist + BWaistDart in from nBodyWidth.
        SideWaist.Y = CbWaist - 3 / 8

        ' Calculate Back Waist Dart Point 
        WaistRight.X = -Cwd
        WaistRight.Y = 0
        DartLength = LINELENGTH(Nothing, WaistRight)
        Locate(SideWaist, WaistRight, FWaist - Cwd, P0)
        Locate(Nothing, P0, DartLength, WaistLeft)
        WaistDartAngle = CalcAngle(Nothing, WaistRight, WaistLeft)
    End Sub
    ''' <summary>
    ''' BChest is half of ChestCir less two bust mounds. ChestDiff, the excess of a quarter chest
    ''' over BChest, is floored at 0 and added to the quarter for FChest, which is raised to at
    ''' least BustMound + 3/8. ChestCir 36 with BustMound 8 gives 10, 0 and 9. ChestCir 40 with
    ''' BustMound 12 gives 8, 2 and 12, raised to 12.375.
    ''' </summary>
    Friend Sub GetBraChest(ByRef FChest As Double, ByRef BChest As Double)

        ' Calculate Back Chest First
        BChest = (udtMeas.ChestCir - (udtMeas.BustMound * 2)) / 2

        ' Obtain the difference Back from 1/4 Chest Measurement
        ' to make sure the BChest is larger than the WireCurve
        Dim ChestDiff As Double
        ' This local ChestDiff shadows the module field, which keeps its value.
        ChestDiff = (udtMeas.ChestCir / 4) - BChest
        If ChestDiff < 0 Then ChestDiff = 0

        ' Calculate Front Chest
        FChest = (udtMeas.ChestCir / 4) + ChestDiff
        If FChest < udtMeas.BustMound + 3 / 8 Then FChest = udtMeas.BustMound + 3 / 8

    End Sub

    ''' <summary>
    ''' Builds the front side bust dart, returning SideDartAngle, the side-waist and armdepth points
    ''' and the turned waist legs. It recomputes chest, waist and dart point itself. Its call to
    ''' CalcBraWaistDartAngle changes FChest, BChest and nBodyWidth after FArmDepth.X has already
    ''' taken -FChest from GetBraChest.
    ''' </summary>
    Friend Sub CalcBraBodiceSideBustDart(ByRef WaistLeft As Point2d, ByRef WaistRight As Point2d, ByRef SideDartAngle As Double, ByRef FSideWaist As Point2d, ByRef FArmDepth As Point2d)
        Dim WaistDartAngle As Double
        Dim FDartPoint As Point2d
        Dim FrontWaist As Double
        BraBustCupAdjustment(BustAdj)
        GetBraChest(FChest, BChest)
        GetWaist(FrontWaist, BWaist)
        ' FDartPoint is a local filled by GetFrontDartPoint; FUDartPoint is not used anywhere in
        ' this routine.
        GetFrontDartPoint(FDartPoint, dpP0)
        Depth = udtMeas.Cb / 2
        nBodyWidth = BChest * 2
        ' Depth was set to udtMeas.Cb / 2 on the line before, so CbWaist comes to 1 and
        ' FSideWaist.Y to 5/8.
        CbWaist = Depth + 1 - udtMeas.Cb / 2
        Cwd = udtMeas.BraBustPt

        ' Obtain width of sidebody at the bustline
        BWaistDart = BraBackDartWidth()

        FSideWaist.X = -(nBodyWidth - BWaist - BWaistDart)
        FSideWaist.Y = CbWaist - 3 / 8

        ' Calculate ArmDepth
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth

        ' Calculate Waist Dart and Transfer Angle to side
        CalcBraWaistDartAngle(WaistLeft, WaistRight, WaistDartAngle)

        ' The side waist slides FrontWaist - Cwd along an arc from WaistLeft bowed through a point
        ' 1/4 right of the old side waist.
        dpP1.X = FSideWaist.X + 1 / 4
        dpP1.Y = FSideWaist.Y

        LocatePtArc(WaistLeft, dpP1, FSideWaist, FrontWaist - Cwd, FSideWaist)

        ' SideTop comes from the armdepth-to-side-waist line and a horizontal through FDartPoint,
        ' with dpP1 1 to its left. SideBottom and WaistRight are turned by -WaistDartAngle/2, and
        ' WaistLeft and FSideWaist by +WaistDartAngle/2.
        dpP1.X = FDartPoint.X - 1
        dpP1.Y = FDartPoint.Y

        Call FindInt(FArmDepth, FSideWaist, FDartPoint, dpP1, SideTop)
        DartLength = LINELENGTH(FDartPoint, SideTop)
        LinePt(FDartPoint, SideTop, DartLength, -(WaistDartAngle / 2), SideBottom)

        LegLength = LINELENGTH(WaistRight, FDartPoint)
        LinePt(FDartPoint, WaistRight, LegLength, -(WaistDartAngle / 2), WaistRight)

        LegLength = LINELENGTH(WaistLeft, FDartPoint)
        LinePt(FDartPoint, WaistLeft, LegLength, WaistDartAngle / 2, WaistLeft)

        LegLength = LINELENGTH(FSideWaist, FDartPoint)
        LinePt(FDartPoint, FSideWaist, LegLength, WaistDartAngle / 2, FSideWaist)
        ' SideTop rises 2 × BustAdj, and both side legs are re-placed at DartLength + BustAdj/2;
        ' BustAdj 0.375 raises SideTop 0.75 and sets each leg 0.1875 longer.
        SideTop.Y = SideTop.Y + BustAdj * 2
        Locate(FDartPoint, SideTop, DartLength + BustAdj / 2, SideTop)
        Locate(FDartPoint, SideBottom, DartLength + BustAdj / 2, SideBottom)

        ' A non-zero DartOverride turns SideTop about FDartPoint by the angle INCHtoRAD gives for
        ' twice the override, with FArmDepth as the reference, before SideDartAngle is measured.
        If udtSetting.DartOverride <> 0 Then
            Dim Angle As Double

            Angle = INCHtoRAD(FDartPoint, FArmDepth, udtSetting.DartOverride * 2)
            LegLength = LINELENGTH(FDartPoint, SideTop)
            LinePt(FDartPoint, SideTop, LegLength, -Angle, SideTop)

        End If

        SideDartAngle = CalcAngle(FDartPoint, SideTop, SideBottom)
        ' The armdepth point rises by the same 2 × BustAdj as SideTop.
        FArmDepth.Y = FArmDepth.Y + BustAdj * 2
    End Sub
    ''' <summary>
    ''' Picks the back dart width from BraBustCir - WaistCir in 1/16 steps. Any non-zero gap up to
    ''' 1, negatives included, gives 1/4, each further whole unit adds 1/16, and anything over 15
    ''' gives 1 3/16; 8 gives 11/16 and 8.5 gives 3/4. A gap of exactly 0 matches no branch, so the
    ''' result stays 0 until the last test turns it into 1/8.
    ''' </summary>
    Friend Function BraBackDartWidth() As Double

        Dim dPlacketChange As Double

        dPlacketChange = udtMeas.BraBustCir - udtMeas.WaistCir

        If dPlacketChange <> 0 And dPlacketChange <= 1 Then
            BraBackDartWidth = 1 / 4
        ElseIf dPlacketChange > 1 And dPlacketChange <= 2 Then
            BraBackDartWidth = 5 / 16
        ElseIf dPlacketChange > 2 And dPlacketChange <= 3 Then
            BraBackDartWidth = 3 / 8
        ElseIf dPlacketChange > 3 And dPlacketChange <= 4 Then
            BraBackDartWidth = 7 / 16
        ElseIf dPlacketChange > 4 And dPlacketChange <= 5 Then
            BraBackDartWidth = 1 / 2
        ElseIf dPlacketChange > 5 And dPlacketChange <= 6 Then
            BraBackDartWidth = 9 / 16
        ElseIf dPlacketChange > 6 And dPlacketChange <= 7 Then
            BraBackDartWidth = 5 / 8
        ElseIf dPlacketChange > 7 And dPlacketChange <= 8 Then
            BraBackDartWidth = 11 / 16
        ElseIf dPlacketChange > 8 And dPlacketChange <= 9 Then
            BraBackDartWidth = 3 / 4
        ElseIf dPlacketChange > 9 And dPlacketChange <= 10 Then
            BraBackDartWidth = 13 / 16
        ElseIf dPlacketChange > 10 And dPlacketChange <= 11 Then
            BraBackDartWidth = 7 / 8
        ElseIf dPlacketChange > 11 And dPlacketChange <= 12 Then
            BraBackDartWidth = 15 / 16
        ElseIf dPlacketChange > 12 And dPlacketChange <= 13 Then
            BraBackDartWidth = 1
        ElseIf dPlacketChange > 13 And dPlacketChange <= 14 Then
            BraBackDartWidth = 1 + 1 / 16
        ElseIf dPlacketChange > 14 And dPlacketChange <= 15 Then
            BraBackDartWidth = 1 + 1 / 8
        ElseIf dPlacketChange > 15 Then
            BraBackDartWidth = 1 + 3 / 16
        End If

        If BraBackDartWidth = 0 Then BraBackDartWidth = 1 / 8

    End Function
    ''' <summary>
    ''' Draws one straight strap on layer 39: a rectangle 25 long in -X and StrapWidth tall with a
    ''' corner at the origin. It adds seams when SeamAll is on and passes (0, yOffset) to
    ''' SeparatePieces. UnderwireBraBase supplies ShoulderLeft.Y + 2 × BraHeight.
    ''' </summary>
    Friend Sub Straps(ByVal yOffset As Double)

        gActiveCAD.SetLayer(-1, 39)
        gActiveCAD.SetColor(-1, colStraps)

        StrapLength = 25
        StrapWidth = udtSetting.StrapWidth

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0 - StrapLength
        dpP0.Y = 0
        dpP1.X = 0 - StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0 - StrapLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = 0 - StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(39, colStraps, False)
        End If

        dpP0.X = 0
        dpP0.Y = yOffset
        SeparatePieces(39, dpP0)
    End Sub
End Module
