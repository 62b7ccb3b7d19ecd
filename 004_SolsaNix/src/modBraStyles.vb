' Drafts an underwire bra pattern onto CAD layers from the current measurement and style records.
' UnderwireBraBase computes the shared front and back reference points into module-level fields.
' It then checks the front seam total against the bust-curve measurement and moves the seam points
' when they differ. Next it calls one routine each for the center piece, upper cup, lower cup and
' back, chosen by style values, and finishes with straps, stretch scaling, seam allowances and
' piece separation. The drawing routines pass their results to one another through these module
' fields and through global band-length values, so they depend on the order UnderwireBraBase calls
' them in. ShapeTemplate is a separate entry point that overlays every cup-shape curve on one
' front draft.
Option Strict Off
Option Explicit On

''' <summary>
''' Every Dim below is module-level, so a point written by one routine keeps its value for the next.
''' Several routines move points in place (WaistLeft, CFLowerMid, CfTop, BDartPoint), so running a
''' drawing routine again without first rerunning UnderwireBraBase starts from the moved values.
''' </summary>
Module modBraStyles
    '- DO NOT REMOVE THIS COMMENT -- CError.Show
    '****************************************************************
    ' modBraStyles.bas - Draws Base Draft for Bras
    '****************************************************************
    
    
    Dim bReturnVal  As Boolean
    
    '- Local Storage -------------------------------------------------
    '- Front Parameters
    Dim ScalePoint As Point2d
    ''' <summary>
    ''' Lengths of the two halves of the diagonal bust seam, both rounded to one decimal.
    ''' DrawBraUpperCupDiagonal sets both, and DrawBraLowerCupDiagonal lengthens its own curve until
    ''' LowerBustSeamLength is above UpperBustSeamLength.
    ''' </summary>
    Dim UpperBustSeamLength As Double
    Dim LowerBustSeamLength As Double
    Dim HorizontalDartAngle As Double
    Dim CFDartAngle As Double
    Dim SSDartAngle As Double
    Dim MidLtDiagTop As Point2d
    Dim MidLtDiagBottom As Point2d
    Dim MidRtDiagBottom As Point2d
    Dim RtDiagBottom As Point2d
    Dim LtDiagTop As Point2d
    Dim LtDiagBottom As Point2d
    Dim CPCfUpperMid As Point2d
    Dim CPMidRtWireCurve As Point2d
    Dim CPWaistRight As Point2d
    ''' <summary>
    ''' Upper cup bust seam length, written by DrawBraUpperCup or DrawBraUpperCupNursingStyle and
    ''' read by DrawBraLowerCupHorizontal to size the matching lower seam.
    ''' </summary>
    Dim dBraCupSeamLen As Double
    Dim BustSeamAdj As Double
    Dim CurveAdj As Double
    Dim FStrapPt As Point2d
    Dim BStrapPt As Point2d
    Dim dStrapWidthAdj As Double
    ''' <summary>
    ''' Upper and lower side seam end points. Both start as copies of FSSMid and move apart only
    ''' when the bust curve is adjusted, each moving CurveAdj away from FSSMid.
    ''' </summary>
    Dim UFSSMid As Point2d
    Dim LFSSMid As Point2d
    ''' <summary>
    ''' Arc lengths of the right and left wire curves, measured at the end of the front draft. The
    ''' center piece, lower cups and back routines place points and rectangle markings with them, so
    ''' the matching edges have equal lengths.
    ''' </summary>
    Dim RtWireCurveLength As Double
    Dim LtWireCurveLength As Double
    
    '- Back Parameters
    Dim BWaistDartAngle As Double
    ''' <summary>
    ''' Back dart apex and legs. The dart is placed 3 in from center back: nBodyWidth 7 and
    ''' BWaistDart 1 give BWaistLeft.x -4, BDartPoint.x -3.5 and BWaistRight.x -3.
    ''' </summary>
    Dim BWaistRight As Point2d
    Dim BWaistLeft As Point2d
    Dim BDartPoint As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim SideDartAngle As Double
    Dim WaistDartAngle As Double
    Dim ShoulderDartAngle As Double
    Dim WaistLeft As Point2d
    Dim WaistRight As Point2d
    
    '- Measurements
    Dim FWaist As Double
    Dim BChest As Double
    ''' <summary>
    ''' Scratch points shared by most routines for temporary geometry and label positions. Inside
    ''' DrawBraCenterPiece and DrawBraUpperCupNursingStyle, locals of the same name hide the module
    ''' dpP2, P2 and P3.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim FChest As Double
    Dim BWaist As Double
    Dim SideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    Dim P5 As Point2d
    Dim dAngle As Double
    ''' <summary>
    ''' Back dart width from BraBackDartWidth. It sets the dart's spread and, in the hook-and-eye
    ''' back styles, the position of the marking circle on the top edge.
    ''' </summary>
    Dim BWaistDart As Double
    Dim ArmDepth As Point2d
    Dim BustAdj As Double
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
    Dim CFUpperMid As Point2d
    Dim CFLowerMid As Point2d
    Dim CBTop As Point2d
    Dim CBBottom As Point2d
    Dim SSTop As Point2d
    Dim SSBottom As Point2d
    Dim FSSTop As Point2d
    Dim FSSBottom As Point2d
    Dim FSSMid As Point2d
    
    ''' <summary>
    ''' Parts of the bust-curve check: the straight side seam, the left wire arc and the right wire
    ''' arc. CurveLength4 is their total plus BraCfHeight, and UnderwireBraBase and ShapeTemplate
    ''' compare it with udtMeas.BustCurve.
    ''' </summary>
    Dim CurveLength1 As Double
    Dim CurveLength2 As Double
    Dim CurveLength3 As Double
    Dim CurveLength4 As Double

    ''' <summary>
    ''' Entry point for the full bra draft. The steps inside the Try run in sequence, and any
    ''' exception goes to GeneralError with this method's name, so a failure stops the remaining
    ''' steps.
    ''' </summary>
    Friend Sub UnderwireBraBase()

        ' Always True; it serves only as the Case value that matches NursingStyle = True in the
        ' upper-cup choice below.
        Dim blnReturnVal As Boolean = True

        Try
            ' Construction geometry drawn before any piece routine switches layer goes to layer
            ' 195 in red.
            gActiveCAD.SetLayer(-1, 195)
            gActiveCAD.SetColor(-1, Color.Red)


            '*******  BUILD FRONT
            BraBustCupAdjustment(BustAdj) 'gets current bust cup setting.
            GetFrontBraDartPoint(FUDartPoint)
            GetBraChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            CalcNeckline()
            ' CalcNeckShoulderPoints takes BustAdj, so BraBustCupAdjustment has to run before it.
            CalcNeckShoulderPoints(BustAdj)

            ' Offsets the bust point by half the center front width from its returned position,
            ' while the CF points below are set on x = 0. For example, BraCfWidth 1 adds 0.5 to
            ' FUDartPoint.x.
            FUDartPoint.x = FUDartPoint.x + udtSetting.BraCfWidth / 2

            'Back pattern values
            BWaistDart = BraBackDartWidth()
            ' Front and back strap anchors are the shoulder-to-neck midpoints. The front strap
            ' length is stored in udtSetting here; the back one is stored only after BDartPoint
            ' has been placed.
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            udtSetting.FStrapLength = LINELENGTH(FUDartPoint, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            'Side Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            ' Body width is BChest minus ArmDepth.x. For example, BChest 9 and ArmDepth.x 2 give
            ' 7, which puts center back at x = -7.
            nBodyWidth = -(ArmDepth.x - BChest)

            'Front Pattern.
            'rotate waist to neutral position
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'shoulder dart at height of bra and stay inside darts
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            ' ShoulderLeft is first placed from the full shoulder-midpoint leg. It is placed again
            ' after ShoulderRight has been moved by BraHeight, and that second result replaces the
            ' first.
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Each shoulder leg is then turned by a quarter of SideDartAngle, the two in opposite
            ' directions. ShoulderDartAngle, measured next, is the turn the upper cup routines
            ' later apply to CfTop and CFUpperMid.
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -SideDartAngle / 4, ShoulderRight)

            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle / 4, ShoulderLeft)

            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            ' All CF points start on x = 0. The three mid points share the bust-line height and
            ' separate only when the curve adjustment or the cup routines move them. CfTop and
            ' CFBottom sit half of BraCfHeight above and below: FUDartPoint.y 10 and BraCfHeight 2
            ' give 11 and 9.
            CfTop.x = 0
            CfTop.y = FUDartPoint.y + udtSetting.BraCfHeight / 2
            CFBottom.x = 0
            CFBottom.y = FUDartPoint.y - udtSetting.BraCfHeight / 2
            CfMid.x = 0
            CfMid.y = FUDartPoint.y
            CFUpperMid.x = 0
            CFUpperMid.y = FUDartPoint.y
            CFLowerMid.x = 0
            CFLowerMid.y = FUDartPoint.y

            ' Center back runs from 0.5 above the bust line down by BraCbHeight + BraBand - 0.5.
            ' For example, FUDartPoint.y 10, BraCbHeight 2 and BraBand 0.5 give CBTop.y 10.5 and
            ' CBBottom.y 8.
            CBTop.x = -nBodyWidth
            CBTop.y = FUDartPoint.y + 0.5
            CBBottom.x = -nBodyWidth
            CBBottom.y = FUDartPoint.y - (udtSetting.BraCbHeight + udtSetting.BraBand - 0.5)

            ' The dart apex is 1 above the bust line, and both legs start at y = 0.
            BDartPoint.x = -(nBodyWidth - 3 - BWaistDart / 2)
            BDartPoint.y = FUDartPoint.y + 1
            BWaistRight.x = -(nBodyWidth - 3 - BWaistDart)
            BWaistRight.y = 0
            BWaistLeft.x = -(nBodyWidth - 3)
            BWaistLeft.y = 0

            udtSetting.BStrapLength = LINELENGTH(BDartPoint, BStrapPt)

            ' The measured dart angle is doubled. Each leg is then turned by half of the doubled
            ' value, in opposite directions, so each moves by the full original angle. Both legs
            ' are set BraCbHeight + 0.25 from the apex, and the angle is measured again for later
            ' use.
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, BWaistDartAngle / 2, BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -BWaistDartAngle / 2, BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)

            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            '- locate Shoulder Strap Top on back bodice
            'Set Points
            dpP0.x = ArmDepth.x
            dpP0.y = FUDartPoint.y + 1
            dpP1.x = ArmDepth.x
            dpP1.y = FUDartPoint.y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)
            '- locate Shoulder Strap Bottom on back bodice
            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            ' The front side seam lies on the vertical x = -(BustMound - BraCfWidth/2); for
            ' example, BustMound 5 and BraCfWidth 1 give x = -4.5. FSSTop is where the strap-top
            ' line SSTop–ShoulderLeft crosses that vertical.
            dpP0.x = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.y = FUDartPoint.y
            dpP1.x = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP1.y = FUDartPoint.y - 1
            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)

            ' FSSBottom is found before FSSTop is raised by BraUnderarmHeight, so raising the
            ' underarm does not move the bottom point. FSSBottom is then shifted 0.375 in x.
            dpP0.x = FSSTop.x
            dpP0.y = FSSTop.y - 5
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)

            FSSBottom.x = FSSBottom.x + 0.375

            FSSTop.y = FSSTop.y + udtSetting.BraUnderarmHeight

            '- locate bustline
            dpP0.x = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.y = FUDartPoint.y
            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            ' CBTop and CBBottom are turned about BDartPoint by the final back dart angle, each
            ' keeping its own distance from the apex.
            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)

            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)

            ' Each wire curve is a three-point arc whose middle point is 0.25 from the waist point
            ' toward the other end. These two arcs, the straight side seam and BraCfHeight make up
            ' the total curve length.
            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve)
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve)
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)

            ' For example, side seam 3, left arc 9, right arc 4.5 and BraCfHeight 2 give
            ' CurveLength4 = 18.5.
            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight

            ' Within 0.25 either way the curve is accepted, and both side seam points stay at
            ' FSSMid. Otherwise a quarter of the difference is applied at four places: underarm,
            ' CF top, left wire end and right wire end. A total of 18.5 against BustCurve 17.5
            ' gives CurveAdj 0.25, and a total that is short gives a negative CurveAdj.
            If System.Math.Abs(CurveLength4 - udtMeas.BustCurve) < 0.25 Then
                UFSSMid.x = FSSMid.x
                UFSSMid.y = FSSMid.y
                LFSSMid.x = FSSMid.x
                LFSSMid.y = FSSMid.y
            ElseIf System.Math.Abs(CurveLength4 - udtMeas.BustCurve) >= 0.25 Then
                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 4

                ' FSSTop is first pulled 0.15 toward FSSMid, then UFSSMid is moved CurveAdj along
                ' the side seam. CfTop is rebuilt BraCfHeight straight above the moved CFUpperMid.
                Locate(FSSTop, FSSMid, 0.15, FSSTop)
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid)

                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid)
                CfTop.x = CFUpperMid.x
                CfTop.y = CFUpperMid.y + udtSetting.BraCfHeight

                ' LFSSMid and CFLowerMid slide CurveAdj along their wire arcs. The waist points
                ' slide as well and are then reset to BustRadius from the bust point, as at the
                ' start.
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid)
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid)

                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight)
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            End If

            ' The wire arc middle points are rebuilt against the final side seam and CF points and
            ' lowered 0.1. The two wire lengths are then measured from these arcs for the routines
            ' that follow.
            Locate(WaistLeft, LFSSMid, 0.25, MidLtWireCurve)
            MidLtWireCurve.y = MidLtWireCurve.y - 0.1

            Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)
            MidRtWireCurve.y = MidRtWireCurve.y - 0.1

            RtWireCurveLength = LENGTHOFARC(CFLowerMid, MidRtWireCurve, WaistRight)
            LtWireCurveLength = LENGTHOFARC(LFSSMid, MidLtWireCurve, WaistLeft)

            ' The center piece is drawn before the back because it sets CPCfUpperMid and
            ' CPWaistRight, which both back routines read to drop the back wire end.
            DrawBraCenterPiece()

            '- Upper Cup Pattern
            Select Case udtStyle.NursingStyle
                Case blnReturnVal
                    DrawBraUpperCupNursingStyle()
                Case Else
                    Select Case udtStyle.BraCupSeam
                        Case 2
                            DrawBraUpperCupDiagonal()
                        Case Else
                            DrawBraUpperCup()
                    End Select
            End Select

            '- Lower Cup Pattern
            ' The nursing upper cup is cut across whatever the seam, so its lower cup is too.
            Select Case If(udtStyle.NursingStyle, 1, udtStyle.BraCupSeam)
                ' With this selector the lower cup always pairs with the upper cup drawn above.
                ' The diagonal lower cup follows the diagonal upper cup, and the horizontal ones
                ' follow DrawBraUpperCup or the nursing cup, both of which set dBraCupSeamLen.
                Case 2
                    DrawBraLowerCupDiagonal()
                Case Else
                    Select Case udtStyle.BraNumCupSeams
                        Case 2
                            LowerBraCupHorizontalTwoPc()
                        Case Else
                            DrawBraLowerCupHorizontal()
                    End Select
            End Select

            '- Back Pattern
            Select Case udtStyle.BraLowerBand
                ' BraLowerBand 2 selects the partial-band back, and every other value the
                ' full-band back.
                Case 2
                    DrawBraBackPartialBand()
                Case Else
                    DrawBraBackFullBand()
            End Select

            '- Draw Straps
            Select Case udtStyle.StrapStyle
                ' Only StrapStyle 1 and 2 draw straps. Mastectomy and nursing styles pass
                ' ShoulderLeft.y + 10; other styles pass ShoulderLeft.y + 2 × BraHeight, so
                ' BraHeight 3 gives +6. Straight straps also pass 25.
                Case 2 'Shaped Straps
                    If udtStyle.Mastectomy = True Or udtStyle.NursingStyle = True Then
                        ShapedStraps(ShoulderLeft.y + 10)
                    Else
                        ShapedStraps(ShoulderLeft.y + udtSetting.BraHeight * 2)
                    End If
                Case 1  'Straight Straps
                    If udtStyle.Mastectomy = True Or udtStyle.NursingStyle = True Then
                        Straps(ShoulderLeft.y + 10, 25)
                    Else
                        Straps(ShoulderLeft.y + udtSetting.BraHeight * 2, 25)
                    End If
            End Select

            '- Resize stretch pieces
            If udtSetting.BraStretchType0 > 0 Then
                ' A piece is scaled only when its stretch type is above zero. ScalePoint carries
                ' that piece's reduction in x and 1 in y. Layers 100, 102, 104 and 101 use
                ' settings 0, 1, 2 and 4.
                ScalePoint.x = udtSetting.BraStretchReduction0
                ScalePoint.y = 1
                ScaleSelectedPieces(100, dpP0, ScalePoint)
            End If

            If udtSetting.BraStretchType1 > 0 Then
                ScalePoint.x = udtSetting.BraStretchReduction1
                ScalePoint.y = 1
                ScaleSelectedPieces(102, dpP0, ScalePoint)
            End If

            If udtSetting.BraStretchType2 > 0 Then
                ScalePoint.x = udtSetting.BraStretchReduction2
                ScalePoint.y = 1
                ScaleSelectedPieces(104, dpP0, ScalePoint)
            End If

            If udtSetting.BraStretchType4 > 0 Then      'Bra Straps
                ScalePoint.x = udtSetting.BraStretchReduction4
                ScalePoint.y = 1
                ScaleSelectedPieces(101, dpP0, ScalePoint)
            End If

            '- add seams
            '-- front
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            '-- back
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

            '-- Mastectomy Pocket
            If udtStyle.Mastectomy = True Then
                '-Separate Pieces
                dpP0.x = -12
                ' Mastectomy and nursing both draw extra pieces on layer 103. They differ only in
                ' where that layer is moved: (-12, 5) for mastectomy and (-12, 3) for nursing.
                dpP0.y = 5
                SeparatePieces(103, dpP0)
                If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            ElseIf udtStyle.NursingStyle = True Then
                dpP0.x = -12
                dpP0.y = 3
                SeparatePieces(103, dpP0)
                If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            End If

            'Separate Pieces
            'front bodice
            dpP0.x = 7
            ' Each layer is then moved by its own offset. Layer 107 is drawn in this module only
            ' by LowerBraCupHorizontalTwoPc, so it is moved and seamed under the same
            ' BraNumCupSeams = 2 test that selects that routine.
            dpP0.y = 0
            SeparatePieces(101, dpP0)

            'center front
            dpP0.x = 0
            dpP0.y = -2
            SeparatePieces(100, dpP0)

            'front side
            dpP0.x = -2
            dpP0.y = -5
            SeparatePieces(102, dpP0)

            If udtStyle.BraNumCupSeams = 2 Then
                dpP0.x = 5
                dpP0.y = -6
                SeparatePieces(107, dpP0)
                If udtSetting.SeamAll > 0 Then AddSeams(107, colUCBack, True)
            End If

            'back
            dpP0.x = -9
            dpP0.y = -2
            SeparatePieces(104, dpP0)

        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the center front piece on layer 101. Only BraLowerBand 1 and 2 draw anything. For
    ''' other values gdFRBottomBand stays 0, and CPCfUpperMid and CPWaistRight keep their previous
    ''' values, which the back routines still read.
    ''' </summary>
    Friend Sub DrawBraCenterPiece()

        ' Both front bottom band lengths start at 0. This routine sets only gdFRBottomBand, and
        ' only in the branches that draw a lower wire edge.
        gdFLBottomBand = 0
        gdFRBottomBand = 0

        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        Select Case udtStyle.BraLowerBand
            Case 1
                ' The center piece uses its own copy of the CF mid point at bust height. Its wire
                ' arc runs toward WaistRight, with a middle point 0.25 in and nudged 0.15 in x.
                ' CPWaistRight is placed RtWireCurveLength along that arc so the edge matches the
                ' cup's right wire length.
                CPCfUpperMid.x = 0
                CPCfUpperMid.y = FUDartPoint.y

                Locate(CPCfUpperMid, WaistRight, 0.25, CPMidRtWireCurve)
                CPMidRtWireCurve.x = CPMidRtWireCurve.x + 0.15
                LocatePtArc(CPCfUpperMid, CPMidRtWireCurve, WaistRight, RtWireCurveLength, CPWaistRight)

                ' These locals hide the module dpP2 within this case.
                Dim dpP2 As Point2d
                Dim dDx As Double
                Dim dWaistRightDist As Double

                ' dpP2 is the top corner at half the CF width, and dpP1 the point below it at
                ' CPWaistRight's height. dDx is half the bust point measurement, less the distance
                ' to CPWaistRight, plus 0.25: BustPoint 7 and distance 2.5 give 1.25. INCHtoRAD
                ' turns dDx into dAngle.
                dpP2.x = udtSetting.BraCfWidth / 2
                dpP2.y = CPCfUpperMid.y + udtSetting.BraCfHeight
                dpP1.x = udtSetting.BraCfWidth / 2
                dpP1.y = CPWaistRight.y
                dWaistRightDist = LINELENGTH(CPWaistRight, dpP1)
                dDx = (udtMeas.BustPoint / 2) - dWaistRightDist + 0.25
                dAngle = INCHtoRAD(dpP2, dpP1, dDx)

                dpP0.x = 0
                dpP0.y = CPCfUpperMid.y + udtSetting.BraCfHeight
                ' CfTop, CPCfUpperMid, the curve middle point and CPWaistRight are all turned by
                ' -dAngle about dpP2. Each keeps its own distance from dpP2, so the edge tilts as
                ' one.
                LinePt(dpP2, dpP0, udtSetting.BraCfWidth / 2, -dAngle, CfTop)

                LegLength = LINELENGTH(dpP2, CPCfUpperMid)
                LinePt(dpP2, CPCfUpperMid, LegLength, -dAngle, CPCfUpperMid)

                LegLength = LINELENGTH(dpP2, CPMidRtWireCurve)
                LinePt(dpP2, CPMidRtWireCurve, LegLength, -dAngle, CPMidRtWireCurve)

                LegLength = LINELENGTH(dpP2, CPWaistRight)
                LinePt(dpP2, CPWaistRight, LegLength, -dAngle, CPWaistRight)

                ' CfTop is then reset to BraCfHeight straight above the turned CPCfUpperMid,
                ' replacing its turned position.
                CfTop.x = CPCfUpperMid.x
                CfTop.y = CPCfUpperMid.y + udtSetting.BraCfHeight

                dpP0.x = CfTop.x + udtSetting.BraCfWidth / 2
                dpP0.y = CfTop.y
                ' The top edge gets SetDoNotCopyXData only when gActiveCAD.Last returns True with
                ' its handle.
                AddLineBP(CfTop, dpP0)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then
                    SetDoNotCopyXData(glEHandle0)
                End If

                AddLineBP(CfTop, CPCfUpperMid)
                AddArcBP(CPCfUpperMid, CPMidRtWireCurve, CPWaistRight)

                ' The side edge drops 2 × BraBand below CPWaistRight. The lower band arc then
                ' returns to half the CF width at 1 × BraBand below, with its middle point 0.25
                ' short of that. For example, BraBand 0.5 gives a drop of 1 and a return at 0.5
                ' below.
                dpP0.x = CPWaistRight.x
                dpP0.y = CPWaistRight.y - udtSetting.BraBand * 2
                AddLineBP(CPWaistRight, dpP0)

                'Add lower bottom band
                dpP0.x = CPWaistRight.x
                dpP0.y = CPWaistRight.y - udtSetting.BraBand * 2
                dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 - 0.25
                dpP1.y = CPWaistRight.y - udtSetting.BraBand
                dpP2.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                dpP2.y = CPWaistRight.y - udtSetting.BraBand

                AddArcBP(dpP0, dpP1, dpP2)

                ' The length of this lower band arc is left in gdFRBottomBand for later use.
                gdFRBottomBand = LENGTHOFARC(dpP0, dpP1, dpP2)

                CircleMarking(CPCfUpperMid)
                FilledRectangleMarking(CPWaistRight)

                ' Hook-and-eye (1) mirrors layer 101 about the vertical at half the CF width and
                ' draws that fold line. Closures 2 and 4 instead draw a 0.375-wide enclosure
                ' beside it. Other closure values draw neither.
                Select Case udtStyle.BraClosure
                    Case 1 'Hook & Eye Single Mirror Image
                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y - udtSetting.BraBand * 2
                        MirrorPiece(101, dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y - udtSetting.BraBand

                        AddLineBP(dpP0, dpP1)

                    Case 2, 4   ' Closure front bodice or front & back bodice.
                        'draw Band enclosure
                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y - udtSetting.BraBand
                        AddLineBP(dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP1.y = CfTop.y
                        AddLineBP(dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP1.y = CPWaistRight.y - udtSetting.BraBand
                        AddLineBP(dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP0.y = CPWaistRight.y - udtSetting.BraBand
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y - udtSetting.BraBand
                        AddLineBP(dpP0, dpP1)
                End Select

                ' The piece label sits 0.5 above CPWaistRight at half the CF width.
                dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                dpP0.y = CPWaistRight.y + 0.5

                gsPieceName = "Center Piece"
                DrawText(dpP0, 101)

            ' Same tilt construction as case 1, but afterwards CfTop is set a quarter of the CF
            ' width in from CPCfUpperMid instead of straight above it.
            Case 2
                CPCfUpperMid.x = 0
                CPCfUpperMid.y = FUDartPoint.y

                Locate(CPCfUpperMid, WaistRight, 0.25, CPMidRtWireCurve)
                CPMidRtWireCurve.x = CPMidRtWireCurve.x + 0.15
                LocatePtArc(CPCfUpperMid, CPMidRtWireCurve, WaistRight, RtWireCurveLength, CPWaistRight)

                Dim dpP2 As Point2d
                Dim dDx As Double
                Dim dWaistRightDist As Double

                dpP2.x = udtSetting.BraCfWidth / 2
                dpP2.y = CPCfUpperMid.y + udtSetting.BraCfHeight
                dpP1.x = udtSetting.BraCfWidth / 2
                dpP1.y = CPWaistRight.y
                dWaistRightDist = LINELENGTH(CPWaistRight, dpP1)
                dDx = (udtMeas.BustPoint / 2) - dWaistRightDist + 0.25
                dAngle = INCHtoRAD(dpP2, dpP1, dDx)

                dpP0.x = 0
                dpP0.y = CPCfUpperMid.y + udtSetting.BraCfHeight
                LinePt(dpP2, dpP0, udtSetting.BraCfWidth / 2, -dAngle, CfTop)

                LegLength = LINELENGTH(dpP2, CPCfUpperMid)
                LinePt(dpP2, CPCfUpperMid, LegLength, -dAngle, CPCfUpperMid)

                LegLength = LINELENGTH(dpP2, CPMidRtWireCurve)
                LinePt(dpP2, CPMidRtWireCurve, LegLength, -dAngle, CPMidRtWireCurve)

                LegLength = LINELENGTH(dpP2, CPWaistRight)
                LinePt(dpP2, CPWaistRight, LegLength, -dAngle, CPWaistRight)

                CfTop.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 4
                CfTop.y = CPCfUpperMid.y + udtSetting.BraCfHeight

                ' Closures 1, 2 and 4 draw only the top edge and the CF line. Other closures pull
                ' CPWaistRight back to half the wire length and draw the wire arc and bottom edge;
                ' this is the only place this case sets gdFRBottomBand.
                Select Case udtStyle.BraClosure
                    Case 1, 2, 4    'Single Hook & Eye or Hook & Eye with front bodice covered by band
                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        AddLineBP(CfTop, dpP0)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetDoNotCopyXData(glEHandle0)
                        End If
                        AddLineBP(CfTop, CPCfUpperMid)
                    Case Else
                        LocatePtArc(CPCfUpperMid, CPMidRtWireCurve, CPWaistRight, RtWireCurveLength / 2, CPWaistRight)
                        AddArcBP(CPCfUpperMid, CPMidRtWireCurve, CPWaistRight)
                        dpP2.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP2.y = CPWaistRight.y
                        AddLineBP(dpP2, CPWaistRight)
                        gdFRBottomBand = LINELENGTH(dpP2, CPWaistRight)
                        CircleMarking(CPCfUpperMid)
                        FilledRectangleMarking(CPWaistRight)
                End Select

                ' Second pass by closure. Closure 1 mirrors the piece and labels it. Closure 3
                ' draws a closed rectangle BraCfWidth wide and BraCfHeight tall on x = 0 above the
                ' bust line, without the tilt. Closures 2 and 4 add the 0.375-wide enclosure.
                Select Case udtStyle.BraClosure
                    Case 1 'Hook & Eye Single Mirror Image

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y - udtSetting.BraBand * 2
                        MirrorPiece(101, dpP0, dpP1)

                        ' dpP2.x still holds BraCfWidth/2 here, because closure 1 skipped the
                        ' branch that reassigns it, so the label lands at x = 0.
                        dpP0.x = dpP2.x - udtSetting.BraCfWidth / 2
                        dpP0.y = CPWaistRight.y + 0.5

                        gsPieceName = "Center Piece"
                        DrawText(dpP0, 101)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y
                        DrawMarkings(dpP0, dpP1)

                    Case 3 'Zipper

                        dpP0.x = 0
                        dpP0.y = FUDartPoint.y + udtSetting.BraCfHeight
                        dpP1.x = udtSetting.BraCfWidth
                        dpP1.y = FUDartPoint.y + udtSetting.BraCfHeight
                        AddLineBP(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetDoNotCopyXData(glEHandle0)
                        End If

                        dpP0.x = 0
                        dpP0.y = FUDartPoint.y + udtSetting.BraCfHeight
                        dpP1.x = 0
                        dpP1.y = FUDartPoint.y
                        AddLineBP(dpP0, dpP1)
                        dpP0.x = udtSetting.BraCfWidth
                        dpP0.y = FUDartPoint.y + udtSetting.BraCfHeight
                        dpP1.x = udtSetting.BraCfWidth
                        dpP1.y = FUDartPoint.y
                        AddLineBP(dpP0, dpP1)
                        dpP0.x = 0
                        dpP0.y = FUDartPoint.y
                        dpP1.x = udtSetting.BraCfWidth
                        dpP1.y = FUDartPoint.y
                        AddLineBP(dpP0, dpP1)

                    Case 2, 4   ' Closure front bodice or front & back bodice.
                        'draw Band enclosure
                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y
                        DrawMarkings(dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP1.y = CfTop.y
                        AddLineBP(dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP0.y = CfTop.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP1.y = CPWaistRight.y
                        AddLineBP(dpP0, dpP1)

                        dpP0.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2 + 0.375
                        dpP0.y = CPWaistRight.y
                        dpP1.x = CPCfUpperMid.x + udtSetting.BraCfWidth / 2
                        dpP1.y = CPWaistRight.y
                        AddLineBP(dpP0, dpP1)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Draws the horizontal-seam upper cup on layer 100 and, for mastectomy styles, its pocket on
    ''' layer 103. It sets gdNecklineElastic, gdFLTopBand and dBraCupSeamLen;
    ''' DrawBraLowerCupHorizontal needs the last of these.
    ''' </summary>
    Friend Sub DrawBraUpperCup()

        gdNecklineElastic = 0
        gdFLTopBand = 0

        ' CfTop and CFUpperMid are turned by -ShoulderDartAngle about the bust point, each keeping
        ' its own distance from it.
        LegLength = LINELENGTH(FUDartPoint, CfTop)
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)

        ' Cup shape sets how far from the bust point the seam's middle point sits, as a share of
        ' the distance to CFUpperMid. Shapes 0 to 4 give 1/2, 3/8, 1/4, 1/8 and 0, so a distance
        ' of 4 gives 2, 1.5, 1, 0.5 and 0. Any other value leaves dpBust at 0, the same as shape
        ' 4.
        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)
        Dim dpBust As Double

        Select Case udtStyle.BraCupShape
            Case 0
                dpBust = LegLength * 0.5
            Case 1
                dpBust = LegLength * 0.375
            Case 2
                dpBust = LegLength * 0.25
            Case 3
                dpBust = LegLength * 0.125
            Case 4
                dpBust = 0
        End Select

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' CfTop takes CFUpperMid's x before Locate, so it is placed BraCfHeight from CFUpperMid
        ' along that vertical.
        CfTop.x = CFUpperMid.x
        Locate(CFUpperMid, CfTop, udtSetting.BraCfHeight, CfTop)

        AddLineBP(CFUpperMid, CfTop)

        Dim dpS0 As Point2d

        ' dpS0 starts at ShoulderLeft moved by FStrapOffset. Int1 is where the line from the bust
        ' point to dpS0 crosses the line UFSSMid–CFUpperMid. dpS0 is then placed again from Int1
        ' with a negative BraHeight distance.
        dpS0.x = ShoulderLeft.x + udtSetting.FStrapOffset
        dpS0.y = ShoulderLeft.y
        FindInt(UFSSMid, CFUpperMid, FUDartPoint, dpS0, Int1)

        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, dpS0)

        ' Top edge by style. Style 1 draws two shallow arcs meeting at dpS0, each middle point
        ' 0.25 in and lowered 0.05. Style 2 leaves a strap notch between P2 and P3. Style 3 runs
        ' one arc from CfTop through dpS0 to FSSTop. Other values draw no top edge and leave both
        ' lengths at 0.
        Select Case udtStyle.BraUpperCupStyle
            Case 1 'Leveled Arc
                Locate(CfTop, dpS0, 0.25, P0)
                P0.y = P0.y - 0.05
                AddArcBP(CfTop, P0, dpS0)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, dpS0)

                Locate(FSSTop, dpS0, 0.25, P0)
                P0.y = P0.y - 0.05
                AddArcBP(FSSTop, P0, dpS0)
                gdFLTopBand = LENGTHOFARC(FSSTop, P0, dpS0)

                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

            Case 2 'Strap Width
                ' The strap width is widened by the stretch reduction: width 0.5 with reduction
                ' 0.2 gives 0.6. P0 and P1 are that far apart, and P2 and P3 are placed 2 ×
                ' StrapWidth from them, with P3 lifted a further 0.2.
                dStrapWidthAdj = udtSetting.StrapWidth + udtSetting.StrapWidth * udtSetting.BraStretchReduction0
                Locate(dpS0, FUDartPoint, dStrapWidthAdj / 2, P0)
                LinePt(dpS0, P0, dStrapWidthAdj / 2, gdRAngle, P0)
                Locate(P0, dpS0, dStrapWidthAdj, P1)
                Locate(P0, P1, udtSetting.StrapWidth * 2, P2)
                Locate(P1, P0, udtSetting.StrapWidth * 2, P3)
                LinePt(P0, P2, udtSetting.StrapWidth * 2, -gdRAngle, P2)
                LinePt(P1, P3, udtSetting.StrapWidth * 2, gdRAngle, P3)
                P3.y = P3.y + 0.2
                AddLineBP(P2, P3)

                Locate(CfTop, P0, 0.25, P0)
                P0.y = P0.y - 0.1
                AddArcBP(CfTop, P0, P2)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, P2)

                Locate(FSSTop, P1, 0.25, P1)
                P1.y = P1.y - 0.1
                AddArcBP(FSSTop, P1, P3)
                gdFLTopBand = LENGTHOFARC(FSSTop, P1, P3)

            Case 3 'Seam with Cup
                AddArcBP(CfTop, dpS0, FSSTop)
                gdNecklineElastic = LENGTHOFARC(CfTop, dpS0, FSSTop)
        End Select
        ' The seam's middle point is placed dpBust from the bust point toward CFUpperMid. With
        ' shape 4 the distance is 0, and only that shape marks and labels BP at this point.
        Locate(FUDartPoint, CFUpperMid, dpBust, MidBustCurve)

        '** check seam length
        dBraCupSeamLen = LENGTHOFARC(CFUpperMid, MidBustCurve, UFSSMid)

        AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

        '****Draw Seam Marking Dogs (2)******

        ' Draw Bust Point see Marking Dogs
        If udtStyle.BraCupShape = 4 Then 'BP
            '- mark BP
            CircleMarking(MidBustCurve)
            gsPieceName = "BP" '"Bust Point"
            AddTextBP(MidBustCurve, gsPieceName)
        End If

        'CF
        CircleMarking(CFUpperMid)
        'underarm
        LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P1)
        CircleMarking(P1)
        'shoulder strap
        AddLineBP(UFSSMid, FSSTop)
        FilledCircleMarking(UFSSMid)

        '- draw DOGS
        P0.x = CfTop.x
        ' The DOGS line starts 1 below CfTop and ends 1 in and 1 below FSSTop. Each end is then
        ' pulled toward the other, by 1.5 and 1.
        P0.y = CfTop.y - 1
        P1.x = FSSTop.x + 1
        P1.y = FSSTop.y - 1
        Locate(P0, P1, 1.5, P0)
        Locate(P1, P0, 1, P1)
        DrawDOGS(P0, P1)

        dpP0.x = FUDartPoint.x - 1
        dpP0.y = UFSSMid.y + 1.5
        gsPieceName = "Upper Cup"
        DrawText(dpP0, 100)

        dpP0.x = UFSSMid.x
        dpP0.y = CFUpperMid.y
        ' The target pair CFUpperMid and (UFSSMid.x, CFUpperMid.y) lies on one horizontal, so
        ' layer 100 is aligned with its seam ends level.
        AlignPieces(100, UFSSMid, CFUpperMid, dpP0, CFUpperMid)

        ' The pocket copies the cup's bust seam, CF notch and underarm notch onto layer 103. Its
        ' top arc runs from the side seam midpoint to 0.25 below CfTop and is raised 0.3.
        ' MidBustCurve is recomputed with the same dpBust, so the pocket seam has the same middle
        ' point as the cup.
        If udtStyle.Mastectomy Then

            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            'draw shoulder strap
            LocateMid(FSSTop, UFSSMid, P0)
            Locate(CfTop, CFUpperMid, 0.25, P1)

            LocateMid(P0, P1, P2)
            P2.y = P2.y + 0.3
            AddArcBP(P0, P2, P1)
            AddLineBP(CFUpperMid, P1)
            Locate(FUDartPoint, CFUpperMid, dpBust, MidBustCurve)
            AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

            If udtStyle.BraCupShape = 4 Then 'BP
                '- mark BP
                CircleMarking(MidBustCurve)
            End If

            'CF
            CircleMarking(CFUpperMid)
            'underarm
            LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P1)
            CircleMarking(P1)
            'shoulder strap
            AddLineBP(UFSSMid, P0)
            FilledCircleMarking(UFSSMid)

            DrawMarkings(UFSSMid, CFUpperMid)
            dpP0.x = FUDartPoint.x - 1
            dpP0.y = FUDartPoint.y + 3
            gsPieceName = "Mastectomy Pocket"
            DrawText(dpP0, 103)

            dpP0.x = UFSSMid.x
            dpP0.y = CFUpperMid.y

        End If

    End Sub

    ''' <summary>
    ''' Nursing upper cup. The cup on layer 100 is cut at half the CF height and ends in a strap tab
    ''' between P7 and P9. A full-height underlay with the notched top goes on layer 103. It sets
    ''' the same three globals as DrawBraUpperCup, but the elastic and band lengths come from the
    ''' shorter cup edges.
    ''' </summary>
    Friend Sub DrawBraUpperCupNursingStyle()

        gdNecklineElastic = 0
        gdFLTopBand = 0

        LegLength = LINELENGTH(FUDartPoint, CfTop)
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)

        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)
        Dim dpBust As Double

        Select Case udtStyle.BraCupShape
            Case 0
                dpBust = LegLength * 0.5
            Case 1
                dpBust = LegLength * 0.375
            Case 2
                dpBust = LegLength * 0.25
            Case 3
                dpBust = LegLength * 0.125
            Case 4
                dpBust = 0
        End Select

        Dim dpS0 As Point2d
        dpS0.x = ShoulderLeft.x + udtSetting.FStrapOffset
        dpS0.y = ShoulderLeft.y
        FindInt(UFSSMid, CFUpperMid, FUDartPoint, dpS0, Int1)

        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, dpS0)

        ' Same widened strap notch as style 2 of DrawBraUpperCup, computed before the layer switch
        ' so both the cup and the underlay can use P0 to P3.
        dStrapWidthAdj = udtSetting.StrapWidth + udtSetting.StrapWidth * udtSetting.BraStretchReduction0
        Locate(dpS0, FUDartPoint, dStrapWidthAdj / 2, P0)
        LinePt(dpS0, P0, dStrapWidthAdj / 2, gdRAngle, P0)

        Locate(P0, dpS0, dStrapWidthAdj, P1)
        Dim P2 As Point2d
        Locate(P0, P1, udtSetting.StrapWidth * 2, P2)
        Dim P3 As Point2d
        Locate(P1, P0, udtSetting.StrapWidth * 2, P3)

        LinePt(P0, P2, udtSetting.StrapWidth * 2, -gdRAngle, P2)
        LinePt(P1, P3, udtSetting.StrapWidth * 2, gdRAngle, P3)
        P3.y = P3.y + 0.2

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        CfTop.x = CFUpperMid.x
        Dim P8 As Point2d

        ' CfTop.x is set first, so P8 is halfway up the CF line and the nursing cup's CF edge is
        ' half the full height.
        LocateMid(CFUpperMid, CfTop, P8)

        AddLineBP(P8, CFUpperMid)

        '- locate Cf & Shldr Elastic Band location
        Locate(P8, P0, 0.25, P4)
        P4.y = P4.y - 0.1

        Dim P6 As Point2d
        Dim P7 As Point2d

        LocatePtArc(P2, P4, P8, 0.375, P7)
        AddArcBP(P8, P4, P7)
        gdNecklineElastic = LENGTHOFARC(P8, P4, P7)

        '- locate front top band location
        LocateMid(FSSMid, FSSTop, P6)
        Locate(P6, P1, 0.25, P5)
        P5.y = P5.y - 0.1

        '- locate front top band width
        Dim P9 As Point2d
        LocatePtArc(P3, P5, P6, 0.375, P9)
        Locate(P7, P9, udtSetting.StrapWidth - 0.1, P9)

        AddArcBP(P6, P5, P9)
        gdFLTopBand = LENGTHOFARC(P6, P5, P9)

        AddLineBP(P7, P9)
        ' As in DrawBraUpperCup, the seam length is saved before the arc is drawn, for
        ' DrawBraLowerCupHorizontal.
        Locate(FUDartPoint, CFUpperMid, dpBust, MidBustCurve)

        dBraCupSeamLen = LENGTHOFARC(CFUpperMid, MidBustCurve, UFSSMid)
        AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

        '****Draw Seam Marking Dogs (2)******

        ' Draw Bust Point see Marking Dogs
        If udtStyle.BraCupShape = 4 Then 'BP
            '- mark BP
            CircleMarking(MidBustCurve)
            gsPieceName = "BP" '"Bust Point"
            AddTextBP(MidBustCurve, gsPieceName)
        End If

        'CF
        CircleMarking(CFUpperMid)
        'underarm
        LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P4)
        CircleMarking(P4)
        'shoulder strap
        AddLineBP(UFSSMid, P6)
        FilledCircleMarking(UFSSMid)
        DrawMarkings(UFSSMid, CFUpperMid)

        '- underlay pieces
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        AddLineBP(CFUpperMid, CfTop)
        AddLineBP(P2, P3)

        '- underlay front top band location
        Locate(CfTop, P0, 0.25, P0)
        P0.y = P0.y - 0.1

        AddArcBP(CfTop, P0, P2)

        Locate(FSSTop, P1, 0.25, P1)
        P1.y = P1.y - 0.1

        AddArcBP(FSSTop, P1, P3)

        Locate(UFSSMid, CFUpperMid, 0.25, P4)
        P4.y = P4.y + 0.1

        AddArcBP(UFSSMid, P4, CFUpperMid)
        CircleMarking(CFUpperMid)
        FilledCircleMarking(UFSSMid)
        AddLineBP(UFSSMid, FSSTop)

        dpP0.x = UFSSMid.x + 1
        dpP0.y = UFSSMid.y + 1
        dpP1.x = UFSSMid.x + 3
        dpP1.y = UFSSMid.y + 1

        dpP0.x = FUDartPoint.x - 1
        dpP0.y = UFSSMid.y + 1

        gsPieceName = "Upper Cup"
        DrawText(dpP0, 100)

        dpP0.x = UFSSMid.x + 3
        dpP0.y = UFSSMid.y + 3

        gsPieceName = "Upper Cup Underlay"
        DrawText(dpP0, 103)

        dpP0.x = UFSSMid.x
        dpP0.y = CFUpperMid.y
        dpP0.x = UFSSMid.x
        dpP0.y = CFUpperMid.y

    End Sub

    ''' <summary>
    ''' Draws the one-piece lower cup on layer 102 between the side point LFSSMid and CFLowerMid.
    ''' The bust seam forms the top, the wire arc through WaistLeft the bottom, and the layer is
    ''' then aligned the same way as the upper cup.
    ''' </summary>
    Friend Sub DrawBraLowerCupHorizontal()

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' CFLowerMid is first turned by -WaistDartAngle into the trial point P0. If P0 lands above
        ' bust height, CFLowerMid is turned by +WaistDartAngle instead; otherwise it takes the
        ' trial angle.
        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

        If P0.y > FUDartPoint.y Then
            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)
        Else
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)
        End If

        Dim dpBust As Double

        ' Same shares as the upper cup, applied to the CFLowerMid leg; shape 4 also marks the bust
        ' point here.
        Select Case udtStyle.BraCupShape
            Case 0
                dpBust = LegLength * 0.5
            Case 1
                dpBust = LegLength * 0.375
            Case 2
                dpBust = LegLength * 0.25
            Case 3
                dpBust = LegLength * 0.125
            Case 4
                dpBust = 0

                CircleMarking(FUDartPoint)
                gsPieceName = "BP" '"Bust Point"
                AddTextBP(MidBustCurve, gsPieceName)
        End Select

        Locate(FUDartPoint, CFLowerMid, dpBust, MidRtBustCurve) 'get RtBP
        ' Slides CFLowerMid along the seam arc so this seam's length equals dBraCupSeamLen, the
        ' upper cup seam length saved in DrawBraUpperCup or DrawBraUpperCupNursingStyle. The two
        ' cups then sew edge to edge.
        LocatePtArc(LFSSMid, MidRtBustCurve, CFLowerMid, dBraCupSeamLen, CFLowerMid)
        AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
        CircleMarking(CFLowerMid)
        AddArcBP(LFSSMid, WaistLeft, CFLowerMid)

        ' Markings follow the band. Full band (1) marks the wire arc's midpoint. Partial band (2)
        ' marks half the left wire length from LFSSMid and half the right wire length from
        ' CFLowerMid, the same half lengths DrawBraCenterPiece and DrawBraBackPartialBand use.
        If udtStyle.BraLowerBand = 1 Then
            'Fill Rectangle to CF
            LocateMidArc(LFSSMid, WaistLeft, CFLowerMid, dpP0)
            FilledRectangleMarking(dpP0)
        ElseIf udtStyle.BraLowerBand = 2 Then
            'Rectangle marking for wire curve
            LocatePtArc(LFSSMid, WaistLeft, CFLowerMid, LtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)

            LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, RtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)
        End If

        FilledCircleMarking(LFSSMid)

        LocatePtArc(LFSSMid, MidRtBustCurve, CFLowerMid, 2, P1)
        CircleMarking(P1)

        ' The DOGS line runs from the bust seam's middle point to 0.5 above WaistLeft.
        dpP0.x = WaistLeft.x
        dpP0.y = WaistLeft.y + 0.5
        DrawDOGS(MidRtBustCurve, dpP0)

        dpP0.x = FUDartPoint.x - 2
        dpP0.y = FUDartPoint.y - 2
        gsPieceName = "Lower Bra Cup"
        DrawText(dpP0, 102)

        If udtStyle.Mastectomy Then
            ' Mastectomy labels are stacked 0.25 and 0.375 below the piece label.
            dpP0.x = FUDartPoint.x - 2
            dpP0.y = FUDartPoint.y - 2.25
            gsPieceName = "Lower Mastectomy Pocket"
            AddTextBP(dpP0, gsPieceName)
            dpP0.x = FUDartPoint.x - 2
            dpP0.y = FUDartPoint.y - 2.375
            gsPieceName = "Cut Four"
            AddTextBP(dpP0, gsPieceName)
        End If

        dpP0.x = LFSSMid.x
        dpP0.y = CFLowerMid.y
        ' Aligned like the upper cup, with LFSSMid and CFLowerMid set level.
        AlignPieces(102, LFSSMid, CFLowerMid, dpP0, CFLowerMid)

    End Sub

    ''' <summary>
    ''' Splits the lower cup at the bust seam point BP into two pieces that share the seam
    ''' BP–WaistLeft: the side half on layer 102 and the CF half on layer 107. It does not read
    ''' dBraCupSeamLen, so its seam length follows from where CFLowerMid lands.
    ''' </summary>
    Friend Sub LowerBraCupHorizontalTwoPc()

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

        If P0.y > FUDartPoint.y Then
            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)
        Else
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)
        End If

        Dim dpBust As Double

        Select Case udtStyle.BraCupShape
            Case 0
                dpBust = LegLength * 0.5
            Case 1
                dpBust = LegLength * 0.375
            Case 2
                dpBust = LegLength * 0.25
            Case 3
                dpBust = LegLength * 0.125
            Case 4
                dpBust = 0
        End Select

        Dim BP As Point2d

        ' Each arc middle point is 0.25 along its arc from one end. The shared seam BP–WaistLeft
        ' bows 0.2 in x, positive on layer 102 and negative on layer 107, so the two halves get
        ' opposite curves on that edge.
        Locate(FUDartPoint, CFLowerMid, dpBust, BP)
        LocatePtArc(LFSSMid, BP, CFLowerMid, 0.25, MidLtBustCurve)
        LocatePtArc(CFLowerMid, BP, LFSSMid, 0.25, MidRtBustCurve)
        LocatePtArc(LFSSMid, WaistLeft, CFLowerMid, 0.25, LtWireCurve)
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, 0.25, RtWireCurve)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        AddArcBP(LFSSMid, MidLtBustCurve, BP)
        AddArcBP(LFSSMid, LtWireCurve, WaistLeft)

        LocateMid(BP, WaistLeft, P0)
        P0.x = P0.x + 0.2
        AddArcBP(BP, P0, WaistLeft)

        FilledCircleMarking(LFSSMid)

        ' The DOGS line runs between points 0.5 in from each end of BP–WaistLeft.
        Locate(WaistLeft, BP, 0.5, P0)
        Locate(BP, WaistLeft, 0.5, P1)

        DrawDOGS(P0, P1)
        LocatePtArc(LFSSMid, MidLtBustCurve, BP, 2, P1)
        CircleMarking(P1)

        If udtStyle.BraCupShape = 4 Then
            CircleMarking(BP)
            gsPieceName = "BP" '"Bust Point"
            AddTextBP(BP, gsPieceName)
        End If

        FilledRectangleMarking(WaistLeft)

        gActiveCAD.SetLayer(-1, 107)
        gActiveCAD.SetColor(-1, colUCBack)

        '- Right Side
        AddArcBP(CFLowerMid, MidRtBustCurve, BP)
        AddArcBP(CFLowerMid, RtWireCurve, WaistLeft)

        LocateMid(BP, WaistLeft, P0)
        P0.x = P0.x - 0.2
        AddArcBP(BP, P0, WaistLeft)
        CircleMarking(CFLowerMid)

        Locate(WaistLeft, BP, 0.5, P0)
        Locate(BP, WaistLeft, 0.5, P1)

        DrawDOGS(P0, P1)

        If udtStyle.BraCupShape = 4 Then
            CircleMarking(BP)
            gsPieceName = "BP" '"Bust Point"
            AddTextBP(BP, gsPieceName)
        End If

        FilledRectangleMarking(WaistLeft)

        dpP0.x = FUDartPoint.x - 3
        dpP0.y = FUDartPoint.y - 2
        gsPieceName = "Lower Bra Cup Left Side"
        DrawText(dpP0, 102)

        dpP0.x = FUDartPoint.x - 1
        dpP0.y = FUDartPoint.y - 4
        gsPieceName = "Lower Bra Cup Right Side"
        DrawText(dpP0, 107)

    End Sub

    ''' <summary>
    ''' Draws the upper cup for the diagonal cup seam on layer 100. The seam runs from RtDiagBottom
    ''' near CF to LtDiagTop, a third of the way along the top edge. It also sets LtDiagTop,
    ''' LtDiagBottom, SSDartAngle and UpperBustSeamLength, which DrawBraLowerCupDiagonal depends on.
    ''' </summary>
    Friend Sub DrawBraUpperCupDiagonal()

        gdNecklineElastic = 0
        gdFLTopBand = 0

        LegLength = LINELENGTH(FUDartPoint, CfTop)
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)

        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)

        ' Same trial-and-sign test on CFLowerMid as in the horizontal lower cups.
        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

        If P0.y > FUDartPoint.y Then
            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)
        Else
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)
        End If

        ' LtDiagBottom is a third of the wire arc from CFLowerMid, so an arc of 9 gives 3. The two
        ' points 0.25 along the arc are middle points for later arcs.
        LegLength = LENGTHOFARC(CFLowerMid, WaistLeft, LFSSMid)
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, LegLength / 3, LtDiagBottom)
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, 0.25, MidRtDiagBottom)

        LocatePtArc(LFSSMid, WaistLeft, CFLowerMid, 0.25, MidLtDiagBottom)
        ' SSDartAngle is the angle at the bust point between UFSSMid and LFSSMid, which is zero
        ' unless the curve adjustment moved them apart.
        SSDartAngle = CalcAngle(FUDartPoint, UFSSMid, LFSSMid)

        ' RtDiagBottom is LtDiagBottom turned twice about the bust point. The first turn is by the
        ' angle from CFLowerMid to the CF point at bust height; the second is by the angle from
        ' that point to CFUpperMid.
        dpP0.x = 0
        dpP0.y = FUDartPoint.y
        HorizontalDartAngle = CalcAngle(FUDartPoint, CFLowerMid, dpP0)
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        LinePt(FUDartPoint, LtDiagBottom, LegLength, HorizontalDartAngle, P0)

        dpP0.x = 0
        dpP0.y = FUDartPoint.y
        HorizontalDartAngle = CalcAngle(FUDartPoint, dpP0, CFUpperMid)
        LegLength = LINELENGTH(FUDartPoint, P0)
        LinePt(FUDartPoint, P0, LegLength, HorizontalDartAngle, RtDiagBottom)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The cup-shape share is taken of the RtDiagBottom leg in this routine.
        LegLength = LINELENGTH(FUDartPoint, RtDiagBottom)

        Dim dpBust As Double

        Select Case udtStyle.BraCupShape
            Case 0
                dpBust = LegLength * 0.5
            Case 1
                dpBust = LegLength * 0.375
            Case 2
                dpBust = LegLength * 0.25
            Case 3
                dpBust = LegLength * 0.125
            Case 4
                dpBust = 0
        End Select

        CfTop.x = CFUpperMid.x
        Locate(CFUpperMid, CfTop, udtSetting.BraCfHeight, CfTop)

        AddLineBP(CFUpperMid, CfTop)

        Dim dpS0 As Point2d

        dpS0.x = ShoulderLeft.x + udtSetting.FStrapOffset
        dpS0.y = ShoulderLeft.y
        FindInt(UFSSMid, CFUpperMid, FUDartPoint, dpS0, Int1)

        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, dpS0)

        Dim dpS1 As Point2d

        ' LtDiagTop is a third of the top arc measured from FSSTop, so an arc of 6 gives 2; in
        ' this routine only the part from LtDiagTop on is drawn. A BraUpperCupStyle outside 1 to 3
        ' leaves LtDiagTop with its earlier value.
        Select Case udtStyle.BraUpperCupStyle
            Case 1 'Leveled Arc
                Locate(CfTop, dpS0, 0.25, P0)
                P0.y = P0.y - 0.05
                AddArcBP(CfTop, P0, dpS0)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, dpS0)

                Locate(dpS0, FSSTop, 0.25, dpS1)
                dpS1.y = dpS1.y - 0.05

                LegLength = LENGTHOFARC(FSSTop, dpS1, dpS0)
                LocatePtArc(FSSTop, dpS1, dpS0, LegLength / 3, LtDiagTop)
                AddArcBP(LtDiagTop, dpS1, dpS0)
                gdFLTopBand = LENGTHOFARC(LtDiagTop, dpS1, dpS0)

            Case 2 'Strap Width
                dStrapWidthAdj = udtSetting.StrapWidth + udtSetting.StrapWidth * udtSetting.BraStretchReduction0
                Locate(dpS0, FUDartPoint, dStrapWidthAdj / 2, dpS1)
                LinePt(dpS0, dpS1, dStrapWidthAdj / 2, gdRAngle, dpS1)
                Locate(dpS1, dpS0, dStrapWidthAdj, P1)
                Locate(dpS1, P1, udtSetting.StrapWidth * 2, P2)
                Locate(P1, dpS1, udtSetting.StrapWidth * 2, P3)
                LinePt(dpS1, P2, udtSetting.StrapWidth * 2, -gdRAngle, P2)
                LinePt(P1, P3, udtSetting.StrapWidth * 2, gdRAngle, P3)
                P3.y = P3.y + 0.2
                AddLineBP(P2, P3)

                Locate(CfTop, dpS1, 0.25, P0)
                P0.y = P0.y - 0.1
                AddArcBP(CfTop, P0, P2)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, P2)

                Locate(FSSTop, P1, 0.25, P1)
                P1.y = P1.y - 0.1

                LegLength = LENGTHOFARC(FSSTop, P1, P3)
                LocatePtArc(FSSTop, P1, P3, LegLength / 3, LtDiagTop)

                LocatePtArc(FSSTop, P1, P3, LegLength / 3 + 0.25, MidLtDiagTop)
                AddArcBP(LtDiagTop, MidLtDiagTop, P3)
                gdFLTopBand = LENGTHOFARC(LtDiagTop, MidLtDiagTop, P3)

            Case 3 'Seam with Cup
                LegLength = LENGTHOFARC(CfTop, dpS0, FSSTop)
                LocatePtArc(FSSTop, dpS0, CfTop, LegLength / 3, LtDiagTop)
                AddArcBP(CfTop, dpS0, LtDiagTop)
                gdNecklineElastic = LENGTHOFARC(CfTop, dpS0, LtDiagTop)
                ' dpS1 copies dpS0 so the DOGS end below has a point in style 3 as well.
                dpS1.x = dpS0.x
                dpS1.y = dpS0.y
        End Select

        ' The lower diagonal cup marks this same LtDiagTop point.
        RectangleMarking(LtDiagTop)

        ' The elastic edge runs from CFUpperMid to RtDiagBottom, with a middle point 0.25 in and
        ' nudged 0.05 in x.
        Locate(CFUpperMid, RtDiagBottom, 0.25, P0)
        P0.x = P0.x + 0.05
        '- elastic dart
        AddArcBP(CFUpperMid, P0, RtDiagBottom)

        ' With a partial band, the underarm elastic mark is half of RtWireCurveLength along the
        ' elastic arc.
        If udtStyle.BraLowerBand = 2 Then
            '- add rectangle marking for underarm elastic
            LocatePtArc(CFUpperMid, P0, RtDiagBottom, RtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)
        End If

        Locate(FUDartPoint, RtDiagBottom, dpBust, MidBustCurve)

        ' Both seam halves are rounded to one decimal before they are compared. If the upper is
        ' shorter, its middle point drops 0.1 at a time until the upper is strictly longer: 4.2
        ' against 4.4 stops at the first reading of 4.5 or more. An equal pair is left unchanged.
        UpperBustSeamLength = Math.Round(LENGTHOFARC(RtDiagBottom, MidBustCurve, LtDiagTop), 1)
        LowerBustSeamLength = GetLowerBustlineSeamLength()

        If UpperBustSeamLength < LowerBustSeamLength Then
            Do Until UpperBustSeamLength > LowerBustSeamLength
                MidBustCurve.y = MidBustCurve.y - 0.1
                UpperBustSeamLength = Math.Round(LENGTHOFARC(RtDiagBottom, MidBustCurve, LtDiagTop), 1)
            Loop
        End If

        AddArcBP(RtDiagBottom, MidBustCurve, LtDiagTop)

        '****Draw Seam Marking Dogs (2)******
        ' Draw Bust Point see Marking Dogs
        If udtStyle.BraCupShape = 4 Then 'BP
            '- mark BP
            CircleMarking(MidBustCurve)
            gsPieceName = "BP" '"Bust Point"
            AddTextBP(MidBustCurve, gsPieceName)
        End If

        'CF
        CircleMarking(CFUpperMid)
        'underarm
        LocatePtArc(LtDiagTop, MidBustCurve, RtDiagBottom, 2, P1)
        FilledCircleMarking(P1)
        CircleMarking(RtDiagBottom)
        P0.x = CFUpperMid.x
        P0.y = CFUpperMid.y - 1.5
        ' The DOGS line runs between points 1.5 below CFUpperMid and 1.5 below dpS1.
        P1.x = dpS1.x
        P1.y = dpS1.y - 1.5
        DrawDOGS(P0, P1)

        dpP0.x = FUDartPoint.x + 1
        dpP0.y = UFSSMid.y + 2
        gsPieceName = "Upper Cup"
        DrawText(dpP0, 100)

        dpP0.x = UFSSMid.x
        dpP0.y = CFUpperMid.y
    End Sub

    ''' <summary>
    ''' Draws the diagonal lower cup on layer 102 from the same LtDiagTop, with the side seam from
    ''' UFSSMid and a wire arc to LtDiagBottom. It runs only after DrawBraUpperCupDiagonal, since
    ''' both need BraCupSeam 2 and no nursing style, and it uses that routine's points and
    ''' UpperBustSeamLength.
    ''' </summary>
    Friend Sub DrawBraLowerCupDiagonal()

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        AddLineBP(LtDiagTop, FSSTop)
        RectangleMarking(LtDiagTop)

        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        ' LtDiagBottom gets the same -SSDartAngle turn that GetLowerBustlineSeamLength applied to
        ' its local copy. The shares below equal its BustSeamAdj shares, so the first length
        ' measured here equals that estimate.
        LinePt(FUDartPoint, LtDiagBottom, LegLength, -SSDartAngle, LtDiagBottom)
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        Dim dpBust As Double

        Select Case udtStyle.BraCupShape
            Case 0
                dpBust = LegLength * 0.75
            Case 1
                dpBust = LegLength * 0.625
            Case 2
                dpBust = LegLength * 0.375
            Case 3
                dpBust = LegLength * 0.25
            Case 4
                dpBust = 0
        End Select

        ' The wire arc middle point is 0.25 from UFSSMid and moved 0.08 in -x.
        Locate(UFSSMid, LtDiagBottom, 0.25, MidLtDiagBottom)
        MidLtDiagBottom.x = MidLtDiagBottom.x - 0.08
        AddArcBP(UFSSMid, MidLtDiagBottom, LtDiagBottom)
        AddLineBP(UFSSMid, FSSTop)
        Locate(FUDartPoint, LtDiagBottom, dpBust, MidLtBustCurve)

        LowerBustSeamLength = Math.Round(LENGTHOFARC(LtDiagTop, MidLtBustCurve, LtDiagBottom), 1)
        ' The upper cup loop already left UpperBustSeamLength above that estimate. This loop runs
        ' whenever upper exceeds lower and moves the middle point 0.1 in x until the lower seam is
        ' strictly longer: upper 4.5 against lower 4.4 stops at the first reading of 4.6 or more.
        If UpperBustSeamLength > LowerBustSeamLength Then
            Do Until UpperBustSeamLength < LowerBustSeamLength
                MidLtBustCurve.x = MidLtBustCurve.x + 0.1
                LowerBustSeamLength = Math.Round(LENGTHOFARC(LtDiagTop, MidLtBustCurve, LtDiagBottom), 1)
            Loop
        End If

        AddArcBP(LtDiagTop, MidLtBustCurve, LtDiagBottom)
        LocatePtArc(LtDiagTop, MidLtBustCurve, LtDiagBottom, 2, P1)
        FilledCircleMarking(P1)
        CircleMarking(LtDiagBottom)
        ' The full band marks the whole LtWireCurveLength along this wire arc, and the partial
        ' band marks half of it.
        If udtStyle.BraLowerBand = 1 Then
            'Fill Rectangle to CF
            LocatePtArc(UFSSMid, MidLtDiagBottom, LtDiagBottom, LtWireCurveLength, dpP0)
            FilledRectangleMarking(dpP0)
        ElseIf udtStyle.BraLowerBand = 2 Then
            'Rectangle marking for wire curve (center underarm)
            LocatePtArc(UFSSMid, MidLtDiagBottom, LtDiagBottom, LtWireCurveLength / 2, dpP0)
            FilledRectangleMarking(dpP0)
        End If

        '****Draw Seam Marking Dogs (2)******
        ' Draw Bust Point see Marking Dogs
        If udtStyle.BraCupShape = 4 Then 'BP
            '- mark BP
            CircleMarking(MidLtBustCurve)
            gsPieceName = "BP" '"Bust Point"
            AddTextBP(MidLtBustCurve, gsPieceName)
        End If

        FilledCircleMarking(UFSSMid)

        ' The DOGS line runs between points 0.5 in from each end of the bust-curve middle point
        ' and the wire middle point.
        Locate(MidLtBustCurve, MidLtDiagBottom, 0.5, P0)
        Locate(MidLtDiagBottom, MidLtBustCurve, 0.5, P1)
        DrawDOGS(P0, P1)

        dpP0.x = FUDartPoint.x - 4
        dpP0.y = FUDartPoint.y + 1

        gsPieceName = "Lower Bra Cup"
        DrawText(dpP0, 102)

        dpP0.x = LFSSMid.x
        dpP0.y = CFLowerMid.y

    End Sub

    ''' <summary>
    ''' Draws the back for the partial band on layer 104. It reads CPCfUpperMid and CPWaistRight
    ''' from DrawBraCenterPiece to drop the back wire end by the same height, and it moves
    ''' BDartPoint by BStrapOffset in place. Only BraBackStyle 1 and 3 draw edges; any other value
    ''' draws only the label.
    ''' </summary>
    Friend Sub DrawBraBackPartialBand()

        gdBLTopBand = 0
        gdBRTopBand = 0
        gdBLBottomBand = 0
        gdBMidBottomBand = 0

        ' These moves of WaistRight, WaistLeft and the wire middle points change the shared
        ' fields, but WaistLeft is rebuilt from UFSSMid further down.
        Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)
        MidRtWireCurve.y = MidRtWireCurve.y - 0.05

        CFDartAngle = CalcAngle(FUDartPoint, CFLowerMid, CFUpperMid)
        SSDartAngle = CalcAngle(FUDartPoint, UFSSMid, LFSSMid)

        LegLength = LINELENGTH(FUDartPoint, WaistRight)
        LinePt(FUDartPoint, WaistRight, LegLength, CFDartAngle, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, WaistLeft)
        LinePt(FUDartPoint, WaistLeft, LegLength, -SSDartAngle, WaistLeft)

        Locate(CFUpperMid, WaistRight, 0.25, MidRtWireCurve)
        MidRtWireCurve.y = MidRtWireCurve.y - 0.1

        Locate(UFSSMid, WaistLeft, 0.25, MidLtWireCurve)
        MidLtWireCurve.y = MidLtWireCurve.y - 0.1

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim dpFSSTop As Point2d
        Dim dMove2Elastic As Double

        ' dMove2Elastic is the drop from the center piece's CF point to its wire end, so 10 minus
        ' 7.5 gives 2.5. WaistLeft starts LtWireCurveLength across and that far below UFSSMid,
        ' then moves to half the wire length along the arc.
        dMove2Elastic = CPCfUpperMid.y - CPWaistRight.y

        WaistLeft.x = UFSSMid.x + LtWireCurveLength
        WaistLeft.y = UFSSMid.y - dMove2Elastic
        Locate(WaistLeft, UFSSMid, 0.25, MidLtWireCurve)
        MidLtWireCurve.y = MidLtWireCurve.y - 0.1
        LocatePtArc(UFSSMid, MidLtWireCurve, WaistLeft, LtWireCurveLength / 2, WaistLeft)

        Locate(WaistLeft, UFSSMid, 0.25, MidLtWireCurve)
        MidLtWireCurve.y = MidLtWireCurve.y - 0.1
        ' BDartPoint is moved in place, so calling this routine twice without a new base draft
        ' moves it twice.
        BDartPoint.x = BDartPoint.x + udtSetting.BStrapOffset

        Select Case udtStyle.BraBackStyle
            Case 1  'shaped straps draft

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                AddLineBP(FSSTop, UFSSMid)

                ' The shaped top edge runs from FSSTop to a point StrapWidth above the moved
                ' BDartPoint, with its middle point 0.25 in and lowered 0.05. Its length goes to
                ' gdBRTopBand.
                dpP0.x = BDartPoint.x
                dpP0.y = BDartPoint.y + udtSetting.StrapWidth
                Locate(FSSTop, dpP0, 0.25, P0)
                P0.y = P0.y - 0.05
                AddArcBP(dpP0, P0, FSSTop)
                gdBRTopBand = LENGTHOFARC(dpP0, P0, FSSTop)

                dpP0.x = BDartPoint.x
                dpP0.y = BDartPoint.y + udtSetting.StrapWidth
                Locate(CBTop, dpP0, 0.25, P0)
                P0.y = P0.y - 0.1
                AddArcBP(CBTop, P0, dpP0)

                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)
                ' dpFSSTop is CBTop turned by -gdRAngle about CBBottom, and it serves as the
                ' middle point of the bottom arc from CBBottom to WaistLeft.
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, dpFSSTop)
                AddArcBP(CBBottom, dpFSSTop, WaistLeft)
                gdBLBottomBand = LENGTHOFARC(CBBottom, dpFSSTop, WaistLeft)

                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)

                ' The DOGS line starts at the midpoint of the CB edge and runs 8 along the
                ' direction turned by -gdRAngle from CBTop.
                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)
                Locate(P0, P1, 8, P1)
                DrawDOGS(P0, P1)

            Case 3  'closure hook & eye

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                AddLineBP(FSSTop, UFSSMid)

                AddLineBP(FSSTop, CBTop)
                gdBRTopBand = LINELENGTH(FSSTop, CBTop)

                ' The hook marking sits 3 + BWaistDart/2 from CBTop, the same distance
                ' BDartPoint.x was first set in from center back; BWaistDart 1 gives 3.5.
                LegLength = 3 + BWaistDart / 2
                Locate(CBTop, FSSTop, LegLength, P0)
                CircleMarking(P0)

                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, dpFSSTop)
                AddArcBP(CBBottom, dpFSSTop, WaistLeft)
                gdBLBottomBand = LENGTHOFARC(CBBottom, dpFSSTop, WaistLeft)
                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)

                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)
                Locate(P0, P1, 8, P1)
                DrawDOGS(P0, P1)

        End Select

        dpP0.x = UFSSMid.x - 2
        dpP0.y = UFSSMid.y - 0.5
        gsPieceName = "Bra Back"
        DrawText(dpP0, 104)

    End Sub

    ''' <summary>
    ''' Draws the back for the full band on layer 104, and with BraBackStyle 2 part of it goes onto
    ''' layer 105. Unlike the partial back, the wire end is placed the whole LtWireCurveLength along
    ''' the arc. A drop of 2 × BraBand is added below it, and the bottom band is split into
    ''' gdBRBottomBand and gdBLBottomBand at dpFSSBottom.
    ''' </summary>
    Friend Sub DrawBraBackFullBand()

        gdBLTopBand = 0
        gdBRTopBand = 0
        gdBLBottomBand = 0
        gdBRBottomBand = 0
        gdBMidBottomBand = 0
        Dim dpFSSTop As Point2d, dpFSSBottom As Point2d

        Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)
        MidRtWireCurve.y = MidRtWireCurve.y - 0.05

        CFDartAngle = CalcAngle(FUDartPoint, CFLowerMid, CFUpperMid)
        SSDartAngle = CalcAngle(FUDartPoint, UFSSMid, LFSSMid)

        LegLength = LINELENGTH(FUDartPoint, WaistRight)
        LinePt(FUDartPoint, WaistRight, LegLength, CFDartAngle, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, WaistLeft)
        LinePt(FUDartPoint, WaistLeft, LegLength, -SSDartAngle, WaistLeft)

        Locate(CFUpperMid, WaistRight, 0.25, MidRtWireCurve)
        MidRtWireCurve.y = MidRtWireCurve.y - 0.1

        Locate(UFSSMid, WaistLeft, 0.25, MidLtWireCurve)
        MidLtWireCurve.y = MidLtWireCurve.y - 0.1

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim dMove2Elastic As Double

        ' Same dMove2Elastic drop as the partial back, read from the center piece's points.
        dMove2Elastic = CPCfUpperMid.y - CPWaistRight.y

        WaistLeft.x = UFSSMid.x + LtWireCurveLength
        WaistLeft.y = UFSSMid.y - dMove2Elastic
        Locate(WaistLeft, UFSSMid, 0.25, MidLtWireCurve)
        MidLtWireCurve.y = MidLtWireCurve.y - 0.1

        LocatePtArc(UFSSMid, MidLtWireCurve, WaistLeft, LtWireCurveLength, WaistLeft)

        Locate(WaistLeft, UFSSMid, 0.25, MidLtWireCurve)
        MidLtWireCurve.y = MidLtWireCurve.y - 0.1
        ' As in the partial back, BDartPoint is moved in place by BStrapOffset.
        BDartPoint.x = BDartPoint.x + udtSetting.BStrapOffset

        Select Case udtStyle.BraBackStyle
            Case 1  'shaped straps draft

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)

                dpP0.x = WaistLeft.x
                dpP0.y = WaistLeft.y - udtSetting.BraBand * 2
                AddLineBP(WaistLeft, dpP0)
                AddLineBP(FSSTop, UFSSMid)

                dpP0.x = BDartPoint.x
                dpP0.y = BDartPoint.y + udtSetting.StrapWidth
                Locate(FSSTop, dpP0, 0.25, P0)
                P0.y = P0.y - 0.1
                AddArcBP(dpP0, P0, FSSTop)
                gdBRTopBand = LENGTHOFARC(dpP0, P0, FSSTop)

                dpP0.x = BDartPoint.x
                dpP0.y = BDartPoint.y + udtSetting.StrapWidth
                Locate(CBTop, dpP0, 0.25, P0)
                P0.y = P0.y - 0.1

                AddArcBP(CBTop, P0, dpP0)
                AddLineBP(CBTop, CBBottom)

                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, dpFSSTop)

                ' Points at half the wire length and 2 × BraBand short of that give a leg of 2 ×
                ' BraBand, which is turned by -gdRAngle to place dpFSSBottom. Styles 1 and 3 then
                ' move it 2 in -x and 0.25 down; style 2 does not.
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2, P1)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2 - udtSetting.BraBand * 2, P2)
                LinePt(P1, P2, udtSetting.BraBand * 2, -gdRAngle, dpFSSBottom)
                dpFSSBottom.x = dpFSSBottom.x - 2
                dpFSSBottom.y = dpFSSBottom.y - 0.25

                dpP0.x = WaistLeft.x
                dpP0.y = WaistLeft.y - udtSetting.BraBand * 2
                dpP1.x = WaistLeft.x - 0.25
                dpP1.y = WaistLeft.y - udtSetting.BraBand * 2
                AddArcBP(dpP0, dpP1, dpFSSBottom)
                gdBRBottomBand = LENGTHOFARC(dpP0, dpP1, dpFSSBottom)

                AddArcBP(CBBottom, dpFSSTop, dpFSSBottom)
                gdBLBottomBand = LENGTHOFARC(CBBottom, dpFSSTop, dpFSSBottom)
                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)
                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)
                Locate(P0, P1, 8, P1)
                DrawDOGS(P0, P1)

            Case 2  'Lg bust curve, no backsplit for seamline
                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)

                dpP0.x = WaistLeft.x
                dpP0.y = WaistLeft.y - udtSetting.BraBand * 2
                AddLineBP(WaistLeft, dpP0)
                AddLineBP(FSSTop, UFSSMid)

                dpP0.x = BDartPoint.x
                dpP0.y = BDartPoint.y + udtSetting.StrapWidth
                Locate(FSSTop, dpP0, 0.25, P0)
                P0.y = P0.y - 0.1
                AddArcBP(dpP0, P0, FSSTop)
                gdBRTopBand = LENGTHOFARC(dpP0, P0, FSSTop)

                LegLength = LENGTHOFARC(FSSTop, P0, dpP0)
                LocatePtArc(FSSTop, P0, dpP0, LegLength / 4, P1)
                ' From here style 2 draws on layer 105. The CB top arc, CB line and bottom arcs
                ' belong to that second piece, while the wire arc, band drop and top edge stay on
                ' layer 104.
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)

                dpP0.x = BDartPoint.x
                dpP0.y = BDartPoint.y + udtSetting.StrapWidth
                Locate(CBTop, dpP0, 0.25, P0)
                P0.y = P0.y - 0.1

                AddArcBP(CBTop, P0, dpP0)
                AddLineBP(CBTop, CBBottom)

                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, dpFSSTop)

                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2, P1)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2 - udtSetting.BraBand * 2, P2)
                LinePt(P1, P2, udtSetting.BraBand * 2, -gdRAngle, dpFSSBottom)
                dpP0.x = WaistLeft.x
                dpP0.y = WaistLeft.y - udtSetting.BraBand * 2
                dpP1.x = WaistLeft.x - 0.25
                dpP1.y = WaistLeft.y - udtSetting.BraBand * 2
                AddArcBP(dpP0, dpP1, dpFSSBottom)
                gdBRBottomBand = LENGTHOFARC(dpP0, dpP1, dpFSSBottom)

                AddArcBP(CBBottom, dpFSSTop, dpFSSBottom)
                gdBLBottomBand = LENGTHOFARC(CBBottom, dpFSSTop, dpFSSBottom)
                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)

            Case 3  'closure hook & eye

                AddArcBP(WaistLeft, MidLtWireCurve, UFSSMid)
                dpP0.x = WaistLeft.x
                dpP0.y = WaistLeft.y - udtSetting.BraBand * 2
                AddLineBP(WaistLeft, dpP0)
                AddLineBP(FSSTop, UFSSMid)

                AddLineBP(FSSTop, CBTop)
                gdBRTopBand = LINELENGTH(FSSTop, CBTop)

                ' Same hook marking offset as in the partial back, 3 + BWaistDart/2 from CBTop.
                LegLength = 3 + BWaistDart / 2
                Locate(CBTop, FSSTop, LegLength, P0)
                CircleMarking(P0)

                AddLineBP(CBTop, CBBottom)
                LegLength = LINELENGTH(CBTop, CBBottom)
                LinePt(CBBottom, CBTop, LegLength, -gdRAngle, dpFSSTop)

                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2, P1)
                LocatePtArc(WaistLeft, MidLtWireCurve, UFSSMid, LtWireCurveLength / 2 - udtSetting.BraBand * 2, P2)
                LinePt(P1, P2, udtSetting.BraBand * 2, -gdRAngle, dpFSSBottom)
                dpFSSBottom.x = dpFSSBottom.x - 2
                dpFSSBottom.y = dpFSSBottom.y - 0.25

                dpP0.x = WaistLeft.x
                dpP0.y = WaistLeft.y - udtSetting.BraBand * 2
                dpP1.x = WaistLeft.x - 0.25
                dpP1.y = WaistLeft.y - udtSetting.BraBand * 2
                AddArcBP(dpP0, dpP1, dpFSSBottom)
                gdBRBottomBand = LENGTHOFARC(dpP0, dpP1, dpFSSBottom)

                AddArcBP(CBBottom, dpFSSTop, dpFSSBottom)
                gdBLBottomBand = LENGTHOFARC(CBBottom, dpFSSTop, dpFSSBottom)
                FilledRectangleMarking(WaistLeft)
                FilledCircleMarking(UFSSMid)
                LocateMid(CBTop, CBBottom, P0)
                LegLength = LINELENGTH(CBTop, P0)
                LinePt(P0, CBTop, LegLength, -gdRAngle, P1)
                Locate(P0, P1, 8, P1)
                DrawDOGS(P0, P1)
        End Select

        dpP0.x = UFSSMid.x - 2
        dpP0.y = UFSSMid.y - 0.5
        gsPieceName = "Bra Back"
        DrawText(dpP0, 104)

    End Sub

    '**********CURVED LINE***************
    Friend Sub ShapeTemplate()
        ' Builds the same front reference points as UnderwireBraBase, then draws every cup-shape
        ' seam curve together on the upper (100) and lower (102) cups. It differs from the base in
        ' four ways: CBBottom leaves out BraBand, FSSTop is not raised by BraUnderarmHeight, only
        ' an over-long bust curve is corrected (by a sixth, not a quarter), and CFLowerMid is
        ' always turned by -WaistDartAngle.
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'Get Points

            '*******  BUILD FRONT
            BraBustCupAdjustment(BustAdj)
            GetFrontBraDartPoint(FUDartPoint)
            GetChest(FChest, BChest)
            GetBraChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            FUDartPoint.x = FUDartPoint.x + udtSetting.BraCfWidth / 2

            'Back pattern values
            BWaistDart = BraBackDartWidth()
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            'Side Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            nBodyWidth = -(ArmDepth.x - BChest)

            '  CONSTRUCT FRONT PATTERN
            '*Rotate Waist to Neutral Position
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'Shoulder Dart
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)

            'Set the position of the ShoulderLeft prior to moving ShoulderRight to
            'position the left edge of the Shoulder Strap at the bustline height.
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            ' ShoulderLeft is placed twice, as in UnderwireBraBase; only the second placement,
            ' after ShoulderRight moves by BraHeight, is kept.
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -SideDartAngle / 4, ShoulderRight)

            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle / 4, ShoulderLeft)

            CfTop.x = 0
            CfTop.y = FUDartPoint.y + udtSetting.BraCfHeight / 2

            CFBottom.x = 0
            CFBottom.y = FUDartPoint.y - udtSetting.BraCfHeight / 2

            CfMid.x = 0
            CfMid.y = FUDartPoint.y

            CFUpperMid.x = 0
            CFUpperMid.y = FUDartPoint.y

            CFLowerMid.x = 0
            CFLowerMid.y = FUDartPoint.y

            CBTop.x = -nBodyWidth
            CBTop.y = FUDartPoint.y + 0.5
            CBBottom.x = -nBodyWidth
            CBBottom.y = FUDartPoint.y - (udtSetting.BraCbHeight - 0.5)

            BDartPoint.x = -(nBodyWidth - 3 - BWaistDart / 2)
            BDartPoint.y = FUDartPoint.y + 1
            BWaistRight.x = -(nBodyWidth - 3 - BWaistDart)
            BWaistRight.y = 0
            BWaistLeft.x = -(nBodyWidth - 3)
            BWaistLeft.y = 0

            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, BWaistDartAngle / 2, BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -BWaistDartAngle / 2, BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)

            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            '- locate Shoulder Strap Top on back bodice
            'Set the points
            dpP0.x = ArmDepth.x
            dpP0.y = FUDartPoint.y + 1
            dpP1.x = ArmDepth.x
            dpP1.y = FUDartPoint.y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            '- locate Shoulder Strap Bottom on back bodice
            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            dpP0.x = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.y = FUDartPoint.y
            dpP1.x = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP1.y = FUDartPoint.y - 1
            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)

            '- locate front top back band seamline location
            dpP0.x = FSSTop.x
            dpP0.y = FSSTop.y - 5
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)
            FSSBottom.x = FSSBottom.x + 0.375

            '- locate bustline
            dpP0.x = -(udtMeas.BustMound - udtSetting.BraCfWidth / 2)
            dpP0.y = FUDartPoint.y

            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)
            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)
            '- measure side seam for length
            CurveLength1 = LINELENGTH(FSSTop, FSSMid)
            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve)
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)
            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve)
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)

            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight

            Dim dCurveAdj As Double

            If CurveLength4 - udtMeas.BustCurve < 0.25 Then
                'length is within range or short. Both side seam points stay at FSSMid.
                UFSSMid.x = FSSMid.x
                UFSSMid.y = FSSMid.y
                LFSSMid.x = FSSMid.x
                LFSSMid.y = FSSMid.y
            ElseIf CurveLength4 - udtMeas.BustCurve >= 0.25 Then
                ' Here a sixth of the excess is used; 19 against BustCurve 17.5 gives 0.25.
                dCurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6

                ' Adjust bust circumference
                Locate(FSSTop, FSSMid, 0.15, FSSTop)
                Locate(FSSMid, FSSTop, dCurveAdj, UFSSMid) 'shift underarm
                Locate(CFUpperMid, CfTop, dCurveAdj, CFUpperMid) 'shift cfUpperMid
                CfTop.x = CFUpperMid.x
                CfTop.y = CFUpperMid.y + udtSetting.BraCfHeight
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, dCurveAdj, LFSSMid)
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, dCurveAdj, CFLowerMid) 'shift cfLowerMid

                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, dCurveAdj, WaistLeft)
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, dCurveAdj, WaistRight)
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            End If

            ' Both dart angles are measured after the adjustment, so they include any moved waist
            ' points.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, CfTop)
            LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)

            LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
            LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)

            LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Both cups use this upper leg length for every share. A length of 4 puts middle
            ' points at 2, 1.5, 1 and 0.5 from the bust point, and one more arc passes through the
            ' bust point itself.
            LegLength = LINELENGTH(CFUpperMid, FUDartPoint)

            Dim dpBust As Double
            dpBust = LegLength * 0.5
            Locate(FUDartPoint, CFUpperMid, dpBust, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            dpBust = LegLength * 0.375
            Locate(FUDartPoint, CFUpperMid, dpBust, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            dpBust = LegLength * 0.25
            Locate(FUDartPoint, CFUpperMid, dpBust, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            dpBust = LegLength * 0.125
            Locate(FUDartPoint, CFUpperMid, dpBust, P0)
            AddArcBP(CFUpperMid, P0, UFSSMid)
            AddArcBP(CFUpperMid, FUDartPoint, UFSSMid)

            ' Outline and guide lines for the upper cup: CF, top, strap, side seam and the two
            ' lines from the bust point.
            AddLineBP(CFUpperMid, CfTop)
            AddLineBP(CfTop, ShoulderLeft)
            AddLineBP(ShoulderLeft, FSSTop)
            AddLineBP(UFSSMid, FSSTop)
            AddLineBP(CFUpperMid, FUDartPoint)
            AddLineBP(FUDartPoint, FSSMid)

            dpP0.x = FUDartPoint.x - 2
            dpP0.y = FUDartPoint.y + 1
            gsPieceName = "Upper Cup"
            DrawText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            dpBust = LegLength * 0.5

            Locate(FUDartPoint, CFLowerMid, dpBust, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            dpBust = LegLength * 0.375

            Locate(FUDartPoint, CFLowerMid, dpBust, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            dpBust = LegLength * 0.25

            Locate(FUDartPoint, CFLowerMid, dpBust, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)
            dpBust = LegLength * 0.125

            Locate(FUDartPoint, CFLowerMid, dpBust, MidRtBustCurve)
            AddArcBP(LFSSMid, MidRtBustCurve, CFLowerMid)

            AddArcBP(LFSSMid, FUDartPoint, CFLowerMid)
            AddArcBP(LFSSMid, WaistLeft, CFLowerMid)
            AddLineBP(FUDartPoint, FSSMid)
            AddLineBP(CFLowerMid, FUDartPoint)

            dpP0.x = 0
            dpP0.y = -3
            ' Only the lower cup layer is moved, 3 down, so the two cups can be seen apart.
            SeparatePieces(102, dpP0)

            dpP0.x = FUDartPoint.x - 2
            dpP0.y = FUDartPoint.y - 4
            gsPieceName = "Lower Cup"
            DrawText(dpP0, 102)

        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Estimates the lower diagonal seam length for DrawBraUpperCupDiagonal. It writes to the
    ''' module-level BustSeamAdj and MidLtBustCurve as it works. SSDartAngle,
    ''' LtDiagTop and LtDiagBottom must already be set.
    ''' </summary>
    Friend Function GetLowerBustlineSeamLength() As Double

        ' Works on a local copy of the turned LtDiagBottom, so the field itself is unchanged;
        ' DrawBraLowerCupDiagonal later applies the same turn to the field.
        Dim dpDiagBottom As Point2d
        LegLength = LINELENGTH(FUDartPoint, LtDiagBottom)
        LinePt(FUDartPoint, LtDiagBottom, LegLength, -SSDartAngle, dpDiagBottom)
        LegLength = LINELENGTH(FUDartPoint, dpDiagBottom)

        ' These shares match DrawBraLowerCupDiagonal. For a BraCupShape outside 0 to 4,
        ' BustSeamAdj keeps its last value because it is a module field.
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

        Locate(FUDartPoint, dpDiagBottom, BustSeamAdj, MidLtBustCurve)

        ' Rounded to one decimal like UpperBustSeamLength, so the caller's loop compares both
        ' lengths in 0.1 steps.
        GetLowerBustlineSeamLength = Math.Round(LENGTHOFARC(LtDiagTop, MidLtBustCurve, dpDiagBottom), 1)

    End Function

End Module
