' modWaistCasings routines of modWaistCasings.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modWaistCasings

    ''' <summary>
    ''' Draws the front waist finish of a one-piece skirt front. The points come in ByVal, so the
    ''' caller's points stay as passed. The results are the drawn lines, gdFWaistLength,
    ''' gdFHemlineExt and the module points CfTopPt, SsTopPt, CfMidPt and SsMidPt.
    ''' </summary>
    Friend Sub DrawSkirtFrontCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)

        'Purpose: Create style lines for the skirt (front).

        Dim ButtonPlacket As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' Example: ButtonWidth 0.5 and SeamAll 0.625 give 0.5 * 2 + 0.375 + 0.625 = 2.0.
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        ' Closures 5 and 16 use a fixed 2. Every other closure leaves
                        ' ButtonPlacket at 0, so the placket shift further down moves nothing.
                        ButtonPlacket = 2 '1 "1/2 Boxes prior to V8 update
                End Select
        End Select

        ' A jumpsuit gets only the waistline and torso darts here. No waistband height, top points
        ' or closure lines are built.
        If giGarmentType = modPattern.enumGarmentType.Jumpsuit Then
            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        ' A Side Panel jumpsuit leaves gdFWaistLength at whatever value it held
                        ' before.
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                ' Maxi length hands the waist to the empire routines and sets no waist length
                ' here. Lengths other than mini, knee and maxi draw no waistline at all.
                Case modPattern.enumSkirtLength.Maxi_Length
                    If udtStyleText.LStyle = "Side Panel" Then
                        Call EmpireSidePanelFront(CfWaistPt, FSideWaist)
                    ElseIf udtStyleText.LStyle = "Cabana" Then
                        Call EmpireFrontBothSides(CfWaistPt)
                    Else
                        Call EmpireFront(CfWaistPt)
                    End If
            End Select

            'Draw the waist darts if necessary.
            If udtStyle.NumFTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then

                ' Side Panel styles never get torso darts from here, whatever NumFTorsoDarts says.
                Call JumpsuitFrontWaistDarts(CfWaistPt)
            End If
        Else 'Not a jumpsuit
            Select Case udtStyleText.LStyle
                ' Wrap extension, with FDartPosition 1.5: Diagonal, Rounded, Scalloped or Curved
                ' give 1.5, Petal gives 3, and any other shape gives 1.5 * 2 + 2 = 5.
                Case "Wrap"
                    ' Scallop is Curved
                    Select Case udtStyleText.SkirtWrapShape
                        Case "Diagonal", "Rounded", "Scalloped", "Curved"
                            FExtension = udtSetting.FDartPosition
                        Case "Petal"
                            FExtension = udtSetting.FDartPosition * 2
                        Case Else
                            FExtension = udtSetting.FDartPosition * 2 + 2
                    End Select
                    ' gdFHemlineExt is cleared for every non-jumpsuit style, wrap or not.
                    gdFHemlineExt = 0
                Case Else
                    FExtension = 0
                    gdFHemlineExt = 0

            End Select

            ' Height of the waist piece above the waistline. With WaistbandWidth 1.25, LWaist 3
            ' gives 2.5, LWaist 10 gives 1.75 and LWaist 5 gives 1.25. LWaist 2 uses FacingWidth.
            Select Case udtStyle.LWaist
                Case 3 'Waistband, Grosgrain Waistband
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth
                    ' dpP1 is 0.25 higher in Y than FSideHip. It is passed with FSideWaist and
                    ' FSideHip to LocatePtArc, which writes FFacingPt for the fitted-facing steps
                    ' further down.
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
                ' No height is set for LWaist 4, so dWaistHeight keeps the previous call's value.
                Case 4 'Sewn down facing

            End Select


            ' With unequal drops the top edge follows the slanted waistline, instead of rising
            ' straight up in Y from each end.
            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                'Center front and front side waistband length must be calculated due to a front side drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front
                Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                ' Locate writes CfTopPt, and LinePt then reads it back as its reference point, so
                ' the two calls must stay in this order. The same holds for SsTopPt on the next
                ' two lines.
                Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                ' The front uses -gdRAngle at centre front and gdRAngle at the side. The back
                ' routines use the opposite signs, so a block copied between front and back needs
                ' the signs swapped.
                Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 3
                        ' Standard waistband: the fold marks sit halfway along each end line.
                        Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Case 10
                        ' Contour: the marks sit a fixed 0.5 along each end line, whatever the
                        ' band width.
                        Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Case 5
                        Select Case udtStyleText.LStyle
                            ' A Side Panel keeps the side top straight above FSideWaist in X.
                            Case "Side Panel" 'To pattern making at 1 than grading it to 0
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' Example: FSideWaist at X 10 puts SsTopPt at X 9, so the shaped
                                ' band is 1 narrower at the side top.
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            ' An unfitted facing rises straight from FSideWaist by FacingWidth.
                            Case "Unfitted" ' Waistband, Facing not shape to the waist
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' Fitted facing: dpP0 is FacingWidth lower in Y than CfWaistPt.
                                ' CfTopPt is rebuilt with twice that length and twice the
                                ' CalcAngle result, so with FacingWidth 2.5 the LinePt length is
                                ' 5.
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                ' FFacingPt here is the point LocatePtArc set in this same call,
                                ' because this path runs only for LWaist 2.
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                ' SsTopPt on the input side is still the point placed at the start
                                ' of this branch. It only serves as the second point when
                                ' LegLength is laid off from the new CfTopPt.
                                Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            Else
                ' Equal drops: both top points rise straight up by dWaistHeight. With the waist at
                ' Y 0 and dWaistHeight 2.5 they sit at Y 2.5.
                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3, 10
                        ' The midpoints sit at half height for LWaist 3 and 10 alike. With
                        ' WaistbandWidth 1.25 and LWaist 10 that is 0.875. Only the centre-front
                        ' mark is shifted by FExtension.
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case 5
                        Select Case udtStyleText.LStyle
                            Case "Side Panel" 'To pattern making at 1 than grading it to 0
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' SsTopPt mirrors FFacingPt about the side-waist Y. Example:
                                ' FSideWaist.Y 0 and FFacingPt.Y -2.5 give -2.5 + (0 + 2.5) * 2 =
                                ' 2.5.
                                SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                ' Only the Y of CfTopPt follows, so the top edge is level with the
                                ' facing's side top while CfTopPt.X stays at CfWaistPt.X.
                                CfTopPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                End Select
            End If

            Select Case udtStyle.LClosure
                Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                    ' This must run after both branches have placed SsTopPt and CfTopPt, and
                    ' before any side or top line reads SsTopPt. The distance is 2 unless the
                    ' style is Side Placket, which uses the computed placket width instead.
                    Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, SsTopPt)
            End Select

            'Draw the vent if necessary.
            If udtSetting.CfDrop = udtSetting.SsDrop Then
                Select Case udtStyle.LClosure
                    Case 2 'Vent
                        ' same for all pattern to make the pattern easier to start
                        'Mark the front seam
                        dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                        ' dpP0.X is FExtension itself, not CfWaistPt.X plus FExtension, so the
                        ' vent sits at that X in drawing coordinates; for non-wrap styles that is
                        ' X 0.
                        Call AddLineBP(CfTopPt, dpP0)
                        dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                        dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                        Call AddLineBP(dpP0, dpP1)
                End Select
            End If

            ' Draws the CF > Waist to the last stitchline point (CF > SsTopPt)
            Call DrawMarkings(CfWaistPt, FSideWaist)
            'Calculate the length of the front waist.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            Select Case udtStyleText.LStyle
                Case "One Seam"
                    ' This tests the numeric udtStyle.WaistFit, while the facing steps earlier
                    ' test the text udtStyleText.WaistFit. The two are read independently.
                    Select Case udtStyle.WaistFit
                        Case 1 'Fitted
                            Call AddLineBP(FSideWaist, SsTopPt)
                        Case 2 'Slightly Fitted
                            Call AddLineBP(FSideWaist, SsTopPt)
                        ' An unfitted One Seam style draws no side line. With SeamAll above 0 it
                        ' marks a line SeamAll higher in Y than the top edge; with SeamAll 0 it
                        ' draws nothing. WaistFit values other than 1 to 3 also draw nothing here.
                        Case 3 'Unfitted
                            'Extend the top cutting line to the seamline.
                            If udtSetting.SeamAll > 0 Then
                                'Mark the side seam.
                                dpP0.X = CfTopPt.X : dpP0.Y = CfTopPt.Y + udtSetting.SeamAll
                                dpP1.X = SsTopPt.X : dpP1.Y = SsTopPt.Y + udtSetting.SeamAll
                                Call DrawMarkings(dpP0, dpP1)
                            End If
                    End Select
                Case "Side Placket"
                    ' Side Placket, with FSideWaist at X 10 and ButtonPlacket 2.0: the outer edge
                    ' runs from X 8 on the waist to SsTopPt, and the centre mark starts at X 9.
                    ' SsTopPt is not shifted for this style unless the closure is 5 or 16.
                    dpP0.X = FSideWaist.X - ButtonPlacket : dpP0.Y = FSideWaist.Y
                    Call AddLineBP(dpP0, SsTopPt)
                    dpP1.X = FSideWaist.X - ButtonPlacket / 2 : dpP1.Y = FSideWaist.Y
                    ' P0 is a module scratch point. Locate places it from SsTopPt, with CfTopPt as
                    ' the second point, first at half and then at the full placket width.
                    Call Locate(SsTopPt, CfTopPt, ButtonPlacket / 2, P0)
                    Call DrawMarkings(P0, dpP1)
                    Call Locate(SsTopPt, CfTopPt, ButtonPlacket, P0)
                    Call DrawMarkings(FSideWaist, P0)

                Case Else

                    Select Case udtStyle.LClosure
                        Case 5, 16 'Buttons and Loops at Front Side, Boxes and Loops
                            ' For closures 5 and 16, Locate places dpP0 from FSideWaist with
                            ' CfWaistPt as the second point and a distance of -ButtonPlacket. The
                            ' placket edges are solid lines and the seam from FSideWaist is a
                            ' mark.
                            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                            Call AddLineBP(dpP0, SsTopPt)
                            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                            Call AddLineBP(FSideWaist, dpP0)
                            Call Locate(SsTopPt, CfTopPt, ButtonPlacket, dpP0)
                            Call DrawMarkings(FSideWaist, dpP0)
                        Case 15 'Drawstring casing
                            ' A drawstring casing marks the side instead of drawing it as a solid
                            ' line.
                            Call DrawMarkings(FSideWaist, SsTopPt)
                        Case Else
                            Call AddLineBP(FSideWaist, SsTopPt)
                    End Select

            End Select


            ' Draws the z > last point to the last stitchline point (SsTopPt > CfTopPt)
            Call AddLineBP(CfTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3
                    Call DrawMarkings(CfMidPt, SsMidPt)

                Case 10
                    ' Contour draws two marks. The first is at the midpoints set earlier (half
                    ' height with equal drops); the second is 0.5 higher in Y than the waist. The
                    ' midpoint fields are overwritten for the second mark.
                    Call DrawMarkings(CfMidPt, SsMidPt)

                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5

                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5

                    Call DrawMarkings(CfMidPt, SsMidPt)

                    ' The circle sits 0.5 less in X than CfWaistPt and 0.25 higher in Y than the
                    ' waist.
                    dpP0.X = CfMidPt.X - 0.5
                    dpP0.Y = CfWaistPt.Y + 0.25
                    Call CircleMarking(dpP0) 'modMarkings.vb

            End Select

            Select Case udtStyle.LClosure
                ' Closures 3, 9 and 10 always get a solid centre-front line. Other closures get
                ' one only for unequal drops or Eight Panel; otherwise they get a mark that runs
                ' SeamAll past CfTopPt.
                Case 3, 9, 10 'Buttons and Loops at Center Front, Buttons and Tabs at Center Front
                    Call AddLineBP(CfWaistPt, CfTopPt)
                Case Else 'Center front fold extend the cutting line to the seamline
                    If udtSetting.CfDrop <> udtSetting.SsDrop Then
                        Call AddLineBP(CfWaistPt, CfTopPt)
                    Else
                        If udtStyleText.LStyle = "Eight Panel" Then
                            Call AddLineBP(CfWaistPt, CfTopPt)
                        Else
                            ' Example: CfTopPt.Y 2.5 and SeamAll 0.625 end the mark at Y 3.125.
                            dpP1.X = CfTopPt.X : dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                            Call DrawMarkings(CfWaistPt, dpP1)
                        End If
                    End If
            End Select

        End If 'Jumpsuit

    End Sub

    ''' <summary>
    ''' Front of a two-panel gored waist. CfWaistPt to RDart1 is the centre panel on the current
    ''' layer, and RDart1 to FSideWaist is the side panel on FDart1OdrLn. The routine leaves the CAD
    ''' on FCLOSEDGELayer with colLFront.
    ''' </summary>
    Friend Sub DrawSkirtGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d)
        'Purpose: Creates waistband for the front skirt gored pattern.

        Dim ButtonPlacket As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        ' A fixed 2 for closures 5 and 16; other closures leave 0.
                        ButtonPlacket = 2 '1 "Boxing for 1/2 Place in V8"
                End Select
        End Select
        If giGarmentType = modPattern.enumGarmentType.Jumpsuit Then
            'If you want to draw the other dart point then you need to add in the perpendicular.
            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CfWaistPt, RDart1)
                    ' The side panel of the jumpsuit waist goes on its own layer and colour. The
                    ' next calls restore the centre-panel layer before anything else is drawn.
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
                    Call gActiveCAD.SetColor(-1, colLSFront)
                    Call AddLineBP(FSideWaist, RDart1)
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FCLOSEDGELayer)
                    Call gActiveCAD.SetColor(-1, colLFront)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        ' The stored length spans the straight line from CfWaistPt to FSideWaist,
                        ' not the two panels.
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case modPattern.enumSkirtLength.Maxi_Length
                    Call EmpirePrincessFront(CfWaistPt)
            End Select

        Else 'Not a jumpsuit
            Select Case udtStyle.LWaist
                Case 3 'Waistband, Grosgrain Waistband
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
                Case 4 'Sewn down facing
                    'Sewn down facing total facing size
            End Select

            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                'Center front and front side waistband length must be calculated due to a front side drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front
                Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                ' RDartMidPt is the top of the panel seam, built like the side top with gdRAngle.
                Call Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                Call LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3
                        Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        ' FMidPt is the fold mark on the panel seam, found the same way as the end
                        ' marks.
                        Call LocateMid(RDart1, RDartMidPt, FMidPt)
                    Case 10
                        Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                        Call Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Case 5
                        'Side panel draw all the way to point of the side panel
                        SsTopPt.X = FSideWaist.X - 1
                        SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted" ' Waistband, Facing not shape to the waist
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            Else
                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                ' Equal drops: the panel seam top rises straight up from RDart1.
                RDartMidPt.X = RDart1.X : RDartMidPt.Y = RDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                        ' FMidPt.Y is taken from CfWaistPt.Y, not RDart1.Y, so the mark stays
                        ' level with the centre-front mark even where RDart1 sits at another
                        ' height.
                        FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                        FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + 0.5
                    Case 5
                        'Side panel draw all the way to point of the side panel
                        SsTopPt.X = FSideWaist.X - 1
                        SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                CfTopPt.Y = SsTopPt.Y
                                ' The panel seam top is levelled with the facing's side top, the
                                ' same as CfTopPt.
                                RDartMidPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            End If
            Select Case udtStyle.LClosure
                Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                    Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, SsTopPt)
            End Select

            ' Only the centre panel's waist is marked here. The side panel's waist is marked after
            ' the layer switch.
            Call DrawMarkings(CfWaistPt, RDart1)

            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            ' RDart1 to RDartMidPt is drawn here on the centre panel's layer and again later on
            ' FDart1OdrLn, so each panel carries the shared seam.
            Call AddLineBP(RDart1, RDartMidPt)
            Call AddLineBP(CfTopPt, RDartMidPt)

            Select Case udtStyle.LWaist
                Case 3
                    Call DrawMarkings(CfMidPt, FMidPt)
                Case 10
                    Call DrawMarkings(CfMidPt, FMidPt)

                    dpP0.X = CfMidPt.X - 0.5
                    dpP0.Y = CfWaistPt.Y + 0.25
                    Call CircleMarking(dpP0) 'modMarkings.vb

            End Select

            Select Case udtStyle.LClosure
                Case 3 'Buttons and Loops at Center Front
                    Call AddLineBP(CfWaistPt, CfTopPt)
                Case Else
                    If udtSetting.CfDrop <> udtSetting.SsDrop Then
                        Call AddLineBP(CfWaistPt, CfTopPt)
                    Else
                        ' same for all pieces to make the pattern easier to start
                        'Mark the front seam if the waistband is longer.
                        dpP1.X = CfTopPt.X : dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                        Call DrawMarkings(CfWaistPt, dpP1)
                    End If
            End Select
            ' Everything from here to the final reset belongs to the side panel.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
            Call gActiveCAD.SetColor(-1, colLSFront)
            Call DrawMarkings(RDart1, FSideWaist)

            Select Case udtStyleText.LStyle
                Case "Side Placket"

                    dpP0.X = FSideWaist.X - ButtonPlacket : dpP0.Y = FSideWaist.Y
                    Call AddLineBP(dpP0, SsTopPt)
                    dpP1.X = FSideWaist.X - ButtonPlacket / 2 : dpP1.Y = FSideWaist.Y
                    Call Locate(SsTopPt, CfTopPt, ButtonPlacket / 2, P0)
                    Call DrawMarkings(P0, dpP1)
                    Call Locate(SsTopPt, CfTopPt, ButtonPlacket, P0)
                    Call DrawMarkings(FSideWaist, P0)

                Case Else

                    Select Case udtStyle.LClosure
                        Case 5, 16 ' Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                            Call AddLineBP(dpP0, SsTopPt)
                            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                            Call AddLineBP(FSideWaist, dpP0)
                            Call Locate(SsTopPt, CfTopPt, ButtonPlacket, dpP0)
                            Call DrawMarkings(FSideWaist, dpP0)
                        Case 15 'Drawstring casing
                            Call DrawMarkings(FSideWaist, SsTopPt)
                        Case Else
                            Call AddLineBP(FSideWaist, SsTopPt)
                    End Select
            End Select

            ' The side panel's top runs from SsTopPt to RDartMidPt.
            Call AddLineBP(SsTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    ' SsMidPt to FMidPt marks the side panel's fold.
                    Call DrawMarkings(SsMidPt, FMidPt)
            End Select

            Call AddLineBP(RDart1, RDartMidPt)
            ' Restores the centre-panel layer and colour, so the caller's next lines do not land
            ' on FDart1OdrLn.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FCLOSEDGELayer)
            Call gActiveCAD.SetColor(-1, colLFront)
        End If 'Jumpsuit

    End Sub

    ''' <summary>
    ''' Back of the two-panel gored waist, split at LDart1. The side panel goes on BDart1OdrLn, and
    ''' the routine leaves the CAD on BCLOSEDGELayer with colLBack.
    ''' </summary>
    Friend Sub DrawSkirtGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)
        'Purpose: Creates waistband for back skirt gored pattern.

        Dim ButtonPlacket As Double
        If udtStyleText.LStyle = "Side Placket" Then
            ' Uses ButtonWidth once, not twice: ButtonWidth 0.5 and SeamAll 0.625 give 1.5.
            ButtonPlacket = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        If giGarmentType = modPattern.enumGarmentType.Jumpsuit Then
            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CbWaistPt, LDart1)
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
                    Call gActiveCAD.SetColor(-1, colLSBack)
                    Call AddLineBP(LDart1, BSideWaist) ' waist point
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BCLOSEDGELayer)
                    Call gActiveCAD.SetColor(-1, colLBack)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                Case modPattern.enumSkirtLength.Maxi_Length
                    Call EmpirePrincessBack(CbWaistPt)
            End Select

        Else 'Not a jumpsuit

            Select Case udtStyle.LWaist
                Case 3 'Waistband, Grosgrain Waistband
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
                Case 4 'Sewn down facing
                    'Sewn down facing total facing size
            End Select

            If udtSetting.CbDrop <> udtSetting.SsDrop Then
                'Center front and front side waistband length must be calculated due to a side seam drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front
                Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Call Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                ' -gdRAngle at the panel seam, matching the back side top.
                Call LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3
                        Call LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        Call LocateMid(LDart1, LDartMidPt, BMidPt)
                    Case 10
                        Call Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                        Call Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Case 5
                        'Side panel draw all the way to point of the side panel
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted" ' Waistband, Facing not shape to the waist
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                Call LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Call Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            Else
                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                LDartMidPt.X = LDart1.X : LDartMidPt.Y = LDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                        BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + 0.5
                        BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + 0.5
                    Case 5
                        'Side panel draw all the way to point of the side panel
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                                ' The panel seam top is levelled with the facing's side top.
                                LDartMidPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                Call Locate(SsTopPt, CbTopPt, -ButtonPlacket, SsTopPt)
            End If
            ' Only the centre panel's waist is marked before the layer switch.
            Call DrawMarkings(CbWaistPt, LDart1)

            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Call AddLineBP(LDart1, LDartMidPt)
            Call AddLineBP(CbTopPt, LDartMidPt)

            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawMarkings(CbMidPt, BMidPt)
            End Select
            Select Case udtStyle.LClosure
                Case 4 'No Closure
                    Call AddLineBP(CbWaistPt, CbTopPt)
                Case Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        Call AddLineBP(CbWaistPt, CbTopPt)
                    Else
                        dpP1.X = CbTopPt.X : dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                        Call DrawMarkings(CbWaistPt, dpP1)
                    End If
            End Select
            ' From here the side panel is drawn on BDart1OdrLn.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
            Call gActiveCAD.SetColor(-1, colLSBack)
            Call DrawMarkings(LDart1, BSideWaist)

            If udtStyleText.LStyle = "Side Placket" Then
                dpP0.X = BSideWaist.X + ButtonPlacket : dpP0.Y = BSideWaist.Y
                Call AddLineBP(dpP0, SsTopPt)
                Call Locate(SsTopPt, CbTopPt, ButtonPlacket / 2, P0)
                dpP1.X = BSideWaist.X + ButtonPlacket / 2 : dpP1.Y = BSideWaist.Y
                Call DrawMarkings(P0, dpP1)
                Call Locate(SsTopPt, CbTopPt, ButtonPlacket, P0)
                Call DrawMarkings(BSideWaist, P0)
            Else
                If udtStyle.LClosure = 15 Then 'Drawstring casing
                    Call DrawMarkings(BSideWaist, SsTopPt)
                Else
                    Call AddLineBP(BSideWaist, SsTopPt)
                End If
            End If


            'All of these need to be joined
            Call AddLineBP(SsTopPt, LDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawMarkings(SsMidPt, BMidPt)
            End Select
            ' Draws the shared LDart1 seam again on the side panel's layer.
            Call AddLineBP(LDart1, LDartMidPt)
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BCLOSEDGELayer)
            Call gActiveCAD.SetColor(-1, colLBack)
        End If 'Jumpsuit

    End Sub

    ''' <summary>
    ''' Three-panel front split at RDart1 and RDart2: the centre panel is on the current layer, the
    ''' middle panel on FDart1OdrLn and the side panel on FDart2OdrLn. It has no jumpsuit branch, so
    ''' it builds a waistband for every garment type.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d)
        'Purpose: Creates waistband for the front skirt ten gored pattern.

        Dim ButtonPlacket As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        ButtonPlacket = 2 '1 "Boxing for 1/2 Place in V8"
                End Select
        End Select

        Select Case udtStyle.LWaist
            Case 3 'Waistband, Grosgrain Waistband
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10 'Contour
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case 5 'Shaped waistband
                dWaistHeight = udtSetting.WaistbandWidth
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
            Case 4 'Sewn down facing
                'Sewn down facing total facing size
        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'Center front and front side waistband length must be calculated due to a front side drop if at all
            '  possible due to the calculation used but a waistband height to an offset Center front
            Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Call Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            Call LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
            ' RDart2MidPt tops the second panel seam and is built exactly like RDartMidPt.
            Call Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            Call LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)
            Select Case udtStyle.LWaist
                Case 3
                    Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Call LocateMid(RDart1, RDartMidPt, FMidPt)
                    Call LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case 10
                    Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Call Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Call Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)
                Case 5
                    'Side panel draw all the way to point of the side pa nel
                    SsTopPt.X = FSideWaist.X - 1
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted" 'Waistband, Facing not shape to the waist
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        Else
            SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            RDartMidPt.X = RDart1.X : RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X : RDart2MidPt.Y = RDart2.Y + dWaistHeight
            '  check when waistbands are included.
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    ' Both panel-seam marks take their Y from CfWaistPt, which keeps all fold
                    ' marks level.
                    FMid2Pt.X = RDart2MidPt.X : FMid2Pt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X : FMid2Pt.Y = CfWaistPt.Y + 0.5
                Case 5
                    'Side panel draw all the way to point of the side panel
                    SsTopPt.X = FSideWaist.X - 1
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y
                            RDartMidPt.Y = SsTopPt.Y
                            ' All top points after centre front are levelled to the facing's side
                            ' top.
                            RDart2MidPt.Y = SsTopPt.Y
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        End If
        Select Case udtStyle.LClosure
            Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, SsTopPt)
        End Select
        Call DrawMarkings(CfWaistPt, RDart1)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        Call AddLineBP(RDart1, RDartMidPt)
        Call AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(CfMidPt, FMidPt)

        End Select

        Select Case udtStyle.LClosure
            Case 3 'Buttons and Loops at Center Front
                Call AddLineBP(CfWaistPt, CfTopPt)
            Case Else
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    Call AddLineBP(CfWaistPt, CfTopPt)
                Else
                    'Mark the front seam if the waistband is longer.
                    dpP1.X = CfTopPt.X : dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                    Call DrawMarkings(CfWaistPt, dpP1)
                End If
        End Select
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
        Call gActiveCAD.SetColor(-1, colLSFront)
        ' Marks the middle panel's waist on its own layer.
        Call DrawMarkings(RDart1, RDart2)
        '-----------------------------------Draw Right side Waistline
        Call AddLineBP(RDart1, RDartMidPt)
        ' The middle panel's top runs between the two seam tops. Its two seam edges are drawn
        ' around it, so the panel is closed on this layer.
        Call AddLineBP(RDartMidPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(FMidPt, FMid2Pt)
        End Select

        Call AddLineBP(RDart2, RDart2MidPt)
        ' The side panel gets its own layer and colour.
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart2OdrLn)
        Call gActiveCAD.SetColor(-1, colLSSFront)
        Call DrawMarkings(RDart2, FSideWaist)


        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dpP0.X = FSideWaist.X - ButtonPlacket : dpP0.Y = FSideWaist.Y
                Call AddLineBP(dpP0, SsTopPt)
                dpP1.X = FSideWaist.X - ButtonPlacket / 2 : dpP1.Y = FSideWaist.Y
                Call Locate(SsTopPt, CfTopPt, ButtonPlacket / 2, P0)
                Call DrawMarkings(P0, dpP1)
                Call Locate(SsTopPt, CfTopPt, ButtonPlacket, P0)
                Call DrawMarkings(FSideWaist, P0)

            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                        Call AddLineBP(dpP0, SsTopPt)
                        Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                        Call AddLineBP(FSideWaist, dpP0)
                        Call Locate(SsTopPt, CfTopPt, ButtonPlacket, dpP0)
                        Call DrawMarkings(FSideWaist, dpP0)
                    Case 15 'Drawstring casing
                        Call DrawMarkings(FSideWaist, SsTopPt)
                    Case Else
                        Call AddLineBP(FSideWaist, SsTopPt)
                End Select
        End Select

        'All of these need to be joined

        Call AddLineBP(SsTopPt, RDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(SsMidPt, FMid2Pt)

        End Select
        ' Closes the side panel along the RDart2 seam, which was already drawn once on the middle
        ' panel's layer.
        Call AddLineBP(RDart2, RDart2MidPt)
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FCLOSEDGELayer)
        Call gActiveCAD.SetColor(-1, colLFront)
    End Sub

    ''' <summary>
    ''' Three-panel back split at LDart1 and LDart2: the middle panel is on BDart1OdrLn and the side
    ''' panel on BDart2OdrLn. Like the ten-gored front, it has no jumpsuit branch.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)
        'Purpose: Creates the waistband for the back skirt ten gored pattern.

        Dim ButtonPlacket As Double
        If udtStyleText.LStyle = "Side Placket" Then
            ' ButtonWidth is used once: ButtonWidth 0.5 and SeamAll 0.625 give 1.5.
            ButtonPlacket = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        Select Case udtStyle.LWaist
            Case 3 'Waistband, Grosgrain Waistband
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10 'Contour
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case 5 'Shaped waistband
                dWaistHeight = udtSetting.WaistbandWidth
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
            Case 4 'Sewn down facing
                'Sewn down facing total facing size
        End Select

        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            'Center front and front side waistband length must be calculated due to a side seam drop if at all
            '  possible due to the calculation used but a waistband height to an offset Center front
            Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Call Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            Call LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
            Call Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            Call LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)
            Select Case udtStyle.LWaist
                Case 3
                    Call LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    Call LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Call LocateMid(LDart1, LDartMidPt, BMidPt)
                    Call LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case 10
                    Call Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Call Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Call Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Call Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)
                Case 5
                    'Side panel draw all the way to point of the side pa nel
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted" ' Waistband, Facing not shape to the waist
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                            Call LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                            LegLength = LINELENGTH(dpP0, BFacingPt)
                            Call Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        Else
            SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            LDartMidPt.X = LDart1.X : LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X : LDart2MidPt.Y = LDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMid2Pt.X = LDart2MidPt.X : BMid2Pt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X : BMid2Pt.Y = CbWaistPt.Y + 0.5
                Case 5
                    'Side panel draw all the way o point of the side pa nel
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BFacingPt.X 'waist and center front to match the drop at the front side waist
                            SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                            CbTopPt.Y = SsTopPt.Y
                            LDartMidPt.Y = SsTopPt.Y
                            ' All top points after centre back are levelled to the facing's side
                            ' top.
                            LDart2MidPt.Y = SsTopPt.Y
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        End If
        If udtStyleText.LStyle = "Side Placket" Then
            Call Locate(SsTopPt, CbTopPt, -ButtonPlacket, SsTopPt)
        End If
        Call DrawMarkings(CbWaistPt, LDart1)

        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        Call AddLineBP(LDart1, LDartMidPt)
        Call AddLineBP(CbTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(CbMidPt, BMidPt)
        End Select

        Select Case udtStyle.LClosure
            Case 4 'No Closure
                Call AddLineBP(CbWaistPt, CbTopPt)
            Case Else
                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    Call AddLineBP(CbWaistPt, CbTopPt)
                Else
                    ' waistband is longer make edges seams
                    dpP1.X = CbTopPt.X : dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                    Call DrawMarkings(CbWaistPt, dpP1)
                End If
        End Select

        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
        Call gActiveCAD.SetColor(-1, colLSBack)
        ' The middle panel's waist is marked on BDart1OdrLn.
        Call DrawMarkings(LDart1, LDart2)

        Call AddLineBP(LDart2, LDart2MidPt)
        Call AddLineBP(LDart2MidPt, LDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(BMidPt, BMid2Pt)
        End Select

        Call AddLineBP(LDart1, LDartMidPt)
        ' The side panel goes on BDart2OdrLn with colLSSBack.
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart2OdrLn)
        Call gActiveCAD.SetColor(-1, colLSSBack)
        Call DrawMarkings(LDart2, BSideWaist)

        If udtStyleText.LStyle = "Side Placket" Then
            dpP0.X = BSideWaist.X + ButtonPlacket : dpP0.Y = BSideWaist.Y
            Call AddLineBP(dpP0, SsTopPt)
            Call Locate(SsTopPt, CbTopPt, ButtonPlacket / 2, P0)
            dpP1.X = BSideWaist.X + ButtonPlacket / 2 : dpP1.Y = BSideWaist.Y
            Call DrawMarkings(P0, dpP1)
            Call Locate(SsTopPt, CbTopPt, ButtonPlacket, P0)
            Call DrawMarkings(BSideWaist, P0)
        Else
            If udtStyle.LClosure = 15 Then 'Drawstring casing
                Call DrawMarkings(BSideWaist, SsTopPt)
            Else
                Call AddLineBP(BSideWaist, SsTopPt)
            End If
        End If

        Call AddLineBP(SsTopPt, LDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(SsMidPt, BMid2Pt)
        End Select

        Call AddLineBP(LDart2, LDart2MidPt)
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BCLOSEDGELayer)
        Call gActiveCAD.SetColor(-1, colLBack)
    End Sub

    ''' <summary>
    ''' Pants front waist finish. Unlike DrawSkirtFrontCasing it always draws a solid centre-front
    ''' line, has no Cabana maxi case, and skips the side lines entirely for No Ss Boyfriend.
    ''' </summary>
    Friend Sub DrawPantsFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d)
        'Purpose: Create shaped waistband for the front pants pattern.

        Dim ButtonPlacket As Double

        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        ButtonPlacket = 2 '1 "Boxing for 1/2 Place in V8"
                End Select
        End Select

        ' Garment type 5 takes the same path as the jumpsuit branch of the skirt routines:
        ' waistline and torso darts only.
        If giGarmentType = 5 Then

            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case modPattern.enumSkirtLength.Maxi_Length
                    If udtStyleText.LStyle = "Side Panel" Then
                        Call EmpireSidePanelFront(CfWaistPt, FSideWaist)
                    Else
                        Call EmpireFront(CfWaistPt)
                    End If
            End Select

            If udtStyle.NumFTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then
                Call JumpsuitFrontWaistDarts(CfWaistPt)
            End If

        Else

            Select Case udtStyleText.LStyle
                Case "Wrap"
                    Select Case udtStyleText.SkirtWrapShape
                        Case "Diagonal", "Rounded", "Scalloped", "Curved"
                            FExtension = udtSetting.FDartPosition
                        Case "Petal"
                            FExtension = udtSetting.FDartPosition * 2
                        Case Else
                            FExtension = udtSetting.FDartPosition * 2 + 2
                    End Select
                    gdFHemlineExt = 0

                Case Else
                    FExtension = 0
                    gdFHemlineExt = 0

            End Select

            Select Case udtStyle.LWaist
                Case 3
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth

                    'Locate the Facing stopping point.
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
                Case 4 'Sewn down facing
            End Select

            ' Palazzo always uses the slanted construction, even with equal drops. The vent test
            ' later still checks only the drops, so a Palazzo with equal drops can get both.
            If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyleText.LStyle = "Palazzo" Then
                'Center front and front side waistband length must be calculated due to a front side drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front
                Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)

                Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)

                Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 3
                        Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Case 10
                        Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Case 5
                        Select Case udtStyleText.LStyle
                            Case "Side Panel"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted" ' Waistband, Facing not shape to the waist
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                End Select

            Else

                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight

                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        ' Only LWaist 3 shifts the centre-front mark by FExtension.
                        CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    ' Pants contour marks sit at a fixed 0.5 and are drawn as one line, not the
                    ' two lines the skirt front draws.
                    Case 10 'Contour
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                    Case 5
                        Select Case udtStyleText.LStyle
                            Case "Side Panel" 'To pattern making at 1 than grading it to 0
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                CfTopPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                End Select

            End If


            'Draw the vent if necessary.
            If udtSetting.CfDrop = udtSetting.SsDrop Then
                Select Case udtStyle.LClosure
                    Case 2 'Vent
                        'Mark the front seam
                        dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                        Call AddLineBP(CfTopPt, dpP0)
                        dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                        dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y ' waist point
                        Call AddLineBP(dpP0, dpP1)
                End Select
            End If

            Select Case udtStyle.LClosure
                Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                    Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, SsTopPt)
            End Select

            Call DrawMarkings(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            ' No Ss Boyfriend draws nothing between FSideWaist and SsTopPt. The top edge and
            ' centre-front lines are still drawn.
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then

                Select Case udtStyleText.LStyle
                    Case "One Seam"
                        Select Case udtStyle.WaistFit
                            Case 1 ' Fitted
                                Call AddLineBP(FSideWaist, SsTopPt)
                            Case 2 'Slightly Fitted
                                Call AddLineBP(FSideWaist, SsTopPt)
                            Case 3 ' Unfitted
                                'Extend the top cutting line to the seamline.
                                If udtSetting.SeamAll > 0 Then
                                    'Mark the side seam.
                                    dpP0.X = CfTopPt.X : dpP0.Y = CfTopPt.Y + udtSetting.SeamAll
                                    dpP1.X = SsTopPt.X : dpP1.Y = SsTopPt.Y + udtSetting.SeamAll
                                    Call DrawMarkings(dpP0, dpP1)
                                End If
                        End Select

                    Case "Side Placket"
                        'SsTopPt.X front seamline waist point
                        dpP0.X = SsTopPt.X : dpP0.Y = FSideWaist.Y
                        ' Side Placket in pants: a mark runs straight up at SsTopPt.X from the
                        ' waist Y to SsTopPt.
                        Call DrawMarkings(dpP0, SsTopPt)

                        ' Example: FSideWaist at X 10 with ButtonPlacket 2.0 puts the placket edge
                        ' at X 8 and its centre mark at X 9, both rising to SsTopPt.Y.
                        dpP0.X = FSideWaist.X - ButtonPlacket : dpP0.Y = FSideWaist.Y
                        dpP1.X = dpP0.X : dpP1.Y = SsTopPt.Y
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = FSideWaist.X - ButtonPlacket / 2 : dpP0.Y = FSideWaist.Y
                        dpP1.X = dpP0.X : dpP1.Y = SsTopPt.Y
                        Call DrawMarkings(dpP0, dpP1)

                        dpP0.X = FSideWaist.X - ButtonPlacket : dpP0.Y = SsTopPt.Y
                        ' Joins the top of the placket edge to SsTopPt.
                        Call AddLineBP(SsTopPt, dpP0)

                    Case Else
                        Select Case udtStyle.LClosure
                            Case 5, 16 ' Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                                Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                                Call AddLineBP(dpP0, SsTopPt)
                                Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                                Call AddLineBP(FSideWaist, dpP0)
                                Call Locate(SsTopPt, CfTopPt, ButtonPlacket, dpP0)
                                Call DrawMarkings(FSideWaist, dpP0)

                            Case 15 'Drawstring casing
                                Call DrawMarkings(FSideWaist, SsTopPt)
                            Case Else
                                Call AddLineBP(FSideWaist, SsTopPt)
                        End Select
                End Select

            End If  ' "No Ss Boyfriend" Then
            Call AddLineBP(CfTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawMarkings(CfMidPt, SsMidPt)

            End Select
            ' The centre-front line is solid for every closure and drop in pants.
            Call AddLineBP(CfWaistPt, CfTopPt)
        End If

    End Sub

    ''' <summary>
    ''' Pants back waist finish. Garment type 5 draws only the mini or knee waistline and the back
    ''' torso darts; maxi length draws no waistline here.
    ''' </summary>
    Friend Sub DrawPantsBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)
        'Purpose: Create shaped waistband for the back pants pattern.

        Dim ButtonPlacket As Double

        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 ' Loops close to the side seam and Buttons and Loops at Front Side
                        ' Closures 5 and 16 give no back placket width.
                        ButtonPlacket = 0

                End Select
        End Select

        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
            End Select

            If udtStyle.NumBTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then
                Call JumpsuitBackWaistDarts(CbWaistPt)
            End If
        Else
            Select Case udtStyle.LWaist
                Case 3 'Waistband, Grosgrain Waistband
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
                Case 4 'Sewn down facing
            End Select

            ' WildCut and Palazzo force the slanted construction even with equal drops.
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut = True Or udtStyleText.LStyle = "Palazzo" Then
                'Center front and front side waistband length must be calculated due to a side seam drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front .
                Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

                Select Case udtStyle.LWaist
                    Case 3
                        Call LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Case 10
                        Call Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Case 5
                        'Side panel draw all the way to point of the side wa istband
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                Call LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Call Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                    Case 5
                        'Side panel draw all the way to point of the side wa istband
                        Select Case udtStyleText.LStyle
                            Case "Side Panel" 'To pattern making at 1 than grading it to 0
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BSideWaist.X + 1
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        End Select
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                End Select
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                Call Locate(SsTopPt, CbTopPt, -ButtonPlacket, SsTopPt)
            End If
            Call DrawMarkings(CbWaistPt, BSideWaist)

            If udtStyleText.LStyle <> "Side Panel" Then
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            End If

            ' No Ss Boyfriend draws nothing at the back side seam. The top edge and centre-back
            ' line still follow.
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then


                If udtStyleText.LStyle = "Side Placket" Then
                    dpP0.X = BSideWaist.X + ButtonPlacket : dpP0.Y = BSideWaist.Y
                    Call AddLineBP(dpP0, SsTopPt)
                    Call Locate(SsTopPt, CbTopPt, ButtonPlacket / 2, P0)
                    dpP1.X = BSideWaist.X + ButtonPlacket / 2 : dpP1.Y = BSideWaist.Y
                    Call DrawMarkings(P0, dpP1)
                    Call Locate(SsTopPt, CbTopPt, ButtonPlacket, P0)
                    Call DrawMarkings(BSideWaist, P0)
                Else
                    If udtStyle.LClosure = 15 Then 'Drawstring casing#
                        If udtStyleText.LStyle = "Boxers" Then
                            Call AddLineBP(BSideWaist, SsTopPt)
                        Else
                            Call DrawMarkings(BSideWaist, SsTopPt)
                        End If
                    Else
                        Call AddLineBP(BSideWaist, SsTopPt)
                    End If
                End If
            End If
            Call AddLineBP(CbTopPt, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawMarkings(CbMidPt, SsMidPt)
            End Select
            ' The centre-back line is solid for every closure and drop.
            Call AddLineBP(CbWaistPt, CbTopPt)
        End If

    End Sub

    ''' <summary>
    ''' Draws the front waistband as its own piece on FDart1OdrLn with colLSFront, labelled Front
    ''' Waistband. No closure or placket lines are drawn, and the CAD is left on FDart1OdrLn.
    ''' </summary>
    Friend Sub DrawDetachedFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d)
        'Purpose: Draws a detached waistband for the front skirt or pants pattern.

        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
        Call gActiveCAD.SetColor(-1, colLSFront)

        ' FExtension is 0 here, so the centre-front mark is not shifted and any vent is drawn at X
        ' 0.
        FExtension = 0

        Select Case udtStyle.LWaist
            Case 3 'Waistband, Grosgrain Waistband
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10 'Contour
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case 5 'Shaped waistband
                dWaistHeight = udtSetting.WaistbandWidth
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
            Case 4 'Sewn down facing
        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'Center front and front side waistband length must be calculated due to a front side drop if at all
            '  possible due to the calculation used but a waistband height to an offset Center front
            Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3
                    Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 10
                    Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                Case 5
                    Select Case udtStyleText.LStyle
                        Case "Side Panel" 'To pattern making at 1 than grading it to 0
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted" 'Waistband, Facing not shape to the waist
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                Case 5
                    'Side panel draw all the way to point of the side pa nel
                    Select Case udtStyleText.LStyle
                        Case "Side Panel" 'To pattern making at 1 than grading it to 0
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        End If

        If udtSetting.CfDrop = udtSetting.SsDrop Then
            Select Case udtStyle.LClosure
                Case 2 'Vent
                    'Mark the front seam
                    dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                    Call AddLineBP(CfTopPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                    dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                    Call AddLineBP(dpP0, dpP1)
            End Select
        End If

        ' Every edge of the detached piece, the waistline included, is a solid line.
        Call AddLineBP(CfWaistPt, FSideWaist)
        Call AddLineBP(FSideWaist, SsTopPt)
        Call AddLineBP(CfTopPt, SsTopPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(CfMidPt, SsMidPt)
        End Select

        Call AddLineBP(CfWaistPt, CfTopPt)
        ' Label anchor: 1 higher in X than FSideWaist and 1 lower in Y than CfTopPt. With
        ' FSideWaist.X 10 and CfTopPt.Y 2.5 it sits at (11, 1.5).
        dpP0.X = FSideWaist.X + 1
        dpP0.Y = CfTopPt.Y - 1
        gsPieceName = "Front Waistband" 'Piece name is used for the label.
        ' DrawText takes the label from gsPieceName, so the name must be set first.
        Call DrawText(dpP0, modStylePattern.enumLayerNumber.FDart1OdrLn)
    End Sub

    ''' <summary>
    ''' Draws the back waistband as its own piece on BDart1OdrLn with colLSBack, labelled Back
    ''' Waistband.
    ''' </summary>
    Friend Sub DrawDetachedBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)
        'Purpose: Draws a detached waistband for the back skirt or pants pattern.

        Dim ButtonPlacket As Double
        If udtStyleText.LStyle = "Side Placket" Then
            ' ButtonWidth is used once: ButtonWidth 0.5 and SeamAll 0.625 give 1.5.
            ButtonPlacket = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
        Call gActiveCAD.SetColor(-1, colLSBack)

        Select Case udtStyle.LWaist
            Case 3 'Waistband, Grosgrain Waistband
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10 'Contour
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case 5 'Shaped waistband
                dWaistHeight = udtSetting.WaistbandWidth
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
            Case 4 'Sewn down facing total facing size
        End Select

        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            'Center front and front side waistband length must be calculated due to a side seam drop if at all
            '  possible due to the calculation used but a waistband height to an offset Center front
            Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3
                    Call LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    Call LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                Case 10
                    Call Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Call Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                Case 5
                    'Side panel draw all the way to point of the side pa nel
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted" 'Waistband, Facing not shape to the waist
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                            Call LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                            LegLength = LINELENGTH(dpP0, BFacingPt)
                            Call Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
            ' Here the Side Placket shift runs only with unequal drops. With equal drops SsTopPt
            ' stays at the side, while the placket lines further down still use ButtonPlacket.
            If udtStyleText.LStyle = "Side Placket" Then
                Call Locate(SsTopPt, CbTopPt, -ButtonPlacket, SsTopPt)
            End If
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                Case 5
                    'Side panel draw all the way to point of the side pa nel
                    Select Case udtStyleText.LStyle
                        Case "Side Panel" 'To pattern making at 1 than grading it to 0
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BSideWaist.X + 1
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    End Select
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BFacingPt.X 'waist and center front to match the drop at the front side waist
                            SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                            CbTopPt.Y = SsTopPt.Y
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        End If

        Call AddLineBP(CbWaistPt, BSideWaist)

        If udtStyleText.LStyle = "Side Placket" Then
            dpP0.X = BSideWaist.X + ButtonPlacket : dpP0.Y = BSideWaist.Y
            Call AddLineBP(dpP0, SsTopPt)

            Call Locate(SsTopPt, CbTopPt, ButtonPlacket / 2, P0)

            dpP1.X = BSideWaist.X + ButtonPlacket / 2 : dpP1.Y = BSideWaist.Y
            Call DrawMarkings(P0, dpP1)

            Call Locate(SsTopPt, CbTopPt, ButtonPlacket, P0)
            Call DrawMarkings(BSideWaist, P0)

        Else
            If udtStyle.LClosure = 15 Then 'Drawstring casing
                Call DrawMarkings(BSideWaist, SsTopPt)
            Else
                Call AddLineBP(BSideWaist, SsTopPt)
            End If
        End If

        Call AddLineBP(CbTopPt, SsTopPt)

        Select Case udtStyle.LWaist
            Case 3, 10

                Call DrawMarkings(CbMidPt, SsMidPt)

        End Select

        Call AddLineBP(CbWaistPt, CbTopPt)
        ' Label anchor: 1 higher in X than CbWaistPt and 1 lower in Y than CbTopPt.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbTopPt.Y - 1
        ' Must be set before DrawText reads it.
        gsPieceName = "Back Waistband"
        Call DrawText(dpP0, modStylePattern.enumLayerNumber.BDart1OdrLn)

    End Sub

    ''' <summary>
    ''' Front waist finish for a pocket piece. It uses the same top-point construction as
    ''' DrawSkirtFrontCasing, without the jumpsuit, wrap, vent or style cases.
    ''' </summary>
    Friend Sub DrawPocketCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        'Purpose: Create style lines for the skirt (front).

        Dim ButtonPlacket As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        ButtonPlacket = 2 '1 "1/2 Boxes prior to V8 update
                End Select
        End Select

        Select Case udtStyle.LWaist
            Case 3 'Waistband, Grosgrain Waistband
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10 'Contour
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case 5 'Shaped waistband
                dWaistHeight = udtSetting.WaistbandWidth
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
            Case 4 'Sewn down facing

        End Select


        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'Center front and front side waistband length must be calculated due to a side seam drop if at all
            '  possible due to the calculation used but a waistband height to an offset Center front
            Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3
                    Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 10
                    Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                Case 5
                    Select Case udtStyleText.LStyle
                        Case "Side Panel" 'To pattern making at 1 than grading it to 0
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted" ' Waistband, Facing not shape to the waist
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select

        Else
            SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3, 10
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    ' FExtension is not set in this routine, so the mark is shifted by the value
                    ' the last front routine left. That value is 0 after DrawDetachedFrontCasing
                    ' or DrawDirndlSkirtFrontCasing.
                    CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 5
                    'Side panel draw all the way to point of the side pa nel
                    Select Case udtStyleText.LStyle
                        Case "Side Panel" 'To pattern making at 1 than grading it to 0
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y
                    End Select
                Case 4
                    'Sewn down facing total facing size
            End Select
        End If

        Select Case udtStyle.LClosure
            Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                ' Runs after both branches have placed the top points and before the side line
                ' reads SsTopPt.
                Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, SsTopPt)
        End Select

        ' Draws the CF > Waist to the last stitchline point (CF > SsTopPt)
        Call DrawMarkings(CfWaistPt, FSideWaist)

        'Calculate the length of the front waist.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        ' Draws the z > last point to the last stitchline point (SsTopPt > CfTopPt)
        If udtStyle.LClosure = 15 Then 'Drawstring casing
            ' A drawstring casing marks the side instead of drawing it as a solid line.
            Call DrawMarkings(FSideWaist, SsTopPt)
        Else
            Call AddLineBP(FSideWaist, SsTopPt)
        End If

        Call AddLineBP(CfTopPt, SsTopPt)

        'Draw a double line for the contour waistband.
        Select Case udtStyle.LWaist
            Case 3
                Call DrawMarkings(CfMidPt, SsMidPt)
            ' Contour gets two marks. With equal drops and WaistbandWidth 1.25 the first sits at
            ' 0.875 and the second at 0.5.
            Case 10
                Call DrawMarkings(CfMidPt, SsMidPt)
                SsMidPt.X = FSideWaist.X
                SsMidPt.Y = FSideWaist.Y + 0.5
                CfMidPt.X = CfWaistPt.X
                CfMidPt.Y = CfWaistPt.Y + 0.5
                Call DrawMarkings(CfMidPt, SsMidPt)
        End Select

        ' The centre-front line is always solid here.
        Call AddLineBP(CfWaistPt, CfTopPt)


    End Sub

    ''' <summary>
    ''' Front waist casing of a dirndl skirt: a band WaistbandWidth + 0.5 high with two mark lines
    ''' and an eyelet circle, drawn regardless of LWaist.
    ''' </summary>
    Friend Sub DrawDirndlSkirtFrontCasing(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d)
        'Purpose: Create style lines for the dirndl skirt (front).

        FExtension = 0
        gdFHemlineExt = 0

        ' Example: WaistbandWidth 1.25 gives a band 1.75 high.
        Dim WaistHeight As Double = udtSetting.WaistbandWidth + 0.5
        ' These locals hide the module fields of the same names, so the module's FMidPt and
        ' CfMidPt are left as they were.
        Dim UFSideWaist, UCfWaistPt, FMidPt, CfMidPt As modStructures.Point2d
        UFSideWaist.X = FSideWaist.X : UFSideWaist.Y = FSideWaist.Y + WaistHeight
        UCfWaistPt.X = CfWaistPt.X : UCfWaistPt.Y = CfWaistPt.Y + WaistHeight
        FMidPt.X = FSideWaist.X : FMidPt.Y = FSideWaist.Y + WaistHeight / 2
        ' FExtension is 0, so the mark starts at CfWaistPt.X.
        CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + WaistHeight / 2
        ' Draws the CF > Waist to the last stitchline point (CF > SsTopPt)
        Call DrawMarkings(CfWaistPt, FSideWaist)
        'Calculate the length of the front waist.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        Call AddLineBP(FSideWaist, UFSideWaist)
        Call AddLineBP(UCfWaistPt, UFSideWaist)
        'Draw a double line and a eyelet cutout for the tie and draw-string closure type.
        Call DrawMarkings(CfMidPt, FMidPt)
        ' The second line is a fixed 0.5 higher in Y than the waist; with a band 1.75 high the
        ' first line sat at 0.875.
        FMidPt.X = FSideWaist.X : FMidPt.Y = FSideWaist.Y + 0.5
        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
        Call DrawMarkings(CfMidPt, FMidPt)
        ' The eyelet circle is 0.5 less in X than centre front and 0.25 higher in Y than the
        ' waist.
        dpP0.X = CfMidPt.X - 0.5
        dpP0.Y = CfWaistPt.Y + 0.25
        Call CircleMarking(dpP0) 'modMarkings.vb
        ' The centre-front line runs from the waist to the band top.
        dpP1.X = UCfWaistPt.X : dpP1.Y = UCfWaistPt.Y
        Call AddLineBP(CfWaistPt, dpP1)

    End Sub

End Module
