' modSlackStyles routines of modSlackStyles.3.vb that 004 also compile (linked).

Partial Module modSlackStyles

    Friend Sub PullOnPantsBack()

        ' Dimensions are recomputed on every call, and BDart is overwritten right after. That
        ' override therefore must follow this call.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                         FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        BDart = 1 / 2
        SlackBackPantLength(Ss, Inseam)
        ' The knee line is found before BSideWaist is moved, so the knee is measured from the side
        ' waist as it was computed.
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' The side waist is set directly above the side hip, making the waist-to-hip side seam
        ' vertical.
        BSideWaist.X = BSideHip.X

        ' In a wild cut, CbWaistPt, a helper point and BSideWaist are each turned about BSideHip
        ' by gdWildCutAngle. LegLength is recomputed before each turn so every point keeps its
        ' distance from the hip.
        If udtStyle.WildCut = True Then
            dAngle = DEG2RAD(gdWildCutAngle)
            LegLength = LINELENGTH(BSideHip, CbWaistPt)
            LinePt(BSideHip, CbWaistPt, LegLength, -dAngle, CbWaistPt)
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideHip, BSideWaist, LegLength, -dAngle, BSideWaist)
            AddLineBP(CbWaistPt, BSideWaist)
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Select Case udtStyle.LClosure
                Case PantsClosures.Button
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        Else
            ' The heights are rounded to 3 decimals so that tiny float differences still give a
            ' straight waist. Otherwise the waist is an arc through a point at the centre-back
            ' height.
            If Math.Round(CbWaistPt.Y, 3) = Math.Round(BSideWaist.Y, 3) Then
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Else
                dpP1.X = -(gdBodyWidth - 3)
                dpP1.Y = CbWaistPt.Y
                AddArcBP(CbWaistPt, dpP1, BSideWaist)
                gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
            End If
            Select Case udtStyle.LClosure
                Case PantsClosures.Button
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        End If

        dpP1.X = BSideHip.X
        ' This is the side hip mark, 1 + HipShape below the hip, the same point GetBackKneeLine
        ' measures from in fitted styles.
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        FilledRectangleMarking(BSideHip)

        ' The grainline runs at BSideHip.X - BGrain, from hip height down to 2 above Ss.
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' The knee line is drawn only when the finished length passes the knee. For example,
        ' KneeDepth 22 and crotch depth 10 need a length over 12.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'AddArc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)
        ' Crotch length is the straight centre-back segment plus the crotch arc.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = PantsClosures.Button Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        Select Case udtStyle.PantsHemline
            Case PantsHem.Rolled
                Select Case udtStyle.PantLegStyle
                    Case PantLegs.Tapered_Leg
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        RolledCuff(dpP0, Ss, BCrotchPt, Inseam)
                    Case PantLegs.Straight_Leg, PantLegs.Straight_Slim_Leg
                        'StraightLegRolledCuff
                        dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir
                        dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir
                        dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Case Else
                DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End Select

        ' The back hip dart is added only for seated figures, before the seam allowances are
        ' added.
        If udtMeas.SeatedFigure = True Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        'labels
        dpP0.Y = CbWaistPt.Y - 2
        dpP0.X = -(gdBodyWidth - 2)
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' The back piece is separated with an offset of FSideHip.X horizontally and 0 vertically.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)


    End Sub

End Module
