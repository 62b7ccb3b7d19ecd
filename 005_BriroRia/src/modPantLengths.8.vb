' Drafts pattern pieces for split pants and gussets by adding lines, arcs, markings, text and seam
' allowances through shared CAD helpers. The two seam routines first get the knee line and then
' draw the side seam and inseam from the shorts-length points down to the hem, choosing the shape
' by leg style. The hemline routines draw hem seams along flared front and back edges. The gusset
' routines each set their own layer and colour, build one piece near the origin, add seams and a
' label, and then move it by calling SeparatePieces. Most routines reuse module-level scratch
' points (dpP0, dpP1, dpP2, P0, P1, Int1) and the shared dAngle and LegLength, so each call
' overwrites values left by the one before.
Partial Module modPantLengths

    Sub DrawPantsSplitFrontSSInseam(ByVal FSideHip As Point2d, ByVal FSideWaist As Point2d, ByVal FCrotchPt As Point2d,
            ByVal FGrain As Double, ByVal FHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d,
            ByVal ShortsSS As Point2d, ByVal ShortsInseam As Point2d)
        'THIS SUBROUTINE WILL DRAW THE FRONT KNEE LINE, PANT LEG BOTTOM,
        'AND DETERMINE THE sWAIST POINT FOR THE SEPARATED FRONT PANT

        Dim FSs As Point2d, FIns As Point2d
        ' Set after the knee line is found: twice the button width plus 0.375 plus the seam
        ' allowance. For example, a 0.5 button and a 0.625 seam give 1 + 0.375 + 0.625 = 2.0,
        ' which the side placket branch uses as its offset.
        Dim dSpecialHT As Double

        'GET THE KNEE LINE FIRST
        Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, FSs, FIns)
        ' FSs and FIns get no value anywhere else in this routine, so every branch below relies on
        ' the knee-line call to fill them; Ss and Inseam are ByRef and also go to that call, so
        ' the caller sees the hem points it works out.
        dSpecialHT = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll

        ' Legs with style codes outside 1 to 5 match no case, so only the knee-line call runs and
        ' no seam lines are drawn.
        Select Case udtStyle.PantLegStyle
            Case 2 'STRAIGHT LEG
                'DRAW INSEAM AND SAME LINES
                If udtStyle.PantsHemline = 13 Then
                    ' With hemline code 13 the side seam is cut short at P1, which Locate works
                    ' out from Ss, ShortsSS and the front hem depth, so it does not run all the
                    ' way to the hem point.
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    Call AddLineBP(ShortsSS, P1)
                Else
                    Call AddLineBP(ShortsSS, Ss)
                End If
                Call AddLineBP(ShortsInseam, Inseam)
            Case 1 'CUFFED PANT
                ' If the knee inseam Y is greater than the shorts inseam Y, both seams go straight
                ' from the shorts points to the hem and the knee points are skipped; otherwise
                ' each seam goes through its knee point.
                If FIns.Y > ShortsInseam.Y Then
                    Call AddLineBP(ShortsSS, Ss)
                    Call AddLineBP(ShortsInseam, Inseam)
                Else
                    'DRAW FRONT PANT INSEAM AND SAME LINES
                    Call AddLineBP(ShortsSS, FSs)

                    'CHECK FOR BAND
                    If udtStyle.PantsHemline = 13 Then
                        Call Locate(Ss, FSs, udtSetting.FrontHemDepth, P1)
                        Call AddLineBP(FSs, P1)
                    Else
                        Call AddLineBP(FSs, Ss)
                    End If

                    ' The middle point of the arc sits 0.25 above the knee point, so the curve
                    ' from the shorts inseam point bends gently into the knee point.
                    dpP1.X = FIns.X
                    dpP1.Y = FIns.Y + 0.25
                    Call AddArcBP(ShortsInseam, dpP1, FIns)
                    Call AddLineBP(FIns, Inseam)
                End If
            Case 3 'BELLBOTTOMS
                'GOTTA LENGTHEN OUT THE LEG FOR A FLARE
                dAngle = INCHtoRAD(Ss, FSs, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(Ss, FSs)
                Call LinePt(FSs, Ss, LegLength, (-dAngle), Ss)
                dAngle = INCHtoRAD(Inseam, FIns, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(Inseam, FIns)
                Call LinePt(FIns, Inseam, LegLength, dAngle, Inseam)

                ' The seams are drawn only after both hem points have been moved, so the lines end
                ' at the flared hem positions.
                If FIns.Y > ShortsInseam.Y Then
                    Call AddLineBP(ShortsInseam, Inseam)
                    Call AddLineBP(ShortsSS, Ss)
                Else
                    'DRAW BELL BOTTOM INSEAM AND SIDE SEAM
                    Call AddLineBP(ShortsSS, FSs)
                    Call AddLineBP(FSs, Ss)

                    dpP1.X = FIns.X
                    dpP1.Y = FIns.Y + 0.25
                    Call AddArcBP(ShortsInseam, dpP1, FIns)
                    Call AddLineBP(Inseam, FIns)
                End If
            Case 4 'HIGH WAISTED
                ' High-waisted legs drop straight down: both hem X values are set to the shorts X
                ' values, and because the parameters are ByRef the caller gets the changed points
                ' back.
                Ss.X = ShortsSS.X
                Inseam.X = ShortsInseam.X

                If udtStyle.PantsHemline = 13 Then
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    Call AddLineBP(ShortsSS, P1)
                Else

                    ' With a side placket the outer side seam is drawn with DrawMarkings instead
                    ' of a cutting line.
                    If udtStyleText.LStyle = "Side Placket" Then
                        Call DrawMarkings(ShortsSS, Ss)
                    Else
                        Call AddLineBP(ShortsSS, Ss)
                    End If
                End If

                If udtStyleText.LStyle = "Side Placket" Then
                    ' The inner placket line is parallel to the side seam and sits dSpecialHT
                    ' toward -X. A second line at half that offset is drawn with DrawMarkings, and
                    ' a short top line joins the side seam to the inner line.
                    dpP0.X = ShortsSS.X - dSpecialHT
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = Ss.X - dSpecialHT
                    dpP1.Y = Ss.Y
                    Call AddLineBP(dpP0, dpP1) 'INNER PLACKET LINE

                    dpP0.X = ShortsSS.X - dSpecialHT / 2 'LINE INBD OF PLACKET
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = Ss.Y
                    Call DrawMarkings(dpP0, dpP1)

                    dpP1.X = ShortsSS.X - dSpecialHT
                    dpP1.Y = ShortsSS.Y
                    Call AddLineBP(ShortsSS, dpP1)

                    dpP1.X = Ss.X - dSpecialHT
                    dpP1.Y = Ss.Y

                    ' The bottom closing line of the placket is drawn only for a seated figure and
                    ' a garment type other than 5.
                    If udtMeas.SeatedFigure = True And giGarmentType <> 5 Then
                        Call AddLineBP(Ss, dpP1)
                    End If
                End If

                Call AddLineBP(ShortsInseam, Inseam)
            Case 5 'TAPERED LEG
                'GOTTA LENGTHEN OUT THE LEG FOR A TAPER
                dAngle = INCHtoRAD(FSs, Ss, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(FSs, Ss)
                Call LinePt(FSs, Ss, LegLength, (-dAngle), Ss)
                dAngle = INCHtoRAD(FIns, Inseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(FIns, Inseam)
                Call LinePt(FIns, Inseam, LegLength, dAngle, Inseam)

                If FIns.Y > ShortsInseam.Y Then
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25

                    ' Coordinates are compared at one decimal place. When the two X values match,
                    ' a straight line is drawn in place of an arc, since an arc through three
                    ' points that are nearly in line would be degenerate. For example, 3.04 and
                    ' 2.96 both round to 3.0, so a line is drawn.
                    If Math.Round(ShortsSS.X, 1) = Math.Round(Ss.X, 1) Then
                        Call AddLineBP(ShortsSS, Ss)
                    Else
                        Call AddArcBP(ShortsSS, dpP1, Ss)
                    End If

                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25

                    If Math.Round(ShortsInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call AddLineBP(ShortsInseam, Inseam)
                    Else
                        Call AddArcBP(ShortsInseam, dpP1, Inseam)
                    End If
                Else
                    'DRAW LEG TRIANGLE AND OUTSIDE LINE
                    Call AddLineBP(ShortsSS, FSs)
                    ' The arc's middle point is the hem point raised by 0.25, so the curve is
                    ' built from the hem end back toward the knee.
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25

                    If Math.Round(FSs.X, 1) = Math.Round(Ss.X, 1) Then
                        Call AddLineBP(FSs, Ss)
                    Else
                        Call AddArcBP(FSs, dpP1, Ss)
                    End If

                    dpP1.X = FIns.X
                    dpP1.Y = FIns.Y + 0.25
                    ' The shorts inseam to knee segment is always an arc here; only the segment
                    ' from knee to hem can fall back to a straight line.
                    Call AddArcBP(ShortsInseam, dpP1, FIns)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25

                    If Math.Round(FIns.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call AddLineBP(FIns, Inseam)
                    Else
                        Call AddArcBP(FIns, dpP1, Inseam)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the front routine for the back leg. The placket offset and the flare and taper
    ''' rotation signs are reversed, and the hem points come back through the ByRef Ss and Inseam.
    ''' </summary>
    Sub DrawPantsSplitBackSSInseam(ByRef BSideHip As Point2d, ByRef BSideWaist As Point2d, ByRef BCrotchPt As Point2d,
            ByRef BGrain As Double, ByRef BHem As Double, ByRef Ss As Point2d, ByRef Inseam As Point2d,
            ByVal ShortsSS As Point2d, ByVal ShortsInseam As Point2d)
        'DRAW THE BACK KNEE LINE, PANT LEG BOTTOM AND BACK sWAIST POINT
        Dim BSs As Point2d, BIns As Point2d, PTemp As Point2d
        Dim dSpecialHT As Double

        'GET THE KNEE LINE FIRST
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, BSs, BIns)
        ' The back placket offset uses one button width rather than two, so a 0.5 button and a
        ' 0.625 seam give 1.5; it is applied toward +X.
        dSpecialHT = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll

        Select Case udtStyle.PantLegStyle
            Case 2 'STRAIGHT LEG
                If udtStyle.PantsHemline = 13 Then
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)
                    Call AddLineBP(ShortsSS, P1)
                Else
                    Call AddLineBP(ShortsSS, Ss)
                End If

                Call AddLineBP(Inseam, ShortsInseam)
            Case 1 'CUFFED PANT
                'DRAW THE INSEAM AND SAME SIDE LINES
                If BIns.Y > ShortsInseam.Y Then
                    Call AddLineBP(ShortsSS, Ss)
                    Call AddLineBP(ShortsInseam, Inseam)
                Else
                    Call AddLineBP(ShortsSS, BSs)

                    If udtStyle.PantsHemline = 13 Then
                        Call Locate(Ss, BSs, udtSetting.FrontHemDepth, P1)
                        Call AddLineBP(BSs, P1)
                    Else
                        Call AddLineBP(BSs, Ss)
                    End If

                    dpP1.X = BIns.X
                    dpP1.Y = BIns.Y + 0.25
                    ' The arc runs from the knee point to the shorts inseam point, the reverse of
                    ' the front routine, and its middle point sits 0.25 above the knee point.
                    Call AddArcBP(BIns, dpP1, ShortsInseam)
                    Call AddLineBP(Inseam, BIns)
                End If
            Case 3 'BELLBOTTOMS
                'GOTTA LENGTHEN OUT THE LEG FOR A FLARE
                dAngle = INCHtoRAD(BSs, Ss, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(BSs, Ss)
                ' For the back leg the side seam turns by +dAngle and the inseam by -dAngle, the
                ' opposite of the front, so the flare opens outward on the mirrored piece.
                Call LinePt(BSs, Ss, LegLength, dAngle, Ss)
                dAngle = INCHtoRAD(BIns, Inseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(BIns, Inseam)
                Call LinePt(BIns, Inseam, LegLength, (-dAngle), Inseam)

                'DRAW THE INSEAM AND SIDE SEAM LINES
                If BIns.Y > ShortsInseam.Y Then
                    Call AddLineBP(ShortsSS, Ss)
                    Call AddLineBP(ShortsInseam, Inseam)
                Else
                    Call AddLineBP(ShortsSS, BSs)
                    Call AddLineBP(BSs, Ss)
                    dpP1.X = BIns.X
                    dpP1.Y = BIns.Y + 0.25
                    Call AddArcBP(ShortsInseam, dpP1, BIns)
                    Call AddLineBP(BIns, Inseam)
                End If
            Case 4 'HIGH WAISTED
                ' As on the front, the hem X values are forced to the shorts X values so both
                ' seams hang vertically.
                Ss.X = ShortsSS.X
                Inseam.X = ShortsInseam.X
                'DRAW THE INSEAM AND SAME SIDE LINES

                If udtStyle.PantsHemline = 13 Then
                    ' With hemline code 13 the side seam stops at P1. Unlike the front, the
                    ' placket marking here also stops at P1.
                    Call Locate(Ss, ShortsSS, udtSetting.FrontHemDepth, P1)

                    If udtStyleText.LStyle = "Side Placket" Then
                        Call DrawMarkings(ShortsSS, P1)
                    Else
                        Call AddLineBP(ShortsSS, P1)
                    End If
                Else

                    If udtStyleText.LStyle = "Side Placket" Then
                        Call DrawMarkings(ShortsSS, Ss)
                    Else
                        Call AddLineBP(ShortsSS, Ss)
                    End If
                End If

                If udtStyleText.LStyle = "Side Placket" Then
                    ' The placket lines for the back are offset toward +X by dSpecialHT and by
                    ' half of it, the mirror of the front layout.
                    dpP0.X = ShortsSS.X + dSpecialHT
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = Ss.X + dSpecialHT
                    dpP1.Y = Ss.Y
                    Call AddLineBP(dpP0, dpP1) 'INNER PLACKET LINE

                    dpP0.X = ShortsSS.X + dSpecialHT / 2    'LINE INBD OF PLACKET
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = Ss.Y
                    Call DrawMarkings(dpP0, dpP1)
                    dpP1.X = ShortsSS.X + dSpecialHT
                    dpP1.Y = ShortsSS.Y
                    Call AddLineBP(ShortsSS, dpP1)
                    dpP1.X = Ss.X + dSpecialHT
                    dpP1.Y = Ss.Y

                    If udtMeas.SeatedFigure = True And giGarmentType <> 5 Then
                        Call AddLineBP(Ss, dpP1)
                    End If
                End If

                ' A short vertical line runs from the shorts inseam point down to the knee inseam
                ' height; the full inseam is then drawn from the hem to the shorts point. The dpP1
                ' set just before is not used by these two calls.
                dpP1.X = ShortsInseam.X
                dpP1.Y = BIns.Y + 0.25
                dpP2.X = ShortsInseam.X
                dpP2.Y = BIns.Y
                Call AddLineBP(ShortsInseam, dpP2)
                Call AddLineBP(Inseam, ShortsInseam)
            Case 5 'TAPERED LEG
                'GOTTA LENGTHEN OUT THE LEG FOR A TAPER
                dAngle = INCHtoRAD(BSs, Ss, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(BSs, Ss)
                ' The taper turns the side seam by +dAngle and the inseam by -dAngle, the reverse
                ' of the front taper.
                Call LinePt(BSs, Ss, LegLength, dAngle, Ss)
                dAngle = INCHtoRAD(BIns, Inseam, udtSetting.PantFlare / 2)
                LegLength = LINELENGTH(BIns, Inseam)
                Call LinePt(BIns, Inseam, LegLength, (-dAngle), Inseam)

                If BIns.Y > ShortsInseam.Y Then
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25

                    If Math.Round(ShortsSS.X, 1) = Math.Round(Ss.X, 1) Then
                        Call AddLineBP(ShortsSS, Ss)
                    Else
                        Call AddArcBP(ShortsSS, dpP1, Ss)
                    End If

                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25

                    If Math.Round(ShortsInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call AddLineBP(ShortsInseam, Inseam)
                    Else
                        Call AddArcBP(ShortsInseam, dpP1, Inseam)
                    End If
                Else
                    'DRAW LEG TRIANGLE AND OUTSIDE LINE
                    Call AddLineBP(ShortsSS, BSs)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25

                    ' The same rounded X check as the front taper keeps a line where the knee and
                    ' hem points lie almost in a vertical line.
                    If Math.Round(BSs.X, 1) = Math.Round(Ss.X, 1) Then
                        Call AddLineBP(BSs, Ss)
                    Else
                        Call AddArcBP(BSs, dpP1, Ss)
                    End If

                    dpP1.X = BIns.X
                    dpP1.Y = BIns.Y + 0.25
                    Call AddArcBP(ShortsInseam, dpP1, BIns)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25

                    If Math.Round(BIns.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call AddLineBP(BIns, Inseam)
                    Else
                        Call AddArcBP(BIns, dpP1, Inseam)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Builds a triangular side gusset with its apex at the origin, on layer 143 in the strap
    ''' colour.
    ''' </summary>
    Sub DrawSideGusset()
        'DRAWS A SIDE GUSSET

        Dim dGLength As Double

        'CHANGE TO GUSSET LAYER
        Call gActiveCAD.SetLayer(-1, 143)
        Call gActiveCAD.SetColor(-1, colStraps)

        ' Fixed base width of 6: the base corners start at ±3 and at the hip depth below the apex.
        dGLength = 6

        'CREATE BASIC SHAPE
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -dGLength / 2
        dpP1.Y = udtSetting.HipDepth
        dpP2.X = dGLength / 2
        dpP2.Y = udtSetting.HipDepth

        ' Each base corner is passed to Locate together with the apex and the hip depth, and the
        ' result is written back into the same point before the three edges are drawn.
        Call Locate(dpP0, dpP1, udtSetting.HipDepth, dpP1)
        Call Locate(dpP0, dpP2, udtSetting.HipDepth, dpP2)

        Call AddLineBP(dpP0, dpP1)
        Call AddLineBP(dpP0, dpP2)
        Call AddLineBP(dpP1, dpP2)

        'ADD A TEXT MESSAGE TO THE GUSSET
        dpP0.X = -0.5
        ' The label is placed 0.5 left of the apex line and 1 unit inside the base, so it stays
        ' within the triangle.
        dpP0.Y = dpP1.Y - 1
        gsPieceName = "Side Gusset"
        Call DrawText(dpP0, 143)

        'ADD SEAMS AROUND THE GUSSET
        If udtSetting.SeamAll > 0 Then
            ' Seam allowances are added only when the seam setting is positive, so a zero
            ' allowance leaves the net outline alone.
            Call AddSeams(143, colStraps, True)
        End If

        'SEPARATE THE PIECES
        Select Case giGarmentType
            ' For garment type 8 the piece is moved beside the centre-front waist point, 15 to the
            ' side for the Puzzle style and 10 otherwise, and 5 above the finished length. Other
            ' garment types use X 10 and 5 above the shared side seam length.
            Case 8
                If udtStyleText.LStyle = "Puzzle" Then
                    dpP0.X = CfWaistPt.X + 15
                    dpP0.Y = udtSetting.FinLength - 5
                Else
                    dpP0.X = CfWaistPt.X + 10
                    dpP0.Y = udtSetting.FinLength - 5
                End If
            Case Else
                dpP0.X = 10
                dpP0.Y = gdSideseam - 5
        End Select
        Call SeparatePieces(143, dpP0)

    End Sub

    ''' <summary>
    ''' Builds a lens-shaped crotch gusset from two arcs that share their end points on the Y axis,
    ''' sized from the crotch length.
    ''' </summary>
    Sub PantGusset()
        Dim dGS As Double
        Dim dGL As Double
        Dim dGW As Double
        Dim dR As Double
        Dim dIncr As Double
        Dim dpRight As Point2d

        ' The length is a quarter of the crotch length and the width is half of that. For example,
        ' a crotch length of 24 gives length 6 and width 3, so the side points sit at X ±1.5 and Y
        ' 3, halfway up.
        dGL = udtMeas.CrotchLength / 4
        dGW = dGL / 2

        'CHANGE TO GUSSET LAYER
        Call gActiveCAD.SetLayer(-1, 114)
        Call gActiveCAD.SetColor(-1, colLSSBack)

        'CREATE THE BASIC SHAPE
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dGL
        dpP2.X = -dGW / 2
        dpP2.Y = dGW
        dpRight.X = dGW / 2
        dpRight.Y = dGW
        ' The two arcs share start and end points and bend through the points on either side, so
        ' together they close the outline.
        Call AddArcBP(dpP0, dpP2, dpP1)
        Call AddArcBP(dpP0, dpRight, dpP1)

        'MAKE THE CURVES DO NOT COPY XDATA
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            Call SetDoNotCopyXData(glEHandle0)
        End If

        ' The arc length of one side is kept in the shared gdGussetLength; both sides have the
        ' same length because they mirror each other.
        gdGussetLength = LENGTHOFARC(dpP0, dpP2, dpP1)

        'MARK THE POINTS
        Call CircleMarking(dpP2)
        Call CircleMarking(dpRight)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)

        'ADD SEAMS AROUND THE GUSSET
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(114, colLSSBack, True)
        End If

        'ADD A TEXT MESSAGE TO THE GUSSET
        dpP0.X = -1 * 0.5
        dpP0.Y = 2
        gsPieceName = "Gusset"
        Call DrawText(dpP0, 114)

        'SEPARATE THE PIECES
        dpP0.X = 5
        dpP0.Y = 10
        Call SeparatePieces(114, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the hem seam along a flared front edge running from the side hip to the side hem, and
    ''' ends it in a small curve at the centre hem.
    ''' </summary>
    Sub DrawFlaredFrontHemline(SideHip As Point2d, SideHem As Point2d, CenterHem As Point2d)
        Dim HemWidth As Double

        ' When any hemline treatment is set, the turn-back depth is only the seam allowance;
        ' otherwise the hem width setting is used.
        If udtStyle.HemlineTreatment > 0 Then
            HemWidth = udtSetting.SeamAll
        Else
            HemWidth = udtSetting.HemWidth
        End If

        'DRAW THE HEMLINE
        Call Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        ' P0 is found by measuring the seam allowance from the side hem toward the hip and then
        ' turning it by the right angle; P1 is found the same way from the hip, turned the other
        ' way. Int1 lies HemWidth from P0 along the P0 to P1 line, with a negative distance, and
        ' the hem seam runs from P0 to Int1.
        Call LinePt(SideHem, P0, udtSetting.SeamAll, gdRAngle, P0)
        Call Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        Call LinePt(SideHip, P1, udtSetting.SeamAll, (-gdRAngle), P1)
        Call Locate(P0, P1, (-HemWidth), Int1)
        Call DrawHemlineSeam(P0, Int1)
        dpP0.X = CenterHem.X
        ' The curve starts at the centre hem, HemWidth above it, passes a point 0.25 toward -X,
        ' and ends at Int1, joining the centre to the side hem seam.
        dpP0.Y = CenterHem.Y - HemWidth
        dpP1.X = CenterHem.X - 0.25
        dpP1.Y = CenterHem.Y - HemWidth
        Call DrawHemlineSeamCurve(dpP0, dpP1, Int1)

        'FOR CULOTTES, DRAW A SEPARATE HEMLINE
        Select Case udtStyleText.LStyle
            Case "Culottes"

                ' For culottes an extra vertical hem seam is drawn HemWidth long, offset by the
                ' seam allowance toward +X from the centre hem.
                dpP0.X = CenterHem.X + udtSetting.SeamAll
                dpP0.Y = CenterHem.Y

                dpP1.X = CenterHem.X + udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Back version of the flared hemline. The right-angle turns have the opposite signs to the
    ''' front, and the centre curve bends toward +X.
    ''' </summary>
    Sub DrawFlaredBackHemline(SideHip As Point2d, SideHem As Point2d, CenterHem As Point2d)
        Dim HemWidth As Double

        If udtStyle.HemlineTreatment > 0 Then
            HemWidth = udtSetting.SeamAll
        Else
            HemWidth = udtSetting.HemWidth
        End If

        'DRAW THE HEMLINE
        Call Locate(SideHem, SideHip, udtSetting.SeamAll, P0)
        Call LinePt(SideHem, P0, udtSetting.SeamAll, (-gdRAngle), P0)
        Call Locate(SideHip, SideHem, udtSetting.SeamAll, P1)
        Call LinePt(SideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Call Locate(P0, P1, (-HemWidth), Int1)
        Call DrawHemlineSeam(P0, Int1)

        Select Case udtStyle.UClosure
            ' Closure code 4 and the Culottes style draw the same shape: a vertical seam offset by
            ' the seam allowance toward -X, with the curve starting from that offset line rather
            ' than from the centre hem.
            Case 4
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y
                dpP1.X = CenterHem.X - udtSetting.SeamAll
                dpP1.Y = CenterHem.Y - HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = CenterHem.X - udtSetting.SeamAll
                dpP0.Y = CenterHem.Y - HemWidth
                dpP1.X = CenterHem.X + 0.25
                dpP1.Y = CenterHem.Y - HemWidth
                Call DrawHemlineSeamCurve(dpP0, dpP1, Int1)

            Case Else
                'FOR CULOTTES, DRAW A SEPARATE HEMLINE
                Select Case udtStyleText.LStyle
                    Case "Culottes"

                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y

                        dpP1.X = CenterHem.X - udtSetting.SeamAll
                        dpP1.Y = CenterHem.Y - HemWidth
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CenterHem.X - udtSetting.SeamAll
                        dpP0.Y = CenterHem.Y - HemWidth
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - HemWidth
                        Call DrawHemlineSeamCurve(dpP0, dpP1, Int1)
                    ' Without the closure or culottes case, the curve starts directly above the
                    ' centre hem, as on the front.
                    Case Else
                        dpP0.X = CenterHem.X
                        dpP0.Y = CenterHem.Y - HemWidth
                        dpP1.X = CenterHem.X + 0.25
                        dpP1.Y = CenterHem.Y - HemWidth
                        Call DrawHemlineSeamCurve(dpP0, dpP1, Int1)

                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Draws back and front crotch gusset halves side by side on layer 200. Their slanted edges
    ''' meet at X = dW / 2, so together they form one closed six-sided outline.
    ''' </summary>
    Sub CrotchGusset()
        Dim dW As Double
        Dim dL As Double
        Dim dIncr As Double

        ' With length 5 and width 10 the outline corners are (0,0), (0,5), (5,7.5), (10,5), (10,0)
        ' and (5,-2.5).
        dL = 5
        dW = 10

        'CHANGE TO GUSSET LAYER
        Call gActiveCAD.SetLayer(-1, 200)
        Call gActiveCAD.SetColor(-1, colBlock1)

        '*** BACK CROTCH GUSSET ***
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = dL
        Call AddLineBP(dpP0, dpP1)
        ' Filled circles mark both ends of each straight side edge as matching points.
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        dpP0.X = dW / 2
        dpP0.Y = dL + dL / 2
        dpP1.X = 0
        dpP1.Y = dL
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dW / 2
        dpP1.Y = -dL / 2
        Call AddLineBP(dpP0, dpP1)

        '*** FRONT CROTCH GUSSET ***
        dpP0.X = dW
        dpP0.Y = 0
        dpP1.X = dW
        dpP1.Y = dL
        Call AddLineBP(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        dpP0.X = dW / 2
        dpP0.Y = dL + dL / 2
        dpP1.X = dW
        dpP1.Y = dL
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = dW
        dpP0.Y = 0
        dpP1.X = dW / 2
        dpP1.Y = -dL / 2
        Call AddLineBP(dpP0, dpP1)

        'ADD SEAMS AROUND THE GUSSET
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(200, colBlock1, True)
        End If

        'ADD A TEXT MESSAGE TO THE GUSSET
        dpP0.X = 2
        dpP0.Y = 2
        gsPieceName = "Crotch Gusset"
        Call DrawText(dpP0, 200)

        'SEPARATE THE PIECES
        dpP0.X = 2 + 4 * 2
        ' The piece is moved to (10, 18), written here as 2 + 4 * 2 and 8 + 2 * 5.
        dpP0.Y = 8 + 2 * 5
        Call SeparatePieces(200, dpP0)
    End Sub

    ''' <summary>
    ''' Draws an isosceles triangle leg gusset on layer 201 with a fixed base of 5 and a height of
    ''' half the knee depth; for example, a knee depth of 20 gives an apex at (2.5, 10).
    ''' </summary>
    Sub PantLegGusset()

        Dim dH As Double
        Dim dL As Double
        Dim dIncr As Double

        dH = udtSetting.KneeDepth / 2
        dL = 5

        'CHANGE TO GUSSET LAYER
        Call gActiveCAD.SetLayer(-1, 201)
        Call gActiveCAD.SetColor(-1, colBlock2)

        '*** FRONT LEG GUSSET ***
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dL
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = dL / 2
        dpP1.Y = dH
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = dL
        dpP0.Y = 0
        dpP1.X = dL / 2
        dpP1.Y = dH
        Call AddLineBP(dpP0, dpP1)

        'ADD SEAMS AROUND THE GUSSET
        If udtSetting.SeamAll > 0 Then
            ' This call passes False as the third argument to AddSeams, while the other gussets
            ' pass True.
            Call AddSeams(201, colBlock2, False)
        End If

        'ADD A TEXT MESSAGE TO THE GUSSET
        dpP0.X = 1
        dpP0.Y = 2
        gsPieceName = "Leg Gusset"
        Call DrawText(dpP0, 201)

        'SEPARATE THE PIECES
        dpP0.X = 12
        ' The piece is moved to (12, 30).
        dpP0.Y = 25 + 5
        Call SeparatePieces(201, dpP0)
    End Sub
End Module
