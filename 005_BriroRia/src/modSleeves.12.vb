' Drafts the underarm-placket sleeve outline and a separate sleeve hem facing piece as lines, arcs
' and markings in the active CAD drawing. Both routines work on module-wide state: the back and
' front underarm points (BUArmPt, FUarmPt) must be set before either is called, both write the
' wrist points BWristPt and FWristPt, and both reuse scratch points such as P0–P5, dpP0 and dpP1.
' The style codes in udtStyle and udtStyleText pick the branch, and udtSetting supplies the
' measurements. Each routine switches the CAD layer and colour for the part it draws and sets
' layer 119 with colSleeve again at the end. Any exception goes to GeneralError with the routine's
' name, and no error reaches the caller.
Imports System.Reflection
Imports CADEngineCameo.NET

Partial Module modSleeves

    ''' <summary>
    ''' Draws the sleeve underarm seams, hem, cuff-related hem lines and optional side/rear
    ''' plackets, and sets gdFinWrist, gdBicepWidth and gdSleeveOverarmLength for later use. A
    ''' detachable sleeve is split at a level set by udtDefault.SleeveShortLen, and its lower part
    ''' is drawn on its own layer.
    ''' </summary>
    Friend Sub DrawSleeveUnderarmPlacket(SlvLength As Double, XOffset As Double)

        ' The two points where the detachable sleeve is divided into an upper and a lower section.
        Dim FWristMove As Point2d
        Dim BWristMove As Point2d

        Dim RotAngle As Double
        Dim SidePlacketWidth As Double
        Dim RearPlacketWidth As Double

        ' This value goes only to the AddSleeveHem call for a detachable sleeve, in the argument
        ' slot where other calls pass udtSetting.SleeveHemWidth.
        RotAngle = 1.5
        ' With ButtonWidth 0.5 and SeamAll 0.625, the side placket is 1 + 0.375 + 0.625 = 2.0 and
        ' the rear placket is 0.5 + 0.375 + 0.625 = 1.5, so the side placket always exceeds the
        ' rear one by one button width.
        SidePlacketWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
        RearPlacketWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll

        Try
            ' Writes the default back into the shared settings, so later routines also see a pleat
            ' width of 1 instead of 0.
            If udtSetting.SleevePleatWidth = 0 Then
                udtSetting.SleevePleatWidth = 1
            End If

            ' The wrist points come from GetWristPts with the X offset. The division points below
            ' are derived from them and the underarm points.
            GetWristPts(XOffset, BWristPt, FWristPt)
            Locate(BUArmPt, BWristPt, udtDefault.SleeveShortLen, BWristMove)
            Locate(FUarmPt, FWristPt, udtDefault.SleeveShortLen, FWristMove)

            ' Copies the back division height to the front, so the dividing line is level even
            ' when the two underarm seams slant differently.
            FWristMove.Y = BWristMove.Y

            ' Hem shapes 1, 2, 4 and 3 draw here. Any other code skips straight to the bicep and
            ' overarm calculations and the non-detachable placket block.
            Select Case udtStyle.SleeveHemShape
                Case 1, 2, 4
                    If udtStyle.SleeveDetachable Then
                        ' With a side placket, the underarm seam of the upper section is drawn
                        ' only as markings, and the dividing line is added as a solid line.
                        If udtStyleText.UStyle = "Side Placket" Then
                            DrawMarkings(BUArmPt, BWristMove)
                            DrawMarkings(FUarmPt, FWristMove)
                            AddLineBP(FWristMove, BWristMove)
                        Else
                            AddLineBP(BUArmPt, BWristMove)
                            AddLineBP(FUarmPt, FWristMove)
                            DrawHemline(FWristMove, BWristMove)
                        End If

                        If udtStyleText.UStyle <> "Side Placket" Then
                            AddSleeveHem(FWristMove, BWristMove, RotAngle)
                        End If

                        ' Front placket on the upper section. Points at the placket width in from
                        ' each end are swung through gdRAngle, with opposite signs at the two ends
                        ' because the base directions run opposite ways. The block is then closed
                        ' with lines to the ends. The midpoints of the end legs become a marking
                        ' line down the placket.
                        If udtStyleText.UStyle = "Side Placket" Then
                            Locate(FUarmPt, FWristMove, SidePlacketWidth, P0)
                            Locate(FWristMove, FUarmPt, SidePlacketWidth, P1)
                            LinePt(FUarmPt, P0, SidePlacketWidth, gdRAngle, P0)
                            LinePt(FWristMove, P1, SidePlacketWidth, -gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(FUarmPt, P0)
                            AddLineBP(FWristMove, P1)
                            LocateMid(FUarmPt, P0, P0)
                            LocateMid(FWristMove, P1, P1)
                            DrawMarkings(P0, P1)

                            ' The rear placket repeats the front construction with the narrower
                            ' rear width and swapped angle signs.
                            Locate(BUArmPt, BWristMove, RearPlacketWidth, P0)
                            Locate(BWristMove, BUArmPt, RearPlacketWidth, P1)
                            LinePt(BUArmPt, P0, RearPlacketWidth, -gdRAngle, P0)
                            LinePt(BWristMove, P1, RearPlacketWidth, gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(BUArmPt, P0)
                            AddLineBP(BWristMove, P1)
                            LocateMid(BUArmPt, P0, P0)
                            LocateMid(BWristMove, P1, P1)
                            DrawMarkings(P0, P1)
                        End If

                        gActiveCAD.SetLayer(-1, 126)
                        gActiveCAD.SetColor(-1, colSleeveShort)

                        If udtStyleText.UStyle = "Side Placket" Then
                            DrawMarkings(BWristPt, BWristMove)
                            DrawMarkings(FWristPt, FWristMove)
                            AddLineBP(FWristMove, BWristMove)
                        Else
                            AddLineBP(BWristPt, BWristMove)
                            AddLineBP(FWristPt, FWristMove)
                        End If

                        ' Draws the dividing line on the lower-section layer as well, so each
                        ' layer carries the shared edge.
                        AddLineBP(FWristMove, BWristMove)

                        ' Hem shapes 2 and 4 always get the shirt sleeve hem on the lower section,
                        ' on top of any cuff handling below.
                        Select Case udtStyle.SleeveHemShape
                            Case 2, 4
                                DrawShirtSleeveHem()
                        End Select

                        ' Without a cuff, a straight hem gets a hemline plus shirt hem, while a
                        ' side placket gets only a plain wrist line. With a cuff, the shirt hem is
                        ' always drawn.
                        If udtStyle.SleeveCuff = 0 Then
                            If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                                DrawHemline(BWristPt, FWristPt)
                                DrawShirtSleeveHem()
                            ElseIf udtStyleText.UStyle = "Side Placket" Then
                                AddLineBP(BWristPt, FWristPt)
                            End If
                        Else
                            If udtStyleText.SleeveHemShape = "Straight" Or udtStyleText.UStyle = "Side Placket" Then
                                AddLineBP(BWristPt, FWristPt)
                            End If
                            DrawShirtSleeveHem()
                        End If

                        If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                            AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                        End If

                        ' The finished wrist is the straight back-to-front wrist distance,
                        ' measured after the wrist points are final.
                        gdFinWrist = LINELENGTH(BWristPt, FWristPt)
                        ' The grainline sits at X = 0 and is inset 1 from each end of the lower
                        ' section. For example, with the division at Y = -10 and the wrist at Y =
                        ' -20, it runs from -11 to -19.
                        dpP0.X = 0
                        dpP0.Y = BWristMove.Y - 1
                        dpP1.X = 0
                        dpP1.Y = BWristPt.Y + 1
                        DrawGrainline(dpP0, dpP1)

                        ' Lower-section plackets use the same construction as the upper ones,
                        ' running from the division points to the wrist points.
                        If udtStyleText.UStyle = "Side Placket" Then
                            Locate(FWristMove, FWristPt, SidePlacketWidth, P0)
                            Locate(FWristPt, FWristMove, SidePlacketWidth, P1)
                            LinePt(FWristMove, P0, SidePlacketWidth, gdRAngle, P0)
                            LinePt(FWristPt, P1, SidePlacketWidth, -gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(FWristMove, P0)
                            AddLineBP(FWristPt, P1)
                            LocateMid(FWristMove, P0, P0)
                            LocateMid(FWristPt, P1, P1)
                            DrawMarkings(P0, P1)

                            Locate(BWristMove, BWristPt, RearPlacketWidth, P0)
                            Locate(BWristPt, BWristMove, RearPlacketWidth, P1)
                            LinePt(BWristMove, P0, RearPlacketWidth, -gdRAngle, P0)
                            LinePt(BWristPt, P1, RearPlacketWidth, gdRAngle, P1)
                            AddLineBP(P0, P1)
                            AddLineBP(BWristMove, P0)
                            AddLineBP(BWristPt, P1)
                            LocateMid(BWristMove, P0, P0)
                            LocateMid(BWristPt, P1, P1)
                            DrawMarkings(P0, P1)
                        End If

                        ' Sets the sleeve layer and colour again, so that the later drawing and
                        ' the caller's drawing are not left on the detachable layer.
                        gActiveCAD.SetLayer(-1, 119)
                        gActiveCAD.SetColor(-1, colSleeve)

                    Else
                        ' A non-detachable sleeve draws one full-length underarm seam from
                        ' underarm to wrist.
                        If udtStyleText.UStyle = "Side Placket" Then
                            DrawMarkings(BUArmPt, BWristPt)
                            DrawMarkings(FUarmPt, FWristPt)
                        Else
                            AddLineBP(BUArmPt, BWristPt)
                            AddLineBP(FUarmPt, FWristPt)
                        End If

                        gdFinWrist = LINELENGTH(BWristPt, FWristPt)

                        If udtStyle.SleeveCuff = 0 Then
                            If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                                DrawHemline(BWristPt, FWristPt)
                                DrawShirtSleeveHem()
                            ElseIf udtStyleText.UStyle = "Side Placket" Then
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Curved", "Pleated"
                                        DrawShirtSleeveHem()
                                    Case Else
                                        AddLineBP(BWristPt, FWristPt)
                                End Select
                            End If
                            ' Hem allowance is added only when the garment type is not 1, the hem
                            ' is straight without a side placket, and a seam allowance is set.
                            If giGarmentType <> 1 Then
                                If udtStyleText.SleeveHemShape = "Straight" And udtStyleText.UStyle <> "Side Placket" Then
                                    If udtSetting.SeamAll > 0 Then
                                        AddSleeveHem(FWristPt, BWristPt, udtSetting.SleeveHemWidth)
                                    End If
                                End If
                            End If
                        Else
                            If udtStyleText.SleeveHemShape = "Straight" Or udtStyleText.UStyle = "Side Placket" Then
                                Select Case udtStyleText.SleeveHemShape
                                    Case "Curved", "Pleated"
                                        DrawShirtSleeveHem()
                                    Case Else
                                        AddLineBP(BWristPt, FWristPt)
                                End Select
                            End If
                        End If
                    End If

                ' Curved hem: both underarm seams run to the wrist, and the wrist edge becomes an
                ' arc.
                Case 3
                    If udtStyleText.UStyle = "Side Placket" Then
                        DrawMarkings(BUArmPt, BWristPt)
                        DrawMarkings(FUarmPt, FWristPt)
                    Else
                        AddLineBP(BUArmPt, BWristPt)
                        AddLineBP(FUarmPt, FWristPt)
                    End If

                    LocateMid(BWristPt, FWristPt, P0)
                    ' The arc passes through a midpoint moved 0.5 further from the underarm. With
                    ' the wrists at Y = -20, the hem dips to Y = -20.5 at the centre.
                    P0.Y -= 0.5
                    AddArcBP(BWristPt, P0, FWristPt)

                    ' For the curved hem, the finished wrist is the arc length, not the chord used
                    ' by the other shapes.
                    gdFinWrist = LENGTHOFARC(BWristPt, P0, FWristPt)
                    DrawShirtSleeveHem()
            End Select

            ' The overarm length is measured from SlvLength down to the wrist height. With
            ' SlvLength 5 and the back wrist at Y = -18, it is 23.
            gdBicepWidth = LINELENGTH(BUArmPt, FUarmPt)
            gdSleeveOverarmLength = SlvLength - BWristPt.Y

            ' A non-detachable sleeve gets its plackets along the full underarm seam here, after
            ' the hem shape drawing. A detachable sleeve already drew its plackets per section.
            If udtStyleText.UStyle = "Side Placket" And udtStyle.SleeveDetachable = False Then
                Locate(FUarmPt, FWristPt, SidePlacketWidth, P0)
                Locate(FWristPt, FUarmPt, SidePlacketWidth, P1)
                LinePt(FUarmPt, P0, SidePlacketWidth, gdRAngle, P0)
                LinePt(FWristPt, P1, SidePlacketWidth, -gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(FUarmPt, P0)
                AddLineBP(FWristPt, P1)
                LocateMid(FUarmPt, P0, P0)
                LocateMid(FWristPt, P1, P1)
                DrawMarkings(P0, P1)

                Locate(BUArmPt, BWristPt, RearPlacketWidth, P0)
                Locate(BWristPt, BUArmPt, RearPlacketWidth, P1)
                LinePt(BUArmPt, P0, RearPlacketWidth, -gdRAngle, P0)
                LinePt(BWristPt, P1, RearPlacketWidth, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(BUArmPt, P0)
                AddLineBP(BWristPt, P1)
                LocateMid(BUArmPt, P0, P0)
                LocateMid(BWristPt, P1, P1)
                DrawMarkings(P0, P1)
            End If

        Catch excep As System.Exception

            ' Reports the failure under this routine's name. Drawing stops at the step that
            ' failed, and the current layer stays as it was at that point.
            Dim sCurrentProcedure As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sCurrentProcedure, excep)

        End Try
    End Sub

    ''' <summary>
    ''' Draws the sleeve hem facing as a separate piece on layer 124 in colCuff. It places its own
    ''' wrist points from the bicep centre and a half-wrist width, then draws the facing outline
    ''' according to seam type and hem shape, and finally labels the piece and offsets it with
    ''' SeparatePieces.
    ''' </summary>
    Friend Sub DrawSleeveHemFacing(SlvLength As Double, XOffset As Double)

        Dim CenterCrot As Point2d
        Dim RealignPt As Point2d
        Dim FUArmMove As Point2d
        Dim BUArmMove As Point2d
        Dim ElbowRefPt As Point2d

        Dim RefAngle As Double

        Try
            gActiveCAD.SetLayer(-1, 124)
            gActiveCAD.SetColor(-1, colCuff)

            If udtSetting.SleevePleatWidth = 0 Then
                udtSetting.SleevePleatWidth = 1
            End If

            'get the CenterBicep (seam allow not included)
            CenterBicep = -(BBicep - Bicep / 2)

            ' CenterBicep is the bicep midpoint measured from the back bicep line. With BBicep 8
            ' and Bicep 14 it is -(8 - 7) = -1. The wrist is never wider than the bicep: with
            ' Bicep 14, SleeveHemCir 10 and no cuff, dHalfWrist is 5.
            If Bicep > udtSetting.SleeveHemCir Then
                If udtStyle.SleeveCuff > 0 Then
                    ' start with Cuffs
                    Select Case udtStyle.SleeveCuff
                        ' A cuff code outside both lists leaves dHalfWrist at whatever value it
                        ' held from earlier use.
                        Case 1, 2, 3, 4, 9, 12, 13, 14 ' all normal cuffs
                            dHalfWrist = udtSetting.SleeveCuffLength / 2
                        Case 5, 6, 7, 8, 10, 11, 21 ' french cuff, barrel open /continuous
                            dHalfWrist = udtSetting.SleeveHemCir / 2
                    End Select
                Else
                    dHalfWrist = udtSetting.SleeveHemCir / 2
                End If
            Else
                dHalfWrist = Bicep / 2
            End If

            Select Case udtStyle.SleeveHemShape
                Case 5 '"Straight with Gather"
                    ' Starts the wrist points straight below the bicep centre, one half-wrist to
                    ' each side, with the front also shifted by XOffset. With CenterBicep -1,
                    ' dHalfWrist 5 and XOffset 0, the back wrist is at X -6 and the front at X 4.
                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    ' Moves each wrist point along its slanted underarm line, so that the seam
                    ' itself measures the full sleeve length. The front Y is then copied from the
                    ' back to keep the wrist level.
                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

                    FWristPt.Y = BWristPt.Y

                Case 6 '"Straight with Pleats"
                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

                    FWristPt.Y = BWristPt.Y

                ' The dolman recomputes the centre and half-wrist without regard to cuffs, and
                ' keeps the straight vertical drop without moving along the seam, so its wrist Y
                ' equals BUArmPt.Y minus the sleeve length.
                Case 8 '"Dolman"
                    'get the CenterBicep (seam allow not included)
                    CenterBicep = -(BBicep - Bicep / 2)

                    If Bicep > udtSetting.SleeveHemCir Then
                        dHalfWrist = udtSetting.SleeveHemCir / 2
                    Else
                        dHalfWrist = Bicep / 2
                    End If

                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                Case Else
                    BWristPt.X = CenterBicep - dHalfWrist
                    BWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength
                    FWristPt.X = CenterBicep + dHalfWrist + XOffset
                    FWristPt.Y = BUArmPt.Y - udtSetting.SleeveLength

                    Locate(BUArmPt, BWristPt, udtSetting.SleeveLength, BWristPt)
                    Locate(FUarmPt, FWristPt, udtSetting.SleeveLength, FWristPt)

                    FWristPt.Y = BWristPt.Y

            End Select

            ' Seam types 1 and 2 draw the facing as a band cut off at a height above the wrist,
            ' and type 3 draws the full side arcs. Any other seam type draws no outline, only the
            ' label and the move.
            Select Case udtStyle.SleeveSeam
                Case 1, 2
                    Select Case udtStyle.SleeveHemShape
                        Case 5
                            ' The gathered hem uses a band FacingWidth + 2 deep. Its lower edge
                            ' runs to points 1 either side of the wrist midpoint and then up to a
                            ' peak 2 above the midpoint.
                            Locate(BWristPt, BUArmPt, (udtSetting.FacingWidth + 2), BUArmMove)
                            AddLineBP(BUArmMove, BWristPt)
                            Locate(FWristPt, FUarmPt, (udtSetting.FacingWidth + 2), FUArmMove)
                            AddLineBP(FUArmMove, FWristPt)
                            AddLineBP(FUArmMove, BUArmMove)

                            LocateMid(BWristPt, FWristPt, P0)
                            Locate(P0, BWristPt, 1, P1)
                            Locate(P0, FWristPt, 1, P2)
                            P0.Y += 2
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P2)
                            AddLineBP(P1, P0)
                            AddLineBP(P2, P0)

                        Case 6

                            ' The pleated hem uses a band exactly FacingWidth deep. Its lower edge
                            ' is two lines from the wrists to a point derived from the midpoint
                            ' and a point 1 below it.
                            Locate(BWristPt, BUArmPt, udtSetting.FacingWidth, BUArmMove)
                            AddLineBP(BUArmMove, BWristPt)
                            Locate(FWristPt, FUarmPt, udtSetting.FacingWidth, FUArmMove)
                            AddLineBP(FUArmMove, FWristPt)
                            AddLineBP(FUArmMove, BUArmMove)

                            LocateMid(BWristPt, FWristPt, P0)
                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            Locate(P0, dpP0, 2, P1)
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P1)

                        ' Dolman facing. Reference points 2 in from each wrist and a point 2 right
                        ' of the back elbow are set up first, and the wrists are then turned about
                        ' that elbow reference.
                        Case 8 'Dolman
                            Locate(BWristPt, FWristPt, 2, CenterCrot)
                            Locate(FWristPt, BWristPt, 2, RealignPt)
                            ElbowRefPt.X = BElbowPt.X + 2
                            ElbowRefPt.Y = BElbowPt.Y
                            dpP1.X = ElbowRefPt.X
                            dpP1.Y = SlvLength
                            ' RefAngle comes from the elbow reference, the point straight above it
                            ' at SlvLength, and 3.
                            RefAngle = INCHtoRAD(ElbowRefPt, dpP1, 3)
                            LegLength = LINELENGTH(ElbowRefPt, BWristPt)
                            ' Each wrist keeps its distance from the elbow reference but is turned
                            ' by RefAngle, with the back turned negatively and the front
                            ' positively. The facing sides are 4-long segments derived from the
                            ' elbow points.
                            LinePt(ElbowRefPt, BWristPt, LegLength, -RefAngle, BWristPt)
                            Locate(BElbowPt, BWristPt, 4, BUArmMove)
                            AddLineBP(BUArmMove, BWristPt)
                            LegLength = LINELENGTH(ElbowRefPt, FWristPt)
                            LinePt(ElbowRefPt, FWristPt, LegLength, RefAngle, FWristPt)
                            Locate(FElbowPt, FWristPt, 4, FUArmMove)
                            AddLineBP(FUArmMove, FWristPt)
                            AddLineBP(FUArmMove, BUArmMove)
                            LegLength = LINELENGTH(ElbowRefPt, FWristPt)
                            LinePt(ElbowRefPt, CenterCrot, LegLength, -RefAngle, CenterCrot)
                            LinePt(ElbowRefPt, RealignPt, LegLength, RefAngle, RealignPt)
                            ' Points 2 in from the turned reference points toward the elbow
                            ' reference form a circle-marked line across the facing.
                            Locate(RealignPt, ElbowRefPt, 2, P1)
                            Locate(CenterCrot, ElbowRefPt, 2, P2)
                            AddLineBP(P1, P2)
                            CircleMarking(P1)
                            CircleMarking(P2)
                            ' Negative distances push P3 and P4 out past their base points by 1
                            ' and then by 0.5.
                            Locate(RealignPt, FWristPt, -1, P3)
                            Locate(P3, P1, -0.5, P3)
                            Locate(CenterCrot, BWristPt, -1, P4)
                            Locate(P4, P2, -0.5, P4)
                            LegLength = LINELENGTH(P2, P4)
                            ' Re-places P3 along P1-P3 so that its leg matches the back leg P2-P4
                            ' in length.
                            Locate(P1, P3, LegLength, P3)
                            AddLineBP(P1, P3)
                            AddLineBP(P2, P4)
                            ' Joins each wrist to its extension through a short connector. The
                            ' back connector is 0.5 toward CenterCrot, and the front uses the
                            ' midpoint toward RealignPt.
                            Locate(BWristPt, CenterCrot, 0.5, P5)
                            AddLineBP(BWristPt, P5)
                            AddLineBP(P5, P4)
                            LegLength = LINELENGTH(P4, P5)
                            LocateMid(FWristPt, RealignPt, P5)
                            AddLineBP(FWristPt, P5)
                            AddLineBP(P5, P3)
                        Case Else
                            ' Any other hem shape uses a FacingWidth + 2 band with a straight
                            ' wrist line.
                            Locate(BWristPt, BUArmPt, (udtSetting.FacingWidth + 2), BUArmMove)
                            AddLineBP(BUArmMove, BWristPt)
                            Locate(FWristPt, FUarmPt, (udtSetting.FacingWidth + 2), FUArmMove)
                            AddLineBP(FUArmMove, FWristPt)
                            AddLineBP(FUArmMove, BUArmMove)
                            AddLineBP(BWristPt, FWristPt)
                    End Select
                ' Seam type 3 draws each side from the underarm to the wrist as an arc through a
                ' point 0.25 above the wrist, instead of a cut-off band.
                Case 3
                    Select Case udtStyle.SleeveHemShape
                        Case 5

                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)
                            LocateMid(BWristPt, FWristPt, P0)
                            Locate(P0, BWristPt, 1, P1)
                            Locate(P0, FWristPt, 1, P2)
                            P0.Y += 2
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P2)
                            AddLineBP(P1, P0)
                            AddLineBP(P2, P0)

                        Case 6

                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)
                            LocateMid(BWristPt, FWristPt, P0)
                            dpP0.X = P0.X
                            dpP0.Y = P0.Y - 1
                            Locate(P0, dpP0, 2, P1)
                            AddLineBP(BWristPt, P1)
                            AddLineBP(FWristPt, P1)
                        Case Else
                            dpP1.X = BWristPt.X
                            dpP1.Y = BWristPt.Y + 0.25
                            AddArcBP(BUArmPt, dpP1, BWristPt)
                            dpP1.X = FWristPt.X
                            dpP1.Y = FWristPt.Y + 0.25
                            AddArcBP(FUarmPt, dpP1, FWristPt)
                            AddLineBP(BWristPt, FWristPt)
                    End Select
            End Select

            ' Seam allowance is added to layer 124 only when one is set.
            If udtSetting.SeamAll > 0 Then
                AddSeams(124, colCuff, True)
            End If

            'PIECE IDENTIFIER
            dpP0.X = BWristPt.X + 2
            dpP0.Y = 2
            ' The piece name is set as shared state just before DrawText, which receives only the
            ' position and layer.
            gsPieceName = "Sleeve Hem Facing"
            DrawText(dpP0, 124)
            ' Raglan and Sleeper styles in garment types 13 and 14 move the piece a fixed 18. All
            ' others move it twice the hem circumference, so SleeveHemCir 10 gives an offset of
            ' 20.
            Select Case giGarmentType
                Case 13, 14
                    If udtStyleText.UStyle = "Raglan" Or udtStyleText.UStyle = "Sleeper" Then
                        dpP0.X = 18
                        dpP0.Y = 0
                        SeparatePieces(124, dpP0)
                    Else
                        dpP0.X = udtSetting.SleeveHemCir * 2
                        dpP0.Y = 0
                        SeparatePieces(124, dpP0)
                    End If
                Case Else
                    dpP0.X = udtSetting.SleeveHemCir * 2
                    dpP0.Y = 0
                    SeparatePieces(124, dpP0)
            End Select

            ' Sets the sleeve layer and colour again after the facing, so the caller continues
            ' drawing on the sleeve layer.
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

        Catch excep As System.Exception

            ' Reports the failure under this routine's name, and leaves the current layer as it
            ' was when the error happened.
            Dim sCurrentProcedure As String = MethodInfo.GetCurrentMethod.Name
            GeneralError(sCurrentProcedure, excep)

        End Try
    End Sub

End Module
