' modSlackStyles routines of modSlackStyles.11.vb that 004 also compile (linked).
Imports CADEngineCameo.NET

Partial Module modSlackStyles

    ''' <summary>
    ''' Fills the two ByRef outputs SsAtKnee and InseamAtKnee, which are the side-seam and inseam
    ''' ends of the back knee line. The method is chosen first by PantLegStyle and then by the style
    ''' text. Ss and Inseam must already be set by the back length routine, as PullOnPantsBack does
    ''' before calling here. The module-level scratch points dpP0 and dpP1 are overwritten on the
    ''' fitted path.
    ''' </summary>
    Friend Sub GetBackKneeLine(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BCrotchPt As Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d, ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        ' KneeTmp starts as the full knee depth measured from the waist. Only the fitted,
        ' non-Boyfriend branch shortens it.
        Dim KneeTmp As Double
        'We need to find the height of the kneeline above the deepest point in order to plot it properly, as the given
        ' udtSetting.KneeDepth value is from the top of the waistband.
        KneeTmp = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2 ' Fitted, straight legs.
                Select Case udtStyleText.LStyle
                    ' Boyfriend styles measure the full knee depth from the side waist toward Ss.
                    ' The inseam end keeps Inseam's X and takes only the knee height.
                    Case "Boyfriend", "No Ss Boyfriend"
                        'Figure the height difference between the knee and the deepest point of the pant:
                        Locate(BSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' Knee depth is reduced by HipDepth + 1 because it is measured from a
                        ' lower start. For example, KneeDepth 22 and HipDepth 8 give KneeTmp = 22
                        ' - 9 = 13.
                        KneeTmp = udtSetting.KneeDepth - (udtSetting.HipDepth + 1.0#)
                        ' dpP1 is the side hip mark, 1 + HipShape below BSideHip. PullOnPantsBack
                        ' draws the same point, and the knee is measured from it toward Ss.
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
                        Locate(dpP1, Ss, KneeTmp, SsAtKnee)
                        ' dpP0 shares SsAtKnee's height at X = 0, so SsAtKnee–dpP0 is a horizontal
                        ' line at knee level. FindInt is given that line and the BCrotchPt–Inseam
                        ' line, and its result becomes InseamAtKnee.
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        FindInt(SsAtKnee, dpP0, BCrotchPt, Inseam, InseamAtKnee)
                End Select
            Case 4 ' Culottes
                Select Case udtStyleText.LStyle
                    Case "Culottes"

                        ' Culottes place the knee points directly around the grain X (BSideHip.X -
                        ' BGrain), BHem/2 + KneeCir to each side. For example, BSideHip.X 10,
                        ' BGrain 5, BHem 8 and KneeCir 1 give 10 and 0. Y is the waist minus
                        ' KneeDepth plus SsDrop.
                        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' Other leg-style-4 styles reuse the Boyfriend measurement from the side
                        ' waist.
                        Locate(BSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        Locate(BSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y

                    ' Every remaining style uses the same grain-centred formula as culottes.
                    Case Else

                        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws a dart on the front side seam centred halfway down the hip depth. The dart legs start
    ''' 1 above and 1 below the centre, so with HipDepth 8 they sit 3, 4 and 5 along the side. The
    ''' tip is set by the direction from LinePt and is then cut to the dart width from DartPt1. The
    ''' dart pieces are placed in the module-level dpP0, dpP1, DartPt1 and DartPoint.
    ''' </summary>
    Friend Sub DrawFrontHipDart(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim ThirdHip As Double
        Dim fDartWidth As Double

        ' The width is HipCir / 8, so HipCir 40 gives 5. It is the distance from DartPt1 to the
        ' tip.
        ThirdHip = udtMeas.HipCir / 8
        fDartWidth = ThirdHip
        Select Case udtStyle.WaistFit
            Case 3
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                ' DartPoint is both input and output here, so the LinePt result only sets the
                ' direction before it is replaced.
                Locate(DartPt1, DartPoint, fDartWidth, DartPoint)
                DrawDartLeg(dpP0, DartPoint)
                DrawDartLeg(dpP1, DartPoint)
                DrawDartCenter(DartPt1, DartPoint)
            ' The Case Else branches only place points. A single drawing step after the inner
            ' Select draws them, while Case 3 draws inside its own branch, so each path draws the
            ' dart once.
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend"
                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                        Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                        LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                        Locate(DartPt1, DartPoint, fDartWidth, DartPoint)
                    Case Else
                        Select Case udtStyle.LWaist
                            Case 7
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                Locate(DartPt1, DartPoint, fDartWidth, DartPoint)
                            Case Else
                                ' The curved side seam runs through FMidSideHip, 0.25 above the
                                ' hip. Points are found along that arc, and the tip direction is
                                ' taken from FSideHip with a positive angle instead of from
                                ' FSideWaist with a negative one.
                                FMidSideHip.X = FSideHip.X
                                FMidSideHip.Y = FSideHip.Y + 0.25
                                LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                                LinePt(DartPt1, FSideHip, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                Locate(DartPt1, DartPoint, fDartWidth, DartPoint)
                        End Select

                End Select

                DrawDartLeg(dpP0, DartPoint)
                DrawDartLeg(dpP1, DartPoint)
                DrawDartCenter(DartPt1, DartPoint)
        End Select
    End Sub

    ''' <summary>
    ''' This is the back counterpart of the front hip dart. The same point layout is used with
    ''' opposite angle signs.
    ''' </summary>
    Friend Sub DrawBackHipDart(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim ThirdHip As Double
        Dim BDartWidth As Double

        ThirdHip = udtMeas.HipCir / 8
        BDartWidth = ThirdHip
        ' Exits without drawing for skirts with LDarts 2 or the "Sailor" style, and for "Trouser
        ' Pleats" pants. Every other garment type falls through.
        Select Case giGarmentType
            Case 6 ' Skirt
                If udtStyle.LDarts = 2 Then
                    Exit Sub
                Else
                    Select Case udtStyleText.LStyle
                        Case "Sailor"
                            Exit Sub
                        Case Else
                    End Select
                End If
            Case 8 ' Pants
                Select Case udtStyleText.LStyle
                    Case "Trouser Pleats"
                        Exit Sub
                End Select

        End Select  '  gIGarmentType
        ' Otherwise continue, garments (pants/shorts) with 1 dart at the back.
        ' Wild Cut Slacks have a full back, but with back darts.
        If udtStyle.WildCut Then
            ' Wild-cut backs always get the straight-side dart, whatever WaistFit or style is set.
            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
            Locate(DartPt1, DartPoint, BDartWidth, DartPoint)
            DrawDartLeg(dpP0, DartPoint)
            DrawDartLeg(dpP1, DartPoint)
            DrawDartCenter(DartPt1, DartPoint)
        Else ' Other back waist types, as well as Boyfriend & Tapered style cuffs
            Select Case udtStyle.WaistFit
                Case 3
                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                    LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                    Locate(DartPt1, DartPoint, BDartWidth, DartPoint)
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(DartPt1, DartPoint)
                Case Else
                    Select Case udtStyleText.LStyle
                        Case "Boyfriend"
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                            Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                            LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                            Locate(DartPt1, DartPoint, BDartWidth, DartPoint)
                        Case Else
                            Select Case udtStyle.LWaist
                                Case 4
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                    Locate(BSideWaist, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                    LinePt(DartPt1, BSideWaist, udtSetting.HipDepth / 2, gdRAngle, DartPoint)
                                    Locate(DartPt1, DartPoint, BDartWidth, DartPoint)
                                Case Else
                                    BMidSideHip.X = BSideHip.X
                                    BMidSideHip.Y = BSideHip.Y + 0.25
                                    LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                                    LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                                    LocatePtArc(BSideWaist, BMidSideHip, BSideHip, udtSetting.HipDepth / 2, DartPt1)
                                    ' On the curved back side, the angle sign is negative, the
                                    ' reverse of the front curved case.
                                    LinePt(DartPt1, BSideHip, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                    Locate(DartPt1, DartPoint, BDartWidth, DartPoint)
                            End Select

                    End Select

                    ' This step draws whichever points the inner Case Else branches placed.
                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(DartPt1, DartPoint)
            End Select  ' udtStyle.WaistFit)
        End If ' gudtStyle.WildCut
    End Sub

End Module
