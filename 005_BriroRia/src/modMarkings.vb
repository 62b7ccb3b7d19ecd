' Draws the construction markings for garment pattern pieces into the active CAD drawing and
' moves, mirrors, rotates and relayers whole pieces there. Most drawing helpers add one entity
' (AddLineBP, AddArcBP or AddCircleBP), fetch it back with gActiveCAD.Last, make it current and
' recolour it, so small symbols are just fixed sets of those calls around a centre point. The hem
' and seam-allowance routines and the offset routines choose geometry from the shared style
' globals (udtStyle, udtStyleText, udtSetting, giGarmentType, giComponentFlag), so their results
' depend on what those hold when called. Layer-wide operations all follow the same bracket:
' preview off, deselect, filter on one layer, select all, act, then clear the filter, deselect,
' redraw and turn preview back on. The module fields dpP0, dpP1, HemAllowance and bReturnVal are
' scratch state reused by every call, so none of them carries meaning from one routine to the
' next.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module modMarkings
    ''' <summary>
    ''' Scratch points for the two Finish routines; many methods below declare parameters or locals
    ''' with the same names, which hide these fields inside those methods.
    ''' </summary>
    Dim dpP0, dpP1 As modStructures.Point2d
    ''' <summary>
    ''' Filled by GetHemAllowance at the start of each Finish routine and then shrunk to
    ''' udtSetting.SeamAll by some style branches. Because it is a module field, any such override
    ''' stays until the next GetHemAllowance call.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Holds the result of whichever CAD call ran last; every helper overwrites it, so it is only
    ''' meaningful right after the call that set it.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>A part that links these rules but numbers its closure buttons otherwise (007's knit screens) takes
    ''' its closure to their numbers (bToRules) and back.</summary>
    Partial Private Sub TakePartClosureNumbers(bToRules As Boolean)
    End Sub

    ''' <summary>
    ''' Draws the short allowance lines at the front centre hem and neck, picked by front closure
    ''' (udtStyle.UClosure), neckline code and style. Lines run in -Y from the hem by HemAllowance
    ''' and in +X by udtSetting.SeamAll. Example: CfHem (0, 30), SeamAll 0.625 and HemAllowance 1.5
    ''' give a vertical segment (0.625, 30)-(0.625, 28.5) and a horizontal one (0, 28.5)-(0.625,
    ''' 28.5), an L-shaped corner.
    ''' </summary>
    Friend Sub FinishFrontSeamAllowances(ByVal CfNeckPt As modStructures.Point2d, ByVal CfHem As modStructures.Point2d, ByVal FExtension As Double)

        'follow bodice front
        'redraw center front seam

        GetHemAllowance(HemAllowance)
        ' Must stay paired with the False call after the closure Select. An early Exit Sub placed
        ' between the two calls would skip the return call.
        TakePartClosureNumbers(True)

        ' Closure codes not listed in any Case below draw nothing; only the paired
        ' TakePartClosureNumbers calls run.
        Select Case udtStyle.UClosure
            Case 0, 5                 'clasp and button
                Select Case udtStyle.FNeckline
                    ' These neckline codes get the hem corner at CfHem; every other neckline takes
                    ' the centre-front line branch below.
                    Case 9, 10, 15, 18, 38, 42, 43, 46, 47, 52, 55
                        Select Case udtStyleText.UStyle
                            ' Cropped styles end above the hem, so no hem corner is drawn for
                            ' them.
                            Case "Crop Top", "Cropped"

                            Case Else
                                'draw front seam allowances at the hem
                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                'draw front seam allowances between the centerfront and seam line
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                        End Select
                    Case Else
                        ' Garment type 1 skips the centre-front lines entirely for these
                        ' necklines.
                        If giGarmentType <> 1 Then    'not Skirts

                            Select Case udtStyleText.UStyle
                                ' Curved Yokes draw nothing here.
                                Case "Curved Yokes"

                                Case Else
                                    Select Case udtStyleText.LStyle
                                        ' A front inset panel uses a plain seam allowance instead
                                        ' of the hem allowance, so the lower CF line becomes
                                        ' SeamAll long.
                                        Case "Front Inset Panel"
                                            HemAllowance = udtSetting.SeamAll
                                    End Select
                                    ' Two short CF lines: one from the neck point SeamAll in +Y,
                                    ' one from the hem HemAllowance in -Y, both with the same X as
                                    ' their start point.
                                    dpP1.X = CfNeckPt.X
                                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                    DrawCF(CfNeckPt, dpP1)
                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawCF(CfHem, dpP1)
                            End Select
                        End If
                End Select
            ' Side-zip closures measure from FExtension as an absolute X, not from CfHem.X.
            ' Example: FExtension 1 and SeamAll 0.5 put the vertical leg at X = 1.5.
            Case 3, 17                    'side zipper ,side button/zipper
                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            ' Extended-front closures draw the horizontal leg first, from CfHem.X across the
            ' extension plus SeamAll. The vertical leg then drops at that far X, so the corner
            ' sits beyond the extension.
            Case 1, 2, 7, 8, 12    ' An etave
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            ' Three segments: the vertical leg at FExtension + SeamAll, and a horizontal at
            ' hem-allowance depth split at FExtension into CfHem.X→FExtension and
            ' FExtension→FExtension + SeamAll.
            Case 13                 ' Two side zippers
                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select
        ' Return call paired with the True call before the closure Select.
        TakePartClosureNumbers(False)

    End Sub

    ''' <summary>
    ''' Back counterpart of FinishFrontSeamAllowances, chosen by udtStyle.BClosure. Corners here
    ''' extend in -X (CbHem.X - SeamAll). Several branches leave through Exit Sub, but nothing
    ''' follows the outer Select, so they only end the routine early.
    ''' </summary>
    Friend Sub FinishBackHemAllowances(ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d, ByVal BExtension As Double)
        'follow bodice back
        'redraw center back seam


        GetHemAllowance(HemAllowance)
        'draw center back hem allowance line
        Select Case udtStyle.BClosure
            ' Clasp backs. Backs whose BDarts is 100 take the Else corner further down; all others
            ' are chosen by neckline.
            Case 0                                 'clasp
                If udtStyle.BDarts <> 100 Then      'add seams for other backs
                    Select Case udtStyle.BNeckline
                        ' These necklines get an L corner at the centre-back hem. Example: CbHem
                        ' (0, 30), SeamAll 0.625 and HemAllowance 1.5 give (-0.625, 30)-(-0.625,
                        ' 28.5) and then (-0.625, 28.5)-(0, 28.5).
                        Case 7, 14, 18
                            'draw back seam allowances at the hem
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            'draw front seam allowances between the centerback and seam line
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = CbHem.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            Exit Sub
                        Case Else
                            ' Garment type 5 never gets the neck line.
                            If giGarmentType <> 5 Then     'handle bikini separately
                                ' The short neck line is drawn only without a box pleat, without a
                                ' kick pleat, and when HemShape is not 2.
                                If udtStyle.CbBoxPleat = False And udtStyle.BKickPleat = False And udtStyle.HemShape <> 2 Then
                                    dpP1.X = CbNeckPt.X
                                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                                    ' Drawn with DrawHemlineSeam, which gives the same line and
                                    ' colour as DrawCB.
                                    DrawHemlineSeam(CbNeckPt, dpP1)
                                End If
                            End If
                            ' With no hemline treatment, the hem line depends on the box pleat and
                            ' hem shape; with any other treatment it depends only on the box
                            ' pleat.
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtStyle.CbBoxPleat = False Then
                                    Select Case udtStyle.HemShape
                                        ' Hem shapes 1, 4 and 6 lose the hem line when there is a
                                        ' kick pleat or for garment type 5; every other shape
                                        ' draws it whenever there is no box pleat.
                                        Case 1, 4, 6
                                            If udtStyle.BKickPleat = False And giGarmentType <> 5 Then
                                                dpP1.X = CbHem.X
                                                dpP1.Y = CbHem.Y - HemAllowance
                                                DrawHemlineSeam(CbHem, dpP1)
                                            End If
                                        Case Else
                                            dpP1.X = CbHem.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(CbHem, dpP1)
                                    End Select
                                End If
                            Else        'add hem allowance
                                ' Any named hemline treatment: a HemAllowance line in -Y at CB
                                ' unless a box pleat covers the centre back.
                                If udtStyle.CbBoxPleat = False Then
                                    dpP1.X = CbHem.X
                                    dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(CbHem, dpP1)
                                End If
                            End If
                            Exit Sub
                    End Select
                Else
                    ' BDarts 100 gets the same L corner as the necklines above, whatever its
                    ' neckline.
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    Exit Sub
                End If
            ' Back closures 1 to 4. A straight hem (HemShape 2) shrinks the allowance to SeamAll
            ' before any line is drawn.
            Case 1, 2, 3, 4
                If udtStyle.HemShape = 2 Then     'straight
                    HemAllowance = udtSetting.SeamAll
                End If
                Select Case giGarmentType
                    ' Garment types 3 and 5 draw nothing for these closures.
                    Case 3, 5

                    Case 1
                        Select Case udtStyleText.UStyle
                            ' Both dresses get a SeamAll-long horizontal line in -X at the hem.
                            Case "Fitting Dress", "Strapless Dress"
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y
                                DrawCB(CbHem, dpP1)
                        End Select
                        ' Fitting Dress also gets a vertical at X - SeamAll from hem height to
                        ' neck height and a closing horizontal back to CbNeckPt, outlining a
                        ' SeamAll-wide strip along the CB.
                        If udtStyleText.UStyle = "Fitting Dress" Then
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbNeckPt.Y
                            DrawCB(dpP0, dpP1)
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbNeckPt.Y
                            DrawCB(dpP0, CbNeckPt)
                        End If
                    Case Else
                        Select Case udtStyleText.LStyle
                            ' Zig Zag Yoke draws nothing.
                            Case "Zig Zag Yoke"

                            Case Else
                                ' Only untreated hems get the extension corner; treated hems draw
                                ' nothing in this branch.
                                If udtStyleText.HemlineTreatment = "None" Then
                                    If udtStyle.HemShape = 2 Then     'straight
                                        HemAllowance = udtSetting.SeamAll
                                    End If
                                    ' The extension corner's X depends on the back body side.
                                    ' Example: CbNeckPt.X 0, BExtension 1.5, SeamAll 0.5 give X =
                                    ' -1.0 when giBBodySide is 1 and X = -2.0 otherwise.
                                    If giBBodySide = 1 Then
                                        dpP0.X = CbHem.X
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = dpP0.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        ' Same horizontal-then-vertical corner as the side-1
                                        ' branch, but SeamAll is subtracted, pushing the corner
                                        ' out past the extension.
                                        dpP0.X = CbHem.X
                                        dpP0.Y = CbHem.Y - HemAllowance
                                        dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                        End Select
                End Select
        End Select

    End Sub


    ''' <summary>
    ''' Sets dpOffset, the displacement used to pull a front piece clear of the others, from garment
    ''' type, lower style, yoke code and hemline sweep. dpOffset is ByRef and is written only in
    ''' matched cases, so any unmatched combination leaves the caller's value. Unless the routine
    ''' leaves through the collections branch, a final step subtracts PleatWidth + 1 from X when
    ''' SsBoxPleat is set, whatever X holds then. Example: X -7 with PleatWidth 2 becomes -10.
    ''' </summary>
    Friend Sub GetSeparatePiecesFrontOffset(ByRef dpOffset As modStructures.Point2d)

        Select Case giGarmentType
            ' Collection garment types hand the whole job to
            ' GetCollectionsSeparatePiecesFrontOffset. That routine applies its own box-pleat
            ' step, so Exit Sub keeps the step below from running twice.
            Case 16, 18, 19, 20
                Call GetCollectionsSeparatePiecesFrontOffset(dpOffset)
                Exit Sub
            ' Type 100 sets an offset only for these three lower styles; any other style leaves
            ' dpOffset untouched.
            Case 100
                Select Case udtStyleText.LStyle
                    Case "Petticoat", "Crinoline"
                        ' Grows with the hem flare. Example: HemFlare 4 gives X = -7.
                        dpOffset.X = -(3 + udtSetting.HemFlare)
                        dpOffset.Y = 0
                    Case "Hoop Skirt"
                        ' Hoop skirts get a fixed, much larger shift, independent of any
                        ' measurement.
                        dpOffset.X = -40
                        dpOffset.Y = 0
                End Select
            Case 8
                Select Case udtStyleText.LStyle
                    Case "Asymmetrical"
                        ' The only positive X shift among the fixed cases, moving the piece to +X.
                        dpOffset.X = 3
                        dpOffset.Y = 0
                    Case "Petticoat"
                        dpOffset.X = -(3 + udtSetting.HemFlare)
                        dpOffset.Y = 0
                    Case "Hoop Skirt"
                        dpOffset.X = -40
                        dpOffset.Y = 0
                    Case "Yoked"
                        Select Case udtStyle.LYoke
                            ' Yoke 7 shifts in -Y by a third of the finished length. Example:
                            ' FinLength 24 gives Y = -8.
                            Case 7
                                dpOffset.X = 0
                                dpOffset.Y = -(udtSetting.FinLength / 3)
                            ' Yoke 5 shifts by the flare width in -X and by the full finished
                            ' length in +Y.
                            Case 5
                                dpOffset.X = -(3 + udtSetting.HemFlare)
                                dpOffset.Y = udtSetting.FinLength
                            Case Else
                                ' Sweeps 1 and 3 shift 3 units; sweep 2 adds the flare. Other
                                ' sweep values leave dpOffset as it was.
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                dpOffset.X = -3
                                dpOffset.Y = 0
                            Case 2
                                dpOffset.X = -(3 + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                End Select
            ' Types 3 and 5 follow the type 8 table, except that yoke 7 moves by the whole
            ' finished length rather than a third (FinLength 24 gives Y = -24).
            Case 3, 5
                Select Case udtStyleText.LStyle
                    Case "Asymmetrical"
                        dpOffset.X = 3
                        dpOffset.Y = 0
                    Case "Yoked"
                        Select Case udtStyle.LYoke
                            Case 7
                                dpOffset.X = 0
                                dpOffset.Y = -udtSetting.FinLength
                            Case 5
                                dpOffset.X = -(3 + udtSetting.HemFlare)
                                dpOffset.Y = udtSetting.FinLength
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                dpOffset.X = -3
                                dpOffset.Y = 0
                            Case 2
                                dpOffset.X = -(3 + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                End Select
            ' All remaining garment types; type 12 differs from the rest only for Flounced.
            Case Else
                Select Case giGarmentType
                    Case 12
                        Select Case udtStyleText.LStyle
                            Case "Flounced"
                                ' A type 12 flounce moves in +X by twice the finished length and
                                ' in -Y by one length. Example: FinLength 20 gives (40, -20).
                                dpOffset.X = udtSetting.FinLength * 2
                                dpOffset.Y = -udtSetting.FinLength
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Flounced"
                                ' Other types move a flounce in -X by one length and in -Y by one
                                ' and a half. Example: FinLength 20 gives (-20, -30).
                                dpOffset.X = -udtSetting.FinLength
                                dpOffset.Y = -(udtSetting.FinLength * 1.5)
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 3
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                End Select
        End Select

        'added for back box pleats yoked
        If udtStyle.SsBoxPleat = True Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)

    End Sub

    ''' <summary>
    ''' Sets dpOffset for a back piece, mostly as a multiple of the hip figure dHipCir that GetHip
    ''' returns, plus flare, pleat or gather terms picked by garment type and style. As in the front
    ''' routine, unmatched cases leave dpOffset as passed in.
    ''' </summary>
    Friend Sub GetSeparatePiecesBackOffset(ByRef dpOffset As modStructures.Point2d)

        ' Initialised to zero so the result is defined even if GetHip leaves them unset.
        Dim dHipCir As Double = 0
        Dim dFinWidth As Double = 0


        Select Case giGarmentType
            Case 16, 18, 19, 20
                ' Exit Sub skips GetHip and both SsBoxPleat steps below;
                ' GetCollectionsSeparatePiecesBackOffset applies no box-pleat step, so these types
                ' get its offset as computed.
                Call GetCollectionsSeparatePiecesBackOffset(dpOffset)
                Exit Sub
        End Select

        ' dHipCir drives almost every offset below; dFinWidth is filled but not used in this
        ' routine.
        GetHip(dHipCir, dFinWidth)
        Select Case giGarmentType
            Case 8, 100
                ' Sweep 2 adds flare to the hip figure; any other sweep picks a multiple by lower
                ' style.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyleText.LStyle
                            Case "Gored", "Petticoat"
                                ' Two gores take four flare widths; any other count takes one and
                                ' a half. Example: dHipCir 40 and HemFlare 3 give -52 for two
                                ' gores and -44.5 otherwise.
                                If udtStyle.NumGores = 2 Then
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 4))
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 1.5))
                                    dpOffset.Y = 0
                                End If
                            Case Else
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else
                        Select Case udtStyleText.LStyle
                            ' Box pleats triple and a half the hip figure: dHipCir 40 gives X =
                            ' -140.
                            Case "Box Pleats"
                                dpOffset.X = -(dHipCir * 3.5)
                                dpOffset.Y = 0
                            Case "Slinky", "Petticoat"
                                dpOffset.X = -(dHipCir * 1.5)
                                dpOffset.Y = 0
                            Case "Scarf Hem"
                                dpOffset.X = -(dHipCir * 2.5)
                                dpOffset.Y = 0
                            Case "Gathered"
                                ' Gathered skirts scale with the gathered waist instead of the
                                ' hip. Example: SkirtGathers 2, WaistCir 28 and WaistEase 1 give
                                ' -(2 × 29 / 3) ≈ -19.33.
                                dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -dHipCir
                                dpOffset.Y = 0
                        End Select
                End Select
                'code added for back box pleats
                If udtStyle.SsBoxPleat = True Then
                    ' Box pleats add room after the style offset: four pleat widths for gored
                    ' skirts, PleatWidth + 2 for the rest. Example: PleatWidth 2 adds -8 or -4.
                    Select Case udtStyleText.LStyle
                        Case "Gored"
                            dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
                        Case Else
                            dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
                    End Select
                End If
            Case 5
                ' Every FDarts value gives X = -dHipCir and Y = 0.
                Select Case udtStyle.FDarts
                    Case 1, 2, 100
                        dpOffset.X = -dHipCir
                        dpOffset.Y = 0
                    Case Else
                        dpOffset.X = -dHipCir
                        dpOffset.Y = 0
                End Select
            ' Type 3 follows the type 8 table, but adds Trouser Pleats and applies the box-pleat
            ' term only inside the Gored case.
            Case 3
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                If udtStyle.NumGores = 2 Then
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 4))
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 1.5))
                                    dpOffset.Y = 0
                                End If
                            Case Else
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                If udtStyle.NumGores = 2 Then
                                    dpOffset.X = -dHipCir
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -dHipCir
                                    dpOffset.Y = 0
                                End If
                                ' The box-pleat term for type 3 is applied only to gored skirts,
                                ' as four pleat widths.
                                If udtStyle.SsBoxPleat = True Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
                            Case "Box Pleats"
                                dpOffset.X = -(dHipCir * 3.5)
                                dpOffset.Y = 0
                            Case "Slinky"
                                dpOffset.X = -dHipCir
                                dpOffset.Y = 0
                            Case "Trouser Pleats"
                                ' Trouser pleats ignore the hip figure: PleatWidth 2 gives X = -5.
                                dpOffset.X = -(3 + udtSetting.PleatWidth)
                                dpOffset.Y = 0
                            Case "Petticoat"
                                dpOffset.X = -(dHipCir * 1.5)
                                dpOffset.Y = 0
                            Case "Scarf Hem"
                                dpOffset.X = -(dHipCir * 2.5)
                                dpOffset.Y = 0
                            Case "Gathered"
                                ' Same gathered-waist formula as the type 8 table.
                                dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -dHipCir
                                dpOffset.Y = 0
                        End Select
                End Select
            ' All other garment types use a table keyed first on hemline sweep; sweep values other
            ' than 1, 2 and 3 leave dpOffset unchanged before the box-pleat step.
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1, 3    'flare
                        ' FDarts 100 is decided by garment type alone; every other FDarts value
                        ' goes through hem shape and component tables.
                        Select Case udtStyle.FDarts
                            Case 100
                                Select Case giGarmentType
                                    ' Types 2, 4 and 7 move one and a half hip figures; every
                                    ' other type moves one.
                                    Case 2, 4, 7
                                        dpOffset.X = -(dHipCir * 1.5)
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -dHipCir
                                        dpOffset.Y = 0
                                End Select
                            Case Else
                                Select Case udtStyleText.HemShape
                                    ' A scarf hem adds a fixed 10 to the hip figure, whatever the
                                    ' component.
                                    Case "Scarf Hem"
                                        dpOffset.X = -(dHipCir + 10)
                                        dpOffset.Y = 0
                                    Case Else
                                        ' Bridal components choose by upper style; the general
                                        ' table below handles every other component.
                                        If giComponentFlag = COMPONENT_BRIDAL Then
                                            Select Case udtStyleText.UStyle
                                                Case "Classic Vest"
                                                    dpOffset.X = -dHipCir
                                                    dpOffset.Y = 0
                                                ' Capes need more room: one and a half hip figures
                                                ' for Belissima Cape, two for Cape; unlisted bridal
                                                ' styles get the hip figure plus 3.
                                                Case "Belissima Cape"
                                                    dpOffset.X = -(dHipCir * 1.5)
                                                    dpOffset.Y = 0
                                                Case "Cape"
                                                    dpOffset.X = -(dHipCir * 2)
                                                    dpOffset.Y = 0
                                                Case Else
                                                    dpOffset.X = -(dHipCir + 3)
                                                    dpOffset.Y = 0
                                            End Select
                                        Else
                                            ' Slant Seam and Cape move two hip figures; other
                                            ' styles move one, whatever FDarts holds.
                                            Select Case udtStyleText.UStyle
                                                Case "Slant Seam", "Cape"
                                                    dpOffset.X = -(dHipCir * 2)
                                                    dpOffset.Y = 0
                                                Case Else
                                                    Select Case udtStyle.FDarts
                                                        Case 1, 2, 100
                                                            dpOffset.X = -dHipCir
                                                            dpOffset.Y = 0
                                                        Case Else
                                                            dpOffset.X = -dHipCir
                                                            dpOffset.Y = 0
                                                    End Select
                                            End Select
                                        End If
                                End Select
                        End Select
                    ' Sweep 2 adds the hem flare, weighted 1.5 for FDarts 1, 2 and 100. Example:
                    ' dHipCir 40 and HemFlare 2 give -43 or -42.
                    Case 2                 'box pleats
                        Select Case udtStyle.FDarts
                            Case 1, 2, 100
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare * 1.5)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                End Select
                'code added for back box pleats yoked
                If udtStyle.SsBoxPleat = True Then
                    ' The box-pleat term here is keyed on BDarts: four pleat widths for 1, 2 and
                    ' 100, PleatWidth + 2 otherwise.
                    Select Case udtStyle.BDarts
                        Case 1, 2, 100
                            dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
                        Case Else
                            dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
                    End Select
                End If
        End Select

    End Sub


    ''' <summary>
    ''' Aligns every entity on one layer by handing the four points to AlignSelectedBP. The
    ''' surrounding calls are the shared layer-operation bracket that the move, seam, flip, scale
    ''' and relayer routines below also use.
    ''' </summary>
    Friend Sub AlignPieces(ByVal lLayerNum As Integer, ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d,
                           ByVal dpP2 As modStructures.Point2d, ByVal dpP3 As modStructures.Point2d)
        ' Any exception is reported through GeneralError and not rethrown, so the caller carries
        ' on.
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            ' Clears the selection first, so SelectAll below starts from nothing and only the
            ' layer's entities end up selected.
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            ' Filters on the layer alone (ANY for the other three criteria), so SelectAll picks up
            ' just that layer.
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            ' When SelectAll reports nothing selected, the align is skipped and only the cleanup
            ' runs.
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)
            End If
            ' Clears and deactivates the filter so that later selections are not limited to this
            ' layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            ' Turns preview back on; it was switched off at the start of the bracket.
            gActiveCAD.SetPreviewMode(True)

        Catch excp As Exception
            ' The method name is read by reflection so the error report names this routine.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Builds seam allowance around the entities of one colour on one layer. It uses
    ''' udtSetting.SeamAll as the width, puts the result on the same layer in colSeams, and mitres
    ''' corners unless Mitre is False.
    ''' </summary>
    Friend Sub AddSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As Color, Optional ByVal Mitre As Boolean = True)
        Try
            ' Allowance goes on the source layer, not a separate seam layer.
            Dim SeamLayer As Integer = lLayerNum
            Dim SeamColor As Color = modLayerConstants.colSeams
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            ' Unlike the other layer operations, this filter also matches lLayerColor, so entities
            ' of other colours on the layer get no allowance.
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, lLayerColor, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            ' The allowance colour and layer must be set before
            ' CreateSeamAllowanceWithAreaFromSelected, which is what uses them.
            gActiveCAD.SetSeamAllowanceColor(SeamColor)
            gActiveCAD.SetSeamAllowanceLayer(SeamLayer)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                ' Only the selected, filtered entities get an allowance; nothing happens when
                ' SelectAll selected nothing.
                gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Moves every entity on a layer by the vector from MovePt1 to MovePt2 through MoveSelectedBP.
    ''' </summary>
    Friend Sub MoveSelectedPiece(ByVal lLayerNum As Integer, ByVal MovePt1 As modStructures.Point2d, ByVal MovePt2 As modStructures.Point2d)
        Try
            ' This bracket does not switch preview off first, but it does switch it on at the end.
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            ' Gated on IsAnythingSelected rather than the SelectAll result.
            If gActiveCAD.IsAnythingSelected() = True Then
                Call MoveSelectedBP(MovePt1, MovePt2)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Moves every entity on a layer by MovePt, taking ZeroPt as the base point so MovePt works as
    ''' the displacement. TestRectangle uses it to shift a layer by (-25, 0).
    ''' </summary>
    Friend Sub SeparatePieces(ByVal lLayerNum As Integer, ByVal MovePt As modStructures.Point2d)
        ' Freshly constructed and never changed; used only as the base point of the move.
        Dim ZeroPt As New modStructures.Point2d
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected() = True Then
                Call MoveSelectedBP(ZeroPt, MovePt)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            ' For these two layers the applied move is also stored in gdSloperXOffset and
            ' gdSloperYOffset, overwriting any earlier values; all other layers leave those
            ' globals alone.
            If lLayerNum = 104 Or lLayerNum = 112 Then
                'adjust constant upper back slopes at side seam
                gdSloperXOffset = MovePt.X
                gdSloperYOffset = MovePt.Y
            End If
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Sets the line type of the entity held in glEHandle0, not of the most recently drawn entity.
    ''' </summary>
    Friend Sub SetLineType(ByVal lLineType As Integer)
        gActiveCAD.SetCurrentEntity(glEHandle0)
        gActiveCAD.SetLineType(glEHandle0, lLineType)
    End Sub

    ''' <summary>
    ''' Adds one line from dpP0 to dpP1 and recolours it to colMarking. Most helpers below repeat
    ''' this add, Last, SetCurrentEntity, SetColor sequence and differ only in entity kind, colour
    ''' or line type.
    ''' </summary>
    Friend Sub DrawMarkings(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)
        ' Last returns the newest entity in the drawing, so it must run straight after AddLineBP;
        ' any entity added in between would be recoloured instead.
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            ' When Last fails the line stays in the active drawing colour.
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Three-point arc in colMarking; DrawBackKneeline passes start, a point bowed off the
    ''' midpoint, and end.
    ''' </summary>
    Friend Sub DrawArcMarkings(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dpP2 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY

        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Same line and colour as DrawMarkings; kept as a separate entry point for notches.
    ''' </summary>
    Friend Sub DrawNotch(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Same line and colour as DrawMarkings, used for waistlines.
    ''' </summary>
    Friend Sub DrawWaistline(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Every listed DartType and PieceType pair adds the same straight line in colMarking.
    ''' </summary>
    Friend Sub DrawDartLegNew(ByVal DartPoint As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal DartType As Integer, ByVal PieceType As Integer)

        Dim eHandle As Long = NULL_ENTITY

        ' With a DartType or PieceType outside these cases no line is added, and the recolour
        ' below then applies to whichever entity Last returns.
        Select Case DartType
            Case STRAIGHT_DART
                Select Case PieceType
                    Case FRONT_PIECE
                        Call AddLineBP(DartPoint, dpP1)
                    Case BACK_PIECE
                        Call AddLineBP(DartPoint, dpP1)
                End Select
            Case CURVED_DART
                Select Case PieceType
                    Case FRONT_PIECE
                        Call AddLineBP(DartPoint, dpP1)
                    Case BACK_PIECE
                        Call AddLineBP(DartPoint, dpP1)
                End Select
        End Select

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Arc through three points in colMarking, for upper dart legs that curve.
    ''' </summary>
    Friend Sub DrawCurvedUpperDartLeg(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dpP2 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Like DrawMarkings, but the leg takes modStructures.colDartLeg rather than the marking
    ''' colour.
    ''' </summary>
    Friend Sub DrawDartLeg(ByVal DartPoint As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            ' Dart legs, waist dart legs, dart centres and boning centres share colDartLeg; other
            ' markings use colMarking.
            gActiveCAD.SetColor(eHandle, modStructures.colDartLeg)
        End If
    End Sub

    ''' <summary>
    ''' Line in colMarking for a waist pleat.
    ''' </summary>
    Friend Sub DrawWaistPleat(ByVal DartPoint As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Same as DrawDartLeg: a line in colDartLeg.
    ''' </summary>
    Friend Sub DrawWaistDartLeg(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modStructures.colDartLeg)
        End If
    End Sub

    ''' <summary>
    ''' Dart centre line, also in colDartLeg; DrawCenterBackDarts pairs it with two DrawDartLeg
    ''' calls.
    ''' </summary>
    Friend Sub DrawDartCenter(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modStructures.colDartLeg)
        End If

    End Sub

    ''' <summary>
    ''' Pleat centre line in colMarking, then given the ltPleatCenter line type to set it apart from
    ''' plain markings.
    ''' </summary>
    Friend Sub DrawPleatCenter(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)


        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
            ' Line type is applied only when Last succeeded, the same as the colour.
            gActiveCAD.SetLineType(eHandle, modConstants.ltPleatCenter)
        End If

    End Sub

    ''' <summary>
    ''' Centre-front line in colMarking.
    ''' </summary>
    Friend Sub DrawCF(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Centre-back line in colMarking; FinishBackHemAllowances uses it for the Fitting Dress strip.
    ''' </summary>
    Friend Sub DrawCB(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Hemline in colMarking; the side-vent routines call it only for untreated hems.
    ''' </summary>
    Friend Sub DrawHemline(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)


        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Curved hemline drawn as a three-point arc in colMarking.
    ''' </summary>
    Friend Sub DrawHemlineCurve(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dpP2 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Workhorse of the Finish routines and the kick pleat and vent routines: a straight allowance
    ''' line in colMarking.
    ''' </summary>
    Friend Sub DrawHemlineSeam(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Curved allowance line drawn as a three-point arc in colMarking.
    ''' </summary>
    Friend Sub DrawHemlineSeamCurve(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dpP2 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY


        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Grainline: a colMarking line with an arrowhead at each end in colGrainline.
    ''' </summary>
    Friend Sub DrawGrainline(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY


        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
            ' Arrowheads are drawn only when the line itself was found, so a failed Last leaves a
            ' bare line.
            Call DrawGrainlineArrows(dpP0, dpP1, modStructures.colGrainline)
        End If

    End Sub

    ''' <summary>
    ''' Draws a bias grainline of the same length as dpP0→dpP1, with both ends rebuilt about its
    ''' midpoint at -dAngle. The line is tagged with SetBiasLineXData rather than recoloured, then
    ''' given arrowheads.
    ''' </summary>
    Friend Sub DrawBiasGrainline(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dAngle As Double)

        Dim eHandle As Long = NULL_ENTITY
        Dim dLineLength As Double
        Dim MidPt As New modStructures.Point2d

        ' Length and midpoint are taken from the original points, before they are overwritten
        ' below.
        dLineLength = LineLength(dpP0, dpP1)
        LocateMid(dpP0, dpP1, MidPt)
        ' Each end is recomputed with LinePt from the midpoint at half the original length, so the
        ' line keeps its length and centre.
        LinePt(MidPt, dpP0, dLineLength / 2, -dAngle, dpP0)
        LinePt(MidPt, dpP1, dLineLength / 2, -dAngle, dpP1)
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            ' No SetColor call, so the line keeps the active drawing colour; only the arrows get
            ' colGrainline.
            Call SetBiasLineXData(eHandle)
            Call DrawGrainlineArrows(dpP0, dpP1, modStructures.colGrainline)
        End If


    End Sub
    ''' <summary>
    ''' Draws an arrowhead at each end of dpP0→dpP1 as two short barbs in LayerColor. Each barb is
    ''' recoloured with the same Last sequence used by the single-line helpers.
    ''' </summary>
    Friend Sub DrawGrainlineArrows(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal LayerColor As Color)

        Dim eHandle As Long = NULL_ENTITY
        Dim ptArrowPt, ptMoveOn, DrawGrainPtA, DrawGrainPtB As modStructures.Point2d
        ' defAngle is never assigned and stays 0 on every call.
        Dim defAngle As Double

        ' ptArrowPt is found at position defAngle along dpP0→dpP1 and ptMoveOn 0.25 further, so
        ' the tip sits at the line's end and the barbs lean back into the line.
        Locate(dpP0, dpP1, defAngle, ptArrowPt)
        Locate(dpP0, dpP1, defAngle + 0.25, ptMoveOn)
        ' Two barbs of length 0.25, turned +gd45Angle and -gd45Angle off the tip-to-ptMoveOn
        ' direction, form the head.
        LinePt(ptArrowPt, ptMoveOn, 0.25, gd45Angle, DrawGrainPtA)
        LinePt(ptArrowPt, ptMoveOn, 0.25, -gd45Angle, DrawGrainPtB)
        Call AddLineBP(ptArrowPt, DrawGrainPtA)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, LayerColor)
        End If

        Call AddLineBP(ptArrowPt, DrawGrainPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, LayerColor)
        End If

        ' Same construction from the dpP1 end, with the line reversed so the second head points
        ' the other way.
        Locate(dpP1, dpP0, defAngle, ptArrowPt)
        Locate(dpP1, dpP0, defAngle + 0.25, ptMoveOn)

        LinePt(ptArrowPt, ptMoveOn, 0.25, gd45Angle, DrawGrainPtA)
        LinePt(ptArrowPt, ptMoveOn, 0.25, -gd45Angle, DrawGrainPtB)

        Call AddLineBP(ptArrowPt, DrawGrainPtA)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, LayerColor)
        End If

        Call AddLineBP(ptArrowPt, DrawGrainPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, LayerColor)
        End If


    End Sub

    ''' <summary>
    ''' Circle centred on dpP0; AddCircleBP takes a point on the circle as the second argument, so
    ''' the radius is the distance to dpP1.
    ''' </summary>
    Friend Sub DrawCircleMarking(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY

        ' The circle marking helpers differ only in how far below the centre that second point is.
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Fixed-size circle of radius 0.125 centred on dpP0.
    ''' </summary>
    Friend Sub CircleMarking(ByVal dpP0 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim dpP1 As New modStructures.Point2d

        dpP1.X = dpP0.X
        ' The point 0.125 in -Y sets the radius; DrawDOGS and DrawSloperBustPt use the same size.
        dpP1.Y = dpP0.Y - 0.125
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Smaller circle, radius 0.06, used for ease marks.
    ''' </summary>
    Friend Sub EaseCircleMarking(ByVal dpP0 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim dpP1 As New modStructures.Point2d

        dpP1.X = dpP0.X
        ' 0.06 is the radius; FilledEaseCircleMarking uses the same value.
        dpP1.Y = dpP0.Y - 0.06
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Radius-0.06 ease circle with a cross through its centre; the three entities are recoloured
    ''' one at a time.
    ''' </summary>
    Friend Sub FilledEaseCircleMarking(ByVal CenterPt As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim SmallCircleTop As New modStructures.Point2d
        Dim EaseDotPt As New modStructures.Point2d

        SmallCircleTop.X = CenterPt.X
        SmallCircleTop.Y = CenterPt.Y - 0.06
        Call AddCircleBP(CenterPt, SmallCircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' Horizontal bar across the full diameter, from X - 0.06 to X + 0.06; SmallCircleTop is
        ' reused here as a line end.
        EaseDotPt.X = CenterPt.X - 0.06
        EaseDotPt.Y = CenterPt.Y
        SmallCircleTop.X = CenterPt.X + 0.06
        SmallCircleTop.Y = CenterPt.Y
        Call AddLineBP(EaseDotPt, SmallCircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' Vertical bar across the full diameter, completing the cross.
        EaseDotPt.X = CenterPt.X
        EaseDotPt.Y = CenterPt.Y + 0.06
        SmallCircleTop.X = CenterPt.X
        SmallCircleTop.Y = CenterPt.Y - 0.06
        Call AddLineBP(EaseDotPt, SmallCircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Outline of a 0.12 × 0.12 square centred on CenterPt, drawn as four separate lines (top,
    ''' left, right, bottom).
    ''' </summary>
    Friend Sub EaseRectangleMarking(ByVal CenterPt As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim RectPtA, RectPtB As New modStructures.Point2d

        ' Each corner is ±0.06 from the centre, matching the ease circle's radius.
        RectPtA.X = CenterPt.X - 0.06
        RectPtA.Y = CenterPt.Y + 0.06
        RectPtB.X = CenterPt.X + 0.06
        RectPtB.Y = CenterPt.Y + 0.06
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.06
        RectPtA.Y = CenterPt.Y + 0.06
        RectPtB.X = CenterPt.X - 0.06
        RectPtB.Y = CenterPt.Y - 0.06
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.06
        RectPtA.Y = CenterPt.Y + 0.06
        RectPtB.X = CenterPt.X + 0.06
        RectPtB.Y = CenterPt.Y - 0.06
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.06
        RectPtA.Y = CenterPt.Y - 0.06
        RectPtB.X = CenterPt.X + 0.06
        RectPtB.Y = CenterPt.Y - 0.06
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub


    ''' <summary>
    ''' Radius-0.125 circle with a full-diameter cross: three entities, all in colMarking.
    ''' </summary>
    Friend Sub FilledCircleMarking(ByVal CenterPt As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim SmallCircleTop As New modStructures.Point2d
        Dim RectPtA, RectPtB As New modStructures.Point2d

        SmallCircleTop.X = CenterPt.X
        SmallCircleTop.Y = CenterPt.Y - 0.125
        Call AddCircleBP(CenterPt, SmallCircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' Horizontal bar from X - 0.125 to X + 0.125; the vertical bar follows.
        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' X mark: two diagonals of the 0.25 square centred on CenterPt.
    ''' </summary>
    Friend Sub DrawXMarking(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim CircleTop As New modStructures.Point2d
        Dim LineStart As New modStructures.Point2d

        ' First diagonal from the (-X, -Y) corner to the (+X, +Y) corner; CircleTop is only a line
        ' end here.
        LineStart.X = CenterPt.X - 0.125
        LineStart.Y = CenterPt.Y - 0.125
        CircleTop.X = CenterPt.X + 0.125
        CircleTop.Y = CenterPt.Y + 0.125
        Call AddLineBP(LineStart, CircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' Second diagonal from the (+X, -Y) corner to the (-X, +Y) corner.
        LineStart.X = CenterPt.X + 0.125
        LineStart.Y = CenterPt.Y - 0.125
        CircleTop.X = CenterPt.X - 0.125
        CircleTop.Y = CenterPt.Y + 0.125
        Call AddLineBP(LineStart, CircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Outline of a 0.25 square centred on CenterPt, drawn as four lines.
    ''' </summary>
    Friend Sub RectangleMarking(ByVal CenterPt As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim RectPtA, RectPtB As New modStructures.Point2d

        ' Edges in turn: the +Y edge, the -X edge, the +X edge, the -Y edge, each ±0.125 from the
        ' centre.
        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y + 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X - 0.125
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.125
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y - 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Adds a 2 × 2 square labelled "Print Test" and "2 in (5 cm)" to layer 214 beside the existing
    ''' drawing, then turns that layer into a block. It runs only once per drawing, since a layer
    ''' 214 that already holds data skips everything.
    ''' </summary>
    Friend Sub PrintRectangle()

        Dim nptOrigin, RectPtA, RectPtB, MinPt, MaxPt As New modStructures.Point2d

        ' The guard makes repeat calls do nothing once the test square exists.
        If gActiveCAD.GetLayerHasData(214) = False Then
            'blockify
            gActiveCAD.SetLayer(ACTIVE, 214)
            ' Sets the active layer and colour, so the lines and text below land on layer 214 in
            ' colMarking with no per-entity recolour.
            gActiveCAD.SetColor(ACTIVE, modLayerConstants.colMarking)
            ' On an empty drawing nptOrigin keeps its freshly constructed value and the square is
            ' drawn there.
            If gActiveCAD.IsDrawingEmpty = False Then
                bReturnVal = gActiveCAD.SelectAll()
                If bReturnVal = True Then
                    gActiveCAD.ZoomSelectedTool()
                    GetCurrentZoomBP(MinPt, MaxPt)
                    ' Places the square's centre 1 unit past the right edge of the selected
                    ' extents, at Y = 0. With half-width 1 its left edge touches that extent.
                    nptOrigin.X = MaxPt.X + 1
                    nptOrigin.Y = 0
                End If
            End If

            ' Corners are ±1 from nptOrigin, so each side is 2 units, the length the label states.
            RectPtA.X = nptOrigin.X - 1
            RectPtA.Y = nptOrigin.Y + 1
            RectPtB.X = nptOrigin.X + 1
            RectPtB.Y = nptOrigin.Y + 1
            Call AddLineBP(RectPtA, RectPtB)

            RectPtA.X = nptOrigin.X - 1
            RectPtA.Y = nptOrigin.Y + 1
            RectPtB.X = nptOrigin.X - 1
            RectPtB.Y = nptOrigin.Y - 1
            Call AddLineBP(RectPtA, RectPtB)


            RectPtA.X = nptOrigin.X + 1
            RectPtA.Y = nptOrigin.Y + 1
            RectPtB.X = nptOrigin.X + 1
            RectPtB.Y = nptOrigin.Y - 1
            Call AddLineBP(RectPtA, RectPtB)


            RectPtA.X = nptOrigin.X - 1
            RectPtA.Y = nptOrigin.Y - 1
            RectPtB.X = nptOrigin.X + 1
            RectPtB.Y = nptOrigin.Y - 1
            Call AddLineBP(RectPtA, RectPtB)

            ' Both labels start 0.5 in -X of the centre; the second sits 0.25 lower in Y.
            RectPtA.X = nptOrigin.X - 0.5
            RectPtA.Y = nptOrigin.Y

            ' Writes through the global gsPieceName, which is left holding the second label
            ' afterwards.
            gsPieceName = "Print Test"
            AddText(RectPtA, gsPieceName, 0, udtText.TextHeight)
            RectPtA.Y = nptOrigin.Y - 0.25
            gsPieceName = "2 in (5 cm)"
            AddText(RectPtA, gsPieceName, 0, udtText.TextHeight)

            ' Clears the SelectAll selection and restores the full view changed by
            ' ZoomSelectedTool before the layer is blocked.
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            Call BlockLayer(214, gActiveCAD)

        End If

    End Sub

    ''' <summary>
    ''' 0.25 square outline with both diagonals, six lines in all.
    ''' </summary>
    Friend Sub FilledRectangleMarking(ByVal CenterPt As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim RectPtA, RectPtB As New modStructures.Point2d


        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y + 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X - 0.125
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.125
        RectPtA.Y = CenterPt.Y + 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y - 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' The two diagonals that mark the square as filled; the outline above is
        ' RectangleMarking's.
        RectPtA.X = CenterPt.X - 0.125
        RectPtA.Y = CenterPt.Y - 0.125
        RectPtB.X = CenterPt.X + 0.125
        RectPtB.Y = CenterPt.Y + 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.125
        RectPtA.Y = CenterPt.Y - 0.125
        RectPtB.X = CenterPt.X - 0.125
        RectPtB.Y = CenterPt.Y + 0.125
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Diamond with both of its diagonals, drawn through DrawMarkings. Each DrawMarkings call does
    ''' its own add-and-recolour, so no handle is handled here.
    ''' </summary>
    Friend Sub DrawDiamondMarking(ByVal CenterPt As modStructures.Point2d)

        Dim DiamondPtA, DiamondPtB As New modStructures.Point2d

        ' Vertices lie 0.125 from CenterPt along ±X and ±Y; the first four calls draw the edges.
        DiamondPtA.X = CenterPt.X
        DiamondPtA.Y = CenterPt.Y + 0.125
        DiamondPtB.X = CenterPt.X - 0.125
        DiamondPtB.Y = CenterPt.Y
        Call DrawMarkings(DiamondPtA, DiamondPtB)

        DiamondPtA.X = CenterPt.X
        DiamondPtA.Y = CenterPt.Y + 0.125
        DiamondPtB.X = CenterPt.X + 0.125
        DiamondPtB.Y = CenterPt.Y
        Call DrawMarkings(DiamondPtA, DiamondPtB)

        DiamondPtA.X = CenterPt.X
        DiamondPtA.Y = CenterPt.Y - 0.125
        DiamondPtB.X = CenterPt.X - 0.125
        DiamondPtB.Y = CenterPt.Y
        Call DrawMarkings(DiamondPtA, DiamondPtB)

        DiamondPtA.X = CenterPt.X
        DiamondPtA.Y = CenterPt.Y - 0.125
        DiamondPtB.X = CenterPt.X + 0.125
        DiamondPtB.Y = CenterPt.Y
        Call DrawMarkings(DiamondPtA, DiamondPtB)

        ' Vertical and horizontal diagonals through the centre.
        DiamondPtA.X = CenterPt.X
        DiamondPtA.Y = CenterPt.Y - 0.125
        DiamondPtB.X = CenterPt.X
        DiamondPtB.Y = CenterPt.Y + 0.125
        Call DrawMarkings(DiamondPtA, DiamondPtB)

        DiamondPtA.X = CenterPt.X - 0.125
        DiamondPtA.Y = CenterPt.Y
        DiamondPtB.X = CenterPt.X + 0.125
        DiamondPtB.Y = CenterPt.Y
        Call DrawMarkings(DiamondPtA, DiamondPtB)

    End Sub

    ''' <summary>
    ''' Triangle with its apex 0.125 in +Y from CenterPt and a 0.25-wide base 0.125 in -Y.
    ''' </summary>
    Friend Sub DrawTriangleMarking(ByVal CenterPt As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY
        Dim TrianglePtA, TrianglePtB As New modStructures.Point2d

        ' Edge from the apex to the -X base corner.
        TrianglePtA.X = CenterPt.X
        TrianglePtA.Y = CenterPt.Y + 0.125
        TrianglePtB.X = CenterPt.X - 0.125
        TrianglePtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(TrianglePtA, TrianglePtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        TrianglePtA.X = CenterPt.X
        TrianglePtA.Y = CenterPt.Y + 0.125
        TrianglePtB.X = CenterPt.X + 0.125
        TrianglePtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(TrianglePtA, TrianglePtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' Base edge joining the two lower corners.
        TrianglePtA.X = CenterPt.X - 0.125
        TrianglePtA.Y = CenterPt.Y - 0.125
        TrianglePtB.X = CenterPt.X + 0.125
        TrianglePtB.Y = CenterPt.Y - 0.125
        Call AddLineBP(TrianglePtA, TrianglePtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Outlines a front kick pleat with three allowance lines: across at the pleat top, down the
    ''' pleat's far edge, and back across below the hem. It draws on whatever layer is active.
    ''' Example: FinLength 25, KickPleatHeight 7, PleatWidth 2, SeamAll 0.625, HemWidth 1.5,
    ''' CfExtension 0 give top Y 32 and bottom Y 23.5, with X running from 0.625 to 2.
    ''' </summary>
    Friend Sub DrawFrontKickPleat(ByVal FinLength As Double)

        Dim KickPleatTop, dpP1 As New modStructures.Point2d
        Dim KickPleatHeight, Width As Double

        KickPleatHeight = udtSetting.KickPleatHeight
        ' A zero seam allowance drops the hem-width term, so the pleat's lower end sits at
        ' FinLength - CfExtension.
        If udtSetting.SeamAll > 0 Then
            Width = udtSetting.HemWidth
        Else
            Width = 0
        End If

        ' Top edge at FinLength + KickPleatHeight, from the seam allowance out to the pleat width.
        KickPleatTop.X = udtSetting.SeamAll
        KickPleatTop.Y = FinLength + KickPleatHeight
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + KickPleatHeight
        DrawHemlineSeam(KickPleatTop, dpP1)

        ' Far edge at X = PleatWidth, from below the hem up to the pleat top.
        KickPleatTop.X = udtSetting.PleatWidth
        KickPleatTop.Y = FinLength - Width - udtSetting.CfExtension
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + KickPleatHeight
        DrawHemlineSeam(KickPleatTop, dpP1)

        ' Bottom edge back to the seam allowance, at the same depth as the far edge's lower end.
        KickPleatTop.X = udtSetting.PleatWidth
        KickPleatTop.Y = FinLength - Width - udtSetting.CfExtension
        dpP1.X = udtSetting.SeamAll
        dpP1.Y = FinLength - Width - udtSetting.CfExtension
        DrawHemlineSeam(KickPleatTop, dpP1)

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawFrontKickPleat, drawn in -X beyond gdBodyWidth on the layer picked
    ''' by garment type. It adds a fourth line down the seam-allowance edge.
    ''' </summary>
    Friend Sub DrawBackKickPleat(ByVal FinLength As Double)

        Dim KickPleatTopPt, dpP1 As New modStructures.Point2d
        Dim KickPleatHeight, KickPleatWidth As Double

        ' Only these garment types change the active layer; any other type draws on the layer
        ' already active.
        Select Case giGarmentType
            Case 2, 4, 7
                gActiveCAD.SetLayer(ACTIVE, LAYER_UBACK)
                gActiveCAD.SetColor(ACTIVE, colUBack)
            Case 3, 8
                gActiveCAD.SetLayer(ACTIVE, LAYER_LBACK)
                gActiveCAD.SetColor(ACTIVE, colLBack)
        End Select
        KickPleatHeight = udtSetting.KickPleatHeight
        ' A zero seam allowance drops the hem-width term, as on the front.
        If udtSetting.SeamAll > 0 Then
            KickPleatWidth = udtSetting.HemWidth
        Else
            KickPleatWidth = 0
        End If
        ' CbBackStyle 2 starts the top edge at the body edge; other back styles start it a seam
        ' allowance further out.
        Select Case udtStyle.CbBackStyle         'one piece back
            Case 2
                KickPleatTopPt.X = -gdBodyWidth
            Case Else     'side bodice pieces
                KickPleatTopPt.X = -(gdBodyWidth + udtSetting.SeamAll)
        End Select
        KickPleatTopPt.Y = FinLength + KickPleatHeight
        ' Example: gdBodyWidth 10 and PleatWidth 2 put the pleat's far edge at X = -12.
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + KickPleatHeight
        DrawHemlineSeam(KickPleatTopPt, dpP1)

        ' Far edge from FinLength - KickPleatWidth - CbExtension up to the pleat top.
        KickPleatTopPt.X = -(gdBodyWidth + udtSetting.PleatWidth)
        KickPleatTopPt.Y = FinLength - KickPleatWidth - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + KickPleatHeight
        DrawHemlineSeam(KickPleatTopPt, dpP1)

        KickPleatTopPt.X = -(gdBodyWidth + udtSetting.PleatWidth)
        KickPleatTopPt.Y = FinLength - KickPleatWidth - udtSetting.CbExtension
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - KickPleatWidth - udtSetting.CbExtension
        DrawHemlineSeam(KickPleatTopPt, dpP1)

        ' Extra vertical at the seam-allowance line, spanning the hem-width depth just below
        ' FinLength - CbExtension.
        KickPleatTopPt.X = -(gdBodyWidth + udtSetting.SeamAll)
        KickPleatTopPt.Y = FinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpP1.Y = FinLength - KickPleatWidth - udtSetting.CbExtension
        DrawHemlineSeam(KickPleatTopPt, dpP1)

    End Sub
    ''' <summary>
    ''' Totals the lengths of the selected lines, arcs and circles and shows the sum in the status
    ''' bar, in inches or converted units depending on the mode.
    ''' </summary>
    Friend Sub GetSelectedLengths()

        Dim eHandle As Long = NULL_ENTITY
        Dim EntCount As Long
        Dim LineLength, ArcLength As Double
        Dim CircleCirc As Double
        Dim EntKind As Long
        Dim Measurement As String
        ' Starts at zero by default and accumulates over the loop.
        Dim TotalLength As Double
        Dim nCount As Long

        ' The count is taken once up front; the loop walks exactly that many handles with
        ' FirstSelected and NextSelected.
        EntCount = gActiveCAD.GetSelectionCount()
        bReturnVal = gActiveCAD.FirstSelected(eHandle)
        For nCount = 0 To EntCount - 1
            EntKind = gActiveCAD.GetKind(eHandle)
            ' Each arm zeroes the other two lengths, so a single term per entity reaches the total
            ' and no value from an earlier entity carries over.
            Select Case EntKind
                Case KIND_LINE
                    gActiveCAD.EntityLength(eHandle, LineLength)
                    ArcLength = 0
                    CircleCirc = 0
                Case KIND_ARC
                    gActiveCAD.EntityLength(eHandle, ArcLength)
                    LineLength = 0
                    CircleCirc = 0
                Case KIND_CIRCLE
                    gActiveCAD.EntityLength(eHandle, CircleCirc)
                    LineLength = 0
                    ArcLength = 0
                ' Any other entity kind adds nothing.
                Case Else
                    LineLength = 0
                    ArcLength = 0
                    CircleCirc = 0
            End Select

            TotalLength = TotalLength + LineLength + ArcLength + CircleCirc
            ' Advances the handle for the next pass; the result is not checked.
            Call gActiveCAD.NextSelected(eHandle)
        Next

        ' Outside release mode the total is shown in inches, with the converted figure added for
        ' metric users. Example: a total of 10 with dUnits 2.54 shows "10 in" followed by the
        ' rounded 25.4 and sUnitsAbr.
        If gbReleaseMode = False Then
            Measurement = RoundNum(TotalLength).ToString & " in"
            If udtGlobal.iUnits = METRIC Then
                Measurement = Measurement & " " & RoundNum(TotalLength * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
            End If
        Else
            ' Release mode shows only the converted figure, using dUnits and sUnitsAbr whatever
            ' the unit setting.
            Measurement = RoundNum(TotalLength * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
        End If

        ' Writes straight to the main form's status caption, replacing whatever was shown.
        frmMain.sbShowMeas.Caption = Measurement

    End Sub
    ''' <summary>
    ''' Shows the name of the first selected symbol on the front drawing in the status bar. With
    ''' no symbol selected, the caption keeps its previous text.
    ''' </summary>
    Friend Sub GetFrontSymbolName()

        ' EntKind keeps its initial value when the selection is empty, since the loop body never
        ' runs.
        Dim eHandle As Long = NULL_ENTITY
        Dim EntCount As Long
        Dim EntKind As Long
        Dim nCount As Long
        Dim FSymbol As String = ""

        ' Works on gsDrawFrontCAD rather than gActiveCAD.
        EntCount = gsDrawFrontCAD.GetSelectionCount()
        bReturnVal = gsDrawFrontCAD.FirstSelected(eHandle)
        For nCount = 0 To EntCount - 1
            EntKind = gsDrawFrontCAD.GetKind(eHandle)
            If EntKind = KIND_SYMBOL Then
                FSymbol = gsDrawFrontCAD.GetSymbolName(eHandle)
                ' Stops at the first symbol, so EntKind still holds KIND_SYMBOL when tested below.
                Exit For
            End If
            Call gsDrawFrontCAD.NextSelected(eHandle)
        Next
        ' If no symbol was found, EntKind holds the last kind examined and the caption is left
        ' alone.
        If EntKind = KIND_SYMBOL Then
            frmMain.sbShowMeas.Caption = FSymbol
        End If

    End Sub

    ''' <summary>
    ''' Back-drawing counterpart of GetFrontSymbolName, on gsDrawBackCAD.
    ''' </summary>
    Friend Sub GetBackSymbolName()

        Dim eHandle As Long = NULL_ENTITY
        Dim EntCount As Long
        Dim EntKind As Long
        Dim nCount As Long
        Dim sbSymbol As String = ""

        ' Same walk as GetFrontSymbolName, on gsDrawBackCAD; only the first selected symbol
        ' counts.
        EntCount = gsDrawBackCAD.GetSelectionCount()
        bReturnVal = gsDrawBackCAD.FirstSelected(eHandle)
        For nCount = 0 To EntCount - 1
            EntKind = gsDrawBackCAD.GetKind(eHandle)
            If EntKind = KIND_SYMBOL Then
                sbSymbol = gsDrawBackCAD.GetSymbolName(eHandle)
                Exit For
            End If
            Call gsDrawBackCAD.NextSelected(eHandle)
        Next
        ' When the last kind examined is not a symbol, the caption keeps its previous text.
        If EntKind = KIND_SYMBOL Then
            frmMain.sbShowMeas.Caption = sbSymbol
        End If

    End Sub

    ''' <summary>
    ''' Mirrors every entity on a layer across a vertical axis through the centre of their extents,
    ''' so the piece flips left to right in place.
    ''' </summary>
    Friend Sub FlipSelected(ByVal lLayerNum As Integer)

        Dim ZoomMinPt, ZoomMaxPt As New modStructures.Point2d
        Dim ZoomPt, MirrorPt As New modStructures.Point2d
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                ' Zooms to the selection so GetCurrentZoomBP returns its extents; the view is
                ' restored with ZoomPreviousTool afterwards.
                gActiveCAD.ZoomSelectedTool()
                GetCurrentZoomBP(ZoomMinPt, ZoomMaxPt)
                ' Centre of the extents. Example: X 2 to 10 and Y 0 to 20 give ZoomPt (6, 10).
                ZoomPt.X = ZoomMinPt.X + ((ZoomMaxPt.X - ZoomMinPt.X) / 2)
                ZoomPt.Y = ZoomMinPt.Y + ((ZoomMaxPt.Y - ZoomMinPt.Y) / 2)
                MirrorPt.X = ZoomPt.X
                MirrorPt.Y = ZoomPt.Y + 1
                ' MirrorPt sits 1 in +Y of ZoomPt, so the axis is the vertical line X = ZoomPt.X
                ' (X = 6 in the example).
                Call MirrorSelectedBP(ZoomPt, MirrorPt, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            ' Returns to the view that was showing before the zoom to the selection.
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            ' Clears the current user tool once the flip is done.
            glCurrUserTool = 0
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub
    ''' <summary>
    ''' Mirrors the entire drawing across the vertical line through its centre, with no layer
    ''' filter. Unlike FlipSelected, it ends with ZoomAllTool rather than the previous view.
    ''' </summary>
    Friend Sub FlipVerticalForPrint()
        Dim ZoomMinPt, ZoomMaxPt As New modStructures.Point2d
        Dim ZoomPt, MirrorPt As New modStructures.Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            ' Selection goes through CADAll.SelectAll, not a layer filter, and the result is
            ' checked with IsAnythingSelected.
            Call CADAll.SelectAll()
            If gActiveCAD.IsAnythingSelected = True Then
                gActiveCAD.ZoomSelectedTool()
                GetCurrentZoomBP(ZoomMinPt, ZoomMaxPt)
                ZoomPt.X = ZoomMinPt.X + ((ZoomMaxPt.X - ZoomMinPt.X) / 2)
                ZoomPt.Y = ZoomMinPt.Y + ((ZoomMaxPt.Y - ZoomMinPt.Y) / 2)
                MirrorPt.X = ZoomPt.X
                MirrorPt.Y = ZoomPt.Y + 1
                ' Same vertical-axis mirror as FlipSelected, applied to the whole selection.
                Call MirrorSelectedBP(ZoomPt, MirrorPt, False)
            End If
            gActiveCAD.DeSelectAll()
            ' Ends on a full-drawing view.
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0

        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub
    ''' <summary>
    ''' Scales every entity on a layer through ScaleSelectedBP with dpP0 and ScalePoint, inside the
    ''' same layer bracket as the other operations.
    ''' </summary>
    Friend Sub ScaleSelectedPieces(ByVal lLayerNum As Integer, ByVal dpP0 As modStructures.Point2d, ByVal ScalePoint As modStructures.Point2d)

        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                ' Runs only when SelectAll reported a selection.
                Call ScaleSelectedBP(dpP0, ScalePoint)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            ' Ends on ZoomAllTool and makes no RedrawTool call.
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a line with a radius-0.125 circle at each end, all in colMarking.
    ''' </summary>
    Friend Sub DrawDOGS(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' CircleMarking recolours its own circle, and the Last block after it acts on that same
        ' circle.
        Call CircleMarking(dpP0)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        Call CircleMarking(dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Moves every entity on lOldLayerNum to lNewLayerNum, keeping each entity's colour. It neither
    ''' changes preview mode nor sets the active layer.
    ''' </summary>
    Friend Sub ChangeJumpsuitLayers(ByVal lOldLayerNum As Integer, ByVal lNewLayerNum As Integer)

        Dim eHandle As Long = NULL_ENTITY

        gActiveCAD.DeSelectAll()
        ' Filters on the old layer only, so SelectAll gathers just the entities to move.
        gActiveCAD.SetSelectionFilter(ACTIVE, lOldLayerNum, ANY, ANY, ANY)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        If bReturnVal = True Then
            ' Walks the selection until NextSelected fails, so the loop needs no count.
            bReturnVal = gActiveCAD.FirstSelected(eHandle)
            Do While bReturnVal = True
                ' Layer only; colours stay as they were.
                gActiveCAD.SetLayer(eHandle, lNewLayerNum)
                bReturnVal = gActiveCAD.NextSelected(eHandle)
            Loop
        End If
        gActiveCAD.ClearSelectionFilter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()

    End Sub
    ''' <summary>
    ''' Moves every entity on one layer to another and recolours it, inside the usual preview-off
    ''' bracket.
    ''' </summary>
    Friend Sub ChangeLayers(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)

        Dim eHandle As Long = NULL_ENTITY
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            ' Gated on IsAnythingSelected; the SelectAll result is stored but not used here.
            If gActiveCAD.IsAnythingSelected = True Then
                bReturnVal = gActiveCAD.FirstSelected(eHandle)
                Do While bReturnVal = True
                    gActiveCAD.SetLayer(eHandle, lNewLayer)
                    ' Every moved entity takes lNewColor, whatever colour it had before.
                    gActiveCAD.SetColor(eHandle, lNewColor)
                    bReturnVal = gActiveCAD.NextSelected(eHandle)
                Loop
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)

        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Circle of radius 0.0625, half of CircleMarking's.
    ''' </summary>
    Friend Sub SmallCircleMarking(ByVal dpP0 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim dpP1 As New modStructures.Point2d

        dpP1.X = dpP0.X
        ' 0.0625 below the centre gives the radius.
        dpP1.Y = dpP0.Y - 0.0625
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Circle of radius 0.03125, a quarter of CircleMarking's.
    ''' </summary>
    Friend Sub TinyCircleMarking(ByVal dpP0 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim dpP1 As New modStructures.Point2d

        dpP1.X = dpP0.X
        ' 0.03125 below the centre gives the radius.
        dpP1.Y = dpP0.Y - 0.03125
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Draws the same 0.25 X as DrawXMarking: two diagonals through CenterPt.
    ''' </summary>
    Friend Sub XMarking(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim CircleTop As New modStructures.Point2d
        Dim LineStart As New modStructures.Point2d

        LineStart.X = CenterPt.X - 0.125
        LineStart.Y = CenterPt.Y - 0.125
        CircleTop.X = CenterPt.X + 0.125
        CircleTop.Y = CenterPt.Y + 0.125
        Call AddLineBP(LineStart, CircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        LineStart.X = CenterPt.X + 0.125
        LineStart.Y = CenterPt.Y - 0.125
        CircleTop.X = CenterPt.X - 0.125
        CircleTop.Y = CenterPt.Y + 0.125
        Call AddLineBP(LineStart, CircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Outline of a 0.125 square, half the size of RectangleMarking, edges drawn in the same order.
    ''' </summary>
    Friend Sub SmallRectangleMarking(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim RectPtA, RectPtB As New modStructures.Point2d

        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y + 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y + 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y + 0.0625
        RectPtB.X = CenterPt.X - 0.0625
        RectPtB.Y = CenterPt.Y - 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.0625
        RectPtA.Y = CenterPt.Y + 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y - 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y - 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y - 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Notch tick of length 0.25 from CenterPt in +X.
    ''' </summary>
    Friend Sub LeftNotch(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim FourthInchPt As New modStructures.Point2d

        ' Only X changes, so the tick is horizontal.
        FourthInchPt.X = CenterPt.X + 0.25
        FourthInchPt.Y = CenterPt.Y
        Call AddLineBP(CenterPt, FourthInchPt)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)

        End If
    End Sub
    ''' <summary>
    ''' Notch tick of length 0.25 from CenterPt in -X.
    ''' </summary>
    Friend Sub RightNotch(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim FourthInchPt As New modStructures.Point2d

        FourthInchPt.X = CenterPt.X - 0.25
        FourthInchPt.Y = CenterPt.Y
        Call AddLineBP(CenterPt, FourthInchPt)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)

        End If

    End Sub
    ''' <summary>
    ''' Notch tick of length 0.25 from CenterPt in -Y.
    ''' </summary>
    Friend Sub TopNotch(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim FourthInchPt As New modStructures.Point2d

        FourthInchPt.X = CenterPt.X
        FourthInchPt.Y = CenterPt.Y - 0.25
        Call AddLineBP(CenterPt, FourthInchPt)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)

        End If

    End Sub
    ''' <summary>
    ''' Notch tick of length 0.25 from CenterPt in +Y.
    ''' </summary>
    Friend Sub BottomNotch(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim FourthInchPt As New modStructures.Point2d

        FourthInchPt.X = CenterPt.X
        FourthInchPt.Y = CenterPt.Y + 0.25
        Call AddLineBP(CenterPt, FourthInchPt)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)

        End If

    End Sub
    ''' <summary>
    ''' Eight-point star: two diagonals made with LinePt and Locate, then a horizontal and a
    ''' vertical, each 0.25 long through CenterPt.
    ''' </summary>
    Friend Sub StarMarking(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim LineStart As New modStructures.Point2d
        Dim CircleTop As New modStructures.Point2d
        Dim TopOfStar As New modStructures.Point2d
        Dim BottomOfStar As New modStructures.Point2d

        LineStart.X = CenterPt.X - 0.125
        LineStart.Y = CenterPt.Y
        CircleTop.X = CenterPt.X + 0.125
        CircleTop.Y = CenterPt.Y
        ' TopOfStar is 0.125 from the centre, turned 45 degrees off the direction toward LineStart
        ' (in -X).
        LinePt(CenterPt, LineStart, 0.125, DEG2RAD(45), TopOfStar)
        ' BottomOfStar is 0.25 from TopOfStar toward the centre, which puts it on the far side,
        ' 0.125 past the centre.
        Locate(TopOfStar, CenterPt, 0.25, BottomOfStar)
        Call AddLineBP(TopOfStar, BottomOfStar)	   'the first line
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        LineStart.X = CenterPt.X - 0.125
        LineStart.Y = CenterPt.Y
        CircleTop.X = CenterPt.X + 0.125
        CircleTop.Y = CenterPt.Y
        ' Same construction at -45 degrees for the crossing diagonal.
        LinePt(CenterPt, LineStart, 0.125, DEG2RAD(-45), TopOfStar)
        Locate(TopOfStar, CenterPt, 0.25, BottomOfStar)
        Call AddLineBP(TopOfStar, BottomOfStar)	   'the second line
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        LineStart.X = CenterPt.X - 0.125
        LineStart.Y = CenterPt.Y
        CircleTop.X = CenterPt.X + 0.125
        CircleTop.Y = CenterPt.Y
        ' Horizontal bar from X - 0.125 to X + 0.125; the vertical bar follows.
        Call AddLineBP(LineStart, CircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        LineStart.X = CenterPt.X
        LineStart.Y = CenterPt.Y + 0.125
        CircleTop.X = CenterPt.X
        CircleTop.Y = CenterPt.Y - 0.125
        Call AddLineBP(LineStart, CircleTop)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Rotates every entity on a layer about dpP0 by dAngle degrees, converting to radians for
    ''' RotateSelectedBP. Example: 90 becomes π/2. Errors are not caught here.
    ''' </summary>
    Friend Sub RotatePieces(ByVal lLayerNum As Long, ByVal dpP0 As modStructures.Point2d, ByVal dAngle As Double)
        gActiveCAD.SetPreviewMode(False)   'to undraw seams
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(ACTIVE, lLayerNum)
        gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        If gActiveCAD.IsAnythingSelected = True Then
            ' Gated on IsAnythingSelected.
            Call RotateSelectedBP(dpP0, DEG2RAD(dAngle))
        End If
        gActiveCAD.ClearSelectionFilter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)

    End Sub

    ''' <summary>
    ''' Boning centre line in colDartLeg with the pleat-centre line type.
    ''' </summary>
    Friend Sub DrawBoningCenter(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        ' The PLEAT_CENTER_LINETYPE constant, not modConstants.ltPleatCenter as DrawPleatCenter
        ' uses.
        Dim bLineType As Integer = PLEAT_CENTER_LINETYPE


        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modStructures.colDartLeg)
            gActiveCAD.SetLineType(eHandle, bLineType)
        End If
    End Sub
    ''' <summary>
    ''' Curved boning centre: a three-point arc with the same colour and line type as
    ''' DrawBoningCenter.
    ''' </summary>
    Friend Sub DrawBoningCenterCurve(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dpP2 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim bLineType As Integer = PLEAT_CENTER_LINETYPE


        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modStructures.colDartLeg)
            gActiveCAD.SetLineType(eHandle, bLineType)
        End If
    End Sub
    ''' <summary>
    ''' Marks the sloper bust point with a radius-0.125 circle placed from shell and body
    ''' measurements; BustAdj shifts it in Y.
    ''' </summary>
    Friend Sub DrawSloperBustPt(ByVal BustAdj As Double)

        Dim eHandle As Long = NULL_ENTITY
        Dim dpP0, dpP1 As New modStructures.Point2d

        ' Half the bust point span, placed in -X. Example: BustPoint 8 gives X = -4.
        dpP1.X = -udtShell.BustPoint / 2
        ' Example: Cf 14, BustDepth 10 and BustAdj 0 give Y = 14 + 2.75 - 10 = 6.75.
        dpP1.Y = udtMeas.Cf + 2.75 - udtShell.BustDepth + BustAdj
        dpP0.X = dpP1.X
        dpP0.Y = dpP1.Y - 0.125
        Call AddCircleBP(dpP1, dpP0)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Draws a front side vent or side placket: its top and far edges, a centre or fold marking,
    ''' the hem across it, and for untreated hems a corner of allowance lines. Everything is drawn
    ''' on iLayerNum in LayerColor. Nothing is drawn unless giFBodySide is 0.
    ''' </summary>
    Friend Sub DrawFrontSideVent(ByVal FinLength As Double, ByVal FSideWaist As modStructures.Point2d,
                                 ByVal FSideHip As modStructures.Point2d, ByVal FSideHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim BottomVentPt, TopVentPt, dpMidPt0, dpMidPt1 As New modStructures.Point2d
        Dim dpVent0, dpVent1, dpVent2 As New modStructures.Point2d
        Dim dVentLength, dVentWidth, dVentSeam, ButtoningAllow, dPleatWidth As Double

        ' Hem shapes 5 and 9 lower the hem point in Y by the full or half front hem depth.
        ' FSideHem is ByVal, so only this routine sees the change.
        Select Case udtStyle.HemShape
            Case 5
                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth
            Case 9
                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth / 2
        End Select

        ' All drawing depends on this body-side test; any other side returns without drawing.
        If giFBodySide = 0 Then
            ' A hemline treatment, a CF extension or a tummy adjustment limits the vent corner to
            ' the seam allowance; otherwise it takes the full hem width.
            If udtStyle.HemlineTreatment > 0 Or udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                dVentSeam = udtSetting.SeamAll
            Else
                dVentSeam = udtSetting.HemWidth
            End If
            If udtStyleText.UStyle = "Side Placket" Then
                ' A side placket is two button widths plus 3/8 plus the seam allowance. Example:
                ' ButtonWidth 0.75 and SeamAll 0.625 give 2.5.
                dPleatWidth = udtSetting.ButtonWidth * 2 + 3 / 8 + udtSetting.SeamAll
            Else
                dPleatWidth = udtSetting.PleatWidth
            End If

            ' Active layer and colour are set first, so the plain AddLineBP lines below take them.
            gActiveCAD.SetLayer(ACTIVE, iLayerNum)
            gActiveCAD.SetColor(ACTIVE, LayerColor)
            'make sure the front vent placket does not exceed the seamline
            Select Case udtStyle.WaistFit
                ' Dart-fitted garments put the placket top at waist height and the vent top at
                ' FinLength + KickPleatHeight, both at the hip's X.
                Case DART_FIT
                    If udtStyleText.UStyle = "Side Placket" Then
                        TopVentPt.X = FSideHip.X
                        TopVentPt.Y = FSideWaist.Y
                    Else
                        TopVentPt.X = FSideHip.X
                        TopVentPt.Y = FinLength + udtSetting.KickPleatHeight
                    End If
                Case Else
                    ' A vent top beyond the hip's Y is limited: a placket runs to Y = 0, a vent
                    ' follows the side curve instead.
                    If FinLength + udtSetting.KickPleatHeight > FSideHip.Y Then
                        If udtStyleText.UStyle = "Side Placket" Then
                            TopVentPt.X = FSideHip.X
                            TopVentPt.Y = 0
                        Else
                            ' Length the vent passes the hip. Example: FinLength 24,
                            ' KickPleatHeight 8 and hip Y 20 give 12.
                            dVentLength = FinLength + udtSetting.KickPleatHeight - FSideHip.Y
                            dpMidPt0.X = FSideHip.X
                            dpMidPt0.Y = FSideHip.Y + 1 / 4
                            ' LocatePtArc uses FSideHip, a point 1/4 beyond it in Y, and
                            ' FSideWaist to place TopVentPt that distance along the side curve.
                            LocatePtArc(FSideHip, dpMidPt0, FSideWaist, dVentLength, TopVentPt)
                        End If
                    Else
                        ' A vent that stays short of the hip rises straight from the hem's X.
                        TopVentPt.X = FSideHem.X
                        TopVentPt.Y = FinLength + udtSetting.KickPleatHeight
                    End If
            End Select

            ' The placket or vent extends dPleatWidth in -X from the side hem; dpVent1 is the same
            ' X at hem height.
            BottomVentPt.X = FSideHem.X - dPleatWidth
            BottomVentPt.Y = TopVentPt.Y
            dpVent1.X = BottomVentPt.X
            dpVent1.Y = FSideHem.Y
            ' A placket has no top crossbar; only the vent draws the line from the top point to
            ' the far edge.
            If udtStyleText.UStyle <> "Side Placket" Then
                Call AddLineBP(TopVentPt, BottomVentPt)
            End If
            Call AddLineBP(BottomVentPt, dpVent1)
            ' A placket gets a fold marking halfway across its width; a vent gets a centre marking
            ' from the hip's X at KickPleatHeight past the hem down to the hem.
            If udtStyleText.UStyle = "Side Placket" Then
                Call LocateMid(TopVentPt, BottomVentPt, dpMidPt0)
                Call LocateMid(FSideHem, dpVent1, dpMidPt1)
                Call DrawMarkings(dpMidPt0, dpMidPt1)
            Else
                dpVent0.X = FSideHip.X
                dpVent0.Y = FSideHem.Y + udtSetting.KickPleatHeight
                Call DrawMarkings(dpVent0, FSideHem)
            End If
            ' Only an untreated, shape-1 hem with no tummy adjustment and no CF extension gets the
            ' hemline colour; other hems take the plain layer line.
            If udtStyle.HemlineTreatment = NONE And udtStyle.HemShape = 1 And udtSetting.TummyAdj = 0 And udtSetting.CfExtension = 0 Then
                DrawHemline(dpVent1, FSideHem)
            Else
                Call AddLineBP(dpVent1, FSideHem)
            End If
            Select Case udtStyle.HemlineTreatment
                Case NONE
                    ' Allowance corner for untreated shape-1 hems with a positive seam allowance.
                    ' The vertical sits SeamAll beyond the far edge and runs dVentSeam in -Y.
                    If udtSetting.SeamAll > 0 And udtStyle.HemShape = 1 Then
                        dpVent0.X = dpVent1.X - udtSetting.SeamAll
                        dpVent0.Y = dpVent1.Y
                        dpVent2.X = dpVent0.X
                        dpVent2.Y = dpVent1.Y - dVentSeam
                        DrawHemlineSeam(dpVent0, dpVent2)

                        ' Horizontal at depth dVentSeam from the side hem out to the same
                        ' vertical, closing the corner.
                        dpVent0.X = FSideHem.X
                        dpVent0.Y = FSideHem.Y - dVentSeam
                        dpVent2.X = dpVent1.X - udtSetting.SeamAll
                        dpVent2.Y = dpVent0.Y
                        DrawHemlineSeam(dpVent0, dpVent2)
                    End If
            End Select
        End If


    End Sub

    ''' <summary>
    ''' Back counterpart of DrawFrontSideVent. It extends in +X, runs for every body side, and
    ''' accepts hem shape 4 as well as 1 for the hem colour and allowance corner.
    ''' </summary>
    Friend Sub DrawBackSideVent(ByVal FinLength As Double, ByVal BSideWaist As modStructures.Point2d, ByVal BSideHip As modStructures.Point2d,
                                ByVal BSideHem As modStructures.Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim BottomVentPt, TopVentPt, BVentPlacket, dpMidPt0, dpMidPt1 As New modStructures.Point2d
        Dim dpVent0, dpVent1, dpVent2 As New modStructures.Point2d
        Dim dVentLength, dVentSeam, dVentWidth, ButtoningAllow, dPleatWidth As Double

        ' Same hem-depth drop as the front for shapes 5 and 9; BSideHem is ByVal.
        If udtStyle.HemShape = 5 Then
            BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth
        ElseIf udtStyle.HemShape = 9 Then
            BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth / 2
        End If
        ' Tests the CB extension where the front tests the CF extension; otherwise the same choice
        ' of seam allowance or hem width.
        If udtStyle.HemlineTreatment > 0 Or udtSetting.CbExtension <> 0 Or udtSetting.TummyAdj > 0 Then
            dVentSeam = udtSetting.SeamAll
        Else
            dVentSeam = udtSetting.HemWidth
        End If
        If udtStyleText.UStyle = "Side Placket" Then
            ' The back placket uses a single button width: ButtonWidth 0.75 and SeamAll 0.625 give
            ' 1.75.
            dPleatWidth = udtSetting.ButtonWidth + 3 / 8 + udtSetting.SeamAll
        Else
            dPleatWidth = udtSetting.PleatWidth
        End If

        gActiveCAD.SetLayer(ACTIVE, iLayerNum)
        gActiveCAD.SetColor(ACTIVE, LayerColor)

        'make sure the back vent does not exceed the seamline
        Select Case udtStyle.WaistFit    'BACK VENT
            ' Same dart-fit placement as the front: placket to the waist, vent to FinLength +
            ' KickPleatHeight, at the hip's X.
            Case DART_FIT
                If udtStyleText.UStyle = "Side Placket" Then
                    TopVentPt.X = BSideHip.X
                    TopVentPt.Y = BSideWaist.Y
                Else
                    TopVentPt.X = BSideHip.X
                    TopVentPt.Y = FinLength + udtSetting.KickPleatHeight
                End If
            Case Else
                ' When the top would pass the hip, both vent and placket run to Y = 0; there is no
                ' curve-following step on the back.
                If FinLength + udtSetting.KickPleatHeight > BSideHip.Y Then
                    TopVentPt.X = BSideHip.X
                    TopVentPt.Y = 0
                Else
                    TopVentPt.X = BSideHem.X
                    TopVentPt.Y = FinLength + udtSetting.KickPleatHeight
                End If
        End Select

        ' The far edge lies dPleatWidth in +X of the side hem.
        BVentPlacket.X = BSideHem.X + dPleatWidth
        BVentPlacket.Y = TopVentPt.Y
        dpVent1.X = BVentPlacket.X
        dpVent1.Y = BSideHem.Y
        ' As on the front, only a vent gets the top crossbar.
        If udtStyleText.UStyle <> "Side Placket" Then
            Call AddLineBP(TopVentPt, BVentPlacket)
        End If
        Call AddLineBP(BVentPlacket, dpVent1)
        ' Placket fold line halfway across, or vent centre marking from the hip's X down to the
        ' hem.
        If udtStyleText.UStyle = "Side Placket" Then
            Call LocateMid(TopVentPt, BVentPlacket, dpMidPt0)
            Call LocateMid(BSideHem, dpVent1, dpMidPt1)
            Call DrawMarkings(dpMidPt0, dpMidPt1)
        Else
            dpVent0.X = BSideHip.X
            dpVent0.Y = BSideHem.Y + udtSetting.KickPleatHeight
            Call DrawMarkings(dpVent0, BSideHem)
        End If
        ' No treatment, HemShape 1 or 4, no tummy adjustment and no CB extension take the
        ' hemline colour.
        If udtStyle.HemlineTreatment = NONE And (udtStyle.HemShape = 1 Or udtStyle.HemShape = 4) _
                                                   And udtSetting.TummyAdj = 0 And udtSetting.CbExtension = 0 Then
            DrawHemline(dpVent1, BSideHem)
        Else
            Call AddLineBP(dpVent1, BSideHem)
        End If
        Select Case udtStyle.HemlineTreatment
            Case NONE
                ' Only a seam allowance above zero gets the allowance corner.
                If udtSetting.SeamAll > 0 And (udtStyle.HemShape = 1 Or udtStyle.HemShape = 4) Then
                    ' The corner's vertical sits SeamAll beyond the far edge in +X and runs
                    ' dVentSeam in -Y.
                    dpVent0.X = dpVent1.X + udtSetting.SeamAll
                    dpVent0.Y = dpVent1.Y
                    dpVent2.X = dpVent0.X
                    dpVent2.Y = dpVent1.Y - dVentSeam
                    DrawHemlineSeam(dpVent0, dpVent2)

                    ' Closing horizontal at dVentSeam depth from the side hem to that vertical.
                    dpVent0.X = BSideHem.X
                    dpVent0.Y = BSideHem.Y - dVentSeam
                    dpVent2.X = dpVent1.X + udtSetting.SeamAll
                    dpVent2.Y = dpVent0.Y
                    DrawHemlineSeam(dpVent0, dpVent2)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Draws small darts along the centre back, only for seated figures and only for necklines and
    ''' styles not excluded. Each dart is two legs from points 1/2 apart on the CB line to a vertex
    ''' lineHalfLength away, plus a centre line. Example: CbNeckPt (0, 16) and BWidth 14 give
    ''' vertices (3.5, 12) and (3.5, 8), and (3.5, 4) when there are no torso darts.
    ''' </summary>
    Friend Sub DrawCenterBackDarts(ByVal CbNeckPt As modStructures.Point2d)
        'draw center back darts

        Dim lineLength, lineHalfLength As Double
        Dim BackSideA, BackSideB, BackSideC, BVertex As New modStructures.Point2d

        ' Necklines 7 and 14 get no centre-back darts.
        Select Case udtStyle.BNeckline
            Case 7, 14
                'no center back dart
            Case Else
                Select Case udtStyleText.UStyle
                    ' These upper styles draw no centre-back darts.
                    Case "Strapless", "Victorian", "Corset 3", "Strapped", "Capelet"

                    Case Else
                        ' Every dart here is drawn only for a seated figure; all other figures get
                        ' none.
                        If udtMeas.SeatedFigure = True Then  'seated figure
                            ' Dart depth: the set torso dart position for BDarts 1, 2 and 100,
                            ' otherwise a quarter of the back width.
                            Select Case udtStyle.BDarts
                                Case 1, 2, 100
                                    lineHalfLength = udtSetting.BTorsoDartPosition
                                Case Else
                                    lineHalfLength = (udtMeas.BWidth / 2) / 2
                            End Select
                            ' First vertex at three quarters of the neck point's Y, in +X of the
                            ' CB.
                            BVertex.X = CbNeckPt.X + lineHalfLength
                            BVertex.Y = CbNeckPt.Y * 3 / 4
                            BackSideA.X = CbNeckPt.X
                            BackSideA.Y = BVertex.Y
                            BackSideB.X = CbNeckPt.X
                            BackSideB.Y = BVertex.Y + 1 / 2
                            BackSideC.X = BackSideB.X
                            BackSideC.Y = BVertex.Y - 1 / 2
                            ' Two legs from 1/2 either side on the CB line meet at the vertex; the
                            ' centre line runs from the CB point level with it.
                            Call DrawDartLeg(BackSideB, BVertex)
                            Call DrawDartLeg(BackSideC, BVertex)
                            Call DrawDartCenter(BackSideA, BVertex)
                            'center dart
                            BVertex.Y = CbNeckPt.Y / 2
                            ' Second dart at half the neck point's Y; BVertex.X keeps its value,
                            ' so only the height changes.
                            BackSideA.X = CbNeckPt.X
                            BackSideA.Y = BVertex.Y
                            BackSideB.X = CbNeckPt.X
                            BackSideB.Y = BVertex.Y + 1 / 2
                            BackSideC.X = BackSideB.X
                            BackSideC.Y = BVertex.Y - 1 / 2
                            Call DrawDartLeg(BackSideB, BVertex)
                            Call DrawDartLeg(BackSideC, BVertex)
                            Call DrawDartCenter(BackSideA, BVertex)

                            ' The third dart, at a quarter of the neck point's Y, is drawn only
                            ' when there are no back torso darts.
                            If udtStyle.NumBTorsoDarts = NONE_NUM Then
                                BVertex.Y = CbNeckPt.Y / 4
                                BackSideA.X = CbNeckPt.X
                                BackSideA.Y = BVertex.Y
                                BackSideB.X = CbNeckPt.X
                                BackSideB.Y = BVertex.Y + 1 / 2
                                BackSideC.X = BackSideB.X
                                BackSideC.Y = BVertex.Y - 1 / 2
                                Call DrawDartLeg(BackSideB, BVertex)
                                Call DrawDartLeg(BackSideC, BVertex)
                                Call DrawDartCenter(BackSideA, BVertex)
                            End If
                            ' A ZIPPER_ETAVE back closure repeats the same set of darts mirrored
                            ' to -X of the CB.
                            If udtStyle.BClosure = ZIPPER_ETAVE Then
                                ' Negating lineHalfLength mirrors the vertex; the later darts in
                                ' this block reuse this X.
                                BVertex.X = CbNeckPt.X - lineHalfLength
                                BVertex.Y = CbNeckPt.Y * 3 / 4
                                BackSideA.X = CbNeckPt.X
                                BackSideA.Y = BVertex.Y
                                BackSideB.X = CbNeckPt.X
                                BackSideB.Y = BVertex.Y + 1 / 2
                                BackSideC.X = BackSideB.X
                                BackSideC.Y = BVertex.Y - 1 / 2
                                Call DrawDartLeg(BackSideB, BVertex)
                                Call DrawDartLeg(BackSideC, BVertex)
                                Call DrawDartCenter(BackSideA, BVertex)

                                'center dart
                                BVertex.Y = CbNeckPt.Y / 2
                                BackSideA.X = CbNeckPt.X
                                BackSideA.Y = BVertex.Y
                                BackSideB.X = CbNeckPt.X
                                BackSideB.Y = BVertex.Y + 1 / 2
                                BackSideC.X = BackSideB.X
                                BackSideC.Y = BVertex.Y - 1 / 2
                                Call DrawDartLeg(BackSideB, BVertex)
                                Call DrawDartLeg(BackSideC, BVertex)
                                Call DrawDartCenter(BackSideA, BVertex)

                                If udtStyle.NumBTorsoDarts = NONE_NUM Then
                                    BVertex.Y = CbNeckPt.Y / 4
                                    BackSideA.X = CbNeckPt.X
                                    BackSideA.Y = BVertex.Y
                                    BackSideB.X = CbNeckPt.X
                                    BackSideB.Y = BVertex.Y + 1 / 2
                                    BackSideC.X = BackSideB.X
                                    BackSideC.Y = BVertex.Y - 1 / 2
                                    Call DrawDartLeg(BackSideB, BVertex)
                                    Call DrawDartLeg(BackSideC, BVertex)
                                    Call DrawDartCenter(BackSideA, BVertex)
                                End If

                            End If
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Draws a sloper line in colMarking and writes the current gsPieceName as its label, at X =
    ''' dTextPlace and 0.125 past the line's start in Y.
    ''' </summary>
    Friend Sub DrawSloperMarkings(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d, ByVal dTextPlace As Double)

        Dim eHandle As Long = NULL_ENTITY
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' dpP0 is ByVal, so reusing it as the label point leaves the caller's point unchanged.
        dpP0.X = dTextPlace
        dpP0.Y = dpP0.Y + 0.125
        Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)

    End Sub
    ''' <summary>
    ''' Kneeline drawn as a single line in colMarking.
    ''' </summary>
    Friend Sub DrawKneeline(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)
        Dim eHandle As Long = NULL_ENTITY

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Draws the back kneeline. For seated figures in panel or convertible styles it also adds two
    ''' arcs bowed 1/2 either side of the line's midpoint.
    ''' </summary>
    Friend Sub DrawBackKneeline(ByVal dpP0 As modStructures.Point2d, ByVal dpP1 As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim dpP2, CurvePt, MidPt As New modStructures.Point2d

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' Only these three lower styles get the extra arcs.
        If udtStyleText.LStyle = "Side Panel" Or udtStyleText.LStyle = "Panel" Or udtStyleText.LStyle = "Convertible" Then
            If udtMeas.SeatedFigure = True Then  'seated figure, middle dart for longitudinal curve
                ' Both arcs bend through points 1/2 from this midpoint in ±Y.
                LocateMid(dpP0, dpP1, MidPt)
                Select Case giGarmentType
                    Case 5
                        ' For type 5, princess darts or BDarts 1, 2 or 100 end the arcs 1/2 either
                        ' side of dpP1, so they open apart at that end.
                        If udtStyleText.LDarts = "Princess" Or udtStyle.BDarts = 1 Or udtStyle.BDarts = 2 Or udtStyle.BDarts = 100 Then
                            ' dpP2 takes dpP1's X once; the second arc only moves its Y.
                            dpP2.X = dpP1.X
                            dpP2.Y = dpP1.Y - 1 / 2
                            CurvePt.X = MidPt.X
                            CurvePt.Y = MidPt.Y - 1 / 2
                            DrawArcMarkings(dpP0, CurvePt, dpP2)
                            dpP2.Y = dpP1.Y + 1 / 2
                            CurvePt.X = MidPt.X
                            CurvePt.Y = MidPt.Y + 1 / 2
                            DrawArcMarkings(dpP0, CurvePt, dpP2)
                        Else
                            ' Otherwise both arcs end exactly at dpP1 and enclose a lens shape
                            ' with the line.
                            CurvePt.X = MidPt.X
                            CurvePt.Y = MidPt.Y - 1 / 2
                            DrawArcMarkings(dpP0, CurvePt, dpP1)
                            CurvePt.X = MidPt.X
                            CurvePt.Y = MidPt.Y + 1 / 2
                            DrawArcMarkings(dpP0, CurvePt, dpP1)
                        End If
                    Case Else
                        ' Other garment types open the arcs only for princess darts.
                        Select Case udtStyleText.LDarts
                            Case "Princess"
                                dpP2.X = dpP1.X
                                dpP2.Y = dpP1.Y - 1 / 2
                                CurvePt.X = MidPt.X
                                CurvePt.Y = MidPt.Y - 1 / 2
                                DrawArcMarkings(dpP0, CurvePt, dpP2)
                                dpP2.Y = dpP1.Y + 1 / 2
                                CurvePt.X = MidPt.X
                                CurvePt.Y = MidPt.Y + 1 / 2
                                DrawArcMarkings(dpP0, CurvePt, dpP2)
                            Case Else
                                CurvePt.X = MidPt.X
                                CurvePt.Y = MidPt.Y - 1 / 2
                                DrawArcMarkings(dpP0, CurvePt, dpP1)
                                CurvePt.X = MidPt.X
                                CurvePt.Y = MidPt.Y + 1 / 2
                                DrawArcMarkings(dpP0, CurvePt, dpP1)
                        End Select
                End Select
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a set of test lines, four on the lower-front layer and four on the lower-back layer,
    ''' all spanning ±10 around CenterPt. It then shifts the lower-back layer by (-25, 0) with
    ''' SeparatePieces.
    ''' </summary>
    Friend Sub TestRectangle(ByVal CenterPt As modStructures.Point2d)
        Dim ptA, ptB As New modStructures.Point2d

        ' Layer and colour are set as active, so the lines below take them with no per-entity
        ' recolour.
        gActiveCAD.SetLayer(ACTIVE, LAYER_LFRONT)
        gActiveCAD.SetColor(ACTIVE, colLFront)
        ptA.X = CenterPt.X
        ptA.Y = CenterPt.Y + 10
        ptB.X = CenterPt.X + 10
        ptB.Y = CenterPt.Y + 10
        Call AddLineBP(ptA, ptB)

        ptA.X = CenterPt.X
        ptA.Y = CenterPt.Y + 10
        ptB.X = CenterPt.X - 10
        ptB.Y = CenterPt.Y - 10
        Call AddLineBP(ptA, ptB)

        ptA.X = CenterPt.X + 10
        ptA.Y = CenterPt.Y + 10
        ptB.X = CenterPt.X + 10
        ptB.Y = CenterPt.Y - 10
        Call AddLineBP(ptA, ptB)

        ptA.X = CenterPt.X - 10
        ptA.Y = CenterPt.Y - 10
        ptB.X = CenterPt.X + 10
        ptB.Y = CenterPt.Y - 10
        Call AddLineBP(ptA, ptB)

        ' Switches to the lower-back layer before the second set.
        gActiveCAD.SetLayer(ACTIVE, LAYER_LBACK)
        gActiveCAD.SetColor(ACTIVE, colLBack)
        ptA.X = CenterPt.X + 10
        ptA.Y = CenterPt.Y + 10
        ptB.X = CenterPt.X
        ptB.Y = CenterPt.Y + 10
        Call AddLineBP(ptA, ptB)

        ptA.X = CenterPt.X
        ptA.Y = CenterPt.Y + 10
        ptB.X = CenterPt.X - 10
        ptB.Y = CenterPt.Y - 10
        Call AddLineBP(ptA, ptB)

        ptA.X = CenterPt.X + 10
        ptA.Y = CenterPt.Y + 10
        ptB.X = CenterPt.X
        ptB.Y = CenterPt.Y - 10
        Call AddLineBP(ptA, ptB)

        ptA.X = CenterPt.X - 10
        ptA.Y = CenterPt.Y - 10
        ptB.X = CenterPt.X
        ptB.Y = CenterPt.Y - 10
        Call AddLineBP(ptA, ptB)

        ' The displacement handed to SeparatePieces: 25 units in -X.
        ptA.X = -25
        ptA.Y = 0

        ' Moves only the lower-back entities, leaving the lower-front lines where they are.
        Call SeparatePieces(LAYER_LBACK, ptA)

    End Sub

    ''' <summary>
    ''' 0.125 square outline with both diagonals: the half-size version of FilledRectangleMarking.
    ''' </summary>
    Friend Sub SmallFilledRectangleMarking(ByVal CenterPt As modStructures.Point2d)

        Dim eHandle As Long = NULL_ENTITY
        Dim RectPtA, RectPtB As New modStructures.Point2d

        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y + 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y + 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y + 0.0625
        RectPtB.X = CenterPt.X - 0.0625
        RectPtB.Y = CenterPt.Y - 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.0625
        RectPtA.Y = CenterPt.Y + 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y - 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y - 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y - 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        ' The two diagonals that mark the square as filled.
        RectPtA.X = CenterPt.X - 0.0625
        RectPtA.Y = CenterPt.Y - 0.0625
        RectPtB.X = CenterPt.X + 0.0625
        RectPtB.Y = CenterPt.Y + 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

        RectPtA.X = CenterPt.X + 0.0625
        RectPtA.Y = CenterPt.Y - 0.0625
        RectPtB.X = CenterPt.X - 0.0625
        RectPtB.Y = CenterPt.Y + 0.0625
        Call AddLineBP(RectPtA, RectPtB)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Moves every entity on one layer to another and recolours it. It differs from ChangeLayers in
    ''' not setting the active layer, gating on the SelectAll result, ending on a full-drawing view,
    ''' and having no error handler.
    ''' </summary>
    Friend Sub ChangeSelectedLayer(ByVal lLayerNum As Integer, ByVal lNewLayer As Integer, ByVal lNewColor As Color)
        Dim eHandle As Long = NULL_ENTITY
        gActiveCAD.SetPreviewMode(False)   'to undraw seams
        gActiveCAD.DeSelectAll()
        ' Filters on the source layer; the active layer is left as it was.
        gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        ' Walks the selection until NextSelected fails.
        If bReturnVal = True Then
            bReturnVal = gActiveCAD.FirstSelected(eHandle)
            Do While bReturnVal = True
                gActiveCAD.SetLayer(eHandle, lNewLayer)
                gActiveCAD.SetColor(eHandle, lNewColor)
                bReturnVal = gActiveCAD.NextSelected(eHandle)
            Loop
        End If
        gActiveCAD.ClearSelectionFilter
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll
        gActiveCAD.ZoomAllTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub
    ''' <summary>
    ''' Maps a pattern piece code, given garment type, component and style, to a layer number and
    ''' colour. It returns both through the ByRef parameters and makes them the active layer and
    ''' colour. Unmatched combinations leave both values as passed in, and those values are still
    ''' made active at the end.
    ''' </summary>
    Friend Sub GetLayer(ByRef iLayerNum As Integer, ByRef LayerColor As Color, ByVal iPattern As Integer)


        ' The main split is between upper layers (U...), lower layers (L...) and facing layers
        ' (Facing...), chosen per piece code.
        Select Case iPattern
            Case PATTERN_FRONT_PIECE  '1
                Select Case giGarmentType
                    ' Garment type 1 sends fitting skirts and pants to the lower layers and
                    ' everything else to the upper ones.
                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Skirt", "Fitting Pants"
                                iLayerNum = LAYER_LFRONT
                                LayerColor = colLFront
                            Case Else
                                iLayerNum = LAYER_UFRONT
                                LayerColor = colUFront
                        End Select
                    Case 2, 4, 5, 7, 14, 100
                        ' For these types a bridal component puts the front piece on the facing
                        ' layer, except Strapless.
                        Select Case giComponentFlag
                            Case COMPONENT_BRIDAL
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        iLayerNum = LAYER_UFRONT
                                        LayerColor = colUFront
                                    Case Else
                                        iLayerNum = LAYER_FACINGFRONT
                                        LayerColor = colFacingFront
                                End Select
                            Case Else
                                iLayerNum = LAYER_UFRONT
                                LayerColor = colUFront
                        End Select
                    ' Type 20: a Lehenga Skirt always goes to the lower layers; otherwise classic
                    ' and bridal components use upper layers and the Sri Lanka component uses
                    ' lower ones.
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LFRONT
                                LayerColor = colLFront
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_UFRONT
                                        LayerColor = colUFront
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LFRONT
                                        LayerColor = colLFront
                                    ' Any other component leaves the layer and colour unchanged.
                                    Case Else

                                End Select
                        End Select
                    ' Types 3, 16 and 19 choose by component alone, with the same upper and lower
                    ' rule as type 20.
                    Case 3, 16, 19
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_UFRONT
                                LayerColor = colUFront
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LFRONT
                                LayerColor = colLFront
                            Case Else

                        End Select
                    ' Types 8 and 18 always use the lower layers.
                    Case 8, 18
                        iLayerNum = LAYER_LFRONT        'lower flyfront
                        LayerColor = colLFront
                    Case Else

                End Select
            ' The back pieces follow the front table, except that no bridal facing layer is used
            ' here.
            Case PATTERN_BACK_PIECE  '2
                Select Case giGarmentType
                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Skirt", "Fitting Pants"
                                iLayerNum = LAYER_LBACK
                                LayerColor = colLBack
                            Case Else
                                iLayerNum = LAYER_UBACK
                                LayerColor = colUBack
                        End Select
                    ' These types always use the upper back layer, whatever the component.
                    Case 2, 4, 5, 7, 14, 100
                        iLayerNum = LAYER_UBACK
                        LayerColor = colUBack
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LBACK
                                LayerColor = colLBack
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_UBACK
                                        LayerColor = colUBack
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LBACK
                                        LayerColor = colLBack
                                    Case Else

                                End Select
                        End Select
                    Case 3, 16, 19
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_UBACK
                                LayerColor = colUBack
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LBACK
                                LayerColor = colLBack
                            Case Else

                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LBACK        'lower flyback
                        LayerColor = colLBack
                    Case Else

                End Select
            ' Side-front pieces repeat the front-piece rules, with a bridal non-strapless side
            ' front going to the facing side-front layer.
            Case PATTERN_FRONT_SIDE  '7
                Select Case giGarmentType
                    Case 1, 2, 4, 5, 7, 14, 100
                        Select Case giComponentFlag
                            ' The bridal split is reached only for the garment types listed above.
                            Case COMPONENT_BRIDAL
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        iLayerNum = LAYER_USFRONT
                                        LayerColor = colUSFront
                                    Case Else
                                        iLayerNum = LAYER_FACINGSIDEFRONT
                                        LayerColor = colFacingSideFront
                                End Select
                            Case Else
                                iLayerNum = LAYER_USFRONT
                                LayerColor = colUSFront
                        End Select
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LSFRONT
                                LayerColor = colLSFront
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_USFRONT
                                        LayerColor = colUSFront
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LSFRONT
                                        LayerColor = colLSFront
                                    Case Else
                                End Select
                        End Select
                    Case 3, 16, 19
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_USFRONT
                                LayerColor = colUSFront
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LSFRONT
                                LayerColor = colLSFront
                            Case Else
                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LSFRONT  'lower sidefront
                        LayerColor = colLSFront
                    Case Else
                End Select
            ' Side-back pieces have no bridal facing case; the listed types go straight to the
            ' upper side-back layer.
            Case PATTERN_BACK_SIDE   '8
                Select Case giGarmentType
                    Case 1, 2, 4, 5, 7, 14, 100
                        iLayerNum = LAYER_USBACK
                        LayerColor = colUSBack
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LSBACK
                                LayerColor = colLSBack
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_USBACK
                                        LayerColor = colUSBack
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LSBACK
                                        LayerColor = colLSBack
                                    Case Else
                                End Select
                        End Select
                    Case 3, 16, 19
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_USBACK
                                LayerColor = colUSBack
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LSBACK
                                LayerColor = colLSBack
                            Case Else
                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LSBACK        'lower sideback
                        LayerColor = colLSBack
                    Case Else

                End Select

            ' Centre pieces use the upper centre layers for these types and the lower ones for 8
            ' and 18.
            Case PATTERN_FRONT_CENTER    '3
                Select Case giGarmentType
                    Case 1, 2, 4, 5, 7, 100
                        iLayerNum = LAYER_UCFRONT
                        LayerColor = colUCFront
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LCFRONT
                                LayerColor = colLCFront
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_UCFRONT
                                        LayerColor = colUCFront
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LCFRONT
                                        LayerColor = colLCFront
                                    Case Else
                                End Select
                        End Select
                    Case 3, 16, 19
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_UCFRONT
                                LayerColor = colUCFront
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LCFRONT
                                LayerColor = colLCFront
                            Case Else
                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LCFRONT
                        LayerColor = colLCFront
                    Case Else
                End Select
            Case PATTERN_BACK_CENTER '4
                Select Case giGarmentType
                    Case 1, 2, 4, 5, 7, 100
                        iLayerNum = LAYER_UCBACK
                        LayerColor = colUCBack
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LCBACK
                                LayerColor = colLCBack
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_UCBACK
                                        LayerColor = colUCBack
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LCBACK
                                        LayerColor = colLCBack
                                    Case Else
                                End Select
                        End Select
                    Case 3, 16, 19
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_UCBACK
                                LayerColor = colUCBack
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LCBACK
                                LayerColor = colLCBack
                            Case Else
                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LCBACK
                        LayerColor = colLCBack
                    Case Else
                End Select
            ' Side-seam pieces list type 20 first so its Lehenga case is not caught by the general
            ' list below.
            Case PATTERN_SIDE_SEAM_FRONT    '5
                Select Case giGarmentType
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LSSFRONT
                                LayerColor = colLSSFront
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_USSFRONT
                                        LayerColor = colUSSFront
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LSSFRONT
                                        LayerColor = colLSSFront
                                    Case Else
                                End Select
                        End Select
                    ' Includes type 3 and the collection types 16 and 19, split by component.
                    Case 1, 2, 3, 4, 5, 7, 16, 19, 100
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_USSFRONT
                                LayerColor = colUSSFront
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LSSFRONT
                                LayerColor = colLSSFront
                            Case Else
                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LSSFRONT
                        LayerColor = colLSSFront
                    Case Else
                End Select
            Case PATTERN_SIDE_SEAM_BACK    '6
                Select Case giGarmentType
                    Case 20
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = LAYER_LSSBACK
                                LayerColor = colLSSBack
                            Case Else
                                Select Case giComponentFlag
                                    Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                        iLayerNum = LAYER_USSBACK
                                        LayerColor = colUSSBack
                                    Case COMPONENT_SRI_LANKA
                                        iLayerNum = LAYER_LSSBACK
                                        LayerColor = colLSSBack
                                    Case Else
                                End Select
                        End Select
                    Case 1, 2, 3, 4, 5, 7, 16, 19, 100
                        Select Case giComponentFlag
                            Case COMPONENT_CLASSIC, COMPONENT_BRIDAL, COMPONENT_ALT_BRIDAL
                                iLayerNum = LAYER_USSBACK
                                LayerColor = colUSSBack
                            Case COMPONENT_SRI_LANKA
                                iLayerNum = LAYER_LSSBACK
                                LayerColor = colLSSBack
                            Case Else
                        End Select
                    Case 8, 18
                        iLayerNum = LAYER_LSSBACK
                        LayerColor = colLSSBack
                    Case Else
                End Select
            ' Yoke and facing pieces map to fixed layers, whatever the garment type or component.
            Case PATTERN_YOKE_FRONT
                iLayerNum = LAYER_YOKE_FRONT
                LayerColor = colYFront
            Case PATTERN_YOKE_BACK
                iLayerNum = LAYER_YOKE_BACK
                LayerColor = colYBack
            Case PATTERN_YOKE_SIDE_FRONT
                iLayerNum = LAYER_YOKE_SIDE_FRONT
                LayerColor = colYSFront
            Case PATTERN_YOKE_SIDE_BACK
                iLayerNum = LAYER_YOKE_SIDE_BACK
                LayerColor = colYSBack
            Case PATTERN_FACING_FRONT
                iLayerNum = LAYER_FACINGFRONT
                LayerColor = colFacingFront

            Case PATTERN_FACING_BACK
                iLayerNum = LAYER_FACINGBACK
                LayerColor = colFacingBack

            Case PATTERN_FACING_SIDE_FRONT
                iLayerNum = LAYER_FACINGSIDEFRONT
                LayerColor = colFacingSideFront

            Case PATTERN_FACING_SIDE_BACK
                iLayerNum = LAYER_FACINGSIDEBACK
                LayerColor = colFacingSideBack

        End Select
        ' Always runs, so even an unmatched piece code makes the incoming layer and colour active.
        gActiveCAD.SetLayer(ACTIVE, iLayerNum)
        gActiveCAD.SetColor(ACTIVE, LayerColor)
    End Sub

    ''' <summary>
    ''' Draws a colMarking seam line from dpP0 in +Y (bAdd True) or -Y (bAdd False), dSeamAll ×
    ''' iIncrement long. Example: 0.625 × 2 gives 1.25.
    ''' </summary>
    Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As modStructures.Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
        'iIncrement is usualy 1 unless seam allows are square to legs
        Dim dpP1 As New modStructures.Point2d
        Dim eHandle As Long = NULL_ENTITY

        ' bAdd chooses the direction only; the length is the same both ways.
        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + dSeamAll * iIncrement
            Case False
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - dSeamAll * iIncrement
        End Select

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Like DrawVerticalCenterSeams, but the end point is then turned by dAngle degrees with
    ''' LinePt, giving a dSeamAll-long slanted line.
    ''' </summary>
    Friend Sub DrawDiagonalCenterSeams(ByVal dpP0 As modStructures.Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal dAngle As Double, ByVal iIncrement As Double)
        Dim dpP1 As New modStructures.Point2d
        Dim eHandle As Long = NULL_ENTITY

        Select Case bAdd
            Case True
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y + dSeamAll * iIncrement
                ' LinePt overwrites dpP1 with the turned end, so the iIncrement length set just
                ' above only sets the starting direction.
                LinePt(dpP0, dpP1, dSeamAll, DEG2RAD(dAngle), dpP1)
            Case False
                dpP1.X = dpP0.X
                dpP1.Y = dpP0.Y - dSeamAll * iIncrement
                ' The -Y case turns by the negated angle, giving the mirrored slant.
                LinePt(dpP0, dpP1, dSeamAll, -DEG2RAD(dAngle), dpP1)
        End Select

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub

    ''' <summary>
    ''' Horizontal version of DrawVerticalCenterSeams: dSeamAll × iIncrement in +X when bAdd is
    ''' True, otherwise in -X.
    ''' </summary>
    Friend Sub DrawHorzCenterSeams(ByVal dpP0 As modStructures.Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
        'iIncrement is usualy 1 unless seam allows are square to legs
        Dim dpP1 As New modStructures.Point2d
        Dim eHandle As Long = NULL_ENTITY
        ' bAdd chooses the direction; the length is the same both ways.
        Select Case bAdd
            Case True
                dpP1.X = dpP0.X + dSeamAll * iIncrement
                dpP1.Y = dpP0.Y
            Case False
                dpP1.X = dpP0.X - dSeamAll * iIncrement
                dpP1.Y = dpP0.Y
        End Select

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(eHandle)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(eHandle)
            gActiveCAD.SetColor(eHandle, modLayerConstants.colMarking)
        End If

    End Sub
    ''' <summary>
    ''' Does what FlipSelected does: mirrors a layer's entities across the vertical line through
    ''' their centre.
    ''' </summary>
    Friend Sub FlipSelectedVertical(ByVal lLayerNum As Integer)

        Dim ZoomMinPt, ZoomMaxPt As New modStructures.Point2d
        Dim ZoomPt, MirrorPt As New modStructures.Point2d
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                GetCurrentZoomBP(ZoomMinPt, ZoomMaxPt)
                ZoomPt.X = ZoomMinPt.X + ((ZoomMaxPt.X - ZoomMinPt.X) / 2)
                ZoomPt.Y = ZoomMinPt.Y + ((ZoomMaxPt.Y - ZoomMinPt.Y) / 2)
                ' MirrorPt is 1 in +Y of the centre, so the axis is vertical and X coordinates are
                ' reflected.
                MirrorPt.X = ZoomPt.X
                MirrorPt.Y = ZoomPt.Y + 1
                Call MirrorSelectedBP(ZoomPt, MirrorPt, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try


    End Sub

    ''' <summary>
    ''' Mirrors a layer's entities across the horizontal line through their centre, flipping them in
    ''' Y in place.
    ''' </summary>
    Friend Sub FlipSelectedHorizontal(ByVal lLayerNum As Integer)

        Dim ZoomMinPt, ZoomMaxPt As New modStructures.Point2d
        Dim ZoomPt, MirrorPt As New modStructures.Point2d
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll
            If bReturnVal = True Then
                gActiveCAD.ZoomSelectedTool()
                GetCurrentZoomBP(ZoomMinPt, ZoomMaxPt)
                ZoomPt.X = ZoomMinPt.X + ((ZoomMaxPt.X - ZoomMinPt.X) / 2)
                ZoomPt.Y = ZoomMinPt.Y + ((ZoomMaxPt.Y - ZoomMinPt.Y) / 2)
                ' MirrorPt is 1 in +X of the centre, so the axis is horizontal. Example: centre
                ' (6, 10) gives the axis Y = 10.
                MirrorPt.X = ZoomPt.X + 1
                MirrorPt.Y = ZoomPt.Y
                Call MirrorSelectedBP(ZoomPt, MirrorPt, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = 0
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub

    ''' <summary>
    ''' Same job as ChangeLayers: moves every entity on one layer to another and recolours it. It
    ''' tracks CAD results in a local Success, so the module's bReturnVal is left untouched.
    ''' </summary>
    Friend Sub ChangeLayersAndColors(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)

        ' Local result flag reused for each CAD call in turn.
        Dim Success As Boolean
        Dim eHandle As Long = NULL_ENTITY
        Try
            gActiveCAD.SetPreviewMode(False)   'to undraw seams
            Success = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(ACTIVE, lLayerNum)
            Success = gActiveCAD.SetSelectionFilter(ACTIVE, lLayerNum, ANY, ANY, ANY)
            gActiveCAD.SetSelectionFilterActive(True)
            Success = gActiveCAD.SelectAll()
            ' Gated on the SelectAll result, then walks the selection until NextSelected fails.
            If Success = True Then
                Success = gActiveCAD.FirstSelected(eHandle)
                Do While Success = True
                    gActiveCAD.SetLayer(eHandle, lNewLayer)
                    gActiveCAD.SetColor(eHandle, lNewColor)
                    Success = gActiveCAD.NextSelected(eHandle)
                Loop
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            Success = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch excp As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName, excp)
        End Try

    End Sub
    ''' <summary>
    ''' Front offsets for the collection garment types, chosen by hemline sweep, with a special case
    ''' for Gathered Side upper styles on types 16, 19 and 20. A final step subtracts PleatWidth + 1
    ''' from X when SsBoxPleat is set.
    ''' </summary>
    Friend Sub GetCollectionsSeparatePiecesFrontOffset(ByRef dpOffset As modStructures.Point2d)

        ' Unmatched sweep values leave dpOffset as passed in; only the box-pleat step then
        ' applies.
        Select Case giGarmentType
            Case 18
                Select Case udtStyle.HemlineSweep
                    Case 1, 3    'flare
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case 2
                        dpOffset.X = -(3 + udtSetting.HemFlare) 'changes flare
                        dpOffset.Y = 0
                End Select
            ' Gathered Side moves (-3, 3); other styles use the sweep table.
            Case 16, 19, 20
                Select Case udtStyleText.UStyle
                    Case "Gathered Side"
                        dpOffset.X = -3
                        dpOffset.Y = 3
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3    'flare
                                dpOffset.X = -3
                                dpOffset.Y = 0
                            Case 2
                                dpOffset.X = -(3 + udtSetting.HemFlare) 'changes flare
                                dpOffset.Y = 0
                        End Select
                End Select
            ' Same sweep table as type 18, for any other type routed here.
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1, 3    'flare
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case 2
                        dpOffset.X = -(3 + udtSetting.HemFlare) 'changes flare
                        dpOffset.Y = 0
                End Select
        End Select

        'added for box pleats yoked
        If udtStyle.SsBoxPleat = True Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)

    End Sub
    ''' <summary>
    ''' Back offsets for the collection garment types 16, 18, 19 and 20, built from the hip figure
    ''' returned by GetHip with flare, pleat and gather terms. Any other type leaves dpOffset
    ''' unchanged.
    ''' </summary>
    Friend Sub GetCollectionsSeparatePiecesBackOffset(ByRef dpOffset As modStructures.Point2d)
        'this sub deals w/ all other pieces
        Dim dHipCir As Double
        Dim dFinWidth As Double

        ' dHipCir drives most offsets below; dFinWidth is filled but not used here.
        GetHip(dHipCir, dFinWidth)


        Select Case giGarmentType
            ' Type 20 follows the skirt rules: sweep 2 adds flare, weighted by gore count; other
            ' sweeps use either gathers or the hip figure.
            Case 20
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                If udtStyle.NumGores = 2 Then
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 4))
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 1.5))
                                    dpOffset.Y = 0
                                End If
                            Case Else
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Gathered"
                                dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -dHipCir
                                dpOffset.Y = 0
                        End Select
                End Select

            ' Types 16 and 19 key on the upper style before the lower style.
            Case 16, 19
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyleText.UStyle
                            Case "Gored"
                                If udtStyle.NumGores = 2 Then
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 4))
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 1.5))
                                    dpOffset.Y = 0
                                End If
                            Case Else
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else
                        Select Case udtStyleText.UStyle
                            ' Fixed multiples of the hip figure. Example: dHipCir 40 gives -60 for
                            ' Diamond Chemise and -48 for Crossover 1.
                            Case "Diamond Chemise"
                                dpOffset.X = -(dHipCir * 1.5)
                                dpOffset.Y = 0
                            Case "Crossover 1"
                                dpOffset.X = -(dHipCir * 1.2)
                                dpOffset.Y = 0
                            ' A fixed 6-unit shift, independent of any measurement.
                            Case "Stepped Inset Panel"
                                dpOffset.X = -6
                                dpOffset.Y = 0
                            ' Hip plus four pleat widths: dHipCir 40 and PleatWidth 2 give -48.
                            Case "Princess Pleats"
                                dpOffset.X = -(dHipCir + (udtSetting.PleatWidth * 4))
                                dpOffset.Y = 0
                            Case "Gathered Side"
                                ' FDarts does not change the result; BDarts 1 or 2 add a Y shift
                                ' of 3. X is twelve times SkirtGathers, so SkirtGathers 2 gives
                                ' -24.
                                Select Case udtStyle.FDarts
                                    Case 1, 2, 100
                                        Select Case udtStyle.BDarts
                                            Case 1, 2
                                                dpOffset.X = -(udtSetting.SkirtGathers * 12)
                                                dpOffset.Y = 3
                                            Case Else
                                                dpOffset.X = -(udtSetting.SkirtGathers * 12)
                                                dpOffset.Y = 0
                                        End Select
                                    Case Else
                                        Select Case udtStyle.BDarts
                                            Case 1, 2
                                                dpOffset.X = -(udtSetting.SkirtGathers * 12)
                                                dpOffset.Y = 3
                                            Case Else
                                                dpOffset.X = -(udtSetting.SkirtGathers * 12)
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                            Case Else
                                ' The lower style takes over when the upper style matches none of
                                ' the cases above.
                                Select Case udtStyleText.LStyle
                                    Case "Side Drape"
                                        dpOffset.X = -(dHipCir * 2)
                                        dpOffset.Y = 0
                                    ' Same shape as the upper Gathered Side case, but with
                                    ' fourteen times SkirtGathers: SkirtGathers 2 gives -28.
                                    Case "Gathered Side"
                                        Select Case udtStyle.FDarts
                                            Case 1, 2, 100
                                                Select Case udtStyle.BDarts
                                                    Case 1, 2
                                                        dpOffset.X = -(udtSetting.SkirtGathers * 14)
                                                        dpOffset.Y = 3
                                                    Case Else
                                                        dpOffset.X = -(udtSetting.SkirtGathers * 14)
                                                        dpOffset.Y = 0
                                                End Select
                                            Case Else
                                                Select Case udtStyle.BDarts
                                                    Case 1, 2
                                                        dpOffset.X = -(udtSetting.SkirtGathers * 14)
                                                        dpOffset.Y = 3
                                                    Case Else
                                                        dpOffset.X = -(udtSetting.SkirtGathers * 14)
                                                        dpOffset.Y = 0
                                                End Select
                                        End Select
                                    ' Side train and side pleat styles take three hip figures:
                                    ' dHipCir 40 gives -120.
                                    Case "Yoked with Side Train", "Yoked with Side Pleats", "Side Pleats", "Side Train"
                                        dpOffset.X = -(dHipCir * 3)
                                        dpOffset.Y = 0
                                    Case Else
                                        Select Case udtStyle.FDarts
                                            Case 1, 2, 100
                                                dpOffset.X = -dHipCir
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -dHipCir
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                        End Select
                End Select
            ' Type 18 uses its own yoke styles: sweep 2 adds flare, and other sweeps use one or
            ' one and a half hip figures.
            Case 18
                Select Case udtStyle.HemlineSweep
                    Case 2          'box pleats
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                If udtStyle.NumGores = 2 Then
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 4))
                                    dpOffset.Y = 0
                                Else
                                    dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 1.5))
                                    dpOffset.Y = 0
                                End If
                            ' X Yoke takes one and a half hip figures; Double U Yoke takes the hip
                            ' plus four flare widths.
                            Case "X Yoke"
                                dpOffset.X = -(dHipCir * 1.5)
                                dpOffset.Y = 0
                            Case "Double U Yoke"
                                dpOffset.X = -(dHipCir + (udtSetting.HemFlare * 4))
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -(dHipCir + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    ' For the flare and straight sweeps, these three yoke styles take one and a
                    ' half hip figures; the rest take one.
                    Case Else            'flare and straight
                        Select Case udtStyleText.LStyle
                            Case "Sunburst", "Double U Yoke", "U Yoke with Pleat"
                                dpOffset.X = -(dHipCir * 1.5)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -dHipCir
                                dpOffset.Y = 0
                        End Select
                End Select
        End Select

    End Sub


End Module
