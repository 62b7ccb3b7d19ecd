' Draws the front, back, sleeve and gusset pattern pieces for a set of historical garment styles
' into the active CAD drawing. Each public method reads measurements and options from udtMeas,
' udtSetting and udtStyle, and works out key points in the module-level fields. It then emits
' outlines with AddLineBP and AddArcBP, adds construction markings, labels the piece and, when
' SeamAll is positive, adds seam allowances. Front pieces go on layer 100 with centre front at X =
' 0 and the body extending into negative X; back pieces go on layer 104 with centre back at X =
' -gdBodyWidth; gussets use layer 128. Front methods store the shoulder length in gdFShLth and
' back methods read it, so a back piece matches its front only when the front has been drawn
' first. Back methods then shift their layer sideways with SeparatePieces and record the shift in
' gdBackXOffset.
Option Strict Off
Option Explicit On
Imports DevExpress.Utils

Module modAncientStyles
    ''' <summary>
    ''' Working points shared by every method in the module and reassigned on each call, so a value
    ''' left by one style method carries no meaning for the next.
    ''' </summary>
    Dim BArmDepth As Point2d
    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim FShldArmPt As Point2d
    Dim FArmDepth As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim BSideWaist As Point2d
    Dim TopWristPt As Point2d
    Dim BottomWristPt As Point2d

    ''' <summary>
    ''' Working lengths and angles shared across the methods; FChest, FHip, BChest and BHip are
    ''' filled by the chest/hip helpers, and the four fin lengths are filled by GetSkirtFinLength or
    ''' set directly from FinLength.
    ''' </summary>
    Dim BHip As Double
    Dim BChest As Double
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim SideFrontFinLength As Double
    Dim SideBackFinLength As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim dAngle As Double
    Dim FChest As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim FSideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim LegLength As Double

    ''' <summary>
    ''' Draws a straight sheath front: shoulder line extended into a cut-on sleeve, a vertical wrist
    ''' edge, an underarm line back to the side, a side seam widened by HemFlare at the hem, and a
    ''' straight hem to centre front.
    ''' </summary>
    Friend Sub EgyptianSheathFront()

        Try
            ' Everything drawn below lands on front layer 100 in the front colour, which is also
            ' the layer AddSeams works on at the end.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The four fin lengths come back through the arguments; only FrontFinLength is used
            ' here, as the Y of the hem.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontChestHipStraight(FChest, FHip)

            ' The neckline helper must run before the neck and shoulder points are read, because
            ' it is what sets gdpFNeckPt and gdpFShldPt.
            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Arm depth sits half of (bicep + 2) below the shoulder; for example shoulder Y 16 and
            ' bicep 12 give Depth 16 - 7 = 9, and Armdrop 1 then puts FArmDepth at Y 8.
            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' Front side points lie at negative X, so subtracting HemFlare pushes the hem corner
            ' further from centre front; FChest 10 and HemFlare 2 give a side hem at X -12 while
            ' the armhole stays at -10.
            FSideHem.X = FArmDepth.X - udtSetting.HemFlare
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            ' The shoulder length is kept in a global because the back methods reuse it instead of
            ' measuring their own shoulder.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' TopWristPt is derived from the neck-to-shoulder line at a distance of SleeveLength +
            ' 6 + shoulder length, e.g. 10 + 6 + 5 = 21 from the neck point.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            ' The wrist edge is vertical: the bottom wrist point shares the top point's X and
            ' takes the arm-depth height, so the underarm line that follows is horizontal.
            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = FArmDepth.Y

            AddLineBP(NeckPt, TopWristPt) 'draw the shoulder to sleeve width seam
            ' ShoulderPt is recomputed on the drawn neck-to-wrist line at the shoulder length, so
            ' the filled rectangle marks where the shoulder ends on that line rather than the
            ' neckline helper's point.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'draw the sleeve length
            ' The wrist edge length is doubled because this piece shows half the sleeve opening;
            ' an edge of 7 stores 14 in gdFinWrist.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, FArmDepth)
            AddLineBP(FArmDepth, FSideHem)
            AddLineBP(CfHem, FSideHem) 'draw the hem line

            ' The label goes 4 units inside the side seam at armhole height, within the body of
            ' the piece.
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Seam allowances are added only for a positive SeamAll; zero leaves the piece as a
            ' cutting outline with no allowance.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            ' Any exception is reported through GeneralError with this method's name; lines
            ' already emitted before the failure stay in the drawing.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the matching sheath back on layer 104, mirrored about centre back, then moves the
    ''' whole back layer clear of the front.
    ''' </summary>
    Friend Sub EgyptianSheathBack()

        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetBackChestHipStraight(BChest, BHip)

            DrawNecklineBack(BackFinLength, 104, colUBack)

            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            ' The back runs from centre back at -gdBodyWidth toward the right; gdBodyWidth 20 and
            ' BChest 9 put the armhole at X -11 and centre back at X -20.
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop

            ' Here the side lies to the right of centre back, so HemFlare is added; with the
            ' numbers above and HemFlare 2 the side hem lands at X -9.
            BSideHem.X = BArmDepth.X + udtSetting.HemFlare
            BSideHem.Y = BackFinLength

            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            ' gdFShLth is the front shoulder length from the last front method, which keeps the
            ' back sleeve the same length as the front sleeve.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = BArmDepth.Y

            AddLineBP(NeckPt, TopWristPt) 'draw the back shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, BArmDepth) ' sleeve width
            AddLineBP(BArmDepth, BSideHem)
            AddLineBP(CbHem, BSideHem) 'draw the back side hem line

            'Print the piece name 

            dpP0.X = CbHem.X + 2
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

            ' The back layer is shifted left by twice (SleeveLength + 8), e.g. SleeveLength 10
            ' gives -36, so both cut-on sleeves have room side by side.
            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            ' gdBackXOffset takes dpP0.X as it stands after SeparatePieces, for other drawing code
            ' that needs the back layer's shift.
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a single piece used for both front and back: a wide flat shoulder line, a vertical
    ''' edge running down to just above the hem with a rounded corner, and a straight hem back to
    ''' centre front.
    ''' </summary>
    Friend Sub KalasirisFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontChestHipStraight(FChest, FHip)

            ' Chest and hip are widened by gdShWrist before anything is drawn, so every width
            ' below already includes it.
            FChest = FChest + gdShWrist
            FHip = FHip + gdShWrist

            ' The widened values are published as the front chest, waist and hip; the waist gets
            ' the chest value because this style has no shaping between them.
            gdFrontChest = FChest
            gdFrontWaist = FChest
            gdFrontHip = FHip

            'Neckline width
            Dim nw As Double
            'Neckline depth
            Dim nd As Double

            nd = 12
            ' Shoulder width is the chest minus 2.5 minus the neck width; FChest 12 and NeckWidth
            ' 3 give nw 6.5, placing the outer edge 6.5 left of the neck point.
            nw = FChest - 2.5 - udtSetting.NeckWidth

            'Draw the neckline.
            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)

            'Draw the shoulder line.
            gdpFShldPt.X = gdpFNeckPt.X - nw
            ' The global shoulder point is overwritten with a point level with the neck point, so
            ' later code reading gdpFShldPt sees this flat shoulder, not the one the neckline
            ' helper set.
            gdpFShldPt.Y = gdpFNeckPt.Y

            AddLineBP(gdpFNeckPt, gdpFShldPt)

            'draw a line down to the end of the overfold
            dpP1.X = gdpFNeckPt.X - nw
            dpP1.Y = gdpFNeckPt.Y - nd
            ' nd fixes the first vertical segment at 12 units below the neck height regardless of
            ' the measurements.
            AddLineBP(gdpFShldPt, dpP1)

            'Draw the over fold
            dpP0.X = gdpFNeckPt.X - nw
            dpP0.Y = gdpFNeckPt.Y - nd

            dpP1.X = gdpFNeckPt.X - nw
            dpP1.Y = FrontFinLength + 6

            ' The vertical edge continues from the overfold end to 6 units above the hem, leaving
            ' room for the rounded corner.
            AddLineBP(dpP0, dpP1)

            'draw a curve to make the back of the button hole extension

            dpP0.X = gdpFNeckPt.X - nw
            dpP0.Y = FrontFinLength + 6

            dpP1.X = gdpFNeckPt.X - nw
            dpP1.Y = FrontFinLength + 5.75

            dpP2.X = gdpFNeckPt.X - nw + 6
            dpP2.Y = FrontFinLength

            ' The arc starts at the edge 6 above the hem, passes 0.25 lower on the same vertical,
            ' and ends 6 units inward on the hem line, rounding the lower outer corner.
            AddArcBP(dpP0, dpP1, dpP2)
            ' dpP0 is reset to the arc's end so the hem line joins the curve exactly and runs to
            ' centre front at X 0.
            dpP0.X = gdpFNeckPt.X - nw + 6
            dpP0.Y = FrontFinLength

            dpP1.X = 0
            dpP1.Y = FrontFinLength


            'Draw the bottom of the button hole extension
            AddLineBP(dpP0, dpP1)

            'Print the piece name
            dpP0.X = -4
            ' The label Y is the fixed overfold depth nd, not an offset from the neck point.
            dpP0.Y = nd
            gsPieceName = "Front and Back"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a dalmatic front and back piece: a cut-on sleeve whose wrist edge is half the sleeve
    ''' hem circumference, a side seam from the armhole to the hem that HemlineSweep can flare or
    ''' mark for a godet, plus placement markings near centre front and along the underarm.
    ''' </summary>
    Friend Sub RomanDalmaticFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontChestHipStraight(FChest, FHip)

            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            ' The wrist point is found in two steps: first a point half the sleeve hem
            ' circumference from TopWristPt toward the neck, then LinePt replaces it using that
            ' point, the same length and -gdRAngle; SleeveHemCir 16 gives an edge of 8.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt) 'draw the shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'draw the sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, FArmDepth)
            ' Sweep option 2 flares the side seam: INCHtoRAD turns HemFlare into an angle for this
            ' seam, and LinePt rebuilds the side hem point at the original seam length and that
            ' angle, negated on the front.
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
                ' After rotation the hem corner's height is forced back to the hem level so the
                ' straight hem line below stays horizontal.
                FSideHem.Y = CfHem.Y
            End If
            AddLineBP(FArmDepth, FSideHem)
            ' Sweep option 4 keeps the seam straight and places a filled circle GodetHeight up
            ' from the hem along the side seam, where a godet would start.
            If udtStyle.HemlineSweep = 4 Then
                Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            AddLineBP(CfHem, FSideHem) 'draw the hem line

            ' Two vertical marking lines, 1 and 2 units toward the side from the neck point, run
            ' from shoulder height to the hem; the back method mirrors them with +1 and +2.
            P0.X = NeckPt.X - 1
            P0.Y = ShoulderPt.Y

            P1.X = P0.X
            P1.Y = CfHem.Y
            DrawMarkings(P0, P1)

            P0.X = NeckPt.X - 2
            P0.Y = ShoulderPt.Y

            P1.X = P0.X
            P1.Y = CfHem.Y
            DrawMarkings(P0, P1)

            ' Two more marking lines stand at 4 and 5 units from the wrist along the underarm line
            ' and rise vertically to the top wrist height.
            Locate(BottomWristPt, FArmDepth, 4, P0)
            dpP0.X = P0.X
            dpP0.Y = TopWristPt.Y
            DrawMarkings(dpP0, P0)

            Locate(BottomWristPt, FArmDepth, 5, P0)
            dpP0.X = P0.X
            dpP0.Y = TopWristPt.Y
            DrawMarkings(dpP0, P0)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front and Back"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the dalmatic: same construction mirrored for centre back at
    ''' -gdBodyWidth, then the back layer is moved aside.
    ''' </summary>
    Friend Sub RomanDalmaticBack()

        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetBackChestHipStraight(BChest, BHip)

            DrawNecklineBack(BackFinLength, 104, colUBack)

            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop

            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength

            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' The back uses +gdRAngle where the front uses -gdRAngle, so the wrist edge turns the
            ' mirrored way.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt) 'draw the back shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, BArmDepth) ' sleeve width
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(BArmDepth, BSideHem)
                dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
                ' The flare angle is positive here, the mirror of the front's negated angle, so
                ' the hem corner moves away from centre back.
                LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
                BSideHem.Y = CbHem.Y
            End If
            AddLineBP(BArmDepth, BSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(BSideHem, BArmDepth, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            AddLineBP(CbHem, BSideHem) 'draw the back side hem line

            ' Markings sit to the right of the neck point because the back piece opens toward
            ' positive X from centre back.
            P0.X = NeckPt.X + 1
            P0.Y = ShoulderPt.Y

            P1.X = P0.X
            P1.Y = CbHem.Y
            DrawMarkings(P0, P1)

            P0.X = NeckPt.X + 2
            P0.Y = ShoulderPt.Y

            P1.X = P0.X
            P1.Y = CbHem.Y
            DrawMarkings(P0, P1)

            Locate(BottomWristPt, BArmDepth, 4, P0)
            dpP0.X = P0.X
            dpP0.Y = TopWristPt.Y
            DrawMarkings(dpP0, P0)

            Locate(BottomWristPt, BArmDepth, 5, P0)
            dpP0.X = P0.X
            dpP0.Y = TopWristPt.Y
            DrawMarkings(dpP0, P0)

            'Print the piece name 
            dpP0.X = CbHem.X + 3
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

            ' Same separation as the other backs: twice (SleeveLength + 8) to the left, e.g. -36
            ' for a sleeve length of 10.
            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws a gown front with a cut-on sleeve and vertical wrist edge; the side seam can be flared
    ''' or marked for a godet, and a flared hem is drawn as a curve instead of a straight line.
    ''' </summary>
    Friend Sub RomanesqueGownFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontChestHipStraight(FChest, FHip)

            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = FArmDepth.Y

            AddLineBP(NeckPt, TopWristPt) 'draw the shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'draw the sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, FArmDepth)
            ' Unlike the dalmatic, the rotated side hem point keeps the height LinePt gives it, so
            ' the curved hem below must bridge any difference from centre front.
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            ' dpP1 sits 0.25 toward the side from the centre front hem, so the arc through it
            ' leaves centre front close to level.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            ' Only the flared option gets a curved hem; every other HemlineSweep value gets a
            ' straight hem line.
            If udtStyle.HemlineSweep = 2 Then AddArcBP(CfHem, dpP1, FSideHem) Else AddLineBP(CfHem, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front and Back"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of the Romanesque gown, mirrored about centre back and then moved aside
    ''' with SeparatePieces.
    ''' </summary>
    Friend Sub RomanesqueGownBack()

        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetBackChestHipStraight(BChest, BHip)

            DrawNecklineBack(BackFinLength, 104, colUBack)

            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop

            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength

            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = BArmDepth.Y

            AddLineBP(NeckPt, TopWristPt) 'draw the back shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, BArmDepth) ' sleeve width
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(BArmDepth, BSideHem)
                dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
                LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
            End If
            AddLineBP(BArmDepth, BSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(BSideHem, BArmDepth, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            ' The guide point is 0.25 toward the side from centre back, which in back coordinates
            ' means plus, mirroring the front's minus.
            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CbHem, dpP1, BSideHem) Else AddLineBP(CbHem, BSideHem)

            'Print the piece name 
            dpP0.X = CbHem.X + 2
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a stola front whose armhole is set 2 units lower than the other styles and whose
    ''' underarm is a two-arc curve from the wrist into the side seam, with the same flare, godet
    ''' and curved-hem options as the gowns.
    ''' </summary>
    Friend Sub ByzantineStolaFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontChestHipStraight(FChest, FHip)

            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            FArmDepth.X = -FChest
            ' The extra -2 lowers the armhole; with Depth 9 and Armdrop 1 the arm depth falls at Y
            ' 6.
            FArmDepth.Y = Depth - udtSetting.Armdrop - 2

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength

            CfHem.X = 0
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt) 'draw the shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'draw the sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            ' P0 is 2 units further from centre front and 1 unit above the arm depth; the first
            ' arc runs from it through a point 0.25 above the arm depth down into the side seam.
            P0.X = FArmDepth.X - 2
            P0.Y = FArmDepth.Y + 1

            P2.X = FArmDepth.X
            P2.Y = FArmDepth.Y + 0.25
            AddArcBP(P0, P2, FArmDepth)

            ' The second arc links the wrist bottom, through a point 0.25 inward, to P0, so the
            ' two arcs together form the underarm curve and replace the straight underarm line of
            ' the other styles.
            dpP0.X = BottomWristPt.X + 0.25
            dpP0.Y = BottomWristPt.Y
            AddArcBP(BottomWristPt, dpP0, P0)

            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CfHem, dpP1, FSideHem) Else AddLineBP(CfHem, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front and Back"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of the stola: armhole 2 units lower and underarm arcs mirrored toward
    ''' positive X, followed by the usual back separation.
    ''' </summary>
    Friend Sub ByzantineStolaBack()

        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetBackChestHipStraight(BChest, BHip)

            DrawNecklineBack(BackFinLength, 104, colUBack)

            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop - 2

            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength

            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt) 'draw the back shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            ' The curve control point is 2 units to the right of the back arm depth, the mirror of
            ' the front's -2.
            P0.X = BArmDepth.X + 2
            P0.Y = BArmDepth.Y + 1

            P2.X = BArmDepth.X
            P2.Y = BArmDepth.Y + 0.25
            AddArcBP(P0, P2, BArmDepth)

            dpP0.X = BottomWristPt.X - 0.25
            dpP0.Y = BottomWristPt.Y
            AddArcBP(BottomWristPt, dpP0, P0)

            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(BArmDepth, BSideHem)
                dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
                LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
            End If
            AddLineBP(BArmDepth, BSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(BSideHem, BArmDepth, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CbHem, dpP1, BSideHem) Else AddLineBP(CbHem, BSideHem)

            'Print the piece name 
            dpP0.X = CbHem.X + 3
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a tunic front whose hem height comes straight from FinLength, with the armhole 3 units
    ''' lower than the sheath, the stola-style underarm curve, and a side seam that runs straight to
    ''' the waist before any flare.
    ''' </summary>
    Friend Sub ElevenTunicFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetFrontChestHipStraight(FChest, FHip)
            ' The fin lengths are set here rather than by GetSkirtFinLength; negating FinLength
            ' places the hem below the waist at Y 0, e.g. FinLength 40 gives a hem at -40.
            FrontFinLength = -udtSetting.FinLength
            BackFinLength = -udtSetting.FinLength

            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' One unit lower than the plain Depth and, with the -2 on the next point, 3 units
            ' lower overall; shoulder 16, bicep 12 and Armdrop 1 give arm depth Y 16 - 7 - 1 - 1 -
            ' 2 = 5.
            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop - 2

            ' The side waist sits directly below the arm depth at Y 0, so the seam above the waist
            ' stays vertical whatever the hem option.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt) 'draw the shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'draw the sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            P0.X = FArmDepth.X - 2
            P0.Y = FArmDepth.Y + 1
            P2.X = FArmDepth.X
            P2.Y = FArmDepth.Y + 0.25
            AddArcBP(P0, P2, FArmDepth)

            dpP0.X = BottomWristPt.X + 0.25
            dpP0.Y = BottomWristPt.Y
            AddArcBP(BottomWristPt, dpP0, P0)
            ' Straight seam from the armhole to the waist; any flare starts only below the waist.
            AddLineBP(FArmDepth, FSideWaist)

            ' The flare is measured from the waist point, so only the skirt part of the seam
            ' angles outward.
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FSideWaist, FSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(FSideHem, FSideWaist, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CfHem, dpP1, FSideHem) Else AddLineBP(CfHem, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' A fixed back offset of -15 is recorded after the front is drawn.
            gdBackXOffset = -15

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of the tunic, mirrored about centre back, with its own waist point and the
    ''' usual layer separation.
    ''' </summary>
    Friend Sub ElevenTunicBack()

        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            GetBackChestHipStraight(BChest, BHip)
            ' Same direct fin lengths as the front, so the two hems agree without
            ' GetSkirtFinLength.
            FrontFinLength = -udtSetting.FinLength
            BackFinLength = -udtSetting.FinLength

            DrawNecklineBack(BackFinLength, 104, colUBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - (udtMeas.Bicep + 2) / 2 - 1

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop - 2

            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0

            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength

            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt) 'draw the back shoulder to sleeve width seam
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt) 'sleeve length
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            P0.X = BArmDepth.X + 2
            P0.Y = BArmDepth.Y + 1
            P2.X = BArmDepth.X
            P2.Y = BArmDepth.Y + 0.25
            AddArcBP(P0, P2, BArmDepth)

            dpP0.X = BottomWristPt.X - 0.25
            dpP0.Y = BottomWristPt.Y
            AddArcBP(BottomWristPt, dpP0, P0)
            AddLineBP(BArmDepth, BSideWaist)

            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(BSideWaist, BSideHem)
                dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            End If
            AddLineBP(BSideWaist, BSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(BSideHem, BSideWaist, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CbHem, dpP1, BSideHem) Else AddLineBP(CbHem, BSideHem)

            'Print the piece name 
            dpP0.X = CbHem.X + 3
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
            gdBackXOffset = -15

            ' The separation and the recorded gdBackXOffset follow the same rule as the other
            ' backs, giving -36 for a sleeve length of 10.
            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a gown front whose armhole depth comes from the centre front measurement instead of
    ''' the shoulder, with a shoulder line ending above the side seam. It then draws a separate
    ''' dolman-style sleeve chosen by DolmanSleeveStyle, on the front layer or the sleeve layer
    ''' depending on SleeveSeam.
    ''' </summary>
    Friend Sub ElevenGownFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
            GetFrontChestHipStraight(FChest, FHip)

            ' Arm depth is two thirds of the Cf measurement; Cf 15 gives Depth 10, and Armdrop 1
            ' with the -2 then put FArmDepth at Y 7.
            Depth = udtMeas.Cf / 3 * 2

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop - 2

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0

            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            ' The neckline is drawn only after the body points because none of them depend on the
            ' neck or shoulder here.
            DrawNecklineFront(0, FrontFinLength, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            BottomWristPt.X = TopWristPt.X
            ' The bottom wrist point is half the sleeve hem circumference straight below the top
            ' wrist point.
            BottomWristPt.Y = TopWristPt.Y - udtSetting.SleeveHemCir / 2

            ' FShldArmPt is directly above the side seam at the wrist height, and the shoulder
            ' line runs from the neck point to it rather than out to the wrist.
            FShldArmPt.X = FArmDepth.X
            FShldArmPt.Y = TopWristPt.Y

            AddLineBP(NeckPt, FShldArmPt) 'draw the shoulder to sleeve width seam

            ' Sleeve seam options 8 and 9 close the armhole with a vertical line down to the arm
            ' depth, mark it with a rectangle and store that length in gdFArmLength; other options
            ' leave the armhole open.
            Select Case udtStyle.SleeveSeam
                Case 8, 9
                    AddLineBP(FShldArmPt, FArmDepth)
                    RectangleMarking(FArmDepth)
                    gdFArmLength = LINELENGTH(FShldArmPt, FArmDepth)
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FSideWaist, FSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(FSideHem, FSideWaist, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CfHem, dpP1, FSideHem) Else AddLineBP(CfHem, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Each sleeve drawer receives the shoulder-arm point, the wrist point and the arm
            ' depth; SleeveSeam 7 puts the sleeve on the front layer 100 in the front colour, so
            ' it shares the front's seam allowance below.
            Select Case udtStyle.SleeveSeam
                Case 7
                    Select Case udtStyle.DolmanSleeveStyle
                        Case 1
                            ElevenGownSleeve1(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 2
                            DolmanSleeve2(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 3
                            'sweep one sleeve 
                            DolmanSleeve3(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 4
                            DolmanSleeve4(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 5
                            DolmanSleeve5(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                    End Select
                ' Any other SleeveSeam draws the sleeve on layer 119 in the sleeve colour; in both
                ' branches a DolmanSleeveStyle outside 1 to 5 draws no sleeve.
                Case Else
                    Select Case udtStyle.DolmanSleeveStyle
                        Case 1
                            ElevenGownSleeve1(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 2
                            DolmanSleeve2(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 3
                            'sweep one sleeve 
                            DolmanSleeve3(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 4
                            DolmanSleeve4(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 5
                            DolmanSleeve5(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                    End Select
            End Select
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' A fixed back offset of -15 is recorded after the front is drawn.
            gdBackXOffset = -15

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of the gown: same body construction mirrored about centre back, with a
    ''' sleeve drawn on the back layer only for SleeveSeam 7, then the back layer is moved aside.
    ''' </summary>
    Friend Sub ElevenGownBack()

        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)


            GetBackChestHipStraight(BChest, BHip)
            Depth = udtMeas.Cf / 3 * 2

            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop - 2

            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0

            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength
            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength

            DrawNecklineBack(BackFinLength, 104, colUBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            ' The wrist point uses the front's stored shoulder length, keeping the shoulder line
            ' height matched to the front.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = TopWristPt.Y - udtSetting.SleeveHemCir / 2

            ' The front-named field is reused to hold the back shoulder-arm point, above the back
            ' side seam at wrist height.
            FShldArmPt.X = BArmDepth.X
            FShldArmPt.Y = TopWristPt.Y

            AddLineBP(NeckPt, FShldArmPt) 'draw the back shoulder to sleeve width seam

            ' For options 8 and 9 the armhole is closed and marked as on the front, but the length
            ' is not stored again, so gdFArmLength keeps the front's value.
            Select Case udtStyle.SleeveSeam
                Case 8, 9
                    AddLineBP(FShldArmPt, BArmDepth)
                    RectangleMarking(BArmDepth)
            End Select

            AddLineBP(BArmDepth, BSideWaist)
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(BSideWaist, BSideHem)
                dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            End If
            AddLineBP(BSideWaist, BSideHem)
            If udtStyle.HemlineSweep = 4 Then
                Locate(BSideHem, BSideWaist, udtSetting.GodetHeight, P0)
                FilledCircleMarking(P0)
            End If

            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y

            If udtStyle.HemlineSweep = 2 Then AddArcBP(CbHem, dpP1, BSideHem) Else AddLineBP(CbHem, BSideHem)

            'Print the piece name 
            dpP0.X = CbHem.X + 3
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)
            ' Only SleeveSeam 7 draws a sleeve on the back; for other values the single sleeve on
            ' layer 119 comes from the front method.
            Select Case udtStyle.SleeveSeam
                Case 7
                    Select Case udtStyle.DolmanSleeveStyle
                        Case 1
                            ElevenGownSleeve1(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 2
                            DolmanSleeve2(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 3
                            'sweep one sleeve 
                            DolmanSleeve3(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 4
                            DolmanSleeve4(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 5
                            DolmanSleeve5(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                    End Select
            End Select
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a diamond-shaped underarm gusset on layer 128 around the origin, with a distinct
    ''' marking at each point so the corners can be matched when sewing. Unlike the garment methods
    ''' it has no Try block, so an exception reaches the caller.
    ''' </summary>
    Friend Sub DiamondGusset()
        gActiveCAD.SetLayer(-1, 128)
        gActiveCAD.SetColor(-1, colSleeveGusset)

        Dim Origin As Point2d
        Origin.X = 0
        Origin.Y = 0

        Dim C As Double
        Dim D As Double
        ' C is the half-height and D the half-width, so the diamond is 5 tall and 3 wide, with top
        ' and bottom points at Y ±2.5 and side points at X ±1.5.
        C = 2.5
        D = 1.5

        dpP0.X = Origin.X
        dpP0.Y = Origin.Y + C
        dpP1.X = Origin.X - D
        dpP1.Y = Origin.Y
        AddLineBP(dpP0, dpP1)
        ' The top point gets a diamond mark and the two side points get circles; the bottom point
        ' gets a rectangle after the last edge.
        DrawDiamondMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = Origin.X
        dpP0.Y = Origin.Y + C
        dpP1.X = Origin.X + D
        dpP1.Y = Origin.Y
        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)

        dpP0.X = Origin.X
        dpP0.Y = Origin.Y - C
        dpP1.X = Origin.X - D
        dpP1.Y = Origin.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = Origin.X
        dpP0.Y = Origin.Y - C
        dpP1.X = Origin.X + D
        dpP1.Y = Origin.Y
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)

        'Print the piece name 
        dpP0.X = 0.5
        dpP0.Y = 1
        gsPieceName = "Gusset"
        DrawText(dpP0, 128)
        'Add the seam line 
        If udtSetting.SeamAll > 0 Then AddSeams(128, colSleeveGusset, False)
        ' The gusset layer is moved by (5, 1) so it does not sit on top of the garment pieces
        ' drawn at the origin.
        dpP0.X = 5
        dpP0.Y = 1
        SeparatePieces(128, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a square underarm gusset on layer 128 with its lower-left corner at the origin and a
    ''' circle at every corner, then moves the layer to a position that depends on the closure and
    ''' neck finish choices. It has no Try block, so an exception reaches the caller.
    ''' </summary>
    Friend Sub SquareGusset()
        gActiveCAD.SetLayer(-1, 128)
        gActiveCAD.SetColor(-1, colSleeveGusset)
        Dim Origin As Point2d
        Origin.X = 0
        Origin.Y = 0

        Dim A As Double
        Dim B As Double
        ' A is the height and B the width, giving a 5 by 5 square with corners at (0,0), (0,5),
        ' (5,5) and (5,0).
        A = 5
        B = 5
        P0.X = 0
        P0.Y = 0

        P1.X = 0
        P1.Y = A

        P2.X = B
        P2.Y = A

        P3.X = B
        P3.Y = 0

        AddLineBP(P0, P1)
        AddLineBP(P1, P2)
        AddLineBP(P2, P3)
        AddLineBP(P0, P3)
        ' All four corners get the same circle mark, since any corner of a square can match any
        ' seam point.
        CircleMarking(P0)
        CircleMarking(P1)
        CircleMarking(P2)
        CircleMarking(P3)

        'Print the piece name 
        dpP0.X = 0.5
        dpP0.Y = 1
        gsPieceName = "Gusset"
        DrawText(dpP0, 128)
        'Add the seam line 
        If udtSetting.SeamAll > 0 Then AddSeams(128, colSleeveGusset, False)
        ' The layer always drops 15 units; it goes 15 to the right only when UClosure is 1 and
        ' NeckFinish is 1, and 5 to the right in every other case.
        Select Case udtStyle.UClosure
            Case 1
                If udtStyle.NeckFinish = 1 Then
                    dpP0.X = 15
                    dpP0.Y = -15
                Else
                    dpP0.X = 5
                    dpP0.Y = -15
                End If
            Case Else
                dpP0.X = 5
                dpP0.Y = -15
        End Select
        SeparatePieces(128, dpP0)

    End Sub
End Module
