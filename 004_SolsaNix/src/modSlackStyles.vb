Imports CADEngineCameo.CADEngine
Imports SolsaNix.modDartCalculations
Imports SolsaNix.modFunctionCalls
Imports SolsaNix.modLIBGlobals
Imports SolsaNix.modMarkings
Imports SolsaNix.modPantLengths
Imports SolsaNix.modStructures
Imports SolsaNix.modText
Imports SolsaNix.modWaistCasings

''' <summary>
''' All points and sizes below are module fields shared by every drafting routine. Each routine
''' refills them with GetPantDimensions, but some values are written by one routine and read by
''' another: BikeFCrotchPt, BikeFInseam, gdpFSsAtHem and dFSideseamLength. Those are only valid when
''' the writing routine ran first in the same draft.
''' </summary>
Module modSlackStyles
    ''' <summary>
    ''' Filled by GetExtensions for bodysuits and read only inside the bodysuit CF closure branches,
    ''' as the X of the extension edge.
    ''' </summary>
    Dim FExtension As Double       'Front extension amount
    Dim BExtension As Double       'Back extension amount
    ''' <summary>
    ''' Front side seam length, summed in SidePanelSlacksFront. SlacksSidePanel uses it as the
    ''' height of the panel rectangle, so the panel is as long as the front side seam.
    ''' </summary>
    Dim dFSideseamLength As Double
