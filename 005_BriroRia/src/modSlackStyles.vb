' Drafts the front and back pattern pieces of slacks that have a side-seam placket. The pieces go
' onto their own CAD layers and colours. The module-level points and measurements are shared
' scratch state: each drawing routine refills them by calling GetPantDimensions and the length and
' knee helpers before drawing anything. After that, each routine draws the casing, side seam,
' placket, grainline, knee line, crotch curve, inseam and hem, and adds seams and a label. Both
' routines also write results that other code reads back, such as crotch lengths, knee widths and
' the sloper offset. The front routine reports failures through GeneralError, while any exception
' in the back routine passes up to its caller.
Partial Module modSlackStyles
    
    Dim HemAllowance As Double
    Dim FMidSideHip As Point2d
    Dim BMidSideHip As Point2d
    Dim InseamAtKnee As Point2d
    Dim SsAtKnee As Point2d
    Dim FCenterHem As Point2d
    Dim BCenterHem As Point2d
    Dim bReturnVal As Boolean
    Dim lLayer As Long
    Dim EHandle As Long
    Dim InseamAtHem As Point2d
    Dim gdpFInseam As Point2d
    Dim gdpFInseamAtHem As Point2d
    Dim gdpFSsAtHem As Point2d
    Dim YokeSideWaist As Point2d
    Dim BackYokePt As Point2d
    Dim dYokeWidth As Double
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim CfWaistPt As Point2d
    Dim BSideWaist As Point2d
    Dim SsPivotPt As Point2d
    Dim INPivotPt As Point2d
    Dim LeftBot As Point2d
    Dim RightBot As Point2d
    Dim BCrotchPt As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim dAngle As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    Dim RDart1 As Point2d
    Dim RDart2 As Point2d
    Dim LDart2 As Point2d
    Dim DartPt2 As Point2d
    Dim RDart3 As Point2d
    Dim LDart3 As Point2d
    Dim DartPt3 As Point2d
    ''' <summary>
    ''' General-purpose scratch points that are overwritten many times within one routine, for
    ''' example first as a grainline end and later as a label position, so their values do not carry
    ''' over between drawing steps.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim Ss As Point2d
    Dim Inseam As Point2d
    Dim LegLength As Double
    Dim CrotchInt As Point2d
    Dim MidCrotch As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim FCrotchPt As Point2d
    Dim DartPoint As Point2d
    Dim DartAngle As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim Int1 As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    
    '*******************************************************************
    '
    '   Comments:   This module contains the subroutines for darted
    '               slacks styles with elastic or style lines
    '
    '********************************************************************
    
    
    
    
    '*************************************************************************************************
    '*
    '*      Name:       SidePlacketSlacksFront
    '*      Purpose:    This procedure draws the front of
    '*                  Male darted slacks with a standard waist
    '*                  sideseam placket and or a coin pocket.
    '*	    Update:     V7.0 - Four darts on WildCut Back
    '*	                STY-6715 - Adding the ability to have a fly front.
    '*	                18-Feb-06
    '*      Called by:  DrawPantsFront()
    '*************************************************************************************************
    Friend Sub SidePlacketSlacksFront()
        Try
            ' GetPantDimensions fills every module-level point and measurement passed here, so
            ' this call must come first: all later geometry in this routine reads these values.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, _
                                   FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, _
                                   FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            
            Call SlackFrontPantLength(Ss, Inseam)
            
            ' Works out where the side seam and inseam cross the knee level, from the hip, crotch,
            ' grain and hem values found above together with the leg ends from
            ' SlackFrontPantLength.
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            
            ' The layer and colour are set before anything is drawn, so every entity below, and
            ' the seams later added for LFRONT, belong to the front piece.
            gActiveCAD.SetLayer(-1, LFRONT)
            gActiveCAD.SetColor(-1, colLFront)
            
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25
            
            Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            
            Call AddLineBP(FSideWaist, FSideHip)
            
            Call FrontSideseamPlacket(FSideWaist, Ss)
            
            Call FilledRectangleMarking(FSideHip)
            
            'Draw the perpendicular |_ for the hip.
            dpP1.X = FSideHip.X
            ' Drops a short square mark below the side hip point, 1 plus the HipShape setting
            ' long; for example, a HipShape of 0.5 ends it 1.5 below the hip.
            dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            Call AddLineBP(FSideHip, dpP1)
                        
            ' The knee line is drawn only when the finished length is greater than the knee depth
            ' less the crotch depth. For example, 24 and 10 give 14, so a length of 12 skips it
            ' and leaves gdFKneeWidth unchanged.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
                
            End If
            
            ' The grainline runs parallel to the side hip line, offset FGrain toward the front
            ' centre, from hip level to 2 units beyond the side-seam hem point.
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2.0
            Call DrawGrainline(dpP0, dpP1)
            
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            
            ' The arc length of the lower crotch curve is kept so that the full crotch length can
            ' be built from it below.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            
            ' A fly front gets only markings along the centre front from waist to mid hip, because
            ' CutOnFlyFront builds that edge later. Every other closure gets a plain seamline
            ' there.
            Select Case udtStyle.LClosure
            
                Case SlackConstants.FLYFRONT
                
                    Call DrawMarkings(CfWaistPt, FMidHip)
                    
                Case Else
            
                    Call AddLineBP(CfWaistPt, FMidHip)
            End Select
            
            ' The front crotch length is the straight centre-front length plus the curve length;
            ' for example, 8 plus 6 gives 14. Other code can read this value through the global.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            
            Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            
            Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            
            ' A seated figure needs extra shaping: a tuck at the crotch and a dart at the side
            ' hip.
            If udtMeas.SeatedFigure = True Then
                
                Call DrawPantsCrotchTuck(FMidHip, FSideHip)
                Call DrawFrontHipDart(FSideWaist, FSideHip)
                
            End If
            
            If udtStyle.LClosure = SlackConstants.FLYFRONT Then
            
                Call CutOnFlyFront(CfWaistPt, FMidHip)
                
            End If
            
            ' Seam allowance is added only when the SeamAll setting is positive, and only after
            ' the whole outline has been drawn.
            If udtSetting.SeamAll > 0.0 Then
            
                Call AddSeams(LFRONT, colLFront, True)
            
            End If
                
            ' The label is placed halfway across toward the side hip, and below the centre-front
            ' waist by the front dart length plus 1.
            dpP0.X = FSideHip.X / 2.0
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            
            gsPieceName = "Front"
            
            Call DrawStyleText(dpP0, LFRONT)
            
            ' For jacket garments, the front piece is moved so it clears the jacket pieces. The
            ' vertical shift depends on the jacket length style: 3 units beyond the waist height
            ' for waist length and 7 for leg-reference length. The waist height is then kept as
            ' the sloper offset.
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
    
            ' The procedure name is taken by reflection, so the error report names this routine
            ' without a hard-coded string.
            Dim strProc As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            
            GeneralError(strProc, ex)
        
        End Try
    End Sub
    
    
    '*************************************************************************************************
    '*
    '*      Name:       SidePlacketSlacksBack
    '*      Purpose:    This procedure draws the back of
    '*                  slacks with a standard waist
    '*                  sideseam placket and or a coin pocket.
    '*      Updated:    V7.0 - Four darts on WildCut Back
    '*	    Update:     V7.1 STY-6766 - Adding ability to have darts on a hipyoke pattern.
    '*	                19-Jan-07
    '*  Called by: DrawPantsBack()
    '*************************************************************************************************
    Friend Sub SidePlacketSlacksBack()
        
        ' On the back piece the layer is chosen before the dimensions are read. Nothing is drawn
        ' in between, so all back entities still land on LBACK.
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
        
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, _
                             SsAtKnee, InseamAtKnee)
        
        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
        
        Call AddLineBP(BSideWaist, BSideHip)
        
        Call FilledRectangleMarking(BSideHip)
        
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        ' The back hip mark goes through DrawMarkings, whereas the front draws the same square as
        ' a plain line.
        Call DrawMarkings(BSideHip, dpP1)
            
        ' The back grainline is offset by BGrain in the opposite X direction from the front, to
        ' match the back piece's layout on the negative X side.
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
    
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2.0
            
        Call DrawGrainline(dpP0, dpP1)
        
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
            
        ' The back crotch length is built the same way as the front one: straight centre-back
        ' length plus the lower curve length.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
            
        If udtMeas.SeatedFigure = True Then
            
            Call DrawBackHipDart(BSideWaist, BSideHip)
            
        End If
        
        Call BackSideseamPlacket(BSideWaist, Ss)
        
        Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, _
                                   BGrain, BHem, Ss, Inseam)
        
        Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
             
        If udtSetting.SeamAll > 0.0 Then
            
            Call AddSeams(LBACK, colLBack, True)
            
        End If
                
        ' The back label sits 2 units inside the body width on the negative X side, and 4 below
        ' the centre-back waist height.
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        
        gsPieceName = "Back"
        
        Call DrawText(dpP0, LBACK)
        
        ' The back piece is moved horizontally by the front side hip X value, which
        ' GetPantDimensions filled in during this same call, so it is not left over from the front
        ' routine.
        dpP0.X = FSideHip.X
        dpP0.Y = 0.0
        
        Call SeparatePieces(LBACK, dpP0)
        
    End Sub
    
      
End Module
