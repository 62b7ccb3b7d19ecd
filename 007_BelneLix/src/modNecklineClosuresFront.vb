''' <summary>
''' Draws the center-front edge of a front pattern block on the active CAD layer: the center-front
''' line, any closure extension, placket, wrap or facing edges, hem pieces and seam-allowance
''' finishing. DrawCenterFront fixes the neck and hem points and stores them in globals. It handles
''' a few named styles itself, then dispatches on udtStyle.UClosure to one closure routine.
''' DrawAlternateCenterFront repeats that dispatch for panels drawn on other layers. The routines
''' read the shared style, setting and measurement records and write globals such as gdpCfHem,
''' gdFinCFLength and gdStartButton; the module-level points are shared scratch that any nested call
''' here may overwrite.
''' </summary>
Module modNecklineClosuresFront
    ''' <summary>
    ''' Scratch points used by every routine for line ends and dart construction. They live at
    ''' module level, so a nested call (for example DrawCenterFront into a closure routine) can
    ''' overwrite them. A caller must copy or recompute any value it still needs after such a call.
    ''' </summary>
    Dim dpP0, dpP1, dpP2, dpMidDart As modStructures.Point2d
    ''' <summary>
    ''' Holds a measured segment length so that the same length can be handed straight to LinePt.
    ''' The dart and Twist steps measure pivot-to-point into LegLength and reuse it immediately; it
    ''' carries nothing between routines.
    ''' </summary>
    Dim LegLength As Double
    ''' <summary>
    ''' P0 and P1 are written by several branches (the ease-dart shapes, Pleated Crossover, Diamond
    ''' Insets, Teardrop Insets, Belted). Anything parked in them across a call into another routine
    ''' here can be lost.
    ''' </summary>
    Dim P1, P0, P2, P3, P4, FUDartPoint, FLDartPoint As modStructures.Point2d
    Dim CfTop, CenterTop, CenterBottom As modStructures.Point2d
    ''' <summary>
    ''' Only DrawFrontClosureByStyle uses dAngle: Belted stores half the INCHtoRAD flare angle here,
    ''' and Twist stores the 1-unit correction angle.
    ''' </summary>
    Dim dAngle As Double
    Dim DartPt As modStructures.Point2d
    ''' <summary>
    ''' Filled by BustCupAdjustment in DrawFrontClosureByStyle; only the Belissima Cape case reads
    ''' it, doubled, to raise the stored center-front neck point.
    ''' </summary>
    Dim BustAdj As Double
    Dim CfWaistPt As modStructures.Point2d
    ''' <summary>
    ''' Module-level hem allowance refreshed by GetHemAllowance at the start of each closure routine
    ''' that uses it. DrawButtonPlacketClosure may replace it with SeamAll for shaped hems.
    ''' DrawCenterFront and DrawAlternateCenterFront declare a local of the same name, so their
    ''' calls do not touch this field.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Receives the Boolean returned by gActiveCAD.Last in DrawFrontNoClosure; the mirror-line
    ''' xdata is written only when it is True.
    ''' </summary>
    Dim bReturnVal As Boolean

    'THIS MODULE CONTAINS THE SUBS FOR CONSTRUCTING THE NECKLINES, CLOSURES AND BUTTONS FOR THE FRONT OF THE BLOCK

    'This subroutine draws the front of the block when Component=1
    Friend Sub DrawCenterFront(ByVal SideDartAngle As Double, ByVal FinLength As Double, ByVal FExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        ' Builds the three anchor points every closure routine needs. CfNeckPt comes from
        ' GetCfNeckPoint, or from the waist point for some necklines. FNeckPt is a copy of
        ' gdpFNeckPt. CfhemPt is at the neck's X with Y = FinLength. SideDartAngle is only passed
        ' on to the no-closure, zipper and by-style routines; FExtension goes to every closure
        ' routine.
        Dim CfNeckPt, CfhemPt, FNeckPt As modStructures.Point2d
        ' This local shadows the module field HemAllowance, so the GetHemAllowance call below
        ' fills only the local; each closure routine refreshes the field itself.
        Dim HemAllowance As Double

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Layer and color are set before anything is drawn, so entities added here and by called
        ' routines that keep this setting land on iLayerNum in LayerColor.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemline seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        'get the center front neck point
        modNecklineCalculations.GetCfNeckPoint(CfNeckPt)

        'compute the bottom horizontal coordinate of the neckline
        'if the pleat is captured at the neckline, the horizontal location will vary
        Select Case udtStyle.FNeckline
            ' For these neckline codes the center-front start drops to the stored waist point
            ' gdpCfWaistPt, so everything below runs from the waist to the hem. The remaining
            ' listed codes, and any unlisted code, keep the calculated neck point.
            Case 44, 45, 46, 50, 51, 52, 56, 59
                CfNeckPt.X = gdpCfWaistPt.X
                CfNeckPt.Y = gdpCfWaistPt.Y
            Case 47

            Case 48

            Case 49

            Case 53

            Case 54

            Case 55

        End Select

        ' FNeckPt is only consumed by DrawFrontClosureByStyle and DrawSurpliceClosure; the other
        ' closures work from CfNeckPt alone.
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y

        ' The hem shares the neck's X, so the center front handed to the closure routines is
        ' vertical unless a routine moves one end itself, as Belted and the dart branches do.
        CfhemPt.X = CfNeckPt.X
        CfhemPt.Y = FinLength
        gdCFLength = LINELENGTH(CfNeckPt, CfhemPt)

        ' gdpCfHem is published before the style checks, so it is set even for the styles that
        ' return early. DrawFrontClosureByStyle resets it to the origin and
        ' DrawAlternateCenterFront overwrites it, so its final value depends on which path ran
        ' last.
        gdpCfHem.X = CfhemPt.X
        gdpCfHem.Y = CfhemPt.Y
        Select Case udtStyleText.UStyle
            ' These styles stop after publishing the hem point and the length. This routine then
            ' draws no center front, no closure and no box pleat for them.
            Case "Asymmetry 1", "Asymmetry 2", "Asymmetry 3", "Squared Away", "Triangles 1", "Diamond Chemise", "Deep Vee", "Circles 1", "Lightning", "Yoked with Shirring", "Chevron", "Curved Yokes", "Pie Wedge Top", "Rectangles 2", "Flower Power 1", "Flower Power 2", "Flower Power 3", "Rectangles 1"
                Exit Sub
            ' The panel is drawn through DrawAlternateCenterFront on the fixed layer 101 in
            ' colUCFront. It runs from the neck to a point 1/4 past the dart level from
            ' GetFrontDartPoint; DrawAlternateCenterFront then subtracts udtSetting.CfExtension
            ' from that Y for its hem. For example, a dart Y of 6 with no CfExtension gives a
            ' panel hem at Y 6.25. Afterwards layer 100 and colUFront are set, not the caller's
            ' iLayerNum and LayerColor.
            Case "Katori Blouse Double"
                modDartCalculations.GetFrontDartPoint(dpP0, dpP1)
                gActiveCAD.SetLayer(-1, 101)
                gActiveCAD.SetColor(-1, colUCFront)
                dpP0.X = CfNeckPt.X
                dpP0.Y = dpP0.Y + 0.25
                DrawAlternateCenterFront(CfNeckPt, dpP0.Y, FExtension, 101, colUCFront)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                Exit Sub
            ' The front is split in two at the point LocateMid returns between the neck and a
            ' point at the neck's X on the upper dart level. The lower piece runs from the split
            ' to the hem on layer 100. The upper piece runs from the neck to the split on layer
            ' 102.
            Case "Katori Blouse Center"
                modDartCalculations.GetFrontDartPoint(FUDartPoint, dpP1)
                dpP0.X = CfNeckPt.X
                dpP0.Y = FUDartPoint.Y
                modCalculations.LocateMid(CfNeckPt, dpP0, P0)
                ' The split is copied into a local because P0 is module-level, and the first
                ' DrawAlternateCenterFront call can reach branches that assign P0 before the
                ' second call reads the split.
                Dim SplitPt As modStructures.Point2d = P0
                DrawAlternateCenterFront(SplitPt, CfhemPt.Y, FExtension, 100, colUFront)
                DrawAlternateCenterFront(CfNeckPt, SplitPt.Y, FExtension, 102, colUSFront)
                Exit Sub
            ' Sari styles get only a DrawCF line from the neck down to the dart level at the
            ' neck's X, with no closure edges and no hem.
            Case "Sari Blouse Overlapped", "Sari Blouse Pinafore"
                modDartCalculations.GetFrontDartPoint(dpP0, dpP1)
                dpP0.X = CfNeckPt.X
                modMarkings.DrawCF(CfNeckPt, dpP0)
                Exit Sub
            Case Else
        End Select

        Select Case udtStyle.CollarStyle
            ' On component 2, collar style 52 forces the single-breasted closure whatever UClosure
            ' holds. The routine returns straight afterward, so the box pleat at the end is
            ' skipped.
            Case 52
                If giComponentFlag = 2 Then
                    DrawSingleBreastedClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)
                    Exit Sub
                End If
            Case Else
        End Select

        ' Each closure code has one drawing routine. Codes 1, 7, 9, 14, 15 and 16, like any
        ' unlisted code, draw nothing here, but the box-pleat check below still runs.
        Select Case udtStyle.UClosure
            ' Closure codes 0, 6 and 13 mean no opening. Listed styles get their own construction;
            ' otherwise the neckline code decides between the zipper routine and the no-closure
            ' routine. The neckline list matches the one DrawFrontNoClosure uses for the same
            ' plain-line case.
            Case 0, 6, 13
                Select Case udtStyleText.UStyle
                    Case "Diamonds 1", "Scarf Wrap", "Twist", "X Yoke", "Diamond Insets", "Pleated Crossover", "Belted", "Victorian", "Teardrop Insets", "Swoosh"
                        DrawFrontClosureByStyle(FExtension, CfNeckPt, FNeckPt, CfhemPt, SideDartAngle, iLayerNum, LayerColor)
                    Case Else
                        Select Case udtStyle.FNeckline 'changes just for hood b/c have to create new closure scenario to handle
                            Case 9, 10, 15, 18, 40, 45, 46, 50, 51, 56, 59
                                DrawFrontZipperClosure(FExtension, CfNeckPt, CfhemPt, SideDartAngle, iLayerNum, LayerColor)
                            Case Else
                                DrawFrontNoClosure(FExtension, CfNeckPt, CfhemPt, SideDartAngle, iLayerNum, LayerColor)

                        End Select
                End Select

            ' Button closures 3 and 4 use the style routine for Belissima Cape, and for Stepped
            ' Inset Panel only when giFBodySide is 2. Every other style, and the other body side,
            ' gets the single-breasted extension.
            Case 3, 4
                Select Case udtStyleText.UStyle
                    Case "Belissima Cape"
                        DrawFrontClosureByStyle(FExtension, CfNeckPt, FNeckPt, CfhemPt, SideDartAngle, iLayerNum, LayerColor)
                    Case "Stepped Inset Panel"

                        Select Case giFBodySide 'for dress only
                            Case 2
                                DrawFrontClosureByStyle(FExtension, CfNeckPt, FNeckPt, CfhemPt, SideDartAngle, iLayerNum, LayerColor)
                            Case Else
                                DrawSingleBreastedClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)

                        End Select
                    Case Else
                        DrawSingleBreastedClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)
                End Select
            Case 2, 17, 100
                DrawFrontZipperClosure(FExtension, CfNeckPt, CfhemPt, SideDartAngle, iLayerNum, LayerColor)
            Case 12
                ' The surplice routine receives FNeckPt instead of CfNeckPt, because its wrap edge
                ' starts from the neck point and not from the center front.
                DrawSurpliceClosure(FExtension, FNeckPt, CfhemPt, iLayerNum, LayerColor)
            Case 5
                DrawButtonPlacketClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)
            Case 8
                DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)
            Case 10
                DrawVeeFrontClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)
            Case 11
                DrawDiagonalClosure(FExtension, CfNeckPt, CfhemPt, iLayerNum, LayerColor)
            Case 1

            Case 7

            Case 9

            Case 14

            Case 15

            Case 16

        End Select
        ' The box pleat is added only off component 2. Every Exit Sub above skips it, including
        ' the early-returning styles and collar style 52.
        If udtStyle.CFBoxPleat = True And giComponentFlag <> 2 Then
            modNecklineShapesFront.DrawCenterFrontBoxPleat(CfNeckPt, CfhemPt)
        End If

    End Sub


    'this subroutine closes the neck to the center front with no closure
    Friend Sub DrawFrontNoClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        ' Draws a center front with no opening. The order of tests decides the result: neckline
        ' 38, then component 2, then front darts 14 or 15, then the plain-line necklines, then
        ' garment type 5. Only after all of these come the dart split (FDarts 7) or the fold line
        ' with its texts and markings. Each earlier branch exits or ends the routine, so no later
        ' rule applies to it.
        Dim TempVar4 As Double

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'get the coordinates of the front dart points
        modDartCalculations.GetFrontDartPoint(FUDartPoint, dpP0)
        'get the hemline seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        'the following case is used to create a center back insert on the back pattern
        If udtStyle.FNeckline = 38 Then

            'draw a line of Arbitrary length
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            ' Neckline 38 moves the DrawCF line to the fixed X 3 and joins it to the real neck and
            ' hem points with short lines. gdFinCFLength records the unshifted neck-to-hem length
            ' before the shift.
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            DrawCF(dpP0, dpP1)
            modFunctionCalls.AddLineBP(CfNeckPt, dpP0)
            modFunctionCalls.AddLineBP(dpP1, CfHem)
            ' With a seam allowance the DrawCF line is continued past both ends by SeamAll. For
            ' SeamAll 0.5, neck Y 16 and hem Y -10, the extra pieces run from Y 16.5 to 16 and
            ' from -10.5 to -10, both at X 3.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 3
                dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                dpP1.X = 3
                dpP1.Y = CfNeckPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 3
                dpP0.Y = CfHem.Y - udtSetting.SeamAll
                dpP1.X = 3
                dpP1.Y = CfHem.Y
                DrawCF(dpP0, dpP1)
            End If
        Else
            ' Component 2 never gets darts, fold text or seam finishing here. It gets only a plain
            ' line for the listed necklines, or a DrawCF line stretched by SeamAll past both ends,
            ' plus the CF text 1 below the neck.
            If giComponentFlag = 2 Then

                Select Case udtStyle.FNeckline
                    Case 9, 10, 15, 18, 40, 45, 46, 50, 51, 56, 59
                        modFunctionCalls.AddLineBP(CfNeckPt, CfHem)
                    Case Else
                        ' For example, with SeamAll 0.5, hem Y -10 and neck Y 16, the DrawCF line
                        ' runs from Y -10.5 to 16.5.
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y - udtSetting.SeamAll
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        modMarkings.DrawCF(dpP0, dpP1)
                End Select
                dpP0.X = -(1 / 8)
                dpP0.Y = CfNeckPt.Y - 1
                DrawCFText(dpP0)
                Exit Sub
            End If
            Select Case udtStyle.FDarts
                Case 14, 15
                    ' Dart codes 14 and 15 draw a grainline instead of a center front: from Y 0
                    ' for code 14, or from the upper dart level for code 15, up to 1 below the
                    ' neck. CfHem is ByVal, so the caller's hem is unchanged.
                    If udtStyle.FDarts = 14 Then CfHem.Y = 0
                    If udtStyle.FDarts = 15 Then CfHem.Y = FUDartPoint.Y
                    CfHem.X = CfNeckPt.X
                    dpP0.X = CfNeckPt.X
                    dpP0.Y = CfNeckPt.Y - 1
                    modMarkings.DrawGrainline(CfHem, dpP0)
                    dpP0.X = CfNeckPt.X - 1 / 8
                    dpP0.Y = CfNeckPt.Y - 2
                    modText.DrawCFText(dpP0)
                    Exit Sub
            End Select

            Select Case udtStyle.FNeckline
                Case 9, 10, 15, 18, 40, 45, 46, 51, 56, 59
                    ' A single-line If: when the neck level Cf - FNeckDepth would fall below the
                    ' hem, the neck is put 1 above the hem. Otherwise a depth under 3 pins the
                    ' neck 3 below Cf. For example, Cf 17, FNeckDepth 2 and hem Y 10: 15 is not
                    ' below 10, so the neck becomes 14.
                    If (udtMeas.Cf - udtSetting.FNeckDepth) < CfHem.Y Then CfNeckPt.Y = CfHem.Y + 1 Else If udtSetting.FNeckDepth < 3 Then CfNeckPt.Y = udtMeas.Cf - 3
                    modFunctionCalls.AddLineBP(CfNeckPt, CfHem)
                    Exit Sub
                ' Neckline 50 gets the same plain line as the list above but without the depth
                ' clamp on the neck point.
                Case 50
                    'NO ADJUSTMENTS NEEDED
                    modFunctionCalls.AddLineBP(CfNeckPt, CfHem)
                    Exit Sub

            End Select

            ' Garment type 5 ends with DrawCF and the CF text only: no fold text, no mirror xdata,
            ' no box-pleat point and no FinishFrontSeamAllowances. For lengths 1 to 3 the DrawCF
            ' line is continued by SeamAll above the neck and by HemAllowance below the hem.
            If giGarmentType = 5 Then
                Select Case udtStyle.FNeckline
                    Case 14
                        modMarkings.DrawCF(CfHem, CfNeckPt)
                    Case Else
                        Select Case udtStyle.ULength
                            Case 1, 2, 3
                                modMarkings.DrawCF(CfHem, CfNeckPt)
                                If udtSetting.SeamAll > 0 Then
                                    dpP1.X = CfNeckPt.X
                                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                    modMarkings.DrawCF(CfNeckPt, dpP1)
                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    modMarkings.DrawCF(CfHem, dpP1)
                                End If
                            Case Else
                                modFunctionCalls.AddLineBP(CfHem, CfNeckPt)
                        End Select


                End Select

                'draw text
                dpP0.X = -(1 / 8)
                dpP0.Y = CfNeckPt.Y - 1
                modText.DrawCFText(dpP0)
                Exit Sub
            End If
            Select Case udtStyle.FDarts
                ' Dart code 7 opens the center front at the dart level. The neck point goes
                ' through LinePt about FUDartPoint with SideDartAngle and is replaced by the
                ' result. CenterBottom sits at X 0 on the dart's Y, and the same LinePt step on
                ' CenterBottom gives CenterTop. The neck-to-CenterTop and hem-to-CenterBottom
                ' lines bound the opening that the chosen dart shape fills.
                Case 7
                    'get the lengths of the dart leg
                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                    'rotate to create the correct leg length
                    LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                    'get the coordinates of the bottom of the center front
                    CenterBottom.X = 0
                    CenterBottom.Y = FUDartPoint.Y
                    'get the lengths of the dart leg
                    LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                    'rotate to create the correct leg length
                    LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                    'draw the center front
                    '00000 selecting true in this routine prevents application of the flag lines and storing of
                    '00000 parallel lines as seperate lines.  these seamheds have xdata which is applied to the 3 lines
                    '00000 body seameds should be treated as poly lines for purposes of making adjustments
                    Select Case udtStyle.FDartShape
                        ' Curved dart legs start at FUDartPoint. Each leg's middle control point
                        ' is found from the leg's midpoint by a LinePt step with gdRAngle, negated
                        ' for the upper leg, and is then moved 1/4 from the midpoint toward that
                        ' result before DrawCurvedUpperDartLeg is called.
                        Case 2
                            'draw the lines that comprise the CF
                            modFunctionCalls.AddLineBP(CfNeckPt, CenterTop)
                            modFunctionCalls.AddLineBP(CfHem, CenterBottom)
                            'draw the dart to the proper lengths
                            TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                            'draw the front waist dart
                            LocateMid(FUDartPoint, CenterTop, dpMidDart)
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            LinePt(dpMidDart, FUDartPoint, LegLength, -gdRAngle, dpP2)
                            Locate(dpMidDart, dpP2, 1 / 4, dpP2)
                            DrawCurvedUpperDartLeg(FUDartPoint, dpP2, CenterTop)

                            LocateMid(FUDartPoint, CenterBottom, dpMidDart)
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            LinePt(dpMidDart, FUDartPoint, LegLength, gdRAngle, dpP2)
                            Locate(dpMidDart, dpP2, 1 / 4, dpP2)
                            DrawCurvedUpperDartLeg(FUDartPoint, dpP2, CenterBottom)
                        ' Shape 3 replaces the dart with an eased curve. P0 and P1 lie 1 unit from
                        ' CenterTop toward the neck and from CenterBottom toward the hem, and both
                        ' get ease circles. The straight pieces stop at P0 and P1, and the arc
                        ' runs from P0 through CenterTop to P1.
                        Case 3
                            Locate(CenterTop, CfNeckPt, 1, P0)
                            Locate(CenterBottom, CfHem, 1, P1)
                            EaseCircleMarking(P0)
                            EaseCircleMarking(P1)
                            'draw the lines that comprise the CF
                            modFunctionCalls.AddLineBP(CfNeckPt, P0)
                            modFunctionCalls.AddLineBP(CfHem, P1)
                            modFunctionCalls.AddArcBP(P0, CenterTop, P1)
                        ' Straight legs run to DartPt, the end trued by TrueDartEnd from both legs
                        ' and FUDartPoint. The CF text sits at half CenterBottom's Y; for a dart
                        ' level of Y 6 that is Y 3, at X -1/8.
                        Case Else
                            'draw the lines that comprise the CF
                            modFunctionCalls.AddLineBP(CfNeckPt, CenterTop)
                            modFunctionCalls.AddLineBP(CfHem, CenterBottom)
                            'draw the dart to the proper lengths
                            TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                            'draw the front waist dart
                            DrawDartLeg(CenterTop, DartPt)
                            DrawDartLeg(CenterBottom, DartPt)
                            'draw the text
                            dpP0.X = -(1 / 8)
                            dpP0.Y = CenterBottom.Y / 2
                            DrawCFText(dpP0)
                    End Select
                    ' The hem corner is drawn as two seam pieces for every dart shape except hem
                    ' shape 2. For example, hem (0,-10), SeamAll 0.5 and HemAllowance 1.5 give a
                    ' piece from (0.5,-10) to (0.5,-11.5) and another from (0,-11.5) to
                    ' (0.5,-11.5).
                    If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 2 Then
                        dpP0.X = CfHem.X + udtSetting.SeamAll
                        dpP0.Y = CfHem.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = CfHem.X + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If

                Case Else
                    'draw the center front line
                    Select Case udtStyle.FNeckline
                        ' Neckline 8 draws no center-front line at all here. It only finishes seam
                        ' allowances, and not on layer 131, then returns before the fold text and
                        ' the pleat point are set.
                        Case 8
                            If udtSetting.SeamAll > 0 And iLayerNum <> 131 Then
                                FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                            End If
                            Exit Sub
                    End Select

                    DrawCF(CfHem, CfNeckPt)
                    'based on particular style
                    If udtStyle.CFBoxPleat = False And udtStyle.FNeckline <> 14 Then
                        ' The DrawCF line just added is the target. When gActiveCAD.Last reports
                        ' success, the handle in glEHandle0 receives the mirror-line xdata. This
                        ' is skipped with a box pleat or neckline 14, which also skip the
                        ' place-on-fold text below.
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then
                            ' write to xdata
                            SetMirrorLineXData(glEHandle0)
                        End If
                    End If

                    ' The CF text goes 1 below the neck and the place-on-fold text 2 below it,
                    ' turned by gdRAngle, so the two labels do not overlap.
                    dpP0.X = CfHem.X - 1 / 8
                    dpP0.Y = CfNeckPt.Y - 1
                    DrawCFText(dpP0)


                    If udtStyle.FNeckline <> 14 Then
                        If udtStyle.CFBoxPleat = False Then
                            dpP0.X = -(1 / 8)
                            dpP0.Y = CfNeckPt.Y - 2
                            DrawPlaceOnFoldText(dpP0, gdRAngle)
                        End If
                    End If

                    ' With yoke gathers, Inset Yoke closes the hem from the extension edge (neck X
                    ' plus FExtension) back to X 0.
                    If udtSetting.YokeGathers > 0 Then
                        Select Case udtStyleText.UStyle
                            Case "Inset Yoke"
                                dpP0.X = CfNeckPt.X + FExtension
                                dpP0.Y = CfHem.Y
                                dpP1.X = 0
                                dpP1.Y = CfHem.Y
                                DrawHemline(dpP0, dpP1)
                        End Select
                    End If

                    ' Seam finishing is skipped when a box pleat is present; the pleat routine
                    ' called by DrawCenterFront draws that edge instead.
                    If udtSetting.SeamAll > 0 And udtStyle.CFBoxPleat = False Then
                        FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)

                    End If

                    ' Publishes where a center pleat meets the neck: half the pleat width out from
                    ' X 0 at neck level. For example, PleatWidth 2 gives (1, neck Y).
                    TempVar4 = udtSetting.PleatWidth / 2
                    gdpCfPleatAtNeck.X = TempVar4
                    gdpCfPleatAtNeck.Y = CfNeckPt.Y

                    'IF THIS IS A SINGLE BREATSED THEN MRK THE BUTTON LOCATION
                    If udtStyle.UClosure = 0 And udtStyle.CollarStyle = 11 Then
                        dpP0.X = -((udtSetting.ButtonWidth + 1 / 2) / 2)
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = -((udtSetting.ButtonWidth + 1 / 2) / 2)
                        dpP1.Y = CfNeckPt.Y - 6
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y - 6
                        dpP1.X = -((udtSetting.ButtonWidth + 1 / 2) / 2)
                        dpP1.Y = CfNeckPt.Y - 6
                        DrawMarkings(dpP0, dpP1)
                    End If
            End Select

        End If
    End Sub
    Friend Sub DrawFrontClosureByStyle(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal FNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' Draws the center front for styles whose front is built by hand. The routine first
        ' gathers the hem allowance, the extensions, the bust adjustment, the hip point and both
        ' dart points. Each style case then uses only the parts it needs, and a shared hem-seam
        ' step finishes the routine. FExtension and CfHem are ByVal, so the reassignments inside
        ' the cases stay local.
        Dim HipPt1 As modStructures.Point2d
        Dim BodiceExt As Double


        modDartCalculations.GetHemAllowance(HemAllowance)
        BodiceExt = 0
        modNecklineCalculations.GetExtensions(FExtension, BodiceExt)
        modDartCalculations.BustCupAdjustment(BustAdj)
        modDartCalculations.GetHip(HipPt1.X, HipPt1.Y)
        modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' gdpCfHem is reset to the origin here. Only Pleated Crossover and Belted publish a real
        ' hem point again; every other style leaves the origin for later readers.
        gdpCfHem.X = 0
        gdpCfHem.Y = 0
        Select Case udtStyleText.UStyle
            Case "Flapper"
                modMarkings.DrawCF(CfNeckPt, CfHem)
            Case "Belissima Cape"
                ' Belissima Cape draws nothing here. It only moves the stored gdpCfNeckPt to X
                ' FExtension and Y Cf - FNeckDepth + 2 × BustAdj. For example, Cf 17, depth 3 and
                ' BustAdj 0.25 give Y 14.5.
                gdpCfNeckPt.X = FExtension
                gdpCfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)
            Case "Pleated Crossover"
                ' The crossover extension is DartPtHorz - 1 plus half the button width plus 1/2.
                ' For example, DartPtHorz 3.5 and ButtonWidth 1 give 2.5 + 1 = 3.5. P0 is the
                ' FindInt result for the neck pair and the center-front pair, and the published
                ' hem is moved out to that extension.
                FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + 1 / 2)
                modCalculations.FindInt(gdpFNeckPt, gdpCfNeckPt, CfNeckPt, CfHem, P0)
                gdpCfHem.X = FExtension
                gdpCfHem.Y = CfHem.Y


                ' Body side 2 draws the DrawCF line from P0 up to neck level, then the fold at X
                ' -(HipPt1.X / 2) from the neck level down to the hem, and a pleat-width marking
                ' with a circle beyond it. For example, a hip X of 9 and PleatWidth 2 give lines
                ' at -4.5 and -5.5.
                Select Case giFBodySide 'for dress only
                    Case 2
                        dpP0.X = P0.X
                        dpP0.Y = gdpCfNeckPt.Y
                        DrawCF(P0, dpP0)

                        dpP0.X = -(HipPt1.X / 2)
                        dpP0.Y = gdpCfNeckPt.Y
                        modFunctionCalls.AddLineBP(gdpCfNeckPt, dpP0)
                        dpP1.X = dpP0.X
                        dpP1.Y = CfHem.Y
                        modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = -((HipPt1.X / 2) + udtSetting.PleatWidth / 2)
                        dpP0.Y = gdpCfNeckPt.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = CfHem.Y
                        DrawMarkings(dpP0, dpP1)
                        CircleMarking(dpP0)

                    Case Else
                        ' The other body side runs the DrawCF line from P0 to the hem, and draws
                        ' the wrap edge from gdpCfNeckPt to the hem point at the extension just
                        ' published.
                        DrawCF(P0, CfHem)
                        modFunctionCalls.AddLineBP(gdpCfNeckPt, gdpCfHem)
                End Select

            Case "Victorian"
                ' Victorian drops the neck end to 3 below gdpNeckBottom and joins it to the hem
                ' with a plain line; the hem-seam step at the end skips this style.
                CfNeckPt.Y = gdpNeckBottom.Y - 3


                modFunctionCalls.AddLineBP(CfNeckPt, CfHem)

            Case "Diamond Inset"
                ' The inset opening is centered at hip depth. For example, HipDepth 8 and
                ' GodetHeight 4 put its top at Y -6 and its bottom at -10, and both slanted sides
                ' meet at (-2,-8). The DrawCF line is broken around the opening.
                gdpCenterTop.X = 0
                gdpCenterTop.Y = -(udtSetting.HipDepth - (udtSetting.GodetHeight / 2))
                gdpCenterBottom.X = 0
                gdpCenterBottom.Y = -(udtSetting.HipDepth + (udtSetting.GodetHeight / 2))
                DrawCF(CfNeckPt, gdpCenterTop)
                DrawCF(gdpCenterBottom, CfHem)

                dpP0.X = -(udtSetting.GodetHeight / 2)
                dpP0.Y = -(udtSetting.HipDepth)
                DrawCF(gdpCenterTop, dpP0)
                DrawCF(gdpCenterBottom, dpP0)

            Case "Diamonds 1"

                ' Diamonds 1 draws only from the neck to 1 above the upper dart level; the end
                ' step skips its hem seam.
                CfTop.X = CfNeckPt.X
                CfTop.Y = FUDartPoint.Y + 1
                DrawCF(CfNeckPt, CfTop)


            Case "Diamond Insets"
                ' The opening runs from a point 1 below the neck out to (dart X + 1, 5), and back
                ' in to the origin, where the center front resumes to the hem.
                gdpCenterTop.X = FUDartPoint.X + 1
                gdpCenterTop.Y = 5
                gdpCenterBottom.X = 0
                gdpCenterBottom.Y = 0
                CfTop.X = CfNeckPt.X
                CfTop.Y = CfNeckPt.Y - 1
                DrawCF(CfNeckPt, CfTop)
                DrawCF(gdpCenterBottom, CfHem)
                DrawCF(CfTop, gdpCenterTop)
                DrawCF(gdpCenterTop, gdpCenterBottom)
                If udtSetting.SeamAll > 0 Then
                    ' Each seam guide is built the same way: step SeamAll along the slanted edge
                    ' from both ends, offset both points by SeamAll with opposite gdRAngle signs,
                    ' then shorten the pair unevenly (twice SeamAll at one end, half at the
                    ' other). P0–P1 guides the upper slant and P2–P3 the lower.
                    Locate(CfTop, gdpCenterTop, udtSetting.SeamAll, P0)
                    Locate(gdpCenterTop, CfTop, udtSetting.SeamAll, P1)
                    LinePt(CfTop, P0, udtSetting.SeamAll, gdRAngle, P0)
                    LinePt(gdpCenterTop, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    Locate(P0, P1, udtSetting.SeamAll * 2, P0)
                    Locate(P1, P0, udtSetting.SeamAll / 2, P1)
                    Locate(gdpCenterTop, gdpCenterBottom, udtSetting.SeamAll, P2)
                    Locate(gdpCenterBottom, gdpCenterTop, udtSetting.SeamAll, P3)
                    LinePt(gdpCenterTop, P2, udtSetting.SeamAll, gdRAngle, P2)
                    LinePt(gdpCenterBottom, P3, udtSetting.SeamAll, -gdRAngle, P3)
                    Locate(P2, P3, udtSetting.SeamAll / 2, P2)
                    Locate(P3, P2, udtSetting.SeamAll * 2, P3)
                    DrawMarkings(P0, P1)
                    DrawMarkings(P2, P3)
                End If

                If udtSetting.SeamAll > 0 Then
                    DrawVerticalCenterSeams(CfTop, udtSetting.SeamAll, False, 2)
                End If

                If udtSetting.SeamAll > 0 Then
                    DrawVerticalCenterSeams(gdpCenterBottom, udtSetting.SeamAll, True, 2)
                End If

            Case "Teardrop Insets"
                ' For a neck at Y 16, the teardrop slant runs from (0,15) to (-2,12). The arc
                ' markings then pass through (-1/4,8) to (0,8), where the center front resumes
                ' down to the hem.
                CfTop.X = CfNeckPt.X
                CfTop.Y = CfNeckPt.Y - 1
                DrawCF(CfNeckPt, CfTop)
                dpP0.X = -2
                dpP0.Y = CfNeckPt.Y - 4
                DrawCF(dpP0, CfTop)
                dpP1.X = -(1 / 4)
                dpP1.Y = dpP0.Y - 4
                dpP2.X = 0
                dpP2.Y = dpP0.Y - 4
                DrawArcMarkings(dpP0, dpP1, dpP2)
                DrawCF(dpP2, CfHem)

                ' The seam guides follow the slant and the arc, offset by SeamAll. P4 is the arc's
                ' middle point moved SeamAll in Y, so the guide arc follows the DrawArcMarkings
                ' arc drawn above.
                If udtSetting.SeamAll > 0 Then
                    Locate(CfTop, dpP0, udtSetting.SeamAll, P0)
                    Locate(dpP0, CfTop, udtSetting.SeamAll, P1)
                    LinePt(CfTop, P0, udtSetting.SeamAll, gdRAngle, P0)
                    LinePt(dpP0, P1, udtSetting.SeamAll, -gdRAngle, P1)
                    Locate(P0, P1, udtSetting.SeamAll * 1.5, P0)
                    LocatePtArc(dpP0, dpP1, dpP2, udtSetting.SeamAll, P2)
                    LocatePtArc(dpP2, dpP1, dpP0, udtSetting.SeamAll, P3)
                    LinePt(dpP0, P2, udtSetting.SeamAll, gdRAngle, P2)
                    LinePt(dpP2, P3, udtSetting.SeamAll, -gdRAngle, P3)
                    P4.X = dpP1.X
                    P4.Y = dpP1.Y + udtSetting.SeamAll
                    DrawMarkings(P0, P1)
                    DrawArcMarkings(P2, P4, P3)
                End If

                If udtSetting.SeamAll > 0 Then
                    DrawVerticalCenterSeams(CfNeckPt, udtSetting.SeamAll, True, 1)
                End If

                If udtSetting.SeamAll > 0 Then
                    DrawVerticalCenterSeams(CfTop, udtSetting.SeamAll, False, 2)
                End If

                If udtSetting.SeamAll > 0 Then
                    DrawVerticalCenterSeams(dpP2, udtSetting.SeamAll, True, 1)
                End If

            Case "Belted"
                ' The flare angle is INCHtoRAD over a vertical of length Cf for HemFlare, halved.
                ' The hem end goes through LinePt about the neck with that angle, keeping the
                ' original neck-to-hem length. The hem curve then runs from (0, hem Y) through
                ' (1/4, hem Y) to the moved hem.
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtMeas.Cf

                dAngle = modCalculations.INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
                dAngle = dAngle / 2

                LegLength = LINELENGTH(CfNeckPt, CfHem)

                LinePt(CfNeckPt, CfHem, LegLength, dAngle, CfHem)

                modFunctionCalls.AddLineBP(CfHem, CfNeckPt)

                dpP0.X = 0
                dpP0.Y = CfHem.Y
                dpP1.X = 1 / 4
                dpP1.Y = CfHem.Y

                DrawHemlineCurve(dpP0, dpP1, CfHem)

                dpP0.X = -(1 / 8)
                dpP0.Y = CfNeckPt.Y - 1
                DrawCFText(dpP0)


                ' The side seam line is offset by SeamAll at both ends with opposite gdRAngle
                ' signs. Its neck-side end is then moved by -HemWidth along the line from P0
                ' before the curved hem seam is drawn HemAllowance below the hem.
                If udtSetting.SeamAll > 0 Then
                    Locate(CfHem, CfNeckPt, udtSetting.SeamAll, P0)
                    LinePt(CfHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
                    Locate(CfNeckPt, CfHem, udtSetting.SeamAll, P1)
                    LinePt(CfNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)
                    Locate(P0, P1, -udtSetting.HemWidth, P1)

                    DrawHemlineSeam(P0, P1)
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = 1 / 4
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, P1)



                End If

                ' The moved hem is published, so later readers of gdpCfHem get the flared point
                ' and not the one passed in.
                gdpCfHem.X = CfHem.X
                gdpCfHem.Y = CfHem.Y


            Case "Scarf Wrap"
                ' Scarf Wrap always uses an extension of 12, whatever was passed. The center front
                ' becomes DrawMarkings, the wrap edge runs vertically at X 12, and the hemline
                ' spans from the center front to that edge.
                FExtension = 12
                DrawMarkings(CfNeckPt, CfHem)
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                modFunctionCalls.AddLineBP(dpP0, CfNeckPt) 'ADD FINISH LINE FOR NEW SIZE
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y
                modFunctionCalls.AddLineBP(dpP0, dpP1)
                DrawHemline(CfHem, dpP1)

                ' For example, SeamAll 0.5 puts the hem-seam corner at X 12.5: a piece from the
                ' hem down by HemAllowance, and a piece back to X 0. The end step skips this
                ' style, so these pieces are not drawn twice.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

            Case "Twist"
                ' Twist first applies the same dart-level LinePt steps as dart code 7. CenterTop
                ' is then moved 6 from the neck toward it, and the neck is turned back by the
                ' INCHtoRAD angle for 1 unit. CenterBottom.Y becomes CenterTop.Y - CenterTop.X;
                ' for example, CenterTop (0.75,4) gives 3.25.
                FNeckPt.X = gdpFNeckPt.X
                FNeckPt.Y = gdpFNeckPt.Y

                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                'rotate to create the correct leg length
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                'get the coordinates of the bottom of the center front
                CenterBottom.X = 0
                CenterBottom.Y = FUDartPoint.Y
                'get the lengths of the dart leg
                LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                'rotate to create the correct leg length
                LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                'locate the top of the center from the neck point
                Locate(CfNeckPt, CenterTop, 6, CenterTop)
                'determine the angle to apply to this point - this value will be the bottom of the neckline of the CF
                dAngle = modCalculations.INCHtoRAD(CenterTop, CfNeckPt, 1)
                LinePt(CenterTop, CfNeckPt, 6, -dAngle, CfNeckPt)

                'place horizontal location of center bottom point
                CenterBottom.Y = CenterTop.Y - CenterTop.X

                'draw neckline horizontal lines
                modFunctionCalls.AddLineBP(FNeckPt, CfNeckPt)

                modFunctionCalls.AddLineBP(CfNeckPt, CenterTop)

                'draw the circle markings for the shirring
                CircleMarking(CfNeckPt)
                CircleMarking(CenterTop)

                modFunctionCalls.AddLineBP(CfHem, CenterBottom)
                dpP0.X = CenterTop.X - 1 / 10
                dpP0.Y = CenterTop.Y
                modFunctionCalls.AddArcBP(CenterTop, dpP0, CenterBottom)
                dpP0.X = -(1 / 8)
                dpP0.Y = CenterBottom.Y / 2
                DrawCFText(dpP0)
            Case "Stepped Inset Panel"
                ' The stepped panel uses the same extension formula as Pleated Crossover. The
                ' panel edge runs from the neck, out by that extension, then down to 2 above
                ' CfWaistPt at the same offset.
                gdCFLength = LINELENGTH(CfNeckPt, CfWaistPt)
                FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + 1 / 2)
                gdpNeckTop.X = CfNeckPt.X + FExtension
                gdpNeckTop.Y = CfNeckPt.Y
                gdpCenterTop.X = CfWaistPt.X + FExtension
                gdpCenterTop.Y = CfWaistPt.Y + 2
                gdpCenterBottom.X = CfWaistPt.X
                gdpCenterBottom.Y = CfWaistPt.Y
                DrawCF(CfNeckPt, CfWaistPt)
                modFunctionCalls.AddLineBP(CfNeckPt, gdpNeckTop)
                modFunctionCalls.AddLineBP(gdpNeckTop, gdpCenterTop)
            Case "X Yoke"
                ' The yoke point is the LocateMid result between the neck and a point on the upper
                ' dart level at X 0. The neck and that point then go through the same LinePt step
                ' with SideDartAngle, and the yoke seam toward FUDartPoint is drawn between
                ' GetLayer calls with 7 and 3, so only that line takes the other layer setting.
                gdpCenterBottom.X = 0
                gdpCenterBottom.Y = FUDartPoint.Y
                LocateMid(CfNeckPt, gdpCenterBottom, gdpCenterBottom)

                'rotate to create the correct leg length
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                LegLength = LINELENGTH(FUDartPoint, gdpCenterBottom)
                LinePt(FUDartPoint, gdpCenterBottom, LegLength, SideDartAngle, gdpCenterTop)

                modFunctionCalls.AddLineBP(CfNeckPt, gdpCenterTop)
                GetLayer(iLayerNum, LayerColor, 7)
                modFunctionCalls.AddLineBP(gdpCenterTop, FUDartPoint)
                GetLayer(iLayerNum, LayerColor, 3)
                DrawCF(gdpCenterBottom, CfHem)

                ' A short marking goes SeamAll to the left of the yoke point, and the CF text sits
                ' at half that point's Y.
                dpP0.X = gdpCenterBottom.X - udtSetting.SeamAll
                dpP0.Y = gdpCenterBottom.Y
                DrawMarkings(gdpCenterBottom, dpP0)

                modFunctionCalls.AddLineBP(gdpCenterBottom, FUDartPoint)

                dpP0.X = -(1 / 8)
                dpP0.Y = gdpCenterBottom.Y / 2
                DrawCFText(dpP0)
        End Select
        ' Shared hem seam, skipped for hem shape 2. The first group of styles gets nothing here,
        ' because they have none or drew their own. The inset styles and X Yoke get one vertical
        ' piece at the hem. Every other style gets a vertical piece at CfHem.X + SeamAll and a
        ' horizontal piece back to X SeamAll.
        If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 2 Then
            Select Case udtStyleText.UStyle
                Case "Diamonds 1", "Stepped Inset Panel", "Scarf Wrap", "Pleated Crossover", "Belissima Cape", "Belted", "Victorian"
                Case "Diamond Insets", "Teardrop Insets", "X Yoke"
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(CfHem, dpP1)
                Case Else
                    dpP0.X = CfHem.X + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

            End Select

        End If

    End Sub
    'this subroutine closes the neck to the center front with a zipper
    Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws a center front that opens straight down, so there is no overlap and no extension
        ' edge. Neckline 38 uses the X 3 offset with plain lines only. Component 2 gets a plain
        ' line and the CF text. Dart code 7 splits the front as in DrawFrontNoClosure, and
        ' anything else gets a single cut line; yoke and seam finishing follow.
        gActiveCAD.SetColor(-1, LayerColor)

        'the following case is used to create a center back insert on the back pattern
        If udtStyle.FNeckline = 38 Then

            'draw a line of Arbitrary length
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            modFunctionCalls.AddLineBP(dpP0, dpP1)
            modFunctionCalls.AddLineBP(CfNeckPt, dpP0)
            modFunctionCalls.AddLineBP(dpP1, CfHem)

        Else
            ' A neck and hem at the same height would give a zero-length line, so nothing is
            ' drawn.
            If CfNeckPt.Y = CfHem.Y Then Exit Sub
            If giComponentFlag = 2 Then
                modFunctionCalls.AddLineBP(CfHem, CfNeckPt)
                dpP0.X = -(1 / 8)
                dpP0.Y = CfNeckPt.Y - 1
                DrawCFText(dpP0)
                Exit Sub
            End If

            Select Case udtStyle.FDarts
                ' Unlike DrawFrontNoClosure, the curved dart legs here start at the trued end
                ' DartPt, not at FUDartPoint. The control points are pushed only 1/10 from the leg
                ' midpoints, and the CF text sits 3 below CenterBottom.
                Case 7
                    modDartCalculations.BustCupAdjustment(BustAdj)
                    modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
                    'get the lengths of the dart leg
                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                    'rotate to create the correct leg length
                    LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                    'get the coordinates of the bottom of the center front
                    CenterBottom.X = 0
                    CenterBottom.Y = FUDartPoint.Y
                    'get the lengths of the dart leg
                    LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                    'rotate to create the correct leg length
                    LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                    'draw the lines that comprise the CF
                    modFunctionCalls.AddLineBP(CfNeckPt, CenterTop)
                    modFunctionCalls.AddLineBP(CfHem, CenterBottom)

                    'draw the center front
                    '00000 selecting true in this routine prevents application of the flag lines and storing of
                    '00000 parallel lines as seperate lines.  these seamheds have xdata which is applied to the 3 lines
                    '00000 body seameds should be treated as poly lines for purposes of making adjustments
                    Select Case udtStyle.FDartShape
                        Case 2
                            'draw the dart to the proper lengths
                            TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                            'draw the front waist dart
                            LocateMid(FUDartPoint, CenterTop, dpMidDart)
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            LinePt(dpMidDart, FUDartPoint, LegLength, -gdRAngle, dpP2)
                            Locate(dpMidDart, dpP2, 1 / 10, dpP2)
                            DrawCurvedUpperDartLeg(DartPt, dpP2, CenterTop)

                            LocateMid(FUDartPoint, CenterBottom, dpMidDart)
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            LinePt(dpMidDart, FUDartPoint, LegLength, gdRAngle, dpP2)
                            Locate(dpMidDart, dpP2, 1 / 10, dpP2)
                            DrawCurvedUpperDartLeg(DartPt, dpP2, CenterBottom)

                        Case 3
                            ' The eased curve bows through the point halfway between CenterTop and
                            ' CenterBottom, shifted 1/10 in X. The ease circles go 1 unit outward
                            ' from each end.
                            LocateMid(CenterTop, CenterBottom, P0)
                            P0.X += 1 / 10
                            modFunctionCalls.AddArcBP(CenterTop, P0, CenterBottom)
                            Locate(CenterTop, CfNeckPt, 1, P0)
                            Locate(CenterBottom, CfHem, 1, P1)
                            EaseCircleMarking(P0)
                            EaseCircleMarking(P1)
                        Case Else
                            'draw the dart to the proper lengths
                            TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                            'draw the front waist dart
                            DrawDartLeg(CenterTop, DartPt)
                            DrawDartLeg(CenterBottom, DartPt)
                    End Select
                    'draw the text
                    dpP0.X = -(1 / 8)
                    dpP0.Y = CenterBottom.Y - 3
                    DrawCFText(dpP0)
                Case Else
                    'draw the center front line
                    Select Case udtStyle.HemShape
                        ' Hem shape 11 stops the edge 3 above the hem and rounds the corner. For a
                        ' hem at Y -10, the arc runs from (FExtension,-7) through (-2.75,-10) to
                        ' (-3,-10).
                        Case 11

                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y + 3
                            modFunctionCalls.AddLineBP(dpP0, CfNeckPt)
                            dpP0.X = FExtension
                            dpP0.Y = CfHem.Y + 3
                            dpP1.X = -(2.75)
                            dpP1.Y = CfHem.Y
                            dpP2.X = -3
                            dpP2.Y = CfHem.Y
                            modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                        Case Else
                            modFunctionCalls.AddLineBP(CfHem, CfNeckPt)
                            If udtStyle.FNeckline = 40 Then CircleMarking(CfNeckPt)

                    End Select
                    ' gdFinCFLength is set only in this branch, from the possibly adjusted neck to
                    ' the hem; the dart branch leaves it unchanged.
                    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
                    If giComponentFlag <> 2 Then
                        dpP0.X = CfNeckPt.X - 1 / 8
                        dpP0.Y = CfNeckPt.Y - 1
                        DrawCFText(dpP0)
                    End If
            End Select

            If udtSetting.YokeGathers > 0 Then
                Select Case udtStyleText.UStyle
                    Case "Inset Yoke"
                        dpP0.X = CfNeckPt.X + FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        DrawHemline(dpP0, dpP1)
                End Select
            End If

            ' Vest and cropped styles never get seam finishing here. Others get it only with hem
            ' shape 1, off component 2, outside garment types 3 and 5, and not for neckline 14.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyleText.UStyle
                    Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped"
                    Case Else
                        Select Case udtStyle.HemShape
                            Case 1
                                If giComponentFlag <> 2 And giGarmentType <> 3 And udtStyle.FNeckline <> 14 And giGarmentType <> 5 Then
                                    FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                                End If
                        End Select
                End Select

            End If
        End If
    End Sub

    'this subroutine closes the neck to the center front with an actual button closure. the variable buttonwidth
    'is used to determine the distance from the edge of the neck to the button edge and from the button to where 
    'the button hole will start appearing
    Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim TempVar2 As Double

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws a buttoned overlap: the DrawCF line plus a parallel extension edge FExtension out,
        ' joined at the neck and the hem. It records gdFinCFLength and gdStartButton (the neck Y)
        ' and places the CF text. Neckline 38 and hem shape 11 have their own layouts, and seam
        ' finishing depends on style, hem shape and hem treatment.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemlime seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        'the following case is used to create a center back insert on the back pattern
        If udtStyle.FNeckline = 38 Then
            'get half of the buttonwidth
            TempVar2 = udtSetting.ButtonWidth / 2 + 1 / 2

            ' Neckline 38 draws the X 3 offset lines and a button marking at FExtension +
            ' ButtonWidth/2 + 1/2. For example, FExtension 1 and ButtonWidth 1 put it at X 2.
            DrawCF(CfNeckPt, CfNeckPt)
            'draw a line of Arbitrary length
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            modFunctionCalls.AddLineBP(dpP0, dpP1)
            modFunctionCalls.AddLineBP(CfNeckPt, dpP0)
            modFunctionCalls.AddLineBP(dpP1, CfHem)
            dpP0.X = FExtension + TempVar2
            dpP0.Y = CfHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = CfNeckPt.Y
            DrawMarkings(dpP0, dpP1)
        Else
            Select Case udtStyle.HemShape
                ' Hem shape 11 ends the DrawCF line and the extension edge 3 above the hem, and
                ' rounds the corner with the arc through (-2.75, hem Y) to (-3, hem Y).
                Case 11
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y + 3
                    DrawCF(dpP0, CfNeckPt)
                    dpP0.X = FExtension
                    dpP0.Y = CfHem.Y + 3
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = CfHem.Y + 3
                    dpP1.X = -(2.75)
                    dpP1.Y = CfHem.Y
                    dpP2.X = -3
                    dpP2.Y = CfHem.Y
                    modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                    dpP1.X = FExtension
                    dpP1.Y = CfNeckPt.Y
                    ' For necklines 11 and 12 the top of the extension is only marked, not cut;
                    ' every other neckline gets a cut line from the neck to the extension corner.
                    Select Case udtStyle.FNeckline
                        Case 11, 12
                            DrawMarkings(CfNeckPt, dpP1)
                        Case Else
                            modFunctionCalls.AddLineBP(CfNeckPt, dpP1)
                    End Select
                Case Else
                    ' The extension edge is measured from the neck's X, so a neck point moved off
                    ' X 0 moves the whole edge with it.
                    DrawCF(CfHem, CfNeckPt)

                    dpP0.X = CfNeckPt.X + FExtension
                    dpP0.Y = CfHem.Y
                    dpP1.X = CfNeckPt.X + FExtension
                    dpP1.Y = CfNeckPt.Y
                    modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP1.X = CfNeckPt.X + FExtension
                    dpP1.Y = CfNeckPt.Y
                    Select Case udtStyle.FNeckline
                        Case 11, 12
                            DrawMarkings(CfNeckPt, dpP1)
                        Case Else
                            modFunctionCalls.AddLineBP(CfNeckPt, dpP1)

                    End Select

                    dpP0.X = CfNeckPt.X + FExtension
                    dpP0.Y = CfHem.Y
                    ' A true hemline is drawn only for hem shapes 1 or 7 with no hem treatment,
                    ' outside garment type 5 and component 2. Inset Yoke's hem spans from the
                    ' extension back to X 0; every other case gets a plain line.
                    Select Case udtStyle.HemShape
                        Case 1, 7
                            If udtStyle.HemlineTreatment = 0 Then
                                Select Case udtStyleText.UStyle
                                    Case "Inset Yoke"
                                        dpP0.X = CfNeckPt.X + FExtension
                                        dpP0.Y = CfHem.Y
                                        dpP1.X = 0
                                        dpP1.Y = CfHem.Y
                                        If giComponentFlag = 2 Then
                                            modFunctionCalls.AddLineBP(dpP0, dpP1)
                                        Else
                                            DrawHemline(dpP0, dpP1)
                                        End If

                                    Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                                        modFunctionCalls.AddLineBP(dpP0, CfHem)
                                    Case Else
                                        If giGarmentType = 5 Then
                                            modFunctionCalls.AddLineBP(dpP0, CfHem)
                                        Else
                                            If giComponentFlag = 2 Then
                                                modFunctionCalls.AddLineBP(dpP0, CfHem)
                                            Else
                                                DrawHemline(dpP0, CfHem)
                                            End If

                                        End If
                                End Select
                            Else
                                modFunctionCalls.AddLineBP(dpP0, CfHem)
                            End If
                        Case Else
                            modFunctionCalls.AddLineBP(dpP0, CfHem)
                    End Select
            End Select

            gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)

            ' gdStartButton is set to the neck Y whichever hem branch ran. The CF text sits 1/8
            ' left of the neck and 1 below it.
            gdStartButton = CfNeckPt.Y
            dpP0.X = CfNeckPt.X - 1 / 8
            dpP0.Y = CfNeckPt.Y - 1
            DrawCFText(dpP0)

            ' Vest and oversized styles get no seam finishing. Flapper, whatever its length, gets
            ' it only for hem shape 1. All others need shape 1 or 7, no hem treatment, a garment
            ' type other than 5 and a component other than 2.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyleText.UStyle
                    Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                    Case "Flapper"
                        Select Case udtStyle.ULength
                            Case 4
                                If giComponentFlag <> 2 Then
                                    If udtStyle.HemlineTreatment = 0 Then
                                        Select Case udtStyle.HemShape
                                            Case 1
                                                FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                                        End Select
                                    End If
                                End If
                            Case Else
                                If giComponentFlag <> 2 Then
                                    If udtStyle.HemlineTreatment = 0 Then
                                        Select Case udtStyle.HemShape
                                            Case 1
                                                FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                                        End Select
                                    End If
                                End If
                        End Select

                    Case Else
                        If giGarmentType <> 5 And giComponentFlag <> 2 Then
                            If udtStyle.HemlineTreatment = 0 Then
                                Select Case udtStyle.HemShape
                                    Case 1, 7
                                        FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                                End Select
                            End If
                        End If
                End Select
            End If
        End If
    End Sub


    'this subroutine closes the neck to the center front with a button placket. the variable buttonwidth
    'is used to determine the distance from the edge of the neck to the button edge and from the button to where 
    'the button hole will start appearing
    Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws a folded placket: the DrawCF line at the center, a fold marking at FExtension, and
        ' the cut edge at three times FExtension, closed across the neck and the hem.
        ' gdFinCFLength and gdStartButton are recorded as for the single-breasted closure.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemlime seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        DrawCF(CfNeckPt, CfHem)

        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y - 2
        DrawCFText(dpP0)
        ' For example, FExtension 1 puts the fold marking and its text at X 1, and the cut edge
        ' and the neck line end at X 3.
        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y - 2
        DrawFoldlineText(dpP0)
        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y
        modFunctionCalls.AddLineBP(CfNeckPt, dpP1)
        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y
        Select Case udtStyle.HemShape
            Case 1
                If udtStyle.HemlineTreatment = 0 Then
                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                            modFunctionCalls.AddLineBP(dpP0, CfHem)
                        Case Else
                            If giGarmentType = 5 Then
                                modFunctionCalls.AddLineBP(dpP0, CfHem)
                            Else
                                DrawHemline(dpP0, CfHem)
                            End If

                    End Select
                Else
                    modFunctionCalls.AddLineBP(dpP0, CfHem)
                End If
            Case Else
                modFunctionCalls.AddLineBP(dpP0, CfHem)
        End Select

        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> 5 Then
                If udtStyle.HemlineTreatment = 0 Then
                    ' Shaped hems (shape above 1) use SeamAll as the hem allowance. Seam finishing
                    ' then runs against the outer edge at three times FExtension.
                    If udtStyle.HemShape > 1 Then HemAllowance = udtSetting.SeamAll
                    FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension * 3)
                End If
            End If
        End If

    End Sub


    'this subroutine closes the neck to the center front with a button placket. the variable buttonwidth
    'is used to determine the distance from the edge of the neck to the button edge and from the button to where 
    'the button hole will start appearing
    Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim ButtonExt As Double

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws a concealed placket. Three fold markings are set from the button width, the outer
        ' edge is at FExtension, and the top edge zigzags between the neck level and 1/8 above it
        ' across the folds.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemlime seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        'determine the extension of the fold back based on button width
        If udtSetting.ButtonWidth < 0.75 Then ButtonExt = 1 / 4
        If udtSetting.ButtonWidth >= 0.75 Then ButtonExt = 1 / 2

        DrawCF(CfHem, CfNeckPt)

        dpP1.X = ButtonExt
        dpP1.Y = CfNeckPt.Y
        ' The finished length is measured from the hem to the fold-back point at neck level, not
        ' to the center-front neck point.
        gdFinCFLength = LINELENGTH(CfHem, dpP1)
        gdStartButton = dpP1.Y
        dpP0.X = -(1 / 8)
        dpP0.Y = CfNeckPt.Y - 1
        DrawCFText(dpP0)
        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        Select Case udtStyle.HemShape
            Case 1
                If giGarmentType = 5 Then
                    modFunctionCalls.AddLineBP(dpP0, CfHem)
                Else
                    ' This test reads the text field HemlineTreatment for "None", while the seam
                    ' step below reads the numeric udtStyle.HemlineTreatment for 0.
                    If udtStyleText.HemlineTreatment = "None" Then
                        DrawHemline(dpP0, CfHem)
                    Else
                        modFunctionCalls.AddLineBP(dpP0, CfHem)
                    End If
                End If
            Case Else
                modFunctionCalls.AddLineBP(dpP0, CfHem)
        End Select

        ' With base = ButtonWidth/2 + ButtonExt, the fold markings sit at base, 3 × base and 5 ×
        ' base - 1/8. For example, ButtonWidth 1 gives base 1 and markings at 1, 3 and 4.875.
        dpP0.X = udtSetting.ButtonWidth / 2 + ButtonExt
        dpP0.Y = CfHem.Y
        dpP1.X = udtSetting.ButtonWidth / 2 + ButtonExt
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 3
        dpP0.Y = CfHem.Y
        dpP1.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 3
        dpP1.Y = CfNeckPt.Y + 1 / 8
        DrawMarkings(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 5 - 1 / 8
        dpP0.Y = CfHem.Y
        dpP1.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 5 - 1 / 8
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 1 / 8
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        ' The top edge alternates between the neck level and 1/8 above it: up at the 3 × base
        ' marking, down at 5 × base - 1/8, and up again at the outer edge.
        dpP1.X = udtSetting.ButtonWidth / 2 + ButtonExt
        dpP1.Y = CfNeckPt.Y
        modFunctionCalls.AddLineBP(CfNeckPt, dpP1)
        dpP0.X = udtSetting.ButtonWidth / 2 + ButtonExt
        dpP0.Y = CfNeckPt.Y
        dpP1.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 3
        dpP1.Y = CfNeckPt.Y + 1 / 8
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 3
        dpP0.Y = CfNeckPt.Y + 1 / 8
        dpP1.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 5 - 1 / 8
        dpP1.Y = CfNeckPt.Y
        modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = (udtSetting.ButtonWidth / 2 + ButtonExt) * 5 - 1 / 8
        dpP0.Y = CfNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 1 / 8
        modFunctionCalls.AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> 5 Then
                If udtStyle.HemlineTreatment = 0 Then
                    Select Case udtStyle.HemShape
                        Case 1
                            FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                    End Select
                End If
            End If
        End If

    End Sub

    Friend Sub DrawSurpliceClosure(ByVal FExtension As Double, ByVal FNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim GrainPt As modStructures.Point2d

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws the wrap edge of a surplice front as a line from the neck point to the extension,
        ' and runs the center front from the hem toward the origin GrainPt. On component 2 the
        ' center front is a plain line instead of DrawCF. Seam finishing happens only outside
        ' garment types 3 and 5.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemline seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        GrainPt.X = 0
        GrainPt.Y = 0

        Select Case giGarmentType
            ' For garment types 3 and 5 at length 4, the wrap meets the extension at Y 0, and the
            ' extension runs down to the hem and back across to the center front.
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 4
                        Select Case giComponentFlag
                            Case 2
                                AddLineBP(CfHem, GrainPt)
                            Case Else
                                DrawCF(CfHem, GrainPt)
                        End Select

                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(FNeckPt, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        AddLineBP(CfHem, dpP1)
                    Case Else

                        ' On component 2 the wrap runs from gdpFNeckPt, not from the FNeckPt
                        ' argument. The extension drop below Y 0 is drawn only when the hem is
                        ' below zero.
                        Select Case giComponentFlag
                            Case 2
                                dpP1.X = 0
                                dpP1.Y = 0
                                AddLineBP(CfHem, dpP1)
                                dpP1.X = FExtension
                                dpP1.Y = 0
                                AddLineBP(gdpFNeckPt, dpP1)
                                If CfHem.Y < 0 Then
                                    dpP0.X = FExtension
                                    dpP0.Y = 0
                                    dpP1.X = FExtension
                                    dpP1.Y = CfHem.Y
                                    AddLineBP(dpP0, dpP1)
                                End If
                            Case Else
                                dpP1.X = 0
                                dpP1.Y = 8
                                ' Off component 2 the DrawCF line goes from the hem up to Y 8, and
                                ' the wrap runs from FNeckPt straight to the extension at hem
                                ' level.
                                DrawCF(CfHem, dpP1)
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y
                                AddLineBP(FNeckPt, dpP1)
                        End Select

                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        AddLineBP(CfHem, dpP1)

                End Select

            Case Else
                Select Case giComponentFlag
                    Case 2
                        ' For other garment types, the center front from hem to origin exists only
                        ' when the hem is below Y 0.
                        If CfHem.Y < 0 Then
                            AddLineBP(CfHem, GrainPt)
                        End If
                    Case Else
                        If CfHem.Y < 0 Then
                            DrawCF(CfHem, GrainPt)
                        End If
                End Select
                dpP1.X = FExtension
                ' A belted front raises the wrap's meeting point to the kick pleat height;
                ' otherwise it meets the extension at Y 0.
                If udtStyle.BeltedFront = True Then dpP1.Y = udtSetting.KickPleatHeight Else dpP1.Y = 0
                AddLineBP(gdpFNeckPt, dpP1)
                If CfHem.Y < 0 Then
                    dpP0.X = FExtension
                    dpP0.Y = 0
                    dpP1.X = FExtension
                    dpP1.Y = CfHem.Y
                    AddLineBP(dpP0, dpP1)
                End If
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y
                ' A real hemline appears only with no hem treatment, hem shape 1 or less, and off
                ' component 2. Every other case gets a plain hem line.
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CfHem, dpP1)
                Else
                    If udtStyle.HemShape > 1 Then
                        AddLineBP(CfHem, dpP1)
                    Else
                        If giComponentFlag = 2 Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If

                    End If
                End If
        End Select

        If udtSetting.SeamAll > 0 Then
            ' Seam finishing uses GrainPt (the origin) as its neck point together with the
            ' extension. It needs hem shape 1 and the text treatment "None".
            If giGarmentType <> 3 And giGarmentType <> 5 Then
                Select Case udtStyle.HemShape
                    Case 1
                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                FinishFrontSeamAllowances(GrainPt, CfHem, FExtension)
                        End Select
                End Select
            End If
        End If

    End Sub

    'this subroutine closes the neck to the center front. the variable buttonwidth
    'is used to determine the distance from the edge of the neck to the button edge and from the button to where 
    'the button hole will start appearing
    Friend Sub DrawVeeFrontClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws a vee opening for garment types 2, 4, 7, 3 and 5 only; any other type draws
        ' nothing. This routine never draws a hemline and never finishes seam allowances.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemlime seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        Select Case giGarmentType
            Case 2, 4, 7
                Select Case udtStyleText.UStyle
                    ' For these short styles the vee meets the extension at half the neck Y. For
                    ' example, a neck at 16 gives a corner at (FExtension, 8), joined to both
                    ' gdpFNeckPt and the hem. The DrawCF line runs from 1/2 past the hem to 4
                    ' below the neck.
                    Case "Peplum", "Crop Top", "Cropped"
                        dpP0.X = 0
                        dpP0.Y = CfHem.Y + 1 / 2
                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y - 4
                        DrawCF(dpP0, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = (CfNeckPt.Y / 2)
                        modFunctionCalls.AddLineBP(gdpFNeckPt, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = (CfNeckPt.Y / 2)
                        modFunctionCalls.AddLineBP(CfHem, dpP1)
                    Case "Box"
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 5
                        DrawCF(dpP0, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        If udtStyleText.UStyle = "Raglan" Then
                            modFunctionCalls.AddLineBP(gdpRaglanFMidNeck, dpP1)

                        Else
                            modFunctionCalls.AddLineBP(gdpFNeckPt, dpP1)

                        End If
                    Case Else
                        ' For the remaining styles of these types the DrawCF line sits at the
                        ' fixed X 2 from Y -3 to 5, and the neck edge goes to (FExtension, 0). The
                        ' start is gdpRaglanFMidNeck for Raglan, otherwise gdpFNeckPt.
                        dpP0.X = 2
                        dpP0.Y = -3
                        dpP1.X = dpP0.X
                        dpP1.Y = 5
                        DrawCF(dpP0, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        If udtStyleText.UStyle = "Raglan" Then
                            modFunctionCalls.AddLineBP(gdpRaglanFMidNeck, dpP1)

                        Else
                            modFunctionCalls.AddLineBP(gdpFNeckPt, dpP1)

                        End If
                End Select

            ' Length 4 uses a fixed DrawCF line from Y -3 to 5 at X 0 with the corner at
            ' (FExtension, 0).
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 4
                        dpP0.X = 0
                        dpP0.Y = -3
                        dpP1.X = 0
                        dpP1.Y = 5
                        DrawCF(dpP0, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        If udtStyleText.UStyle = "Raglan" Then
                            modFunctionCalls.AddLineBP(gdpRaglanFMidNeck, dpP1)

                        Else
                            modFunctionCalls.AddLineBP(gdpFNeckPt, dpP1)

                        End If
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        modFunctionCalls.AddLineBP(CfHem, dpP1)
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = CfHem.Y + 1 / 2
                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y - 4
                        DrawCF(dpP0, dpP1)
                        dpP1.X = FExtension
                        ' For other lengths the corner drops by the neck depth: neck 16 and
                        ' FNeckDepth 3 put it at (FExtension, 13), joined to the neck and the hem.
                        dpP1.Y = CfNeckPt.Y - udtSetting.FNeckDepth

                        If udtStyleText.UStyle = "Raglan" Then
                            modFunctionCalls.AddLineBP(gdpRaglanFMidNeck, dpP1)

                        Else
                            modFunctionCalls.AddLineBP(gdpFNeckPt, dpP1)

                        End If
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y - udtSetting.FNeckDepth
                        modFunctionCalls.AddLineBP(CfHem, dpP1)
                End Select

        End Select


    End Sub

    Friend Sub DrawDiagonalClosure(ByVal FExtension As Double, ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Draws a diagonal opening: the DrawCF line from neck to hem, plus a slanted edge from the
        ' neck out to the extension and back to the hem.
        gActiveCAD.SetColor(-1, LayerColor)

        'get the hemlime seam allowance, if any
        modDartCalculations.GetHemAllowance(HemAllowance)

        DrawCF(CfNeckPt, CfHem)
        Select Case udtStyle.FNeckline
            ' Neckline 43 sets the corner 1 below the neck; every other neckline sets it only 1/4
            ' below. Both go through (FExtension, that Y) before returning to the hem.
            Case 43
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y - 1
                modFunctionCalls.AddLineBP(CfNeckPt, dpP1)
                modFunctionCalls.AddLineBP(dpP1, CfHem)
            Case Else
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y - 1 / 4
                modFunctionCalls.AddLineBP(CfNeckPt, dpP1)
                modFunctionCalls.AddLineBP(dpP1, CfHem)
        End Select



        ' Seam finishing here passes an extension of 0 rather than FExtension.
        If udtSetting.SeamAll > 0 Then FinishFrontSeamAllowances(CfWaistPt, CfHem, 0)

    End Sub

    'This sub draws the neckline, closure, buttons and hems for the center front. 
    Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As modStructures.Point2d, ByVal FinLength As Double, ByVal FExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        'code the CAD screen to the front layer to draw the block
        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Redraws the closure for an extra panel on iLayerNum. The hem is placed from FinLength,
        ' the same UClosure dispatch as DrawCenterFront is applied without the style and collar
        ' checks, and the box pleat is added if set.
        gActiveCAD.SetColor(-1, LayerColor)

        ' These locals shadow the module-level CfWaistPt and HemAllowance; CfHem here is the
        ' panel's own hem.
        Dim CfHem, CfWaistPt As modStructures.Point2d
        Dim HemAllowance As Double


        modDartCalculations.GetHemAllowance(HemAllowance)

        CfHem.X = CfNeckPt.X
        ' The hem is pulled up by udtSetting.CfExtension. For example, FinLength 10 and
        ' CfExtension 0.25 give a hem at Y 9.75.
        CfHem.Y = FinLength - udtSetting.CfExtension

        ' gdpCfHem now points at this panel's hem, replacing the value DrawCenterFront published.
        gdpCfHem.X = CfHem.X
        gdpCfHem.Y = CfHem.Y

        ' SideDartAngle is passed as 0 to the no-closure and zipper routines. Closure codes 1, 7,
        ' 9, 14, 15 and 16, like any unlisted code, draw nothing.
        Select Case udtStyle.UClosure
            Case 0, 6, 13
                DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, 0, iLayerNum, LayerColor)
            Case 3, 4
                DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case 2, 17, 100
                DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, 0, iLayerNum, LayerColor)
            Case 12
                DrawSurpliceClosure(FExtension, gdpFNeckPt, CfHem, iLayerNum, LayerColor)
            Case 5
                DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case 8
                DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case 10
                DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case 11
                DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case 1

            Case 7

            Case 9

            Case 14

            Case 15

            Case 16

        End Select


        ' Unlike DrawCenterFront, the box pleat here is added whatever giComponentFlag holds.
        If udtStyle.CFBoxPleat = True Then
            modNecklineShapesFront.DrawCenterFrontBoxPleat(CfNeckPt, CfHem)
        End If

    End Sub

End Module
