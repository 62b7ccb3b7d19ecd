' Draws the waistband, facing and side-closure outlines at the waist and side seam of front and
' back pants and skirt pieces through the shared CAD object, working from waist, dart, side and
' hip points passed in by the caller. The casing subs pick a height from the waist style, build
' top and middle points above each waist segment, then draw each segment on its own layer and
' colour, and their casing branches end by restoring the closing-edge layer. The subs share
' module-level points, so SsTopPt, CfTopPt, CbTopPt and dWaistHeight hold whatever the last call
' wrote. The button-closure subs read CfTopPt or CbTopPt as left by an earlier casing call. Waist
' lengths are stored in the globals gdFWaistLength and gdBWaistLength for use elsewhere.
Option Strict Off
Option Explicit On

Module modWaistCasings

    ''' <summary>
    ''' Scratch points reused by every sub. Each call overwrites them, so none of these values
    ''' should be relied on from one call to the next.
    ''' </summary>
    Dim dpP0, dpP1, P0, P1, P2 As modStructures.Point2d
    ''' <summary>
    ''' Casing height taken from udtStyle.LWaist at the start of each casing or button-closure sub.
    ''' In the casing subs a waist style with no assigning case keeps the previous call's value,
    ''' which is zero before the first call.
    ''' </summary>
    Dim dWaistHeight As Double
    ''' <summary>
    ''' Top corners of the casing above centre front, side seam and centre back. CfTopPt and CbTopPt
    ''' outlive the casing call and are read by FrontSideButtonClosure and BackSideButtonClosure,
    ''' which do not set them.
    ''' </summary>
    Dim CfTopPt, SsTopPt, CbTopPt As modStructures.Point2d
    ''' <summary>
    ''' Points part way up the centre and side edges. They are used only for waist styles 3 and 10,
    ''' to draw a marking across the casing.
    ''' </summary>
    Dim SsMidPt, CfMidPt, CbMidPt As modStructures.Point2d
    ''' <summary>
    ''' Tops of the dart edges, placed the casing height above RDart1, LDart1, RDart2 or LDart2. The
    ''' panel top lines run between these points and the centre or side top points.
    ''' </summary>
    Dim RDartMidPt, LDartMidPt, RDart2MidPt, LDart2MidPt As modStructures.Point2d
    ''' <summary>
    ''' Middle points above the darts on the front (F) and back (B). The 2 variants belong to the
    ''' second dart of the ten-gore pieces.
    ''' </summary>
    Dim FMidPt, BMidPt, FMid2Pt, BMid2Pt As modStructures.Point2d
    ''' <summary>
    ''' Points found one facing width from the side waist. They are set only for waist style 2 and
    ''' read only in that style's fitted branch.
    ''' </summary>
    Dim FFacingPt, BFacingPt As modStructures.Point2d
    ''' <summary>
    ''' Working values for the fitted facing: the angle returned by CalcAngle and the distance from
    ''' dpP0 to the facing point.
    ''' </summary>
    Dim dAngle, LegLength As Double
    Dim FExtension As Double
    ''' <summary>
    ''' Hem depth picked by the two side-seam placket subs: the seam allowance when a hemline option
    ''' is set, otherwise the hem width.
    ''' </summary>
    Dim HemAllowance As Double

    ''' <summary>
    ''' Front casing for a two-panel front. Centre front to RDart1 goes on the layer active on
    ''' entry, then LDart1 to the side seam goes on the FDart1 layer. Garment type 5 takes a
    ''' separate waist-and-dart route instead of building a casing.
    ''' </summary>
    Friend Sub DrawPantsGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d)
        'Purpose: Create gored waistband for the front pants pattern.
        Dim ButtonPlacket As Double
        ' Placket width for the side closure. Side Placket uses two button widths plus 0.375 plus
        ' the seam allowance; for example, ButtonWidth 0.5 and SeamAll 0.625 give 1 + 0.375 +
        ' 0.625 = 2.0. Closures 5 and 16 use a fixed 2. Anything else leaves it 0.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ButtonPlacket = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                        ButtonPlacket = 2 '1 "Boxing for 1/2 Place in V8"
                End Select
        End Select

        ' Garment type 5 builds no casing geometry. Short lengths draw the waist split at RDart1,
        ' maxi length hands the front to EmpirePrincessFront, and any other length draws nothing
        ' here before the dart step.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength 'modPattern.vb (enumSkirtLength)
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    ' The centre segment goes on the layer active on entry and the side segment on
                    ' the dart layer. The closing-edge layer and front colour are then restored,
                    ' so later drawing starts from a known state.
                    Call AddLineBP(CfWaistPt, RDart1)
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
                    Call gActiveCAD.SetColor(-1, colLSFront)
                    Call AddLineBP(FSideWaist, RDart1)
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FCLOSEDGELayer)
                    Call gActiveCAD.SetColor(-1, colLFront)

                    If udtStyleText.LStyle <> "Side Panel" Then
                        ' Side Panel styles leave gdFWaistLength at whatever it already held.
                        ' Every other short-length style records the straight centre-to-side waist
                        ' distance.
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case modPattern.enumSkirtLength.Maxi_Length
                    Call EmpirePrincessFront(CfWaistPt)
            End Select

            ' In this branch torso darts are added for any length, maxi included, unless the style
            ' is Princess or Side Panel.
            If udtStyle.NumFTorsoDarts > 0 And udtStyleText.LStyle <> "Princess" And udtStyleText.LStyle <> "Side Panel" Then
                Call JumpsuitFrontWaistDarts(CfWaistPt)
            End If
        Else
            ' Casing height per waist style. For example, WaistbandWidth 1.25 gives 2.5 for style
            ' 3, 1.75 for style 10 and 1.25 for style 5. Style 4 assigns nothing, so dWaistHeight
            ' keeps the last call's value.
            Select Case udtStyle.LWaist
                Case 3 'Waistband, Grosgrain Waistband
                    dWaistHeight = udtSetting.WaistbandWidth * 2
                Case 10 'Contour
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5
                Case 5 'Shaped waistband
                    dWaistHeight = udtSetting.WaistbandWidth
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth

                    ' LocatePtArc receives the side waist, a helper point 0.25 above FSideHip in
                    ' Y, FSideHip itself and the facing width, and writes FFacingPt. Both
                    ' fitted-facing branches below depend on this point.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
                Case 4 'Sewn down facing
            End Select

            ' When the centre-front and side drops differ, each top point is built relative to its
            ' own waist segment. When they are equal, the else branch stacks the points straight
            ' up in Y.
            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                'Center front and front side waistband length must be calculated due to a front side drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front
                Call Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                ' Each top point is first placed by Locate along the waistline towards the
                ' opposite end, at the casing height. LinePt then recomputes it from the same
                ' start and distance, turned by gdRAngle. The centre uses -gdRAngle while the side
                ' and dart use +gdRAngle, because Locate runs from those ends in opposite
                ' directions. The back subs flip both signs.
                Call LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                Call Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                Call LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3
                        ' Style 3 marks the exact middle of each casing edge. Style 10 below marks
                        ' a fixed 0.5 along each edge from the waist instead.
                        Call LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        Call LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        Call LocateMid(RDart1, RDartMidPt, FMidPt)
                    Case 10
                        Call Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Call Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                        Call Locate(RDart1, RDartMidPt, 0.5, FMidPt)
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
                                ' Fitted facing on a slanted waist: dpP0 is one facing width lower
                                ' in Y than CfWaistPt. CalcAngle is given CfWaistPt, dpP0 and
                                ' FSideWaist. LinePt then uses twice that angle and twice the
                                ' facing width from CfWaistPt to place CfTopPt.
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                Call LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                ' The side top point is moved along the line from CfTopPt through
                                ' the SsTopPt computed above, at the dpP0-to-FFacingPt distance.
                                ' This ties the side edge to the FFacingPt found during the
                                ' style-2 setup.
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Call Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            Else
                'For Pants cut on the straight grain.
                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                RDartMidPt.X = RDart1.X : RDartMidPt.Y = RDart1.Y + dWaistHeight
                LDartMidPt.X = LDart1.X : LDartMidPt.Y = LDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2 'This is for a center front & center back odds seams split
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                        ' The dart middle takes its Y from the centre front waist rather than from
                        ' RDart1, so all three middles share one height.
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
                                ' The fitted facing's side top mirrors FFacingPt across the side
                                ' waist in Y. For example, FFacingPt.Y 7 and FSideWaist.Y 10 give
                                ' 7 + 3 × 2 = 13. The centre and dart tops are then levelled to
                                ' that Y, replacing their height-based values.
                                SsTopPt.X = FFacingPt.X 'waist and center front to match the drop at the front side waist
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                CfTopPt.Y = SsTopPt.Y
                                RDartMidPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select
            End If
            Select Case udtStyle.LClosure
                Case 5, 16 'Buttons and Loops at Front Side, Buttons and Loops at Front Side - Fly
                    ' Closures 5 and 16 move the side top point along its line towards CfTopPt by
                    ' the negated placket width, so it shifts the opposite way from a positive
                    ' distance. The shift is 2, or the computed width when the style is also Side
                    ' Placket.
                    Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, SsTopPt)
            End Select

            ' Centre panel, drawn on the current layer: waist marking, dart edge, top edge, a
            ' middle marking for styles 3 and 10, then the centre edge.
            Call DrawMarkings(CfWaistPt, RDart1)

            ' The length is taken from the unshifted waist points, so the placket shift above does
            ' not change the stored value.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Call AddLineBP(RDart1, RDartMidPt)
            Call AddLineBP(CfTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawMarkings(CfMidPt, FMidPt)
            End Select
            Call AddLineBP(CfWaistPt, CfTopPt)


            ' The side panel goes on the first-dart layer in the side colour, starting with a
            ' marking on the LDart1 to side waist segment.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
            Call gActiveCAD.SetColor(-1, colLSFront)
            Call DrawMarkings(LDart1, FSideWaist)


            Select Case udtStyleText.LStyle
                Case "Side Placket"
                    ' Side Placket: the side edge starts ButtonPlacket less in X than the side
                    ' waist and runs to SsTopPt. One marking joins the half-placket points on the
                    ' top edge and on the waist. A second runs from the side waist to the
                    ' full-placket point on the top edge. For example, side waist X 20 with
                    ' placket 2 starts the edge at X 18 and the middle at X 19.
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
                            ' Closures 5 and 16 draw the placket edge from the shifted waist point
                            ' to the shifted top, then the short waist piece from the side waist
                            ' to that point. They then mark from the side waist to a point one
                            ' placket width along the top edge.
                            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                            Call AddLineBP(dpP0, SsTopPt)
                            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, dpP0)
                            Call AddLineBP(FSideWaist, dpP0)
                            Call Locate(SsTopPt, CfTopPt, ButtonPlacket, dpP0)
                            Call DrawMarkings(FSideWaist, dpP0)

                        Case 15 'Drawstring casing
                            ' A drawstring casing marks the side edge instead of drawing it as a
                            ' line. Any other closure draws it as a plain line.
                            Call DrawMarkings(FSideWaist, SsTopPt)
                        Case Else
                            Call AddLineBP(FSideWaist, SsTopPt)
                    End Select
            End Select

            Call AddLineBP(SsTopPt, LDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    ' Only X is replaced, so the side panel's middle marking keeps the Y from the
                    ' earlier middle calculation and ends above LDart1 instead of RDart1.
                    FMidPt.X = LDartMidPt.X
                    Call DrawMarkings(SsMidPt, FMidPt)
            End Select
            Call AddLineBP(LDart1, LDartMidPt)
            ' Leaves the CAD on the front closing-edge layer and front colour, the same state as
            ' the garment type 5 short-length branch.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FCLOSEDGELayer)
            Call gActiveCAD.SetColor(-1, colLFront)
        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawPantsGoredFrontCasing. Centre back to LDart1 comes first, then
    ''' RDart1 to the side seam. Rotation signs are reversed and side offsets go to larger X.
    ''' </summary>
    Friend Sub DrawPantsGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByVal RDart1 As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)
        'Purpose: Create gored waistband for the back pants pattern.

        Dim ButtonPlacket As Double
        ' The back placket counts one button width, not two, and only Side Placket sets it. For
        ' example, ButtonWidth 0.5 and SeamAll 0.625 give 1.5; every other style leaves 0.
        If udtStyleText.LStyle = "Side Placket" Then
            ButtonPlacket = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        ' Garment type 5 mirrors the front route, splitting the back waist at LDart1 or handing
        ' the back to EmpirePrincessBack.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case modPattern.enumSkirtLength.Mini_Length, modPattern.enumSkirtLength.Knee_Length
                    Call AddLineBP(CbWaistPt, LDart1)
                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
                    Call gActiveCAD.SetColor(-1, colLSBack)
                    Call AddLineBP(LDart1, BSideWaist)

                    Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BCLOSEDGELayer)
                    Call gActiveCAD.SetColor(-1, colLBack)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                Case modPattern.enumSkirtLength.Maxi_Length
                    Call EmpirePrincessBack(CbWaistPt)
            End Select

            ' Unlike the front, a Side Panel style does not suppress the back darts; only Princess
            ' does.
            If udtStyle.NumBTorsoDarts > 0 And udtStyleText.LStyle <> "Princess" Then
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

            ' The slanted construction also runs when WildCut is set, even if the drops match.
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut = True Then
                'Center front and front side waistband length must be calculated due to a side seam drop if at all
                '  possible due to the calculation used but a waistband height to an offset Center front  
                Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                ' Signs are the reverse of the front: +gdRAngle at centre back, -gdRAngle at the
                ' side and the dart.
                Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Call Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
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
                'For Pants cut on the straight grain.
                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                LDartMidPt.X = LDart1.X : LDartMidPt.Y = LDart1.Y + dWaistHeight
                RDartMidPt.X = RDart1.X : RDartMidPt.Y = RDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2 'This is for a center front & center back odds seams split
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                        BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case 10
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + 0.5
                        BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + 0.5
                    Case 5
                        'Side panel draw all the way to point of the side pa nel
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X 'waist and center front to match the drop at the front side waist
                                ' Same mirroring as the front: BFacingPt.Y 6 and BSideWaist.Y 9
                                ' give 6 + 3 × 2 = 12, and the centre and dart tops are levelled
                                ' to it.
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                                LDartMidPt.Y = SsTopPt.Y
                        End Select
                    Case 4
                        'Sewn down facing total facing size
                End Select

            End If

            ' Only Side Placket shifts the back side top point. Closures 5 and 16 get no back
            ' handling here.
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
            Call AddLineBP(CbWaistPt, CbTopPt)
            ' Side panel on the back first-dart layer and colour, starting with a marking from
            ' RDart1 to the side waist.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
            Call gActiveCAD.SetColor(-1, colLSBack)
            Call DrawMarkings(RDart1, BSideWaist)

            If udtStyleText.LStyle = "Side Placket" Then
                ' The back placket edge starts ButtonPlacket more in X than the side waist,
                ' mirroring the front, with the same two markings.
                dpP0.X = BSideWaist.X + ButtonPlacket : dpP0.Y = BSideWaist.Y
                Call AddLineBP(dpP0, SsTopPt)
                Call Locate(SsTopPt, CbTopPt, ButtonPlacket / 2, P0)
                dpP1.X = BSideWaist.X + ButtonPlacket / 2 : dpP1.Y = BSideWaist.Y
                Call DrawMarkings(P0, dpP1)
                Call Locate(SsTopPt, CbTopPt, ButtonPlacket, P0)
                Call DrawMarkings(BSideWaist, P0)
            Else
                ' Drawstring closure 15 marks the side edge. Any other value draws it as a plain
                ' line.
                If udtStyle.LClosure = 15 Then 'Drawstring casing
                    Call DrawMarkings(BSideWaist, SsTopPt)
                Else
                    Call AddLineBP(BSideWaist, SsTopPt)
                End If
            End If

            Call AddLineBP(SsTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 10
                    ' BMidPt's X moves above RDart1 for the side panel's middle marking. Its Y is
                    ' kept.
                    BMidPt.X = RDartMidPt.X
                    Call DrawMarkings(SsMidPt, BMidPt)
            End Select
            '------------------------------------
            Call AddLineBP(RDart1, RDartMidPt)
            ' Restores the back closing-edge layer and back colour.
            Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BCLOSEDGELayer)
            Call gActiveCAD.SetColor(-1, colLBack)
        End If

    End Sub

    ''' <summary>
    ''' Ten-gore front with three panels: centre front to RDart1, RDart1 to RDart2 on the
    ''' second-dart layer, and RDart2 to the side on the first-dart layer. There is no garment type
    ''' 5 branch, so the casing is always built.
    ''' </summary>
    Friend Sub DrawPantsTenGoredFrontCasing(ByRef CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef RDart1 As modStructures.Point2d, ByRef RDart2 As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d)
        'Purpose: Create a waistband for the front pants ten gored pattern.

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

        ' Same height table as the two-panel front. Style 4 again leaves dWaistHeight unassigned.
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
            Call Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            Call LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
            ' The second dart top is built like the first, from RDart2 towards the centre front
            ' with the same +gdRAngle turn.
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
                    ' Both dart middles take their Y from CfWaistPt, so every middle marking sits
                    ' at one height above the centre front waist.
                    FMid2Pt.X = RDart2MidPt.X : FMid2Pt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case 10
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X : FMid2Pt.Y = CfWaistPt.Y + 0.5
                Case 5
                    'Side panel draw all the way to point of the side pa nel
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
                            ' Every front top point except the side is levelled to the mirrored
                            ' facing height.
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
        Call AddLineBP(CfWaistPt, CfTopPt)
        ' Middle panel: a marking along the waist between the two darts, then its dart edges and a
        ' top line joining the two dart tops.
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart2OdrLn)
        Call gActiveCAD.SetColor(-1, colLSSFront)
        Call DrawMarkings(RDart1, RDart2)
        Call AddLineBP(RDart1, RDartMidPt)
        Call AddLineBP(RDartMidPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(FMidPt, FMid2Pt)

        End Select
        Call AddLineBP(RDart2, RDart2MidPt)
        ' Side panel: first-dart layer and front side colour, starting with a marking from RDart2
        ' to the side waist.
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FDart1OdrLn)
        Call gActiveCAD.SetColor(-1, colLSFront)
        Call DrawMarkings(RDart2, FSideWaist)
        ' Here the side edge is always a plain line, with no placket or drawstring variant.
        Call AddLineBP(FSideWaist, SsTopPt)
        Call AddLineBP(SsTopPt, RDart2MidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(SsMidPt, FMid2Pt)
        End Select
        Call AddLineBP(RDart2, RDart2MidPt)
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.FCLOSEDGELayer)
        Call gActiveCAD.SetColor(-1, colLFront)
    End Sub

    ''' <summary>
    ''' Back counterpart of the ten-gore front: centre back to LDart1, LDart1 to LDart2 on the
    ''' second-dart layer, and LDart2 to the side on the first-dart layer. Signs and offsets are
    ''' mirrored, and the back's Side Placket and drawstring side-edge options are kept.
    ''' </summary>
    Friend Sub DrawPantsTenGoredBackCasing(ByRef CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef LDart1 As modStructures.Point2d, ByRef LDart2 As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d)
        'Purpose: Create a waistband for the back pants ten gored pattern.

        Dim ButtonPlacket As Double
        If udtStyleText.LStyle = "Side Placket" Then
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
            Case 4 'Sewn down facing total facing size
        End Select

        ' Slanted construction when the centre-back and side drops differ or WildCut is set.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut = True Then
            'Center front and front side waistband length must be calculated due to a side seam drop if at all
            '  possible due to the calculation used but a waistband height to an offset Center front  
            Call Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            Call LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Call Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            Call LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
            ' The second dart top is built from LDart2 with the same -gdRAngle turn as the first.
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
                    'Side panel draw all the way to point of the side pa nel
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
                            ' All back top points except the side are levelled to the mirrored
                            ' facing height.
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
        Call AddLineBP(CbWaistPt, CbTopPt)
        ' Middle back panel on the second-dart layer and colour.
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart2OdrLn)
        Call gActiveCAD.SetColor(-1, colLSSBack)
        Call DrawMarkings(LDart1, LDart2)
        Call AddLineBP(LDart2, LDart2MidPt)
        Call AddLineBP(LDart2MidPt, LDartMidPt)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawMarkings(BMidPt, BMid2Pt)
        End Select
        Call AddLineBP(LDart1, LDartMidPt)
        Call gActiveCAD.SetLayer(-1, modStylePattern.enumLayerNumber.BDart1OdrLn)
        Call gActiveCAD.SetColor(-1, colLSBack)
        Call DrawMarkings(LDart2, BSideWaist)

        ' Same Side Placket edge and markings as the two-panel back, offset to larger X.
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
        ' The side panel's top line ends at the second dart top.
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
    ''' Draws a 2-wide button extension at the front side seam, from the casing top down to
    ''' FSideHip. It reads CfTopPt as left by an earlier front casing call and overwrites the shared
    ''' SsTopPt.
    ''' </summary>
    Friend Sub FrontSideButtonClosure(ByVal CfWaistPt As modStructures.Point2d, ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        'Purpose: Creates button closure at the front side of the skirt pattern.

        Dim ButtonPlacket As Double = 2
        ' Only waist styles 3 and 10 add height; any other style starts the extension at the
        ' waistline. For example, WaistbandWidth 1 gives 2 for style 3, 1.5 for style 10 and 0
        ' otherwise.
        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case Else
                dWaistHeight = 0
        End Select

        ' Default side top, straight above the side waist in Y. It is kept only when the branch
        ' below takes the equal-drop path.
        SsTopPt.X = FSideWaist.X
        SsTopPt.Y = FSideWaist.Y + dWaistHeight
        Dim TopPt, BottomPt As modStructures.Point2d
        ' A slanted waist or hemline sweep 2 builds the side top with Locate and a +gdRAngle turn.
        ' TopPt and BottomPt are then placed by the negated width along the top and waist edges.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Call Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Call Locate(SsTopPt, CfTopPt, -ButtonPlacket, TopPt)
            Call Locate(FSideWaist, CfWaistPt, -ButtonPlacket, BottomPt)
        Else
            ' Equal drops and no sweep: both corners are 2 less in X. For example, side waist (20,
            ' 10) and height 2 give BottomPt (18, 10) and TopPt (18, 12).
            TopPt.X = FSideWaist.X - ButtonPlacket
            TopPt.Y = FSideWaist.Y + dWaistHeight
            BottomPt.X = FSideWaist.X - ButtonPlacket
            BottomPt.Y = FSideWaist.Y
        End If

        Dim HemPt As modStructures.Point2d
        ' Sweep 2 places the hem corner from FSideHip towards the waist by the placket width,
        ' turned by gdRAngle. Otherwise the corner sits under BottomPt at the hip's Y.
        If udtStyle.HemlineSweep = 2 Then
            Call Locate(FSideHip, FSideWaist, ButtonPlacket, HemPt)
            Call LinePt(FSideHip, HemPt, ButtonPlacket, gdRAngle, HemPt)
        Else
            HemPt.X = BottomPt.X
            HemPt.Y = FSideHip.Y
        End If


        ' Outline: inner edge, down to the hem corner, across the hem to FSideHip, and across the
        ' top from SsTopPt.
        Call AddLineBP(BottomPt, TopPt)
        Call AddLineBP(HemPt, BottomPt)
        Call AddLineBP(FSideHip, HemPt)
        Call AddLineBP(SsTopPt, TopPt)

    End Sub

    ''' <summary>
    ''' Back mirror with a 4-wide extension, reading CbTopPt from an earlier back casing call. The
    ''' outer edge is one line from hem to top, and markings are placed through the middles of the
    ''' hem, waist and top segments.
    ''' </summary>
    Friend Sub BackSideButtonClosure(ByVal CbWaistPt As modStructures.Point2d, ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)
        'Purpose: Creates button closure at the back side of the skirt pattern.

        Dim ButtonPlacket As Double = 4
        Select Case udtStyle.LWaist
            Case 3
                dWaistHeight = udtSetting.WaistbandWidth * 2
            Case 10
                dWaistHeight = udtSetting.WaistbandWidth + 0.5
            Case Else
                dWaistHeight = 0
        End Select

        SsTopPt.X = BSideWaist.X
        SsTopPt.Y = BSideWaist.Y + dWaistHeight
        Dim TopPt, BottomPt As modStructures.Point2d
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Call Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            Call LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Call Locate(SsTopPt, CbTopPt, -ButtonPlacket, TopPt)
            Call Locate(BSideWaist, CbWaistPt, -ButtonPlacket, BottomPt)
        Else
            ' Equal drops: TopPt is 4 more in X, while BottomPt is still placed by Locate along
            ' the waist with the negated width.
            TopPt.X = BSideWaist.X + ButtonPlacket
            TopPt.Y = BSideWaist.Y + dWaistHeight
            Call Locate(BSideWaist, CbWaistPt, -ButtonPlacket, BottomPt)
        End If

        Dim HemPt As modStructures.Point2d
        If udtStyle.HemlineSweep = 2 Then
            Call Locate(BSideHip, BSideWaist, ButtonPlacket, HemPt)
            Call LinePt(BSideHip, HemPt, ButtonPlacket, -gdRAngle, HemPt)
        Else
            ' Without sweep 2 the hem corner sits under BottomPt at the hip's Y, so BottomPt fixes
            ' the extension line even though it is not drawn itself.
            HemPt.X = BottomPt.X
            HemPt.Y = BSideHip.Y
        End If

        ' A single line from the hem corner to TopPt forms the outer edge, followed by the hem
        ' segment back to BSideHip.
        Call AddLineBP(HemPt, TopPt)
        Call AddLineBP(BSideHip, HemPt)

        ' P0, P1 and P2 are the midpoints of the hem, waist and top pieces of the extension. Two
        ' markings join hem to waist and top to waist through them.
        Call LocateMid(HemPt, BSideHip, P0)
        Call LocateMid(BSideWaist, BottomPt, P1)
        Call LocateMid(SsTopPt, TopPt, P2)
        Call DrawMarkings(P0, P1)
        Call DrawMarkings(P2, P1)

        Call AddLineBP(SsTopPt, TopPt)

    End Sub

    ''' <summary>
    ''' Button placket along the front side seam of pants or shorts, from waist to hem, with an
    ''' optional alteration line and hem-seam corner markings. It sets the module HemAllowance,
    ''' which only this sub and the back version read.
    ''' </summary>
    Friend Sub FrontSideseamPlacket(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d)
        'Purpose: Creates the front side placket for the trousers, pants or shorts.

        Dim ButtonPlacket As Double = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
        Dim LPerpPt, SidePt As modStructures.Point2d

        ' Hem depth: pants follow PantsHemline and other garments HemlineTreatment. Any positive
        ' value selects SeamAll; 0 selects HemWidth.
        Select Case giGarmentType
            Case modPattern.enumGarmentType.Pants
                If udtStyle.PantsHemline > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        ' LPerpPt is the placket's inner corner at the waist, ButtonPlacket less in X than the
        ' side waist. For example, ButtonWidth 0.5 and SeamAll 0.625 give 0.5 × 2 + 0.375 + 0.625
        ' = 2, so side waist X 20 gives X 18.
        LPerpPt.X = FSideWaist.X - ButtonPlacket : LPerpPt.Y = FSideWaist.Y
        ' The waist piece of the placket is drawn for waist styles 1 and 12, and separately for
        ' any shorts.
        Select Case udtStyle.LWaist
            Case 1, 12
                Call AddLineBP(LPerpPt, FSideWaist)
        End Select

        If giGarmentType = modPattern.enumGarmentType.Shorts Then
            Call AddLineBP(LPerpPt, FSideWaist)
        End If
        'add the side Waistpoint
        Call Locate(FSideHem, FSideWaist, ButtonPlacket, SidePt)
        ' SidePt is the hem end of the inner edge. It is placed by Locate from the hem towards the
        ' side waist, then recomputed at the same distance turned by gdRAngle.
        Call LinePt(FSideHem, SidePt, ButtonPlacket, gdRAngle, SidePt)
        Call AddLineBP(LPerpPt, SidePt)

        'Mark the center of the Side Placket
        dpP0.X = FSideWaist.X - ButtonPlacket / 2 : dpP0.Y = FSideWaist.Y
        ' Centre marking from the half-placket point on the waist to the middle of the hem piece.
        Call LocateMid(FSideHem, SidePt, dpP1)
        Call DrawMarkings(dpP0, dpP1) 'modMarkings.vb

        'Draw alteration lines for the side placket.
        If udtSetting.CfExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then
            Call AddLineBP(FSideHem, SidePt)
        End If

        ' For a straight hem with no extension and a seam allowance, two hem-seam lines mark a
        ' corner at X = hem X − ButtonPlacket − SeamAll and HemAllowance lower in Y. For example,
        ' hem (20, 0), placket 2, SeamAll 0.625 and HemAllowance 1.5 put the corner at (17.375,
        ' −1.5). This can run in addition to the line above when HemlineTreatment is positive.
        If udtSetting.CfExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then 'Straight cut hemline
            'Seam on the center front waistline
            'Mark the hem seam for the Center front.
            dpP0.X = FSideHem.X - ButtonPlacket - udtSetting.SeamAll : dpP0.Y = FSideHem.Y
            dpP1.X = FSideHem.X - ButtonPlacket - udtSetting.SeamAll : dpP1.Y = FSideHem.Y - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1) 'modMarkings.vb

            dpP0.X = FSideHem.X : dpP0.Y = FSideHem.Y - HemAllowance
            dpP1.X = FSideHem.X - ButtonPlacket - udtSetting.SeamAll : dpP1.Y = FSideHem.Y - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Back mirror of FrontSideseamPlacket, with offsets to larger X, a -gdRAngle turn and the back
    ''' extension setting. It adds a Briefs style that always draws the hem piece and skips the
    ''' hem-seam corner.
    ''' </summary>
    Friend Sub BackSideseamPlacket(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHem As modStructures.Point2d)
        'Purpose: Creates the back side placket for the trousers, pants, or shorts.

        Dim ButtonPlacket As Double = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
        Dim RPerpPt, SidePt As modStructures.Point2d

        Select Case giGarmentType
            Case modPattern.enumGarmentType.Pants
                If udtStyle.PantsHemline > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        ' RPerpPt is ButtonPlacket more in X than the back side waist; for example, 20 + 2 = 22.
        RPerpPt.X = BSideWaist.X + ButtonPlacket : RPerpPt.Y = BSideWaist.Y
        Call Locate(BSideHem, BSideWaist, ButtonPlacket, SidePt)
        Call LinePt(BSideHem, SidePt, ButtonPlacket, -gdRAngle, SidePt)
        Select Case udtStyle.LWaist
            Case 1, 12
                Call AddLineBP(RPerpPt, BSideWaist)
        End Select
        If giGarmentType = modPattern.enumGarmentType.Shorts Then
            Call AddLineBP(RPerpPt, BSideWaist)
        End If
        Call AddLineBP(RPerpPt, SidePt)

        'Mark the center of the Side Placket
        dpP0.X = BSideWaist.X + ButtonPlacket / 2 : dpP0.Y = BSideWaist.Y
        Call LocateMid(BSideHem, SidePt, dpP1)
        Call DrawMarkings(dpP0, dpP1) 'modMarkings.vb


        Select Case udtStyleText.LStyle
            Case "Briefs"

                Call AddLineBP(BSideHem, SidePt)
            Case Else
                'Draw alteration lines for the side placket.
                If udtSetting.CbExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then
                    Call AddLineBP(BSideHem, SidePt)
                End If
                ' Same corner as the front but to larger X. For example, hem (20, 0), placket 2,
                ' SeamAll 0.625 and HemAllowance 1.5 put it at (22.625, −1.5).
                If udtSetting.CbExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then 'Straight cut hemline
                    'Seam on the center front waistline
                    'Mark the hem seam for the Center front.
                    dpP0.X = BSideHem.X + ButtonPlacket + udtSetting.SeamAll : dpP0.Y = BSideHem.Y
                    dpP1.X = dpP0.X : dpP1.Y = BSideHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1) 'modMarkings.vb

                    dpP0.X = BSideHem.X : dpP0.Y = BSideHem.Y - HemAllowance
                    dpP1.X = BSideHem.X + ButtonPlacket + udtSetting.SeamAll : dpP1.Y = BSideHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Skirt front side placket, 1 wide, drawn from waist to hip without any casing height. It
    ''' overwrites the shared SsTopPt, which here is the placket corner at the waist.
    ''' </summary>
    Friend Sub FrontSidePlacketClosure(ByVal FSideWaist As modStructures.Point2d, ByVal FSideHip As modStructures.Point2d)
        'Purpose: Add front side placket and hemline to the skirt pattern.

        Dim ButtonPlacket As Double = 1
        Dim HemPt, TopPt As modStructures.Point2d
        ' On a slanted waist or with sweep 2, the waist corner is placed from FSideWaist towards
        ' FSideHip by 1 and turned by -gdRAngle. Otherwise it is 1 less in X at the waist's Y.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Call Locate(FSideWaist, FSideHip, ButtonPlacket, SsTopPt)
            Call LinePt(FSideWaist, SsTopPt, ButtonPlacket, -gdRAngle, SsTopPt)
        Else
            SsTopPt.X = FSideWaist.X - ButtonPlacket
            SsTopPt.Y = FSideWaist.Y
        End If

        ' The hem corner follows the same rule from FSideHip, turned by +gdRAngle, or sits 1 less
        ' in X at the hip's Y.
        If udtStyle.HemlineSweep = 2 Then
            Call Locate(FSideHip, FSideWaist, ButtonPlacket, HemPt)
            Call LinePt(FSideHip, HemPt, ButtonPlacket, gdRAngle, HemPt)
        Else
            HemPt.X = FSideHip.X - ButtonPlacket
            HemPt.Y = FSideHip.Y
        End If

        Call AddLineBP(SsTopPt, FSideWaist)
        ' Numeric WaistFit 1 without sweep 2 shapes the inner edge as an arc through a point 1
        ' less in X and 0.25 above the hip in Y. Every other combination draws a straight edge.
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Call AddLineBP(SsTopPt, HemPt)
                    Case Else
                        TopPt.X = FSideHip.X - ButtonPlacket
                        TopPt.Y = FSideHip.Y + 0.25
                        Call AddArcBP(SsTopPt, TopPt, HemPt)
                End Select
            Case Else
                Call AddLineBP(SsTopPt, HemPt)
        End Select
        Call AddLineBP(FSideHip, HemPt)

    End Sub

    ''' <summary>
    ''' Back mirror of FrontSidePlacketClosure: 2 wide, offsets to larger X and turns of the
    ''' opposite sign.
    ''' </summary>
    Friend Sub BackSidePlacketClosure(ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d)
        'Purpose: Add back side placket and hemline to the skirt pattern.

        Dim ButtonPlacket As Double = 2
        Dim HemPt, TopPt As modStructures.Point2d

        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Call Locate(BSideWaist, BSideHip, ButtonPlacket, SsTopPt)
            Call LinePt(BSideWaist, SsTopPt, ButtonPlacket, gdRAngle, SsTopPt)
        Else
            SsTopPt.X = BSideWaist.X + ButtonPlacket
            SsTopPt.Y = BSideWaist.Y
        End If

        If udtStyle.HemlineSweep = 2 Then
            Call Locate(BSideHip, BSideWaist, ButtonPlacket, HemPt)
            Call LinePt(BSideHip, HemPt, ButtonPlacket, -gdRAngle, HemPt)
        Else
            HemPt.X = BSideHip.X + ButtonPlacket
            HemPt.Y = BSideHip.Y
        End If

        ' The arc's middle point is always computed but only used in the WaistFit 1 arc case. For
        ' example, hip (10, 30) gives (12, 30.25).
        TopPt.X = BSideHip.X + ButtonPlacket
        TopPt.Y = BSideHip.Y + 0.25

        Call AddLineBP(SsTopPt, BSideWaist)
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Call AddLineBP(SsTopPt, HemPt)
                    Case Else
                        Call AddArcBP(SsTopPt, TopPt, HemPt)
                End Select
            Case Else
                Call AddLineBP(SsTopPt, HemPt)
        End Select
        Call AddLineBP(BSideHip, HemPt)

    End Sub

End Module
