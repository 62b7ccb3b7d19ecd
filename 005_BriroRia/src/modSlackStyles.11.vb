Imports CADEngineCameo.NET

Partial Module modSlackStyles

    'These variables are needed by multiple subroutines *within* this module but not for the Module to run,
    'so they are declared here once instead of declaring them locally in the subroutines:

#Region "NoSideseamBoyfriendSlacks"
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
