' Computes where the front and back pant legs end at hem level, meaning the side-seam and inseam
' points, and draws the front hemline with its allowances. SlackFrontPantLength may change the leg
' style. It then places the inseam end from the finished length, finds the side seam at the same
' level and stores the side-seam length in gdPantSsLength. SlackBackPantLength, or
' BoyfriendBackPantLength after BoyfriendFrontPantLength, reuses that length so the two side seams
' match, so the front routine must run first. The Private fields hold dimensions and scratch
' points that every routine overwrites. Y falls away from the waist toward 0.
Partial Module modPantLengths

    Private bReturnVal As Boolean

    ''' <summary>
    ''' Leg dimensions shared across routines. The Slack routines pass most of them to
    ''' GetPantDimensions, GetHip receives FHip and BHip, and DrawPantsFrontHemline sets
    ''' HemAllowance and later reads FGrain and FHem.
    ''' </summary>
    Private HemAllowance, FCrotchExt, BCrotchExt, LegLength, DartAngle, dAngle, _
            BGrain, FGrain, FHem, BHem, FWaist, BWaist, Crotch, SDart, FHip, BHip As Double

    ''' <summary>
    ''' The named body points come through GetPantDimensions and may be shifted for wrap pants. dpP0
    ''' to dpP2 and P0 to P2 are scratch values that each routine overwrites, so they carry nothing
    ''' between calls.
    ''' </summary>
    Private FMidCrotch, BMidCrotch, FMidHip, BMidHip, CfWaistPt, CbWaistPt, MidFlarePt, _
            dpP0, dpP1, dpP2, P0, P1, P2, Int1, _
            FSideWaist, BSideWaist, FSideHip, BSideHip, MidHem, MidKnee, FCrotchPt, _
            BCrotchPt, DartPt1 As Point2D

    Private FDart, BDart As Double

    ''' <summary>
    ''' Returns the front hem-level side-seam point in Ss and the inseam point in Inseam. It also
    ''' stores the front side-seam length that the back routines need.
    ''' </summary>
    Friend Sub SlackFrontPantLength(ByRef Ss As Point2D, ByRef Inseam As Point2D)
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist,
            FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
            FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
            FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Short legs that end near or above the knee lose leg styles 1 and 3 and become Tapered
        ' (2), unless the style is Culottes or Pegged.
        If udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth + 5) _
                    AndAlso udtStyleText.LStyle <> "Culottes" And udtStyleText.LStyle <> "Pegged" Then
            Select Case udtStyle.PantLegStyle
                Case 1, 3
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                Case Else
            End Select
        End If

        ' Style 5 needs a length within 3 of the inseam; anything shorter falls back to Tapered.
        If udtSetting.PantsFinLength < (giInseam - 3) Then
            Select Case udtStyle.PantLegStyle
                Case 5
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                Case Else
            End Select
        End If

        Select Case udtStyle.PantLegStyle
            Case 2
                ' The inseam line starts 0.75 inside the crotch extension and runs toward the
                ' hem-width inseam X at Y = 0. The crotch extension is subtracted from the
                ' finished length along it.
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + (FHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                ' P2 shares Inseam's Y, so Inseam-P2 is the horizontal hem level that FindInt
                ' crosses with the side-seam line P0-P1.
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                ' The side seam starts one unit below hip depth, raised by SsDrop.
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - (FHem / 2)
                P1.Y = 0
                FindInt(Inseam, P2, P0, P1, Ss)
                ' After the intersection only Y is kept; X is reset so the hem is FHem wide and
                ' centred on the grain. For example, FSideHip.X 0, FGrain 5 and FHem 8 give Ss.X 1
                ' and Inseam.X 9.
                Inseam.X = FSideHip.X + FGrain + (FHem / 2)
                Ss.X = FSideHip.X + FGrain - (FHem / 2)
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call GetHip(FHip, BHip)
                    ' Wrap pants push the side seam outward by half the hip. For example,
                    ' FSideHip.X -3 and FHip 10 give -8. FSideWaist and P0 follow so the stored
                    ' length uses the moved seam.
                    FSideHip.X = -(System.Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                    P0.X = FSideHip.X
                End If
                ' The length is measured from the seam's start, P0, so the back piece can be given
                ' the same side-seam length.
                gdPantSsLength = LINELENGTH(P0, Ss)
            Case 1, 3, 5
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + (FHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - FCrotchExt, Inseam)
                ' For styles 1, 3 and 5 the side seam starts at the knee, KneeCir outside the
                ' hem's side X, so the leg narrows from knee to hem.
                P0.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                P0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - (FHem / 2)
                P1.Y = 0
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                FindInt(Inseam, P2, P0, P1, Ss)
                Inseam.X = FSideHip.X + FGrain + (FHem / 2)
                Ss.X = FSideHip.X + FGrain - (FHem / 2)
                gdPantSsLength = LINELENGTH(P0, Ss)
            Case 4
                Dim LegLength As Double
                dpP1.X = FCrotchExt - 0.5
                dpP1.Y = (FCrotchPt.Y - (FCrotchExt / 2))
                dpP2.X = FCrotchExt - 0.75
                dpP2.Y = FCrotchPt.Y - FCrotchExt
                ' LegLength here is the length of the crotch curve arc through the three points,
                ' which replaces the straight FCrotchExt deduction used by the other styles.
                LegLength = LENGTHOFARC(FCrotchPt, dpP1, dpP2)
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FCrotchExt - 0.75
                dpP1.Y = 0
                ' Both ends share X, so this inseam line is vertical.
                Locate(dpP0, dpP1, udtSetting.PantsFinLength - LegLength, Inseam)
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                ' Ss is set directly at the side-hip X and the inseam level, making the side seam
                ' vertical; the FindInt inputs above are not used in this case.
                Ss.X = FSideHip.X
                Ss.Y = Inseam.Y
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call GetHip(FHip, BHip)
                    FSideHip.X = -(System.Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                gdPantSsLength = LINELENGTH(P0, Ss)
        End Select

    End Sub

    ''' <summary>
    ''' Mirrors the front routine on the back. Ss is placed by gdPantSsLength, so
    ''' SlackFrontPantLength must run first, and any leg style it changed applies here too.
    ''' </summary>
    Friend Sub SlackBackPantLength(ByRef Ss As Point2D, ByRef Inseam As Point2D)
        Call GetPantDimensions(CfWaistPt, CbWaistPt,
                    FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
                    FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain,
                    FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Select Case udtStyle.PantLegStyle
            Case 2
                dpP0.X = BSideHip.X
                dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2)
                dpP1.Y = 0
                ' The back side seam gets the front side-seam length instead of a length computed
                ' from the finished length.
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                ' The back inseam line runs from the crotch point, BCrotchExt beyond body width on
                ' the negative side, to the hem's inseam X at Y = 0.
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - (BHem / 2)
                P1.Y = 0
                FindInt(Ss, P2, P0, P1, Inseam)
                ' The back hem is BHem wide and centred on BSideHip.X - BGrain. Here the inseam is
                ' the more negative end.
                Inseam.X = BSideHip.X - BGrain - (BHem / 2)
                Ss.X = BSideHip.X - BGrain + (BHem / 2)
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call GetHip(FHip, BHip)
                    ' Unlike the front, the back side seam moves toward zero. For example,
                    ' BSideHip.X -12 and BHip 10 give -7.
                    BSideHip.X = -(System.Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
            Case 1, 3, 5
                ' Like the front, the seam starts at the knee, KneeCir in from the hem's side X.
                dpP0.X = BSideHip.X - BGrain + (BHem / 2) - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2)
                dpP1.Y = 0
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - (BHem / 2)
                P1.Y = 0
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = BSideHip.X - BGrain - (BHem / 2)
                Ss.X = BSideHip.X - BGrain + (BHem / 2)
            Case 4
                ' The back side seam is vertical. Its start uses the front waist's Y.
                dpP0.X = BSideHip.X
                dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                dpP1.X = BSideHip.X
                dpP1.Y = 0
                Locate(dpP0, dpP1, gdPantSsLength, Ss)
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                ' The inseam is vertical at one unit inside the crotch extension. Its X is
                ' reapplied after FindInt.
                P0.X = -(gdBodyWidth + BCrotchExt - 1)
                P0.Y = FSideWaist.Y - Crotch
                P1.X = -(gdBodyWidth + BCrotchExt - 1)
                P1.Y = 0
                FindInt(Ss, P2, P0, P1, Inseam)
                Inseam.X = -(gdBodyWidth + BCrotchExt - 1)
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call GetHip(FHip, BHip)
                    BSideHip.X = -(System.Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Boyfriend front. The ByVal parameters shadow the module fields of the same names, so those
    ''' fields are left unchanged.
    ''' </summary>
    Friend Sub BoyfriendFrontPantLength(ByRef Ss As Point2D, ByRef Inseam As Point2D, ByVal FSideHip As Point2D, ByVal FHem As Double, ByVal FCrotchExt As Double, ByVal FCrotchPt As Point2D)
        Dim LegLength As Double
        dpP1.X = FCrotchExt - 0.5
        dpP1.Y = (FCrotchPt.Y - (FCrotchExt / 2))
        dpP2.X = FCrotchExt - 0.75
        dpP2.Y = FCrotchPt.Y - FCrotchExt
        ' The crotch arc is subtracted from the finished length, as in straight leg style 4.
        LegLength = LENGTHOFARC(FCrotchPt, dpP1, dpP2)
        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = FCrotchPt.Y - FCrotchExt
        dpP1.X = FCrotchExt - 0.75
        dpP1.Y = 0
        Locate(dpP0, dpP1, udtSetting.PantsFinLength - LegLength, Inseam)
        Ss.X = FSideHip.X
        Ss.Y = Inseam.Y
        ' The hem runs from the side-hip X outward by FHem, level with the inseam.
        Inseam.X = Ss.X + FHem
        ' The stored side-seam length is one unit shorter than the hip-to-hem distance; the back
        ' routine uses it as given.
        gdPantSsLength = LINELENGTH(FSideHip, Ss) - 1
    End Sub

    ''' <summary>
    ''' Boyfriend back. It needs gdPantSsLength from BoyfriendFrontPantLength.
    ''' </summary>
    Friend Sub BoyfriendBackPantLength(ByRef Ss As Point2D, ByRef Inseam As Point2D, ByVal BSideHip As Point2D, ByVal BHem As Double,
                                       ByVal BSideWaist As Point2D)
        dpP0.X = BSideHip.X
        ' This equals hip depth plus one below the waist, raised by SsDrop.
        dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1 - udtSetting.SsDrop)
        dpP1.X = BSideHip.X
        dpP1.Y = 0
        Locate(dpP0, dpP1, gdPantSsLength, Ss)
        Ss.X = BSideHip.X
        ' The inseam sits BHem toward the negative side, level with Ss.
        Inseam.X = Ss.X - BHem
        Inseam.Y = Ss.Y
    End Sub

    ''' <summary>
    ''' Draws the front hemline and its seam and hem allowances. It reads module fields FGrain and
    ''' FHem, so it relies on values left by a prior Slack routine call.
    ''' </summary>
    Friend Sub DrawPantsFrontHemline(ByVal Ss As Point2D, ByVal FSideHip As Point2D, ByVal FSideWaist As Point2D, ByVal Inseam As Point2D)
        Dim dAllow As Point2D
        Dim FrontSeamAllow As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' Side Placket widens the side allowance. For example, ButtonWidth 0.75 and
                ' SeamAll 0.625 give 1.5 + 0.375 + 0.625 = 2.5.
                FrontSeamAllow = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
            Case Else
                FrontSeamAllow = udtSetting.SeamAll
        End Select
        ' Custom hemlines (above 0) take the plain seam allowance; the default hemline takes the
        ' hem width.
        If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        ' The knee point on the side seam is used only for hemline 13 with leg style 1.
        dAllow.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
        dAllow.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ' Both extensions are reset on every call and become 1 only on the seated-figure path.
        udtSetting.CfExtension = 0
        udtSetting.CbExtension = 0
        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel"
            Case Else
                If udtMeas.SeatedFigure And giGarmentType <> 5 Then
                    udtSetting.CfExtension = 1
                    udtSetting.CbExtension = 1
                    ' The hem is curved through its midpoint, lowered by the extension. The call
                    ' then exits, so no allowances are drawn and gdFHemline is not set.
                    Call LocateMid(Ss, Inseam, P0)
                    P0.Y = P0.Y - udtSetting.CfExtension
                    Call AddArcBP(Ss, P0, Inseam)
                    Exit Sub
                End If
        End Select

        ' Boyfriend styles with a seam allowance finish here. Without one they only record the hem
        ' length and fall through to the leg-style drawing.
        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.PantsHemline
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11, 12
                        Call AddLineBP(Ss, Inseam)
                    Case Else
                        ' The side-seam allowance edge is omitted when there is no side seam or
                        ' when the placket replaces it.
                        If udtStyleText.LStyle <> "No Ss Boyfriend" And udtStyleText.LStyle <> "Side Placket" Then
                            dpP0.X = Ss.X - FrontSeamAllow
                            dpP0.Y = Ss.Y - HemAllowance
                            dpP1.X = Ss.X - FrontSeamAllow
                            dpP1.Y = Ss.Y
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y
                        Call DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Ss.X - FrontSeamAllow
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        ' This line joins both allowance edges at the hem-allowance depth.
                        Call DrawHemlineSeam(dpP0, dpP1)
                End Select
                Exit Sub
            Else
                gdFHemline = LINELENGTH(Ss, Inseam)
            End If
        End If


        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                Select Case udtStyle.PantsHemline
                    ' Styles 1, 2 and 5 draw the line here only for the default hemline. Custom
                    ' hemlines are drawn by the later Select.
                    Case 0
                        Call DrawHemline(Ss, Inseam)
                    Case Else
                End Select
                gdFHemline = LINELENGTH(Ss, Inseam)
            Case 3
                ' Style 3 curves the hem through a point 1 inside and 0.25 below the inseam end;
                ' it does not set gdFHemline.
                dpP1.X = Inseam.X - 1
                dpP1.Y = Inseam.Y - 0.25
                Call AddArcBP(Ss, dpP1, Inseam)
            Case 4
                Select Case udtStyle.PantsHemline
                    ' A cuff is outlined at twice the cuff width below the hem, with a fold line
                    ' at one cuff width.
                    Case 14
                        Call DrawMarkings(Ss, Inseam)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - (udtSetting.PantCuffWidth * 2)
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = Inseam.X
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - (udtSetting.PantCuffWidth * 2)
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - (udtSetting.PantCuffWidth * 2)
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - (udtSetting.PantCuffWidth * 2)
                        Call AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - udtSetting.PantCuffWidth
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth
                        Call DrawHemlineSeam(dpP0, dpP1)
                    Case 13
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' For hemline 13 the side end is moved toward a point 1 + HipShape below
                        ' the side hip by FrontHemDepth before the arc is drawn to the inseam.
                        Call Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                        P2.X = Inseam.X - 0.25
                        P2.Y = Inseam.Y
                        Call AddArcBP(P1, P2, Inseam)
                    Case 2, 3, 4, 6, 7, 8, 9, 10, 11, 12 'Custom hemlines and cuffs
                        Call AddLineBP(Ss, Inseam)
                    Case Else
                        Call DrawHemline(Ss, Inseam)
                        ' With a seam allowance, the default hemline gets a hem-allowance line and
                        ' side and inseam edges. The side edge is skipped for Side Placket and the
                        ' inseam edge for No Inseam.
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - HemAllowance
                            dpP1.X = Ss.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            If udtStyleText.LStyle <> "Side Placket" Then
                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                            End If
                            If udtStyleText.LStyle <> "No Inseam" Then
                                dpP0.X = Inseam.X + udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                End Select
                ' Records the straight hem width for every style-4 hemline.
                gdFHemline = LINELENGTH(Ss, Inseam)
        End Select
        ' A second pass by hemline type. Style 4 already drew its lines above, so the arc and
        ' straight-line calls below skip it.
        Select Case udtStyle.PantsHemline
            Case 13
                Select Case udtStyle.PantLegStyle
                    Case 1
                        ' Leg style 1 moves the hem's side end toward the knee point instead of
                        ' the side hip.
                        Call Locate(Ss, dAllow, udtSetting.FrontHemDepth, P1)
                    Case Else
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        Call Locate(Ss, dpP0, udtSetting.FrontHemDepth, P1)
                End Select
                P2.X = Inseam.X - 0.25
                P2.Y = Inseam.Y
                If udtStyle.PantLegStyle <> 4 Then Call AddArcBP(P1, P2, Inseam)
            Case 1
                dpP0.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + (FHem / 2) - udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                ' The stirrup is drawn between the inner and outer knee points, each KneeCir in
                ' from the hem ends.
                Call StirrupsFront(Ss, Inseam, dpP1, dpP0)
            Case 2, 3, 4, 6, 7, 8, 9, 10, 11, 12 'Custom hemlines and cuffs
                If udtStyle.PantLegStyle <> 4 Then Call AddLineBP(Ss, Inseam)
            Case Else
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5
                        ' The default hem allowance is added only for styles 1, 2 and 5, and only
                        ' when the seam allowance is positive and the garment type is not 1.
                        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                            Call DrawPantFrontHemAllowance(Ss, Inseam, FSideHip)
                        End If
                End Select
        End Select

    End Sub
End Module
