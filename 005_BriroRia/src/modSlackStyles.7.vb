' Drafts slack patterns that have no side seam, so the front and back become one piece joined
' along the side line. NoSideseamElasticSlacksFront draws the front on layer 108. It saves its hem
' points in the globals gdpFSsAtHem, gdpFInseam and gdpFInseamAtHem, then calls
' NoSideseamElasticSlacksBack. Each back routine draws on layer 112, uses those saved front points
' to rotate or shift the back against the front, and finally moves every layer-112 entity onto
' layer 108. NoSideseamDartedSlacksBack also reads gdpFSsAtHem, so a front routine that sets it
' must run first. The point and length variables such as dpP0, P0 and LegLength are shared module
' state, reused as scratch within each routine.
Partial Module modSlackStyles

    Friend Sub NoSideseamDartedSlacksBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
        FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, _
        FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        ' Hemline styles above 0 other than 3 fold up only a seam allowance; style 0, 3 or a
        ' negative value uses the full hem width.
        If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        Dim BWLev As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' Elastic waists (8) get gathering darts, a plain waist (4) gets a straight line and
        ' records the back waist length, and any other waist uses the dart count; a count outside
        ' 1 to 3 draws no back waist here.
        Select Case udtStyle.LWaist
            Case 8
                If Not udtStyle.WildCut Then
                    DrawElasticPantBackDarts(BSideWaist)
                Else
                    DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                End If
            Case 4
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        If Not udtStyle.WildCut Then
                            DrawOneBackPantDart()
                        Else
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        End If
                    Case 2
                        If Not udtStyle.WildCut Then
                            DrawTwoBackPantDarts()
                        Else
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        End If
                    Case 3
                        If Not udtStyle.WildCut Then
                            DrawThreeBackPantDarts(BSideWaist)
                        Else
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        End If
                End Select
        End Select
        ' The wild cut draws a straight 2-inch side segment down from the waist and marks the rest
        ' to the hip; otherwise the side is an arc through the hip, a point 0.25 above it, and the
        ' waist.
        If udtStyle.WildCut Then
            Locate(BSideHip, BSideWaist, 2.0#, P0)
            AddLineBP(BSideWaist, P0)
            DrawMarkings(BSideHip, P0)
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' P0 and P1 sit on that arc at 2.0 and 2.25, so the short arc from the waist through
            ' P1 to P0 is the only cut part of the side and the rest becomes markings.
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2.0#, P0)
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)
            Select Case udtStyle.PantLegStyle
                ' Leg style 4 marks the whole hip curve and closes the waist with a level line
                ' from the side waist to the hip's X.
                Case 4
                    DrawArcMarkings(BSideWaist, dpP1, BSideHip)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(BSideWaist, dpP0)
                Case Else
                    AddArcBP(BSideWaist, P1, P0)
                    DrawMarkings(P0, BSideHip)
            End Select
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        ' Crotch length is the straight centre-back segment plus the curved crotch arc, matching
        ' how the front total is built.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        ' Moving the hem inseam under the crotch point makes the style-4 inseam vertical.
        If udtStyle.PantLegStyle = 4 Then
            Inseam.X = BCrotchPt.X
        End If
        AddLineBP(Inseam, BCrotchPt)

        'Draw hemline
        If udtStyle.PantLegStyle = 2 Then
            ' The hem curve's middle point is 1 in from Ss and 0.05 above it, giving a slight dip.
            dpP0.X = Ss.X - 1
            dpP0.Y = Ss.Y + 0.05
            DrawHemlineCurve(Ss, dpP0, Inseam)

            'Draw seam and hem allowance at hemline
            If udtSetting.SeamAll > 0.0# Then
                ' P0 near the hem and P1 near the crotch are each pushed out by the seam allowance
                ' with opposite turns, because they face opposite ways along the inseam, so both
                ' land on the same side.
                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
                ' P1 is moved HemAllowance beyond P0, away from the crotch. InseamAtHem is then
                ' placed HemAllowance from P0 at an 8-degree turn, which flares the folded hem
                ' edge.
                Locate(P0, P1, -HemAllowance, P1)
                LinePt(P0, P1, HemAllowance, DEG2RAD(-8.0#), InseamAtHem)
                DrawHemlineSeam(P0, InseamAtHem)
                dpP0.X = Ss.X - 1
                ' The hem allowance curve copies the hem curve's points, lowered by HemAllowance.
                dpP0.Y = Ss.Y + 0.05 - HemAllowance
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y - HemAllowance
                DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
            End If
        End If
        ' nDiff is the width gap between the front and back side hips, for example |9.5| versus
        ' |10.25| giving 0.75. It shifts the back side line onto the front one before the angle is
        ' measured.
        Dim nDiff As Double = Math.Abs(Math.Abs(FSideHip.X) - Math.Abs(BSideHip.X))

        'Sideseam to center
        dpP0.X = BSideHip.X - nDiff
        dpP0.Y = BSideHip.Y
        dpP1.X = Ss.X - nDiff
        dpP1.Y = Ss.Y
        ' DartAngle is the opening between the front side hem point and the shifted back side
        ' line; leg style 2 later closes it by rotation.
        DartAngle = CalcAngle(dpP0, gdpFSsAtHem, dpP1)
        Select Case udtStyle.PantLegStyle
            Case 4
                DrawHemline(Ss, Inseam)
                ' For the straight style-4 leg, the hem allowance is a rectangle: the inseam is
                ' offset by SeamAll and both corners are dropped by HemAllowance.
                If udtSetting.SeamAll > 0.0# Then
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemlineSeam(dpP0, InseamAtHem)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y - HemAllowance
                    DrawHemlineSeam(dpP1, InseamAtHem)
                End If
            Case 2
                ' The back side waist is swung by half the angle about the side hip before the
                ' pieces are aligned, so the rotation of the whole drawing below can split the
                ' angle evenly.
                LegLength = LINELENGTH(BSideWaist, BSideHip)
                If udtStyle.PantLegStyle = 2 Then
                    LinePt(BSideHip, BSideWaist, LegLength, -(DartAngle / 2), BSideWaist)
                End If
                AlignPieces(112, BSideHip, Ss, FSideHip, gdpFSsAtHem)
        End Select
        Select Case udtStyle.PantLegStyle
            Case 2
                ' Everything drawn so far, front included, is rotated back by half the angle about
                ' the side hip.
                bReturnVal = gActiveCAD.SelectAll

                RotateSelectedBP(BSideHip, (DartAngle / 2))
                gActiveCAD.DeSelectAll()
            Case 4
                ' Style 4 pieces are pushed apart by nDiff horizontally, undoing the width gap
                ' between front and back.
                dpP0.X = nDiff
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
        End Select
        ' The grainline follows the vanished side seam, from 5 below the front side hip to 2 above
        ' the hem, at the front side hip's X.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        ' Seam allowances are only added when a positive allowance is set; a zero allowance also
        ' skips every hem-seam branch above.
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
        End If
        ' One label names the combined piece and goes on the front layer, 4 left of the origin and
        ' 7 below the centre-front waist.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 7
        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, 108)
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop

        ' Every back entity is moved onto the front layer so the front and back form a single
        ' piece.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
    End Sub

    Friend Sub NoSideseamElasticSlacksFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
            FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, _
            FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If

            ' The waist runs from centre front to the front side waist and then straight to the
            ' back side waist, because there is no side seam to stop at.
            AddLineBP(CfWaistPt, FSideWaist)
            AddLineBP(FSideWaist, BSideWaist)
            LegLength = LINELENGTH(FSideWaist, BSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' Closure 9 is a cut-on fly: the centre front becomes markings, and CutOnFlyFront adds
            ' the extension after the hem points are saved.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The crotch extension arc ends at (FCrotchExt − 0.75, FCrotchPt.Y − FCrotchExt); for
            ' an extension of 2 it passes (1.5, Y − 1) and ends at (1.25, Y − 2).
            dpP1.X = FCrotchExt - 0.5
            dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
            dpP2.X = FCrotchExt - 0.75
            dpP2.Y = FCrotchPt.Y - FCrotchExt
            AddArcBP(FCrotchPt, dpP1, dpP2)
            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            AddLineBP(dpP0, Inseam)
            LegLength = LINELENGTH(dpP0, Inseam)
            Select Case udtStyle.PantLegStyle
                Case 2

                    ' For leg style 2 the inseam is offset by SeamAll, P0 is found HemAllowance up
                    ' it, and the angle it makes with the hem level sets the direction of
                    ' gdpFInseamAtHem.
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    Locate(dpP0, dpP1, HemAllowance, P0)
                    dpP1.X = dpP0.X - HemAllowance
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    LinePt(dpP0, P0, HemAllowance, DartAngle * 2, gdpFInseamAtHem)
                Case 4
                    ' Style 4 simply drops the offset inseam corner straight down by HemAllowance;
                    ' other leg styles leave gdpFInseamAtHem at whatever value it already held.
                    gdpFInseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    gdpFInseamAtHem.Y = Inseam.Y - HemAllowance
            End Select
            If udtSetting.SeamAll > 0.0# Then
                dpP0.X = Inseam.X + udtSetting.SeamAll
                dpP0.Y = Inseam.Y
                DrawHemlineSeam(dpP0, gdpFInseamAtHem)
            End If
            ' These globals carry the front hem geometry into the back routine, which rotates
            ' against them and draws one hem curve across both halves.
            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
            End If
            ' The back is drawn inside this Try, so its failures are also reported through
            ' GeneralError under this method's name.
            NoSideseamElasticSlacksBack()

        Catch ex As System.Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub NoSideseamElasticSlacksBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, _
        FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, _
        FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        Dim BWLev As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        AddLineBP(CbWaistPt, BSideWaist)
        ' The back waist length includes the front-to-back side waist segment drawn by the front
        ' routine, because the waist crosses the missing side seam.
        LegLength = LINELENGTH(FSideWaist, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist) + LegLength
        If udtStyle.WildCut Then
            DrawMarkings(BSideWaist, BSideHip)
        End If
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        If udtStyle.PantLegStyle = 4 Then
            Inseam.X = BCrotchPt.X
        End If
        AddLineBP(Inseam, BCrotchPt)
        ' This angle between the back side line and the front's saved side hem point is measured
        ' at the back side hip without the width shift used for darted backs.
        DartAngle = CalcAngle(BSideHip, gdpFSsAtHem, Ss)

        LegLength = LINELENGTH(BSideWaist, BSideHip)
        If udtStyle.PantLegStyle = 2 Then
            LinePt(BSideHip, BSideWaist, LegLength, -DartAngle, BSideWaist)
            AlignPieces(112, BSideHip, Ss, FSideHip, gdpFSsAtHem)
        End If
        LegLength = LINELENGTH(FSideWaist, BSideWaist)
        ' Int1 is where the front and back side lines meet once each is offset by the seam
        ' allowance; leg style 2 overrides its X with a point 0.25 inside the front side hip.
        Locate(FSideWaist, FSideHip, udtSetting.SeamAll, P0)
        LinePt(FSideWaist, P0, udtSetting.SeamAll, -gdRAngle, P0)
        Locate(FSideHip, FSideWaist, udtSetting.SeamAll, P1)
        LinePt(FSideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
        Locate(BSideWaist, BSideHip, udtSetting.SeamAll, P2)
        LinePt(BSideWaist, P2, udtSetting.SeamAll, gdRAngle, P2)
        Locate(BSideHip, BSideWaist, udtSetting.SeamAll, P3)
        LinePt(BSideHip, P3, udtSetting.SeamAll, -gdRAngle, P3)
        FindInt(P0, P1, P2, P3, Int1)
        If udtStyle.PantLegStyle = 2 Then
            Int1.X = FSideHip.X - 0.25
        End If
        Select Case udtStyle.PantLegStyle
            Case 2
                LegLength = LINELENGTH(Inseam, BSideHip)
                ' The inseam is swung by the same angle about the side hip as the side waist, so
                ' the back leg pivots as one unit before its hem allowance is built.
                LinePt(BSideHip, Inseam, LegLength, -DartAngle, Inseam)
                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
                Locate(P0, P1, -HemAllowance, P1)
                LinePt(P0, P1, HemAllowance, DEG2RAD(-8.0#), InseamAtHem)
                ' The hem curve runs from the front inseam through the front side hem point to the
                ' back inseam, forming one hem across both halves.
                DrawHemlineCurve(gdpFInseam, gdpFSsAtHem, Inseam)
                If udtSetting.SeamAll > 0.0# Then
                    DrawHemlineSeam(P0, InseamAtHem)
                    ' The hem-allowance curve's middle point is 1 from the front corner toward the
                    ' back corner, raised 0.1.
                    Locate(gdpFInseamAtHem, InseamAtHem, 1.0#, dpP0)
                    dpP0.Y = dpP0.Y + 0.1
                    DrawHemlineSeamCurve(gdpFInseamAtHem, dpP0, InseamAtHem)
                End If
            Case 4
                ' The front inseam points are shifted 0.5 left, matching the 0.5 gap
                ' SeparatePieces opens below. This changes the globals, so a later reader sees the
                ' shifted values.
                gdpFInseam.X = gdpFInseam.X - 0.5
                DrawHemline(gdpFInseam, Inseam)
                If udtSetting.SeamAll > 0.0# Then
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemlineSeam(dpP0, InseamAtHem)
                    gdpFInseamAtHem.X = gdpFInseamAtHem.X - 0.5
                    DrawHemlineSeam(gdpFInseamAtHem, InseamAtHem)
                End If
        End Select
        Select Case udtStyle.PantLegStyle
            Case 2
                bReturnVal = gActiveCAD.SelectAll

                RotateSelectedBP(BSideHip, (DartAngle / 2))
                gActiveCAD.DeSelectAll()

            Case 4
                dpP0.X = 0.5
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
        End Select

        ' Same grainline as the darted back, along the former side seam line.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
        End If
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 7
        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, 108)

        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop

        ' Moving all back entities to layer 108 merges the back into the front piece.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
    End Sub
End Module
