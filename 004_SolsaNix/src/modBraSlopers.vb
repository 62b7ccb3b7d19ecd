''' <summary>
''' Every point and length is a module-level field, not a local. All five sloper subs and both cup
''' subs share one set of values, and each sub starts from whatever the previous call left in the
''' fields it does not reassign.
''' </summary>
Module modBraSlopers
    Private RtWireCurveLength As Double
    Private LtWireCurveLength As Double
    Private ShoulderDartAngle As Double
    Private dBodyWidth As Double
    Private FStrapPt As Point2d
    Private BStrapPt As Point2d
    Private CfTop As Point2d
    Private CFBottom As Point2d
    Private CBTop As Point2d
    Private CBBottom As Point2d
    Private SSTop As Point2d
    Private SSBottom As Point2d
    Private FSSTop As Point2d
    Private FSSBottom As Point2d
    Private BWaistLeft As Point2d
    Private BWaistRight As Point2d
    Private BDartPoint As Point2d
    Private CurveLength1 As Double
    Private CurveLength2 As Double
    Private CurveLength3 As Double
    Private CurveLength4 As Double
    Private UFSSMid As Point2d
    Private LFSSMid As Point2d
    Private FSSMid As Point2d
    Private CFLowerMid As Point2d
    Private CFUpperMid As Point2d
    Private CfMid As Point2d
    Private MidBustCurve As Point2d
    Private MidLtWireCurve As Point2d
    Private MidRtWireCurve As Point2d
    Private MidRtBustCurve As Point2d
    Private CurveAdj As Double
    Private BWaistDartAngle As Double
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private SideDartAngle As Double
    Private WaistDartAngle As Double
    Private WaistLeft As Point2d
    Private WaistRight As Point2d
    Private FWaist As Double
    Private BChest As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private BWaist As Double
    Private SideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private Int1 As Point2d
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private P3 As Point2d
    Private P4 As Point2d
    Private dAngle As Double
    Private BWaistDart As Double
    Private ArmDepth As Point2d
    Private BustAdj As Double

    Friend Sub VerticalBraSloper()
        'Draws Vertical bra sloper for New Bra Verticle project type
        Try
            gActiveCAD.SetLayer(-1, 195) 'clear layer for sloper
            gActiveCAD.SetColor(-1, Color.Black)
            BraBustCupAdjustment(BustAdj)
            GetBraChest(FChest, BChest)

            GetFrontBraDartPoint(FUDartPoint)
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Back Waist Dart
            BWaistDart = BraBackDartWidth()

            'Locate Shoulder Strap
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            'Side Seam Bust Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            ' Both waist dart legs are set to BustRadius from the dart point. Every later move of
            ' WaistLeft or WaistRight is followed by the same call, so the legs stay equal.
            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'Lengthen sholders to back bust dart point
            LocateMid(gdpFNeckPt, gdpFShldPt, ShoulderRight)
            ' ShoulderLeft placed here is provisional. It is recomputed after ShoulderRight is
            ' raised by BraHeight, and nothing reads it in between.
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Raise shoulder point 5/8" from dart point
            'we really want to rotate the sholder to allow this dart
            'to close this typicaly amount wide open.  Currently this
            'is 35-30 or 5mm out.  The calc is 6mm off.  This lifts
            'the shoulder from the dart point 7mm making his dart
            'close at 3/8" wide.  So I calc and adjust the angle to move
            'the shoulder the correct value (.244"), which closes the dart
            '5/8
            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            'by raising the shoulder point the height value chosen the angle should be corrected to maintain the dart opening chosen
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Close dart backside 1/2 open and front side 1/4 open
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            ' LegLength is measured again before each turn because ShoulderRight has just moved.
            ' The two legs turn a quarter of SideDartAngle each in opposite directions, so
            ' together the opening changes by half of it. Example: 20 degrees gives 5 per leg and
            ' 10 in all.
            LinePt(FUDartPoint, ShoulderRight, LegLength, -(SideDartAngle / 4), ShoulderRight)
            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle / 4, ShoulderLeft)

            'Diagonal 
            dBodyWidth = -(ArmDepth.X - BChest)

            'Center
            CfTop.X = 0
            ' The centre front runs along X = 0, centred on the dart point's height. Example:
            ' BraCfHeight 1.5 and dart Y 6 put CfTop at 6.75 and CFBottom at 5.25.
            CfTop.Y = FUDartPoint.Y + (udtSetting.BraCfHeight / 2)

            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - (udtSetting.BraCfHeight / 2)

            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y

            ' CFUpperMid and CFLowerMid start on the centre front at dart height. They separate
            ' only when the bust curve adjustment moves them.
            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y

            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            'Side seam
            CBTop.X = -dBodyWidth
            ' CBTop is 0.5 above the dart point and CBBottom is BraCbHeight − 0.5 below, so the
            ' back edge spans exactly BraCbHeight. Example: 2 gives 0.5 above and 1.5 below.
            CBTop.Y = FUDartPoint.Y + 0.5

            CBBottom.X = -dBodyWidth
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight - 0.5)

            'Back Waist Dart
            'Waist
            BDartPoint.X = -(dBodyWidth - 3 - (BWaistDart / 2))
            ' The back dart starts 3 in from the back edge, with its point midway and 1 above dart
            ' height. Example: dBodyWidth 11 and BWaistDart 1 put the legs at X −8 and −7 and the
            ' point at −7.5.
            BDartPoint.Y = FUDartPoint.Y + 1

            BWaistRight.X = -(dBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0

            BWaistLeft.X = -(dBodyWidth - 3)
            BWaistLeft.Y = 0

            'Angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            ' The measured angle is doubled, and each leg then turns by half of that, which is the
            ' measured angle, in opposite directions. The angle is measured again after both legs
            ' are set to BraCbHeight + 0.25, because CBTop and CBBottom are turned by the final
            ' value.
            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, (BWaistDartAngle / 2), BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)
            'Recalc angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            'Armhole
            dpP0.X = ArmDepth.X
            ' dpP0 and dpP1 form a vertical reference at ArmDepth.X, 1 above and 1 below dart
            ' height. SSTop is where the back top line crosses it.
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            ' dpP1 must still be the lower armhole reference here. Both dpP0 and dpP1 are
            ' reassigned for the bust mound line just below.
            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            'Front Side Seam Bust Dart
            'pt1
            dpP0.X = -udtMeas.BustMound
            dpP0.Y = FUDartPoint.Y

            'pt2
            dpP1.X = -udtMeas.BustMound
            dpP1.Y = FUDartPoint.Y - 1

            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)

            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5 'just extending it out
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)
            ' The 0.375 shift must come before FSSMid is found, because FSSMid lies on the FSSTop
            ' to FSSBottom line this shift tilts.
            FSSBottom.X = FSSBottom.X + 0.375 '3/32 diff from front body to back body-same as half the side seam

            dpP0.X = -(udtMeas.BustMound)
            dpP0.Y = FUDartPoint.Y

            ' FSSMid is where the horizontal through the dart point meets the tilted side seam.
            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            'back cut line
            'Lengthen lines for wire bra
            LegLength = LINELENGTH(BDartPoint, CBTop)
            ' This uses the re-measured BWaistDartAngle, so it must stay after that recalculation.
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)

            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)

            ' The wire arcs are bent through a point 0.25 along from the waist end. These lengths
            ' use the points before any bust curve adjustment; the arcs are drawn after it.
            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve) 'The .3 was for diag part so leaving it just in case
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve) 'The -.3 was for diag part so leaving it just in case
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)


            ' The bust curve total is the upper side leg, both wire arcs and the full centre front
            ' height. Example: 1.8 + 3.4 + 3.3 + 1.5 = 10.0. Against a BustCurve of 8.8 the excess
            ' is 1.2, which is at least 0.25, so the adjustment runs.
            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight
            ' Excess under 0.25 changes nothing in this sub. UFSSMid and LFSSMid are not drawn
            ' here, so only the long branch's moves of FSSTop, CfTop, CFLowerMid, WaistLeft and
            ' WaistRight reach the output.
            If CurveLength4 - udtMeas.BustCurve < 0.25 Then

            ElseIf CurveLength4 - udtMeas.BustCurve >= 0.25 Then
                'this is an adjustment for the bust curve
                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6
                'upper
                Locate(FSSTop, FSSMid, 0.15, FSSTop) 'Shoulder Dart opening
                ' CurveAdj is the excess over BustCurve split into six shares. Six calls in this
                ' branch take it as their distance: this one, CFUpperMid, LFSSMid, CFLowerMid,
                ' WaistLeft and WaistRight. Example: excess 1.2 gives 0.2 for each.
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid) 'Center
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid) 'Front
                CfTop.X = CFUpperMid.X
                ' CfTop is rebuilt a full BraCfHeight above the moved CFUpperMid. It no longer
                ' sits half the height above the dart point as first set. Example: height 1.5 and
                ' CFUpperMid.Y 6.2 give 7.7.
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight '1 add half curve adjustment because moving everything with it
                'lower
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid) 'Back
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid) 'Front
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)  'Back
                ' After sliding along its arc, WaistLeft is placed again at BustRadius from the
                ' dart point, as at the start. WaistRight gets the same treatment two lines down,
                ' so both dart legs keep one length.
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight) 'Front
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)

            End If

            ' The wire arcs run from the waist points the adjustment left, bent as above, so they
            ' meet the dart and waist lines below.
            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve)
            AddArcBP(WaistLeft, MidLtWireCurve, FSSMid)
            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve)
            AddArcBP(WaistRight, MidRtWireCurve, CFLowerMid)

            'Front CenterLine
            AddLineBP(CfTop, CFBottom)

            'Front Side   
            AddLineBP(CfTop, ShoulderRight)
            AddLineBP(CFBottom, WaistRight)
            AddLineBP(FUDartPoint, ShoulderRight)
            AddLineBP(FUDartPoint, WaistRight)

            'Markings for CF
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y
            DrawMarkings(dpP0, FUDartPoint)

            'Back Side
            'Side Seam Bust Dart
            AddLineBP(FSSTop, FSSBottom)
            AddLineBP(ShoulderLeft, FSSTop)
            AddLineBP(WaistLeft, FSSBottom)
            AddLineBP(FUDartPoint, ShoulderLeft)

            AddLineBP(FUDartPoint, WaistLeft)

            'Markings for Bust Dart
            dpP1.X = -udtMeas.BustMound
            dpP1.Y = FUDartPoint.Y
            DrawMarkings(FUDartPoint, dpP1)

            'Back Waist Dart
            gActiveCAD.SetLayer(-1, 195) 'clear layer for sloper
            gActiveCAD.SetColor(-1, Color.Black)

            DrawMarkings(SSTop, SSBottom)

            AddLineBP(CBTop, CBBottom)
            AddLineBP(CBTop, BDartPoint)
            AddLineBP(BDartPoint, SSTop)
            AddLineBP(SSTop, FSSTop)
            AddLineBP(FSSTop, FSSBottom)

            AddLineBP(CBBottom, BWaistRight)
            AddLineBP(BWaistRight, SSBottom)
            AddLineBP(SSBottom, FSSBottom)
        Catch ex As Exception
            ' The error is reported with this method's name and not rethrown. Anything drawn
            ' before the failure stays on the drawing, and the caller carries on.
            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try
    End Sub '*** BRA CODE *** 11/9

    Friend Sub VerticalBraSloperAdjusted()
        'Draws Vertical bra sloper for New Bra Verticle project type
        Try
            gActiveCAD.SetLayer(-1, 195) 'clear layer for sloper
            gActiveCAD.SetColor(-1, Color.Red)

            BraBustCupAdjustment(BustAdj)
            GetFrontBraDartPoint(FUDartPoint)
            GetChest(FChest, BChest)
            GetBraChest(FChest, BChest)   'For the adjusted sloper I have to assign both variables Front and Back to FChest this does that.
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Back Waist Dart
            BWaistDart = BraBackDartWidth()

            'Locate Shoulder Strap
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            'Side Seam Bust Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            dBodyWidth = -(ArmDepth.X - BChest)

            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'Lengthen sholders to back bust dart point
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Close dart backside 1/2 open and front side 1/4 open
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -(SideDartAngle / 4), ShoulderRight)
            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, (SideDartAngle / 4), ShoulderLeft)

            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            'Center
            CfTop.X = 0
            CfTop.Y = FUDartPoint.Y + (udtSetting.BraCfHeight / 2)

            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - (udtSetting.BraCfHeight / 2)

            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y

            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y

            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            'Side seam
            CBTop.X = -dBodyWidth
            CBTop.Y = FUDartPoint.Y + 0.5

            CBBottom.X = -dBodyWidth
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight - 0.5)

            'Back Waist Dart
            'Waist
            BDartPoint.X = -(dBodyWidth - 3 - (BWaistDart / 2))
            BDartPoint.Y = FUDartPoint.Y + 1

            BWaistRight.X = -(dBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0

            BWaistLeft.X = -(dBodyWidth - 3)
            BWaistLeft.Y = 0

            'Angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, (BWaistDartAngle / 2), BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)
            'Recalc angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            'Armhole
            dpP0.X = ArmDepth.X
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            'Front Side Seam Bust Dart
            'pt1
            dpP0.X = -udtMeas.BustMound
            dpP0.Y = FUDartPoint.Y

            'pt2
            dpP1.X = -udtMeas.BustMound
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)

            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5 'just extending it out
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)
            FSSBottom.X = FSSBottom.X + 0.375 '3/32 diff from front body to back body-same as half the side seam

            dpP0.X = -(udtMeas.BustMound)
            dpP0.Y = FUDartPoint.Y

            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            'back cut line
            'Lengthen lines for wire bra
            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)

            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)

            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve) 'The .3 was for diag part so leaving it just in case
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve) 'The -.3 was for diag part so leaving it just in case
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)


            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight
            ' Excess under 0.25 makes UFSSMid and LFSSMid both equal FSSMid, so the upper and
            ' lower pieces meet at one side point.
            If CurveLength4 - udtMeas.BustCurve < 0.25 Then

                UFSSMid.X = FSSMid.X
                UFSSMid.Y = FSSMid.Y

                LFSSMid.X = FSSMid.X
                LFSSMid.Y = FSSMid.Y

            ElseIf CurveLength4 - udtMeas.BustCurve >= 0.25 Then
                'this is an adjustment for the bust curve
                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6
                'upper
                Locate(FSSTop, FSSMid, 0.15, FSSTop) 'Shoulder Dart opening
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid) 'Center
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid) 'Front
                CfTop.X = CFUpperMid.X
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight '1 add half curve adjustment because moving everything with it
                'lower
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid) 'Back
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid) 'Front
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)  'Back
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight) 'Front
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            End If

            ' The upper cup goes on layer 100 and the lower cup on layer 102, so each piece can be
            ' handled on its own layer.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'Front - Side
            AddLineBP(CfTop, CFUpperMid)
            AddLineBP(CfTop, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(CFUpperMid, FUDartPoint)

            'Back Side
            'Side Seam Bust Dart
            AddLineBP(ShoulderLeft, FSSTop)
            AddLineBP(FUDartPoint, ShoulderLeft)
            AddLineBP(FSSTop, UFSSMid)
            AddLineBP(FUDartPoint, UFSSMid)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            'Front Waist Dart
            AddLineBP(FUDartPoint, WaistRight)
            ' The arc midpoint is rebuilt from the moved WaistLeft and LFSSMid, 0.1 lower so the
            ' wire edge bows. The earlier MidLtWireCurve came from the points before adjustment.
            Locate(WaistLeft, LFSSMid, 0.25, MidLtWireCurve)
            MidLtWireCurve.Y = MidLtWireCurve.Y - 0.1
            AddArcBP(WaistLeft, MidLtWireCurve, LFSSMid)
            AddLineBP(FUDartPoint, WaistLeft)
            AddLineBP(LFSSMid, FUDartPoint)
            AddLineBP(CFLowerMid, FUDartPoint)
            Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)
            MidRtWireCurve.Y = MidRtWireCurve.Y - 0.1
            AddArcBP(CFLowerMid, MidRtWireCurve, WaistRight)

        Catch ex As Exception
            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try
    End Sub '*** BRA CODE *** 11/26/18

    Friend Sub VerticalBraSloperHorizontal()
        'Draws Vertical bra sloper for New Bra Verticle project type
        Try

            gActiveCAD.SetLayer(-1, 195) 'clear layer for sloper
            gActiveCAD.SetColor(-1, Color.Red)
            BraBustCupAdjustment(BustAdj)
            GetFrontBraDartPoint(FUDartPoint)
            GetChest(FChest, BChest)
            GetBraChest(FChest, BChest)   'For the adjusted sloper I have to assign both variables Front and Back to FChest this does that.
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Back Waist Dart
            BWaistDart = BraBackDartWidth()
            'Locate Shoulder Strap
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            LocateMid(gdpBNeckPt, gdpBShldPt, BStrapPt)

            'Side Seam Bust Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            dBodyWidth = -(ArmDepth.X - BChest)

            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'Lengthen sholders to back bust dart point
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Close dart backside 1/2 open and front side 1/4 open
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -(SideDartAngle / 4), ShoulderRight)
            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, (SideDartAngle / 4), ShoulderLeft)

            'Center
            CfTop.X = 0
            CfTop.Y = FUDartPoint.Y + (udtSetting.BraCfHeight / 2)

            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - (udtSetting.BraCfHeight / 2)

            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y

            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y

            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            'Side seam
            CBTop.X = -dBodyWidth
            CBTop.Y = FUDartPoint.Y + 0.5

            CBBottom.X = -dBodyWidth
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight - 0.5)

            'Back Waist Dart
            'Waist
            BDartPoint.X = -(dBodyWidth - 3 - (BWaistDart / 2))
            BDartPoint.Y = FUDartPoint.Y + 1

            BWaistRight.X = -(dBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0

            BWaistLeft.X = -(dBodyWidth - 3)
            BWaistLeft.Y = 0

            'Angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, (BWaistDartAngle / 2), BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)
            'Recalc angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            'Armhole
            dpP0.X = ArmDepth.X
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            'Front Side Seam Bust Dart
            'pt1
            dpP0.X = -udtMeas.BustMound
            dpP0.Y = FUDartPoint.Y

            'pt2
            dpP1.X = -udtMeas.BustMound
            dpP1.Y = FUDartPoint.Y - 1

            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)
            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5 'just extending it out
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)

            FSSBottom.X = FSSBottom.X + 0.375 '3/32 diff from front body to back body-same as half the side seam

            dpP0.X = -udtMeas.BustMound
            dpP0.Y = FUDartPoint.Y

            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            'back cut line
            'Lengthen lines for wire bra
            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)

            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)

            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve) 'The .3 was for diag part so leaving it just in case
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve) 'The -.3 was for diag part so leaving it just in case
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)


            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight
            If CurveLength4 - udtMeas.BustCurve < 0.25 Then
                UFSSMid.X = FSSMid.X
                UFSSMid.Y = FSSMid.Y
                LFSSMid.X = FSSMid.X
                LFSSMid.Y = FSSMid.Y
            ElseIf CurveLength4 - udtMeas.BustCurve >= 0.25 Then
                'this is an adjustment for the bust curve
                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6
                'upper
                Locate(FSSTop, FSSMid, 0.15, FSSTop) 'Shoulder Dart opening
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid) 'Center
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid) 'Front
                CfTop.X = CFUpperMid.X
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight '1 add half curve adjustment because moving everything with it
                'lower
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid) 'Back
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid) 'Front
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight)
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            End If
            'Adjusting the waist darts to be horizontal
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            'Rotating front to move up
            LegLength = LINELENGTH(FUDartPoint, CfTop)
            ' The upper front edge turns about the dart point by −ShoulderDartAngle, which moves
            ' the shoulder dart's opening into the centre front.
            LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
            LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
            LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)

            RAD2DEG(WaistDartAngle)

            LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
            ' The trial rotation into P0 only picks the direction. If turning by the negative
            ' waist dart angle would put the point above FUDartPoint, CFLowerMid is turned by the
            ' positive angle instead; otherwise the negative turn is kept.
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)

            If P0.Y > FUDartPoint.Y Then
                LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)
            Else
                LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)
            End If

            WaistRight.X = WaistRight.X 'rotates dart to empty - 0 to close dart
            WaistRight.Y = WaistRight.Y
            WaistLeft.X = WaistLeft.X
            WaistLeft.Y = WaistLeft.Y

            'Front CenterLine
            'Front Side
            AddLineBP(CfTop, CFUpperMid)
            AddLineBP(CfTop, ShoulderLeft)
            AddLineBP(CFUpperMid, FUDartPoint)

            'Back Side
            'Side Seam Bust Dart
            AddLineBP(ShoulderLeft, FSSTop)
            AddLineBP(FUDartPoint, ShoulderLeft)

            AddLineBP(FSSTop, UFSSMid)
            AddLineBP(FUDartPoint, UFSSMid)

            'Front Waist Dart
            Locate(WaistLeft, LFSSMid, 0.25, MidLtWireCurve)
            MidLtWireCurve.Y = MidLtWireCurve.Y - 0.1
            AddArcBP(CFLowerMid, WaistLeft, LFSSMid)
            AddLineBP(FUDartPoint, WaistLeft)
            AddLineBP(LFSSMid, FUDartPoint)
            AddLineBP(CFLowerMid, FUDartPoint)

        Catch ex As Exception
            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try
    End Sub '*** BRA CODE *** 11/9

    Friend Sub VerticalBraSloperRotatedForBand()
        'Draws Vertical bra sloper for New Bra Verticle project type
        Dim RotCenterMid As Point2d 'rotated lower center point
        Dim RotSideMid As Point2d 'rotated lower side point
        Dim RotWaist As Point2d 'rotated waist arc midpoint

        Try
            gActiveCAD.SetLayer(-1, 195) 'clear layer for sloper
            gActiveCAD.SetColor(-1, Color.Red)

            BraBustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetBraChest(FChest, BChest)   'For the adjusted sloper I have to assign both variables Front and Back to FChest this does that.
            GetFrontBraDartPoint(FUDartPoint)
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Back Waist Dart
            BWaistDart = BraBackDartWidth()

            'Locate Shoulder Strap
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            'Side Seam Bust Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            dBodyWidth = -(ArmDepth.X - BChest)

            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'Lengthen sholders to back bust dart point
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Close dart backside 1/2 open and front side 1/4 open
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -(SideDartAngle / 4), ShoulderRight)
            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, SideDartAngle / 4, ShoulderLeft)

            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            'Center
            CfTop.X = 0
            CfTop.Y = FUDartPoint.Y + (udtSetting.BraCfHeight / 2)

            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - (udtSetting.BraCfHeight / 2)

            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y

            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y

            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            'Side seam
            CBTop.X = -dBodyWidth
            CBTop.Y = FUDartPoint.Y + 0.5

            CBBottom.X = -dBodyWidth
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight - 0.5)

            'Back Waist Dart
            'Waist
            BDartPoint.X = -(dBodyWidth - 3 - (BWaistDart / 2))
            BDartPoint.Y = FUDartPoint.Y + 1

            BWaistRight.X = -(dBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0

            BWaistLeft.X = -(dBodyWidth - 3)
            BWaistLeft.Y = 0

            'Angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, (BWaistDartAngle / 2), BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)
            'Recalc angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)

            'Armhole
            dpP0.X = ArmDepth.X
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            'Front Side Seam Bust Dart
            'pt1
            dpP0.X = -udtMeas.BustMound
            dpP0.Y = FUDartPoint.Y

            'pt2
            dpP1.X = -udtMeas.BustMound
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)

            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5 'just extending it out
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)
            FSSBottom.X = FSSBottom.X + 0.375 '3/32 diff from front body to back body-same as half the side seam

            dpP0.X = -udtMeas.BustMound
            dpP0.Y = FUDartPoint.Y

            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            'back cut line
            'Lengthen lines for wire bra
            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)

            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)

            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve) 'The .3 was for diag part so leaving it just in case
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve) 'The -.3 was for diag part so leaving it just in case
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)


            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight
            If CurveLength4 - udtMeas.BustCurve < 0.25 Then
                UFSSMid.X = FSSMid.X
                UFSSMid.Y = FSSMid.Y
                LFSSMid.X = FSSMid.X
                LFSSMid.Y = FSSMid.Y
            ElseIf CurveLength4 - udtMeas.BustCurve >= 0.25 Then
                'this is an adjustment for the bust curve
                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6
                'upper
                Locate(FSSTop, FSSMid, 0.15, FSSTop) 'Shoulder Dart opening
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid) 'Center
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid) 'Front
                CfTop.X = CFUpperMid.X
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight '1 add half curve adjustment because moving everything with it
                'lower
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid) 'Back
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid) 'Front
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight)
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            End If

            ' Rotating the lower cup companent at the waist and CFlowermaid to allign with the side seam so that the dart is straigh to the bust.
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
            LegLength = LINELENGTH(FUDartPoint, LFSSMid)
            ' The waist dart is split in two. The side midpoint turns by +half and the centre
            ' midpoint by −half about the dart point. Example: 12 degrees turns each by 6.
            LinePt(FUDartPoint, LFSSMid, LegLength, WaistDartAngle / 2, RotSideMid)

            LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
            LinePt(FUDartPoint, CFLowerMid, LegLength, -(WaistDartAngle / 2), P1)
            ' RotWaist is WaistLeft turned by the same +half, held at BustRadius from the dart
            ' point.
            LinePt(FUDartPoint, WaistLeft, udtMeas.BustRadius, (WaistDartAngle / 2), RotWaist)

            ' dpP0 shares P1's X and RotSideMid's Y, so dAngle is the angle at RotSideMid between
            ' that horizontal and P1.
            dpP0.X = P1.X
            dpP0.Y = RotSideMid.Y
            dAngle = CalcAngle(RotSideMid, dpP0, P1)
            LegLength = LINELENGTH(RotSideMid, P1)  'Distance point greater necessary for locating marking lines----lgth
            LinePt(RotSideMid, P1, LegLength, -dAngle, RotCenterMid)

            LegLength = LINELENGTH(RotSideMid, RotWaist)
            ' RotWaist turns by the same −dAngle about RotSideMid as RotCenterMid, so the band arc
            ' rotates as one piece.
            LinePt(RotSideMid, RotWaist, LegLength, -dAngle, RotWaist)
            AddArcBP(RotSideMid, RotWaist, RotCenterMid)
            'End of rotate at waist code

            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            'Front Waist Dart
            AddLineBP(FUDartPoint, WaistRight)
            Locate(WaistLeft, LFSSMid, 0.25, MidLtWireCurve)
            MidLtWireCurve.Y = MidLtWireCurve.Y - 0.1
            AddArcBP(WaistLeft, MidLtWireCurve, LFSSMid)
            AddLineBP(FUDartPoint, WaistLeft)
            AddLineBP(LFSSMid, FUDartPoint)
            AddLineBP(CFLowerMid, FUDartPoint)
            Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)
            MidRtWireCurve.Y = MidRtWireCurve.Y - 0.1
            AddArcBP(CFLowerMid, MidRtWireCurve, WaistRight)

        Catch ex As Exception
            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try
    End Sub '*** BRA CODE *** 11/9

    Friend Sub VerticalBraSloperDiagonal()
        'Draws Vertical bra sloper for New Bra Verticle project type
        Try
            gActiveCAD.SetLayer(-1, 195) 'clear layer for sloper
            gActiveCAD.SetColor(-1, Color.Red)

            BraBustCupAdjustment(BustAdj)
            GetBraChest(FChest, BChest)
            GetFrontBraDartPoint(FUDartPoint)
            GetWaist(FWaist, BWaist)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Adjust by 1/2 because drafting from Center lines
            FUDartPoint.X = FUDartPoint.X + (udtSetting.BraCfWidth / 2)

            'Back Waist Dart
            BWaistDart = BraBackDartWidth()

            'Locate Shoulder Strap
            LocateMid(gdpFShldPt, gdpFNeckPt, FStrapPt)
            ' The front strap length is measured after the BraCfWidth shift, so it includes it.
            udtSetting.FStrapLength = LINELENGTH(FUDartPoint, FStrapPt)
            LocateMid(gdpBShldPt, gdpBNeckPt, BStrapPt)

            'Side Seam Bust Dart
            CalcBraBodiceSideBustDart(WaistLeft, WaistRight, SideDartAngle, SideWaist, ArmDepth)

            dBodyWidth = -(ArmDepth.X - BChest)

            Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)

            'Lengthen sholders to back bust dart point
            LocateMid(gdpFShldPt, gdpFNeckPt, ShoulderRight)
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Raise shoulder point 5/8" from dart point
            'we really want to rotate the sholder to allow this dart
            'to close this typicaly amount wide open.  Currently this
            'is 35-30 or 5mm out.  The calc is 6mm off.  This lifts
            'the shoulder from the dart point 7mm making his dart
            'close at 3/8" wide.  So I calc and adjust the angle to move
            'the shoulder the correct value (.244"), which closes the dart
            '5/8
            Locate(FUDartPoint, ShoulderRight, udtSetting.BraHeight, ShoulderRight)
            'by raising the shoulder point the height value chosen the angle should be corrected to maintain the dart opening chosen
            LegLength = LINELENGTH(ShoulderRight, FUDartPoint)
            LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            'Close dart backside 1/2 open and front side 1/4 open
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, -(SideDartAngle / 4), ShoulderRight)
            LegLength = LINELENGTH(ShoulderLeft, FUDartPoint)
            LinePt(FUDartPoint, ShoulderLeft, LegLength, (SideDartAngle / 4), ShoulderLeft)

            'Angle on Shoulder Dart
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            'Center
            CfTop.X = 0
            CfTop.Y = FUDartPoint.Y + (udtSetting.BraCfHeight / 2)

            CFBottom.X = 0
            CFBottom.Y = FUDartPoint.Y - (udtSetting.BraCfHeight / 2)

            CfMid.X = 0
            CfMid.Y = FUDartPoint.Y

            CFUpperMid.X = 0
            CFUpperMid.Y = FUDartPoint.Y

            CFLowerMid.X = 0
            CFLowerMid.Y = FUDartPoint.Y

            'Side seam
            CBTop.X = -dBodyWidth
            CBTop.Y = FUDartPoint.Y + 0.5

            CBBottom.X = -dBodyWidth
            ' Here the back edge spans BraCbHeight + BraBand. Example: 1 and 1 put CBBottom 1.5
            ' below the dart height.
            CBBottom.Y = FUDartPoint.Y - (udtSetting.BraCbHeight + udtSetting.BraBand - 0.5)
            'changed to b.band as it has to remain at 1 for the 2 inch band so we can fit to the regular movement of a band in the side seam with a regular bra
            'changing the BCBHeight to 2 will stingy the strap at the underside of the cup sn that is why I added the BraBand to the end

            'Back Waist Dart
            BDartPoint.X = -(dBodyWidth - 3 - (BWaistDart / 2))
            BDartPoint.Y = FUDartPoint.Y + 1

            BWaistRight.X = -(dBodyWidth - 3 - BWaistDart)
            BWaistRight.Y = 0

            BWaistLeft.X = -(dBodyWidth - 3)
            ' The waist ends of the back dart start at Y = 0 and are moved by the turns below.
            ' Only the back dart point and edges keep their dart-relative heights.
            BWaistLeft.Y = 0
            'locate the back strap on the sloper
            udtSetting.BStrapLength = LINELENGTH(BDartPoint, BStrapPt)  'the back strap is a duel with the narrow part going to the dart if there are 2 darts

            'Angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            BWaistDartAngle = BWaistDartAngle * 2

            LegLength = LINELENGTH(BDartPoint, BWaistRight)
            LinePt(BDartPoint, BWaistRight, LegLength, (BWaistDartAngle / 2), BWaistRight)
            Locate(BDartPoint, BWaistRight, udtSetting.BraCbHeight + 0.25, BWaistRight)

            LegLength = LINELENGTH(BDartPoint, BWaistLeft)
            LinePt(BDartPoint, BWaistLeft, LegLength, -(BWaistDartAngle / 2), BWaistLeft)
            Locate(BDartPoint, BWaistLeft, udtSetting.BraCbHeight + 0.25, BWaistLeft)
            'Recalc angle on dart
            BWaistDartAngle = CalcAngle(BDartPoint, BWaistLeft, BWaistRight)
            'Armhole
            dpP0.X = ArmDepth.X
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = ArmDepth.X
            dpP1.Y = FUDartPoint.Y - 1
            FindInt(CBTop, BDartPoint, dpP0, dpP1, SSTop)

            Locate(SSTop, dpP1, udtSetting.BraCbHeight + 0.5, SSBottom)

            'Front Side Seam Bust Dart
            'pt1
            dpP0.X = -(udtMeas.BustMound - (udtSetting.BraCfWidth / 2))
            dpP0.Y = FUDartPoint.Y

            'pt2
            dpP1.X = -(udtMeas.BustMound - (udtSetting.BraCfWidth / 2))
            dpP1.Y = FUDartPoint.Y - 1

            FindInt(SSTop, ShoulderLeft, dpP0, dpP1, FSSTop)

            dpP0.X = FSSTop.X
            dpP0.Y = FSSTop.Y - 5 'just extending it out
            FindInt(SSBottom, WaistLeft, FSSTop, dpP0, FSSBottom)
            FSSBottom.X = FSSBottom.X + 0.375 '3/32 diff from front body to back body-same as half the side seam

            dpP0.X = -(udtMeas.BustMound - (udtSetting.BraCfWidth / 2))
            dpP0.Y = FUDartPoint.Y

            FindInt(FUDartPoint, dpP0, FSSTop, FSSBottom, FSSMid)

            'back cut line
            'Lengthen lines for wire bra
            LegLength = LINELENGTH(BDartPoint, CBTop)
            LinePt(BDartPoint, CBTop, LegLength, BWaistDartAngle, CBTop)

            LegLength = LINELENGTH(BDartPoint, CBBottom)
            LinePt(BDartPoint, CBBottom, LegLength, BWaistDartAngle, CBBottom)

            CurveLength1 = LINELENGTH(FSSTop, FSSMid)

            Locate(WaistLeft, FSSBottom, 0.25, MidLtWireCurve) 'The .3 was for diag part so leaving it just in case
            CurveLength2 = LENGTHOFARC(WaistLeft, MidLtWireCurve, FSSMid)

            Locate(WaistRight, CFBottom, 0.25, MidRtWireCurve) 'The -.3 was for diag part so leaving it just in case
            CurveLength3 = LENGTHOFARC(WaistRight, MidRtWireCurve, CFLowerMid)

            CurveLength4 = CurveLength1 + CurveLength2 + CurveLength3 + udtSetting.BraCfHeight 'voiding the top cup dart upper side arc because I am closing the shoulder dart
            If CurveLength4 - udtMeas.BustCurve < 0.25 Then
                UFSSMid.X = FSSMid.X
                UFSSMid.Y = FSSMid.Y
                LFSSMid.X = FSSMid.X
                LFSSMid.Y = FSSMid.Y
            ElseIf CurveLength4 - udtMeas.BustCurve >= 0.25 Then
                'this is an adjustment for the bust curve
                CurveAdj = (CurveLength4 - udtMeas.BustCurve) / 6
                'upper
                Locate(FSSTop, FSSMid, 0.15, FSSTop) 'Shoulder Dart opening
                Locate(FSSMid, FSSTop, CurveAdj, UFSSMid) 'Center
                Locate(CFUpperMid, CfTop, CurveAdj, CFUpperMid) 'Front
                CfTop.X = CFUpperMid.X
                CfTop.Y = CFUpperMid.Y + udtSetting.BraCfHeight '1 add half curve adjustment because moving everything with it
                'lower
                LocatePtArc(FSSMid, MidLtWireCurve, WaistLeft, CurveAdj, LFSSMid) 'Back
                LocatePtArc(CFLowerMid, MidRtWireCurve, WaistRight, CurveAdj, CFLowerMid) 'Front
                LocatePtArc(WaistLeft, MidLtWireCurve, FSSMid, CurveAdj, WaistLeft)  'Back
                Locate(FUDartPoint, WaistLeft, udtMeas.BustRadius, WaistLeft)
                LocatePtArc(WaistRight, MidRtWireCurve, CFLowerMid, CurveAdj, WaistRight) 'Front
                Locate(FUDartPoint, WaistRight, udtMeas.BustRadius, WaistRight)
            End If
            'finding the rotated waist midpoint for the diag band ends
            Locate(WaistLeft, LFSSMid, 0.25, MidLtWireCurve)
            MidLtWireCurve.Y = MidLtWireCurve.Y - 0.1
            Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)   'this finds the actual center instead of just adding the center with adjusted curve
            MidRtWireCurve.Y = MidRtWireCurve.Y - 0.1
            ' These two arc lengths are assigned only here. DrawBraLowerCupDiagonalCopy halves
            ' them for BraLowerBand 2. They must be measured before the next lines reuse
            ' MidRtWireCurve and MidLtWireCurve as marking points.
            RtWireCurveLength = LENGTHOFARC(CFLowerMid, MidRtWireCurve, WaistRight)
            LtWireCurveLength = LENGTHOFARC(LFSSMid, MidLtWireCurve, WaistLeft)

            'this is the sewing marking for a diagonal band on a sloper!
            LocateMid(CFLowerMid, WaistRight, MidRtWireCurve)
            AddPointBP(MidRtWireCurve)
            LocateMid(FSSTop, ShoulderLeft, MidLtWireCurve)
            AddPointBP(MidLtWireCurve)

            'Angle on waist dart
            WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)

            'Angle on Shoulder Dart
            ShoulderDartAngle = CalcAngle(FUDartPoint, ShoulderLeft, ShoulderRight)

            'Front CenterLine
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'Front Side
            AddLineBP(CfTop, CFUpperMid)
            AddLineBP(CfTop, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(CFUpperMid, FUDartPoint)

            'Back Side
            'Side Seam Bust Dart
            AddLineBP(ShoulderLeft, FSSTop)
            AddLineBP(FUDartPoint, ShoulderLeft)

            AddLineBP(FSSTop, UFSSMid)

            AddLineBP(FUDartPoint, UFSSMid)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(FUDartPoint, WaistRight)
            ' Rebuilt because the marking points above overwrote this field. The arc midpoint is
            ' again 0.25 along from WaistLeft and dropped 0.1.
            Locate(WaistLeft, LFSSMid, 0.25, MidLtWireCurve)
            MidLtWireCurve.Y = MidLtWireCurve.Y - 0.1
            AddArcBP(WaistLeft, MidLtWireCurve, LFSSMid)
            AddLineBP(FUDartPoint, WaistLeft)
            AddLineBP(LFSSMid, FUDartPoint)
            AddLineBP(CFLowerMid, FUDartPoint)
            Locate(WaistRight, CFLowerMid, 0.25, MidRtWireCurve)
            MidRtWireCurve.Y = MidRtWireCurve.Y - 0.1
            AddArcBP(CFLowerMid, MidRtWireCurve, WaistRight)

        Catch ex As Exception
            Dim thisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(thisMethod, ex)
        End Try
    End Sub
    ''' <summary>
    ''' This sub sets up none of its own points. It reads FUDartPoint, CfTop, CFUpperMid, UFSSMid,
    ''' FSSTop, ShoulderLeft and ShoulderDartAngle from module fields, as the last sloper sub left
    ''' them, so a sloper must be drafted first. It also turns CfTop and CFUpperMid in place, so a
    ''' second call turns them again from their already rotated positions.
    ''' </summary>
    Friend Sub DrawBraUpperCupDiagonalCopy()

        ' Both totals are reset first. An upper cup style outside 1 to 3 draws no neckline, and
        ' the reset makes it report 0 instead of the figure from the previous draft. Case 3 sets
        ' only gdNecklineElastic, so gdFLTopBand stays 0 for that style.
        gdNecklineElastic = 0
        gdFLTopBand = 0 '11/29 Bra band and diag top cup band meastuemnt for angle markings
        LegLength = LINELENGTH(FUDartPoint, CfTop)
        LinePt(FUDartPoint, CfTop, LegLength, -ShoulderDartAngle, CfTop)
        LegLength = LINELENGTH(FUDartPoint, CFUpperMid)
        LinePt(FUDartPoint, CFUpperMid, LegLength, -ShoulderDartAngle, CFUpperMid)
        'Locate Shoulder Strap
        LegLength = LINELENGTH(CFUpperMid, FUDartPoint)

        Dim dCupOffset As Double  'BraCupShape  stuff
        ' There is no Case Else. Any other BraCupShape leaves dCupOffset at its Double default of
        ' 0, the same offset as Case 4 but without the BP circle. Example: LegLength 4 gives 2,
        ' 1.5, 1, 0.5 and 0 for shapes 0 to 4.
        Select Case udtStyle.BraCupShape
            Case 0
                dCupOffset = LegLength * 1 / 2
            Case 1
                dCupOffset = LegLength * 3 / 8
            Case 2
                dCupOffset = LegLength * 1 / 4
            Case 3
                dCupOffset = LegLength * 1 / 8
            Case 4
                dCupOffset = 0
        End Select
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        AddLineBP(CFUpperMid, CfTop)
        'Upper Cup Front
        Dim FStrapPoint As Point2d
        ' FStrapPoint is only an aim point at first, offset FStrapOffset in X from ShoulderLeft.
        ' Int1 is where the dart point to aim point line crosses UFSSMid to CFUpperMid.
        FStrapPoint.X = ShoulderLeft.X + udtSetting.FStrapOffset
        FStrapPoint.Y = ShoulderLeft.Y
        FindInt(UFSSMid, CFUpperMid, FUDartPoint, FStrapPoint, Int1)
        ' FStrapPoint is replaced by a point placed from Int1 along the dart line, using the
        ' negative of BraHeight as the distance.
        Locate(Int1, FUDartPoint, -udtSetting.BraHeight, FStrapPoint)
        Select Case udtStyle.BraUpperCupStyle
            Case 1
                Locate(CfTop, FStrapPoint, 0.25, P0) ' creates partial arc notatch since it does not cross the center front.
                P0.Y = P0.Y - 0.05  'adjusting the mid point to round the arc off better J17
                AddArcBP(CfTop, P0, FStrapPoint)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, FStrapPoint) 'J17

                Locate(FSSTop, FStrapPoint, 0.25, P0) ' creates partial arc notatch since it does not cross the center front.
                P0.Y = P0.Y - 0.05  'adjusting the mid point to round the arc off better J17
                AddArcBP(FSSTop, P0, FStrapPoint)
                gdFLTopBand = LENGTHOFARC(FSSTop, P0, FStrapPoint)

                LegLength = LENGTHOFARC(FSSTop, P0, FStrapPoint)
                ' P4 is a third of the way along the top band arc from FSSTop. Example: arc 2.7
                ' puts it 0.9 from FSSTop. It marks where the band joins the cup.
                LocatePtArc(FSSTop, P0, FStrapPoint, LegLength / 3, P4)
                AddPointBP(P4) 'we need this for the waist dart to attached the waist dart to notch and band to cup
                ' Layer and colour are set again so the lines drawn after the Select stay on the
                ' upper cup layer.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)

            Case 2
                Dim Bandwidth As Double
                ' The band width is StrapWidth plus its stretch reduction share. Example: 0.5 with
                ' 0.1 gives 0.55.
                Bandwidth = udtSetting.StrapWidth + udtSetting.StrapWidth * udtSetting.BraStretchReduction0

                Locate(FStrapPoint, FUDartPoint, Bandwidth / 2, P0)
                LinePt(FStrapPoint, P0, Bandwidth / 2, gdRAngle, P0)
                Locate(P0, FStrapPoint, Bandwidth, P1)
                Locate(P0, P1, udtSetting.StrapWidth * 2, P2)
                Locate(P1, P0, udtSetting.StrapWidth * 2, P3)
                LinePt(P0, P2, udtSetting.StrapWidth * 2, -gdRAngle, P2)
                LinePt(P1, P3, udtSetting.StrapWidth * 2, gdRAngle, P3)
                P3.Y = P3.Y + 0.2
                AddLineBP(P2, P3)

                ' P0 and P1 become arc midpoints only after P2 and P3 have been built from them.
                ' Moving these lines earlier would change P2 and P3.
                Locate(CfTop, P0, 0.25, P0) ' creates partial arc notatch since it does not cross the center front.
                P0.Y = P0.Y - 0.1  'adjusting the mid point to round the arc off better J17
                AddArcBP(CfTop, P0, P2)
                gdNecklineElastic = LENGTHOFARC(CfTop, P0, P2) 'J17

                Locate(FSSTop, P1, 0.25, P1) ' creates partial arc notatch since it does not cross the center front.
                P1.Y = P1.Y - 0.1  'adjusting the mid point to round the arc off better J17
                AddArcBP(FSSTop, P1, P3)
                gdFLTopBand = LENGTHOFARC(FSSTop, P1, P3)

            Case 3
                AddArcBP(CfTop, FStrapPoint, FSSTop)
                gdNecklineElastic = LENGTHOFARC(CfTop, FStrapPoint, FSSTop)  'Twin Needle Neckline Elastic Measurement
        End Select
        AddLineBP(UFSSMid, FUDartPoint)
        AddLineBP(CFUpperMid, FUDartPoint)
        ' MidBustCurve sits dCupOffset from the dart point toward CFUpperMid. Offset 0 (shape 4)
        ' puts it on the bust point itself, hence the circle marking.
        Locate(FUDartPoint, CFUpperMid, dCupOffset, MidBustCurve) 'Finds the point where the lower bust corves to draw the CF arc and the cup bust arc
        If udtStyle.BraCupShape = 4 Then
            CircleMarking(MidBustCurve)
            gsPieceName = "BP"
        End If
        LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P1) 'finds the midpoint for the upper cup arc

        AddLineBP(UFSSMid, FSSTop)
        dpP0.X = FUDartPoint.X - 1
        dpP0.Y = UFSSMid.Y + 1
        gsPieceName = "Upper Cup"


        dpP0.X = UFSSMid.X
        dpP0.Y = CFUpperMid.Y

        If udtStyle.Mastectomy = True Then
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            LocateMid(FSSTop, UFSSMid, P0) 'Locates midpoint of pocket opening
            ' P1 is reused here, and the upper cup arc midpoint found above is not kept. It is
            ' found again further down for the piercing notch.
            Locate(CfTop, CFUpperMid, 0.25, P1) 'Point for creaing pocket bottom arc. This is same as the bottom of the arc going to lower cup.
            LocateMid(P0, P1, P2) 'Finds the midpoint for the bottom pocket arc
            ' Raising Y by 0.3 moves the midpoint off the straight line so the pocket bottom draws
            ' as a curve.
            P2.Y = P2.Y + 0.3 'Moves the arc down to a cive
            AddArcBP(P0, P2, P1)
            AddLineBP(CFUpperMid, P1) 'connects the diagonal back to center because it isn ot segmented with just the pocket opening
            Locate(FUDartPoint, CFUpperMid, dCupOffset, MidBustCurve) 'Finds the point where the lower bust corves to draw the CF arc and the cup bust arc
            AddArcBP(CFUpperMid, MidBustCurve, UFSSMid)

            If udtStyle.BraCupShape = 4 Then
                CircleMarking(MidBustCurve)
            End If
            CircleMarking(CFUpperMid) 'this and below draws piercing notches
            LocatePtArc(UFSSMid, MidBustCurve, CFUpperMid, 2, P1) 'finds the midpoint for the upper cup arc
            CircleMarking(P1)
            AddLineBP(UFSSMid, P0) 'pocket top 1/2 of line need to complete pocket because these are 1/2 patterns so have to mirror on the bottom side to join

            FilledCircleMarking(UFSSMid)
            DrawMarkings(UFSSMid, CFUpperMid)
            dpP0.X = FUDartPoint.X - 1
            dpP0.Y = FUDartPoint.Y + 3
            gsPieceName = "Mastectomy Pocket"
            DrawText(dpP0, 103)

            ' dpP0 is the corner level with CFUpperMid under UFSSMid. AlignPieces uses it with
            ' UFSSMid and CFUpperMid to place the layer 103 pocket against the cup's centre line.
            dpP0.X = UFSSMid.X    'this code locates the last point of the cut and I can add 1/8 to the lgth of this line from CFUpperMid
            dpP0.Y = CFUpperMid.Y
            AlignPieces(103, UFSSMid, CFUpperMid, dpP0, CFUpperMid)
        End If

    End Sub
    ''' <summary>
    ''' Like the upper cup, this reads module fields left by earlier subs. MidBustCurve, used for
    ''' the BP text in Case 4, is only assigned in DrawBraUpperCupDiagonalCopy. LtWireCurveLength
    ''' and RtWireCurveLength are only assigned in VerticalBraSloperDiagonal. So the order is
    ''' sloper, then upper cup, then lower cup. CFLowerMid is rotated in place, so repeat calls turn
    ''' it again.
    ''' </summary>
    Friend Sub DrawBraLowerCupDiagonalCopy()
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        WaistDartAngle = CalcAngle(FUDartPoint, WaistLeft, WaistRight)
        LegLength = LINELENGTH(FUDartPoint, CFLowerMid)
        ' Same direction test as in VerticalBraSloperHorizontal. P0 is a trial point, and only the
        ' branch taken writes CFLowerMid.
        LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, P0)
        If P0.Y > FUDartPoint.Y Then
            LinePt(FUDartPoint, CFLowerMid, LegLength, WaistDartAngle, CFLowerMid)
        Else
            LinePt(FUDartPoint, CFLowerMid, LegLength, -WaistDartAngle, CFLowerMid)
        End If

        'Select Case the Cupto add straighter side seam
        Dim dCupOffset As Double
        ' LegLength here is the dart point to CFLowerMid distance measured before the rotation
        ' above. There is no Case Else, so an unlisted shape gives an offset of 0 and no BP
        ' marking. Example: LegLength 3.2 gives 1.6, 1.2, 0.8, 0.4 and 0.
        Select Case udtStyle.BraCupShape
            Case 0
                dCupOffset = LegLength * 1 / 2
            Case 1
                dCupOffset = LegLength * 3 / 8
            Case 2
                dCupOffset = LegLength * 1 / 4
            Case 3
                dCupOffset = LegLength * 1 / 8
            Case 4
                dCupOffset = 0
                CircleMarking(FUDartPoint) 'this is for the BraCupShape = 4 option where the bust point is used
                gsPieceName = "BP"

                AddTextBP(MidBustCurve, gsPieceName)
        End Select
        Locate(FUDartPoint, CFLowerMid, dCupOffset, MidRtBustCurve)

        AddLineBP(LFSSMid, FUDartPoint)
        AddLineBP(CFLowerMid, FUDartPoint)
        ' The lower cup edge is one arc through WaistLeft, from the side midpoint to the centre
        ' midpoint.
        AddArcBP(LFSSMid, WaistLeft, CFLowerMid)
        LegLength = LENGTHOFARC(CFLowerMid, WaistLeft, LFSSMid)
        ' P4 is a third of the arc length from CFLowerMid. Example: 3.3 puts it 1.1 along. It is
        ' the join mark for the band.
        LocatePtArc(CFLowerMid, WaistLeft, LFSSMid, LegLength / 3, P4)
        AddPointBP(P4) 'needed to mark the actual three mark point to be able to join a line properly

        If udtStyle.BraLowerBand = 1 Then
            LocateMidArc(LFSSMid, WaistLeft, CFLowerMid, dpP0)
        ElseIf udtStyle.BraLowerBand = 2 Then    'add arc locate here
            LocatePtArc(UFSSMid, WaistLeft, CFLowerMid, LtWireCurveLength / 2, dpP0)
            LocatePtArc(CFLowerMid, WaistLeft, UFSSMid, RtWireCurveLength / 2, dpP0)

        End If
        LocatePtArc(LFSSMid, MidRtBustCurve, CFLowerMid, 2, P1)

        dpP0.X = FUDartPoint.X - 2
        dpP0.Y = FUDartPoint.Y - 2

        gsPieceName = "Lower Bra Cup"
        If udtStyle.Mastectomy = True Then

            dpP0.X = FUDartPoint.X - 2
            ' The two mastectomy labels are stacked 0.125 apart below the dart point.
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

    End Sub

End Module
