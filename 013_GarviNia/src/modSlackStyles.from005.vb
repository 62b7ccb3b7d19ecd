' Members of 005's modSlackStyles that the code compiled into 013 calls and no module compiled into 013
' holds: copied from 005_BriroRia/src/modSlackStyles.vb as they stand.
Partial Module modSlackStyles


    '*************************************************************************************************
    '*
    '*      Name:       DartedSlacksBack
    '*      Purpose:    This procedure draws the back of
    '*                  darted slacks with a standard waist
    '*                  and or a coin pocket.
    '*      Updated:    V7.0 - Four darts on WildCut Back
    '*	    Update:     V7.1 STY-6766 - Adding ability to have darts on a hipyoke pattern.
    '*	                19-Jan-07
    '*  Called by: DrawPantsBack()
    '*************************************************************************************************
    Friend Sub DartedSlacksBack()
        
        ' Draws the darted back piece on LBACK, mirrored from the front: grain and cuff points are
        ' subtracted from BSideHip.X. This routine has no Try, so exceptions reach the caller.
        gActiveCAD.SetLayer(-1, LBACK)
        gActiveCAD.SetColor(-1, colLBack)
        
        'Get the base station values to determine length of out and grain
        '*********************************************************************************************
        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, _
                                FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, _
                                FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
                                
        '*********************************************************************************************
        'Draws the Southside Seamline on the back
        '*********************************************************************************************
        
        Call SlackBackPantLength(Ss, Inseam)
        
        ' Ss and Inseam from SlackBackPantLength are inputs here, so that call must come first.
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, _
                             SsAtKnee, InseamAtKnee)
        
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        
        Select Case udtStyle.LWaist
            
            Case ELASTICWAIST
            
                If udtStyle.WildCut = True Then
                
                    Call DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)
                    
                Else
                    
                    Call DrawElasticPantBackDarts(FSideWaist)
                    
                End If
                
            Case DRAWSTRING, ELASTICDRAWSTRING
            
                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
                
            Case Else
                
                ' Case Else covers ONEDART and any other count, including zero, so a standard back
                ' waist always gets at least one dart.
                Select Case udtStyle.NumBWaistDarts
                    
                    Case TWODART
                    
                        If udtStyle.WildCut = True Then
                        
                            Call DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        
                        Else
                            
                            Call DrawTwoBackPantDarts()
                            
                        End If
                        
                    Case THREEDART
                    
                        If udtStyle.WildCut = True Then
                        
                            Call DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                            
                        Else
                            
                            Call DrawThreeBackPantDarts(BSideWaist)
                            
                        End If
                        
                    Case Else
                        If udtStyle.WildCut = True Then
                        
                            Call DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                            
                        Else
                            
                            Call DrawOneBackPantDart()
                            
                        End If
                        
                End Select
                
        End Select
        
        ' A WildCut back always gets a straight side seam, or a marking under a zipper. WaistFit
        ' and BMidSideHip are not used then.
        If udtStyle.WildCut = True Then
        
            Select Case udtStyle.LClosure
            
                Case ZIPPERCLOSURE
                
                    Call DrawMarkings(BSideWaist, BSideHip)
                    
                Case Else
                
                    Call AddLineBP(BSideWaist, BSideHip)
            End Select
                
        Else
            
            Select Case udtStyle.WaistFit
            
                Case STRAIGHTSTYLE
                
                    Select Case udtStyle.LClosure
                        
                        Case ZIPPERCLOSURE
                        
                            Call DrawMarkings(BSideWaist, BSideHip)
                            
                        Case Else
                        
                            Call AddLineBP(BSideWaist, BSideHip)
                    End Select
                    
                Case Else

                    Call AddArcBP(BSideWaist, BMidSideHip, BSideHip)
                    
            End Select
            
        End If
        
        If giGarmentType = SHORTSGARMENT Then
        
            dpP0.X = BMidHip.X
            dpP0.Y = BSideHip.Y
            Call DrawMarkings(dpP0, BSideHip)

        End If
        
        Call FilledRectangleMarking(BSideHip)
        
        'Draw the perpendicular |_ for the hip
        '**************************************************************************************************
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        Call AddLineBP(BSideHip, dpP1)
            
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
    
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2.0
        Call DrawGrainline(dpP0, dpP1)
        
        ' Same knee test as the front. gdBKneeWidth is left unchanged when the leg stops above the
        ' knee.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            
        End If
                
        '*******************************************************************
        'Draws the crotchline and waistline 
        '*******************************************************************
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        
        Call AddLineBP(BMidHip, CbWaistPt)
            
        ' The back crotch length is the straight centre back plus the crotch curve. The centre
        ' back is always a seam line here, because there is no fly on the back.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
            
        If udtStyle.LClosure = ZIPPERCLOSURE Then
        
            Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        
        End If
        
        If udtMeas.SeatedFigure = True Then
            
            Call DrawBackHipDart(BSideWaist, BSideHip)
            
        End If
        
        If udtStyleText.LStyle = "Side Placket" Then
        
            Call BackSideseamPlacket(BSideWaist, Ss)
            
        End If
        
        Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, _
                                   BGrain, BHem, Ss, Inseam)
        
        If udtStyle.PantsHemline = SlackConstants.ROLLEDCUFF Then
                
            Select Case udtStyle.PantLegStyle
                
                Case BOYFRIEND
                    
                    dpP0.X = BSideHip.X
                    ' The boyfriend cuff on the back starts 1 below hip depth from the side waist
                    ' and ends at the crotch point. The front uses the hip perpendicular end
                    ' instead.
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1.0)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    
                Case BELLBOTTOM, STRAIGHTLEG
                    
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2.0) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2.0) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                    
            End Select
            
        Else
            
            Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            
        End If
             
        If udtSetting.SeamAll > 0.0 Then
            
            Call AddSeams(LBACK, colLBack, True)
            
        End If
                
        ' For example, a gdBodyWidth of 10 puts the label at X -8, 4 below the centre-back waist.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        
        gsPieceName = "Back"
        
        Call DrawText(dpP0, LBACK)
        
        ' Unlike the front, the back is always passed to SeparatePieces. Jackets offset it by
        ' gdSloperXOffset, with a Y taken from the front centre-front waist.
        If giGarmentType = JACKETGARMENT Then
            
            Select Case udtStyle.ULength
                    
                Case LENGTHWAIST
                    
                    dpP0.X = gdSloperXOffset
                    dpP0.Y = -(CfWaistPt.Y + 3.0)
                    
                Case LENGTHLEGREF
                    
                    dpP0.X = gdSloperXOffset
                    dpP0.Y = -(CfWaistPt.Y + 7.0)
                    
            End Select
            
        Else
    
            ' This tests LDarts, not the NumBWaistDarts used for the darts above. For example, a
            ' PleatWidth of 1 gives an X offset of -7.
            If udtStyle.LDarts = TWODART Then
                
                dpP0.X = -(6.0 + udtSetting.PleatWidth)
                dpP0.Y = 0.0
                
            Else
                
                dpP0.X = FSideHip.X
                dpP0.Y = 0.0
                
            End If
            
        End If
        
        Call SeparatePieces(LBACK, dpP0)
        
    End Sub


    '*************************************************************************************************
    '*
    '*      Name:       DartedSlacksFront
    '*      Purpose:    This procedure draws the front of
    '*                  darted slacks with a standard waist
    '*                  and or a coin pocket.
    '*	    Update:     V7.0 - Four darts on WildCut Back
    '*	                STY-6715 - Adding the ability to have a fly front.
    '*	                18-Feb-06
    '*      Called by:  DrawPantsFront()
    '*************************************************************************************************
    Friend Sub DartedSlacksFront()
        ' Draws the darted front piece on LFRONT. It chooses a waist treatment from LWaist and
        ' NumFWaistDarts, then draws side seam, hip mark, knee line, grain line, crotch curve,
        ' side seam and inseam, then hem or cuff, seams and label. Any exception goes to
        ' GeneralError under this routine's name.
        Dim dpDirection As Point2d
        Try
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, _
                                   FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, _
                                   FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            
            ' Ss and Inseam are inputs to GetFrontKneeLine, so the pant length must be set first.
            Call SlackFrontPantLength(Ss, Inseam)
            
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            
            ' Set the layer and colour before the first AddLineBP or AddArcBP so the front
            ' entities land on LFRONT. AddSeams and SeparatePieces later work by layer.
            gActiveCAD.SetLayer(-1, LFRONT)
            gActiveCAD.SetColor(-1, colLFront)
            
            ' This point lies 0.25 above the side hip and is the middle point of the curved side
            ' seam. For example, a side hip at (10, -8) gives (10, -7.75). LocatePtArc also uses
            ' it for the faced waistband.
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            
            Select Case udtStyle.LWaist
                
                Case ELASTICWAIST
                
                    Call DrawElasticFrontPantDarts(FSideWaist, RDart1, _
                                                   LDart1, DartPt1, RDart2, LDart2, DartPt2)
                                                  
                Case DRAWSTRING, ELASTICDRAWSTRING
                
                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    
                Case Else
                
                    Select Case udtStyle.NumFWaistDarts
                        
                        Case ZERODART
                        
                            ' On a seated figure with a centre-front drop, the waist is drawn as
                            ' two arcs meeting at the waist midpoint, not as one straight line.
                            ' Each arc also passes through a point 0.25 in X from its outer end.
                            ' gdFWaistLength is then the sum of both arc lengths.
                            If udtMeas.SeatedFigure = True And _
                                udtSetting.CfDrop > 0.0 Then
                                
                                Call LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25
                                dpP1.Y = FSideWaist.Y
                                Call AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                                dpP1.X = CfWaistPt.X - 0.25
                                dpP1.Y = CfWaistPt.Y
                                Call AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                Call AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If
                            
                            ' A faced waist is handled only here, inside the zero-dart case of a
                            ' standard waist. With one to three darts no facing is drawn in this
                            ' routine.
                            If udtStyle.LWaist = FACEDWAIST Then
                                
                                ' LeftBot is the waistband width measured down the curved side
                                ' seam from the side waist.
                                Call LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                                Call Locate(CfWaistPt, dpDirection, udtSetting.WaistbandWidth, RightBot)
                                Call DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, _
                                                              LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                                
                            End If
                            
                        Case ONEDART
                        
                            Call DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)

                        Case TWODART
                        
                            Call DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, _
                                                       RDart2, LDart2, DartPt2)
                        Case THREEDART

                            Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, _
                                                         RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
                    
            End Select
            
            ' A straight waist fit gives a straight side seam above the hip. Any other fit gives
            ' the arc through FMidSideHip. With a zipper, the straight seam is drawn as a marking
            ' instead of a seam line.
            Select Case udtStyle.WaistFit
                
                Case STRAIGHTSTYLE
                
                    Select Case udtStyle.LClosure
                        
                        Case ZIPPERCLOSURE
                        
                            Call DrawMarkings(FSideWaist, FSideHip)
                            
                        Case Else
                        
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                    
                Case Else
                    
                    Call AddArcBP(FSideWaist, FMidSideHip, FSideHip)
                    
            End Select
            
            ' For shorts, a marking runs across the hip level from the mid-hip X to the side hip.
            If giGarmentType = SHORTSGARMENT Then
            
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                Call DrawMarkings(dpP0, FSideHip)

            End If
            
            ' The style text must match "Side Placket" exactly, or no placket is drawn.
            If udtStyleText.LStyle = "Side Placket" Then
            
                Call FrontSideseamPlacket(FSideWaist, Ss)
                    
            End If
            
            If udtStyle.LClosure = ZIPPERCLOSURE Then
            
                Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            
            End If
            
            'Draw the perpendicular |_ for the hip.
            Call FilledRectangleMarking(FSideHip)
            
            ' This is the hip perpendicular: a drop of 1 plus HipShape below the side hip. For
            ' example, a HipShape of 0.5 draws a 1.5 drop.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)
            
            ' The knee line is drawn only when the finished length reaches past the knee, measured
            ' from the crotch. For example, KneeDepth 22 and crotch depth 10 put the knee 12 below
            ' the crotch, so a length of 11 draws none. gdFKneeWidth then keeps its previous
            ' value.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                                
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
                
            End If
                        
            ' The grain line runs FGrain to the right of the side hip, from hip level to 2 above
            ' the side-seam hem point Ss.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2.0
            Call DrawGrainline(dpP0, dpP1)
            
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
        
            ' The front crotch length is the curve from mid hip to crotch point plus the straight
            ' centre front above it. For example, a curve of 5.5 and a line of 7 give
            ' gdFCrotchLength 12.5.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' On a fly front the centre front above the hip stays a marking. CutOnFlyFront later
            ' receives the same two points.
            Select Case udtStyle.LClosure
            
                Case SlackConstants.FLYFRONT
                
                    Call DrawMarkings(CfWaistPt, FMidHip)
                    
                Case Else
            
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select
            
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            
            Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            
            ' With a rolled cuff, leg styles other than BOYFRIEND, BELLBOTTOM and STRAIGHTLEG draw
            ' neither a cuff nor, because the Else is skipped, a hemline.
            If udtStyle.PantsHemline = SlackConstants.ROLLEDCUFF Then
                
                Select Case udtStyle.PantLegStyle
                    
                    Case BOYFRIEND
                    
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                        
                    Case BELLBOTTOM, STRAIGHTLEG
                    
                        ' This is the knee-level point: grain line plus half the hem plus KneeCir,
                        ' at knee depth below the side waist raised by SsDrop. For example, side
                        ' hip X 10, FGrain 3, FHem 8 and KneeCir 0.5 give X 17.5.
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2.0) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2.0) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        Call StraightLegRolledCuff(dpP0, Ss, Inseam)
                        
                End Select
                
            Else
                
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                
            End If
            
            ' Seated-figure adjustments run after the side seam and inseam exist. They work from
            ' the mid hip and the side hip.
            If udtMeas.SeatedFigure = True Then
                
                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
                Call DrawFrontHipDart(FSideWaist, FSideHip)
                
            End If
            
            If udtStyle.LClosure = SlackConstants.FLYFRONT Then
            
                Call CutOnFlyFront(CfWaistPt, FMidHip)
                
            End If
            
            ' A SeamAll of zero or less adds no seam allowance to the piece.
            If udtSetting.SeamAll > 0.0 Then
            
                Call AddSeams(LFRONT, colLFront, True)
            
            End If
                
            ' The label sits at half the side-hip X and 1 below the dart length under the
            ' centre-front waist. For example, side hip X 10, waist Y 0 and LFDartLength 4 give
            ' (5, -5).
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, LFRONT)
            
            ' Only jackets move the front piece and record gdSloperYOffset. A ULength other than
            ' the two cases leaves dpP0 at the label position, and that position is then passed to
            ' SeparatePieces.
            If giGarmentType = JACKETGARMENT Then
            
                Select Case udtStyle.ULength
            
                    Case LENGTHWAIST
                    
                        dpP0.X = 0.0
                        dpP0.Y = -(CfWaistPt.Y + 3.0)
                        
                    Case LENGTHLEGREF
                    
                        dpP0.X = 0.0
                        dpP0.Y = -(CfWaistPt.Y + 7.0)
            
                End Select
            
                Call SeparatePieces(LFRONT, dpP0)
                
                gdSloperYOffset = CfWaistPt.Y
        
            End If
                    
        Catch ex As Exception
    
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            
            GeneralError(strProc, ex)
        
        End Try
    End Sub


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


    ''' <summary>
    ''' This Sub has no error handler, so any exception goes to its caller.
    ''' </summary>
    Friend Sub PuzzleSlacksBack()
    '********************************************************************
    'Purpose: Draws the back of the slacks pattern
    '*********************************************************************
    gActiveCAD.SetLayer(-1, 112)
    gActiveCAD.SetColor(-1, colLBack)

    ' Calculate points for the back pants shape
    GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

    SlackBackPantLength(Ss, Inseam)
    GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
    BMidSideHip.X = BSideHip.X
    BMidSideHip.Y = BSideHip.Y + 0.25
    ' This matches the front: the knee height is measured from the side waist with SsDrop added.
    SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

    ' Draw waist closure for the type of pants waistband
    Select Case udtStyle.LWaist
        Case 8   ' See if the user wants an elastic waist
            If udtStyle.WildCut Then
                DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)
            Else
                DrawElasticPantBackDarts(FSideWaist)
            End If
        Case 3, 10   ' this will make them the same as jeans
            DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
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

    If udtStyle.WildCut Then
        If udtStyle.LClosure = 15 Then
            DrawMarkings(BSideWaist, BSideHip)
        Else
            AddLineBP(BSideWaist, BSideHip)
        End If
    Else
        If udtStyle.WaistFit = 3 Then
            If udtStyle.WaistFit = 3 Then
                If udtStyle.LClosure = 15 Then
                    DrawMarkings(BSideWaist, BSideHip)
                Else
                    AddLineBP(BSideWaist, BSideHip)
                End If
            End If
        Else
            AddArcBP(BSideWaist, BMidSideHip, BSideHip)
        End If
    End If

    ' Draw w a button closure if necessary
    If udtStyle.LClosure = 15 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

    FilledRectangleMarking(BSideHip)         ' Set the hip mark

    'rev dec 2022 side hip mark
    dpP1.X = BSideHip.X
    dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
    AddLineBP(BSideHip, dpP1)

    ' The back grain lies BGrain to the left of the side hip, mirroring the front, which is
    ' measured to the right.
    dpP0.X = BSideHip.X - BGrain
    dpP0.Y = CbWaistPt.Y - 2
    dpP1.X = BSideHip.X - BGrain
    dpP1.Y = BSideHip.Y - 4
    DrawGrainline(dpP0, dpP1)

    AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
    LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
    AddLineBP(BMidHip, CbWaistPt)

    ' Back crotch length is the straight centre back segment plus the crotch arc.
    gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

    DrawPuzzlePantsBackSSInseam(BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam)

    ' Draw the seam allowances
    If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(114, colLSSBack, True)
    If udtSetting.SeamAll > 0 Then AddSeams(115, colLCBack, True)

    ' The back label is placed from the body width, 4 below the centre back waist.
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = CbWaistPt.Y - 4
    gsPieceName = "Back"
    DrawText(dpP0, 112)

    Select Case giGarmentType
        Case 5   ' Jumpsuit
            'make all of the main back pieces normal to 104 layer and separate
            Select Case udtStyle.ULength
                Case 1  ' Mini
                    dpP0.Y = -(CbWaistPt.Y + 3)
                Case 2  ' Maxi
                    dpP0.Y = -(CbWaistPt.Y + 7)
                Case 3  ' Calf
                    dpP0.Y = -(CbWaistPt.Y + 3)
                Case Else   ' normal length and anything else
                    dpP0.Y = -CbWaistPt.Y
            End Select
            ' In a jumpsuit the back is moved so its waist lands at 0, with the same length
            ' allowances as the front, and placed at gdBackXOffset.
            dpP0.X = gdBackXOffset
            SeparatePieces(112, dpP0)  ' Puzzle Slacks Back Pieces rev 2022 dec

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(113, dpP0)   ' Puzzle Slacks side Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(114, dpP0)   ' Puzzle Slacks side seam Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(115, dpP0)   ' Puzzle Slacks Center Back Seam

            ' This runs after all four back layers have been separated by their layer numbers.
            ChangeJumpsuitLayers(112, 104)  ' back pieces to 104 layer
        Case Else
            ' Outside a jumpsuit the back pieces are offset by the front side hip X and then
            ' stepped 4 down each.
            dpP0.X = FSideHip.X
            dpP0.Y = 0

            SeparatePieces(112, dpP0)   ' Puzzle Slacks Back Pieces rev 2022 dec

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(113, dpP0)   ' Puzzle Slacks side Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(114, dpP0)   ' Puzzle Slacks side seam Back

            dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
            SeparatePieces(115, dpP0)   ' Puzzle Slacks Center Back Seam

    End Select

    End Sub


    Friend Sub PuzzleSlacksFront()
    '********************************************************************
    'Purpose: Draws the front of the slacks pattern
    '*********************************************************************
    Try

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' Calculate points for the pants shape
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackFrontPantLength(Ss, Inseam)
        GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        FMidSideHip.X = FSideHip.X
        FMidSideHip.Y = FSideHip.Y + 0.25
        ' The side seam knee point is reset to the same height used for the knee marks: knee depth
        ' below the side waist, raised by SsDrop.
        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ' Draw waist closure for the type of pants waistband
        Select Case udtStyle.LWaist
            Case 8   ' See if the user wants an elastic waist
                DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Case 3, 10   ' this will make them the same as jeans
                DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            Case Else
                Select Case udtStyle.NumFWaistDarts
                    Case 0
                        '-----  REV 12/18/2013  -  3.5" height added for seated figures.
                        If udtMeas.SeatedFigure And udtSetting.CfDrop > 0 Then
                            ' For a seated figure with a centre front drop, the waist becomes two
                            ' arcs meeting at its midpoint. Each arc's middle point lies 0.25
                            ' inward from its end, and the waist length is the sum of both arcs.
                            LocateMid(CfWaistPt, FSideWaist, dpP0)
                            dpP1.X = FSideWaist.X + 0.25
                            dpP1.Y = FSideWaist.Y
                            AddArcBP(FSideWaist, dpP1, dpP0)
                            gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                            dpP1.X = CfWaistPt.X - 0.25
                            dpP1.Y = CfWaistPt.Y
                            AddArcBP(CfWaistPt, dpP1, dpP0)
                            gdFWaistLength += LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                        Else
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        End If
                        ' A faced waistband is drawn only for dartless fronts with waist style 11.
                        ' It is cut WaistbandWidth down both the side curve and the centre front.
                        If udtStyle.LWaist = 11 Then  '  currently puzzle slacks and pants are the only styles with faced waistbands
                            LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                            Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
                            DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
                        End If
                    Case 1
                        DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                    Case 2
                        DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                    Case 3
                        DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                End Select
        End Select

        ' Draw the appropriate side hip
        Select Case udtStyle.WaistFit
            ' Waist fit 3 gives a straight side from waist to hip. Closure 15 marks that edge
            ' instead of drawing it, because FrontSideButtonClosure draws the opening there.
            Case 3
                Select Case udtStyle.LClosure
                    Case 15
                        DrawMarkings(FSideWaist, FSideHip)
                    Case Else
                        AddLineBP(FSideWaist, FSideHip)
                End Select
            Case Else
                AddArcBP(FSideWaist, FMidSideHip, FSideHip)
        End Select

        ' Draw a button closure if necessary
        If udtStyle.LClosure = 15 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

        FilledRectangleMarking(FSideHip)         ' Set the hip mark

        'rev dec 2022 side hip mark
        dpP1.X = FSideHip.X
        dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(FSideHip, dpP1)

        dpP0.X = FSideHip.X + FGrain
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = FSideHip.X + FGrain
        dpP1.Y = FSideHip.Y - 4
        DrawGrainline(dpP0, dpP1)

        AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
        LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

        ' Closure 9 marks the centre front line instead of drawing it, because CutOnFlyFront
        ' extends the fly from that same line.
        If udtStyle.LClosure = 9 Then
            DrawMarkings(CfWaistPt, FMidHip)
        Else
            AddLineBP(CfWaistPt, FMidHip)
        End If

        gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

        ' Draw a slash to show where to tuck-in the additional fabric
        ' -----  REV 12/18/2013  -  3.5" height added for seated figures.
        If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)

        DrawPuzzlePantsFrontSSInseam(FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam)

        ' Create Fly For Front
        If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

        ' Draw the seam allowances
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)

        ' The label sits halfway across to the side hip, LFDartLength plus 1 below the centre
        ' front waist.
        dpP0.X = FSideHip.X / 2
        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1) ' was 2
        gsPieceName = "Front"
        DrawStyleText(dpP0, 108)

        Select Case giGarmentType
            Case 5   ' Jumpsuit
                'make all of the main front pieces normal to 100 layer and separate
                Select Case udtStyle.ULength
                    Case 1  ' Mini
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3) ' originally had crotch depth added but the return did not ?
                    Case 2  ' maxi
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case 3  ' Calf
                        dpP0.X = 0
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -CfWaistPt.Y
                End Select
                SeparatePieces(108, dpP0)
                ' This runs after the separation, which selects the front by layer 108.
                ChangeJumpsuitLayers(108, 100)
                gdSloperYOffset = CfWaistPt.Y
            Case Else   ' seps will draw these below in any other case
                dpP0.X = 0
                dpP0.Y = 0
        End Select

        ' rev dec 2022
        dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
        SeparatePieces(109, dpP0)   ' Side Front
        dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
        SeparatePieces(110, dpP0)   ' Side Front Seam Allowance
        dpP0.Y = dpP0.Y - 4  ' back off by 4" before separating pieces
        SeparatePieces(111, dpP0)   ' Center Front Seam Allowance


    Catch ex As Exception
        Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
        GeneralError(st, ex)
    End Try
    End Sub


	''' <summary>
	''' There is no Try here, so any exception goes to the caller.
	''' </summary>
	Friend Sub TieredSlacksBack()
		
		gActiveCAD.SetLayer(-1, 112)
		gActiveCAD.SetColor(-1, colLBack)
		GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
		SlackBackPantLength(Ss, Inseam)
		GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
		BMidSideHip.X = BSideHip.X
		BMidSideHip.Y = BSideHip.Y + 0.25
		' This overrides the knee height from GetBackKneeLine, the same way as on the front.
		SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
		Select Case udtStyle.LWaist
			Case 8 'Elastic at back only waist
				If udtStyle.WildCut = True Then
					DrawWildCutElasticPantBackDarts(FSideWaist, CbWaistPt)
				Else
					DrawElasticPantBackDarts(FSideWaist)
				End If
			Case 10, 3
				DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
			Case Else
				Select Case udtStyle.NumBWaistDarts
					Case 1
						If udtStyle.WildCut = True Then
							DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
						Else
							DrawOneBackPantDart()
						End If
					Case 2
						If udtStyle.WildCut = True Then
							DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
						Else
							DrawTwoBackPantDarts()
						End If
					Case 3
						If udtStyle.WildCut = True Then
							DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
						Else
							DrawThreeBackPantDarts(BSideWaist)
						End If
				End Select
		End Select
		' WildCut always gives a straight side hip, whatever the WaistFit.
		If udtStyle.WildCut Then
			Select Case udtStyle.LClosure
				Case 15 'button closure
					DrawMarkings(BSideWaist, BSideHip)
				Case Else
					AddLineBP(BSideWaist, BSideHip)
			End Select
		Else
			Select Case udtStyle.WaistFit
				Case 3
					Select Case udtStyle.LClosure
						Case 15 'button closure
							DrawMarkings(BSideWaist, BSideHip)
						Case Else
							AddLineBP(BSideWaist, BSideHip)
					End Select
				Case Else
					AddArcBP(BSideWaist, BMidSideHip, BSideHip)
			End Select
		End If
		FilledRectangleMarking(BSideHip)
		dpP1.X = BSideHip.X
		dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
		AddLineBP(BSideHip, dpP1)
		' The back is drawn toward negative X, so the grainline offset is subtracted.
		dpP0.X = BSideHip.X - BGrain
		dpP0.Y = CbWaistPt.Y - 2
		dpP1.X = BSideHip.X - BGrain
		dpP1.Y = BSideHip.Y - 4
		DrawGrainline(dpP0, dpP1)
		AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
		LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
		AddLineBP(BMidHip, CbWaistPt)
		gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
		If (udtMeas.SeatedFigure = True) Then
			DrawBackHipDart(BSideWaist, BSideHip)
		End If
		If udtStyle.LClosure = 15 Then 'button closure
			BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
		End If
		DrawTieredPantsBackSSInseam(BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam)
		If udtSetting.SeamAll > 0 Then
			AddSeams(112, colLBack, True)
			AddSeams(113, colLSBack, True)
			AddSeams(114, colLSSBack, True)
			AddSeams(115, colLCBack, True)
		End If
		' The back label is placed at negative X, 2 inside the body width.
		dpP0.X = -(gdBodyWidth - 2)
		dpP0.Y = CbWaistPt.Y - 4
		gsPieceName = "Back"
		DrawText(dpP0, 112)
		
		Select Case giGarmentType
			Case 5
				Select Case udtStyle.ULength
					Case 1, 3
						dpP0.Y = -(CfWaistPt.Y + 3)
					Case 2
						dpP0.Y = -(CfWaistPt.Y + 7)
					Case Else
						dpP0.Y = -(CfWaistPt.Y)
				End Select
				' The jumpsuit back moves by gdBackXOffset, using the same vertical rule as the
				' front.
				dpP0.X = gdBackXOffset
				SeparatePieces(112, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(113, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(114, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(115, dpP0)
				ChangeJumpsuitLayers(112, 104)
			Case Else
				
				' The back pieces are separated at the front side-hip X.
				dpP0.X = FSideHip.X
				dpP0.Y = 0
				SeparatePieces(112, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(113, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(114, dpP0)
				dpP0.Y = dpP0.Y - 4
				SeparatePieces(115, dpP0)
		End Select
	End Sub


	''' <summary>
	''' Draws the tiered-slacks front on layer 108, with the tiers on layers 109 to 111. Each layer
	''' gets its own seams and is then moved apart from the others.
	''' </summary>
	Friend Sub TieredSlacksFront()
		
		Try
			gActiveCAD.SetLayer(-1, 108)
			gActiveCAD.SetColor(-1, colLFront)
			' This must run first, because every later step reads the points and widths it fills
			' in.
			GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
			' Ss and Inseam have to be set before the knee line is found from them.
			SlackFrontPantLength(Ss, Inseam)
			
			'  find side leg point at knee for pants front
			GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
			
			' The midpoint of the side-hip curve sits 0.25 above the hip point. The faced-waist
			' branch below depends on it being set here first.
			FMidSideHip.X = FSideHip.X
			FMidSideHip.Y = FSideHip.Y + 0.25
			' This overrides the knee height from GetFrontKneeLine. The knee sits KneeDepth below
			' the side waist, raised by SsDrop.
			SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
			
			' Case 8 puts elastic at the back only, so the front still gets darts. Cases 10 and 3
			' use a casing instead of darts.
			Select Case udtStyle.LWaist
				Case 8 'Elastic at back only waist
					DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
				Case 10, 3
					DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
				Case Else
					Select Case udtStyle.NumFWaistDarts
						Case 0
							
							' With no darts the waist is one straight line, and its length is kept
							' for later checks.
							AddLineBP(CfWaistPt, FSideWaist)
							gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
							
							Select Case udtStyle.LWaist
								Case 11
									LocatePtArc(FSideWaist, FMidSideHip, FSideHip, udtSetting.WaistbandWidth, LeftBot)
									Locate(CfWaistPt, FMidHip, udtSetting.WaistbandWidth, RightBot)
									DrawPantsFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, RightBot, FSideWaist, LeftBot)
							End Select
						Case 1
							DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
						Case 2
							DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
						Case 3
							DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
					End Select
			End Select
			' Waist fit 3 gives a straight side from waist to hip. Every other fit curves it
			' through FMidSideHip.
			Select Case udtStyle.WaistFit
				Case 3
					Select Case udtStyle.LClosure
						Case 15 'button closure
							DrawMarkings(FSideWaist, FSideHip)
						Case Else
							AddLineBP(FSideWaist, FSideHip)
					End Select
				Case Else
					AddArcBP(FSideWaist, FMidSideHip, FSideHip)
			End Select
			FilledRectangleMarking(FSideHip)
			dpP1.X = FSideHip.X
			' The hip marker runs down 1 plus HipShape from the side hip.
			dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
			AddLineBP(FSideHip, dpP1)
			' The front grainline is offset by FGrain toward positive X. The back mirrors this
			' with -BGrain.
			dpP0.X = FSideHip.X + FGrain
			dpP0.Y = CfWaistPt.Y - 2
			dpP1.X = FSideHip.X + FGrain
			dpP1.Y = FSideHip.Y - 4
			DrawGrainline(dpP0, dpP1)
			AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
			' LegLength is reused here for the crotch curve length and later for the seat line
			' width.
			LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
			
			Select Case udtStyle.LClosure
				Case 9 'crotch seam with drop waist
					DrawMarkings(CfWaistPt, FMidHip)
				Case Else
					AddLineBP(CfWaistPt, FMidHip)
			End Select
			' Crotch length is the straight centre-front part plus the curve, e.g. 8 + 4.5 = 12.5.
			gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
			'draw waist seat line
			If (udtMeas.SeatedFigure = True) Then
				dpP0.X = FMidHip.X
				dpP0.Y = FSideHip.Y
				DrawDartCenter(dpP0, FSideHip)
				LegLength = LINELENGTH(dpP0, FSideHip)
				dpP1.X = -(LegLength / 2)
				dpP1.Y = FSideHip.Y - 0.5
				' These two arcs bulge 0.5 above and 0.5 below the hip line to mark the seat.
				DrawArcMarkings(dpP0, dpP1, FSideHip)
				dpP1.X = -(LegLength / 2)
				dpP1.Y = FSideHip.Y + 0.5
				DrawArcMarkings(dpP0, dpP1, FSideHip)
			End If
			If (udtMeas.SeatedFigure = True) Then
				DrawFrontHipDart(FSideWaist, FSideHip)
			End If
			If udtStyle.LClosure = 15 Then 'button closure
				FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
			End If
			DrawTieredPantsFrontSSInseam(FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam)
			If udtStyle.LClosure = 9 Then 'crotch seam with drop waist
				CutOnFlyFront(CfWaistPt, FMidHip)
			End If
			If udtSetting.SeamAll > 0 Then
				AddSeams(108, colLFront, True)
				AddSeams(109, colLSFront, True)
				AddSeams(110, colLSSFront, True)
				AddSeams(111, colLCFront, True)
			End If
			' The label goes halfway across the hip width, one unit below the front dart length.
			dpP0.X = FSideHip.X / 2
			dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
			gsPieceName = "Front"
			DrawStyleText(dpP0, 108)
			
			' Garment type 5 moves the front down by the waist height plus 3 or 7, depending on
			' ULength. It also stores that height in gdSloperYOffset.
			Select Case giGarmentType
				Case 5
					Select Case udtStyle.ULength
						Case 1, 3
							dpP0.Y = -(CfWaistPt.Y + 3)
						Case 2
							dpP0.Y = -(CfWaistPt.Y + 7)
						Case Else
							dpP0.Y = -(CfWaistPt.Y)
					End Select
					dpP0.X = 0
					SeparatePieces(108, dpP0)
					ChangeJumpsuitLayers(108, 100)
					gdSloperYOffset = CfWaistPt.Y
				Case Else
					'separate the pieces
					dpP0.Y = 0
			End Select
			' Each tier layer is placed 4 units below the one before it.
			dpP0.Y = dpP0.Y - 4
			SeparatePieces(109, dpP0)
			dpP0.Y = dpP0.Y - 4
			SeparatePieces(110, dpP0)
			dpP0.Y = dpP0.Y - 4
			SeparatePieces(111, dpP0)
			
		Catch ex As Exception
			GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
		End Try
	End Sub

End Module
