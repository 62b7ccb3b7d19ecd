Imports CADEngineCameo.NET

Partial Module modSlackStyles

    'These variables are needed by multiple subroutines *within* this module but not for the Module to run,
    'so they are declared here once instead of declaring them locally in the subroutines:

#Region "NoSideseamBoyfriendSlacks"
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
#End Region
    ''' <summary>
    ''' Drafts the back on layer 112, then merges it into the front layer. It has no error handler
    ''' of its own, so when it is called from NoSideseamBoyfriendSlacks its exceptions reach that
    ''' sub's Catch.
    ''' </summary>
    Friend Sub NoSideseamBoyfriendSlacksBack()
        ' Layer 112 holds the back piece until it is merged into 108.
        gActiveCAD.SetLayer(-1, 112&)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        Select Case udtStyle.LWaist
            Case 3, 10
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 4

                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 8
                If udtStyle.WildCut Then
                    DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    DrawElasticPantBackDarts(BSideWaist)
                End If
            Case Else

                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        If udtStyle.WildCut Then
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else
                            DrawOneBackPantDart()
                        End If
                    Case 2
                        If udtStyle.WildCut Then
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            DrawTwoBackPantDarts()
                        End If
                    Case 3
                        If udtStyle.WildCut Then
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else
                            DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select

        'Now draw the hipline and kneeline.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then ' If the length of the pant is long enough.
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)
        End If
        'Then draw the back crotch line.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt) 'Find the length of the pant leg curve.
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Now draw the side seam.
        DrawBoyfriendPantsBackSSInseam(BSideHip, BCrotchPt, BHem, Ss, Inseam)
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        ' The grainline is vertical at FSideHip.X, running from hip level to 2 above the hem side
        ' point.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The label sits 6 in from -gdBodyWidth and 4 below the back waist.
        dpP0.X = -gdBodyWidth + 6
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Front and Back"
        DrawText(dpP0, 112&)

        ' LegLength is reused here as a horizontal offset: the gap between the two side-hip
        ' distances from the origin. For example, BSideHip.X = -14 and FSideHip.X = 10 give 4,
        ' passed with a zero Y offset.
        LegLength = Math.Abs(BSideHip.X) - Math.Abs(FSideHip.X)
        dpP0.X = LegLength
        dpP0.Y = 0
        SeparatePieces(112, dpP0)


        'Get rid of any elements on the front slack that crossed over during the layout process.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then ' This is the front slack layer.
                gActiveCAD.SetLayer(EHandle, 108)
                gActiveCAD.SetColor(EHandle, colLFront)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop

        'Get all of the items on the back slacks layer, change the layer to front slacks,
        ' change the color to black and change the width to standard:
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)
                gActiveCAD.SetColor(EHandle, colLFront)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop

    End Sub
    ''' <summary>
    ''' Returns SsAtKnee and InseamAtKnee through ByRef parameters that shadow the module fields of
    ''' the same name; only the fitted non-boyfriend branch also overwrites the module's dpP0 and
    ''' dpP1.
    ''' </summary>
    Friend Sub GetFrontKneeLine(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FCrotchPt As Point2d, ByVal FGrain As Double, ByVal FHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d, ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        Dim KneeTmp As Double
        'We need to find the height of the kneeline above the deepest point in order to plot it properly, as the given
        ' udtSetting.KneeDepth value is from the top of the waistband.
        KneeTmp = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2 ' Fitted legs.
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        'Figure the height difference between the knee and the deepest point of the pant:
                        Locate(FSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' Here the knee is measured from a point 1 + HipShape below the side hip,
                        ' so the distance drops by HipDepth + 1. For example, KneeDepth 23 and
                        ' HipDepth 8 give 14.
                        KneeTmp = udtSetting.KneeDepth - (udtSetting.HipDepth + 1.0#)
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                        Locate(dpP1, Ss, KneeTmp, SsAtKnee)
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        ' The inseam knee point is where a horizontal line through SsAtKnee,
                        ' reaching to X = 0, meets the crotch-to-inseam line.
                        FindInt(SsAtKnee, dpP0, FCrotchPt, Inseam, InseamAtKnee)
                End Select

            Case 4 'Culottes
                Select Case udtStyleText.LStyle
                    Case "Culottes"

                        ' The knee is centred on the grain at FSideHip.X + FGrain, with FHem / 2 +
                        ' KneeCir to each side. For example, X 0, FGrain 5, FHem 9 and KneeCir 1
                        ' give 0.5 and 10.5.
                        SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        ' Y is KneeDepth below the side waist, raised by SsDrop.
                        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        Locate(FSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        Locate(FSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else

                        SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
    End Sub

    Friend Sub GetBackKneeLine(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BCrotchPt As Point2d, ByVal BGrain As Double, ByVal BHem As Double, ByVal Ss As Point2d, ByVal Inseam As Point2d, ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        Dim KneeTmp As Double
        'We need to find the height of the kneeline above the deepest point in order to plot it properly, as the given
        ' udtSetting.KneeDepth value is from the top of the waistband.
        KneeTmp = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2 ' Fitted, straight legs.
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        'Figure the height difference between the knee and the deepest point of the pant:
                        Locate(BSideWaist, Ss, KneeTmp, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        KneeTmp = udtSetting.KneeDepth - (udtSetting.HipDepth + 1.0#)
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
                        Locate(dpP1, Ss, KneeTmp, SsAtKnee)
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        FindInt(SsAtKnee, dpP0, BCrotchPt, Inseam, InseamAtKnee)
                End Select
            Case 4 ' Culottes
                Select Case udtStyleText.LStyle
                    Case "Culottes"

                        ' The signs mirror the front, so the back grain is offset in negative X
                        ' and the side seam point lies on the grain's positive side.
                        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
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

                    Case Else

                        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
    End Sub

    Friend Sub DrawFrontHipDart(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim ThirdHip As Double
        Dim fDartWidth As Double

        ' The dart width is one eighth of the hip circumference; for example, a hip of 40 gives 5.
        ThirdHip = udtMeas.HipCir / 8
        fDartWidth = ThirdHip
        Select Case udtStyle.WaistFit
            ' This case draws the dart straight away; the other branches only place points, and
            ' the shared drawing calls after the inner Select draw them.
            Case 3
                ' The dart legs start 1 on either side of the point halfway down the hip depth,
                ' and the dart point is set off square to the side line and cut to the dart width.
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 + 1, dpP0)
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2 - 1, dpP1)
                Locate(FSideWaist, FSideHip, udtSetting.HipDepth / 2, DartPt1)
                LinePt(DartPt1, FSideWaist, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                Locate(DartPt1, DartPoint, fDartWidth, DartPoint)
                DrawDartLeg(dpP0, DartPoint)
                DrawDartLeg(dpP1, DartPoint)
                DrawDartCenter(DartPt1, DartPoint)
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
                                ' Here the side is treated as an arc through a point 0.25 above
                                ' the side hip, so the dart positions are measured along that arc
                                ' instead of a straight line.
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

    Friend Sub DrawBackHipDart(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim ThirdHip As Double
        Dim BDartWidth As Double

        ThirdHip = udtMeas.HipCir / 8
        BDartWidth = ThirdHip
        ' Skirts with LDarts = 2, "Sailor" skirts and "Trouser Pleats" pants get no hip dart;
        ' every other garment goes on.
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
                                    LinePt(DartPt1, BSideHip, udtSetting.HipDepth / 2, -gdRAngle, DartPoint)
                                    Locate(DartPt1, DartPoint, BDartWidth, DartPoint)
                            End Select

                    End Select

                    DrawDartLeg(dpP0, DartPoint)
                    DrawDartLeg(dpP1, DartPoint)
                    DrawDartCenter(DartPt1, DartPoint)
            End Select  ' udtStyle.WaistFit)
        End If ' gudtStyle.WildCut
    End Sub

    Friend Sub DrawPantsCrotchTuck(ByVal FMidHip As Point2d, ByVal FSideHip As Point2d)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y
        ' This overwrites the module-level LegLength, so it must not be called between measuring
        ' the crotch curve and using that length.
        LegLength = LINELENGTH(dpP0, FSideHip)
        DrawDartCenter(dpP0, FSideHip) ' Draws the line.
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        ' Arc markings are placed 0.5 above and 0.5 below the tuck line, each starting at
        ' FMidHip.X and bowed 0.25 toward negative X.
        DrawArcMarkings(dpP0, dpP1, FSideHip)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub
End Module
