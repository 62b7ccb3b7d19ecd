' Draws pattern markings (seam-allowance guides, notches, dart legs, grainlines, small circle,
' square, cross and star symbols) into the active CAD drawing, and moves, mirrors, scales, rotates
' or relayers whole pattern pieces by layer. Most drawing helpers add one entity through
' AddLineBP, AddArcBP or AddCircleBP, then ask gActiveCAD.Last for that entity's handle to make it
' current and give it a marking colour. The layer operations follow one sequence: preview off,
' deselect, filter the selection to one layer, select all, act on the selection, clear the filter,
' deselect, redraw or zoom, preview back on. The offset routines only compute displacement points
' and draw nothing. The hem routines share the module-level HemAllowance and scratch points, which
' are refreshed at the start of each call.
Imports CADEngineCameo.NET

Module modMarkings

    ''' <summary>
    ''' Scratch points shared by FinishFrontSeamAllowances and FinishBackHemAllowances. Many other
    ''' methods declare locals or parameters with the same names, which shadow these, so those
    ''' methods leave the module values untouched.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d
    ''' <summary>
    ''' Depth of the hem-allowance guide. GetHemAllowance refills it at the start of each Finish
    ''' call. Some branches overwrite it with the seam allowance, and that value then stays in place
    ''' for the rest of the call.
    ''' </summary>
    Dim HemAllowance As Double

    ''' <summary>
    ''' Receives the Boolean results of CAD calls (SelectAll, Last, FirstSelected, NextSelected).
    ''' Several methods declare a local of the same name, which then shadows this field.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Draws the short hem and neck guide lines at the centre-front edge, chosen by closure type,
    ''' neckline code and style. For most cases it draws an L-shaped corner: one segment SeamAll
    ''' wide and one HemAllowance deep. FExtension is used as an absolute X in the crossover and
    ''' wrap cases, but as an offset from CfHem.X in the open-front group. Select Case runs only the
    ''' first matching Case, so UClosure.Open is handled by the pullover branch.
    ''' </summary>
    Friend Sub FinishFrontSeamAllowances(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal FExtension As Double)
        ' Must run before any branch, because every drawing branch below reads HemAllowance.
        Call GetHemAllowance(HemAllowance)

        Select Case udtStyle.UClosure
            Case UClosure.Pullover, UClosure.Open
                ' Draw hemline seam allowances
                Select Case udtStyle.FNeckline

                    ' Neckline codes 10 to 12, 21, 33, 36 to 39, 42 and 45 land here. For these
                    ' codes, lines are drawn only for the two crop styles; other styles with these
                    ' codes get nothing.
                    Case 10 To 12, 21, 33, 36 To 39, 42, 45

                        ' Worked example: CfHem (0,30), SeamAll 0.5 and HemAllowance 1.5 give a
                        ' vertical line (0.5,30)-(0.5,28.5), then a horizontal line
                        ' (0,28.5)-(0.5,28.5). Together they close the corner of the hem
                        ' allowance.
                        If udtStyleText.UStyle = "Crop Top" OrElse udtStyleText.UStyle = "Cropped" Then
                            dpP0.X = CfHem.X + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = dpP0.X
                            dpP1.Y = CfHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                            ' The second leg runs across from the centre-front X to the
                            ' seam-allowance X, at hem-allowance depth.
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = CfHem.X + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            Call DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Case Else

                        ' Garment type 1 and the "Curved Yokes" style skip both centre-front
                        ' ticks.
                        If giGarmentType <> 1 Then
                            If udtStyleText.UStyle <> "Curved Yokes" Then
                                ' This replaces the hem depth with the seam allowance for this
                                ' style. The module field keeps that value until the next
                                ' GetHemAllowance call.
                                If udtStyleText.LStyle = "Front Inset Panel" Then HemAllowance = udtSetting.SeamAll

                                ' Neck tick: a vertical line from CfNeckPt, SeamAll long in +Y,
                                ' drawn through DrawCF so it gets the marking colour.
                                dpP1.X = CfNeckPt.X
                                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                Call DrawCF(CfNeckPt, dpP1)
                                ' Hem tick: from CfHem, HemAllowance long in -Y.
                                dpP1.X = CfHem.X
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawCF(CfHem, dpP1)
                            End If
                        End If
                End Select

            'Draw side seam allowances
            Case UClosure.Crossover, UClosure.Snapcrotch
                ' Crossover and snap-crotch: X is measured from 0, not from CfHem.X. Example:
                ' FExtension 2, SeamAll 0.5, CfHem.Y 30, HemAllowance 1.5 give a vertical line at
                ' X 2.5 from Y 30 to 28.5, then a horizontal line (2,28.5)-(2.5,28.5).
                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = dpP0.X
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                ' The horizontal leg starts at the extension edge, not at the centre front, so it
                ' covers only the seam-allowance width.
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            ' Here both the extension and the seam allowance are added to CfHem.X. The horizontal
            ' line spans the full width from centre front to the outer edge, at hem-allowance
            ' depth.
            Case UClosure.Open, UClosure.CFSeam, UClosure.CFPlacket, UClosure.FButtons, UClosure.FZipper, UClosure.MetalZipper
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                ' The vertical leg sits at the outer edge found above, running from the hem up by
                ' HemAllowance.
                dpP0.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = dpP0.X
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
            ' Wrap draws the outer vertical leg, then the horizontal line in two pieces that meet
            ' at X = FExtension: centre front to extension, then extension to extension plus
            ' SeamAll.
            Case UClosure.Wrap 'Draw second side seam allowance for wrap
                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = dpP0.X
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                ' The first horizontal piece runs from CfHem.X to the absolute X FExtension.
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ''' <summary>
    ''' Back-piece counterpart of the front routine. Offsets are subtracted from CbHem.X, so guides
    ''' extend toward negative X. BClosure 0 uses darts, neckline, pleat and hem-shape rules;
    ''' BClosure 1 to 4 uses garment type and body side. Any other BClosure value draws nothing.
    ''' </summary>
    Friend Sub FinishBackHemAllowances(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal BExtension As Double)
        ' Refreshes the shared HemAllowance, which the BClosure 1 to 4 branch may then shrink.
        Call GetHemAllowance(HemAllowance)

        ' BClosure 0 is tested before the darts and neckline conditions.
        Select Case udtStyle.BClosure
            Case 0

                ' Back darts code 8, and back necklines 14, 15 and 44 on the next test, both draw
                ' the same corner. Example: CbHem (-10,30), SeamAll 0.5, HemAllowance 1.5 give
                ' (-10.5,30)-(-10.5,28.5) and (-10.5,28.5)-(-10,28.5).
                If udtStyle.BDarts = 8 Then

                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                ElseIf udtStyle.BNeckline = 14 OrElse udtStyle.BNeckline = 15 OrElse udtStyle.BNeckline = 44 Then
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    Call DrawHemlineSeam(dpP0, dpP1)
                Else
                    ' The CB neck tick is skipped for garment type 5, and when a CB box pleat,
                    ' kick pleat or hem shape 100 is set.
                    If giGarmentType <> 5 Then
                        ' The neck tick is SeamAll long in +Y from CbNeckPt.
                        If udtStyle.CbBoxPleat = False And udtStyle.BKickPleat = False And udtStyle.HemShape <> 100 Then
                            dpP1.X = CbNeckPt.X
                            dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                            Call DrawHemlineSeam(CbNeckPt, dpP1)
                        End If
                    End If
                    ' With no hemline treatment, the CB hem tick depends on hem shape. With any
                    ' other treatment, it is drawn whenever there is no CB box pleat.
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyle.CbBoxPleat = False Then
                            ' Square and 100 hem shapes also need no kick pleat and a garment type
                            ' other than 5. Other shapes get the tick without those checks.
                            Select Case udtStyle.HemShape
                                Case HemShape.SQUARE, 100
                                    If udtStyle.BKickPleat = False And giGarmentType <> 5 Then
                                        dpP1.X = CbHem.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(CbHem, dpP1)
                                    End If
                                ' Non-square hem shapes draw the CB hem tick with no kick-pleat or
                                ' garment-type check.
                                Case Else
                                    dpP1.X = CbHem.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    Call DrawHemlineSeam(CbHem, dpP1)
                            End Select
                        End If

                    Else
                        ' With a hemline treatment, the hem tick is a straight HemAllowance drop
                        ' from CbHem.
                        If udtStyle.CbBoxPleat = False Then
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            Call DrawHemlineSeam(CbHem, dpP1)
                        End If
                    End If
                End If
            ' BClosure 1 to 4. Hem shape 100 shrinks the hem depth to one seam allowance for the
            ' rest of this call.
            Case 1 To 4
                ' Only HemAllowance changes here; the layout below still follows garment type.
                If udtStyle.HemShape = 100 Then HemAllowance = udtSetting.SeamAll
                Select Case giGarmentType

                    ' Garment types 3 and 5 draw no back hem guides for these closures.
                    Case 3, 5
                    Case 1
                        ' Both dress styles get a horizontal tick from CbHem, SeamAll long toward
                        ' negative X.
                        If udtStyleText.UStyle = "Fitting Dress" OrElse udtStyleText.UStyle = "Strapless Dress" Then
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y
                            Call DrawCB(CbHem, dpP1)
                        End If

                        ' "Fitting Dress" adds a vertical line at CbHem.X - SeamAll up to the
                        ' neck's Y, then a line across to CbNeckPt. With the hem tick above, this
                        ' outlines a SeamAll-wide strip along the centre back.
                        If udtStyleText.UStyle = "Fitting Dress" Then
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = dpP0.X
                            dpP1.Y = CbNeckPt.Y
                            Call DrawCB(dpP0, dpP1)
                            ' This closes the strip at the top by joining its outer corner to the
                            ' neck point.
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbNeckPt.Y
                            Call DrawCB(dpP0, CbNeckPt)
                        End If
                    Case Else
                        ' The "Zig Zag Yoke" lower style is excluded, and so is any hemline
                        ' treatment other than "None".
                        If udtStyleText.LStyle = "Zig Zag Yoke" Then
                            'do nothing
                        Else

                            If udtStyleText.HemlineTreatment = "None" Then

                                ' Princess hem shape also limits the depth to the seam allowance.
                                If udtStyle.HemShape = HemShape.PRINCESS Then HemAllowance = udtSetting.SeamAll

                                ' The outer edge is CbNeckPt.X - BExtension, then plus SeamAll for
                                ' the right body side or minus SeamAll otherwise. Example:
                                ' CbNeckPt.X -10, BExtension 2, SeamAll 0.5 give -11.5 for right
                                ' and -12.5 for left. The horizontal line runs from CbHem.X to
                                ' that X.
                                Select Case giBBodySide
                                    Case BBodySide.RIGHT
                                        dpP0.X = CbHem.X
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = dpP0.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(dpP0, dpP1)
                                    ' Left or unspecified side: the seam allowance is taken
                                    ' further outward, to negative X.
                                    Case Else
                                        dpP0.X = CbHem.X
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = dpP0.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(dpP0, dpP1)
                                End Select
                            End If
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Chooses the displacement used to move front pieces apart, from garment type, lower style,
    ''' yoke and hemline sweep. dpOffset is ByRef and is written only in matching branches, so
    ''' unmatched combinations keep the caller's value. After the Select, a side-seam box pleat
    ''' pushes X further by PleatWidth + 1. Garment type 100 returns early through the collections
    ''' routine, which applies that pleat adjustment itself.
    ''' </summary>
    Friend Sub GetSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)

        Select Case giGarmentType

            ' The Exit Sub keeps the pleat adjustment at the end of this method from being applied
            ' a second time on top of the collections routine's own.
            Case 100
                Call GetCollectionsSeparatePiecesFrontOffset(dpOffset)
                Exit Sub

            Case Else
                Select Case giGarmentType

                    Case 100
                        Select Case udtStyleText.LStyle
                            Case "Petticoat", "Crinoline"
                                ' Example: HemFlare 4 gives an offset of (-7, 0).
                                dpOffset.X = (-(3 + udtSetting.HemFlare))
                                dpOffset.Y = 0
                            Case "Hoop Skirt"
                                dpOffset.X = -40
                                dpOffset.Y = 0
                        End Select
                    ' Garment type 8 picks the offset by lower style. "Asymmetrical" is the one
                    ' case that moves in +X.
                    Case 8
                        Select Case udtStyleText.LStyle
                            Case "Asymmetrical"
                                dpOffset.X = 3
                                dpOffset.Y = 0
                            Case "Petticoat"
                                dpOffset.X = (-(3 + udtSetting.HemFlare))
                                dpOffset.Y = 0
                            Case "Hoop Skirt"
                                dpOffset.X = -40
                                dpOffset.Y = 0
                            Case "Yoked"
                                ' A straight yoke moves the piece in Y instead of X, by a third of
                                ' the finished length. Example: FinLength 30 gives (0, -10).
                                Select Case udtStyle.LYoke
                                    Case LYoke.STRAIGHT
                                        dpOffset.X = 0
                                        dpOffset.Y = -(udtSetting.FinLength / 3)
                                    Case Else
                                        ' The sweep values TOSIDE and SIDETO give a fixed 3. NONE
                                        ' adds the hem flare. Other sweep values leave dpOffset
                                        ' unchanged.
                                        Select Case udtStyle.HemlineSweep
                                            Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                                dpOffset.X = -3
                                                dpOffset.Y = 0
                                            Case HemlineSweep.NONE
                                                dpOffset.X = (-(3 + udtSetting.HemFlare))
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case HemlineSweep.NONE
                                        dpOffset.X = (-(3 + udtSetting.HemFlare))
                                        dpOffset.Y = 0
                                End Select
                        End Select

                    ' Garment types 3 and 5 mirror type 8, but a straight yoke moves by the full
                    ' finished length. Example: FinLength 30 gives (0, -30).
                    Case 3, 5
                        Select Case udtStyleText.LStyle
                            Case "Asymmetrical"
                                dpOffset.X = 3
                                dpOffset.Y = 0
                            Case "Yoked"
                                Select Case udtStyle.LYoke
                                    Case LYoke.STRAIGHT
                                        dpOffset.X = 0
                                        dpOffset.Y = (-udtSetting.FinLength)
                                    Case Else
                                        Select Case udtStyle.HemlineSweep
                                            Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                                dpOffset.X = -3
                                                dpOffset.Y = 0
                                            Case HemlineSweep.NONE
                                                dpOffset.X = (-(3 + udtSetting.HemFlare))
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case HemlineSweep.NONE
                                        dpOffset.X = (-(3 + udtSetting.HemFlare))
                                        dpOffset.Y = 0
                                End Select
                        End Select

                    ' The remaining garment types split on type 12 and on the "Flounced" style
                    ' before falling back to the sweep rule.
                    Case Else
                        Select Case giGarmentType
                            ' Flounced type 12 moves right and down. Example: FinLength 20 gives
                            ' (40, -20).
                            Case 12
                                If udtStyleText.LStyle = "Flounced" Then
                                    dpOffset.X = udtSetting.FinLength * 2
                                    dpOffset.Y = (-udtSetting.FinLength)
                                Else
                                    Select Case udtStyle.HemlineSweep
                                        Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                            dpOffset.X = -3
                                            dpOffset.Y = 0
                                        Case HemlineSweep.NONE
                                            dpOffset.X = (-(3 + udtSetting.HemFlare))
                                            dpOffset.Y = 0
                                    End Select
                                End If
                            Case Else
                                ' Other flounced garments move left and down by 1 and 1.5 finished
                                ' lengths. Example: FinLength 20 gives (-20, -30).
                                If udtStyleText.LStyle = "Flounced" Then
                                    dpOffset.X = (-udtSetting.FinLength)
                                    dpOffset.Y = -(udtSetting.FinLength * 1.5)
                                Else
                                    Select Case udtStyle.HemlineSweep
                                        Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                            dpOffset.X = -3
                                            dpOffset.Y = 0
                                        Case HemlineSweep.NONE
                                            dpOffset.X = (-(3 + udtSetting.HemFlare))
                                            dpOffset.Y = 0
                                    End Select
                                End If
                        End Select

                End Select

        End Select

        'If WaistPleats in side chunk pf measurement
        If udtStyle.SsBoxPleat Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)

    End Sub

    ''' <summary>
    ''' Chooses the displacement for back pieces, mostly as a multiple of the hip value from GetHip,
    ''' with hem flare, gores, pleats or gathers added. Like the front routine, dpOffset is ByRef
    ''' and is written only in matching branches. Each garment group applies its own box-pleat
    ''' adjustment, instead of sharing one at the end.
    ''' </summary>
    Friend Sub GetSeparatePiecesBackOffset(ByRef dpOffset As Point2d)
        Dim iHip, iHipPoint As Double
        iHip = 0
        iHipPoint = 0

        Select Case giGarmentType

            ' Garment type 100 is handled entirely by the collections routine, which calls GetHip
            ' itself.
            Case 100
                Call GetCollectionsSeparatePiecesBackOffset(dpOffset)

            Case Else

                ' Fills iHip, which nearly every branch below uses, before the branch is chosen.
                Call GetHip(iHip, iHipPoint)

                Select Case giGarmentType

                    ' No sweep: two-gore "Gored" or "Petticoat" add four hem flares, other gore
                    ' counts add 1.5, other styles add one. Example: iHip 10, HemFlare 3 gives
                    ' -22, -14.5 or -13.
                    Case 8, 100
                        Select Case udtStyle.HemlineSweep
                            Case HemlineSweep.NONE
                                If udtStyleText.LStyle = "Gored" OrElse udtStyleText.LStyle = "Petticoat" Then
                                    If udtStyle.NumGores = 2 Then
                                        dpOffset.X = -(iHip + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Else
                                        dpOffset.X = -(iHip + udtSetting.HemFlare * 1.5)
                                        dpOffset.Y = 0
                                    End If
                                Else
                                    dpOffset.X = -(iHip + udtSetting.HemFlare)
                                    dpOffset.Y = 0
                                End If
                            ' With a sweep, the hip is scaled by style: 3.5 times for box pleats,
                            ' 1.5 for "Slinky" and "Petticoat", 2.5 for "Scarf Hem". Example: iHip
                            ' 10 with box pleats gives -35.
                            Case Else
                                Select Case udtStyleText.LStyle
                                    Case "Box Pleats"
                                        dpOffset.X = -(iHip * 3.5)
                                        dpOffset.Y = 0
                                    Case "Slinky", "Petticoat"
                                        dpOffset.X = -(iHip * 1.5)
                                        dpOffset.Y = 0
                                    Case "Scarf Hem"
                                        dpOffset.X = -(iHip * 2.5)
                                        dpOffset.Y = 0
                                    Case "Gathered"
                                        ' Gathered skirts use a third of the gathered waist.
                                        ' Example: SkirtGathers 2, WaistCir 28, WaistEase 2 give
                                        ' -2 × 30 / 3 = -20.
                                        dpOffset.X = -udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -iHip
                                        dpOffset.Y = 0
                                End Select
                        End Select

                        ' Side-seam box pleats: "Gored" subtracts four pleat widths, other styles
                        ' subtract PleatWidth + 2. Example: PleatWidth 1.5 gives an extra -6 or
                        ' -3.5.
                        If udtStyle.SsBoxPleat Then
                            Select Case udtStyleText.LStyle
                                Case "Gored"
                                    dpOffset.X = dpOffset.X - udtSetting.PleatWidth * 4
                                Case Else
                                    dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
                            End Select
                        End If

                    ' Garment type 5 keys on the front darts code and has no box-pleat adjustment.
                    Case 5
                        Select Case udtStyle.FDarts
                            Case 1 To 3
                                dpOffset.X = -iHip
                                dpOffset.Y = 0
                            Case 5
                                dpOffset.X = -(iHip + 2.0)
                                dpOffset.Y = 0

                            ' Front darts code 15 ignores the hip entirely and uses four hem
                            ' flares.
                            Case 15
                                dpOffset.X = (-(udtSetting.HemFlare * 4))
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -iHip
                                dpOffset.Y = 0
                        End Select
                    ' Garment type 3 follows the type-8 rules. The box-pleat adjustment is applied
                    ' only to "Gored" in the swept case.
                    Case 3
                        Select Case udtStyle.HemlineSweep
                            Case HemlineSweep.NONE
                                If udtStyleText.LStyle = "Gored" Then
                                    If udtStyle.NumGores = 2 Then
                                        dpOffset.X = -(iHip + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Else
                                        dpOffset.X = -(iHip + udtSetting.HemFlare * 1.5)
                                        dpOffset.Y = 0
                                    End If
                                Else
                                    dpOffset.X = -(iHip + udtSetting.HemFlare)
                                    dpOffset.Y = 0
                                End If
                            Case Else
                                Select Case udtStyleText.LStyle
                                    ' Both gore counts give the same -iHip here; the pleat line
                                    ' below then subtracts four pleat widths.
                                    Case "Gored"
                                        If udtStyle.NumGores = 2 Then
                                            dpOffset.X = -iHip
                                            dpOffset.Y = 0
                                        Else
                                            dpOffset.X = -iHip
                                            dpOffset.Y = 0
                                        End If
                                        If udtStyle.SsBoxPleat Then dpOffset.X = dpOffset.X - udtSetting.PleatWidth * 4
                                    Case "Box Pleats"
                                        dpOffset.X = -(iHip * 3.5)
                                        dpOffset.Y = 0
                                    Case "Slinky"
                                        dpOffset.X = -iHip
                                        dpOffset.Y = 0
                                    ' "Trouser Pleats" uses a fixed 3 plus one pleat width,
                                    ' independent of the hip. Example: PleatWidth 1.5 gives -4.5.
                                    Case "Trouser Pleats"
                                        dpOffset.X = -(3.0 + udtSetting.PleatWidth)
                                        dpOffset.Y = 0
                                    Case "Petticoat"
                                        dpOffset.X = -(iHip * 1.5)
                                        dpOffset.Y = 0
                                    Case "Scarf Hem"
                                        dpOffset.X = -(iHip * 2.5)
                                        dpOffset.Y = 0
                                    Case "Gathered"
                                        dpOffset.X = -udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -iHip
                                        dpOffset.Y = 0
                                End Select
                        End Select


                    ' All other garment types: the hemline sweep is tested first, then the front
                    ' darts code, then hem shape or style.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                                Select Case udtStyle.FDarts

                                    ' Front darts code 9 widens to 1.5 hips for garment types 2, 4
                                    ' and 7, and one hip otherwise.
                                    Case 9

                                        Select Case giGarmentType
                                            Case 2, 4, 7
                                                dpOffset.X = -(iHip * 1.5)
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -iHip
                                                dpOffset.Y = 0
                                        End Select
                                    ' Front darts code 15 scales only the hem flare: 8 times when
                                    ' giComponentFlag is 2, else 6. Example: HemFlare 3 gives -24
                                    ' or -18.
                                    Case 15
                                        If giComponentFlag = 2 Then
                                            dpOffset.X = (-(udtSetting.HemFlare * 8))
                                            dpOffset.Y = 0
                                        Else
                                            dpOffset.X = (-(udtSetting.HemFlare * 6))
                                            dpOffset.Y = 0
                                        End If

                                    ' Front darts code 5 adds a fixed 4. Example: iHip 10 gives
                                    ' -14.
                                    Case 5

                                        dpOffset.X = -(iHip + 4.0)
                                        dpOffset.Y = 0

                                    Case Else
                                        ' This tests the hem-shape text, not the lower-style text
                                        ' tested elsewhere. "Scarf Hem" adds a fixed 10 to the
                                        ' hip.
                                        Select Case udtStyleText.HemShape
                                            Case "Scarf Hem"
                                                dpOffset.X = -(iHip + 10)
                                                dpOffset.Y = 0
                                            Case Else
                                                ' Component flag 2 picks the offset by upper style,
                                                ' from one hip up to two hips. Unlisted styles use
                                                ' the hip plus 3.
                                                If giComponentFlag = 2 Then
                                                    Select Case udtStyleText.UStyle
                                                        Case "Classic Vest"
                                                            dpOffset.X = -iHip
                                                            dpOffset.Y = 0

                                                        Case "Belissima Cape"
                                                            dpOffset.X = -(iHip * 1.5)
                                                            dpOffset.Y = 0

                                                        Case "Cape"
                                                            dpOffset.X = -(iHip * 2.0)
                                                            dpOffset.Y = 0
                                                        Case Else
                                                            dpOffset.X = -(iHip + 3.0)
                                                            dpOffset.Y = 0
                                                    End Select
                                                Else
                                                    ' Without component flag 2, two styles double the
                                                    ' hip. The darts switch below gives -iHip in every
                                                    ' one of its branches.
                                                    Select Case udtStyleText.UStyle
                                                        Case "Slant Seam", "Cape"
                                                            dpOffset.X = -(iHip * 2.0)
                                                            dpOffset.Y = 0

                                                        Case Else
                                                            ' Each Case here gives the same -iHip.
                                                            Select Case udtStyle.FDarts

                                                                Case 1, 2, 3, 9
                                                                    dpOffset.X = -iHip
                                                                    dpOffset.Y = 0

                                                                Case 5
                                                                    dpOffset.X = -iHip
                                                                    dpOffset.Y = 0
                                                                Case Else
                                                                    dpOffset.X = -iHip
                                                                    dpOffset.Y = 0
                                                            End Select
                                                    End Select
                                                End If
                                        End Select
                                End Select
                            ' No sweep: the flare added to the hip depends on the front darts
                            ' code. Example: iHip 10, HemFlare 2 gives -13 for codes 1, 2, 3 and
                            ' 9, -14 for code 5, and -12 otherwise.
                            Case HemlineSweep.NONE
                                Select Case udtStyle.FDarts

                                    Case 1, 2, 3, 9
                                        dpOffset.X = -(iHip + udtSetting.HemFlare * 1.5)
                                        dpOffset.Y = 0
                                    Case 5
                                        dpOffset.X = -(iHip + (udtSetting.HemFlare * 2))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(iHip + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                        ' Side-seam box pleats: back darts 1 to 4 subtract four pleat widths,
                        ' others subtract PleatWidth + 2.
                        If udtStyle.SsBoxPleat Then
                            Select Case udtStyle.BDarts
                                Case 1 To 4
                                    dpOffset.X = dpOffset.X - udtSetting.PleatWidth * 4
                                Case Else
                                    dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
                            End Select
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Selects every entity on one layer and passes the four points to AlignSelectedBP. Any
    ''' exception is reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub AlignPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)

        Try
            ' Preview is switched off while the selection is changed and the move is made, then
            ' switched back on at the end.
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            ' Only the layer argument is given a value; AddSeams uses the third position for a
            ' colour.
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            ' If SelectAll reports nothing selected, the align is skipped, but the filter and
            ' preview are still reset.
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                Call AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)
            End If
            ' The filter is cleared and deactivated, so later selections are not limited to this
            ' layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds seam allowances around the outlines on one layer, using udtSetting.SeamAll as the
    ''' width and Mitre for the corners. The new allowance entities go to the same layer, in
    ''' colSeams.
    ''' </summary>
    Friend Sub AddSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As Color, Optional ByVal Mitre As Boolean = True)

        Try
            Dim lSALayerNum As Integer = lLayerNum
            Dim lSALayerColor As Color = colSeams
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            ' The colour filter limits the selection to the piece outlines in lLayerColor. Earlier
            ' seam allowances on the layer are colSeams, so they are not selected again if the
            ' piece colour differs.
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, lLayerColor, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            ' The allowance colour and layer must be set before the creation call, because it
            ' reads them.
            gActiveCAD.SetSeamAllowanceColor(lSALayerColor)
            gActiveCAD.SetSeamAllowanceLayer(lSALayerNum)

            ' The seam allowance is created only when something was selected.
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Moves everything on a layer by the vector from MovePt1 to MovePt2. Preview mode is not
    ''' switched off first; it is only switched on at the end.
    ''' </summary>
    Friend Sub MoveSelectedPiece(ByVal lLayerNum As Integer, ByVal MovePt1 As Point2d, ByVal MovePt2 As Point2d)
        Try
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            ' The move is gated on IsAnythingSelected, not on SelectAll's return value.
            If gActiveCAD.IsAnythingSelected = True Then
                Call MoveSelectedBP(MovePt1, MovePt2)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves every entity on a layer by MovePt, treated as a displacement. For layers 104 and 112,
    ''' the move is also stored in the global sloper offsets.
    ''' </summary>
    Friend Sub SeparatePieces(ByVal lLayerNum As Integer, ByVal MovePt As Point2d)

        Try
            ' Point2d is a structure here, so this local starts at (0,0). The move therefore goes
            ' from the origin to MovePt: MovePt (-25,0) shifts the layer 25 units toward negative
            ' X.
            Dim dpP0 As Point2d
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If gActiveCAD.IsAnythingSelected = True Then
                Call MoveSelectedBP(dpP0, MovePt)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            ' The stored offset is replaced, not added to, so only the most recent separation of
            ' these layers is kept.
            If lLayerNum = 104 Or lLayerNum = 112 Then
                gdSloperXOffset = MovePt.X
                gdSloperYOffset = MovePt.Y
            End If
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a line type to the entity whose handle is in glEHandle0, making it the current
    ''' entity first.
    ''' </summary>
    Friend Sub SetLineType(ByVal lLineType As Integer)

        ' Set the entity as the current entity
        gActiveCAD.SetCurrentEntity(glEHandle0)

        Call gActiveCAD.SetLineType(glEHandle0, lLineType)

    End Sub

    ''' <summary>
    ''' Adds one line, then colours it with colMarking. Several other one-line helpers below share
    ''' this exact body.
    ''' </summary>
    Friend Sub DrawMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        ' Last returns the handle of the newest entity in lLastEH. If it returns False, the line
        ' is left with the layer's current colour.
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            ' The entity is made current before the colour is set, matching the order used
            ' throughout this module.
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Three-point arc version of DrawMarkings, coloured colMarking.
    ''' </summary>
    Friend Sub DrawArcMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Notch line between two given points, coloured colMarking; the fixed-length notches are
    ''' further down.
    ''' </summary>
    Friend Sub DrawNotch(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Waistline marking: a plain line in colMarking.
    ''' </summary>
    Friend Sub DrawWaistline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Adds a dart leg line. Every listed DartType and PieceType pair draws the same straight line.
    ''' For DartType or PieceType values not listed, no line is added, yet Last still returns the
    ''' previously drawn entity, which then receives colMarking.
    ''' </summary>
    Friend Sub DrawDartLegNew(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d, ByVal DartType As Integer, ByVal PieceType As Integer)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        Select Case DartType
            Case 0
                Select Case PieceType
                    Case 0
                        AddLineBP(DartPoint, dpP1)
                    Case 1
                        AddLineBP(DartPoint, dpP1)
                End Select

            Case 1 'Short Arrow
                Select Case PieceType
                    Case 0
                        AddLineBP(DartPoint, dpP1)
                    Case 1
                        AddLineBP(DartPoint, dpP1)
                End Select
        End Select

        ' Colours whatever entity is newest, which is the dart leg only when one of the listed
        ' cases ran.
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Curved dart leg as a three-point arc, coloured colMarking, unlike the straight dart legs in
    ''' colDartLeg.
    ''' </summary>
    Friend Sub DrawCurvedUpperDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Straight dart leg coloured colDartLeg. DrawCenterBackDarts uses it for both legs of each
    ''' dart.
    ''' </summary>
    Friend Sub DrawDartLeg(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(DartPoint, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Pleat line between two points, coloured colMarking.
    ''' </summary>
    Friend Sub DrawWaistPleat(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(DartPoint, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Same as DrawDartLeg, but it writes the module-level bReturnVal because it declares no local.
    ''' </summary>
    Friend Sub DrawWaistDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Dart centre line, also in colDartLeg, so a dart's legs and centre share one colour.
    ''' </summary>
    Friend Sub DrawDartCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim bReturnVal As Boolean
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Pleat centre line in colMarking with line type 41. DrawBoningCenter uses the same line type
    ''' with the dart colour.
    ''' </summary>
    Friend Sub DrawPleatCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
            ' The line type is set only when Last succeeds.
            gActiveCAD.SetLineType(lLastEH, 41)
        End If

    End Sub

    ''' <summary>
    ''' Centre-front marking line. If there is no CAD object, the user sees a message and nothing is
    ''' drawn.
    ''' </summary>
    Friend Sub DrawCF(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        ' The check comes before AddLineBP, so a missing CAD object is reported to the user
        ' instead of failing at the first call on gActiveCAD.
        If gActiveCAD Is Nothing Then
            MessageBox.Show("Oops. There's no CAD system.", sMsgCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Centre-back counterpart of DrawCF, with the same missing-CAD check.
    ''' </summary>
    Friend Sub DrawCB(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        If gActiveCAD Is Nothing Then
            MessageBox.Show("Oops. There's no CAD system.", sMsgCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Hemline in colMarking, with no CAD-presence check.
    ''' </summary>
    Friend Sub DrawHemline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Curved hemline through three points, coloured colMarking.
    ''' </summary>
    Friend Sub DrawHemlineCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Seam-allowance guide line used by all the hem routines above. It checks for a missing CAD
    ''' object before drawing.
    ''' </summary>
    Friend Sub DrawHemlineSeam(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        If gActiveCAD Is Nothing Then
            MessageBox.Show("Oops. There's no CAD system.", sMsgCaption, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Three-point arc version of DrawHemlineSeam, without the CAD-presence check.
    ''' </summary>
    Friend Sub DrawHemlineSeamCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the grainline in colMarking, then arrowheads at both ends in colGrainline.
    ''' </summary>
    Friend Sub DrawGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
            ' The arrows are added only when the line's handle was found.
            DrawGrainlineArrows(dpP0, dpP1, colGrainline)
        End If

    End Sub

    ''' <summary>
    ''' Rotates a grainline about its midpoint before drawing it. Instead of a colour, the line gets
    ''' bias extended data, then arrowheads. The points are ByVal, so the caller's endpoints are not
    ''' changed.
    ''' </summary>
    Friend Sub DrawBiasGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dAngle As Double)
        Dim lLastEH As Long = -1
        Dim dLength As Double
        Dim dpMidPoint As Point2d
        ' The length and midpoint are taken before the ends are moved, so both new ends sit half
        ' the original length from the same centre.
        dLength = LINELENGTH(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, dpMidPoint)
        ' dpP0 and dpP1 are both input direction and output here. Each end is replaced by a point
        ' half the length from the midpoint, using -dAngle.
        Call LinePt(dpMidPoint, dpP0, dLength / 2, -dAngle, dpP0)
        Call LinePt(dpMidPoint, dpP1, dLength / 2, -dAngle, dpP1)
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            ' The bias line is tagged with extended data, not recoloured.
            Call SetBiasLineXData(lLastEH)
            DrawGrainlineArrows(dpP0, dpP1, colGrainline)
        End If

    End Sub

    ''' <summary>
    ''' Adds two short strokes at each end of the line to form arrowheads, coloured with the passed
    ''' colour.
    ''' </summary>
    Friend Sub DrawGrainlineArrows(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal LayerColor As Color)
        Dim lLastEH As Long = -1

        Dim dpMid, dpMid1, dpMid2, dpP0_Arrow0 As Point2d
        ' LFraction is never assigned, so it stays 0 as a Double. The tip of each arrow is
        ' therefore the segment's own end point.
        Dim LFraction As Double

        'First Arrow
        Call Locate(dpP0, dpP1, LFraction, dpMid)
        Call Locate(dpP0, dpP1, LFraction + 0.25, dpMid1)
        ' The two barbs are 0.25 long at plus and minus gd45Angle, built from the tip toward a
        ' point 0.25 further along the line.
        Call LinePt(dpMid, dpMid1, 0.25, gd45Angle, dpMid2)
        Call LinePt(dpMid, dpMid1, 0.25, -gd45Angle, dpP0_Arrow0)
        AddLineBP(dpMid, dpMid2)   'ADD ARROW
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, LayerColor)
        End If
        AddLineBP(dpMid, dpP0_Arrow0)   'ADD ARROW
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, LayerColor)
        End If

        'end
        Call Locate(dpP1, dpP0, LFraction, dpMid)
        ' The ends are swapped, so the same construction draws the second arrow at dpP1, pointing
        ' the other way.
        Call Locate(dpP1, dpP0, LFraction + 0.25, dpMid1)
        Call LinePt(dpMid, dpMid1, 0.25, gd45Angle, dpMid2)
        Call LinePt(dpMid, dpMid1, 0.25, -gd45Angle, dpP0_Arrow0)

        AddLineBP(dpMid, dpMid2)   'ADD ARROW
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, LayerColor)
        End If
        AddLineBP(dpMid, dpP0_Arrow0)   'ADD ARROW
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, LayerColor)
        End If

    End Sub

    ''' <summary>
    ''' Circle built from two points through AddCircleBP, coloured colMarking.
    ''' </summary>
    Friend Sub DrawCircleMarking(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Circle marking whose second point is 0.125 below the centre. EaseCircleMarking,
    ''' SmallCircleMarking and TinyCircleMarking use 0.06, 0.0625 and 0.03125.
    ''' </summary>
    Friend Sub CircleMarking(ByVal dpP0 As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP1 As Point2d
        dpP1.X = dpP0.X
        ' Only the size changes between the circle helpers; the centre is kept.
        dpP1.Y = dpP0.Y - 0.125
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Smaller circle for ease marks: second point 0.06 below the centre.
    ''' </summary>
    Friend Sub EaseCircleMarking(ByVal dpP0 As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP1 As Point2d
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.06
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Ease-size circle with a cross through it. Each of its three entities gets its own Last and
    ''' colour step.
    ''' </summary>
    Friend Sub FilledEaseCircleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1, CenterPoint As Point2d

        CenterPoint.X = CenterPt.X
        CenterPoint.Y = CenterPt.Y - 0.06
        AddCircleBP(CenterPt, CenterPoint)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

        ' Horizontal bar 0.12 wide, then a vertical bar of the same length, both centred on
        ' CenterPt.
        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.06
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Square 0.12 on a side around CenterPt, drawn as four separate lines: top, left, right,
    ''' bottom.
    ''' </summary>
    Friend Sub EaseRectangleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0, lpP1 As Point2d
        lpP0.X = CenterPt.X - 0.06
        lpP0.Y = CenterPt.Y + 0.06
        lpP1.X = CenterPt.X + 0.06
        lpP1.Y = CenterPt.Y + 0.06
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.06
        lpP0.Y = CenterPt.Y + 0.06
        lpP1.X = CenterPt.X - 0.06
        lpP1.Y = CenterPt.Y - 0.06
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.06
        lpP0.Y = CenterPt.Y + 0.06
        lpP1.X = CenterPt.X + 0.06
        lpP1.Y = CenterPt.Y - 0.06
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.06
        lpP0.Y = CenterPt.Y - 0.06
        lpP1.X = CenterPt.X + 0.06
        lpP1.Y = CenterPt.Y - 0.06
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Circle of the 0.125 size with a 0.25-long cross through it.
    ''' </summary>
    Friend Sub FilledCircleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1, lCircPT As Point2d

        lCircPT.X = CenterPt.X
        lCircPT.Y = CenterPt.Y - 0.125
        AddCircleBP(CenterPt, lCircPT)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Two diagonals spanning 0.125 each way from the centre, forming a 0.25 × 0.25 X. Same output
    ''' as XMarking.
    ''' </summary>
    Friend Sub DrawXMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Square 0.25 on a side around CenterPt, as four lines each coloured colMarking.
    ''' </summary>
    Friend Sub RectangleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0, lpP1 As Point2d
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y + 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y + 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y + 0.125
        lpP1.X = CenterPt.X - 0.125
        lpP1.Y = CenterPt.Y - 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.125
        lpP0.Y = CenterPt.Y + 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y - 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y - 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y - 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws a 2 × 2 print-test square with two labels on layer 214, then locks that layer with
    ''' BlockLayer. It does nothing if layer 214 already holds data, so repeated calls do not stack
    ''' squares.
    ''' </summary>
    Friend Sub PrintRectangle()
        Dim dpPatternOrigin As Point2d 'Point2d = (0,0)
        Dim dpP0, dpP1 As Point2d
        Dim dpZoomMin, dpZoomMax As Point2d
        Dim dpTextPt As Point2d

        ' This guard is what lets the routine be called more than once safely for the drawing: it
        ' skips work once the test square exists.
        If gActiveCAD.GetLayerHasData(214) = False Then

            ' Later AddLineBP and AddText calls go to layer 214 in colMarking, because they are
            ' not recoloured one by one.
            gActiveCAD.SetLayer(-1, 214)
            gActiveCAD.SetColor(-1, colMarking)

            ' In an empty drawing, the square stays centred on (0,0), the structure's default.
            If gActiveCAD.IsDrawingEmpty() = False Then
                bReturnVal = gActiveCAD.SelectAll
                If bReturnVal = True Then
                    gActiveCAD.ZoomSelectedTool()
                    Call GetCurrentZoomBP(dpZoomMin, dpZoomMax)
                    ' The square's centre is placed 1 unit right of the drawing's extents.
                    ' Example: a zoom maximum X of 40 gives a centre (41,0) and a square from X 40
                    ' to 42 and Y -1 to 1.
                    dpPatternOrigin.X = dpZoomMax.X + 1
                    dpPatternOrigin.Y = 0
                End If

            End If

            ' Four lines of the 2 × 2 square around dpPatternOrigin: top, left, right, bottom.
            dpP0.X = dpPatternOrigin.X - 1
            dpP0.Y = dpPatternOrigin.Y + 1
            dpP1.X = dpPatternOrigin.X + 1
            dpP1.Y = dpPatternOrigin.Y + 1
            AddLineBP(dpP0, dpP1)

            dpP0.X = dpPatternOrigin.X - 1
            dpP0.Y = dpPatternOrigin.Y + 1
            dpP1.X = dpPatternOrigin.X - 1
            dpP1.Y = dpPatternOrigin.Y - 1
            AddLineBP(dpP0, dpP1)

            dpP0.X = dpPatternOrigin.X + 1
            dpP0.Y = dpPatternOrigin.Y + 1
            dpP1.X = dpPatternOrigin.X + 1
            dpP1.Y = dpPatternOrigin.Y - 1
            AddLineBP(dpP0, dpP1)

            dpP0.X = dpPatternOrigin.X - 1
            dpP0.Y = dpPatternOrigin.Y - 1
            dpP1.X = dpPatternOrigin.X + 1
            dpP1.Y = dpPatternOrigin.Y - 1
            AddLineBP(dpP0, dpP1)
            dpTextPt.X = dpPatternOrigin.X - 0.5
            dpTextPt.Y = dpPatternOrigin.Y
            ' The global gsPieceName is used to pass the label text, so after this call it holds
            ' "2 in (5 cm)".
            gsPieceName = "Print Test"
            Call AddText(dpTextPt, gsPieceName, 0, udtText.TextHeight)

            dpTextPt.X = dpPatternOrigin.X - 0.5
            dpTextPt.Y = dpPatternOrigin.Y - 0.25
            gsPieceName = "2 in (5 cm)"
            Call AddText(dpTextPt, gsPieceName, 0, udtText.TextHeight)


            gActiveCAD.DeSelectAll()
            ' The view is zoomed out to show the whole drawing before the layer is locked.
            gActiveCAD.ZoomAllTool()

            ' Locks layer 214 after the square and labels are drawn.
            Call BlockLayer(214, gActiveCAD)

        End If

    End Sub

    ''' <summary>
    ''' The 0.25 square from RectangleMarking with both diagonals added, six lines in all.
    ''' </summary>
    Friend Sub FilledRectangleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0, lpP1 As Point2d
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y + 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y + 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y + 0.125
        lpP1.X = CenterPt.X - 0.125
        lpP1.Y = CenterPt.Y - 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.125
        lpP0.Y = CenterPt.Y + 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y - 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y - 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y - 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

        ' The two diagonals go corner to corner across the square.
        lpP0.X = CenterPt.X - 0.125
        lpP0.Y = CenterPt.Y - 0.125
        lpP1.X = CenterPt.X + 0.125
        lpP1.Y = CenterPt.Y + 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.125
        lpP0.Y = CenterPt.Y - 0.125
        lpP1.X = CenterPt.X - 0.125
        lpP1.Y = CenterPt.Y + 0.125
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Diamond with points 0.125 from the centre along X and Y, plus both axes, drawn through
    ''' DrawMarkings. Each of the six lines is coloured there.
    ''' </summary>
    Friend Sub DrawDiamondMarking(ByVal CenterPt As Point2d)
        Dim dpP0, dpP1 As Point2d
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)
        ' The last two calls draw the vertical and horizontal axes through the centre.
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 0.125
        Call DrawMarkings(dpP0, dpP1)
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call DrawMarkings(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Triangle with its apex 0.125 above the centre and a base 0.25 wide, 0.125 below.
    ''' </summary>
    Friend Sub DrawTriangleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1 As Point2d
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Outlines a front kick pleat as three seam guides, on whatever layer is current. Example:
    ''' FinLength 25, KickPleatHeight 4, SeamAll 0.5, PleatWidth 2, HemWidth 1.5, CfExtension 0 give
    ''' (0.5,29)-(2,29), (2,23.5)-(2,29) and (2,23.5)-(0.5,23.5).
    ''' </summary>
    Friend Sub DrawFrontKickPleat(ByVal FinLength As Double)
        Dim dpP0, dpP1 As Point2d
        Dim KickPleatHt, HemWidth As Double
        KickPleatHt = udtSetting.KickPleatHeight

        ' With a zero or negative seam allowance, the hem width is dropped, so the lower edge sits
        ' at FinLength - CfExtension.
        If udtSetting.SeamAll > 0 Then
            HemWidth = udtSetting.HemWidth
        Else
            HemWidth = 0
        End If

        'Fold up 4 inches
        dpP0.X = udtSetting.SeamAll
        ' Top of the pleat: finished length plus kick-pleat height.
        dpP0.Y = FinLength + KickPleatHt
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + KickPleatHt
        Call DrawHemlineSeam(dpP0, dpP1)


        'Parallel to CF draw toward hemline
        dpP0.X = udtSetting.PleatWidth
        ' The lower edge is the finished length less hem width and centre-front extension.
        dpP0.Y = FinLength - HemWidth - udtSetting.CfExtension
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + KickPleatHt
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = udtSetting.PleatWidth
        dpP0.Y = FinLength - HemWidth - udtSetting.CfExtension
        dpP1.X = udtSetting.SeamAll
        dpP1.Y = FinLength - HemWidth - udtSetting.CfExtension
        Call DrawHemlineSeam(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Back kick pleat: the same three guides as the front version, mirrored to negative X beyond
    ''' gdBodyWidth, plus a fourth line for the hem depth at the seam-allowance edge.
    ''' </summary>
    Friend Sub DrawBackKickPleat(ByVal FinLength As Double)

        ' Garment types 2, 4 and 7 draw on layer 104, and types 3 and 8 on layer 112. Other types
        ' keep the current layer and colour.
        Select Case giGarmentType

            Case 2, 4, 7
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)

            Case 3, 8
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)

        End Select

        Dim dpP0, dpP1 As Point2d
        Dim KickPleatHt, HemWidth As Double
        KickPleatHt = udtSetting.KickPleatHeight

        If udtSetting.SeamAll > 0 Then
            HemWidth = udtSetting.HemWidth
        Else
            HemWidth = 0
        End If
        ' A symmetric split back starts the top line at the body edge, not at the seam-allowance
        ' edge.
        Select Case udtStyle.CbBackStyle
            Case CbBackStyle.SPLIT_SYM
                dpP0.X = -gdBodyWidth
            Case Else
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
        End Select
        'Fold up 4 inches
        dpP0.Y = FinLength + KickPleatHt
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + KickPleatHt
        Call DrawHemlineSeam(dpP0, dpP1)


        'Parallel to CF draw toward hemline
        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP0.Y = FinLength - HemWidth - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + KickPleatHt
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP0.Y = FinLength - HemWidth - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - HemWidth - udtSetting.CbExtension
        Call DrawHemlineSeam(dpP0, dpP1)

        ' Vertical guide at the seam-allowance edge, running from FinLength - CbExtension down by
        ' HemWidth. Example: gdBodyWidth 8, SeamAll 0.5, FinLength 25, HemWidth 1.5 give
        ' (-8.5,25)-(-8.5,23.5).
        dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpP0.Y = FinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpP1.Y = FinLength - HemWidth - udtSetting.CbExtension
        Call DrawHemlineSeam(dpP0, dpP1)

    End Sub

    ''' <summary>
    ''' Adds up the lengths of the selected lines, splines and arcs, and shows the total in the main
    ''' form's measurement caption. Other entity kinds add 0; an empty selection shows 0.
    ''' </summary>
    Friend Sub GetSelectedLengths()
        Dim lEHandle As Long = -1
        Dim lEType As ObjectType
        Dim lEHSelectionCount, lTempCount As Long
        Dim dLineTotal, dArcTotal, dStraightTotal, dTotal As Double
        Dim sMeasSelected As String
        lEHSelectionCount = gActiveCAD.GetSelectionCount()
        gActiveCAD.FirstSelected(lEHandle)
        ' Iterates a fixed count from GetSelectionCount, moving through the selection with
        ' NextSelected. The first handle is fetched before the loop.
        For lTempCount = 0 To (lEHSelectionCount - 1)
            lEType = gActiveCAD.GetKind(lEHandle)
            Select Case lEType
                ' Each branch zeroes the other two variables, so only the current entity's length
                ' is added this pass.
                Case ObjectType.Line
                    gActiveCAD.EntityLength(lEHandle, dLineTotal)
                    dArcTotal = 0
                    dStraightTotal = 0
                Case ObjectType.Eplus_Spline
                    gActiveCAD.EntityLength(lEHandle, dArcTotal)
                    dLineTotal = 0
                    dStraightTotal = 0
                Case ObjectType.Arc
                    gActiveCAD.EntityLength(lEHandle, dStraightTotal)
                    dArcTotal = 0
                    dLineTotal = 0
                Case Else
                    dLineTotal = 0
                    dArcTotal = 0
                    dStraightTotal = 0
            End Select

            ' dTotal starts at 0 as a Double local and accumulates across the loop.
            dTotal = dTotal + dLineTotal + dArcTotal + dStraightTotal
            Call gActiveCAD.NextSelected(lEHandle)
        Next lTempCount
        ' In release mode, only the converted unit is shown. Otherwise inches are shown, plus the
        ' converted value when iUnits is 1. Example: dTotal 10, dUnits 2.54, abbreviation "cm"
        ' give "10 in 25.4 cm", if RoundNum leaves those figures unchanged.
        If gbReleaseMode = False Then
            sMeasSelected = RoundNum(dTotal).ToString & " in"
            If udtGlobal.iUnits = 1 Then
                sMeasSelected = sMeasSelected & " " & RoundNum(dTotal * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
            End If
        Else
            sMeasSelected = RoundNum(dTotal * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
        End If
        frmMain.sbShowMeas.Caption = sMeasSelected
    End Sub

    ''' <summary>
    ''' Finds the first selected entity of kind 14 in the front drawing and shows its symbol name in
    ''' the measurement caption.
    ''' </summary>
    Friend Sub GetFrontSymbolName()
        Dim lEHandle As Long = -1
        Dim lEType As ObjectType
        Dim lEHSelectionCount, lTempCount As Long
        Dim sMeasSelected As String = ""
        lEHSelectionCount = gsDrawFrontCAD.GetSelectionCount()
        gsDrawFrontCAD.FirstSelected(lEHandle)
        For lTempCount = 0 To (lEHSelectionCount - 1)
            lEType = gsDrawFrontCAD.GetKind(lEHandle)
            ' Exit For stops at the first match, so lEType is still 14 when the test after the
            ' loop runs.
            If lEType = 14 Then sMeasSelected = gsDrawFrontCAD.GetSymbolName(lEHandle) : Exit For
            Call gsDrawFrontCAD.NextSelected(lEHandle)
        Next lTempCount
        ' The caption changes only if a kind-14 entity was found, or was the last one examined. An
        ' empty selection leaves lEType at 0 and the caption untouched.
        If lEType = 14 Then frmMain.sbShowMeas.Caption = sMeasSelected
    End Sub

    ''' <summary>
    ''' Back-drawing counterpart of GetFrontSymbolName, reading gsDrawBackCAD.
    ''' </summary>
    Friend Sub GetBackSymbolName()
        Dim lEHandle As Long = -1
        Dim lEType As ObjectType
        Dim lEHSelectionCount, lTempCount As Long
        Dim sMeasSelected As String = ""
        lEHSelectionCount = gsDrawBackCAD.GetSelectionCount()
        gsDrawBackCAD.FirstSelected(lEHandle)
        For lTempCount = 0 To (lEHSelectionCount - 1)
            lEType = gsDrawBackCAD.GetKind(lEHandle)
            If lEType = 14 Then sMeasSelected = gsDrawBackCAD.GetSymbolName(lEHandle) : Exit For
            Call gsDrawBackCAD.NextSelected(lEHandle)
        Next lTempCount
        If lEType = 14 Then frmMain.sbShowMeas.Caption = sMeasSelected
    End Sub


    ''' <summary>
    ''' Mirrors one layer across a vertical axis through the centre of its bounding box. It then
    ''' returns to the previous zoom and resets glCurrUserTool to 0.
    ''' </summary>
    Friend Sub FlipSelected(ByVal lLayerNum As Integer)
        Dim dpP0, dpP1 As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                ' Zooming to the selection makes the current zoom extents equal the selection's
                ' bounds, and the midpoint is then taken from them. Example: extents (0,0)-(20,30)
                ' give the mid (10,15), so a point at X 4 moves to X 16.
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpP0, dpP1)
                Dim dpMid, dpP1_Mirror As Point2d
                dpMid.X = dpP0.X + (dpP1.X - dpP0.X) / 2
                dpMid.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
                ' The second axis point is directly above the midpoint, so the mirror line is
                ' vertical and the pieces swap left and right.
                dpP1_Mirror.X = dpMid.X
                dpP1_Mirror.Y = dpMid.Y + 1
                Call MirrorSelectedBP(dpMid, dpP1_Mirror, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            ' ZoomPreviousTool undoes the ZoomSelectedTool above, so the user's view is restored.
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            ' Resets glCurrUserTool to 0 after the mirror.
            glCurrUserTool = 0
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the entire drawing, not one layer, across a vertical axis through its centre, then
    ''' zooms to show everything.
    ''' </summary>
    Friend Sub FlipVerticalForPrint()
        Dim dpP0, dpP1 As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            ' Selection goes through CADAll without a layer filter, so the result is checked with
            ' IsAnythingSelected.
            Call CADAll.SelectAll()
            If gActiveCAD.IsAnythingSelected = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpP0, dpP1)
                Dim dpMid, dpP1_Mirror As Point2d
                dpMid.X = dpP0.X + (dpP1.X - dpP0.X) / 2
                dpMid.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
                dpP1_Mirror.X = dpMid.X
                dpP1_Mirror.Y = dpMid.Y + 1
                Call MirrorSelectedBP(dpMid, dpP1_Mirror, False)
            End If

            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()

            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scales everything on a layer using the two given points through ScaleSelectedBP, then zooms
    ''' to fit instead of redrawing.
    ''' </summary>
    Friend Sub ScaleSelectedPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal ScalePoint As Point2d)
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                ' Scaling runs only when SelectAll reports a selection.
                Call ScaleSelectedBP(dpP0, ScalePoint)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' A line with a 0.125 circle at each end, all in colMarking.
    ''' </summary>
    Friend Sub DrawDOGS(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

        ' CircleMarking colours its own circle; the Last step that follows picks up that same
        ' circle again.
        Call CircleMarking(dpP0)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

        Call CircleMarking(dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Moves every entity from one layer to another without changing colours or the preview mode,
    ''' then zooms to show everything.
    ''' </summary>
    Friend Sub ChangeJumpsuitLayers(ByVal lOldLayerNum As Integer, ByVal lNewLayerNum As Integer)
        Dim lEHandle As Long = -1
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, lOldLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll
        If bReturnVal = True Then
            bReturnVal = gActiveCAD.FirstSelected(lEHandle)
            Do While bReturnVal = True
                ' FirstSelected and NextSelected return False when the selection is used up, which
                ' ends the loop.
                gActiveCAD.SetLayer(lEHandle, lNewLayerNum)
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            Loop
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Moves every entity on lLayerNum to lNewLayer and recolours it.
    ''' </summary>
    Friend Sub ChangeLayers(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)
        Dim lEHandle As Long = -1
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            ' The source layer is made current first and is still current after the move.
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If gActiveCAD.IsAnythingSelected = True Then
                bReturnVal = gActiveCAD.FirstSelected(lEHandle)
                Do While bReturnVal = True

                    gActiveCAD.SetLayer(lEHandle, lNewLayer)
                    gActiveCAD.SetColor(lEHandle, lNewColor)
                    bReturnVal = gActiveCAD.NextSelected(lEHandle)
                Loop
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Circle marking sized by a point 0.0625 below the centre.
    ''' </summary>
    Friend Sub SmallCircleMarking(ByVal dpP0 As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP1 As Point2d
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.0625
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Smallest circle marking, sized by a point 0.03125 below the centre.
    ''' </summary>
    Friend Sub TinyCircleMarking(ByVal dpP0 As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP1 As Point2d
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.03125
        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Same 0.25 X cross as DrawXMarking.
    ''' </summary>
    Friend Sub XMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Square 0.125 on a side around CenterPt, four lines in colMarking.
    ''' </summary>
    Friend Sub SmallRectangleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0, lpP1 As Point2d
        lpP0.X = CenterPt.X - 0.0625
        lpP0.Y = CenterPt.Y + 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y + 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.0625
        lpP0.Y = CenterPt.Y + 0.0625
        lpP1.X = CenterPt.X - 0.0625
        lpP1.Y = CenterPt.Y - 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.0625
        lpP0.Y = CenterPt.Y + 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y - 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.0625
        lpP0.Y = CenterPt.Y - 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y - 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Notch 0.25 long from CenterPt toward +X.
    ''' </summary>
    Friend Sub LeftNotch(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0 As Point2d
        lpP0.X = CenterPt.X + 0.25
        lpP0.Y = CenterPt.Y
        AddLineBP(CenterPt, lpP0)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Notch 0.25 long from CenterPt toward -X.
    ''' </summary>
    Friend Sub RightNotch(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0 As Point2d
        lpP0.X = CenterPt.X - 0.25
        lpP0.Y = CenterPt.Y
        AddLineBP(CenterPt, lpP0)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub


    ''' <summary>
    ''' Notch 0.25 long from CenterPt toward -Y.
    ''' </summary>
    Friend Sub TopNotch(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0 As Point2d
        lpP0.X = CenterPt.X
        lpP0.Y = CenterPt.Y - 0.25
        AddLineBP(CenterPt, lpP0)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Notch 0.25 long from CenterPt toward +Y.
    ''' </summary>
    Friend Sub BottomNotch(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0 As Point2d
        lpP0.X = CenterPt.X
        lpP0.Y = CenterPt.Y + 0.25
        AddLineBP(CenterPt, lpP0)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Eight-point star: two diagonal strokes, then the horizontal and vertical strokes, each 0.25
    ''' long through the centre.
    ''' </summary>
    Friend Sub StarMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Dim LPt As Point2d
        ' LPt is 0.125 from the centre at 45 degrees. Locate then finds the point 0.25 from LPt
        ' through the centre, so the stroke crosses the centre to the opposite side.
        Call LinePt(CenterPt, dpP0, 0.125, DEG2RAD(45), LPt)
        Call Locate(LPt, CenterPt, 0.25, dpP1)
        AddLineBP(LPt, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call LinePt(CenterPt, dpP0, 0.125, DEG2RAD(-45), LPt)
        Call Locate(LPt, CenterPt, 0.25, dpP1)
        AddLineBP(LPt, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        ' The horizontal and vertical strokes are plain ±0.125 offsets from the centre.
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Rotates everything on a layer about dpP0. The angle is given in degrees and converted with
    ''' DEG2RAD. There is no error handler, so exceptions reach the caller.
    ''' </summary>
    Friend Sub RotatePieces(ByVal lLayerNum As Long, ByVal dpP0 As Point2d, ByVal dAngle As Double)
        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(-1, lLayerNum)
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll
        If gActiveCAD.IsAnythingSelected = True Then
            ' The rotation is gated on IsAnythingSelected.
            Call RotateSelectedBP(dpP0, DEG2RAD(dAngle))
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)

        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub

    ''' <summary>
    ''' Boning centre line: line type 41, like DrawPleatCenter, but coloured colDartLeg.
    ''' </summary>
    Friend Sub DrawBoningCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim LineStyle As Integer
        LineStyle = 41
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colDartLeg)
            gActiveCAD.SetLineType(lLastEH, LineStyle)
        End If
    End Sub

    ''' <summary>
    ''' Arc version of DrawBoningCenter, with the same colour and line type.
    ''' </summary>
    Friend Sub DrawBoningCenterCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lLastEH As Long = -1
        Dim LineStyle As Integer
        LineStyle = 41
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colDartLeg)
            gActiveCAD.SetLineType(lLastEH, LineStyle)
        End If
    End Sub

    ''' <summary>
    ''' Marks the sloper bust point with a 0.125 circle.
    ''' </summary>
    Friend Sub DrawSloperBustPt(ByVal BustAdj As Double)
        Dim lLastEH As Long = -1
        Dim dpP0, dpP1 As Point2d

        dpP1 = Nothing

        ' X is half the bust-point spacing toward negative X. Y is udtMeas.Cf + 2.75 - BustDepth +
        ' BustAdj. Example: BustPoint 8, Cf 14, BustDepth 9, BustAdj 0 give (-4, 7.75).
        dpP0.X = -(udtShell.BustPoint / 2)
        dpP0.Y = udtMeas.Cf + 2.75 - udtShell.BustDepth + BustAdj
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.125

        AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the front side vent or side placket guides. It runs only when giFBodySide is
    ''' NOSIDEVENT. It builds a top point dpP4, a vent corner dpP2 beside it and a hem corner dpP3,
    ''' joins them, then adds a marking line, a hemline and optional seam guides. The outline lines
    ''' use the layer colour set here; the marking, hemline and seam lines get colMarking.
    ''' </summary>
    Friend Sub DrawFrontSideVent(ByVal FinLength As Double, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dpP0, dpP1 As Point2d
        Dim dpP2, dpP3 As Point2d
        Dim dpP4, Dptemp As Point2d
        Dim dVentHem As Double
        Dim FrontWidth As Double

        ' For the princess hem shape, the hem point moves by FrontHemDepth. FSideHem is ByVal, so
        ' only this call sees the change.
        Select Case udtStyle.HemShape
            Case HemShape.PRINCESS
                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth
        End Select
        'if option 0 draws the guidelines for the side back vent
        If giFBodySide = FBodySide.NOSIDEVENT Then
            '  GET WIDTH OF SIDE PIECE
            'hem underlay will always be ease amount
            If (udtStyle.HemlineTreatment > HemlineTreatment.NONE) Or (udtSetting.CfExtension <> 0) Or (udtSetting.TummyAdj > 0) Then
                ' The hem underlay is one seam allowance when there is a hem treatment, a
                ' centre-front extension or a tummy adjustment. Otherwise it is the full hem
                ' width.
                dVentHem = udtSetting.SeamAll
            Else
                dVentHem = udtSetting.HemWidth
            End If

            ' The placket width is two button widths plus 0.375 plus a seam allowance. Example:
            ' ButtonWidth 1, SeamAll 0.5 give 2.875. Other styles use one pleat width.
            If udtStyleText.UStyle = "Side Placket" Then
                FrontWidth = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Else
                FrontWidth = udtSetting.PleatWidth
            End If

            ' The outline lines drawn with AddLineBP below take this layer and colour.
            gActiveCAD.SetLayer(-1, iLayerNum)
            gActiveCAD.SetColor(-1, LayerColor)

            ' Close-fitting waists put dpP4 straight above the hip: at the waist's Y for plackets,
            ' otherwise at FinLength + KickPleatHeight.
            Select Case udtStyle.WaistFit
                Case FitType.CLOSE
                    'DRAW a vertical line down to the hem off of the cfwaist point
                    If udtStyleText.UStyle = "Side Placket" Then
                        dpP4.X = FSideHip.X
                        dpP4.Y = FSideWaist.Y
                    Else
                        dpP4.X = FSideHip.X
                        dpP4.Y = FinLength + udtSetting.KickPleatHeight
                    End If
                Case Else
                    'locate final point that aligns with SW AND EH
                    If (FinLength + udtSetting.KickPleatHeight) > FSideHip.Y Then
                        If udtStyleText.UStyle = "Side Placket" Then
                            dpP4.X = FSideHip.X
                            dpP4.Y = 0
                        Else
                            ' The remaining height above the hip is passed to LocatePtArc, along
                            ' with the hip, a helper point 0.25 from it in Y, and the waist. This
                            ' gives dpP4 on that curve.
                            Dptemp.Y = FinLength + udtSetting.KickPleatHeight - FSideHip.Y    'Length Of Side Hem Bisector
                            dpP3.X = FSideHip.X
                            dpP3.Y = FSideHip.Y + 0.25
                            Call LocatePtArc(FSideHip, dpP3, FSideWaist, Dptemp.Y, dpP4)
                        End If
                    Else
                        ' When the vent top does not pass the hip's Y, dpP4 sits above the hem
                        ' point at FinLength + KickPleatHeight.
                        dpP4.X = FSideHem.X
                        dpP4.Y = FinLength + udtSetting.KickPleatHeight
                    End If
            End Select


            'locate final points
            dpP2.X = FSideHem.X - FrontWidth
            ' dpP2 is FrontWidth inward from the hem X, at dpP4's height. Example: FSideHem.X 12,
            ' FrontWidth 2 give X 10.
            dpP2.Y = dpP4.Y

            'back top left
            dpP3.X = dpP2.X
            dpP3.Y = FSideHem.Y

            ' Plackets skip the top edge and keep only the vertical vent edge from dpP2 down to
            ' dpP3.
            If udtStyleText.UStyle <> "Side Placket" Then Call AddLineBP(dpP4, dpP2)
            Call AddLineBP(dpP2, dpP3)

            ' Plackets get a marking line halfway between the vent edge and the side seam. Other
            ' styles get a line from the hem up by the kick-pleat height at the hip's X.
            If udtStyleText.UStyle = "Side Placket" Then
                Call LocateMid(dpP4, dpP2, dpP0)
                Call LocateMid(FSideHem, dpP3, dpP1)
                Call DrawMarkings(dpP0, dpP1)
            Else
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHem.Y + udtSetting.KickPleatHeight
                Call DrawMarkings(dpP0, FSideHem)
            End If
            ' The hem segment is a marked hemline only for an untreated square hem with no tummy
            ' adjustment or extension; otherwise it is a plain outline line.
            If (udtStyle.HemlineTreatment = HemlineTreatment.NONE) And (udtStyle.HemShape = 1) And (udtSetting.TummyAdj = 0) And (udtSetting.CfExtension = 0) Then
                Call DrawHemline(dpP3, FSideHem)
            Else
                Call AddLineBP(dpP3, FSideHem)
            End If

            Select Case udtStyle.HemlineTreatment
                Case HemlineTreatment.NONE

                    ' Seam guides are drawn only with a positive seam allowance and hem shape 1.
                    If (udtSetting.SeamAll > 0) And (udtStyle.HemShape = 1) Then
                        ' draw right down hem bisector
                        dpP0.X = dpP3.X - udtSetting.SeamAll
                        ' Vertical guide SeamAll inside the vent edge, dVentHem deep. A horizontal
                        ' guide then runs from the side hem to it at that depth.
                        dpP0.Y = dpP3.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = dpP3.Y - dVentHem
                        Call DrawHemlineSeam(dpP0, dpP1)  'seam mark

                        ' The horizontal guide closes the corner at the vent hem depth.
                        dpP0.X = FSideHem.X
                        dpP0.Y = FSideHem.Y - dVentHem
                        dpP1.X = dpP3.X - udtSetting.SeamAll
                        dpP1.Y = dpP0.Y
                        Call DrawHemlineSeam(dpP0, dpP1)  'seam mark


                    End If


            End Select

        End If

    End Sub


    ''' <summary>
    ''' Back side vent, built like the front version but extending toward +X from the hem point. It
    ''' has no body-side check, and its placket width uses one button width.
    ''' </summary>
    Friend Sub DrawBackSideVent(ByVal FinLength As Double, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dpP0, dpP1 As Point2d
        Dim dpP2, dpP3 As Point2d
        Dim dpP4 As Point2d
        Dim dVentHem As Double
        Dim BackWidth As Double

        ' The princess hem shape moves the back hem point by udtSetting.FrontHemDepth, a change
        ' seen only inside this call.
        Select Case udtStyle.HemShape
            Case HemShape.PRINCESS
                BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth
        End Select
        '  GET WIDTH OF SIDE PIECE
        'hem underlay will always be ease amount
        If (udtStyle.HemlineTreatment > HemlineTreatment.NONE) Or (udtSetting.CbExtension <> 0) Or (udtSetting.TummyAdj > 0) Then
            ' Same underlay rule as the front, using the centre-back extension.
            dVentHem = udtSetting.SeamAll
        Else
            dVentHem = udtSetting.HemWidth
        End If
        ' Example placket width: ButtonWidth 1, SeamAll 0.5 give 1.875.
        If udtStyleText.UStyle = "Side Placket" Then
            BackWidth = (udtSetting.ButtonWidth + 0.375) + udtSetting.SeamAll
        Else
            BackWidth = udtSetting.PleatWidth
        End If

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Close-fitting waists place dpP4 at the waist for plackets, or at FinLength +
        ' KickPleatHeight otherwise.
        Select Case udtStyle.WaistFit
            Case FitType.CLOSE
                'DRAW a vertical line down to the hem off of the cfwaist point
                If udtStyleText.UStyle = "Side Placket" Then
                    dpP4.X = BSideHip.X
                    dpP4.Y = BSideWaist.Y
                Else
                    dpP4.X = BSideHip.X
                    dpP4.Y = FinLength + udtSetting.KickPleatHeight
                End If
            Case Else
                'locate final point that aligns with SW AND EH
                If (FinLength + udtSetting.KickPleatHeight) > BSideHip.Y Then
                    ' Unlike the front, a vent top past the hip sets Y to 0 for every style, with
                    ' no curve lookup.
                    dpP4.X = BSideHip.X
                    dpP4.Y = 0
                Else
                    dpP4.X = BSideHem.X
                    dpP4.Y = FinLength + udtSetting.KickPleatHeight
                End If
        End Select

        ' The vent edge sits BackWidth beyond the hem X toward +X.
        dpP2.X = BSideHem.X + BackWidth
        dpP2.Y = dpP4.Y

        'back top left
        dpP3.X = dpP2.X
        dpP3.Y = BSideHem.Y

        ' Plackets skip the top edge, as in the front version.
        If udtStyleText.UStyle <> "Side Placket" Then Call AddLineBP(dpP4, dpP2)
        Call AddLineBP(dpP2, dpP3)

        If udtStyleText.UStyle = "Side Placket" Then
            Call LocateMid(dpP4, dpP2, dpP0)
            Call LocateMid(BSideHem, dpP3, dpP1)
            Call DrawMarkings(dpP0, dpP1)
        Else
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHem.Y + udtSetting.KickPleatHeight
            Call DrawMarkings(dpP0, BSideHem)
        End If


        ' Hem shapes 1 and 100 both qualify for a marked hemline here, where the front accepts
        ' only 1.
        If (udtStyle.HemlineTreatment = HemlineTreatment.NONE) And ((udtStyle.HemShape = 1) Or (udtStyle.HemShape = 100)) And (udtSetting.TummyAdj = 0) And (udtSetting.CbExtension = 0) Then
            Call DrawHemline(dpP3, BSideHem)
        Else
            Call AddLineBP(dpP3, BSideHem)
        End If

        If udtStyle.HemlineTreatment = HemlineTreatment.NONE Then

            ' The seam guides sit SeamAll beyond the vent edge toward +X.
            If (udtSetting.SeamAll > 0) And ((udtStyle.HemShape = 1) Or (udtStyle.HemShape = 100)) Then
                ' draw right down hem bisector
                dpP0.X = dpP3.X + udtSetting.SeamAll
                dpP0.Y = dpP3.Y
                dpP1.X = dpP0.X
                dpP1.Y = dpP3.Y - dVentHem
                Call DrawHemlineSeam(dpP0, dpP1)  'seam mark

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y - dVentHem
                dpP1.X = dpP3.X + udtSetting.SeamAll
                dpP1.Y = dpP0.Y
                Call DrawHemlineSeam(dpP0, dpP1)  'seam mark
            End If
        End If
    End Sub

    ''' <summary>
    ''' On seated figures, draws two or three small darts at the centre back on the right, and the
    ''' same set on the left when BClosure is 4. Each dart is two legs and a centre line.
    ''' </summary>
    Friend Sub DrawCenterBackDarts(ByVal CbNeckPt As Point2d)
        ' Back necklines 14 and 15 draw no centre-back darts.
        Select Case udtStyle.BNeckline
            Case 14, 15
                Exit Sub
        End Select

        ' These upper styles also get no centre-back darts.
        Select Case udtStyleText.UStyle
            Case "Strapless", "Victorian", "Corset 3", "Strapped", "Capelet"
                Exit Sub

            Case Else

                ' Only seated figures get these darts.
                If udtMeas.SeatedFigure = True Then
                    Dim XPos2 As Double
                    Dim dpP0, dpP1, dpP2, dpP3 As Point2d
                    ' The dart length is the back torso dart position for back darts 1 to 4, or a
                    ' quarter of BWidth otherwise. Example: BWidth 16 gives 4.
                    Select Case udtStyle.BDarts
                        Case 1 To 4
                            XPos2 = udtSetting.BTorsoDartPosition
                        Case Else
                            XPos2 = (udtMeas.BWidth / 2) / 2
                    End Select

                    'draw three darts at the center of ncb
                    'RIGHT SIDE
                    dpP2.X = CbNeckPt.X + XPos2

                    ' Darts sit at 75%, 50% and, when NumBTorsoDarts is 0, 25% of the neck point's
                    ' Y. Each has legs from ±0.5 at the centre back meeting at the tip. Example:
                    ' CbNeckPt (0,20), XPos2 4 give tips (4,15), (4,10), (4,5).
                    dpP2.Y = CbNeckPt.Y * 0.75
                    dpP1.X = CbNeckPt.X
                    dpP1.Y = dpP2.Y
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = dpP2.Y + 0.5
                    dpP3.X = dpP0.X
                    dpP3.Y = dpP2.Y - 0.5
                    ' Both legs go to the tip, and the centre line runs from the centre back at
                    ' the dart's height.
                    Call DrawDartLeg(dpP0, dpP2)
                    Call DrawDartLeg(dpP3, dpP2)
                    Call DrawDartCenter(dpP1, dpP2)
                    dpP2.Y = CbNeckPt.Y * 0.5
                    dpP1.X = CbNeckPt.X
                    dpP1.Y = dpP2.Y
                    dpP0.X = CbNeckPt.X
                    dpP0.Y = dpP2.Y + 0.5
                    dpP3.X = dpP0.X
                    dpP3.Y = dpP2.Y - 0.5
                    Call DrawDartLeg(dpP0, dpP2)
                    Call DrawDartLeg(dpP3, dpP2)
                    Call DrawDartCenter(dpP1, dpP2)
                    ' The third, lowest dart is added only when no back torso darts are set.
                    If udtStyle.NumBTorsoDarts = 0 Then
                        dpP2.Y = CbNeckPt.Y * 0.25
                        dpP1.X = CbNeckPt.X
                        dpP1.Y = dpP2.Y
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = dpP2.Y + 0.5
                        dpP3.X = dpP0.X
                        dpP3.Y = dpP2.Y - 0.5
                        Call DrawDartLeg(dpP0, dpP2)
                        Call DrawDartLeg(dpP3, dpP2)
                        Call DrawDartCenter(dpP1, dpP2)
                    End If

                    'LEFT SIDE
                    If udtStyle.BClosure = 4 Then
                        ' The left set mirrors the right by subtracting XPos2. It is drawn only
                        ' for back closure 4.
                        dpP2.X = CbNeckPt.X - XPos2

                        dpP2.Y = CbNeckPt.Y * 0.75
                        dpP1.X = CbNeckPt.X
                        dpP1.Y = dpP2.Y
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = dpP2.Y + 0.5
                        dpP3.X = dpP0.X
                        dpP3.Y = dpP2.Y - 0.5
                        Call DrawDartLeg(dpP0, dpP2)
                        Call DrawDartLeg(dpP3, dpP2)
                        Call DrawDartCenter(dpP1, dpP2)
                        dpP2.Y = CbNeckPt.Y * 0.5
                        dpP1.X = CbNeckPt.X
                        dpP1.Y = dpP2.Y
                        dpP0.X = CbNeckPt.X
                        dpP0.Y = dpP2.Y + 0.5
                        dpP3.X = dpP0.X
                        dpP3.Y = dpP2.Y - 0.5
                        Call DrawDartLeg(dpP0, dpP2)
                        Call DrawDartLeg(dpP3, dpP2)
                        Call DrawDartCenter(dpP1, dpP2)
                        If udtStyle.NumBTorsoDarts = 0 Then
                            dpP2.Y = CbNeckPt.Y * 0.25
                            dpP1.X = CbNeckPt.X
                            dpP1.Y = dpP2.Y
                            dpP0.X = CbNeckPt.X
                            dpP0.Y = dpP2.Y + 0.5
                            dpP3.X = dpP0.X
                            dpP3.Y = dpP2.Y - 0.5
                            Call DrawDartLeg(dpP0, dpP2)
                            Call DrawDartLeg(dpP3, dpP2)
                            Call DrawDartCenter(dpP1, dpP2)
                        End If
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws a sloper line in colMarking and labels it with the global gsPieceName.
    ''' </summary>
    Friend Sub DrawSloperMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dTextPlace As Double)
        Dim lLastEH As Long = -1
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        ' dpP0 is ByVal and reused: the label goes at X dTextPlace, 0.125 above the line start in
        ' +Y.
        dpP0.X = dTextPlace
        dpP0.Y = dpP0.Y + 0.125
        Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
    End Sub

    ''' <summary>
    ''' Kneeline in colMarking.
    ''' </summary>
    Friend Sub DrawKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)

        End If

    End Sub

    ''' <summary>
    ''' Back kneeline. For panel and convertible styles on seated figures, it adds pairs of arcs
    ''' through points 0.5 either side of the line's midpoint.
    ''' </summary>
    Friend Sub DrawBackKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lLastEH As Long = -1
        Dim dpP2, dpP3 As Point2d
        'returns false if none
        'called after an entity is added
        'returns entity handle
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If

        ' Only "Side Panel", "Panel" and "Convertible" add the arcs.
        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel", "Convertible"
                ' Seated figures only; others get just the plain line.
                If udtMeas.SeatedFigure = True Then
                    Call LocateMid(dpP0, dpP1, dpP2)

                    ' Garment type 5 uses the loop form for princess darts or back darts 1 to 3.
                    ' Other garments use the loop form for princess darts alone.
                    Select Case giGarmentType
                        Case 5
                            ' Loop form: the arc end dpP1 is moved to 0.5 from dpP0, so each arc
                            ' leaves and returns near dpP0 through the offset midpoint.
                            If (udtStyleText.LDarts = "Princess") Or (udtStyle.BDarts = 1) Or (udtStyle.BDarts = 2) Or (udtStyle.BDarts = 3) Then
                                dpP1.X = dpP0.X
                                dpP1.Y = dpP0.Y - 0.5
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y - 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpP1)

                                dpP1.Y = dpP0.Y + 0.5
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y + 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpP1)
                            Else
                                ' Bow form: the arcs run from dpP0 to the original dpP1, bulging
                                ' 0.5 to each side of the midpoint.
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y - 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpP1)
                                dpP3.Y = dpP2.Y + 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpP1)
                            End If
                        Case Else
                            ' Non-type-5 garments use the loop form only for "Princess" darts.
                            Select Case udtStyleText.LDarts
                                Case "Princess"
                                    dpP1.X = dpP0.X
                                    dpP1.Y = dpP0.Y - 0.5
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y - 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpP1)

                                    dpP1.Y = dpP0.Y + 0.5
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y + 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpP1)
                                Case Else
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y - 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpP1)
                                    dpP3.Y = dpP2.Y + 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpP1)
                            End Select
                    End Select
                End If


        End Select

    End Sub

    ''' <summary>
    ''' Draws test outlines around CenterPt on layers 108 and 112, then moves layer 112 by (-25,0).
    ''' Because of that move, SeparatePieces also records the move in the sloper offsets.
    ''' </summary>
    Friend Sub TestRectangle(ByVal CenterPt As Point2d)
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Dim dpP0, dpP1 As Point2d
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 10
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 10
        dpP1.X = CenterPt.X - 10
        dpP1.Y = CenterPt.Y - 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = CenterPt.X + 10
        dpP0.Y = CenterPt.Y + 10
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y - 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = CenterPt.X - 10
        dpP0.Y = CenterPt.Y - 10
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y - 10
        AddLineBP(dpP0, dpP1)

        ' New lines now go to layer 112, so only this second set moves.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        dpP0.X = CenterPt.X + 10
        dpP0.Y = CenterPt.Y + 10
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 10
        dpP1.X = CenterPt.X - 10
        dpP1.Y = CenterPt.Y - 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = CenterPt.X + 10
        dpP0.Y = CenterPt.Y + 10
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 10
        AddLineBP(dpP0, dpP1)
        dpP0.X = CenterPt.X - 10
        dpP0.Y = CenterPt.Y - 10
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 10
        AddLineBP(dpP0, dpP1)

        ' A displacement of -25 in X, passed to SeparatePieces.
        dpP0.X = -25
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' The 0.125 square with both diagonals added, six lines in colMarking.
    ''' </summary>
    Friend Sub SmallFilledRectangleMarking(ByVal CenterPt As Point2d)
        Dim lLastEH As Long = -1
        Dim lpP0, lpP1 As Point2d
        lpP0.X = CenterPt.X - 0.0625
        lpP0.Y = CenterPt.Y + 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y + 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.0625
        lpP0.Y = CenterPt.Y + 0.0625
        lpP1.X = CenterPt.X - 0.0625
        lpP1.Y = CenterPt.Y - 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.0625
        lpP0.Y = CenterPt.Y + 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y - 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X - 0.0625
        lpP0.Y = CenterPt.Y - 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y - 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        'cross

        lpP0.X = CenterPt.X - 0.0625
        ' The diagonals run corner to corner.
        lpP0.Y = CenterPt.Y - 0.0625
        lpP1.X = CenterPt.X + 0.0625
        lpP1.Y = CenterPt.Y + 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
        lpP0.X = CenterPt.X + 0.0625
        lpP0.Y = CenterPt.Y - 0.0625
        lpP1.X = CenterPt.X - 0.0625
        lpP1.Y = CenterPt.Y + 0.0625
        AddLineBP(lpP0, lpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Moves every entity from one layer to another and recolours it, then zooms to fit. Unlike
    ''' ChangeLayers, it does not make the source layer current.
    ''' </summary>
    Friend Sub ChangeSelectedLayer(ByVal lLayerNum As Integer, ByVal lNewLayer As Integer, ByVal lNewColor As System.Drawing.Color)
        Dim lEHandle As Long = -1
        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll
        If bReturnVal = True Then
            bReturnVal = gActiveCAD.FirstSelected(lEHandle)
            Do While bReturnVal = True
                gActiveCAD.SetLayer(lEHandle, lNewLayer)
                gActiveCAD.SetColor(lEHandle, lNewColor)
                bReturnVal = gActiveCAD.NextSelected(lEHandle)
            Loop
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
        gActiveCAD.SetPreviewMode(True)

    End Sub

    ''' <summary>
    ''' Maps a pattern piece type, garment type and component flag to a layer number and colour,
    ''' then makes that layer and colour current. Combinations with no matching Case, including
    ''' garment type 6, leave the ByRef inputs unchanged, and those values are then applied.
    ''' Example: FRONT, garment 3, component 5 gives 108 with colLFront.
    ''' </summary>
    Friend Sub GetLayer(ByRef iLayerNum As Integer, ByRef LayerColor As System.Drawing.Color, ByVal iPattern As Integer)

        ' The outer Select picks the piece; the inner ones pick by garment type and then by
        ' component flag or style.
        Select Case iPattern
            Case PatternType.FRONT
                Select Case giGarmentType

                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Skirt", "Fitting Pants"
                                iLayerNum = 108
                                LayerColor = colLFront
                            Case Else
                                iLayerNum = 100
                                LayerColor = colUFront
                        End Select
                    ' Component flag 2 routes fronts to layer 129 unless the style is "Strapless".
                    Case 2, 4, 5, 7, 100
                        Select Case giComponentFlag
                            Case 2
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        iLayerNum = 100
                                        LayerColor = colUFront
                                    Case Else
                                        iLayerNum = 129
                                        LayerColor = colFacingFront
                                End Select
                            Case Else
                                iLayerNum = 100
                                LayerColor = colUFront
                        End Select
                    ' Garment type 3 keys on the component flag. A flag not listed assigns
                    ' nothing.
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 100
                                LayerColor = colUFront
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 108
                                LayerColor = colLFront
                        End Select
                    Case 8
                        iLayerNum = 108
                        LayerColor = colLFront
                    ' Garment type 6 assigns nothing for this piece type.
                    Case 6
                End Select
            Case PatternType.BACK
                Select Case giGarmentType

                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Skirt", "Fitting Pants"
                                iLayerNum = 112
                                LayerColor = colLBack
                            Case Else
                                iLayerNum = 104
                                LayerColor = colUBack
                        End Select
                    Case 2, 4, 5, 7, 100
                        iLayerNum = 104
                        LayerColor = colUBack
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 104
                                LayerColor = colUBack
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 112
                                LayerColor = colLBack
                        End Select
                    Case 8
                        iLayerNum = 112
                        LayerColor = colLBack
                    Case 6
                End Select
            Case PatternType.UPPERSIDESHELLFRONT
                Select Case giGarmentType

                    Case 1, 2, 4, 5, 7, 100
                        Select Case giComponentFlag
                            Case 2
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        iLayerNum = 102
                                        LayerColor = colUSFront
                                    Case Else
                                        iLayerNum = 177
                                        LayerColor = colFacingSideFront
                                End Select
                            Case Else
                                iLayerNum = 102
                                LayerColor = colUSFront
                        End Select
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 102
                                LayerColor = colUSFront
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 109
                                LayerColor = colLSFront
                        End Select
                    Case 8
                        iLayerNum = 109
                        LayerColor = colLSFront
                    Case 6
                End Select
            Case PatternType.UPPERSIDESHELLBACK
                Select Case giGarmentType

                    Case 1, 2, 4, 5, 7, 100
                        iLayerNum = 105
                        LayerColor = colUSBack
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 105
                                LayerColor = colUSBack
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 113
                                LayerColor = colLSBack
                        End Select
                    Case 8
                        iLayerNum = 113
                        LayerColor = colLSBack
                    Case 6
                End Select
            Case PatternType.UPPERCOLLARSHELLFRONT
                Select Case giGarmentType

                    Case 1, 2, 4, 5, 7, 100
                        iLayerNum = 101
                        LayerColor = colUCFront
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 101
                                LayerColor = colUCFront
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 111
                                LayerColor = colLCFront
                        End Select
                    Case 8
                        iLayerNum = 111
                        LayerColor = colLCFront
                    Case 6
                End Select
            Case PatternType.UPPERCOLLARSHELLBACK
                Select Case giGarmentType

                    Case 1, 2, 4, 5, 7, 100
                        iLayerNum = 107
                        LayerColor = colUCBack
                    Case 3
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 107
                                LayerColor = colUCBack
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 115
                                LayerColor = colLCBack
                        End Select
                    Case 8
                        iLayerNum = 115
                        LayerColor = colLCBack
                    Case 6
                End Select
            ' Garment type 100 with "Lehenga Skirt" goes straight to layer 110. Other styles use
            ' the component-flag rule.
            Case PatternType.LOWERBACK
                Select Case giGarmentType
                    Case 100
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = 110
                                LayerColor = colLSSFront
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = 103
                                        LayerColor = colUSSFront
                                    Case 5 '(Upper Body Shell)
                                        iLayerNum = 110
                                        LayerColor = colLSSFront
                                End Select
                        End Select
                    Case 1, 2, 3, 4, 5, 7
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 103
                                LayerColor = colUSSFront
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 110
                                LayerColor = colLSSFront
                        End Select
                    Case 8
                        iLayerNum = 110
                        LayerColor = colLSSFront
                    Case 6
                End Select
            ' Follows the same pattern as LOWERBACK, using layers 106 and 114.
            Case PatternType.LOWERSKIRT
                Select Case giGarmentType
                    Case 100
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = 114
                                LayerColor = colLSSBack
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = 106
                                        LayerColor = colUSSBack
                                    Case 5 '(Upper Body Shell)
                                        iLayerNum = 114
                                        LayerColor = colLSSBack
                                End Select
                        End Select
                    Case 1, 2, 3, 4, 5, 7
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = 106
                                LayerColor = colUSSBack
                            Case 5 '(Upper Body Shell)
                                iLayerNum = 114
                                LayerColor = colLSSBack
                        End Select
                    Case 8
                        iLayerNum = 114
                        LayerColor = colLSSBack
                    Case 6
                End Select
            ' Yoke and facing piece types map to fixed layers, regardless of garment type.
            Case PatternType.YOKE_FRONT
                iLayerNum = 131
                LayerColor = colYFront
            Case PatternType.YOKE_BACK
                iLayerNum = 132
                LayerColor = colYBack
            Case PatternType.YOKE_SIDE_FRONT
                iLayerNum = 133
                LayerColor = colYSFront
            Case PatternType.YOKE_SIDE_BACK
                iLayerNum = 134
                LayerColor = colYSBack

            Case PatternType.FACING_FRONT
                iLayerNum = 129
                LayerColor = colFacingFront
            Case PatternType.FACING_BACK
                iLayerNum = 139
                LayerColor = colFacingBack
            Case PatternType.FACING_SIDE_FRONT
                iLayerNum = 177
                LayerColor = colFacingSideFront
            Case PatternType.FACING_SIDE_BACK
                iLayerNum = 178
                LayerColor = colFacingSideBack

        End Select
        ' Applied even if no branch matched, so the caller's incoming layer and colour become
        ' current.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

    End Sub

    ''' <summary>
    ''' Vertical tick from dpP0, dSeamAll × iIncrement long: +Y when bAdd is True, -Y otherwise.
    ''' Example: 0.5 × 2 gives a 1-unit tick.
    ''' </summary>
    Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
        Dim dpP1 As Point2d
        Dim lLastEH As Long = -1

        ' bAdd picks the direction of the tick.
        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
            Case False
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
        End Select
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Angled tick from dpP0. A vertical aim point is built first, then LinePt turns it by dAngle
    ''' degrees at distance dSeamAll.
    ''' </summary>
    Friend Sub DrawDiagonalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal dAngle As Double, ByVal iIncrement As Double)
        Dim lLastEH As Long = -1
        Dim dpP1 As New Point2d
        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + (dSeamAll * iIncrement)
                ' dpP1 is both the direction input and the output of LinePt.
                Call LinePt(dpP0, dpP1, dSeamAll, DEG2RAD(dAngle), dpP1)

            Case False
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - (dSeamAll * iIncrement)
                ' Downward ticks use the negated angle, so the two directions turn opposite ways.
                Call LinePt(dpP0, dpP1, dSeamAll, -DEG2RAD(dAngle), dpP1)
        End Select
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Horizontal tick, dSeamAll × iIncrement long: +X when bAdd is True, -X otherwise.
    ''' </summary>
    Friend Sub DrawHorzCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
        Dim lLastEH As Long = -1
        Dim dpP1 As Point2d
        Select Case bAdd
            Case True
                dpP1.X = dpP0.X + (dSeamAll * iIncrement)
                dpP1.Y = dpP0.Y
            Case False
                dpP1.X = dpP0.X - (dSeamAll * iIncrement)
                dpP1.Y = dpP0.Y
        End Select
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lLastEH)
        '-1 is not useful as an eh
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lLastEH)
            gActiveCAD.SetColor(lLastEH, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Same mirror as FlipSelected: the axis through the bounding-box centre is vertical, so pieces
    ''' swap left and right.
    ''' </summary>
    Friend Sub FlipSelectedVertical(ByVal lLayerNum As Integer)
        Dim dpP0, dpP1 As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            ' The mirror runs only when SelectAll reports a selection.
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpP0, dpP1)
                Dim dpMid, dpP1_Mirror As Point2d
                dpMid.X = dpP0.X + (dpP1.X - dpP0.X) / 2
                dpMid.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
                dpP1_Mirror.X = dpMid.X
                dpP1_Mirror.Y = dpMid.Y + 1 'mirrors about the midpoint

                Call MirrorSelectedBP(dpMid, dpP1_Mirror, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors a layer across a horizontal axis through its bounding-box centre, so pieces turn
    ''' upside down. The previous zoom is restored afterward.
    ''' </summary>
    Friend Sub FlipSelectedHorizontal(ByVal lLayerNum As Integer)
        Dim dpP0, dpP1 As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpP0, dpP1)
                Dim dpMid, dpP1_Mirror As Point2d
                dpMid.X = dpP0.X + (dpP1.X - dpP0.X) / 2
                dpMid.Y = dpP0.Y + (dpP1.Y - dpP0.Y) / 2
                ' Example: extents (0,0)-(20,30) give the axis Y 15, so a point at Y 5 moves to Y
                ' 25.
                dpP1_Mirror.X = dpMid.X + 1 'mirrors about the midpoint

                dpP1_Mirror.Y = dpMid.Y
                Call MirrorSelectedBP(dpMid, dpP1_Mirror, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Moves and recolours every entity on a layer, using a local bReturnVal. The loop is gated on
    ''' SelectAll's result, not IsAnythingSelected.
    ''' </summary>
    Friend Sub ChangeLayersAndColors(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As System.Drawing.Color)
        Dim lEHandle As Long = -1
        Dim bReturnVal As Boolean
        Try
            gActiveCAD.SetPreviewMode(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(-1, lLayerNum)
            bReturnVal = gActiveCAD.SetSelectionFilter(-1, lLayerNum, -1, -1, -1)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            ' Nothing is relayered when SelectAll returns False, but the cleanup still runs.
            If bReturnVal = True Then
                bReturnVal = gActiveCAD.FirstSelected(lEHandle)
                Do While bReturnVal = True

                    gActiveCAD.SetLayer(lEHandle, lNewLayer)
                    gActiveCAD.SetColor(lEHandle, lNewColor)
                    bReturnVal = gActiveCAD.NextSelected(lEHandle)
                Loop
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bReturnVal = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Dim ProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Front offset for collection garments. Both garment branches use the same rule: 3 for TOSIDE
    ''' or SIDETO sweeps, 3 plus hem flare for NONE, then PleatWidth + 1 more for side-seam box
    ''' pleats. Example: NONE, HemFlare 4, PleatWidth 1.5 with a pleat give -9.5.
    ''' </summary>
    Friend Sub GetCollectionsSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)
        Select Case giGarmentType

            ' The two branches differ only in garment type, not in their formulas.
            Case 100
                Select Case udtStyle.HemlineSweep
                    Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case HemlineSweep.NONE
                        dpOffset.X = (-(3 + udtSetting.HemFlare))
                        dpOffset.Y = 0
                End Select
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case HemlineSweep.TOSIDE, HemlineSweep.SIDETO
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case HemlineSweep.NONE
                        dpOffset.X = (-(3 + udtSetting.HemFlare))
                        dpOffset.Y = 0
                End Select
        End Select

        'If WaistPleats in side chunk pf measurement
        If udtStyle.SsBoxPleat Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)

    End Sub
    ''' <summary>
    ''' Back offset for collection garments. It assigns dpOffset only for garment type 100; other
    ''' types leave the caller's value unchanged.
    ''' </summary>
    Friend Sub GetCollectionsSeparatePiecesBackOffset(ByRef dpOffset As Point2d)
        Dim iHip, iHipPoint As Double
        iHip = 0
        iHipPoint = 0

        ' GetHip is called here as well, because GetSeparatePiecesBackOffset skips its own call
        ' when delegating.
        Call GetHip(iHip, iHipPoint)

        Select Case giGarmentType

            Case 100
                Select Case udtStyle.HemlineSweep
                    Case HemlineSweep.NONE
                        If udtStyleText.LStyle = "Gored" Then
                            If udtStyle.NumGores = 2 Then
                                dpOffset.X = -(iHip + (udtSetting.HemFlare * 4))
                                dpOffset.Y = 0
                            Else
                                dpOffset.X = -(iHip + udtSetting.HemFlare * 1.5)
                                dpOffset.Y = 0
                            End If
                        Else
                            dpOffset.X = -(iHip + udtSetting.HemFlare)
                            dpOffset.Y = 0
                        End If
                    ' With a sweep, gathered styles use a third of the gathered waist, and other
                    ' styles use one hip. There is no box-pleat adjustment in this routine.
                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Gathered"
                                ' Same value as the gathered formula in the main back routine.
                                ' Example: SkirtGathers 2, WaistCir 28, WaistEase 2 give -20.
                                dpOffset.X = (-(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase)) / 3)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -iHip
                                dpOffset.Y = 0
                        End Select
                End Select

            ' Non-100 garment types fall through without assigning dpOffset.
            Case Else
        End Select
    End Sub
End Module