#Region "Variables"
    Dim bReturnVal As Boolean
    Dim lLayer As Long
    Dim EHandle As Long
    Dim HemAllowance As Double
    Dim InseamAtHem As Point2d
    Dim gdpFInseam As Point2d
    Dim gdpFSsAtHem As Point2d
    Dim FCenterHem As Point2d
    Dim BCenterHem As Point2d
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim CfWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim SsAtKnee As Point2d
    Dim InseamAtKnee As Point2d
    Dim BInseamAtKnee As Point2d
    Dim BCrotchPt As Point2d
    Dim BSs As Point2d
    Dim BInseam As Point2d
    Dim BikeFCrotchPt As Point2d
    Dim BikeFInseam As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points reused step after step. GetFrontKneeLine and
    ''' GetBackKneeLine also write dpP0 and dpP1, so never expect them to survive a call.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Ss As Point2d
    Dim Inseam As Point2d
    Dim LegLength As Double
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FMidSideHip As Point2d
    Dim BMidSideHip As Point2d
    Dim FCrotchPt As Point2d
    Dim DartAngle As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
#End Region
    ''' <summary>
    ''' Drafts the front slacks piece on layer 108: waist, side seam, hip marks, kneeline, grain,
    ''' crotch, leg seams, hem or cuff, seams and label. For jumpsuits it then moves the piece into
    ''' place.
    ''' </summary>
    Friend Sub SlacksFront()
    
        Try

            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue
            ' Refills every shared point and size from the measurements. Everything below reads
            ' these values, so this call must come first.
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' VB And evaluates both sides, and both must hold. The extensions are only read under
            ' the same garment 11 bodysuit test further down.
            If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then
                GetExtensions(FExtension, BExtension)
            End If

            FMidSideHip.X = FSideHip.X
            ' FMidSideHip sits 0.25 above the side hip on the same X. As the middle point of the
            ' waist-to-hip arc it bows the side seam. WaistFit 3 draws a straight line instead.
            FMidSideHip.Y = FSideHip.Y + 0.25
            ' LWaist 1 and 3 draw a casing. LWaist 2 and 4 draw a plain waistline and record its
            ' length. Any other value draws no waistline here.
            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select
            'at the hip draw hip markings & rectangle up 1/4" + hipshape
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            DrawMarkings(dpP0, FSideHip)
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            ' Y falls toward the hem, so this short line runs down from the side hip by 1 +
            ' HipShape. For example, a HipShape of 0.5 ends it 1.5 below FSideHip.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The kneeline is drawn only when the finished length passes the knee measured
                ' from the crotch. With KneeDepth 22 and a crotch depth of 10, PantsFinLength must
                ' exceed 12, so short lengths get no kneeline.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            ' Front pieces measure toward +X from the side hip and back pieces toward -X. That is
            ' why the grain sits at FSideHip.X + FGrain here and at BSideHip.X - BGrain on the
            ' back.
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The grainline stops 2 above the hem point Ss.
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength holds the crotch arc length only until gdFCrotchLength is summed. Later
            ' steps reuse the variable for other lengths.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then
                'draw the closure
                Select Case udtStyle.UClosure
                    Case 1  'CF closure
                        DrawCF(CfWaistPt, FMidHip)
                        ' The waist is carried out to the extension only when ULength is not 0.
                        ' The extension edge and its hip line below are drawn either way.
                        If udtStyle.ULength <> 0 Then
                            ' VB names are not case sensitive, so fExtension is the module field
                            ' FExtension filled by GetExtensions.
                            dpP0.X = fExtension
                            dpP0.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP0)
                        End If
                        ' The extension edge is a vertical line at X = FExtension, from waist
                        ' height down to the mid hip height.
                        dpP0.X = fExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(FMidHip, dpP1)
                    Case Else  'Side Closure
                        AddLineBP(CfWaistPt, FMidHip)
                End Select
            Else
                AddLineBP(CfWaistPt, FMidHip)
            End If
            ' Crotch length is the straight CF-to-mid-hip line plus the crotch arc. For example, 7
            ' + 5 gives 12.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'Add the ss and inseam
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' The cuff test here compares the style text "Cuffs". The other routines test the
            ' numeric HemlineTreatment 5.
            If udtStyleText.HemlineTreatment = "Cuffs" Then   'Has cuff hemline treatment, so draw the cuff
                Select Case udtStyle.PantLegStyle
                    Case 2 'Tapered style
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The tapered cuff's inner point uses FCrotchExt both as an X and as a
                        ' drop. For example, FCrotchExt 2 with FCrotchPt.Y 30 gives the point
                        ' (1.25, 28).
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        'Straight style or modified Super Skinny style
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                'Don't forget about the pant hemline!
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5  'This condition currently handles Jeans as the cuff style causes problems
                        If giGarmentType <> 1 Then 'No hemline and no seam
                            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                        End If
                End Select
            End If
            ' For a seated figure, a crotch tuck is marked across the hip line from the CF side to
            ' the side hip.
            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If
            ' Seams are added only after every line of layer 108 is drawn, so the allowance covers
            ' the whole front piece.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            'If jumpsuit then draw sidewaist line
            Select Case giGarmentType
                Case 1, 6
                    ' The label sits halfway between X 0 and the side hip, one unit below the
                    ' front dart length.
                    dpP0.X = FSideHip.X / 2
                    dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                    gsPieceName = "Front"
                    DrawStyleText(dpP0, 108)
                Case Else
                    'Still do the title for the front if there is a front piece
                    If (udtStyleText.UStyle = "Bodysuit") And (udtStyle.ULength <> 0) Then
                        dpP0.X = FSideHip.X / 2
                        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                        gsPieceName = "Front"
                        DrawStyleText(dpP0, 108)
                    End If
            End Select
            '-------------------------------------------------------------------------------------------------
            'Separate Pieces
            '-------------------------------------------------------------------------------------------------
            Select Case giGarmentType
                Case 11

                    ' Jumpsuit pieces are moved by the waist height plus a gap that depends on
                    ' ULength. With CfWaistPt.Y 40 the shift is -43 for lengths 1 and 2, -47 for
                    ' length 4, and -40 otherwise.
                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = -CfWaistPt.Y
                    End Select

                    SeparatePieces(108, dpP0)
                    ChangeJumpsuitLayers(108, 100)
                    ' The waist height is kept in gdSloperYOffset after the move.
                    gdSloperYOffset = CfWaistPt.Y
            End Select

        Catch ex As Exception
            ' The routine name is taken by reflection so GeneralError can report where the failure
            ' happened.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Drafts the back slacks piece on layer 112. Unlike SlacksFront it has no Try block, so an
    ''' exception goes to the caller.
    ''' </summary>
    Friend Sub SlacksBack()


        'Setup the layers, colors, linestyles and set the draw method if needed 
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue


        'Get Dimensions and vars we need from Front Draw
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


        BMidSideHip.X = BSideHip.X
        ' BMidSideHip is the back counterpart of FMidSideHip, 0.25 above BSideHip, and bows the
        ' back side seam.
        BMidSideHip.Y = BSideHip.Y + 0.25
        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'Add the sideseam line
        If udtStyle.WildCut = True Then
            ' WildCut always gives a straight back side seam, whatever WaistFit is.
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If

        'at the hip draw hip markings & rectangle up 1/4" + hipshape
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        DrawMarkings(dpP0, BSideHip)
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        ' Back hip line runs down 1 + HipShape from the side hip, the same as the front.
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' Same knee test as the front. The back kneeline is drawn only when the finished
            ' length passes the knee below the crotch.
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        ' The back crotch is the crotch arc plus a straight line up to CB. gdBCrotchLength sums
        ' both, as on the front.
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'Back crotch length
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        ' Numeric HemlineTreatment 5 selects the cuff. Every other value falls through to the
        ' hemline below.
        If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
            Select Case udtStyle.PantLegStyle
                Case 2 'Tapered style
                    dpP0.X = BSideHip.X
                    ' The back tapered cuff starts HipDepth + 1 below the side waist and ends at
                    ' the back crotch point. The front takes its points from the hip line and the
                    ' crotch extension instead.
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    'Straight style or modified Super Skinny style
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If

        'Don't forget about the back hemline!
        If udtStyle.HemlineTreatment <> 5 Then 'Doesn't have cuff hemline treatment, so draw the hem
            'Don't forget about the back hemline!
            Select Case udtStyle.PantLegStyle
                ' Only leg styles 1, 2 and 5 get a back hemline. The hemline is left out for
                ' garment type 1.
                Case 1, 2, 5 'No leg bottom seam
                    If giGarmentType <> 1 Then 'Cuff style gives a drawing error on Jeans
                        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                    End If
                Case Else 'No action
            End Select
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        Select Case giGarmentType
            Case 1, 6
                ' The back label goes 2 in from the body width on the -X side and 4 below CB
                ' waist.
                dpP0.X = -(gdBodyWidth - 2)
                dpP0.Y = CbWaistPt.Y - 4
                gsPieceName = "Back"
                DrawText(dpP0, 112)
            Case Else
                'Still do the title for the back if there is a back piece 
                If (udtStyleText.UStyle = "Bodysuit") And (udtStyle.ULength <> 0) Then
                    dpP0.X = -(gdBodyWidth - 2)
                    dpP0.Y = CbWaistPt.Y - 4
                    gsPieceName = "Back"
                    DrawText(dpP0, 112)
                End If
        End Select

        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------

        Select Case giGarmentType
            Case 11
                ' Jumpsuit backs move by gdBackXOffset across and by the same ULength-based drop
                ' as the front.
                dpP0.X = gdBackXOffset
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select

                SeparatePieces(112, dpP0)
                ChangeJumpsuitLayers(112, 104)              'Changes to Black if long or altering layers if short or med
            Case Else
                ' For other garments the back is moved across by FSideHip.X, away from the front.
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(112, dpP0)

        End Select

        ' gdSloperXOffset keeps the X shift just applied to the back. That is gdBackXOffset for
        ' jumpsuits and FSideHip.X otherwise.
        gdSloperXOffset = dpP0.X

    End Sub


    ''' <summary>
    ''' Draws the front crotch pad on layer 109 and then calls BikeShortsBack and
    ''' BikeShortsLiningFront. It must run first because both align to BikeFCrotchPt and
    ''' BikeFInseam, which are set only here and in BikeShortsLiningFront.
    ''' </summary>
    Friend Sub BikeShortsFront()
        'Front crotch arc at the waistline is from the waistline to the hip and back down to waist at CF


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 109)           '109 = Front Slack Lining Layer
        gActiveCAD.SetColor(-1, colLSFront)      '-- color cyan

        ' The front crotch point comes back in BikeFCrotchPt rather than FCrotchPt, so the back
        ' routine can still align to it after its own GetPantDimensions call.
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, BikeFCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackFrontPantLength(Ss, BikeFInseam)
        ' Knee inseam point: grain plus half the hem plus KneeCir, at knee depth less SsDrop.
        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
        InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            ' With PantLenOption 1 or 2 the pad arc is located from the actual inseam end.
            ' Otherwise it is located from the knee inseam point.
            Case 1, 2
                dpP0.X = BikeFInseam.X
                ' A point 0.25 above the chosen end gives LocatePtArc a third point to bend
                ' through.
                dpP0.Y = BikeFInseam.Y + 0.25
                ' BikeFInseam is overwritten with the point 3 along that arc, so the pad ends
                ' there and not at the leg hem.
                LocatePtArc(BikeFCrotchPt, dpP0, BikeFInseam, 3, BikeFInseam)
            Case Else
                dpP0.X = InseamAtKnee.X
                dpP0.Y = InseamAtKnee.Y + 0.25
                LocatePtArc(BikeFCrotchPt, dpP0, InseamAtKnee, 3, BikeFInseam)
        End Select

        AddArcBP(FMidHip, FMidCrotch, BikeFCrotchPt)
        ' The pad outline curves from FMidHip out to 5 toward CF of the crotch point, ending 1
        ' above it. The lining arc below closes on that same end point.
        dpP0.X = BikeFCrotchPt.X - 5
        dpP0.Y = BikeFCrotchPt.Y + 2
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(FMidHip, dpP0, dpP1)

        'Lining for bike shorts FCrotchPt, 1/2"
        Locate(BikeFInseam, BikeFCrotchPt, -1, BikeFInseam)
        ' The lining edge runs from the relocated inseam point, bulging 1 across and 0.5 up, to
        ' the pad's end point 5 in from the crotch.
        dpP0.X = BikeFInseam.X - 1
        dpP0.Y = BikeFInseam.Y + 0.5
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(BikeFInseam, dpP0, dpP1)

        dpP0.X = BikeFCrotchPt.X - 4
        dpP0.Y = FMidHip.Y - 2
        gsPieceName = "Crotch Padding"
        DrawText(dpP0, 109)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(109, colLSFront, True)
        End If

        Select Case giGarmentType
            Case 11
                dpP0.X = 10
                dpP0.Y = -25
            Case Else
                dpP0.X = 10
                dpP0.Y = 0
        End Select

        'Now do the back and the back crotch lining
        BikeShortsBack()

        'Now do the crotch lining
        BikeShortsLiningFront()

    End Sub
    ''' <summary>
    ''' Draws the back crotch pad on layer 113 and joins it to the front pad on 109. BikeShortsFront
    ''' must have set BikeFCrotchPt and BikeFInseam first.
    ''' </summary>
    Friend Sub BikeShortsBack()
        'Back crotch arc at the waistline is from the CB to the hip and back up to the waistline


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 113)           '113 = Back Slack Lining Layer
        gActiveCAD.SetColor(-1, colLSBack)      '-- color meduim gray

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(BSs, BInseam)

        ' Back knee inseam point mirrors the front: grain less half the hem less KneeCir.
        BInseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        BInseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            Case 1, 2
                dpP0.X = BInseam.X
                dpP0.Y = BInseam.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseam, 3, BInseam)
            Case Else
                dpP0.X = BInseamAtKnee.X
                dpP0.Y = BInseamAtKnee.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseamAtKnee, 3, BInseam)
        End Select

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' The back outline bends 5 toward +X, the mirror of the front pad's -5.
        dpP0.X = BCrotchPt.X + 5
        dpP0.Y = BCrotchPt.Y + 2
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BMidHip, dpP0, dpP1)

        'Lining for bike shorts  FCrotchPt, +1/2"
        Locate(BInseam, BCrotchPt, -1, BInseam)
        dpP0.X = BInseam.X + 1
        dpP0.Y = BInseam.Y + 0.5
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BInseam, dpP0, dpP1)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        'Now align this with the Front Crotch using the CF/CB corners
        AlignPieces(113, BCrotchPt, BInseam, BikeFCrotchPt, BikeFInseam)
        ' AlignPieces puts the back crotch and inseam points onto the front ones before the back
        ' moves to layer 109. Seams were already added to each half separately.
        ChangeSelectedLayer(113, 109, colLSFront)

        Select Case giGarmentType
            Case 11
                dpP0.X = 10
                dpP0.Y = -25
            Case Else
                dpP0.X = 10
                dpP0.Y = 0
        End Select

        ' The joined pad is moved to 10 across, and 25 down for jumpsuits.
        SeparatePieces(109, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the front crotch pad lining on layer 110 with the same outline as the pad, then
    ''' enlarges it. It calls BikeShortsLiningBack, which aligns to the BikeF points set here.
    ''' </summary>
    Friend Sub BikeShortsLiningFront()
        'Bike Short Lining for crotch only

        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 110)           '110 = Front Slack SS layer
        gActiveCAD.SetColor(-1, colLSSFront)      '100 = color iris

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, BikeFCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackFrontPantLength(Ss, BikeFInseam)
        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
        InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            Case 1, 2
                dpP0.X = BikeFInseam.X
                dpP0.Y = BikeFInseam.Y + 0.25
                LocatePtArc(BikeFCrotchPt, dpP0, BikeFInseam, 3, BikeFInseam)
            Case Else
                dpP0.X = InseamAtKnee.X
                dpP0.Y = InseamAtKnee.Y + 0.25
                LocatePtArc(BikeFCrotchPt, dpP0, InseamAtKnee, 3, BikeFInseam)
        End Select
        AddArcBP(FMidHip, FMidCrotch, BikeFCrotchPt)
        dpP0.X = BikeFCrotchPt.X - 5
        dpP0.Y = BikeFCrotchPt.Y + 2
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(FMidHip, dpP0, dpP1)

        'Lining for bike shorts FCrotchPt, 1/2" 
        Locate(BikeFInseam, BikeFCrotchPt, -1, BikeFInseam)
        dpP0.X = BikeFInseam.X - 1
        dpP0.Y = BikeFInseam.Y + 0.5
        dpP1.X = BikeFCrotchPt.X - 5
        dpP1.Y = BikeFCrotchPt.Y + 1
        AddArcBP(BikeFInseam, dpP0, dpP1)

        Dim dpScale As Point2d
        ' The lining is scaled 1.45 across and 1.35 down, so an outline 4 wide and 6 deep becomes
        ' 5.8 by 8.1. The origin is dpP0 as the last arc left it, 1 in and 0.5 above BikeFInseam.
        dpScale.X = 1.45
        dpScale.Y = 1.35
        ScaleSelectedPieces(110, dpP0, dpScale)

        dpP0.X = FCrotchPt.X - 4
        dpP0.Y = FMidHip.Y - 2
        gsPieceName = "Crotch Pad Lining"
        DrawText(dpP0, 110)

        ' Must follow the scaling, because the back lining aligns to this piece's crotch and
        ' inseam points.
        BikeShortsLiningBack()

    End Sub
    ''' <summary>
    ''' Draws the back lining on layer 114, aligns it to the front lining and moves it onto layer
    ''' 110.
    ''' </summary>
    Friend Sub BikeShortsLiningBack()


        'Bike Short Lining
        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 114)           '114 = Back Slack SS layer
        gActiveCAD.SetColor(-1, colLSSBack)      '-- color slate

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(BSs, BInseam)
        BInseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        BInseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '09/17/24  Need to offset the cutting line when a pant leg style option is chosen
        'Check to see if any pants length is going on and if so, offset
        Select Case udtStyle.PantLenOption
            Case 1, 2
                dpP0.X = BInseam.X
                dpP0.Y = BInseam.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseam, 3, BInseam)
            Case Else
                dpP0.X = BInseamAtKnee.X
                dpP0.Y = BInseamAtKnee.Y + 0.25
                LocatePtArc(BCrotchPt, dpP0, BInseamAtKnee, 3, BInseam)
        End Select

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        dpP0.X = BCrotchPt.X + 5
        dpP0.Y = BCrotchPt.Y + 2
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BMidHip, dpP0, dpP1)

        'Lining for bike shorts  FCrotchPt, +1/2"
        Locate(BInseam, BCrotchPt, -1, BInseam)
        dpP0.X = BInseam.X + 1
        dpP0.Y = BInseam.Y + 0.5
        dpP1.X = BCrotchPt.X + 5
        dpP1.Y = BCrotchPt.Y + 1
        AddArcBP(BInseam, dpP0, dpP1)

        ' Same scale factors as the front lining, so the two halves meet at the aligned points.
        Dim dpScale As Point2d
        dpScale.X = 1.45
        dpScale.Y = 1.35
        ScaleSelectedPieces(114, dpP0, dpScale)              'Shortens bottom a little at the end

        'Line this piece up to the bottom of the back pad layer line that was scaled and adjusted
        AlignPieces(114, BCrotchPt, BInseam, BikeFCrotchPt, BikeFInseam)
        ' After alignment the back lining joins layer 110. Seams are then added once to the
        ' combined layer, not to each half as with the pad.
        ChangeSelectedLayer(114, 110, colLSSFront)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(110, colLSSFront, True)
        End If

        Select Case giGarmentType
            Case 11
                dpP0.X = 10
                ' The lining goes 45 down for jumpsuits, further than the pad's 25, so the two
                ' pieces do not overlap.
                dpP0.Y = -45
            Case Else
                dpP0.X = 10
                dpP0.Y = 10
        End Select

        SeparatePieces(110, dpP0)

    End Sub
    ''' <summary>
    ''' Drafts a front split at knee height. The upper piece is on layer 108 and the lower piece on
    ''' layer 109.
    ''' </summary>
    Friend Sub ChevronSlacksFront()


        Try
            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            SlackFrontPantLength(Ss, Inseam)


            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Extensions are fetched for any bodysuit here, not only garment type 11.
            If udtStyleText.UStyle = "Bodysuit" Then
                GetExtensions(FExtension, BExtension)
            End If

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            ' SsAtKnee.Y is forced to knee depth for every leg style. The upper grainline stops 2
            ' above it, and the lower grain and label start 5 and 6 below it.
            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select 'at the hip draw rectangle Up from sidehip
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The upper grainline ends just above the knee because the leg below belongs to the
            ' lower piece.
            dpP1.Y = SsAtKnee.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then
                'draw the closure
                Select Case udtStyle.UClosure
                    Case 1  'CF closure
                        DrawCF(CfWaistPt, FMidHip)
                        If udtStyle.ULength <> 0 Then
                            dpP0.X = fExtension
                            dpP0.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP0)
                        End If
                        dpP0.X = fExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(FMidHip, dpP1)
                    Case Else  'Side Closure
                        AddLineBP(CfWaistPt, FMidHip)
                End Select
            Else
                AddLineBP(CfWaistPt, FMidHip)
            End If
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Next draw the front waist line
            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip) 'Shortens the side seam by a measured amount to seat the figure in the pant to better fit the back of the waist
            End If

            'Add the ss and inseam
            DrawChevronPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            ' Second grainline, for the lower piece, from 5 below the knee to 2 above the hem.
            dpP0.Y = SsAtKnee.Y - 5
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)


            'Don't forget about the pant hemline!
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                Case Else 'Cuffs, No hemline
                    'No action
            End Select
            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            ' Seams go on both the upper and lower layers.
            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If

            ' VB binds And tighter than Or. This test is true for garment type 6, or for a
            ' bodysuit whose ULength is not 0.
            If giGarmentType = 6 Or udtStyleText.UStyle = "Bodysuit" And (udtStyle.ULength <> 0) Then
                dpP0.X = FSideHip.X / 2
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Front"
                DrawStyleText(dpP0, 108)
            End If

            dpP0.X = FSideHip.X / 2
            dpP0.Y = SsAtKnee.Y - 6
            gsPieceName = "Lower Front"
            ' The lower piece is always labelled, even when the upper piece gets no label.
            DrawText(dpP0, 109)


            '-------------------------------------------------------------------------------------------------
            'Separate Pieces
            '-------------------------------------------------------------------------------------------------
            Select Case giGarmentType
                Case 11

                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -CfWaistPt.Y
                    End Select


                    dpP0.X = 0
                    SeparatePieces(108, dpP0)
                    ChangeJumpsuitLayers(108, 100)
                    gdSloperYOffset = CfWaistPt.Y
                Case Else
                    dpP0.X = 0
                    dpP0.Y = 0
            End Select

            ' The lower piece is moved 6 further down than the upper. For a jumpsuit with ULength
            ' 4 and CfWaistPt.Y 40, the upper goes to -47 and the lower to -53.
            dpP0.Y = dpP0.Y - 6
            SeparatePieces(109, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of ChevronSlacksFront. The upper piece is on layer 112 and the lower on
    ''' layer 113.
    ''' </summary>
    Friend Sub ChevronSlacksBack()

        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        ' Same knee-height split as the front, for every leg style.
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'Add the sideseam line
        If udtStyle.WildCut = True Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If 'at the hip draw rectangle as up from side hip
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = SsAtKnee.Y + 2
        DrawGrainline(dpP0, dpP1)
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)    'Fastest not tangent line all others are tangent lines
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawChevronPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = SsAtKnee.Y - 5
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Don't forget about the pant hemline!
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            Case Else 'Cuffs, No hemline
                'No action
        End Select
        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        ' Same And/Or precedence as the front. Garment type 6, or a bodysuit with a nonzero
        ' ULength.
        If giGarmentType = 6 Or udtStyleText.UStyle = "Bodysuit" And (udtStyle.ULength <> 0) Then
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Back"
            DrawText(dpP0, 112)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = SsAtKnee.Y - 6
        gsPieceName = "Lower Back"
        DrawText(dpP0, 113)


        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select

                dpP0.X = gdBackXOffset
                SeparatePieces(112, dpP0)
                ' The lower back piece is placed 6 below the upper back, matching the front.
                dpP0.Y = dpP0.Y - 6
                SeparatePieces(113, dpP0)
                ChangeJumpsuitLayers(112, 104)              'Changes to Black if long or altering layers if short or med
                ' Both back layers are recoloured for jumpsuits, the lower one onto 105.
                ChangeJumpsuitLayers(113, 105)              'Changes to SS if Black                
            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
                dpP0.Y = dpP0.Y - 6
                SeparatePieces(113, dpP0)
        End Select

    End Sub

#Region "Side Panels"
    ''' <summary>
    ''' Drafts the front for a style with a separate side panel, then lays out the panel with
    ''' SlacksSidePanel.
    ''' </summary>
    Friend Sub SidePanelSlacksFront()


        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            SlackFrontPantLength(Ss, Inseam)

            'Adjust for having the grains at the front and back center, need it moved over to the front and back seamline
            FSideWaist.X = FSideWaist.X + (udtSetting.PantPanelWidth / 2)
            FSideHip.X = FSideHip.X + (udtSetting.PantPanelWidth / 2)
            Ss.X = Ss.X + (udtSetting.PantPanelWidth / 2)
            ' The side points move by half the panel width and FGrain shrinks by the same amount,
            ' so the grain X stays put. FSideHip.X -10 with FGrain 5 and a panel width of 2
            ' becomes -9 and 4, and the grain stays at -5.
            FGrain = FGrain - (udtSetting.PantPanelWidth / 2)

            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            'Note we are using the side hem to determine where the kneeline breaks towards the grain
            SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir + (udtSetting.PantPanelWidth / 2)
            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            ' The knee side point above also adds half the panel width on top of the shifted side
            ' hip.
            InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
            InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue

            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                    ' The side seam length starts with the waist-to-hip part, straight or arced to
                    ' match what was drawn.
                    dFSideseamLength = LINELENGTH(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
                    dFSideseamLength = LENGTHOFARC(FSideWaist, FMidSideHip, FSideHip)
            End Select 'at the hip draw rectangle Up from sidehip
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)    'Fastest and not tangent line
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            'Add hem to side seam not for sleeping style
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' dpP1 is rebuilt because the grainline step reused it. The hip drop line is then
            ' added to the side seam length.
            dFSideseamLength = dFSideseamLength + LINELENGTH(FSideHip, dpP1)
            ' Leg styles 2 and 4 run straight from the hip drop to the hem. Styles 1, 3 and 5 pass
            ' through the knee point. For example, 8 + 1.5 + 30 gives a length of 39.5.
            Select Case udtStyle.PantLegStyle
                Case 2, 4
                    dFSideseamLength = dFSideseamLength + LINELENGTH(dpP1, Ss)
                Case 1, 3, 5
                    dFSideseamLength = dFSideseamLength + LINELENGTH(dpP1, SsAtKnee)
                    dFSideseamLength = dFSideseamLength + LINELENGTH(Ss, SsAtKnee)
            End Select
            If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
                Select Case udtStyle.PantLegStyle
                    Case 2 'Tapered style
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        'Straight style or modified Super Skinny style
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                'Don't forget about the pant hemline!
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5
                        If giGarmentType <> 1 Then
                            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                        End If
                    Case Else 'Cuffs, No hemline
                        'No action
                End Select
            End If

            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The front label is drawn for every garment type here, not only types 1 and 6.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


            '-------------------------------------------------------------------------------------------------
            'Separate Pieces
            '-------------------------------------------------------------------------------------------------
            Select Case giGarmentType
                Case 11

                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.X = 0
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.X = 0
                            dpP0.Y = -CfWaistPt.Y
                    End Select

                    SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

            ' Must come after the side seam length is summed. FSideHip is passed already shifted
            ' by half the panel width.
            SlacksSidePanel(FSideHip)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back piece for the side panel style. Its sides move toward -X by half the panel width.
    ''' </summary>
    Friend Sub SidePanelSlacksBack()

        'Get Dimensions and vars we need from Front Draw
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(Ss, Inseam)
        'Adjust for having the grains at the front and back center vs the front and back seamline
        BSideWaist.X = BSideWaist.X - (udtSetting.PantPanelWidth / 2)
        BSideHip.X = BSideHip.X - (udtSetting.PantPanelWidth / 2)
        Ss.X = Ss.X - (udtSetting.PantPanelWidth / 2)
        ' As on the front, BGrain shrinks by the same half width, so BSideHip.X - BGrain is
        ' unchanged.
        BGrain = BGrain - (udtSetting.PantPanelWidth / 2)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' The knee side point also gives up half the panel width, so the back knee narrows toward
        ' the panel.
        SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir - (udtSetting.PantPanelWidth / 2)
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue


        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        'Add the sideseam line
        If udtStyle.WildCut = True Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If 'at the hip draw rectangle above sidehip
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
            Select Case udtStyle.PantLegStyle
                Case 2 'Tapered style
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    'Straight style or modified Super Skinny style
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select 'No Hemline
        End If

        If udtStyle.HemlineTreatment <> 5 Then
            'Don't forget about the back hemline!
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    If giGarmentType <> 1 Then
                        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                    End If
                Case Else 'Cuffs, No hemline
                    'No action
            End Select
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label is always drawn for this style.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -CfWaistPt.Y
                End Select
            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = 0
        End Select
        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Lays the side panel flat as a rectangle PantPanelWidth wide, to the -X side of the given
    ''' FSideHip. Its hem is at Y 0 and its waist at Y = dFSideseamLength.
    ''' </summary>
    Friend Sub SlacksSidePanel(FSideHip As Point2d)
        'Lay out the slacks side panel
        'Set up variables
        Dim SSPRightHem As Point2d

        ' With FSideHip.X -9, a panel width of 3 and a side seam of 39.5, the corners are at X -12
        ' and -9 and at Y 0 and 39.5.
        SSPRightHem.X = FSideHip.X
        SSPRightHem.Y = 0
        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = dFSideseamLength

        'Setup the side panel waist as a Variable, Fixed, or contour 1/2" elastic casing width


        'Setup the layers, colors, linestyles and set the draw method needed
        gActiveCAD.SetLayer(-1, 113)           '113 = Back Slacks SS layer
        gActiveCAD.SetColor(-1, colLSBack)

        ' The panel's waist follows the same LWaist choice as the pants: a casing for 1 and 3, or
        ' a plain line for 2 and 4.
        Select Case udtStyle.LWaist
            Case 1, 3
                If giGarmentType = 11 Then
                    If udtStyle.ULength = 2 Then
                        EmpireSidePanel(dpP0, dpP0, dpP1)
                    Else
                        DrawPantsBackCasing(dpP1, dpP0)
                    End If
                Else
                    DrawPantsBackCasing(dpP1, dpP0)
                End If

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(dpP1, dpP0)
        End Select


        'Add the sideseam line
        dpP0.X = FSideHip.X
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X
        dpP1.Y = SSPRightHem.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP0.Y = dFSideseamLength
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = SSPRightHem.Y
        AddLineBP(dpP0, dpP1)

        'Add the hemline
        dpP0.X = FSideHip.X
        dpP0.Y = SSPRightHem.Y
        dpP1.X = FSideHip.X - udtSetting.PantPanelWidth
        dpP1.Y = SSPRightHem.Y
        ' Any nonzero HemlineTreatment gives a plain cut edge. Only 0 draws a hemline with its
        ' seam box below.
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(dpP0, dpP1)
        Else
            DrawHemline(dpP0, dpP1)
        End If

        ' - If add seams, then add them
        If udtSetting.SeamAll > 0 And udtStyle.HemlineTreatment = 0 Then
            ' The hem box reaches SeamAll past each side and HemWidth below the hem. With SeamAll
            ' 0.5 and HemWidth 1.5 it is 4 wide and 1.5 deep for a panel 3 wide.
            dpP0.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
            dpP0.Y = SSPRightHem.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
            dpP1.Y = SSPRightHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FSideHip.X + udtSetting.SeamAll
            dpP0.Y = SSPRightHem.Y
            dpP1.X = FSideHip.X + udtSetting.SeamAll
            dpP1.Y = SSPRightHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FSideHip.X + udtSetting.SeamAll
            dpP0.Y = SSPRightHem.Y - udtSetting.HemWidth
            dpP1.X = FSideHip.X - udtSetting.SeamAll - udtSetting.PantPanelWidth
            dpP1.Y = SSPRightHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        dpP0.X = FSideHip.X - (udtSetting.PantPanelWidth - 1)
        ' The label uses FSideWaist.Y from the last GetPantDimensions, about 5 below the waist.
        dpP0.Y = FSideWaist.Y - 5
        gsPieceName = "Side Panel"
        DrawText(dpP0, 113)

        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------
        dpP0.X = -(udtSetting.PantPanelWidth)
        dpP0.Y = Ss.Y
        ' The panel is moved left by its own width and down to the hem level Ss.Y. Jumpsuits get a
        ' second move below.
        SeparatePieces(113, dpP0)

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 4
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select
                dpP0.X = 2
                SeparatePieces(113, dpP0)
        End Select
    End Sub

