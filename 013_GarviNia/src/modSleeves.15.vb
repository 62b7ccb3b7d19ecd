Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Partial Module modSleeves

    '**************************************************************************************
    '**************************************************************************************

    Friend Sub TwoPcCurvedSeamSleeve()
        'assumes you know the sleeve cap line
        'Last updated 4/1/12
        'Pairs with Modern Pattern method 2/e

        Try

            ' Coordinates used below put X = 0 at the sleeve centre, back points at negative X and
            ' front points at positive X; the wrist sits at Y = 0, the bicep line at Y =
            ' UArmLength and the cap top at Y = SlvLength.
            Dim Top As Point2d
            Dim P1 As Point2d
            Dim P2 As Point2d
            Dim P3 As Point2d

            'get the cap depth based on the coat, 1/2 cap line
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            ' Cap depth is the average half cap line scaled by CapHeight plus the fixed setting,
            ' e.g. (9 + 8) / 2 * 0.3 + 0.5 = 3.05.
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            'get the front/back of the upper arm
            BBicep = Math.Sqrt((Math.Pow(BCapline, 2)) - (Math.Pow(Cap, 2)))
            FBicep = Math.Sqrt((Math.Pow(FCapline, 2)) - (Math.Pow(Cap, 2)))

            'get the 1/2 upper arm and the elbow
            Bicep = BBicep + FBicep
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            'get the Sleeve length and the upper arm
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))

            'get the upper arm shoulder to elbow
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'locate the ease points at the top of the arm
            'locate the ease point back
            dpP0.X = -(BBicep - (BBicep / 8))
            ' Cap1 starts at 7/8 of the back bicep, e.g. BBicep 8 gives X = -7, and moves BBicep /
            ' 8 toward the point Bicep / 8 behind centre at the cap top.
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'get the back intersecting point, the easepoint back is 1/4 point
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            ' Cap2 is both the start point and the result, so the intersection from FindInt is
            ' overwritten by the moved point.
            Call Locate(Cap2, PtA, -0.25, Cap2)

            'locate the ease points on the front of the upper arm
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'locate the ease points near the shoulder or high hip
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)

            'draw the arcs

            'set the wrist, 1/2 hem
            dHalfWrist = udtSetting.SleeveHemCir / 2

            'quadrant 2 points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            'quadrant 1 points
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            'wrist points
            BWristPt.X = BElbowPt.X - 0.5
            ' Because UArmLength equals SleeveLength, both wrist points land on Y = 0.
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            LegLength = LINELENGTH(BWristPt, FWristPt)
            P1.X = BWristPt.X + (LegLength / 3)
            P1.Y = BWristPt.Y
            ' P1 and P2 set the tilt of the back piece, e.g. wrists at X = -6 and 6 give LegLength
            ' 12, so P1.X = -2; with a hem of 10, P2.X = 6 - (10 - 4) = 0 and P3.X = -1 at elbow
            ' height.
            P2.X = FWristPt.X - (udtSetting.SleeveHemCir - (LegLength / 3))
            P2.Y = FWristPt.Y
            LocateMid(P1, P2, P3)
            P3.Y = BElbowPt.Y

            ' Each back point below is re-placed about the pivot P3 at this angle. LegLength is
            ' measured again from P3 before every LinePt call so that each point keeps its
            ' distance from P3.
            dAngle = CalcAngle(P3, P1, P2)

            'add the arc to the artwork file
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            'and the 2nd line point to the elbow at this angle
            LegLength = LINELENGTH(P3, BUArmPt)
            ' BUArmPt is overwritten with its rotated position, and CalcSleeveCapDiff later reads
            ' that rotated value.
            LinePt(P3, BUArmPt, LegLength, dAngle, BUArmPt)

            'now the ease point
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            LegLength = LINELENGTH(P3, dpP1)
            LinePt(P3, dpP1, LegLength, dAngle, dpP1)

            'Cap1 point
            LegLength = LINELENGTH(P3, Cap1)
            LinePt(P3, Cap1, LegLength, dAngle, Cap1)

            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            'now add the 2nd line
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            LegLength = LINELENGTH(P3, dpP0)
            LinePt(P3, dpP0, LegLength, dAngle, dpP0)

            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            'locate the ease circle
            Locate(dpP0, Cap1, 1, dpEasePt)
            Call EaseCircleMarking(dpEasePt)

            'draw the top of the arm to the cap1 point
            Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)

            'add the elbow and wrist points, then the arcs
            LegLength = LINELENGTH(P3, BElbowPt)
            LinePt(P3, BElbowPt, LegLength, dAngle, BElbowPt)
            LegLength = LINELENGTH(P3, BWristPt)
            LinePt(P3, BWristPt, LegLength, dAngle, BWristPt)
            AddArcBP(BUArmPt, BElbowPt, BWristPt)

            'find the front wrist point, use the back/ plus or minus 1 degree
            LocatePtArc(FWristPt, FElbowPt, FUarmPt, 2, Top)
            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y

            AddArcBP(dpP0, P3, Top)

            'draw the line from the wrist to elbow
            AddLineBP(BWristPt, FWristPt)

            AddLineBP(Top, FWristPt)

            'add the grainline
            dpP2.X = BWristPt.X + 1.5
            dpP2.Y = BElbowPt.Y - 1
            dpP1.X = BWristPt.X + 1.5
            dpP1.Y = BWristPt.Y + 1

            Call DrawGrainline(dpP2, dpP1)

            'now the under sleeve
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)

            'draw the upper arm and the elbow, add the top arc
            AddArcBP(FUarmPt, FElbowPt, Top)

            'add the second curve for the top of the arm
            dpP1.X = Cap2.X + 0.23
            dpP1.Y = Cap2.Y
            AddArcBP(dpP1, P3, Top)

            'add the under arm cap
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)
            dpP0.X = 0.0#
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            ' The back cap total is the small arc at the top plus the straight run from the Cap2
            ' point to Cap3.
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

            'save the cap length for use in wksht1
            gdBCapLength = BCap1 + BCap2 + BCap3

            'add the front cap and the slv length
            dpP0.X = 0.0#
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            'add the under arm lines
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            'save the cap length for use in wksht1
            gdFCapLength = FCap1 + FCap2 + FCap3

            'add the ease circle to the front cap
            Call EaseCircleMarking(Cap4)

            'add the diamond mark level with the top of the pattern
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            FilledRectangleMarking(dpP1)

            'get the cap difference
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            dpP0.X = -CapDiff
            dpP0.Y = P3.Y + 2
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2
            Call DrawGrainline(dpP0, dpP1)

            'mark the cap diff
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25

            'draw the notch
            Call DrawNotch(dpP0, dpP1)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Sleeve Front"
            Call DrawText(dpP0, 120)
            dpP0.X = Cap1.X + 0.5
            dpP0.Y = Cap2.Y - 6
            gsPieceName = "Sleeve Back"
            Call DrawText(dpP0, 119)

            ' Seams are added only when SeamAll is positive; with zero or less the pieces are left
            ' as net lines.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(120, colUSleeve, True)
            End If

            ' Passes an offset of 3 units left to layer 119 so the back piece is placed apart from
            ' the under sleeve.
            dpP0.X = -3.0#
            dpP0.Y = 0.0#
            Call SeparatePieces(119, dpP0)


        Catch ex As Exception
            ' The error is reported by method name and not rethrown. The pieces drawn before the
            ' failure remain, and any cap length not yet reached keeps its earlier value.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Splits the sleeve into back (layer 119), mid (layer 120) and front underarm (layer 101). The
    ''' construction is the same as the two-piece sleeve up to the rotated back points.
    ''' </summary>
    Friend Sub ThreePcCurvedSleeve()
        'assumes you know the sleeve cap line
        'Last updated 4/1/12
        'cuts the upper/under arm so that the grainline is in the same direction
        'Allows the back and front of the under arm be one piece
        'Part of the Modern Pattern method book, 2/eM
        Try

            Dim TopMid As Point2d
            Dim P1 As Point2d
            Dim P2 As Point2d
            Dim P3 As Point2d

            'get the cap depth based on the coat, 1/2 cap line
            Call GetSleeveCapline(FCapline, BCapline, CapHeight)
            Cap = ((BCapline + FCapline) / 2) * CapHeight + udtSetting.SleeveCapHeight

            'get the front/back of the upper arm
            BBicep = Math.Sqrt((Math.Pow(BCapline, 2)) - (Math.Pow(Cap, 2)))
            FBicep = Math.Sqrt((Math.Pow(FCapline, 2)) - (Math.Pow(Cap, 2)))

            'get the 1/2 upper arm and the elbow
            Bicep = BBicep + FBicep
            FElbow = udtSetting.SleeveElbowCir / 2
            BElbow = udtSetting.SleeveElbowCir / 2

            'get the Sleeve length and the upper arm
            SlvLength = Cap + udtSetting.SleeveLength + udtSetting.ShoulderHeight
            UArmLength = udtSetting.SleeveLength
            CenterBicep = -(BBicep - (Bicep / 2))

            'get the upper arm shoulder to elbow
            ShldElbow = UArmLength - udtSetting.SleeveElbowDepth

            'locate the ease points at the top of the arm
            'locate the ease point back
            dpP0.X = -(BBicep - (BBicep / 8))
            dpP0.Y = UArmLength
            dpP1.X = -(Bicep / 8)
            dpP1.Y = SlvLength
            Distance = BBicep / 8
            Locate(dpP0, dpP1, Distance, Cap1)

            'get the back intersecting point, the easepoint back is 1/4 point
            PtA.X = -(BBicep - (BBicep / 2))
            PtA.Y = UArmLength
            PtB.X = -(Elbow / 4)
            PtB.Y = ShldElbow
            PtC.X = -(Bicep / 8)
            PtC.Y = SlvLength
            PtD.X = -(BBicep - (BBicep / 8))
            PtD.Y = UArmLength
            FindInt(PtA, PtB, PtC, PtD, Cap2)
            Call Locate(Cap2, PtA, -0.25, Cap2)

            'locate the ease points on the front of the upper arm
            dpP0.X = -(Bicep / 8)
            dpP0.Y = SlvLength
            dpP1.X = -(BBicep - (BBicep / 8))
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap3)

            'locate the ease points near the shoulder or high hip
            dpP0.X = (FBicep / 2) + (FBicep / 4)
            dpP0.Y = UArmLength
            dpP1.X = Bicep / 8
            dpP1.Y = SlvLength
            Distance = FBicep / 4
            Locate(dpP0, dpP1, Distance, Cap4)

            dpP0.X = Bicep / 8
            dpP0.Y = SlvLength
            dpP1.X = (FBicep / 2) + (FBicep / 4)
            dpP1.Y = UArmLength
            Distance = Bicep / 8
            Locate(dpP0, dpP1, Distance, Cap5)


            'draw the arcs

            'set the wrist, 1/2 hem
            dHalfWrist = udtSetting.SleeveHemCir / 2

            'quadrant 2 points
            BUArmPt.X = -BBicep
            BUArmPt.Y = UArmLength
            BElbowPt.X = -BElbow
            BElbowPt.Y = ShldElbow

            'quadrant 1 points
            FUarmPt.X = FBicep
            FUarmPt.Y = UArmLength
            FElbowPt.X = FElbow
            FElbowPt.Y = ShldElbow

            'wrist points

            BWristPt.X = BElbowPt.X - 0.5
            BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            FWristPt.X = FElbowPt.X + 0.5
            FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
            LegLength = LINELENGTH(BWristPt, FWristPt)
            P1.X = BWristPt.X + (LegLength / 3)
            P1.Y = BWristPt.Y
            P2.X = FWristPt.X - (udtSetting.SleeveHemCir - (LegLength / 3))
            P2.Y = FWristPt.Y
            LocateMid(P1, P2, P3)
            P3.Y = BElbowPt.Y

            dAngle = CalcAngle(P3, P1, P2)

            'add the arc to the artwork file
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            'and the 2nd line point to the elbow at this angle
            LegLength = LINELENGTH(P3, BUArmPt)
            LinePt(P3, BUArmPt, LegLength, dAngle, BUArmPt)

            'now the ease point
            dpP1.X = -(BBicep - 0.25)
            dpP1.Y = SlvLength - Cap
            LegLength = LINELENGTH(P3, dpP1)
            LinePt(P3, dpP1, LegLength, dAngle, dpP1)

            'Cap1 point
            LegLength = LINELENGTH(P3, Cap1)
            LinePt(P3, Cap1, LegLength, dAngle, Cap1)

            AddArcBP(BUArmPt, dpP1, Cap1)
            BCap1 = LENGTHOFARC(BUArmPt, dpP1, Cap1)

            'now add the 2nd line
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            LegLength = LINELENGTH(P3, dpP0)
            LinePt(P3, dpP0, LegLength, dAngle, dpP0)

            AddLineBP(Cap1, dpP0)
            BCap2 = LINELENGTH(Cap1, dpP0)

            'locate the ease circle
            Locate(dpP0, Cap1, 1, dpEasePt)
            Call EaseCircleMarking(dpEasePt)

            'draw the top of the arm to the cap1 point
            Locate(Cap1, dpP0, gdBArmBot - BCap1, P0)

            'add the elbow and wrist points, then the arcs
            LegLength = LINELENGTH(P3, BElbowPt)
            LinePt(P3, BElbowPt, LegLength, dAngle, BElbowPt)
            LegLength = LINELENGTH(P3, BWristPt)
            LinePt(P3, BWristPt, LegLength, dAngle, BWristPt)
            ' LegLength now holds an arc length, not a straight distance.
            LegLength = LENGTHOFARC(BUArmPt, BElbowPt, BWristPt)

            ' TopMid is one third of the back seam's arc length up from the wrist. The back arc
            ' stops there, and the front underarm joins TopMid to BWristPt.
            LocatePtArc(BWristPt, BElbowPt, BUArmPt, LegLength / 3, TopMid)
            AddArcBP(BUArmPt, BElbowPt, TopMid)
            dpP2.X = Cap2.X + 0.23
            dpP2.Y = Cap2.Y
            dpP1.X = dpP2.X - 0.25
            dpP1.Y = dpP2.Y - 1

            LegLength = LINELENGTH(P3, dpP1)
            LinePt(P3, dpP1, LegLength, dAngle, dpP1)

            AddArcBP(dpP0, dpP1, P3)
            ' The rectangle mark is 3 units along this arc from the Cap2 point, and the same
            ' position is used again on the mid piece so the two marks match.
            LocatePtArc(dpP0, dpP1, P3, 3, P0)
            Call RectangleMarking(P0)

            'align the square marking with the edge of the front under arm
            LocatePtArc(TopMid, P3, Cap5, 1, P0)
            AddArcBP(TopMid, P0, P3)

            'add the grainline to the upper arm
            dpP2.X = BWristPt.X - 1
            dpP2.Y = BElbowPt.Y + 2
            dpP1.X = BWristPt.X - 1
            dpP1.Y = TopMid.Y + 1

            Call DrawGrainline(dpP2, dpP1)

            'now the under sleeve
            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            AddLineBP(dpP0, Cap3)
            LegLength = LINELENGTH(dpP0, Cap3)
            dpP0.X = 0.0#
            dpP0.Y = SlvLength
            dpP1.X = -0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap3)
            BCap3 = LENGTHOFARC(dpP0, dpP1, Cap3) + LegLength

            'save the cap length for use in wksht1
            gdBCapLength = BCap1 + BCap2 + BCap3

            'add the front cap and the slv length
            dpP0.X = 0.0#
            dpP0.Y = SlvLength
            dpP1.X = 0.25
            dpP1.Y = SlvLength
            AddArcBP(dpP0, dpP1, Cap5)
            FCap1 = LENGTHOFARC(dpP0, dpP1, Cap5)

            'align the diamond shape with the varse point, remove the top mid point
            LocatePtArc(Cap5, P3, TopMid, 1, P0)
            AddArcBP(Cap5, P0, P3)
            dpP0.X = Cap2.X + 0.23
            dpP0.Y = Cap2.Y
            dpP1.X = dpP0.X - 0.25
            dpP1.Y = dpP0.Y - 1
            AddArcBP(dpP0, dpP1, P3)
            LocatePtArc(dpP0, dpP1, P3, 3, P0)
            Call RectangleMarking(P0)



            'draw the front underarm
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            AddLineBP(TopMid, BWristPt)
            AddArcBP(Cap5, P3, TopMid)
            AddLineBP(BWristPt, FWristPt)
            AddArcBP(FUarmPt, FElbowPt, FWristPt)

            'add the front under arm cap
            AddLineBP(Cap4, Cap5)
            FCap2 = LINELENGTH(Cap4, Cap5)
            dpP1.X = FBicep - 0.25
            dpP1.Y = UArmLength
            AddArcBP(Cap4, dpP1, FUarmPt)
            FCap3 = LENGTHOFARC(Cap4, dpP1, FUarmPt)

            'save the cap length for use in wksht1
            gdFCapLength = FCap1 + FCap2 + FCap3

            gActiveCAD.SetLayer(-1, 120)
            gActiveCAD.SetColor(-1, colUSleeve)
            'get the cap difference
            CalcSleeveCapDiff(FUarmPt, BUArmPt, SlvLength, CapDiff)
            dpP0.X = -CapDiff
            dpP0.Y = P3.Y + 2
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 2

            Call DrawGrainline(dpP0, dpP1)

            'get the cap diff
            dpP0.X = -CapDiff
            dpP0.Y = SlvLength
            dpP1.X = -CapDiff
            dpP1.Y = SlvLength - 0.25

            'draw the notch
            Call DrawNotch(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            'add the ease circle to the front cap
            Call EaseCircleMarking(Cap4)

            'add the diamond mark level with the top of the pattern
            Call Locate(Cap4, Cap5, gdFArmBot - FCap3, dpP1)
            Call FilledRectangleMarking(dpP1)

            'draw the grainline
            dpP0.X = TopMid.X + 3
            dpP0.Y = P3.Y - 2
            dpP1.X = TopMid.X + 3
            dpP1.Y = 0.0#
            Call DrawGrainline(dpP0, dpP1)

            dpP0.X = -1
            dpP0.Y = P3.Y - 3
            gsPieceName = "Sleeve Front"
            Call DrawText(dpP0, 101)
            dpP0.X = -1
            dpP0.Y = SlvLength - 3
            gsPieceName = "Mid Sleeve"
            Call DrawText(dpP0, 120)

            dpP0.X = Cap1.X + 0.5
            dpP0.Y = Cap2.Y - 6
            gsPieceName = "Sleeve Back"
            Call DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                Call AddSeams(119, colSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(120, colUSleeve, True)
            End If
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(101, colUCFront, True)
            End If

            ' The back piece goes 6 units left and the front underarm 6 units right, so the mid
            ' piece stays in place between them.
            dpP0.X = -6.0#
            dpP0.Y = 0.0#
            Call SeparatePieces(119, dpP0)
            dpP0.X = 6.0#
            dpP0.Y = 0.0#
            Call SeparatePieces(101, dpP0)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(st, ex)
        End Try

    End Sub

End Module
