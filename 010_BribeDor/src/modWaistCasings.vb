''' <summary>
''' Draws the waist casing pieces of pants patterns: attached waistbands, yokes and facings on the
''' front and back pieces, gored versions split at the dart legs, detached waistband strips, a
''' pocket casing, straight casing marking lines, and side button and side-seam plackets. Most
''' casing Subs first pick the casing depth dWaistHeight from udtStyle.LWaist. They then place the
''' top and mid points either as straight Y offsets from the waist points or, when the drop settings
''' differ, from the waistline itself. Finally they emit outline lines with AddLineBP and guide
''' lines with DrawMarkings. The Subs share the module-level points and dWaistHeight as scratch
''' storage, so a value left by one call is still there for the next. Gored Subs switch to a
''' side-panel layer and colour partway through and restore the main pair at the end, while detached
''' Subs set the side layer first.
''' </summary>
Module modWaistCasings
    ''' <summary>
    ''' Scratch points reused by nearly every Sub for temporary line ends and reference points; a
    ''' value is only meaningful until the next assignment, and several Subs reassign them several
    ''' times in one call.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d
    ''' <summary>
    ''' P0 and P1 hold placket offsets and midpoints for the back placket and button-closure
    ''' markings; P2 is used only for the top midpoint in BackSideButtonClosure.
    ''' </summary>
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
    ''' <summary>
    ''' Casing depth above the waist: twice WaistbandWidth for a waistband (1.5 gives 3.0),
    ''' WaistbandWidth + 0.5 for a yoke (1.5 gives 2.0), and FacingWidth for a facing.
    ''' </summary>
    Dim dWaistHeight As Double
    ''' <summary>
    ''' Far corners of the casing, away from the waist, at centre front, side seam and centre back;
    ''' they are built from the matching waist points.
    ''' </summary>
    Dim CfTopPt As Point2d, SsTopPt As Point2d, CbTopPt As Point2d
    ''' <summary>
    ''' Points on the side-seam and CF/CB edges where the waistband or yoke mid marking is drawn;
    ''' they are set only for LWaist 3 and 7.
    ''' </summary>
    Dim SsMidPt As Point2d, CfMidPt As Point2d, CbMidPt As Point2d
    ''' <summary>
    ''' Dart-leg tops and mid-panel points used only by the gored casings; FMidPt and BMidPt move in
    ''' X from the CF/CB panel to the side panel between their two markings.
    ''' </summary>
    Dim RDartMidPt As Point2d, LDartMidPt As Point2d, FMidPt As Point2d, BMidPt As Point2d
    ''' <summary>
    ''' Points that LocatePtArc returns at FacingWidth on the side seam; only the fitted-facing
    ''' branches read them to place the side-seam top.
    ''' </summary>
    Dim FFacingPt As Point2d, BFacingPt As Point2d
    ''' <summary>
    ''' dAngle and LegLength are intermediates of the fitted-facing construction; FExtension is
    ''' assigned only in DrawDetachedFrontCasing, to 0; HemAllowance is set by the side-seam placket
    ''' Subs before their hem seams are drawn.
    ''' </summary>
    Dim dAngle As Double, LegLength As Double, FExtension As Double, HemAllowance As Double

    ''' <summary>
    ''' For garment type 5, draws only the front waist line when ULength is 1. Otherwise draws the
    ''' attached front casing from the waist up to CfTopPt/SsTopPt, with variants for closure and
    ''' side-seam style, and records the CF-to-side waist length in gdFWaistLength.
    ''' </summary>
    Friend Sub DrawPantsFrontCasing(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim SeamAllowance As Double
        ' A Side Placket needs two button widths plus 0.375 plus the seam allowance, e.g. 0.75,
        ' 0.75 and 0.625 give 2.5. Closures 7 and 13 use a fixed 2, and any other combination
        ' leaves SeamAllowance at 0.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                SeamAllowance = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case Is = 7, 13
                        SeamAllowance = 2
                End Select
        End Select
        'Test Closure
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case Is = 1
                    AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
            End Select
        Else 'Not Utility
            ' Only LWaist 3, 7 and 2 set the depth here; the facing case also finds FFacingPt,
            ' which is read later only when the facing is fitted.
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    dWaistHeight = (udtSetting.WaistbandWidth * 2)
                Case 7 'Yolked/Pocketed
                    dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth
                    ' dpP1 is the side hip point with 0.25 added to Y; it goes with the side
                    ' waist, the hip and FacingWidth into LocatePtArc, which writes FFacingPt.
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
                Case Else
            End Select
            ' A CF drop that differs from the side drop, or a Palazzo style, takes the branch that
            ' builds each top point from the waistline itself; otherwise the top points are plain
            ' dWaistHeight offsets in Y.
            If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyleText.LStyle = "Palazzo" Then
                ' Each top point comes from a Locate along the waistline followed by a LinePt with
                ' the same distance and a turn of gdRAngle: -gdRAngle at CF and +gdRAngle at the
                ' side seam, the reverse of the signs the back Subs use.
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        ' Waistband mid points halve each edge; because dWaistHeight is twice
                        ' WaistbandWidth, each lands one WaistbandWidth from its waist point, e.g.
                        ' 1.5 along a 3.0 edge.
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Case 7 'Yolked or Pocketed
                        ' Yoke mid points sit 0.5 along each edge, the same 0.5 that was added to
                        ' WaistbandWidth for dWaistHeight, which leaves WaistbandWidth between
                        ' them and the top.
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            ' An unfitted facing replaces the turned side top with a point
                            ' straight up FacingWidth in Y from the side waist, while CfTopPt
                            ' keeps its turned position.
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' For a fitted facing, the reference point sits FacingWidth
                                ' straight below the CF waist. The angle between it and the side
                                ' waist is measured at CfWaistPt, then doubled, so LinePt mirrors
                                ' the reference point about the waistline: CfTopPt lies FacingWidth
                                ' from CfWaistPt on the far side of the waistline.
                                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                ' LegLength is the distance from the reference point below CF to
                                ' FFacingPt. SsTopPt, still holding the turned side top from the
                                ' earlier LinePt, is used only as the direction for Locate and is
                                ' then replaced by the point LegLength from the mirrored CfTopPt.
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case Else
                End Select
            Else
                ' With equal drops both top points are shifted by the same dWaistHeight in Y, so
                ' the top edge is a translated copy of the waist line.
                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        ' Waistband mid points at half the depth, e.g. 1.5 up for a 3.0 band; the
                        ' CF point is also offset by FExtension in X.
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                        CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    Case 7 'Yoke
                        ' Yoke mid points at a fixed 0.5 in Y, matching the 0.5 used in the turned
                        ' branch.
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                    Case 2
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' A fitted facing reflects FFacingPt's Y about the side waist Y
                                ' and keeps its X: with side waist Y 0 and FFacingPt.Y -2.5 this
                                ' gives -2.5 + 5 = 2.5. CfTopPt.Y is then matched so the top edge
                                ' is level.
                                SsTopPt.X = FFacingPt.X : SsTopPt.Y = FFacingPt.Y + ((FSideWaist.Y - FFacingPt.Y) * 2)
                                CfTopPt.Y = SsTopPt.Y
                        End Select
                    Case Else
                End Select
            End If
            ' Closure 13 moves SsTopPt by -SeamAllowance (2) on its line to CfTopPt. This runs
            ' after both branches have finished all top points, so the shift is applied to the
            ' final position.
            Select Case udtStyle.LClosure
                Case Is = 13
                    Locate(SsTopPt, CfTopPt, -SeamAllowance, SsTopPt)
            End Select
            ' Equal drops with closure 2 add a top line from CfTopPt to X = FExtension, then a
            ' vertical line at that X from the top Y to the CF waist Y.
            If udtSetting.CfDrop = udtSetting.SsDrop Then
                Select Case udtStyle.LClosure
                    Case Is = 2
                        dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                        AddLineBP(CfTopPt, dpP0)
                        dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                        dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                End Select
            End If
            'Line at centre front - Waist to CF Waist reference Pt
            DrawMarkings(CfWaistPt, FSideWaist)
            ' Recorded after the waist marking on every non-utility path, without the Side Panel
            ' test used in the type 5 branch.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' The side-seam edge depends on style: No Ss Boyfriend draws none, One Seam and Side
            ' Placket have their own geometry, and every other style is decided by the closure
            ' code.
            Select Case udtStyleText.LStyle
                Case Is = "No Ss Boyfriend"
                    'CF Seam so draw no seam lines
                Case Is = "One Seam"
                    'no overlap at sideseam so place line at sideseam
                    Select Case udtStyle.WaistFit
                        ' This branch reads the numeric udtStyle.WaistFit, not the text one.
                        ' Values 1 and 2 draw the side edge as an outline. Value 3 with a positive
                        ' SeamAll instead draws a marking parallel to the top edge, raised by
                        ' SeamAll in Y at both ends, and no side line.
                        Case 1, 2
                            AddLineBP(FSideWaist, SsTopPt)
                        Case 3
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = CfTopPt.X : dpP0.Y = CfTopPt.Y + udtSetting.SeamAll
                                dpP1.X = SsTopPt.X : dpP1.Y = SsTopPt.Y + udtSetting.SeamAll
                                DrawMarkings(dpP0, dpP1)
                            End If
                    End Select
                Case Is = "Side Placket"
                    ' Side Placket: a marking from the waist Y straight up to SsTopPt, taken at
                    ' SsTopPt's X, which already carries any closure-13 shift.
                    dpP0.X = SsTopPt.X : dpP0.Y = FSideWaist.Y
                    DrawMarkings(dpP0, SsTopPt)
                    ' The placket edge is an outline SeamAllowance left of the side waist and a
                    ' marking sits at half that offset; with FSideWaist.X -10 and SeamAllowance
                    ' 2.5 they are at X -12.5 and -11.25, both running from the waist Y to the top
                    ' Y.
                    dpP0.X = FSideWaist.X - SeamAllowance : dpP0.Y = FSideWaist.Y
                    dpP1.X = dpP0.X : dpP1.Y = SsTopPt.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - (SeamAllowance / 2) : dpP0.Y = FSideWaist.Y
                    dpP1.X = dpP0.X : dpP1.Y = SsTopPt.Y
                    DrawMarkings(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - SeamAllowance : dpP0.Y = SsTopPt.Y
                    ' A top line from SsTopPt to the placket edge closes the placket.
                    AddLineBP(SsTopPt, dpP0)
                Case Else
                    Select Case udtStyle.LClosure
                        ' Closures 7 and 13 draw an outline from the point Locate gives at
                        ' -SeamAllowance (-2) from FSideWaist toward CfWaistPt up to SsTopPt, and
                        ' a second outline from the side waist to that same point.
                        Case Is = 7, 13
                            'Barrel Lock, Ring & Scpe and Zip on Closure
                            Locate(FSideWaist, CfWaistPt, -SeamAllowance, dpP0)
                            AddLineBP(dpP0, SsTopPt)
                            Locate(FSideWaist, CfWaistPt, -SeamAllowance, dpP0)
                            AddLineBP(FSideWaist, dpP0)
                            'Zip in MF
                            Locate(SsTopPt, CfTopPt, SeamAllowance, dpP0)
                            DrawMarkings(FSideWaist, dpP0)
                        Case Else
                            ' Closure 11 marks the side seam with DrawMarkings; every other
                            ' closure draws it as an outline.
                            If udtStyle.LClosure = 11 Then
                                DrawMarkings(FSideWaist, SsTopPt)
                            Else
                                AddLineBP(FSideWaist, SsTopPt)
                            End If
                    End Select
            End Select
            ' Top edge, then the mid marking for waistband and yoke, then the CF edge close the
            ' outline; CfMidPt and SsMidPt are only set when LWaist is 3 or 7, which is why the
            ' marking is limited to those cases.
            AddLineBP(CfTopPt, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3, 7
                    'marking line at Yoke midpt and line for pocket yoke join
                    DrawMarkings(CfMidPt, SsMidPt)
            End Select
            AddLineBP(CfWaistPt, CfTopPt)
        End If 'Test Utility Closure
    End Sub
    ''' <summary>
    ''' Back counterpart of DrawPantsFrontCasing with the turn signs reversed, WildCut in place of
    ''' Palazzo, Side Placket geometry offset to +X, no closure-13 shift, a DrawCB centre back for
    ''' Boxers, and the length recorded in gdBWaistLength.
    ''' </summary>
    Friend Sub DrawPantsBackCasing(ByVal CbWaistPt As Point2d, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim SeamAllowance As Double
        ' Same placket width formula as the front; closures 7 and 13 set SeamAllowance to 0, and
        ' the back uses it only for Side Placket.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                SeamAllowance = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case Is = 7, 13
                        SeamAllowance = 0
                End Select
        End Select
        ' As on the front, garment type 5 draws only the CB-to-side waist line when ULength is 1.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case Is = 1
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Case Else
            End Select
        Else 'Not Utility
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    ' Same depths as the front so the back casing matches it at the side seam.
                    dWaistHeight = (udtSetting.WaistbandWidth * 2)
                Case 7 'Yolked/Pocketed
                    dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
                ' The facing point on the back side seam is found with the same 0.25 offset and
                ' FacingWidth as on the front.
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
                Case Else
            End Select
            ' WildCut, rather than Palazzo, also forces the construction that builds from the
            ' waistline.
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then
                ' The turns are +gdRAngle at CB and -gdRAngle at the side seam, opposite to the
                ' front, because the back piece faces the other way in X.
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        ' Waistband mid points halve each edge; yoke mid points sit 0.5 along it.
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Case 7 'Yolked or Pocketed
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' Same mirrored fitted-facing construction as the front, here
                                ' about the CB waist and using BFacingPt for the side length.
                                dpP0.X = CbWaistPt.X : dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case Else
                End Select
            Else
                ' Equal drops with no WildCut: straight dWaistHeight offsets in Y for both top
                ' points.
                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    Case 7 'Yoke
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + 0.5
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' Reflects BFacingPt's Y about the side waist Y, e.g. waist Y 0
                                ' and facing Y -2.5 give 2.5, then levels CbTopPt to it.
                                SsTopPt.X = BFacingPt.X : SsTopPt.Y = BFacingPt.Y + ((BSideWaist.Y - BFacingPt.Y) * 2)
                                CbTopPt.Y = SsTopPt.Y
                        End Select
                    Case Else
                End Select
            End If

            ' Only Side Placket moves the side top, by -SeamAllowance on its line toward CbTopPt,
            ' e.g. 2.5 for 0.75 buttons and a 0.625 seam.
            If udtStyleText.LStyle = "Side Placket" Then Locate(SsTopPt, CbTopPt, -SeamAllowance, SsTopPt)

            'Line at centre back - Waist to CB Waist reference Pt
            DrawMarkings(CbWaistPt, BSideWaist)
            ' Side Panel styles leave gdBWaistLength unchanged; the front casing records its
            ' length without this test.
            If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Select Case udtStyleText.LStyle
                Case Is = "No Ss Boyfriend"
                    'CF Seam so draw no seam lines
                Case Is = "Side Placket"
                    ' Back Side Placket: the placket edge is at +SeamAllowance X from the side
                    ' waist, an outline runs from there to SsTopPt, a marking joins the half-width
                    ' points on the top and waist edges, and a last marking runs from BSideWaist
                    ' to the full-width point on the top edge.
                    dpP0.X = BSideWaist.X + SeamAllowance : dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, SsTopPt)
                    Locate(SsTopPt, CbTopPt, SeamAllowance / 2, P0)
                    dpP1.X = BSideWaist.X + (SeamAllowance / 2) : dpP1.Y = BSideWaist.Y
                    DrawMarkings(P0, dpP1)
                    Locate(SsTopPt, CbTopPt, SeamAllowance, P0)
                    DrawMarkings(BSideWaist, P0)
                Case Else
                    Select Case udtStyle.LClosure
                        ' Closure 11 uses an outline only for Boxers and a marking for other
                        ' styles; every other closure draws the side seam as an outline.
                        Case Is = 11
                            'no to overlap at sideseam so place line at sideseam
                            If udtStyleText.LStyle = "Boxers" Then
                                AddLineBP(BSideWaist, SsTopPt)
                            Else
                                DrawMarkings(BSideWaist, SsTopPt)
                            End If
                        Case Else
                            AddLineBP(BSideWaist, SsTopPt)
                    End Select
            End Select
            ' Top edge, then the waistband or yoke mid marking, then the CB edge.
            AddLineBP(CbTopPt, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3, 7
                    'marking line at Yoke midpt and line for pocket yoke join
                    DrawMarkings(CbMidPt, SsMidPt)
                Case Else
            End Select
            ' Boxers draw the CB edge through DrawCB; every other style draws a plain outline.
            Select Case udtStyleText.LStyle
                Case Is = "Boxers"
                    DrawCB(CbWaistPt, CbTopPt)
                Case Else
                    AddLineBP(CbWaistPt, CbTopPt)
            End Select
        End If 'Test Utility Closure
    End Sub
    ''' <summary>
    ''' Gored front: the casing is split at the dart legs, with RDart1 bounding the CF panel and
    ''' LDart1 the side panel. The CF panel is drawn on the active layer, the side panel on layer
    ''' 109 with colLSFront, and 108/colLFront is set again at the end; RDartMidPt and LDartMidPt
    ''' carry the casing up each dart leg.
    ''' </summary>
    Friend Sub DrawPantsGoredFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByVal LDart1 As Point2d, ByRef FSideHip As Point2d)
        'LWaist may Not be always 3 - Waistband - Determined by change from WaistlineBuilder & HipBuilder when creating a annual 3P pattern
        Dim SeamAllowance As Double
        ' Only closures 7 and 13 set a width (2); no Side Placket width is used in the gored
        ' front.
        Select Case udtStyle.LClosure
            Case Is = 7, 13
                SeamAllowance = 2
        End Select
        ' Utility ULength 1: the CF waist line runs to RDart1, and a second line from the side
        ' waist is drawn on layer 109 with colLSFront before 108/colLFront is restored.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case Is = 1
                    'Waist Reference line
                    AddLineBP(CfWaistPt, RDart1)
                    'Mark Dart Side Side
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    AddLineBP(FSideWaist, RDart1)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    If udtStyleText.LStyle <> "Side Panel" Then gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
            End Select
        Else
            'Choose correct CfTopPt for Waistband/Facing/No Waist piece etc
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    ' Same depth table as the plain casings.
                    dWaistHeight = (udtSetting.WaistbandWidth * 2)
                Case 7 'Yolked/Pocketed
                    dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    ' Finds FFacingPt exactly as the plain front casing does.
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
                Case Else
            End Select
            ' Only a differing drop takes the turned construction here; Palazzo is not tested.
            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                'New waist tops
                Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
                Locate(LDart1, CfWaistPt, dWaistHeight, LDartMidPt)
                LinePt(LDart1, LDartMidPt, dWaistHeight, gdRAngle, LDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        ' The panel mid point on the RDart1 leg follows the same rule as the
                        ' edges: halfway for a waistband, 0.5 for a yoke.
                        LocateMid(RDart1, RDartMidPt, FMidPt)
                    Case 7 'Yolked or Pocketed
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                        Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' Same mirrored fitted-facing construction as the plain front; the
                                ' dart tops keep their turned positions.
                                dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case Else
                End Select
            Else
                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                ' Equal drops: the dart tops are straight dWaistHeight offsets in Y from their
                ' dart points.
                RDartMidPt.X = RDart1.X : RDartMidPt.Y = RDart1.Y + dWaistHeight
                LDartMidPt.X = LDart1.X : LDartMidPt.Y = LDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                        ' FMidPt takes RDartMidPt's X but a Y measured from the CF waist, e.g. CF
                        ' waist Y 0 with a 3.0 band gives 1.5.
                        FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                    Case 7 'Yoke
                        SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                        FMidPt.X = RDartMidPt.X : FMidPt.Y = CfWaistPt.Y + 0.5
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' Fitted facing: SsTopPt is reflected about the side waist Y and
                                ' both CfTopPt and RDartMidPt are levelled to it; LDartMidPt keeps
                                ' its plain offset.
                                SsTopPt.X = FFacingPt.X : SsTopPt.Y = FFacingPt.Y + ((FSideWaist.Y - FFacingPt.Y) * 2)
                                CfTopPt.Y = SsTopPt.Y : RDartMidPt.Y = SsTopPt.Y
                        End Select
                    Case Else
                End Select
            End If

            ' Closure 13 shifts SsTopPt by -2 after every top point is final.
            Select Case udtStyle.LClosure
                Case Is = 13
                    Locate(SsTopPt, CfTopPt, -SeamAllowance, SsTopPt)
            End Select
            'New waist marking line (on Dart side first)
            DrawMarkings(CfWaistPt, RDart1)
            ' The recorded length is measured from the CF waist to the side waist, straight across
            ' both panels and the dart gap.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            'line for FS dart leg first
            AddLineBP(RDart1, RDartMidPt)
            AddLineBP(CfTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 7
                    'Yoke or Pocketed Waist at Centre front edge
                    DrawMarkings(CfMidPt, FMidPt)
            End Select
            AddLineBP(CfWaistPt, CfTopPt)

            'mark Dart Side Side
            gActiveCAD.SetLayer(-1, 109)
            ' From here until the restore below, every line goes to side layer 109 in colLSFront.
            gActiveCAD.SetColor(-1, colLSFront)
            ' The side panel's waist reference runs from LDart1 to the side waist.
            DrawMarkings(LDart1, FSideWaist)
            'line for SS leg
            AddLineBP(FSideWaist, SsTopPt)
            ' Side panel top edge from the side-seam top to the LDart1 leg top.
            AddLineBP(SsTopPt, LDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 7
                    FMidPt.X = LDartMidPt.X 'y value of FSideYokeMidPt used as still correct
                    ' The second marking crosses the side panel from SsMidPt to the moved FMidPt.
                    DrawMarkings(SsMidPt, FMidPt)
            End Select
            'line for FS dart leg last
            AddLineBP(LDart1, LDartMidPt)

            ' Restoring layer 108 and colLFront means later drawing returns to the front layer.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
        End If 'Test Utility Closure
    End Sub
    ''' <summary>
    ''' Gored back: the roles of the dart points swap from the front, so LDart1 bounds the CB panel
    ''' and RDart1 the side panel, with side layer 113/colLSBack and main layer 112/colLBack.
    ''' </summary>
    Friend Sub DrawPantsGoredBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef LDart1 As Point2d, ByVal RDart1 As Point2d, ByRef BSideHip As Point2d)
        Dim SeamAllowance As Double
        ' This width uses one ButtonWidth, e.g. 0.75 + 0.375 + 0.625 = 1.75, while the plain front
        ' and pocket formulas double it.
        If udtStyleText.LStyle = "Side Placket" Then SeamAllowance = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        ' Utility ULength 1: CB waist to LDart1 on the main layer, then LDart1 to the side waist
        ' on layer 113 before 112 is restored.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case Is = 1
                    'Waist Reference line
                    AddLineBP(CbWaistPt, LDart1)
                    'Mark Dart Side Side
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    AddLineBP(LDart1, BSideWaist)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    If udtStyleText.LStyle <> "Side Panel" Then gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                Case Else
            End Select
        Else
            'Choose correct CfTopPt for Waistband/Facing/No Waist piece etc
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    dWaistHeight = (udtSetting.WaistbandWidth * 2)
                Case 7 'Yolked/Pocketed
                    dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
                Case 2 'Facing
                    dWaistHeight = udtSetting.FacingWidth
                    dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
                Case Else
            End Select
            ' A differing drop or WildCut takes the turned construction; both dart tops use
            ' -gdRAngle like the side-seam top.
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                'New waist tops
                Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
                Locate(RDart1, CbWaistPt, dWaistHeight, RDartMidPt)
                LinePt(RDart1, RDartMidPt, dWaistHeight, -gdRAngle, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        ' The panel mid point lies on the LDart1 leg, the CB panel's side.
                        LocateMid(LDart1, LDartMidPt, BMidPt)
                    Case 7 'Yolked or Pocketed
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                        Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' Same mirrored fitted-facing construction, using the CB waist and
                                ' BFacingPt.
                                dpP0.X = CbWaistPt.X : dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case Else
                End Select
            Else
                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                ' Equal drops: the dart tops are straight dWaistHeight offsets in Y.
                LDartMidPt.X = LDart1.X : LDartMidPt.Y = LDart1.Y + dWaistHeight
                RDartMidPt.X = RDart1.X : RDartMidPt.Y = RDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case 3 'Waistband
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                        ' BMidPt takes LDartMidPt's X and a Y measured from the CB waist.
                        BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                    Case 7 'Yoke
                        SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + 0.5
                        BMidPt.X = LDartMidPt.X : BMidPt.Y = CbWaistPt.Y + 0.5
                    Case 2 'Facing
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                ' Fitted facing: SsTopPt is reflected about the side waist Y, and
                                ' CbTopPt and LDartMidPt are levelled to it.
                                SsTopPt.X = BFacingPt.X : SsTopPt.Y = BFacingPt.Y + ((BSideWaist.Y - BFacingPt.Y) * 2)
                                CbTopPt.Y = SsTopPt.Y : LDartMidPt.Y = SsTopPt.Y
                        End Select
                    Case Else
                End Select

            End If

            ' The Side Placket shift of SsTopPt happens before any drawing, so every side-panel
            ' line uses the shifted top.
            If udtStyleText.LStyle = "Side Placket" Then Locate(SsTopPt, CbTopPt, -SeamAllowance, SsTopPt)

            'New waist PP line (on Dart side first)
            DrawMarkings(CbWaistPt, LDart1)
            ' Recorded here without a Side Panel test, from the CB waist straight to the side
            ' waist.
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            'line for FS dart leg last
            AddLineBP(LDart1, LDartMidPt)
            AddLineBP(CbTopPt, LDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 7
                    'Yoke or Pocketed Waist at Centre Back overlap - line break for CB edge
                    DrawMarkings(CbMidPt, BMidPt)
            End Select
            AddLineBP(CbWaistPt, CbTopPt)

            'LH dart Side Side line
            gActiveCAD.SetLayer(-1, 113)
            ' Side layer 113 in colLSBack until the restore below.
            gActiveCAD.SetColor(-1, colLSBack)
            ' The side panel's waist reference runs from RDart1 to the side waist.
            DrawMarkings(RDart1, BSideWaist)
            Select Case udtStyleText.LStyle
                Case Is = "Side Placket"
                    ' Same back Side Placket geometry as DrawPantsBackCasing, using this Sub's
                    ' single-ButtonWidth SeamAllowance.
                    dpP0.X = BSideWaist.X + SeamAllowance : dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, SsTopPt)
                    Locate(SsTopPt, CbTopPt, SeamAllowance / 2, P0)
                    dpP1.X = BSideWaist.X + (SeamAllowance / 2) : dpP1.Y = BSideWaist.Y
                    DrawMarkings(P0, dpP1)
                    Locate(SsTopPt, CbTopPt, SeamAllowance, P0)
                    DrawMarkings(BSideWaist, P0)
                Case Else
                    ' Closure 11 marks the side seam; every other closure draws it as an outline.
                    If udtStyle.LClosure = 11 Then
                        DrawMarkings(BSideWaist, SsTopPt)
                    Else
                        AddLineBP(BSideWaist, SsTopPt)
                    End If
            End Select
            ' Side panel top edge from the side-seam top to the RDart1 leg top.
            AddLineBP(SsTopPt, RDartMidPt)
            Select Case udtStyle.LWaist
                Case 3, 7
                    BMidPt.X = RDartMidPt.X 'y value of BSideYokeLength and LDartMidPt used as still correct
                    DrawMarkings(SsMidPt, BMidPt)
            End Select
            'line for LH Dart
            AddLineBP(RDart1, RDartMidPt)
            ' Back to main layer 112 and colLBack.
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
        End If 'Test Utility Closure
    End Sub
    ''' <summary>
    ''' Draws the front waistband as a separate strip on layer 109 in colLSFront and labels it; the
    ''' waist edge is an outline rather than a marking, no closure-13 shift is applied, and the
    ''' layer is left set when the Sub returns.
    ''' </summary>
    Friend Sub DrawDetachedFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d)
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        ' Resets FExtension so the closure-2 lines and the CF mid point below sit at X offset 0.
        FExtension = 0
        'Waistband Strip Piece
        'Choose correct CfTopPt for Waistband/Facing/No Waist piece etc
        'lowering front
        Select Case udtStyle.LWaist
            Case 3 'Waistband
                dWaistHeight = (udtSetting.WaistbandWidth * 2)
            Case 7 'Yolked/Pocketed
                dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
            Case Else
        End Select
        ' Only a differing drop takes the turned construction; the rest mirrors the attached front
        ' casing.
        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 7 'Yolked or Pocketed
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                Case 2 'Facing
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            ' Same mirrored fitted-facing construction as the attached front
                            ' casing.
                            dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case Else
            End Select
        Else
            ' Equal drops: straight dWaistHeight offsets in Y.
            SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                Case 7 'Yoke
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                Case 2
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            ' Reflects FFacingPt's Y about the side waist and levels CfTopPt to
                            ' it.
                            SsTopPt.X = FFacingPt.X : SsTopPt.Y = FFacingPt.Y + ((FSideWaist.Y - FFacingPt.Y) * 2)
                            CfTopPt.Y = SsTopPt.Y
                    End Select
                Case Else
            End Select
        End If
        ' Closure 2 with equal drops: a top line to X = FExtension (0) and a vertical line at that
        ' X down to the CF waist Y.
        If udtSetting.CfDrop = udtSetting.SsDrop Then
            Select Case udtStyle.LClosure
                Case Is = 2
                    dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                    AddLineBP(CfTopPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfTopPt.Y
                    dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                    AddLineBP(dpP0, dpP1)
            End Select
        End If
        'marking line for front cf edge? Not required for waistband
        AddLineBP(CfWaistPt, FSideWaist)
        ' The strip outline is the waist edge, the side edge, the top edge, the optional mid
        ' marking and the CF edge, in that order.
        AddLineBP(FSideWaist, SsTopPt)
        AddLineBP(CfTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case 3, 7
                'Yoke or Pocketed Waistband at centre front
                DrawMarkings(CfMidPt, SsMidPt)
        End Select
        AddLineBP(CfWaistPt, CfTopPt)
        'Draw Labels
        dpP0.X = FSideWaist.X + 1 : dpP0.Y = CfTopPt.Y - 1
        ' The label point is 1 right of the side waist X and 1 below the top Y; the piece name is
        ' set just before DrawText is called on layer 109.
        gsPieceName = "Front Waistband"
        DrawText(dpP0, 109)
    End Sub
    ''' <summary>
    ''' Back waistband strip on layer 113 in colLSBack, labelled like the front; a Side Placket
    ''' offsets the side edge by the single-ButtonWidth SeamAllowance, e.g. 1.75.
    ''' </summary>
    Friend Sub DrawDetachedBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d)
        Dim SeamAllowance As Double
        If udtStyleText.LStyle = "Side Placket" Then SeamAllowance = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        'Waistband Strip Piece
        'Choose correct CfTopPt for Waistband/Facing/No Waist piece etc
        'lowering back
        Select Case udtStyle.LWaist
            Case 3 'Waistband
                dWaistHeight = (udtSetting.WaistbandWidth * 2)
            Case 7 'Yolked/Pocketed
                dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)
            Case Else
        End Select
        ' A differing back drop takes the turned construction with the back's turn signs; WildCut
        ' is not tested here.
        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)

            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                Case 7 'Yolked or Pocketed
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                Case 2 'Facing
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            ' Same mirrored fitted-facing construction, using the CB waist and
                            ' BFacingPt.
                            dpP0.X = CbWaistPt.X : dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                            LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                            LegLength = LINELENGTH(dpP0, BFacingPt)
                            Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case Else
            End Select
        Else
            ' Equal drops: straight dWaistHeight offsets in Y.
            SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X : CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + (dWaistHeight / 2)
                    CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + (dWaistHeight / 2)
                Case 7 'Yoke
                    SsMidPt.X = BSideWaist.X : SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X : CbMidPt.Y = CbWaistPt.Y + 0.5
                Case 2 'Facing
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            ' Reflects BFacingPt's Y about the side waist and levels CbTopPt to
                            ' it.
                            SsTopPt.X = BFacingPt.X : SsTopPt.Y = BFacingPt.Y + ((BSideWaist.Y - BFacingPt.Y) * 2)
                            CbTopPt.Y = SsTopPt.Y
                    End Select
                Case Else
            End Select
        End If

        ' The waist edge is an outline, since the strip is a piece of its own.
        AddLineBP(CbWaistPt, BSideWaist)
        Select Case udtStyleText.LStyle
            Case Is = "Side Placket"
                ' Side Placket: outline from the +SeamAllowance waist point to SsTopPt, a
                ' half-width marking, and a marking from the side waist to the full-width top
                ' point; SsTopPt itself is not shifted in this Sub.
                dpP0.X = BSideWaist.X + SeamAllowance : dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, SsTopPt)
                Locate(SsTopPt, CbTopPt, SeamAllowance / 2, P0)
                dpP1.X = BSideWaist.X + (SeamAllowance / 2) : dpP1.Y = BSideWaist.Y
                DrawMarkings(P0, dpP1)
                Locate(SsTopPt, CbTopPt, SeamAllowance, P0)
                DrawMarkings(BSideWaist, P0)
            Case Else
                ' Closure 11 marks the side seam; every other closure draws it as an outline.
                If udtStyle.LClosure = 11 Then
                    DrawMarkings(BSideWaist, SsTopPt)
                Else
                    AddLineBP(BSideWaist, SsTopPt)
                End If
        End Select

        ' Top edge, then the mid marking for waistband and yoke, then the CB edge.
        AddLineBP(CbTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case 3, 7
                'Yoke or Pocketed Waistband at centre back
                'no back CF overlap - line break for CB edge
                DrawMarkings(CbMidPt, SsMidPt)
            Case Else
        End Select
        AddLineBP(CbWaistPt, CbTopPt)

        'Draw Labels
        dpP0.X = CbWaistPt.X + 1 : dpP0.Y = CbTopPt.Y - 1
        ' The label point is 1 right of the CB waist X and 1 below the top Y, drawn on layer 113.
        gsPieceName = "Back Waistband"
        DrawText(dpP0, 113)
    End Sub
    ''' <summary>
    ''' Front casing for a pocketed waist: the same top-point construction as the attached front
    ''' casing but with no utility branch or style-specific side seam. For LWaist 7 it adds a second
    ''' marking 0.5 above the waist.
    ''' </summary>
    Friend Sub DrawPocketCasing(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim PlacketWidth As Double
        ' Side Placket takes the doubled button-width formula, e.g. 2.5; otherwise closures 7 and
        ' 13 use 2 and any other closure leaves 0.
        If udtStyleText.LStyle = "Side Placket" Then
            PlacketWidth = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
        Else
            Select Case udtStyle.LClosure
                Case Is = 7, 13
                    PlacketWidth = 2
                Case Else
            End Select
        End If

        'Choose correct CfTopPt for Waistband/Facing/No Waist piece etc
        Select Case udtStyle.LWaist
            Case 3 'Waistband
                dWaistHeight = (udtSetting.WaistbandWidth * 2)
            Case 7 'Yolked/Pocketed
                dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
            Case 2 'Facing
                dWaistHeight = udtSetting.FacingWidth
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
            Case Else
        End Select
        ' Only a differing drop takes the turned construction.
        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case 3 'Waistband
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case 7 'Yolked or Pocketed
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                Case 2 'Facing
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            ' Same mirrored fitted-facing construction as the attached front
                            ' casing.
                            dpP0.X = CfWaistPt.X : dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case Else
            End Select
        Else
            SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X : CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                ' In the straight case waistband and yoke share half-depth mid points, e.g. 1.0
                ' for a 2.0 yoke, unlike the fixed 0.5 the attached front casing uses for a yoke.
                Case 3, 7 'Waistband/Yoke
                    SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + (dWaistHeight / 2)
                    CfMidPt.X = CfWaistPt.X + FExtension : CfMidPt.Y = CfWaistPt.Y + (dWaistHeight / 2)
                Case 2 'Facing
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            ' Reflects FFacingPt's Y about the side waist and levels CfTopPt to
                            ' it.
                            SsTopPt.X = FFacingPt.X : SsTopPt.Y = FFacingPt.Y + ((FSideWaist.Y - FFacingPt.Y) * 2)
                            CfTopPt.Y = SsTopPt.Y
                    End Select
                Case Else
            End Select
        End If
        ' Closure 13 shifts SsTopPt by -PlacketWidth, which is the button-derived width when the
        ' style is Side Placket and 2 otherwise.
        Select Case udtStyle.LClosure
            Case Is = 13
                Locate(SsTopPt, CfTopPt, -PlacketWidth, SsTopPt)
        End Select
        'Line at centre front - Waist to CF Waist reference Pt
        DrawMarkings(CfWaistPt, FSideWaist)
        ' Front waist length recorded after the waist marking, as in the attached front casing.
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        ' Closure 11 marks the side seam; every other closure draws it as an outline.
        If udtStyle.LClosure = 11 Then
            DrawMarkings(FSideWaist, SsTopPt)
        Else
            AddLineBP(FSideWaist, SsTopPt)
        End If
        AddLineBP(CfTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            ' A waistband gets a single mid marking.
            Case 3
                'Yoke or Pocketed Waist at Centre Front edge
                DrawMarkings(CfMidPt, SsMidPt)
            ' A yoke gets the mid marking and then a second marking 0.5 above both waist points,
            ' which overwrites SsMidPt and CfMidPt with straight Y offsets.
            Case 7
                DrawMarkings(CfMidPt, SsMidPt)
                'Mark under pocket
                SsMidPt.X = FSideWaist.X : SsMidPt.Y = FSideWaist.Y + 0.5
                CfMidPt.X = CfWaistPt.X : CfMidPt.Y = CfWaistPt.Y + 0.5
                DrawMarkings(CfMidPt, SsMidPt)
        End Select
        AddLineBP(CfWaistPt, CfTopPt)
    End Sub
    ''' <summary>
    ''' Two casing-edge markings across the front from X 0 to -FChest, centred on Y -2 and
    ''' CasingWidth + 0.25 apart; CasingWidth 1 gives Y -2.625 and -1.375.
    ''' </summary>
    Friend Sub DrawFrontWaistCasing(ByVal FChest As Double)
        dpP0.X = 0 : dpP0.Y = -2 - ((udtSetting.CasingWidth + 0.25) / 2)
        dpP1.X = -FChest : dpP1.Y = -2 - ((udtSetting.CasingWidth + 0.25) / 2)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = 0 : dpP0.Y = -2 + ((udtSetting.CasingWidth + 0.25) / 2)
        dpP1.X = -FChest : dpP1.Y = -2 + ((udtSetting.CasingWidth + 0.25) / 2)
        DrawMarkings(dpP0, dpP1)
    End Sub
    ''' <summary>
    ''' Same pair of markings on the back, from X -gdBodyWidth to -(gdBodyWidth - BChest);
    ''' gdBodyWidth 20 and BChest 9 give X -20 to -11, a run of BChest.
    ''' </summary>
    Friend Sub DrawBackWaistCasing(ByVal BChest As Double)
        dpP0.X = -gdBodyWidth : dpP0.Y = -2 - ((udtSetting.CasingWidth + 0.25) / 2)
        dpP1.X = -(gdBodyWidth - BChest) : dpP1.Y = -2 - ((udtSetting.CasingWidth + 0.25) / 2)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -gdBodyWidth : dpP0.Y = -2 + ((udtSetting.CasingWidth + 0.25) / 2)
        dpP1.X = -(gdBodyWidth - BChest) : dpP1.Y = -2 + ((udtSetting.CasingWidth + 0.25) / 2)
        DrawMarkings(dpP0, dpP1)
    End Sub
    ''' <summary>
    ''' Draws a 2-wide button placket on the front side seam from the hip up to the casing top. Here
    ''' any LWaist other than 3 or 7 sets the depth to 0, so the placket then stops at the waist.
    ''' </summary>
    Friend Sub FrontSideButtonClosure(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim PlacketWidth As Double = 2
        Select Case udtStyle.LWaist
            Case 3 'Waistband
                dWaistHeight = (udtSetting.WaistbandWidth * 2)
            Case 7 'Yolked/Pocketed
                dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
            Case Else
                dWaistHeight = 0
        End Select

        ' Default side top straight up dWaistHeight in Y, kept when the drops match and the sweep
        ' is not 2.
        SsTopPt.X = FSideWaist.X : SsTopPt.Y = FSideWaist.Y + dWaistHeight
        Dim PlacketTopPt As Point2d, PlacketWaistPt As Point2d
        ' A differing drop or HemlineSweep 2 turns the side top off the waistline and places both
        ' placket points by Locate at -PlacketWidth from the side points, measured toward CfTopPt
        ' and CfWaistPt.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Locate(SsTopPt, CfTopPt, -PlacketWidth, PlacketTopPt)
            Locate(FSideWaist, CfWaistPt, -PlacketWidth, PlacketWaistPt)
        Else
            ' Straight case: the placket points are 2 left of the side waist, e.g. X -10 gives
            ' -12, at the top and waist heights.
            PlacketTopPt.X = FSideWaist.X - PlacketWidth : PlacketTopPt.Y = FSideWaist.Y + dWaistHeight
            PlacketWaistPt.X = FSideWaist.X - PlacketWidth : PlacketWaistPt.Y = FSideWaist.Y
        End If

        Dim PlacketHipPt As Point2d
        ' HemlineSweep 2 places the placket hip point with a Locate and a +gdRAngle turn from the
        ' side hip; otherwise it is straight below the placket waist point at the hip Y.
        If udtStyle.HemlineSweep = 2 Then
            Locate(FSideHip, FSideWaist, PlacketWidth, PlacketHipPt)
            LinePt(FSideHip, PlacketHipPt, PlacketWidth, gdRAngle, PlacketHipPt)
        Else
            PlacketHipPt.X = PlacketWaistPt.X : PlacketHipPt.Y = FSideHip.Y
        End If
        ' Placket outline: its outer edge from top to waist and waist to hip, then the hip line
        ' back to the side seam and the top line; the side seam itself is not drawn here.
        AddLineBP(PlacketWaistPt, PlacketTopPt)
        AddLineBP(PlacketHipPt, PlacketWaistPt)
        AddLineBP(FSideHip, PlacketHipPt)
        AddLineBP(SsTopPt, PlacketTopPt)
    End Sub
    ''' <summary>
    ''' Back counterpart with a 4-wide placket on the +X side; it draws the outer edge as one
    ''' outline and adds markings halfway between the side seam and the placket edge.
    ''' </summary>
    Friend Sub BackSideButtonClosure(ByVal CbWaistPt As Point2d, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim PlacketWidth As Double = 4
        Select Case udtStyle.LWaist
            Case 3 'Waistband
                dWaistHeight = (udtSetting.WaistbandWidth * 2)
            Case 7 'Yolked/Pocketed
                dWaistHeight = (udtSetting.WaistbandWidth + 0.5)
            Case Else
                dWaistHeight = 0
        End Select

        SsTopPt.X = BSideWaist.X : SsTopPt.Y = BSideWaist.Y + dWaistHeight
        Dim PlacketTopPt As Point2d, PlacketWaistPt As Point2d
        ' A differing back drop or HemlineSweep 2 turns the side top with -gdRAngle and places the
        ' placket points at -4 along the top and waist lines.
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Locate(SsTopPt, CbTopPt, -PlacketWidth, PlacketTopPt)
            Locate(BSideWaist, CbWaistPt, -PlacketWidth, PlacketWaistPt)
        Else
            ' Straight case: the top point is 4 right of the side waist in X, while the waist
            ' point still comes from Locate toward CbWaistPt.
            PlacketTopPt.X = BSideWaist.X + PlacketWidth : PlacketTopPt.Y = BSideWaist.Y + dWaistHeight
            Locate(BSideWaist, CbWaistPt, -PlacketWidth, PlacketWaistPt)
        End If
        Dim PlacketHipPt As Point2d
        ' HemlineSweep 2 turns the placket hip point with -gdRAngle; otherwise it sits straight
        ' below the placket waist point at the hip Y.
        If udtStyle.HemlineSweep = 2 Then
            Locate(BSideHip, BSideWaist, PlacketWidth, PlacketHipPt)
            LinePt(BSideHip, PlacketHipPt, PlacketWidth, -gdRAngle, PlacketHipPt)
        Else
            PlacketHipPt.X = PlacketWaistPt.X : PlacketHipPt.Y = BSideHip.Y
        End If
        ' One outline from the placket hip to its top, and the hip line back to the side seam.
        AddLineBP(PlacketHipPt, PlacketTopPt)
        AddLineBP(BSideHip, PlacketHipPt)
        'next line P0 & P1 may have to be reversed if tailor wants to see BSs Placket
        LocateMid(PlacketHipPt, BSideHip, P0)
        LocateMid(BSideWaist, PlacketWaistPt, P1)
        LocateMid(SsTopPt, PlacketTopPt, P2)
        ' P0, P1 and P2 are the midpoints between the side seam and the placket edge at hip, waist
        ' and top; the two markings join hip to waist and top to waist.
        DrawMarkings(P0, P1)
        DrawMarkings(P2, P1)
        ' A top line closes the placket at the casing top.
        AddLineBP(SsTopPt, PlacketTopPt)
    End Sub
    ''' <summary>
    ''' Draws a side-seam placket on the front from the waist to the hem, with an outer outline, a
    ''' centre marking and hem closing lines; its width is two button widths plus 0.375 plus the
    ''' seam allowance.
    ''' </summary>
    Friend Sub FrontSideseamPlacket(ByVal FSideWaist As Point2d, ByVal FSideHem As Point2d)
        Dim FPlacketHem As Point2d
        Dim FPlacketLine As Point2d
        Dim PlacketWidth As Double = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
        ' Garment type 6 tests PantsHemline and every other type tests HemlineTreatment; a
        ' positive value uses SeamAll as the hem allowance, otherwise HemWidth is used.
        Select Case giGarmentType
            Case 6
                If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
            Case Else
                If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        End Select
        ' The placket's waist corner is PlacketWidth left of the side waist, e.g. -10 - 2.5 =
        ' -12.5.
        FPlacketLine.X = FSideWaist.X - PlacketWidth : FPlacketLine.Y = FSideWaist.Y
        ' LWaist 1 or 8, or garment type 2, closes the placket top with a waist line across it.
        Select Case udtStyle.LWaist
            Case 1, 8
                AddLineBP(FPlacketLine, FSideWaist)
        End Select
        If giGarmentType = 2 Then AddLineBP(FPlacketLine, FSideWaist)
        ' The hem corner uses a Locate from the side hem toward the side waist and a +gdRAngle
        ' turn by the same width.
        Locate(FSideHem, FSideWaist, PlacketWidth, FPlacketHem)
        LinePt(FSideHem, FPlacketHem, PlacketWidth, gdRAngle, FPlacketHem)
        AddLineBP(FPlacketLine, FPlacketHem)
        ' The centre marking runs from the half-width point at the waist to the midpoint of the
        ' hem edge.
        dpP0.X = FSideWaist.X - (PlacketWidth / 2) : dpP0.Y = FSideWaist.Y
        LocateMid(FSideHem, FPlacketHem, dpP1)
        DrawMarkings(dpP0, dpP1)
        ' Briefs always close the hem edge; other styles close it only with a CF extension, a hem
        ' treatment or HemlineSweep 2.
        Select Case udtStyleText.LStyle
            Case Is = "Briefs"
                AddLineBP(FSideHem, FPlacketHem)
            Case Else
                If udtSetting.CfExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then AddLineBP(FSideHem, FPlacketHem)
                If udtSetting.CfExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
                    'Straight Sweep sideseam curve on hemline
                    If udtSetting.CfExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
                        ' The hem seam is drawn at X = FSideHem.X - PlacketWidth - SeamAll, e.g.
                        ' -10 - 2.5 - 0.625 = -13.125, going HemAllowance down from the hem, then
                        ' across at that Y back to the side hem X.
                        dpP0.X = FSideHem.X - PlacketWidth - udtSetting.SeamAll : dpP0.Y = FSideHem.Y
                        dpP1.X = FSideHem.X - PlacketWidth - udtSetting.SeamAll : dpP1.Y = FSideHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = FSideHem.X : dpP0.Y = FSideHem.Y - HemAllowance
                        dpP1.X = FSideHem.X - PlacketWidth - udtSetting.SeamAll : dpP1.Y = FSideHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Back counterpart of FrontSideseamPlacket: the placket lies on the +X side, the hem corner
    ''' uses -gdRAngle, and CbExtension takes the place of CfExtension.
    ''' </summary>
    Friend Sub BackSideseamPlacket(ByVal BSideWaist As Point2d, ByVal BSideHem As Point2d)
        Dim BPlacketHem As Point2d
        Dim BPlacketLine As Point2d
        Dim PlacketWidth As Double = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
        ' Same hem allowance choice as the front placket.
        Select Case giGarmentType
            Case 6
                If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
            Case Else
                If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        End Select
        ' The waist corner is PlacketWidth right of the side waist, e.g. -20 + 2.5 = -17.5.
        BPlacketLine.X = BSideWaist.X + PlacketWidth : BPlacketLine.Y = BSideWaist.Y
        Locate(BSideHem, BSideWaist, PlacketWidth, BPlacketHem)
        LinePt(BSideHem, BPlacketHem, PlacketWidth, -gdRAngle, BPlacketHem)
        Select Case udtStyle.LWaist
            Case 1, 8
                AddLineBP(BPlacketLine, BSideWaist)
        End Select
        If giGarmentType = 2 Then AddLineBP(BPlacketLine, BSideWaist)
        ' The outer placket outline runs from the waist corner to the hem corner.
        AddLineBP(BPlacketLine, BPlacketHem)
        ' The centre marking runs from the half-width waist point to the midpoint of the hem edge.
        dpP0.X = BSideWaist.X + (PlacketWidth / 2) : dpP0.Y = BSideWaist.Y
        LocateMid(BSideHem, BPlacketHem, dpP1)
        DrawMarkings(dpP0, dpP1)
        Select Case udtStyleText.LStyle
            Case Is = "Briefs"
                AddLineBP(BSideHem, BPlacketHem)
            Case Else
                ' The hem edge is closed with a CB extension, a hem treatment or HemlineSweep 2;
                ' Briefs close it in every case.
                If udtSetting.CbExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then AddLineBP(BSideHem, BPlacketHem)
                If udtSetting.CbExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
                    'Straight Sweep sideseam curve on hemline
                    dpP0.X = BSideHem.X + PlacketWidth + udtSetting.SeamAll : dpP0.Y = BSideHem.Y
                    dpP1.X = dpP0.X : dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BSideHem.X : dpP0.Y = BSideHem.Y - HemAllowance
                    dpP1.X = BSideHem.X + PlacketWidth + udtSetting.SeamAll : dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select
    End Sub
End Module