#End Region
    ''' <summary>
    ''' Drafts the front for a stretch yoke style. It has a level waist, a straight side seam and no
    ''' casing.
    ''' </summary>
    Friend Sub StretchYokePantFront()

        'Draw the Slacks with a Stretch Yoke

        Try
            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight blue
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The side waist is raised or lowered to the CF waist height, so the yoke seam is a
            ' straight horizontal line.
            FSideWaist.Y = CfWaistPt.Y
            AddLineBP(CfWaistPt, FSideWaist)    'Fastest and not tangent line
            gdFYokeLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' For this style the recorded waist length equals the yoke length.
            gdFWaistLength = gdFYokeLength
            AddLineBP(FSideWaist, FSideHip)

            'at the hip draw rectangle up 1/4" + hipshape
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Add Grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            'Select the front hemline
            If udtStyle.HemlineTreatment = 5 Then 'Has cuff hemline treatment, so draw the cuff
                Select Case udtStyle.PantLegStyle
                    Case 2 'Tapered style
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        'Straight style or modified Super Skinny style
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                'Don't forget about the pant hemline!
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                    Case Else 'Cuffs, No hemline
                        'No action
                End Select
            End If

            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip) 'Shortens the side seam by a measured amount to seat the figure in the pant to better fit the back of the waist
            End If

            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = FSideHip.X / 2
            ' The label sits 4 below the waist, not below the dart length as in the other fronts.
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of StretchYokePantFront, with the side waist brought level with CB.
    ''' </summary>
    Friend Sub StretchYokePantBack()
        'Draw the Slacks with a Stretch Yoke

        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '-- color meduim blue

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        BSideWaist.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, BSideWaist)    'Fastest and not tangent line
        gdBYokeLength = LINELENGTH(CbWaistPt, BSideWaist)
        ' Back waist length equals the back yoke length.
        gdBWaistLength = gdBYokeLength
        AddLineBP(BSideWaist, BSideHip)

        'at the hip draw rectangle up 1/4" + hipshape
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'Add Grainline
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
            Select Case udtStyle.PantLegStyle
                Case 2 'Tapered style
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    'Straight style or modified Super Skinny style
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If
        If udtStyle.HemlineTreatment <> 5 Then
            'Don't forget about the back hemline!
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
                Case Else 'Cuffs, No hemline
                    'No action
            End Select
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        
        'Offset the back piece
        If udtStyle.LDarts = 2 Then
            ' With LDarts 2 the back is moved left by 6 plus the pleat width instead of by
            ' FSideHip.X.
            dpP0.X = -(6 + udtSetting.PleatWidth)
            dpP0.Y = 0
        Else
            dpP0.X = FSideHip.X
            dpP0.Y = 0
        End If
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a two-piece princess front. The centre front goes on layer 108 and the side front on
    ''' layer 109, split along a vertical line from the dart point to the hem.
    ''' </summary>
    Friend Sub PrincessSeamPantFront()

        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


            If udtStyleText.UStyle = "Bodysuit" Then
                GetExtensions(FExtension, BExtension)
            End If

            Dim dDartWidth As Double 'Sets the dart width
            If giGarmentType = 11 Then
                If udtStyle.ULength = 0 Then
                    GetFrontDartPoint(DartPt1, dpP0)
                    ' The dart width is split evenly around the dart point. A width of 2 puts
                    ' RDart1 1 to one side and LDart1 1 to the other. A width of 0 puts both legs
                    ' on the dart point.
                    dDartWidth = GetFrontDartWidth(FWaist, Math.Abs(FSideHip.X))
                    If dDartWidth <> 0 Then dDartWidth = dDartWidth / 2
                    RDart1.X = DartPt1.X + dDartWidth
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = DartPt1.X - dDartWidth
                    LDart1.Y = RDart1.Y
                    ' The dart point is placed LFDartLength below the CF waist.
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                ElseIf udtStyle.ULength = 2 Then
                    GetFrontDartPoint(DartPt1, dpP0)
                    ' The empire dart legs must already be in gdpEmpireFRDart and gdpEmpireFLDart
                    ' before this branch runs.
                    RDart1.X = gdpEmpireFRDart.X      ' + Skirt Width / 4"
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = gdpEmpireFLDart.X      ' - Skirt Width / 4"
                    LDart1.Y = RDart1.Y
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                Else    'Selects skirts with decorative darts
                    ' Here both legs sit at the same point, FDartPosition along the waist from CF.
                    ' The dart has no width and only marks where the princess line starts.
                    Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                    RDart1.Y = CfWaistPt.Y
                    LDart1.X = RDart1.X
                    LDart1.Y = RDart1.Y
                    DartPt1.X = RDart1.X
                    DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
                End If
            Else
                Locate(CfWaistPt, FSideWaist, udtSetting.FDartPosition, RDart1)
                RDart1.Y = CfWaistPt.Y
                LDart1.X = RDart1.X
                LDart1.Y = RDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
            End If
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            ' The princess line reaches the hem directly below RDart1.
            FCenterHem.X = RDart1.X      '+ Skirt Width / 4"
            FCenterHem.Y = Ss.Y

            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue


            Select Case udtStyle.LWaist
                Case 1, 3
                    DrawPantsGoredFrontCasing(CfWaistPt, FSideWaist, RDart1)

                Case 2, 4
                    AddLineBP(CfWaistPt, RDart1)
                    ' The recorded length is the full CF-to-side waist, although only the
                    ' CF-to-dart segment is drawn on this piece.
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select


            'First draw dart and waistline
            gActiveCAD.SetLayer(-1, 108)    '108 = Front Pant Layer
            ' The layer and colour are set again so the dart lands on 108 whatever the casing
            ' routine left active.
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'Add the front crotch arc Drawing a 2 piece dart
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            If giGarmentType = 11 And udtStyleText.UStyle = "Bodysuit" Then


                'draw the closure
                Select Case udtStyle.UClosure
                    Case 1  'CF closure
                        DrawCF(CfWaistPt, FMidHip)
                        If udtStyle.ULength <> 0 Then
                            dpP0.X = fExtension
                            dpP0.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP0)
                        End If
                        dpP0.X = fExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = fExtension
                        dpP1.Y = FMidHip.Y
                        AddLineBP(FMidHip, dpP1)

                    Case Else  'Side Closure
                        AddLineBP(CfWaistPt, FMidHip)
                End Select
            Else
                AddLineBP(CfWaistPt, FMidHip)
            End If

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam
            'Check to see if kneeline is going on
            dpP1.X = DartPt1.X
            ' The princess line drops straight from the dart point to hem level.
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)
            'Add Kneeline from end of dart
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' On the centre front the kneeline runs from the princess line to the inseam. The
                ' side front adds its own part later.
                dpP0.X = DartPt1.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, InseamAtKnee)
                gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
            End If

            'Next draw the front waist line
            If udtMeas.SeatedFigure Then
                dpP0.X = FMidHip.X
                dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X
                dpP1.Y = FSideHip.Y
                DrawDartCenter(dpP0, dpP1)
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y + 0.5
                DrawMarkings(dpP0, dpP1)
                dpP0.X = DartPt1.X
                dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = FMidHip.X
                dpP1.Y = FSideHip.Y - 0.5
                DrawMarkings(dpP0, dpP1) 'End Marking offset
            End If

            'Add Grainline
            dpP0.X = DartPt1.X + 1
            ' The centre front grain sits 1 to the side of the princess line and starts at hip
            ' depth below the waist.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = dpP0.X
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Add the sideseam to the princess seam line
            gActiveCAD.SetLayer(-1, 109)           'Make sure we'll search the layer 109 and only the 'must search' flag, on Slacks SS layer
            ' Everything from here to the side front label is drawn on layer 109, the side front.
            gActiveCAD.SetColor(-1, colLSFront)     '

            'Add the dart line
            Select Case udtStyle.LWaist
                ' Only plain waists draw the side waist segment here. Casings were drawn before,
                ' with the gored casing routine.
                Case 2, 4 'Variable, Fixed 1/2" elastic width 
                    AddLineBP(FSideWaist, LDart1)
            End Select
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            'Add the sideseamn
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select
            'at the hip draw rectangle up 1/4" + hipshape
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Add the princess line
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)
            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(SsAtKnee, dpP1)
                ' The front knee width is the sum of both pieces' kneelines. For example, 4 on the
                ' centre plus 5 on the side gives 9.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If
            'Add Grainline
            dpP0.X = FSideHip.X + (FGrain - 2)
            ' The side front grain sits 2 short of the usual front grain position.
            dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth
            dpP1.X = FSideHip.X + (FGrain - 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'add the ss and inseam Drawing 2 piece Princess Seams
            DrawPrincessPantsFrontSSInseam(FCenterHem, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'Setup the style for the bottom hemline Front
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    ' The princess hemline is drawn only when seams are being added.
                    If udtSetting.SeamAll > 0 Then
                        DrawPrincessPantsFrontHemline(FCenterHem, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
                    End If
                Case Else 'Cuffs, No hemline
                    'No action
            End Select
            ' VB And binds tighter than Or. The labels appear for garment type 6, or for a
            ' bodysuit with a nonzero ULength.
            If giGarmentType = 6 Or udtStyleText.UStyle = "Bodysuit" And (udtStyle.ULength <> 0) Then
                dpP0.X = FSideHip.X + (FGrain + 0.5)
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Front"
                DrawStyleText(dpP0, 108)


                dpP0.X = FSideHip.X + 2
                dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
                gsPieceName = "Side Front"
                DrawText(dpP0, 109)
            End If
            If udtMeas.SeatedFigure Then
                ' On the side front the crotch tuck runs from the dart point to the side hip.
                DrawPantsCrotchTuck(DartPt1, FSideHip)
            End If

            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(109, colLSFront, True)
            End If

            Select Case giGarmentType
                Case 11

                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -CfWaistPt.Y
                    End Select
                    dpP0.X = 0


                    SeparatePieces(108, dpP0)

                    ' GetSeparatePiecesFrontOffset supplies the side front's X. Its Y is then
                    ' reset by the same ULength rule as the centre front.
                    GetSeparatePiecesFrontOffset(dpP0)


                    Select Case udtStyle.ULength
                        Case 1, 2
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 4
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -CfWaistPt.Y
                    End Select

                    SeparatePieces(109, dpP0)
                    gdSloperYOffset = -CfWaistPt.Y

                    ' Layers are recoloured only for ULength 0.
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(108, 100)      'Changes to Black if long or altering layers if short or med
                    If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(109, 102)      'Changes to Gray
                Case Else


                    ' For other garments only the side front moves, 4 toward -X. The centre front
                    ' stays where it was drafted.
                    dpP0.X = -4
                    dpP0.Y = 0

                    SeparatePieces(109, dpP0)

            End Select
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try


    End Sub
    ''' <summary>
    ''' Drafts a two-piece princess back. The centre back goes on layer 112 and the side back on
    ''' layer 113, split at the back dart.
    ''' </summary>
    Friend Sub PrincessSeamPantBack()

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)


        Dim dDartWidth As Double
        If giGarmentType = 11 Then
            If udtStyle.ULength = 0 Then
                GetBackDartPoint(DartPt1, dpP0)
                ' The back dart width uses the distance from the body width to the side hip, not
                ' the side hip X alone as on the front.
                dDartWidth = GetBackDartWidth(BWaist, gdBodyWidth - Math.Abs(BSideHip.X))
                If dDartWidth <> 0 Then dDartWidth = dDartWidth / 2
                LDart1.X = DartPt1.X - dDartWidth
                LDart1.Y = CbWaistPt.Y
                RDart1.X = DartPt1.X + dDartWidth
                RDart1.Y = LDart1.Y
                ' The back dart point is placed LBDartLength below the waist.
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            ElseIf udtStyle.ULength = 2 Then
                GetBackDartPoint(DartPt1, dpP0)
                ' The empire back dart legs must already be in gdpEmpireBRDart and
                ' gdpEmpireBLDart.
                RDart1.X = gdpEmpireBRDart.X      '- Skirt Width / 4"
                RDart1.Y = CbWaistPt.Y
                LDart1.X = gdpEmpireBLDart.X      '- Skirt Width / 4"
                LDart1.Y = RDart1.Y
                DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
            Else    'Selects skirts with decorative darts or jumpsuits with skirts
                ' Both legs sit BDartPosition along the waist from CB, giving a zero-width dart
                ' that only marks the princess line.
                Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
                LDart1.Y = CbWaistPt.Y
                RDart1.X = LDart1.X
                RDart1.Y = LDart1.Y
                DartPt1.X = RDart1.X
                DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
            End If
        Else
            Locate(CbWaistPt, BSideWaist, udtSetting.BDartPosition, LDart1)
            LDart1.Y = CbWaistPt.Y
            RDart1.X = LDart1.X
            RDart1.Y = LDart1.Y
            DartPt1.X = RDart1.X
            DartPt1.Y = LDart1.Y - udtSetting.LBDartLength
        End If

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25
        ' The back princess line reaches the hem below LDart1.
        BCenterHem.X = LDart1.X      '- Skirt Width / 4"
        BCenterHem.Y = Ss.Y


        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue

        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsGoredBackCasing(CbWaistPt, BSideWaist, LDart1)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, LDart1)
                ' The recorded back waist is the full CB-to-side length, though the drawn line
                ' stops at LDart1.
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select


        'The dartline to the princess line for the back of the slacks
        gActiveCAD.SetLayer(-1, 112)           'Make sure we'll search the layer 112 and only the 'must search' flag, on slacks layer
        ' The layer is set again so the dart lands on 112 after the casing routine.
        gActiveCAD.SetColor(-1, colLBack)      '--


        'First draw the dart and the waistline
        AddLineBP(LDart1, DartPt1)

        'Add the princess line
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = DartPt1.X
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP1, InseamAtKnee)
            ' Centre back kneeline, from the princess line to the inseam. The side back adds its
            ' part to gdBKneeWidth below.
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If
        'Add Crotch Arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Add Grainline
        dpP0.X = BSideHip.X - (BGrain + 2)
        ' The centre back grain is 2 further toward CB than the usual back grain.
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)


        gActiveCAD.SetLayer(-1, 113)           '113 = Back Slacks SS layer
        ' From here the side back is drawn on layer 113.
        gActiveCAD.SetColor(-1, colLSBack)
        Select Case udtStyle.LWaist
            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(BSideWaist, RDart1)
        End Select

        'Back Sideseam and sideline to the princess line
        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                AddArcBP(BSideWaist, BMidSideHip, BSideHip)
        End Select 'at the hip draw rectangle as up from side hip
        FilledRectangleMarking(BSideHip)
        'Add the dart line
        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        'Add the sideseam from the hip up
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        'Add the princess line
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = DartPt1.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP0, SsAtKnee)
            ' The back knee width is the sum of the centre back and side back kneelines.
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If
        'Add Grainline
        dpP0.X = BSideHip.X - (BGrain - 2)
        ' The side back grain is 2 toward the side from the usual back grain.
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BGrain - 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'add the ss and inseam
        DrawPrincessPantsBackSSInseam(BCenterHem, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'Setup the style for the bottom hemline Back
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                If udtSetting.SeamAll > 0 Then
                    DrawPrincessPantsBackHemline(BCenterHem, Ss, Inseam, BSideHip)
                End If
            Case Else
                'No action
        End Select
        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, True)
        End If

        ' Same And/Or precedence: garment type 6, or a bodysuit with a nonzero ULength.
        If giGarmentType = 6 Or udtStyleText.UStyle = "Bodysuit" And (udtStyle.ULength <> 0) Then
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Back"
            DrawText(dpP0, 112)
            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = CbWaistPt.Y - 4
            gsPieceName = "Side Back"
            DrawText(dpP0, 113)
        End If
        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------

        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1, 2
                        ' For lengths 1, 2 and 4 the centre back moves 3 further left than
                        ' gdBackXOffset. The side back uses gdBackXOffset itself.
                        dpP0.X = gdBackXOffset - 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                        gdSideBackXOffset = gdBackXOffset
                    Case 4
                        dpP0.X = gdBackXOffset - 3
                        dpP0.Y = -(CfWaistPt.Y + 7)
                        gdSideBackXOffset = gdBackXOffset
                    Case Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -CfWaistPt.Y
                End Select

                SeparatePieces(112, dpP0)
                ' The side back keeps the centre back's Y and takes its X from gdSideBackXOffset.
                dpP0.X = gdSideBackXOffset


                SeparatePieces(113, dpP0)

                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(112, 104)      'Changes to Black
                If udtStyle.ULength = 0 Then ChangeJumpsuitLayers(113, 105)      'or altering layers if short or med

            Case Else
                ' Outside jumpsuits the centre back moves 3 further than the side back, which
                ' moves by FSideHip.X.
                dpP0.X = FSideHip.X - 3
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
                dpP0.X = FSideHip.X
                dpP0.Y = 0
                SeparatePieces(113, dpP0)
        End Select

    End Sub
    ''' <summary>
    ''' Drafts a one-piece leg with no side seam. The front is drawn on 108, then the back is drawn,
    ''' fitted to it and moved onto 108.
    ''' </summary>
    Friend Sub NoSideseamElasticSlacksFront()
        'Slack style with elastic around the hip & leg 1/2" less than the actual hip & Pant leg Bottom cirumference
        Try
            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight Blue


            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            SlackFrontPantLength(Ss, Inseam)
            ' PantsHemline 0 or 6 turns up a full HemWidth. Any other positive value only turns up
            ' SeamAll. For example, SeamAll 0.5 and HemWidth 1.5 give 0.5 or 1.5.
            If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 6 Then
                'Cuffs or folded ends
                HemAllowance = udtSetting.SeamAll
            Else
                'Double fold or single fold
                HemAllowance = udtSetting.HemWidth
            End If

            AddLineBP(CfWaistPt, FSideWaist)    'Fastest and not tangent line
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' The side curve is found from the hip arc. P1 lies 0.25 further along it than P0, and
            ' the waist-to-hip arc runs through P1 to P0.
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2, P0)
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2.25, P1)
            Select Case udtStyle.PantLegStyle
                Case 4
                    'Draw bodice dart marking before adding the bodice dart
                    DrawArcMarkings(FSideWaist, dpP1, FSideHip)
                    ' Super skinny replaces the curve with a level line from the side waist to a
                    ' point above the side hip.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP0)    'Line from side waist to hip
                Case Else
                    AddArcBP(FSideWaist, P1, P0)
            End Select

            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' LClosure 9 only marks the CF line. Every other closure draws it as a cut line.
            If udtStyle.LClosure = 9 Then
                DrawMarkings(CfWaistPt, FMidHip)
            Else
                AddLineBP(CfWaistPt, FMidHip)
            End If

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam
            dpP1.X = FCrotchExt - 0.5
            ' The crotch extension curve ends at the same point the inseam starts from. FCrotchExt
            ' 2 with FCrotchPt.Y 30 ends it at (1.25, 28).
            dpP1.Y = FCrotchPt.Y - FCrotchExt / 2
            dpP2.X = FCrotchExt - 0.75
            dpP2.Y = FCrotchPt.Y - FCrotchExt
            AddArcBP(FCrotchPt, dpP1, dpP2)
            'Add Inseam
            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            AddLineBP(dpP0, Inseam)
            ' LegLength now holds the inseam length, not the crotch arc.
            LegLength = LINELENGTH(dpP0, Inseam)
            'Don't forget about the pant hemline
            Select Case udtStyle.PantLegStyle
                Case 2
                    'Tapered style
                    dpP0.X = Ss.X + 1
                    ' The tapered hem curve rises only 0.05 over 1 in from the side.
                    dpP0.Y = Ss.Y + 0.05
                    DrawHemlineCurve(Ss, dpP0, Inseam)

                    'Inseam from Crotch to Side Seam curve
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    Locate(dpP0, dpP1, HemAllowance, P0)
                    dpP1.X = dpP0.X - HemAllowance
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    ' InseamAtHem is set HemAllowance from the inseam seam line, turned by twice
                    ' the angle measured at dpP0.
                    LinePt(dpP0, P0, HemAllowance, (DartAngle * 2), InseamAtHem)
                    'If add seams then add them
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Ss.X + 1
                        ' The hem seam curve follows the hemline curve, lowered by HemAllowance.
                        dpP0.Y = Ss.Y + 0.05 - HemAllowance
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)

                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
                Case 4
                    'super skinny style bottoms
                    InseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    ' Super skinny turns up a straight hem SeamAll past the inseam and
                    ' HemAllowance deep.
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemline(Inseam, Ss)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - HemAllowance
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
            End Select

            ' The front hem points are saved for NoSideseamElasticSlacksBack, which must run after
            ' them to fit the back to the front.
            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y
            'Draw an elastic marking line at the front hip 1/2"
            dpP0.X = BSideWaist.X - 0.5
            ' The elastic marking runs from the front side waist to 0.5 short of the back side
            ' waist.
            dpP0.Y = BSideWaist.Y
            AddLineBP(FSideWaist, dpP0)    'Fastest and not tangent line

            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                ' Seams are added to the front while it is alone on 108, before the back is moved
                ' onto that layer.
                AddSeams(108, colLFront, True)
            End If
            'Draw the back waist and hem
            NoSideseamElasticSlacksBack()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the back and fits it to the front along the former side seam. It needs gdpFSsAtHem
    ''' from NoSideseamElasticSlacksFront.
    ''' </summary>
    Friend Sub NoSideseamElasticSlacksBack()
        'Slack style with elastic around the hip & leg 1/2" less than the actual hip & Pant leg Bottom cirumference
        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '-- color medium Blue

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        SlackBackPantLength(Ss, Inseam)
        ' Same hem allowance rule as the front: PantsHemline 0 or 6 takes HemWidth, other positive
        ' values take SeamAll.
        If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 6 Then
            'Cuffs or folded ends
            HemAllowance = udtSetting.SeamAll
        Else
            'Double fold or single fold
            HemAllowance = udtSetting.HemWidth
        End If
        Dim HipPos As Double

        HipPos = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        AddLineBP(CbWaistPt, BSideWaist)    'Fastest and not tangent line
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        Select Case udtStyle.PantLegStyle
            Case 4
                'Draw bodice dart marking before adding the bodice dart
                If udtStyle.WildCut = True Then
                    ' A WildCut super skinny back runs straight from the side waist to a point 2
                    ' from the side hip, with marks down to the hip.
                    Locate(BSideHip, BSideWaist, 2, P0)
                    'Line from side waist to hip
                    AddLineBP(BSideWaist, P0)
                    DrawMarkings(BSideHip, P0)
                Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideHip, dpP1, BSideWaist, 2, P0)
                    LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)
                    DrawArcMarkings(BSideWaist, dpP1, BSideHip)

                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(BSideWaist, dpP0)    'Line from side waist to hip
                End If
            Case Else
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideHip, dpP1, BSideWaist, 2, P0)
                LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)

                AddArcBP(BSideWaist, P1, P0)
        End Select

        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        'Back crotch length
        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line

        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'Back crotch length
        dpP0.X = BCrotchPt.X
        If udtStyle.PantLegStyle = 4 Then
            ' Super skinny brings the inseam end under the crotch point, so the back inseam is
            ' vertical.
            Inseam.X = BCrotchPt.X
        End If

        AddLineBP(Inseam, BCrotchPt)
        If udtStyle.PantLegStyle = 2 Then
            ' The back hem curve rises 0.05 over 1 toward -X, the mirror of the front.
            dpP0.X = Ss.X - 1
            dpP0.Y = Ss.Y + 0.05
            DrawHemlineCurve(Ss, dpP0, Inseam)

            If udtSetting.SeamAll > 0 Then
                ' P0 and P1 are set SeamAll in from each inseam end and pushed SeamAll off the
                ' inseam. The hem seam end then turns a fixed 8 degrees over HemAllowance.
                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
                Locate(P0, P1, -HemAllowance, P1)
                LinePt(P0, P1, HemAllowance, DEG2RAD(-8), InseamAtHem)
                DrawHemlineSeam(P0, InseamAtHem) 'Inseam seam line
                dpP0.X = Ss.X - 1
                dpP0.Y = Ss.Y + 0.05 - HemAllowance
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y - HemAllowance
                DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
            End If
        End If
        '-----------------------------------------------------------------------------------------
        'Shift the back pant piece to fit the front pant piece
        '-----------------------------------------------------------------------------------------
        Dim HemSideSeamPos As Double = Math.Abs(Math.Abs(FSideHip.X) - Math.Abs(BSideHip.X))
        'The distance is the elastic act as a sideseam tie to keep the back and front tied together
        dpP0.X = BSideHip.X - HemSideSeamPos
        ' The back is compared one side-hip difference over. FSideHip.X -10 and BSideHip.X -12
        ' give HemSideSeamPos 2.
        dpP0.Y = BSideHip.Y
        dpP1.X = Ss.X - HemSideSeamPos
        dpP1.Y = Ss.Y

        ' DartAngle is the angle at the shifted back side hip between the front hem side point and
        ' the back one. The tapered back is turned by half of it.
        DartAngle = CalcAngle(dpP0, gdpFSsAtHem, dpP1)
        Select Case udtStyle.PantLegStyle
            Case 4
                DrawHemline(Ss, Inseam)

                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance

                    DrawHemlineSeam(dpP0, InseamAtHem)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y - HemAllowance
                    DrawHemlineSeam(dpP1, InseamAtHem)
                End If
        End Select

        ' One line joins the front and back side waists, because there is no side seam between
        ' them.
        AddLineBP(FSideWaist, BSideWaist)    'Fastest and not tangent line

        Select Case udtStyle.PantLegStyle
            Case 2
                'Tapered style
                'Need to readjust the back when it is tapered

                LegLength = LINELENGTH(BSideWaist, BSideHip)
                ' The back side waist is turned by minus half DartAngle about the side hip. It
                ' keeps its distance, which LegLength holds here.
                If udtStyle.PantLegStyle = 2 Then LinePt(BSideHip, BSideWaist, LegLength, -(DartAngle / 2), BSideWaist)
                ' Lines the back side hip and hem up with the front ones before the rotation.
                AlignPieces(112, BSideHip, Ss, FSideHip, gdpFSsAtHem)
        End Select
        Select Case udtStyle.PantLegStyle
            Case 2
                'Tapered style
                'Need to readjust the back when it is tapered
                bReturnVal = gActiveCAD.SelectAll
                ' Rotates every selected entity by half DartAngle about BSideHip. SelectAll picks
                ' the whole drawing.
                RotateSelectedBP(BSideHip, DartAngle / 2)
                gActiveCAD.DeSelectAll()
            Case 4
                'super skinny style bottoms
                dpP0.X = HemSideSeamPos
                dpP0.Y = 0
                ' Super skinny needs no rotation. The back is only shifted by the side-hip
                ' difference.
                SeparatePieces(112, dpP0)
        End Select

        'Add Grainline
        dpP0.X = FSideHip.X
        ' One grainline, on the former side seam at the front side hip X, serves the joined piece.
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 7
        gsPieceName = "Front and Back"
        ' The joined piece's label goes on layer 108.
        DrawStyleText(dpP0, 108)

        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)      'Change the Sideseam line and color
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)


            ' Every back entity moves onto layer 108 so front and back form one piece. This comes
            ' after the back seams were added on 112.
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)      'Change the Sideseam line and color
            End If

            bReturnVal = gActiveCAD.Next(EHandle)
        Loop

    End Sub
    ''' <summary>
    ''' Drafts a boyfriend front. The leg is straight and FHem wide from the side hip, with no
    ''' curved side seam.
    ''' </summary>
    Friend Sub BoyfriendSlacks()

        Try
            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight blue


            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            'Select Waist style 'Update the casing type
            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing


                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            'Add the sideseam line
            AddLineBP(FSideWaist, FSideHip)
            'at the hip draw Pant leg markings & rectangle up 1/4" + hipshape
            FilledRectangleMarking(FSideHip)
            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The boyfriend kneeline spans exactly FHem from the side hip.
                dpP0.X = FSideHip.X
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FHem
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, dpP1)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If
            'Add Grainline
            dpP0.X = FSideHip.X + (FHem / 2)
            ' The grain is centred in the FHem-wide leg.
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + (FHem / 2)
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam

            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)

            'Select the front hemline
            If udtStyle.HemlineTreatment = 5 Then 'Has cuff hemline treatment, so draw the cuff
                'Straight style or modified Super Skinny style
                dpP0.X = FSideHip.X
                ' The cuff reference points span the same FHem width at knee height.
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FHem
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                StraightLegRolledCuff(dpP0, Ss, Inseam)
            Else
                'Don't forget about the pant hemline!
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If udtMeas.SeatedFigure Then
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If
            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Boyfriend back. The leg is BHem wide toward -X from the back side hip.
    ''' </summary>
    Friend Sub BoyfriendSlacksBack()

        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        'Add the sideseam line
        AddLineBP(BSideWaist, BSideHip)

        'at the hip draw rectangle as up from side hip
        FilledRectangleMarking(BSideHip)
        'Add Grainline
        dpP0.X = BSideHip.X - (BHem / 2)
        ' The back grain is centred in the BHem-wide leg.
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - (BHem / 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = BSideHip.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BHem
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP0, dpP1)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)
        End If
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawBoyfriendPantsBackSSInseam(BSideHip, BCrotchPt, BHem, Ss, Inseam)

        If udtStyle.HemlineTreatment = 5 Then   'Has cuff hemline treatment, so draw the cuff
            'Straight style or modified Super Skinny style
            dpP0.X = BSideHip.X
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BHem
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            StraightLegRolledCuff(dpP0, Ss, Inseam)
        End If
        If udtStyle.HemlineTreatment <> 5 Then
            'Don't forget about the back hemline!
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        '-------------------------------------------------------------------------------------------------
        'Separate Pieces
        '-------------------------------------------------------------------------------------------------
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)


    End Sub
    Friend Sub NoSideseamBoyfriendSlacks()


        Try
            gActiveCAD.SetLayer(-1, 108)           'Make sure we'll search the layer 108 and only the 'must search' flag, on Skirts reset global variables
            gActiveCAD.SetColor(-1, colLFront)      '108 = color LiteLight blue


            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            'Select Waist style 'Update the casing type
            Select Case udtStyle.LWaist
                Case 1, 3 'Draw Front casing


                    DrawPantsFrontCasing(CfWaistPt, FSideWaist)

                Case 2, 4
                    'Variable, Fixed 1/2" elastic width 

                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            'Add the kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Add the front crotch arc
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add the ss and inseam

            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)
            'Don't forget about the pant hemline!

            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            'If add seams then add them
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The back is drawn after the front and then moved onto the front's layer.
            NoSideseamBoyfriendSlacksBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Boyfriend back without a side seam. It is shifted against the front and moved onto layer 108
    ''' with the front colour.
    ''' </summary>
    Friend Sub NoSideseamBoyfriendSlacksBack()



        'Setup the layers, colors, linestyles and set the draw method if needed
        gActiveCAD.SetLayer(-1, 112)           '112 = Back Slacks layer
        gActiveCAD.SetColor(-1, colLBack)      '101 = color Navy Blue

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        'Select Waist style 'Update the casing type
        Select Case udtStyle.LWaist
            Case 1, 3
                DrawPantsBackCasing(CbWaistPt, BSideWaist)

            Case 2, 4
                'Variable, Fixed 1/2" elastic width 
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        'Add the kneeline
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'Add the crotch arc
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)    'Fastest and not tangent line
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        'Back crotch length
        DrawBoyfriendPantsBackSSInseam(BSideHip, BCrotchPt, BHem, Ss, Inseam)

        'Don't forget about the back hemline!
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        'Add Grainline
        dpP0.X = FSideHip.X
        ' The single grainline sits on the former side seam at the front side hip.
        dpP0.Y = FSideHip.Y
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        'If add seams then add them
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 6)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Front and Back"
        DrawText(dpP0, 112)
        ' The back moves by the side-hip difference. |BSideHip.X| 12 and |FSideHip.X| 10 move it
        ' 2.
        LegLength = Math.Abs(BSideHip.X) - Math.Abs(FSideHip.X)
        dpP0.X = LegLength
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        'Set the front & back Gray CrotchArc in the center to the bottom Gray Ss
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)      'Change the Sideseam line and color
                gActiveCAD.SetColor(EHandle, colLFront)     'to the same color as the side line
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal = True
            lLayer = gActiveCAD.GetLayer(EHandle)


            ' Back entities move to layer 108 and take the front colour, so the joined piece reads
            ' as one.
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)      'Change the Sideseam line and color
                gActiveCAD.SetColor(EHandle, colLFront)     'to the same color as the side line
            End If

            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
    End Sub
    ''' <summary>
    ''' Marks a crotch tuck across the hip line: a centre line from FMidHip to the side hip, with
    ''' arc marks 0.5 above and below that bend 0.25 past FMidHip.
    ''' </summary>
    Friend Sub DrawPantsCrotchTuck(FMidHip As Point2d, FSideHip As Point2d)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y
        LegLength = LINELENGTH(dpP0, FSideHip)
        DrawDartCenter(dpP0, FSideHip)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
        dpP0.X = FMidHip.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = FMidHip.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub
    ''' <summary>
    ''' Sets the front knee side and inseam points for the leg style. It writes dpP0 and dpP1 in the
    ''' tapered case, and shifts both points by PantHemMove for leg style 1.
    ''' </summary>
    Friend Sub GetFrontKneeLine(FSideWaist As Point2d, FSideHip As Point2d, FCrotchPt As Point2d, FGrain As Double,
                                    FHem As Double, Ss As Point2d, Inseam As Point2d,
                                    ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        Dim dPKnee As Double = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        ' Boyfriend knees are KneeDepth along the line from the side waist to the
                        ' hem, with the inseam point level with them.
                        Locate(FSideWaist, Ss, dPKnee, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' Tapered knees are measured from the hip drop point, so KneeDepth 22 with
                        ' HipDepth 8 puts them 13 along the side toward the hem.
                        dPKnee = udtSetting.KneeDepth - (udtSetting.HipDepth + 1)
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        Locate(dpP1, Ss, dPKnee, SsAtKnee)
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        ' The inseam knee point is where the level line through the side knee
                        ' meets the crotch-to-inseam line.
                        FindInt(SsAtKnee, dpP0, FCrotchPt, Inseam, InseamAtKnee)
                End Select
            Case 4
                ' Super skinny keeps the knee under the side hip and under the inseam end, so the
                ' leg stays straight.
                Locate(FSideWaist, Ss, dPKnee, SsAtKnee)
                SsAtKnee.X = FSideHip.X
                InseamAtKnee.X = Inseam.X
                InseamAtKnee.Y = SsAtKnee.Y
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        Locate(FSideWaist, Ss, dPKnee, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' The default knee spans FHem + 2 x KneeCir centred on the grain. FHem 9
                        ' with KneeCir 0.5 gives 5 on each side.
                        SsAtKnee.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                        SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
        Select Case udtStyle.PantLegStyle
            Case 1
                ' Leg style 1 moves both front knee points by PantHemMove toward -X.
                SsAtKnee.X = SsAtKnee.X - udtSetting.PantHemMove
                InseamAtKnee.X = InseamAtKnee.X - udtSetting.PantHemMove
            Case Else
                'No action
        End Select
    End Sub
    ''' <summary>
    ''' Back counterpart of GetFrontKneeLine. The default case reads the module field BGrain, so
    ''' GetPantDimensions must have run first.
    ''' </summary>
    Friend Sub GetBackKneeLine(BSideWaist As Point2d, BSideHip As Point2d, BCrotchPt As Point2d, BHem As Double, Ss As Point2d, Inseam As Point2d, ByRef SsAtKnee As Point2d, ByRef InseamAtKnee As Point2d)
        Dim dPKnee As Double = udtSetting.KneeDepth
        Select Case udtStyle.PantLegStyle
            Case 2
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        Locate(BSideWaist, Ss, dPKnee, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        dPKnee = udtSetting.KneeDepth - (udtSetting.HipDepth + 1)
                        dpP1.X = BSideHip.X
                        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Locate(dpP1, Ss, dPKnee, SsAtKnee)
                        dpP0.X = 0
                        dpP0.Y = SsAtKnee.Y
                        FindInt(SsAtKnee, dpP0, BCrotchPt, Inseam, InseamAtKnee)
                End Select
            Case 4
                Locate(BSideWaist, Ss, dPKnee, SsAtKnee)
                SsAtKnee.X = BSideHip.X
                InseamAtKnee.X = Inseam.X
                InseamAtKnee.Y = SsAtKnee.Y
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Boyfriend", "No Ss Boyfriend"
                        Locate(BSideWaist, Ss, dPKnee, SsAtKnee)
                        InseamAtKnee.X = Inseam.X
                        InseamAtKnee.Y = SsAtKnee.Y
                    Case Else
                        ' The back knee mirrors the front: the side point is toward +X and the
                        ' inseam toward -X of the grain.
                        SsAtKnee.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        InseamAtKnee.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                        InseamAtKnee.Y = SsAtKnee.Y
                End Select
        End Select
        Select Case udtStyle.PantLegStyle
            Case 1
                ' Leg style 1 moves the back knee points by PantHemMove toward +X, the opposite of
                ' the front.
                SsAtKnee.X = SsAtKnee.X + udtSetting.PantHemMove
                InseamAtKnee.X = InseamAtKnee.X + udtSetting.PantHemMove
            Case Else
                'No action
        End Select
    End Sub

End Module
