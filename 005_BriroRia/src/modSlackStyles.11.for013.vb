' modSlackStyles routines of modSlackStyles.11.vb that 013 also compile (linked).
Imports CADEngineCameo.NET

Partial Module modSlackStyles

    Friend Sub NoSideseamBoyfriendSlacks()

        Try
            ' Layer 108 holds the front piece; AddSeams and the final merge use the same number.
            gActiveCAD.SetLayer(-1, 108&)
            gActiveCAD.SetColor(-1, colLFront)
            ' Every point and width used below comes from this call, so it must run before
            ' anything is drawn; the back sub calls it again for its own values.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Ss and Inseam must be set here before GetFrontKneeLine, which locates the knee along
            ' them.
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip) 'Lastchanged11/30/05
                Case 7, 9
                    ' For a seated figure with a centre front drop, the waist is two arcs meeting
                    ' at the midpoint, each bowed by 0.25 at its end; gdFWaistLength is the sum of
                    ' both arc lengths.
                    If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                        LocateMid(CfWaistPt, FSideWaist, dpP0)
                        dpP1.X = FSideWaist.X + 0.25
                        dpP1.Y = FSideWaist.Y
                        AddArcBP(FSideWaist, dpP1, dpP0)
                        gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                        dpP1.X = CfWaistPt.X - 0.25
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, dpP0)
                        gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                    Else
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case 8
                    DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else ' No Waist Finish.
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        Case 1
                            DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select
            'Now draw the hipline and kneeline.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then ' If the length of the pant is long enough.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                ' This measures whatever dpP0 and dpP1 hold after DrawKneeline, so nothing may
                ' reassign them between these two lines.
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If
            'Then draw the front crotch curve
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt) 'Find the length of the pant leg curve and draw
            'the front crotch line.
            AddLineBP(CfWaistPt, FMidHip)
            ' The front crotch length is the straight centre front segment plus the curve length
            ' measured just above.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            '*******************************************************************************************************************
            '       Redraw the side seam line to the front Ss, so that there is no corner in the seam.  New seam line has
            ' slight slant to "cup" the garment.
            '*******************************************************************************************************************

            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam) 'Lastchanged 11/29/05

            'Then draw the front hemline.
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            'Add all of the seam allowances to the front slack:
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            'Go directly into NoSideseamBoyfriendSlacksBack.
            NoSideseamBoyfriendSlacksBack()
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
