Module modMarkings

#Region "Grouping SeamAllowances - Start"
    ''' <summary>
    ''' FinishFrontSeamAllowances and FinishBackHemAllowances use dpP0 and dpP1 as module-wide
    ''' scratch points. Most other helpers have parameters or locals with the same names, and inside
    ''' those methods the local names hide these fields. GetHemAllowance refills HemAllowance at the
    ''' start of each Finish call, and some styles then replace it with udtSetting.SeamAll, so its
    ''' value after a call depends on the last branch taken.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, HemAllowance As Double
    ''' <summary>
    ''' bReturnVal holds the result of the latest gActiveCAD.Last or SelectAll call made by
    ''' whichever helper ran last. Each helper reads it right after setting it, and it means nothing
    ''' between calls. GetFrontSymbolName and GetBackSymbolName declare their own local with the
    ''' same name.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Draws the short seam-allowance lines at the front hem and neck corners, with the layout
    ''' chosen by udtStyle.UClosure. From CfNeckPt and CfHem, allowance lines run SeamAll toward +X
    ''' or +Y and HemAllowance toward -Y. FExtension is used two ways: as an absolute X for closures
    ''' 3, 14 and 10, and as a width added to CfHem.X for closures 1, 2, 4, 5 and 12. Closure values
    ''' not listed draw nothing.
    ''' </summary>
    Friend Sub FinishFrontSeamAllowances(ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal FExtension As Double)
        ' This must run before the Select because every branch reads HemAllowance. It also clears
        ' any SeamAll override left in the field by the previous call.
        Call GetHemAllowance(HemAllowance)
        Select Case udtStyle.UClosure
            Case 0, 7
                Select Case udtStyle.FNeckline
                    ' Neckline 100 draws an L-shaped corner at CfHem.X + SeamAll instead of
                    ' centre-front stubs. Example with CfHem (0, 0), SeamAll 0.625 and
                    ' HemAllowance 1.5: a vertical segment at X 0.625 from Y 0 to -1.5, then a
                    ' horizontal one from (0, -1.5) to (0.625, -1.5).
                    Case 100
                        Select Case udtStyleText.UStyle
                            ' Both crop style names land in an empty Case, so nothing is drawn for
                            ' them.
                            Case "Crop Top", "Cropped"
                            Case Else
                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                        End Select
                    Case Else
                        ' Garment type 1 draws nothing in this branch. All other types continue to
                        ' the style checks.
                        If giGarmentType <> 1 Then
                            Select Case udtStyleText.UStyle
                                ' The "Curved Yokes" upper style lands in an empty Case and gets
                                ' no stubs.
                                Case "Curved Yokes"
                                Case Else
                                    Select Case udtStyleText.LStyle
                                        Case "Front Inset Panel"
                                            ' The override lasts only until the next
                                            ' GetHemAllowance call, so a front inset panel gets a
                                            ' hem stub exactly SeamAll long.
                                            HemAllowance = udtSetting.SeamAll
                                    End Select
                                    ' DrawCF draws two short centre-front lines: one from the neck
                                    ' point SeamAll upward, one from the hem point HemAllowance
                                    ' downward. Example: CfNeckPt (0, 20), CfHem (0, 0), SeamAll
                                    ' 0.5 and HemAllowance 1.25 give (0, 20)-(0, 20.5) and (0,
                                    ' 0)-(0, -1.25).
                                    dpP1.X = CfNeckPt.X
                                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                    Call DrawCF(CfNeckPt, dpP1)

                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    Call DrawCF(CfHem, dpP1)
                            End Select
                        End If
                End Select
            Case 3, 14
                ' Here FExtension is an absolute X, not an offset from CfHem.X, and the corner
                ' sits SeamAll beyond it. Example: FExtension 1.5 and SeamAll 0.625 give a
                ' vertical at X 2.125 running HemAllowance down from the hem Y, then a horizontal
                ' from X 1.5 to 2.125 along the allowance line.
                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

            Case 1, 2, 4, 5, 12
                ' Here FExtension is added to CfHem.X. Example: CfHem (0, 0), FExtension 1,
                ' SeamAll 0.625 and HemAllowance 1.5 give a horizontal from (0, -1.5) to (1.625,
                ' -1.5) and a vertical from (1.625, 0) to (1.625, -1.5). The two lines are drawn
                ' in the opposite order from the 3/14 case.
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y - HemAllowance
                dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

            Case 10
                ' Closure 10 combines both forms. It draws the same vertical at FExtension +
                ' SeamAll as closures 3 and 14. It also draws a horizontal in two pieces, from
                ' CfHem.X to FExtension and from FExtension to FExtension + SeamAll, so the
                ' allowance line spans the hem width with a joint at FExtension.
                dpP0.X = FExtension + udtSetting.SeamAll
                dpP0.Y = CfHem.Y
                dpP1.X = FExtension + udtSetting.SeamAll
                dpP1.Y = CfHem.Y - HemAllowance
                Call DrawHemlineSeam(dpP0, dpP1)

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
    ''' Back counterpart of FinishFrontSeamAllowances, keyed on udtStyle.BClosure. Corners are
    ''' placed toward -X from CbHem because the back pieces lie on the negative side. BClosure 0
    ''' draws centre-back neck and hem stubs, or, for a CB shaping seam or neckline 100, an L-shaped
    ''' corner followed by an early exit. Closures 1 to 4 draw a corner at the back extension, and
    ''' any other BClosure draws nothing.
    ''' </summary>
    Friend Sub FinishBackHemAllowances(ByVal CbNeckPt As Point2d, ByVal CbHem As Point2d, ByVal BExtension As Double)
        ' Read before the branches, which all use HemAllowance. The BClosure 1 to 4 branch may
        ' replace it with SeamAll afterward.
        Call GetHemAllowance(HemAllowance)
        Select Case udtStyle.BClosure
            Case 0
                Select Case udtStyle.BDarts '4=CB Shaping Seam
                    Case 4
                        ' Example with CbHem (-10, 0), SeamAll 0.625 and HemAllowance 1.5: a
                        ' vertical at X -10.625 from Y 0 to -1.5, then a horizontal at Y -1.5 from
                        ' -10.625 back to -10. Exit Sub skips every later step, the neck stub
                        ' included.
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)
                        Exit Sub
                    Case Else
                        Select Case udtStyle.BNeckline
                            Case 100
                                ' Same L-shaped corner as the shaping-seam case, and it also ends
                                ' the call before any neck stub is drawn.
                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CbHem.X - udtSetting.SeamAll
                                dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbHem.X
                                dpP1.Y = CbHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)
                                Exit Sub
                            Case Else
                                ' Garment type 5 never gets the neck stub. For other types, Not
                                ' binds tighter than And, so the test reads: no CB box pleat, no
                                ' back kick pleat, and a hem shape other than 2.
                                If giGarmentType <> 5 Then
                                    If Not udtStyle.CbBoxPleat And Not udtStyle.BKickPleat And udtStyle.HemShape <> 2 Then
                                        dpP1.X = CbNeckPt.X
                                        dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                                        ' The neck stub runs SeamAll in +Y from CbNeckPt. It is
                                        ' drawn with DrawHemlineSeam, which gives it the same
                                        ' colMarking colour DrawCB would.
                                        Call DrawHemlineSeam(CbNeckPt, dpP1)
                                    End If
                                End If
                                ' The hem stub depends on the hemline treatment text. With "None",
                                ' hem shapes 1, 3 and 4 still drop the stub for a kick pleat or
                                ' garment type 5, and every other shape gets it. With any other
                                ' text, only a CB box pleat suppresses it.
                                If udtStyleText.HemlineTreatment = "None" Then
                                    If Not udtStyle.CbBoxPleat Then
                                        Select Case udtStyle.HemShape
                                            Case 1, 3, 4
                                                ' "Not giGarmentType = 5" reads as Not
                                                ' (giGarmentType = 5) because the comparison binds
                                                ' tighter than Not, so this is simply a
                                                ' garment-type-5 exclusion.
                                                If Not udtStyle.BKickPleat And Not giGarmentType = 5 Then
                                                    dpP1.X = CbHem.X
                                                    dpP1.Y = CbHem.Y - HemAllowance
                                                    Call DrawHemlineSeam(CbHem, dpP1)
                                                End If
                                            Case Else
                                                dpP1.X = CbHem.X
                                                dpP1.Y = CbHem.Y - HemAllowance
                                                Call DrawHemlineSeam(CbHem, dpP1)
                                        End Select
                                    End If
                                Else
                                    ' With a hemline treatment set, only the CB box pleat is
                                    ' checked; hem shape and kick pleat do not affect the stub.
                                    If Not udtStyle.CbBoxPleat Then
                                        dpP1.X = CbHem.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        Call DrawHemlineSeam(CbHem, dpP1)
                                    End If
                                End If
                        End Select
                End Select
            Case 1, 2, 3, 4
                ' Hem shape 2 cuts the hem corner to a plain SeamAll depth for every back closure
                ' from 1 to 4.
                If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                ' Garment types 3 and 5 land in an empty Case and draw nothing. Type 1 draws
                ' centre-back lines only for the two dress styles below, and every other type
                ' draws the extension corner.
                Select Case giGarmentType
                    Case 3, 5
                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Dress", "Strapless Dress"
                                ' For both dress styles a horizontal line runs SeamAll toward -X
                                ' from CbHem. Example: CbHem (-8, 0) and SeamAll 0.5 give (-8, 0)
                                ' to (-8.5, 0).
                                dpP1.X = CbHem.X - udtSetting.SeamAll
                                dpP1.Y = CbHem.Y
                                Call DrawCB(CbHem, dpP1)
                        End Select
                        ' Fitting Dress also draws a vertical at CbHem.X - SeamAll from the hem Y
                        ' up to CbNeckPt.Y, then a horizontal ending at CbNeckPt itself. This
                        ' closes a SeamAll-wide strip along centre back when CbNeckPt.X equals
                        ' CbHem.X.
                        If udtStyleText.UStyle = "Fitting Dress" Then
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll
                            dpP1.Y = CbNeckPt.Y
                            Call DrawCB(dpP0, dpP1)
                            dpP0.X = CbHem.X - udtSetting.SeamAll
                            dpP0.Y = CbNeckPt.Y
                            Call DrawCB(dpP0, CbNeckPt)
                        End If
                    Case Else
                        Select Case udtStyleText.LStyle
                            ' The "Zig Zag Yoke" lower style draws nothing here. Other styles draw
                            ' only when the hemline treatment text is "None".
                            Case "Zig Zag Yoke"
                            Case Else
                                If udtStyleText.HemlineTreatment = "None" Then
                                    ' Repeats the hem-shape check at the top of this branch, so it
                                    ' leaves the value unchanged.
                                    If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll
                                    ' The corner X comes from CbNeckPt.X and BExtension, not from
                                    ' CbHem.X. Body side 1 places it at CbNeckPt.X - BExtension +
                                    ' SeamAll and any other side at - SeamAll. Example: CbNeckPt.X
                                    ' -10, BExtension 1 and SeamAll 0.625 give -10.375 for side 1
                                    ' and -11.625 otherwise.
                                    Select Case giBBodySide
                                        Case 1
                                            dpP0.X = CbHem.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                            ' The vertical of the corner runs from the hem Y down
                                            ' HemAllowance at that X, meeting the end of the
                                            ' horizontal just drawn. dpP1.X is copied from dpP0.X
                                            ' so the two ends share the exact value.
                                            dpP0.X = CbNeckPt.X - BExtension + udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = dpP0.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)
                                        Case Else
                                            dpP0.X = CbHem.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                            dpP0.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbNeckPt.X - BExtension - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)
                                    End Select
                                End If
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Chooses how far to move the front pieces when pieces are separated and writes the result
    ''' into dpOffset. Values are assigned only on matched branches. Any unmatched combination, such
    ''' as a HemlineSweep other than 1, 100 or 2, leaves dpOffset as the caller passed it.
    ''' GetCollectionsSeparatePiecesFrontOffset handles the four collection garment types on its
    ''' own.
    ''' </summary>
    Friend Sub GetSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)
        Select Case giGarmentType
            Case gtPMB06, gtPMB05, gtPMB07, gtPMB08
                ' The box-pleat adjustment below sits inside Case Else, so for these types only
                ' the adjustment inside the called routine applies.
                Call GetCollectionsSeparatePiecesFrontOffset(dpOffset)
            Case Else
                Select Case giGarmentType
                    Case 15
                        Select Case udtStyleText.LStyle
                            Case Is = "Petticoat", "Crinoline"
                                ' "Case Is =" with a list matches either name. Example: HemFlare 4
                                ' gives X -(3 + 4) = -7 and Y 0.
                                dpOffset.X = -(3 + (udtSetting.HemFlare))
                                dpOffset.Y = 0
                            Case "Hoop Skirt"
                                ' Hoop skirts get a fixed -40 regardless of flare.
                                dpOffset.X = -40
                                dpOffset.Y = 0
                        End Select
                    Case 8
                        Select Case udtStyleText.LStyle
                            Case Is = "Asymmetrical"
                                ' Asymmetrical moves the front +3 in X, the opposite direction
                                ' from the other styles here.
                                dpOffset.X = 3
                                dpOffset.Y = 0
                            Case "Petticoat"
                                dpOffset.X = -(3 + (udtSetting.HemFlare))
                                dpOffset.Y = 0
                            Case "Hoop Skirt"
                                dpOffset.X = -40
                                dpOffset.Y = 0
                            Case "Yoked"
                                Select Case udtStyle.LYoke
                                    Case 100
                                        dpOffset.X = 0
                                        ' Yoke value 100 moves the pieces down in Y instead of
                                        ' sideways. For garment type 8 the distance is a third of
                                        ' FinLength, so FinLength 30 gives (0, -10). Types 3 and 5
                                        ' use the full FinLength, giving (0, -30).
                                        dpOffset.Y = -(udtSetting.FinLength / 3)
                                    Case Else
                                        Select Case udtStyle.HemlineSweep
                                            Case 1, 100
                                                ' Straight sweeps (1 or 100) shift 3 left and flared
                                                ' sweeps (2) shift 3 + HemFlare left, so HemFlare
                                                ' 2.5 gives -5.5.
                                                dpOffset.X = -3
                                                dpOffset.Y = 0
                                            Case 2
                                                dpOffset.X = -(3 + (udtSetting.HemFlare))
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 100
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + (udtSetting.HemFlare))
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case 3, 5
                        Select Case udtStyleText.LStyle
                            Case Is = "Asymmetrical"
                                dpOffset.X = 3
                                dpOffset.Y = 0
                            Case "Yoked"
                                Select Case udtStyle.LYoke
                                    Case 100
                                        dpOffset.X = 0
                                        dpOffset.Y = -udtSetting.FinLength
                                    Case Else
                                        Select Case udtStyle.HemlineSweep    '1=Straight, 2=Flared
                                            Case 1, 100
                                                dpOffset.X = -3
                                                dpOffset.Y = 0
                                            Case 2
                                                dpOffset.X = -(3 + (udtSetting.HemFlare))
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 100
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + (udtSetting.HemFlare))
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case 12 'Full Slip
                        Select Case udtStyleText.LStyle
                            Case "Flounced"
                                ' Flounced full slips move right by twice FinLength and down by
                                ' FinLength, so FinLength 20 gives (40, -20). The flounced case
                                ' for other types below gives (-20, -30) for the same length.
                                dpOffset.X = 2 * udtSetting.FinLength
                                dpOffset.Y = -udtSetting.FinLength
                            Case Else
                                Select Case udtStyle.HemlineSweep
                                    Case 1, 100
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + (udtSetting.HemFlare))
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Flounced"
                                dpOffset.X = -udtSetting.FinLength
                                dpOffset.Y = -(1.5 * udtSetting.FinLength)
                            Case Else
                                Select Case udtStyle.HemlineSweep    '1=Straight, 2=Flared
                                    Case 1, 100
                                        dpOffset.X = -3
                                        dpOffset.Y = 0
                                    Case 2
                                        dpOffset.X = -(3 + (udtSetting.HemFlare))
                                        dpOffset.Y = 0
                                End Select
                        End Select
                End Select
                ' Side-seam box pleats widen the gap by PleatWidth + 1 on top of whatever X was
                ' chosen, including an X left unchanged. Example: X -3 and PleatWidth 2 give -3 -
                ' 3 = -6.
                If udtStyle.SsBoxPleat Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)
        End Select
    End Sub
    ''' <summary>
    ''' Back-piece counterpart of GetSeparatePiecesFrontOffset. Most offsets are multiples or sums
    ''' of FPlacketWidth combined with HemFlare, PleatWidth or a gathered waist width. FPlacketWidth
    ''' starts at 0 and is passed to GetHip before any branch reads it. As in the front routine,
    ''' each assigned branch sets Y to 0, and unmatched combinations leave dpOffset as passed.
    ''' </summary>
    Friend Sub GetSeparatePiecesBackOffset(ByRef dpOffset As Point2d)
        Dim FPlacketWidth As Double
        Dim BPlacketWidth As Double
        Dim RetVal As Integer

        FPlacketWidth = 0
        BPlacketWidth = 0
        Select Case giGarmentType
            Case gtPMB06, gtPMB05, gtPMB07, gtPMB08
                ' GetHip is not called on this path because the collections routine calls it
                ' itself.
                Call GetCollectionsSeparatePiecesBackOffset(dpOffset)
            Case Else
                Call GetHip(FPlacketWidth, BPlacketWidth)
                Select Case giGarmentType
                    Case 8, 15
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Select Case udtStyleText.LStyle
                                    Case "Gored", "Petticoat"
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                ' Two-gore flared skirts get the widest gap. Example
                                                ' with FPlacketWidth 10 and HemFlare 2: two gores
                                                ' give -(10 + 8) = -18, other gore counts give -(10
                                                ' + 3) = -13, and other flared styles give -(10 + 2)
                                                ' = -12.
                                                dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 4))
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 1.5))
                                                dpOffset.Y = 0
                                        End Select
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                            ' Sweeps other than 2 are chosen by lower style. The bare "Select"
                            ' keyword is the same statement as "Select Case".
                            Case Else
                                Select udtStyleText.LStyle
                                    Case "Box Pleats"
                                        ' Example with FPlacketWidth 10: box pleats give -35,
                                        ' slinky or petticoat -15, scarf hem -25, and any other
                                        ' style -10.
                                        dpOffset.X = -(FPlacketWidth * 3.5)
                                        dpOffset.Y = 0
                                    Case "Slinky", "Petticoat"
                                        dpOffset.X = -(FPlacketWidth * 1.5)
                                        dpOffset.Y = 0
                                    Case "Scarf Hem"
                                        dpOffset.X = -(FPlacketWidth * 2.5)
                                        dpOffset.Y = 0
                                    Case "Gathered"
                                        ' Gathered skirts size the gap from the gathered waist:
                                        ' SkirtGathers times (WaistCir + WaistEase), divided by 3.
                                        ' Example: SkirtGathers 2, WaistCir 28 and WaistEase 1
                                        ' give -(2 * 29 / 3), about -19.33.
                                        dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -FPlacketWidth
                                        dpOffset.Y = 0
                                End Select
                        End Select
                        ' For garment types 8 and 15 the pleat adjustment follows either sweep
                        ' branch. Gored skirts subtract four pleat widths and others PleatWidth +
                        ' 2. Example: PleatWidth 1.5 on X -10 gives -16 for gored and -13.5
                        ' otherwise.
                        If udtStyle.SsBoxPleat Then
                            Select Case udtStyleText.LStyle
                                Case "Gored"
                                    dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
                                Case Else
                                    dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
                            End Select
                        End If
                    Case 5
                        ' Both FDarts branches assign the same -FPlacketWidth, so the dart style
                        ' does not change the result for garment type 5.
                        Select Case udtStyle.FDarts
                            Case 100
                                dpOffset.X = -FPlacketWidth
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -FPlacketWidth
                                dpOffset.Y = 0
                        End Select
                    ' Garment type 3 follows the same pattern as types 8 and 15 but has no
                    ' box-pleat step at the end. Only non-flared gored skirts get the
                    ' four-pleat-width adjustment, inside their own case.
                    Case 3
                        Select Case udtStyle.HemlineSweep
                            Case 2
                                Select Case udtStyleText.LStyle
                                    Case "Gored"
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 4))
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 1.5))
                                                dpOffset.Y = 0
                                        End Select
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                            Case Else
                                Select udtStyleText.LStyle
                                    Case "Gored"
                                        Select Case udtStyle.NumGores
                                            Case 2
                                                dpOffset.X = -FPlacketWidth
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -FPlacketWidth
                                                dpOffset.Y = 0
                                        End Select
                                        If udtStyle.SsBoxPleat Then
                                            dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
                                        End If
                                    Case "Box Pleats"
                                        dpOffset.X = -(FPlacketWidth * 3.5)
                                        dpOffset.Y = 0
                                    Case "Slinky"
                                        dpOffset.X = -FPlacketWidth
                                        dpOffset.Y = 0
                                    Case "Trouser Pleats"
                                        ' Trouser pleats ignore FPlacketWidth and use 3 +
                                        ' PleatWidth, so PleatWidth 2 gives -5.
                                        dpOffset.X = -(3 + udtSetting.PleatWidth)
                                        dpOffset.Y = 0
                                    Case "Petticoat"
                                        dpOffset.X = -(FPlacketWidth * 1.5)
                                        dpOffset.Y = 0
                                    Case "Scarf Hem"
                                        dpOffset.X = -(FPlacketWidth * 2.5)
                                        dpOffset.Y = 0
                                    Case "Gathered"
                                        dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -FPlacketWidth
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        ' All other garment types branch on sweep. Straight sweeps look at front
                        ' darts, the hem shape text, the component flag and the upper style.
                        ' Flared sweeps add HemFlare, scaled by 1.5 when FDarts is 100. A sweep
                        ' outside 1, 100 and 2 assigns nothing, but the box-pleat step below still
                        ' subtracts from the X passed in.
                        Select Case udtStyle.HemlineSweep    '1=Straight, 2=Flared
                            Case 1, 100
                                ' With FDarts 100, garment types 2, 4 and 7 take 1.5 times the
                                ' width and other types the width alone. Example: FPlacketWidth 8
                                ' gives -12 or -8.
                                If udtStyle.FDarts = 100 Then
                                    Select Case giGarmentType
                                        Case 2, 4, 7
                                            dpOffset.X = -(FPlacketWidth * 1.5)
                                            dpOffset.Y = 0
                                        Case Else
                                            dpOffset.X = -FPlacketWidth
                                            dpOffset.Y = 0
                                    End Select
                                Else
                                    ' This tests the text field udtStyleText.HemShape, not the
                                    ' numeric udtStyle.HemShape used elsewhere. A scarf hem adds a
                                    ' fixed 10, so FPlacketWidth 8 gives -18.
                                    Select Case udtStyleText.HemShape
                                        Case "Scarf Hem"
                                            dpOffset.X = -(FPlacketWidth + 10)
                                            dpOffset.Y = 0
                                        Case Else
                                            ' Component flag 2 picks the gap by vest or cape
                                            ' style, and any other upper style gets FPlacketWidth
                                            ' + 3. Example with FPlacketWidth 8: classic vest -8,
                                            ' Belissima cape -12, cape -16, others -11.
                                            If giComponentFlag = 2 Then
                                                Select Case udtStyleText.UStyle
                                                    Case "Classic Vest"
                                                        dpOffset.X = -FPlacketWidth
                                                        dpOffset.Y = 0
                                                    Case "Belissima Cape"
                                                        dpOffset.X = -(FPlacketWidth * 1.5)
                                                        dpOffset.Y = 0
                                                    Case "Cape"
                                                        dpOffset.X = -(FPlacketWidth * 2)
                                                        dpOffset.Y = 0
                                                    Case Else
                                                        dpOffset.X = -(FPlacketWidth + 3)
                                                        dpOffset.Y = 0
                                                End Select
                                            Else
                                                ' For other component flags, slant-seam and cape
                                                ' styles double the width. The inner FDarts select
                                                ' assigns -FPlacketWidth on both arms.
                                                Select Case udtStyleText.UStyle
                                                    Case "Slant Seam", "Cape"
                                                        dpOffset.X = -(FPlacketWidth * 2)
                                                        dpOffset.Y = 0
                                                    Case Else
                                                        Select Case udtStyle.FDarts
                                                            Case 100
                                                                dpOffset.X = -FPlacketWidth
                                                                dpOffset.Y = 0
                                                            Case Else
                                                                dpOffset.X = -FPlacketWidth
                                                                dpOffset.Y = 0
                                                        End Select
                                                End Select
                                            End If
                                    End Select
                                End If
                            Case 2
                                Select Case udtStyle.FDarts
                                    Case 100
                                        ' Example with FPlacketWidth 8 and HemFlare 2: FDarts 100
                                        ' gives -(8 + 3) = -11, and other dart values give -(8 +
                                        ' 2) = -10.
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 1.5))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                        ' Back darts decide the pleat adjustment: BDarts 100 subtracts four pleat
                        ' widths, and other values subtract PleatWidth + 2.
                        If udtStyle.SsBoxPleat Then
                            Select Case udtStyle.BDarts
                                Case 100
                                    dpOffset.X = dpOffset.X - (udtSetting.PleatWidth * 4)
                                Case Else
                                    dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 2)
                            End Select
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Selects every entity on layer lLayerNum, passes them to AlignSelectedBP with the four
    ''' points, and leaves the drawing with no selection and no active filter. AddSeams,
    ''' SeparatePieces, the flip routines, ScaleSelectedPieces and the layer-changing routines
    ''' repeat this selection sequence.
    ''' </summary>
    Friend Sub AlignPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d, ByVal dpP3 As Point2d)
        Try
            ' Preview mode is off while entities are selected and changed, and it is turned back
            ' on at the end.
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            ' SetLayer with notUsed as the entity argument makes lLayerNum the current layer; no
            ' entity is moved.
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            ' The filter uses the layer alone, with every other criterion passed as notUsed, so
            ' the following SelectAll picks up only that layer's entities.
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            ' SelectAll's result gates the alignment. An empty layer skips AlignSelectedBP but
            ' still runs the cleanup.
            If bReturnVal = True Then
                Call AlignSelectedBP(dpP0, dpP1, dpP2, dpP3)
            End If
            ' The filter is cleared and switched off so that later SelectAll calls, here or in
            ' other routines, are no longer limited to this layer.
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            ' Errors go to GeneralError with the current method's name, found by reflection, and
            ' are not rethrown.
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Builds seam allowances around the entities of one layer and colour, using udtSetting.SeamAll
    ''' as the width. The allowance is coloured colSeams and placed on the source layer, because
    ''' lNewLayerNum is just a copy of lLayerNum. Mitre, True by default, is passed to the CAD call
    ''' unchanged.
    ''' </summary>
    Friend Sub AddSeams(ByVal lLayerNum As Integer, ByVal lLayerColor As Color, Optional ByVal Mitre As Boolean = True)
        Dim lNewLayerNum As Integer, dpSAColor As Color
        Try
            lNewLayerNum = lLayerNum
            dpSAColor = colSeams
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            ' Unlike the other layer routines, the filter also matches lLayerColor, so only
            ' entities of that colour on the layer receive allowances.
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, lLayerColor, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            ' The allowance colour and target layer are set before
            ' CreateSeamAllowanceWithAreaFromSelected runs, because that call takes only the width
            ' and the mitre flag.
            gActiveCAD.SetSeamAllowanceColor(dpSAColor)
            gActiveCAD.SetSeamAllowanceLayer(lNewLayerNum)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                gActiveCAD.CreateSeamAllowanceWithAreaFromSelected(udtSetting.SeamAll, Mitre)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Moves every entity on one layer by the displacement from MovePt1 to MovePt2. Example:
    ''' MovePt1 (0, 0) and MovePt2 (-5, 2) shift the layer 5 left and 2 up. The move is gated on
    ''' IsAnythingSelected, not on SelectAll's return value.
    ''' </summary>
    Friend Sub MoveSelectedPiece(ByVal lLayerNum As Integer, ByVal MovePt1 As Point2d, ByVal MovePt2 As Point2d)
        Try
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected = True Then
                Call MoveSelectedBP(MovePt1, MovePt2)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shifts a whole layer by MovePt, using the origin as the base point. dpBasePt is never
    ''' assigned, so it keeps the default (0, 0) of Point2d and the displacement equals MovePt.
    ''' Example: MovePt (-25, 0) moves the layer 25 left, as TestRectangle does for layLBack.
    ''' </summary>
    Friend Sub SeparatePieces(ByVal lLayerNum As Integer, ByVal MovePt As Point2d)
        Dim dpBasePt As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected = True Then
                Call MoveSelectedBP(dpBasePt, MovePt)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            ' For layers 104 and 112 the applied displacement is also stored in the global sloper
            ' offsets, replacing any earlier value. Other code can then find where those layers
            ' now sit.
            If lLayerNum = 104 Or lLayerNum = 112 Then
                gdSloperXOffset = MovePt.X
                gdSloperYOffset = MovePt.Y
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Makes the entity held in glEHandle0 current and sets line type lLineType on it. It does not
    ''' touch the last drawn entity.
    ''' </summary>
    Friend Sub SetLineType(ByVal lLineType As Integer)
        gActiveCAD.SetCurrentEntity(glEHandle0)
        gActiveCAD.SetLineType(glEHandle0, lLineType)
    End Sub

    ''' <summary>
    ''' Draws a straight marking in colMarking. Most helpers in this module follow the same steps:
    ''' Add*BP creates the entity, then gActiveCAD.Last writes the newest entity's handle into
    ''' lEntityType and returns whether one exists. Only when it does is that handle made current
    ''' and coloured. The colour is set on the entity itself, so it does not depend on the current
    ''' drawing colour.
    ''' </summary>
    Friend Sub DrawMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d) 'Straight Line
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        ' Last must come straight after AddLineBP. If another entity were added in between, that
        ' entity would be the one recoloured.
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Same as DrawMarkings, but AddArcBP adds a three-point arc through dpP0, dpP1 and dpP2.
    ''' </summary>
    Friend Sub DrawArcMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d) 'Arc
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws the notch as a plain colMarking line between two points the caller supplies.
    ''' LeftNotch, RightNotch, TopNotch and BottomNotch instead build a fixed 0.25 line from a
    ''' single point.
    ''' </summary>
    Friend Sub DrawNotch(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a colMarking line between the two points, the same way DrawMarkings does.
    ''' </summary>
    Friend Sub DrawWaistline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws a dart leg from DartPoint to dpP1 in colMarking. Dart types 0 and 1 add the same
    ''' straight line, and the inner PieceType selects have empty cases, so PieceType does not
    ''' change the result.
    ''' </summary>
    Friend Sub DrawDartLegNew(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d, ByVal DartType As Integer, ByVal PieceType As Integer)
        Dim lEntityType As Long
        lEntityType = notUsed
        Select Case DartType
            Case 0 'PointDart
                Select Case PieceType
                    Case 0 'Front
                    Case 1 'Back
                End Select
                Call AddLineBP(DartPoint, dpP1)
            Case 1 'AngledDart
                Select Case PieceType
                    Case 0 'Front
                    Case 1 'Back
                End Select
                Call AddLineBP(DartPoint, dpP1)
        End Select
        ' The colour step runs after the Select whatever DartType was given, and it colours
        ' whichever entity Last reports.
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a curved dart leg as a three-point arc in colMarking; the straight DrawDartLeg uses
    ''' colDartLeg instead.
    ''' </summary>
    Friend Sub DrawCurvedUpperDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a straight dart leg in colDartLeg, which sets dart legs apart from colMarking
    ''' markings. DrawCenterBackDarts calls this twice for each dart.
    ''' </summary>
    Friend Sub DrawDartLeg(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(DartPoint, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colDartLeg)
        End If
    End Sub
    ''' <summary>
    ''' Draws a waist pleat line from DartPoint to dpP1 in colMarking, unlike DrawWaistDartLeg,
    ''' which uses colDartLeg.
    ''' </summary>
    Friend Sub DrawWaistPleat(ByVal DartPoint As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed

        Call AddLineBP(DartPoint, dpP1)

        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a waist dart leg in colDartLeg. Here lEntityType is reset after the line is added,
    ''' just before Last fills it.
    ''' </summary>
    Friend Sub DrawWaistDartLeg(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long

        Call AddLineBP(dpP0, dpP1)

        lEntityType = notUsed
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colDartLeg)
        End If
    End Sub
    ''' <summary>
    ''' Draws a dart centre line in colDartLeg. DrawCenterBackDarts draws it from the centre-back
    ''' line to the dart tip.
    ''' </summary>
    Friend Sub DrawDartCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colDartLeg)
        End If
    End Sub

    ''' <summary>
    ''' Draws a pleat centre line in colMarking and then applies line type 41, so it differs from
    ''' plain markings only in its line style.
    ''' </summary>
    Friend Sub DrawPleatCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long, iLineType As Integer
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
            iLineType = 41
            gActiveCAD.SetLineType(lEntityType, iLineType)
        End If
    End Sub
    ''' <summary>
    ''' Draws a centre-front line in colMarking. FinishFrontSeamAllowances uses it for the short
    ''' neck and hem stubs.
    ''' </summary>
    Friend Sub DrawCF(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a centre-back line in colMarking. FinishBackHemAllowances uses it for the dress
    ''' strips.
    ''' </summary>
    Friend Sub DrawCB(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a hemline in colMarking. The side-vent routines use it for the bottom vent edge when
    ''' the hem is straight and unadjusted, and otherwise add a plain AddLineBP line in the current
    ''' layer colour.
    ''' </summary>
    Friend Sub DrawHemline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a curved hemline through three points in colMarking.
    ''' </summary>
    Friend Sub DrawHemlineCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a straight hem or seam allowance line in colMarking. The Finish and kick-pleat
    ''' routines call it for every allowance segment.
    ''' </summary>
    Friend Sub DrawHemlineSeam(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Three-point arc version of DrawHemlineSeam, also in colMarking.
    ''' </summary>
    Friend Sub DrawHemlineSeamCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a grainline shaft in colMarking. The arrowheads are drawn only when Last finds the
    ''' shaft, and they use colGrainline, so shaft and heads differ in colour.
    ''' </summary>
    Friend Sub DrawGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
            Call DrawGrainlineArrows(dpP0, dpP1, colGrainline)
        End If
    End Sub

    ''' <summary>
    ''' Draws a grainline turned by dAngle about its midpoint. PLength and dpMid come from the
    ''' original ends. LinePt then places each new end PLength / 2 from the midpoint, using the old
    ''' end as the direction and -dAngle as the turn, so the line keeps its original length.
    ''' Example: ends (0, 0) and (0, 10) give midpoint (0, 5), with each new end 5 from it.
    ''' SetBiasLineXData tags the entity in place of recolouring it.
    ''' </summary>
    Friend Sub DrawBiasGrainline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dAngle As Double)
        Dim lEntityType As Long, PLength As Double, dpMid As Point2d
        lEntityType = notUsed
        PLength = LINELENGTH(dpP0, dpP1)
        Call LocateMid(dpP0, dpP1, dpMid)
        ' dpP0 and dpP1 are ByVal, so writing the turned ends back into them changes only local
        ' copies. dpMid and PLength were fixed from the original ends first, so the two LinePt
        ' calls do not affect each other.
        Call LinePt(dpMid, dpP0, PLength / 2, -dAngle, dpP0)
        Call LinePt(dpMid, dpP1, PLength / 2, -dAngle, dpP1)
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            Call SetBiasLineXData(lEntityType)
            Call DrawGrainlineArrows(dpP0, dpP1, colGrainline)
        End If
    End Sub

    ''' <summary>
    ''' Draws a double-headed arrow along the dpP0-dpP1 line, two barbs at each end, coloured
    ''' LayerColor. dRatio is never assigned, so it is 0, and each head sits where Locate places
    ''' ratio 0 from that end. A second Locate point at 0.25 sets the direction, and LinePt places
    ''' two barbs 0.25 long at plus and minus gd45Angle from it.
    ''' </summary>
    Friend Sub DrawGrainlineArrows(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal LayerColor As Color)
        Dim lEntityType As Long, dpStart As Point2d, dpP2 As Point2d, dpP3 As Point2d, dpP4 As Point2d, dRatio As Double
        lEntityType = notUsed
        Call Locate(dpP0, dpP1, dRatio, dpStart)
        Call Locate(dpP0, dpP1, dRatio + 0.25, dpP2)
        Call LinePt(dpStart, dpP2, 0.25, gd45Angle, dpP3)
        Call LinePt(dpStart, dpP2, 0.25, -gd45Angle, dpP4)
        ' The first pair of barbs belongs to the dpP0 end. Each AddLineBP is followed by its own
        ' Last so that each barb is coloured separately.
        Call AddLineBP(dpStart, dpP3)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, LayerColor)
        End If
        Call AddLineBP(dpStart, dpP4)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, LayerColor)
        End If

        ' Swapping the Locate arguments repeats the construction from the dpP1 end, so the second
        ' head points the other way.
        Call Locate(dpP1, dpP0, dRatio, dpStart)
        Call Locate(dpP1, dpP0, dRatio + 0.25, dpP2)
        Call LinePt(dpStart, dpP2, 0.25, gd45Angle, dpP3)
        Call LinePt(dpStart, dpP2, 0.25, -gd45Angle, dpP4)
        Call AddLineBP(dpStart, dpP3)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, LayerColor)
        End If
        Call AddLineBP(dpStart, dpP4)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, LayerColor)
        End If
    End Sub

    ''' <summary>
    ''' Draws a circle in colMarking from centre dpP0 and a second point dpP1 chosen by the caller.
    ''' The fixed-size helpers below pass a point straight below the centre.
    ''' </summary>
    Friend Sub DrawCircleMarking(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Adds one circle of radius 0.125 at dpP0; the second point passed to AddCircleBP lies 0.125
    ''' below the centre.
    ''' </summary>
    Friend Sub CircleMarking(ByVal dpP0 As Point2d) 'Filled Circle
        Dim dpP1 As Point2d, lEntityType As Long
        lEntityType = notUsed
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.125
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Ease circle of radius 0.06, drawn the same way as CircleMarking.
    ''' </summary>
    Friend Sub EaseCircleMarking(ByVal dpP0 As Point2d) 'Filled Circle
        Dim dpP1 As Point2d, lEntityType As Long
        lEntityType = notUsed
        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.06
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Ease circle of radius 0.06 with a horizontal and a vertical line through the centre, each
    ''' 0.12 long, so the mark reads as a crossed circle.
    ''' </summary>
    Friend Sub FilledEaseCircleMarking(ByVal CenterPt As Point2d) 'Filled Circle
        Dim dpP0 As Point2d, dpP1 As Point2d, lEntityType As Long
        lEntityType = notUsed
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.06
        Call AddCircleBP(CenterPt, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Outline square of side 0.12 centred on CenterPt, drawn as top, left, right and bottom edges.
    ''' </summary>
    Friend Sub EaseRectangleMarking(ByVal CenterPt As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y + 0.06
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X - 0.06
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.06
        dpP0.Y = CenterPt.Y + 0.06
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.06
        dpP0.Y = CenterPt.Y - 0.06
        dpP1.X = CenterPt.X + 0.06
        dpP1.Y = CenterPt.Y - 0.06
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    Friend Sub FilledCircleMarking(ByVal CenterPt As Point2d) 'Filled Circle
        Dim dpP0 As Point2d, dpP1 As Point2d, lEntityType As Long
        lEntityType = notUsed
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        Call AddCircleBP(CenterPt, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' An X mark made of the two diagonals of the 0.25 square around CenterPt. XMarking draws the
    ''' same two lines.
    ''' </summary>
    Friend Sub DrawXMarking(ByVal CenterPt As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Outline square of side 0.25 centred on CenterPt, with edges in the same order as
    ''' EaseRectangleMarking.
    ''' </summary>
    Friend Sub RectangleMarking(ByVal CenterPt As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Adds a 2 by 2 test square with two lines of text on layPrintTest, once only: if the layer
    ''' already has data, the routine does nothing. When the drawing has content, the square is
    ''' placed from the zoom window after zooming to a full selection. When the drawing is empty,
    ''' pNtPt stays at (0, 0). The layer is blocked at the end.
    ''' </summary>
    Friend Sub PrintRectangle()
        Dim pNtPt As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpCorner As Point2d, dpSize As Point2d

        ' This layer-data check keeps repeated calls from stacking more test squares.
        If gActiveCAD.GetLayerHasData(layPrintTest) = False Then
            ' The layer and colour are made current first, because the square edges and text below
            ' are added without the per-entity colouring the marking helpers use.
            gActiveCAD.SetLayer(notUsed, layPrintTest)
            gActiveCAD.SetColor(notUsed, colMarking)
            If gActiveCAD.IsDrawingEmpty = False Then
                bReturnVal = gActiveCAD.SelectAll
                If bReturnVal Then
                    gActiveCAD.ZoomSelectedTool()
                    Call GetCurrentZoomBP(dpCorner, dpSize)
                    ' The centre X is the second value from GetCurrentZoomBP plus 1. Example:
                    ' dpSize.X 30 gives centre (31, 0) and a square from (30, -1) to (32, 1).
                    pNtPt.X = dpSize.X + 1
                    pNtPt.Y = 0
                End If
            End If
            dpP0.X = pNtPt.X - 1
            dpP0.Y = pNtPt.Y + 1
            dpP1.X = pNtPt.X + 1
            dpP1.Y = pNtPt.Y + 1
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = pNtPt.X - 1
            dpP0.Y = pNtPt.Y + 1
            dpP1.X = pNtPt.X - 1
            dpP1.Y = pNtPt.Y - 1
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = pNtPt.X + 1
            dpP0.Y = pNtPt.Y + 1
            dpP1.X = pNtPt.X + 1
            dpP1.Y = pNtPt.Y - 1
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = pNtPt.X - 1
            dpP0.Y = pNtPt.Y - 1
            dpP1.X = pNtPt.X + 1
            dpP1.Y = pNtPt.Y - 1
            Call AddLineBP(dpP0, dpP1)


            dpP0.X = pNtPt.X - 0.5
            dpP0.Y = pNtPt.Y
            ' gsPieceName is a global reused here as the text buffer, and it is left holding "2 in
            ' (5 cm)". Any later routine that draws gsPieceName, such as DrawSloperMarkings, must
            ' set it again.
            gsPieceName = "Print Test"
            Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)

            ' The second text line sits 0.25 below the first, and both start 0.5 left of the
            ' centre.
            dpP0.Y = pNtPt.Y - 0.25
            gsPieceName = "2 in (5 cm)"
            Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)


            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            ' DeSelectAll and ZoomAllTool run before BlockLayer, so the view shows the whole
            ' drawing and nothing is selected when the layer is blocked.
            Call BlockLayer(layPrintTest, gActiveCAD)
        End If

    End Sub

    ''' <summary>
    ''' Square of side 0.25 with both diagonals, six colMarking lines in all.
    ''' </summary>
    Friend Sub FilledRectangleMarking(ByVal CenterPt As Point2d) 'Filled Square
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws a diamond from four colMarking edges joining the points 0.125 above, below, left and
    ''' right of CenterPt, plus a vertical and a horizontal line through the centre. Every line goes
    ''' through DrawMarkings, which handles the colouring.
    ''' </summary>
    Friend Sub DrawDiamondMarking(ByVal CenterPt As Point2d)      'Diamond a.k.a. Quadrafoil
        Dim dpP0 As Point2d, dpP1 As Point2d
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
    ''' Outline triangle with its apex 0.125 above CenterPt and a base 0.25 wide at 0.125 below;
    ''' only the three edges are drawn.
    ''' </summary>
    Friend Sub DrawTriangleMarking(ByVal CenterPt As Point2d)      'Filled Triangle
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws the front kick-pleat outline as three allowance lines: a top edge at FinLength +
    ''' KickPleatHeight from X = SeamAll to X = PleatWidth, a vertical at PleatWidth down to the
    ''' lower edge, and a lower edge back to SeamAll. Example: FinLength 24, KickPleatHeight 8,
    ''' HemWidth 1.5, CfExtension 0, SeamAll 0.625 and PleatWidth 2 give top (0.625, 32)-(2, 32),
    ''' vertical (2, 22.5)-(2, 32) and bottom (2, 22.5)-(0.625, 22.5).
    ''' </summary>
    Friend Sub DrawFrontKickPleat(ByVal FinLength As Double)
        Dim dpP0 As Point2d, dpP1 As Point2d
        Dim PleatDepth As Double, HemDepth As Double
        PleatDepth = udtSetting.KickPleatHeight
        ' With no seam allowance the hem depth counts as 0, so the lower edge sits at FinLength -
        ' CfExtension.
        If udtSetting.SeamAll > 0 Then HemDepth = udtSetting.HemWidth Else HemDepth = 0
        dpP0.X = udtSetting.SeamAll
        dpP0.Y = FinLength + PleatDepth
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + PleatDepth
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = udtSetting.PleatWidth
        dpP0.Y = FinLength - HemDepth - udtSetting.CfExtension
        dpP1.X = udtSetting.PleatWidth
        dpP1.Y = FinLength + PleatDepth
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = udtSetting.PleatWidth
        dpP0.Y = FinLength - HemDepth - udtSetting.CfExtension
        dpP1.X = udtSetting.SeamAll
        dpP1.Y = FinLength - HemDepth - udtSetting.CfExtension
        Call DrawHemlineSeam(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back kick-pleat counterpart of DrawFrontKickPleat. It is mirrored to negative X around
    ''' -gdBodyWidth and uses CbExtension in place of CfExtension. It first sets the layer and
    ''' colour for the garment type; types other than 2, 3, 4, 7 and 8 keep whatever layer and
    ''' colour were current.
    ''' </summary>
    Friend Sub DrawBackKickPleat(ByVal FinLength As Double)
        Dim dpP0 As Point2d, dpP1 As Point2d
        Dim PleatDepth As Double, HemDepth As Double
        Select Case giGarmentType
            Case 2, 4, 7
                Call gActiveCAD.SetLayer(notUsed, layUBack)
                Call gActiveCAD.SetColor(notUsed, colUBack)
            Case 3, 8
                Call gActiveCAD.SetLayer(notUsed, layLBack)
                Call gActiveCAD.SetColor(notUsed, colLBack)
        End Select

        PleatDepth = udtSetting.KickPleatHeight
        ' Same hem-depth rule as the front pleat: HemWidth only when a seam allowance exists.
        If udtSetting.SeamAll > 0 Then HemDepth = udtSetting.HemWidth Else HemDepth = 0

        Select Case udtStyle.CbBackStyle
            Case 2
                ' Back style 2 starts the top edge at -gdBodyWidth; other styles start it SeamAll
                ' further out.
                dpP0.X = -gdBodyWidth
            Case Else
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
        End Select
        dpP0.Y = FinLength + PleatDepth
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + PleatDepth

        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP0.Y = FinLength - HemDepth - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP1.Y = FinLength + PleatDepth
        Call DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + udtSetting.PleatWidth)
        dpP0.Y = FinLength - HemDepth - udtSetting.CbExtension
        ' The lower edge ends at -gdBodyWidth, while for most styles the top edge starts at
        ' -(gdBodyWidth + SeamAll).
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - HemDepth - udtSetting.CbExtension
        Call DrawHemlineSeam(dpP0, dpP1)

        'Extra line for possible error
        dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
        ' The closing vertical at -(gdBodyWidth + SeamAll) spans HemDepth, from FinLength -
        ' CbExtension down to the lower edge. Example: FinLength 24, HemWidth 1.5, CbExtension 0
        ' and SeamAll 0.625 give a line from Y 24 to 22.5.
        dpP0.Y = FinLength - udtSetting.CbExtension
        dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
        dpP1.Y = FinLength - HemDepth - udtSetting.CbExtension
        Call DrawHemlineSeam(dpP0, dpP1)
    End Sub
    ''' <summary>
    ''' Adds up the lengths of the selected entities and shows the total in the status bar. The
    ''' selection is walked with FirstSelected and NextSelected exactly GetSelectionCount times.
    ''' EntityLength is asked only for kinds 1, 8 and 3, and every other kind adds 0. An empty
    ''' selection shows 0.
    ''' </summary>
    Friend Sub GetSelectedLengths()
        'Gets the length of one or more selected entities
        'Not used in Pieces
        Dim lselect As Long, ltype As Long
        Dim il4 As Long, iL5 As Long, Temp1 As String
        Dim dLength As Double, dArclength As Double, dPolyLine As Double, dTotalLength As Double
        dTotalLength = 0
        il4 = gActiveCAD.GetSelectionCount

        'get the first selection
        gActiveCAD.FirstSelected(lselect)
        For iL5 = 0 To il4 - 1
            ' The per-entity lengths are reset on each pass, so an unmatched kind cannot add the
            ' previous entity's length again.
            dLength = 0 : dArclength = 0 : dPolyLine = 0
            ltype = gActiveCAD.GetKind(lselect)
            If ltype = 1 Then
                gActiveCAD.EntityLength(lselect, dLength)
                dArclength = 0
                dPolyLine = 0
            ElseIf ltype = 8 Then
                gActiveCAD.EntityLength(lselect, dArclength)
                dLength = 0
                dPolyLine = 0
            ElseIf ltype = 3 Then
                gActiveCAD.EntityLength(lselect, dPolyLine)
                dArclength = 0
                dLength = 0
            End If
            dTotalLength = dTotalLength + dLength + dArclength + dPolyLine
            gActiveCAD.NextSelected(lselect)
        Next iL5
        ' Outside release mode the raw total is shown with " in", and the converted value is added
        ' when metric units are chosen. In release mode only the total times dUnits is shown, with
        ' the unit abbreviation. Example: total 10, dUnits 2.54 and sUnitsAbr "cm" in metric show
        ' "10 in 25.4 cm" outside release and "25.4 cm" in release, as far as RoundNum leaves
        ' those values as they are.
        If gbReleaseMode = False Then
            Temp1 = RoundNum(dTotalLength).ToString & " in"
            If udtGlobal.iUnits = 1 Then    'metric
                Temp1 = Temp1 & " " & RoundNum(dTotalLength * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
            End If
        Else
            Temp1 = RoundNum(dTotalLength * udtGlobal.dUnits).ToString & " " & udtGlobal.sUnitsAbr
        End If
        frmMain.sbShowMeas.Caption = Temp1
    End Sub

    ''' <summary>
    ''' Shows the symbol name of the first selected entity of kind 14 in the front drawing
    ''' gsDrawFrontCAD and stops the walk there. If no selected entity is of kind 14, or nothing is
    ''' selected, the status bar caption is left unchanged.
    ''' </summary>
    Friend Sub GetFrontSymbolName()
        Dim lselect As Long, ltype As Long
        Dim iL4 As Long, iL5 As Long
        Dim lEntityType As Long, bReturnVal As Boolean, Temp1 As String
        Temp1 = ""
        iL4 = gsDrawFrontCAD.GetSelectionCount
        gsDrawFrontCAD.FirstSelected(lselect)
        For iL5 = 0 To iL4 - 1
            ltype = gsDrawFrontCAD.GetKind(lselect)
            If ltype = 14 Then
                Temp1 = gsDrawFrontCAD.GetSymbolName(lselect)
                Exit For
            End If
            gsDrawFrontCAD.NextSelected(lselect)
        Next iL5
        ' ltype still holds the kind of the last entity inspected, or 0 if the loop never ran. It
        ' is 14 only when the loop ended through Exit For.
        If ltype = 14 Then
            frmMain.sbShowMeas.Caption = Temp1
        End If
    End Sub
    ''' <summary>
    ''' Same as GetFrontSymbolName, but reads the selection in the back drawing gsDrawBackCAD.
    ''' </summary>
    Friend Sub GetBackSymbolName()
        Dim lselect As Long, ltype As Long
        Dim iL4 As Long, iL5 As Long
        Dim lEntityType As Long, bReturnVal As Boolean, Temp1 As String
        Temp1 = ""
        iL4 = gsDrawBackCAD.GetSelectionCount
        gsDrawBackCAD.FirstSelected(lselect)
        For iL5 = 0 To iL4 - 1
            ltype = gsDrawBackCAD.GetKind(lselect)
            If ltype = 14 Then
                Temp1 = gsDrawBackCAD.GetSymbolName(lselect)
                Exit For
            End If
            gsDrawBackCAD.NextSelected(lselect)
        Next iL5
        If ltype = 14 Then
            frmMain.sbShowMeas.Caption = Temp1
        End If
    End Sub
    ''' <summary>
    ''' Mirrors all entities on one layer across a vertical axis through the centre of their extent,
    ''' so the pieces swap left and right in place. The extent comes from zooming to the selection
    ''' and reading the zoom window. Afterward the previous zoom is restored and the user tool is
    ''' reset to gNoTool.
    ''' </summary>
    Friend Sub FlipSelected(ByVal lLayerNum As Integer)
        Dim dpFirstPt As Point2d, dpSecondPt As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpFirstPt, dpSecondPt)
                Dim dpCenter As Point2d, dpLastPt As Point2d
                ' The two values from GetCurrentZoomBP are treated as opposite corners. Example:
                ' corners (2, 4) and (10, 20) give centre (6, 12) and axis point (6, 13), which is
                ' the vertical line X = 6.
                dpCenter.X = dpFirstPt.X + (dpSecondPt.X - dpFirstPt.X) / 2
                dpCenter.Y = dpFirstPt.Y + (dpSecondPt.Y - dpFirstPt.Y) / 2
                dpLastPt.X = dpCenter.X
                dpLastPt.Y = dpCenter.Y + 1
                Call MirrorSelectedBP(dpCenter, dpLastPt, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = gNoTool
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the whole drawing, not one layer, across a vertical axis through its centre. The
    ''' selection is made through CADAll but checked and processed on gActiveCAD. The view ends with
    ''' ZoomAllTool, not the previous zoom.
    ''' </summary>
    Friend Sub FlipVerticalForPrint() 'Jumpsuit
        Dim dpFirstPt As Point2d, dpSecondPt As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            CADAll.SelectAll()
            If gActiveCAD.IsAnythingSelected Then
                Call gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpFirstPt, dpSecondPt)
                Dim dpCenter As Point2d, dpLastPt As Point2d
                dpCenter.X = dpFirstPt.X + (dpSecondPt.X - dpFirstPt.X) / 2
                dpCenter.Y = dpFirstPt.Y + (dpSecondPt.Y - dpFirstPt.Y) / 2
                dpLastPt.X = dpCenter.X
                dpLastPt.Y = dpCenter.Y + 1
                Call MirrorSelectedBP(dpCenter, dpLastPt, False)
            End If
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = gNoTool
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Selects one layer, passes dpP0 and ScalePoint to ScaleSelectedBP, then zooms to the whole
    ''' drawing. No redraw is requested here.
    ''' </summary>
    Friend Sub ScaleSelectedPieces(ByVal lLayerNum As Integer, ByVal dpP0 As Point2d, ByVal ScalePoint As Point2d)
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call ScaleSelectedBP(dpP0, ScalePoint)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomAllTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a line between two points with a 0.125 circle at each end. CircleMarking already
    ''' colours each circle, and the Last and SetColor after it apply the same colour again.
    ''' </summary>
    Friend Sub DrawDOGS(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        Call CircleMarking(dpP0)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
        Call CircleMarking(dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Moves every entity on lOldLayerNum to lNewLayerNum without changing its colour. The filter
    ''' is set directly on the layer, without first making it current, and preview mode is left as
    ''' it is. The view ends zoomed to show everything.
    ''' </summary>
    Friend Sub ChangeJumpsuitLayers(ByVal lOldLayerNum As Integer, ByVal lNewLayerNum As Integer)        'Inactive
        Dim lEntityType As Long

        lEntityType = notUsed

        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(notUsed, lOldLayerNum, notUsed, notUsed, notUsed)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        If bReturnVal = True Then
            ' FirstSelected and NextSelected return False once the selection is used up, which
            ' ends the loop.
            bReturnVal = gActiveCAD.FirstSelected(lEntityType)
            While bReturnVal = True
                gActiveCAD.SetLayer(lEntityType, lNewLayerNum)
                bReturnVal = gActiveCAD.NextSelected(lEntityType)
            End While
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
    End Sub

    ''' <summary>
    ''' Moves every entity on one layer to lNewLayer and recolours it lNewColor, with the same
    ''' preview and error handling as the other layer routines. The loop runs only when
    ''' IsAnythingSelected is true.
    ''' </summary>
    Friend Sub ChangeLayers(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)
        Dim lEntityType As Long
        lEntityType = notUsed
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If gActiveCAD.IsAnythingSelected Then
                bReturnVal = gActiveCAD.FirstSelected(lEntityType)
                While bReturnVal = True
                    gActiveCAD.SetLayer(lEntityType, lNewLayer)
                    gActiveCAD.SetColor(lEntityType, lNewColor)
                    bReturnVal = gActiveCAD.NextSelected(lEntityType)
                End While
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Circle of radius 0.0625, half the size of CircleMarking.
    ''' </summary>
    Friend Sub SmallCircleMarking(ByVal dpP0 As Point2d) 'Filled Circle
        Dim dpP1 As Point2d

        Dim lEntityType As Long
        lEntityType = notUsed

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.0625
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Circle of radius 0.03125, a quarter the size of CircleMarking.
    ''' </summary>
    Friend Sub TinyCircleMarking(ByVal dpP0 As Point2d) 'Filled Circle
        Dim dpP1 As Point2d

        Dim lEntityType As Long
        lEntityType = notUsed

        dpP1.X = dpP0.X
        dpP1.Y = dpP0.Y - 0.03125
        Call AddCircleBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws the same two diagonals of a 0.25 square as DrawXMarking.
    ''' </summary>
    Friend Sub XMarking(ByVal CenterPt As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.125
        dpP0.Y = CenterPt.Y - 0.125
        dpP1.X = CenterPt.X - 0.125
        dpP1.Y = CenterPt.Y + 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Outline square of side 0.125 centred on CenterPt.
    ''' </summary>
    Friend Sub SmallRectangleMarking(ByVal CenterPt As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X - 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    Friend Sub LeftNotch(ByVal CenterPt As Point2d)
        Dim dpP0 As Point2d, lEntityType As Long

        lEntityType = notUsed
        dpP0.X = CenterPt.X + 0.25
        dpP0.Y = CenterPt.Y
        Call AddLineBP(CenterPt, dpP0)

        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    Friend Sub RightNotch(ByVal CenterPt As Point2d)
        Dim dpP0 As Point2d, lEntityType As Long

        lEntityType = notUsed
        dpP0.X = CenterPt.X - 0.25
        dpP0.Y = CenterPt.Y
        Call AddLineBP(CenterPt, dpP0)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    Friend Sub TopNotch(ByVal CenterPt As Point2d)
        Dim dpP0 As Point2d, lEntityType As Long

        lEntityType = notUsed
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y - 0.25
        Call AddLineBP(CenterPt, dpP0)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    Friend Sub BottomNotch(ByVal CenterPt As Point2d)
        Dim dpP0 As Point2d, lEntityType As Long

        lEntityType = notUsed
        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.25
        Call AddLineBP(CenterPt, dpP0)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Draws a star of four strokes: two diagonals built with LinePt and Locate, then a horizontal
    ''' and a vertical stroke, each 0.25 long, through CenterPt. dpP1 is set before each diagonal,
    ''' but only the horizontal stroke uses it.
    ''' </summary>
    Friend Sub StarMarking(ByVal CenterPt As Point2d)      'Star
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        Dim dpP2 As Point2d, dpP3 As Point2d
        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        ' LinePt starts at the centre, heads toward the left point dpP0, goes 0.125 out and turns
        ' by 45 degrees converted to radians. Locate then finds the other end from dpP2 toward the
        ' centre, using 0.25.
        Call LinePt(CenterPt, dpP0, 0.125, DEG2RAD(45), dpP2)
        Call Locate(dpP2, CenterPt, 0.25, dpP3)
        Call AddLineBP(dpP2, dpP3)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        ' The second diagonal uses -45 degrees, mirroring the first.
        Call LinePt(CenterPt, dpP0, 0.125, DEG2RAD(-45), dpP2)
        Call Locate(dpP2, CenterPt, 0.25, dpP3)
        Call AddLineBP(dpP2, dpP3)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If


        dpP0.X = CenterPt.X - 0.125
        dpP0.Y = CenterPt.Y
        dpP1.X = CenterPt.X + 0.125
        dpP1.Y = CenterPt.Y
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X
        dpP0.Y = CenterPt.Y + 0.125
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y - 0.125
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Rotates every entity on one layer about dpP0 by dAngle degrees. DEG2RAD converts the angle
    ''' to radians for RotateSelectedBP, so callers pass degrees.
    ''' </summary>
    Friend Sub RotatePieces(ByVal lLayerNum As Long, ByVal dpP0 As Point2d, ByVal dAngle As Double)
        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetLayer(notUsed, lLayerNum)
        gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        If gActiveCAD.IsAnythingSelected = True Then
            Call RotateSelectedBP(dpP0, DEG2RAD(dAngle))
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.RedrawTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub
    ''' <summary>
    ''' Draws a boning centre line in colDartLeg with line type 41, the same line type
    ''' DrawPleatCenter uses.
    ''' </summary>
    Friend Sub DrawBoningCenter(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long, iLineType As Integer
        lEntityType = notUsed

        iLineType = 41
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colDartLeg)
            gActiveCAD.SetLineType(lEntityType, iLineType)  'Boning Center
        End If
    End Sub
    ''' <summary>
    ''' Arc version of DrawBoningCenter, drawn through three points.
    ''' </summary>
    Friend Sub DrawBoningCenterCurve(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dpP2 As Point2d)
        Dim lEntityType As Long, iLineType As Integer
        lEntityType = notUsed

        iLineType = 41
        Call AddArcBP(dpP0, dpP1, dpP2)

        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colDartLeg)
            gActiveCAD.SetLineType(lEntityType, iLineType)  'Boning Center
        End If
    End Sub
    ''' <summary>
    ''' Marks the bust point on the sloper with a circle of radius 0.125. X is the negated
    ''' udtShell.BustPoint, and Y is udtMeas.Cf + 2.75 - udtShell.BustDepth + BustAdj. Example:
    ''' BustPoint 3.5, Cf 14, BustDepth 9.5 and BustAdj 0 give centre (-3.5, 7.25).
    ''' </summary>
    Friend Sub DrawSloperBustPt(ByVal BustAdj As Double)
        Dim CenterPt As Point2d, dp2 As Point2d, lMarkingRad As Double

        lMarkingRad = 0.125
        Dim lEntityType As Long
        CenterPt = Nothing
        lEntityType = notUsed

        CenterPt.X = -(udtShell.BustPoint / 1)
        CenterPt.Y = udtMeas.Cf + 2.75 - udtShell.BustDepth + BustAdj
        dp2.X = CenterPt.X
        dp2.Y = CenterPt.Y - lMarkingRad

        Call AddCircleBP(CenterPt, dp2)

        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws a front side vent or side placket on layer iLayerNum in LayerColor, but only when
    ''' giFBodySide is 0; other body sides draw nothing. It builds an extension PLength wide beside
    ''' the side seam, from the vent top dpP1 down to the hem, then adds a fold or vent marking and
    ''' a bottom edge. For an untreated straight hem with a seam allowance it also draws the inner
    ''' hem sewing lines. FSideHem is ByVal, so the HemShape 100 change stays inside this call.
    ''' </summary>
    Friend Sub DrawFrontSideVent(ByVal FinLength As Double, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dpP0 As Point2d, dpMid As Point2d, dpStart As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d
        Dim KickPleatDepth As Double, PLength As Double, FPlacketWidth As Double, HemDepth As Double
        ' Hem shape 100 raises the hem point by FrontHemDepth before any geometry uses it.
        If udtStyle.HemShape = 100 Then FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth
        If giFBodySide = 0 Then
            ' Any hemline treatment, CF extension or tummy adjustment makes the vent's hem return
            ' only SeamAll deep; otherwise it is HemWidth deep.
            If udtStyle.HemlineTreatment > 0 Or udtSetting.CfExtension <> 0.0 Or udtSetting.TummyAdj > 0 Then
                HemDepth = udtSetting.SeamAll
            Else
                HemDepth = udtSetting.HemWidth
            End If
            If udtStyleText.UStyle = "Side Placket" Then
                ' A front side placket is two button widths plus 0.375 plus SeamAll wide. Example:
                ' ButtonWidth 0.75 and SeamAll 0.625 give 1.5 + 0.375 + 0.625 = 2.5. Plain vents
                ' use PleatWidth.
                PLength = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Else
                PLength = udtSetting.PleatWidth
            End If
            Call gActiveCAD.SetLayer(notUsed, iLayerNum)
            Call gActiveCAD.SetColor(notUsed, LayerColor)
            ' dpP1 is the top of the vent, always at the hip X. With waist fit 3, plackets take
            ' the waist height and vents take FinLength + KickPleatHeight.
            Select Case udtStyle.WaistFit
                Case 3
                    If udtStyleText.UStyle = "Side Placket" Then
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideWaist.Y
                    Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FinLength + udtSetting.KickPleatHeight
                    End If
                Case Else
                    ' When FinLength + KickPleatHeight is above the hip Y, a vent follows the side
                    ' curve. KickPleatDepth is the excess, and LocatePtArc measures it along the
                    ' arc from FSideHip, through a point 0.25 above it, toward FSideWaist.
                    ' Example: FinLength 20, KickPleatHeight 8 and hip Y 25 give a depth of 3. In
                    ' this case a placket takes Y 0 at the hip X.
                    If FinLength + udtSetting.KickPleatHeight > FSideHip.Y Then
                        If udtStyleText.UStyle = "Side Placket" Then
                            dpP1.X = FSideHip.X
                            dpP1.Y = 0
                        Else
                            KickPleatDepth = FinLength + udtSetting.KickPleatHeight - FSideHip.Y
                            dpP3.X = FSideHip.X
                            dpP3.Y = FSideHip.Y + 0.25
                            Call LocatePtArc(FSideHip, dpP3, FSideWaist, KickPleatDepth, dpP1)
                        End If
                    Else
                        ' Below the hip, the vent top sits straight above the hem point at
                        ' FinLength + KickPleatHeight.
                        dpP1.X = FSideHem.X
                        dpP1.Y = FinLength + udtSetting.KickPleatHeight
                    End If
            End Select
            ' The extension's outer edge lies PLength toward -X from the hem point and runs from
            ' the vent-top height down to the hem height. dpP3 is its lower corner.
            dpP2.X = FSideHem.X - PLength
            dpP2.Y = dpP1.Y
            dpP3.X = dpP2.X
            dpP3.Y = FSideHem.Y
            ' Plackets leave out the top edge and keep only the outer vertical.
            If udtStyleText.UStyle <> "Side Placket" Then
                Call AddLineBP(dpP1, dpP2)
            End If
            Call AddLineBP(dpP2, dpP3)

            If udtStyleText.UStyle = "Side Placket" Then
                ' For a placket, dpP0 and dpP1 are reused as the midpoints of the top and bottom
                ' of the extension, which gives a centre line through it.
                Call LocateMid(dpP1, dpP2, dpP0)
                Call LocateMid(FSideHem, dpP3, dpP1)
                Call DrawMarkings(dpP0, dpP1)
            Else
                ' For a vent, the marking runs from the hip X at KickPleatHeight above the hem
                ' down to the hem point.
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHem.Y + udtSetting.KickPleatHeight
                Call DrawMarkings(dpP0, FSideHem)
            End If

            'Since TreatHems draws the straight lines W/out the hem Return is NOT showing up from CS rectangle tool as vent
            'Solution = Draw lines if TreatHems = no (0) AND HemShape = Straight Allow Circular but don't extend line out
            If udtStyle.HemlineTreatment = 0 And udtStyle.HemShape = 1 And udtSetting.TummyAdj = 0 And udtSetting.CfExtension = 0 Then
                ' In the straight-hem case DrawHemline draws the bottom edge in colMarking.
                ' Otherwise AddLineBP leaves it in the layer colour set above.
                Call DrawHemline(dpP3, FSideHem)
            Else
                Call AddLineBP(dpP3, FSideHem)
            End If
            If udtStyle.HemlineTreatment = 0 Then
                'Only draw inner side vent sewing lines if style is not circular
                If udtSetting.SeamAll > 0 And udtStyle.HemShape = 1 Then
                    ' Two allowance lines form an inner corner. A vertical SeamAll inside dpP3
                    ' runs HemDepth toward -Y from the hem, and a horizontal at that depth runs
                    ' from the hem point to it. Example: dpP3.X 8, SeamAll 0.625, HemDepth 1.5 and
                    ' hem Y 0 give a vertical at X 7.375 from 0 to -1.5 and a horizontal from the
                    ' hem X to 7.375 at Y -1.5.
                    dpP0.X = dpP3.X - udtSetting.SeamAll
                    dpP0.Y = dpP3.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = dpP3.Y - HemDepth
                    Call DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y - HemDepth
                    dpP1.X = dpP3.X - udtSetting.SeamAll
                    dpP1.Y = dpP0.Y
                    Call DrawHemlineSeam(dpP0, dpP1)
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Back side vent or placket, mirrored to lie toward +X from the hem. It runs for every back
    ''' body side and uses one button width in the placket size. It has no curved-side branch: when
    ''' the vent would reach above the hip, dpP1 goes to the hip X with Y 0 for vents and plackets
    ''' alike.
    ''' </summary>
    Friend Sub DrawBackSideVent(ByVal FinLength As Double, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dpP0 As Point2d, dpMid As Point2d, dpStart As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d, ExitPt As Point2d
        Dim KickPleatDepth As Double, PLength As Double, BPlacketWidth As Double, HemDepth As Double
        ' The back hem also uses FrontHemDepth when the hem shape is 100. BSideHem is ByVal, so
        ' only the local copy changes.
        If udtStyle.HemShape = 100 Then BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth
        If udtStyle.HemlineTreatment > 0 Or udtSetting.CbExtension <> 0.0 Or udtSetting.TummyAdj > 0 Then
            HemDepth = udtSetting.SeamAll
        Else
            HemDepth = udtSetting.HemWidth
        End If
        If udtStyleText.UStyle = "Side Placket" Then
            ' Example: ButtonWidth 0.75 and SeamAll 0.625 give 0.75 + 0.375 + 0.625 = 1.75,
            ' compared with 2.5 for the front placket.
            PLength = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        Else
            PLength = udtSetting.PleatWidth
        End If
        Call gActiveCAD.SetLayer(notUsed, iLayerNum)
        Call gActiveCAD.SetColor(notUsed, LayerColor)
        Select Case udtStyle.WaistFit
            Case 3
                If udtStyleText.UStyle = "Side Placket" Then
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideWaist.Y
                Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = FinLength + udtSetting.KickPleatHeight
                End If
            Case Else
                If FinLength + udtSetting.KickPleatHeight > BSideHip.Y Then
                    dpP1.X = BSideHip.X
                    dpP1.Y = 0
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = FinLength + udtSetting.KickPleatHeight
                End If
        End Select
        ' The extension lies PLength toward +X from the back hem point, and dpP3 is its lower
        ' corner.
        dpP2.X = BSideHem.X + PLength
        dpP2.Y = dpP1.Y
        dpP3.X = dpP2.X
        dpP3.Y = BSideHem.Y
        If udtStyleText.UStyle <> "Side Placket" Then
            Call AddLineBP(dpP1, dpP2)
        End If
        Call AddLineBP(dpP2, dpP3)

        If udtStyleText.UStyle = "Side Placket" Then
            Call LocateMid(dpP1, dpP2, dpP0)
            Call LocateMid(BSideHem, dpP3, dpP1)
            Call DrawMarkings(dpP0, dpP1)
        Else
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHem.Y + udtSetting.KickPleatHeight
            Call DrawMarkings(dpP0, BSideHem)
        End If

        'Since TreatHems draws the straight lines W/out the hem Return is NOT showing up from CS rectangle tool as vent
        'Solution = Draw lines if TreatHems = no (0) AND HemShape = Straight Allow Circular but don't extend line out
        If udtStyle.HemlineTreatment = 0 And (udtStyle.HemShape = 1 Or udtStyle.HemShape = 3) And udtSetting.TummyAdj = 0 And udtSetting.CbExtension = 0 Then
            ' This branch runs when HemlineTreatment = 0, HemShape is 1 or 3, TummyAdj = 0 and
            ' CbExtension = 0. The front vent accepts HemShape 1 only.
            Call DrawHemline(dpP3, BSideHem)
        Else
            Call AddLineBP(dpP3, BSideHem)
        End If
        If udtStyle.HemlineTreatment = 0 Then
            'Only draw inner side vent sewing lines if style is not circular
            If udtSetting.SeamAll > 0 And (udtStyle.HemShape = 1 Or udtStyle.HemShape = 3) Then
                ' No sewing lines are drawn when SeamAll is 0. The front vent requires SeamAll > 0
                ' and HemShape 1.
                dpP0.X = dpP3.X + udtSetting.SeamAll
                ' Mirror of the front inner corner: the vertical is SeamAll beyond dpP3 toward +X,
                ' and the horizontal runs from the hem X to it at HemDepth below the hem.
                dpP0.Y = dpP3.Y
                dpP1.X = dpP0.X
                dpP1.Y = dpP3.Y - HemDepth
                Call DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y - HemDepth
                dpP1.X = dpP3.X + udtSetting.SeamAll
                dpP1.Y = dpP0.Y
                Call DrawHemlineSeam(dpP0, dpP1)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws horizontal back torso darts from the centre-back line, for seated figures only. Two or
    ''' three darts sit at fixed fractions of CbNeckPt.Y, and BClosure 4 adds a mirrored set toward
    ''' -X. It returns without drawing for back neckline 100 and for the listed upper styles.
    ''' </summary>
    Friend Sub DrawCenterBackDarts(ByVal CbNeckPt As Point2d)
        Dim BustDist As Double
        Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, dpP3 As Point2d
        Select Case udtStyle.BNeckline
            Case 100
                Exit Sub
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Strapless", "Victorian", "Corset 3", "Strapped", "Capelet"
                        Exit Sub
                    Case Else
                        If udtMeas.SeatedFigure Then
                            Select Case udtStyle.BDarts
                                Case 100
                                    ' BDarts 100 takes the dart length from BTorsoDartPosition;
                                    ' otherwise it is a quarter of the back width, so BWidth 16
                                    ' gives 4.
                                    BustDist = udtSetting.BTorsoDartPosition
                                Case Else
                                    BustDist = udtMeas.BWidth / 2 / 2
                            End Select
                            ' Each dart has its tip BustDist from centre back at the chosen
                            ' height, legs from points 0.5 above and below on the centre-back
                            ' line, and a centre line from centre back to the tip. Example:
                            ' CbNeckPt (0, 20) and BustDist 4 put the first tip at (4, 15), with
                            ' legs from (0, 15.5) and (0, 14.5).
                            dpP3.X = CbNeckPt.X + BustDist
                            dpP3.Y = CbNeckPt.Y * 0.75
                            dpP2.X = CbNeckPt.X
                            dpP2.Y = dpP3.Y
                            dpP0.X = CbNeckPt.X
                            dpP0.Y = dpP3.Y + 0.5
                            dpP1.X = dpP0.X
                            dpP1.Y = dpP3.Y - 0.5
                            Call DrawDartLeg(dpP0, dpP3)
                            Call DrawDartLeg(dpP1, dpP3)
                            Call DrawDartCenter(dpP2, dpP3)

                            ' The second dart only changes the height, to half of CbNeckPt.Y;
                            ' dpP3.X keeps the tip distance from the first dart, so with the same
                            ' example its tip is at (4, 10).
                            dpP3.Y = CbNeckPt.Y * 0.5
                            dpP2.X = CbNeckPt.X
                            dpP2.Y = dpP3.Y
                            dpP0.X = CbNeckPt.X
                            dpP0.Y = dpP3.Y + 0.5
                            dpP1.X = dpP0.X
                            dpP1.Y = dpP3.Y - 0.5
                            Call DrawDartLeg(dpP0, dpP3)
                            Call DrawDartLeg(dpP1, dpP3)
                            Call DrawDartCenter(dpP2, dpP3)

                            ' A third dart, at a quarter of the neck height, is added only when no
                            ' separate back torso darts are chosen.
                            If udtStyle.NumBTorsoDarts = 0 Then
                                dpP3.Y = CbNeckPt.Y * 0.25
                                dpP2.X = CbNeckPt.X
                                dpP2.Y = dpP3.Y
                                dpP0.X = CbNeckPt.X
                                dpP0.Y = dpP3.Y + 0.5
                                dpP1.X = dpP0.X
                                dpP1.Y = dpP3.Y - 0.5
                                Call DrawDartLeg(dpP0, dpP3)
                                Call DrawDartLeg(dpP1, dpP3)
                                Call DrawDartCenter(dpP2, dpP3)
                            End If

                            ' Closure 4 repeats the same darts toward -X, so both sides of an
                            ' opening at centre back get them.
                            Select Case udtStyle.BClosure
                                Case 4
                                    dpP3.X = CbNeckPt.X - BustDist
                                    dpP3.Y = CbNeckPt.Y * 0.75
                                    dpP2.X = CbNeckPt.X
                                    dpP2.Y = dpP3.Y
                                    dpP0.X = CbNeckPt.X
                                    dpP0.Y = dpP3.Y + 0.5
                                    dpP1.X = dpP0.X
                                    dpP1.Y = dpP3.Y - 0.5
                                    Call DrawDartLeg(dpP0, dpP3)
                                    Call DrawDartLeg(dpP1, dpP3)
                                    Call DrawDartCenter(dpP2, dpP3)

                                    dpP3.Y = CbNeckPt.Y * 0.5
                                    dpP2.X = CbNeckPt.X
                                    dpP2.Y = dpP3.Y
                                    dpP0.X = CbNeckPt.X
                                    dpP0.Y = dpP3.Y + 0.5
                                    dpP1.X = dpP0.X
                                    dpP1.Y = dpP3.Y - 0.5
                                    Call DrawDartLeg(dpP0, dpP3)
                                    Call DrawDartLeg(dpP1, dpP3)
                                    Call DrawDartCenter(dpP2, dpP3)

                                    If udtStyle.NumBTorsoDarts = 0 Then
                                        dpP3.Y = CbNeckPt.Y * 0.25
                                        dpP2.X = CbNeckPt.X
                                        dpP2.Y = dpP3.Y
                                        dpP0.X = CbNeckPt.X
                                        dpP0.Y = dpP3.Y + 0.5
                                        dpP1.X = dpP0.X
                                        dpP1.Y = dpP3.Y - 0.5
                                        Call DrawDartLeg(dpP0, dpP3)
                                        Call DrawDartLeg(dpP1, dpP3)
                                        Call DrawDartCenter(dpP2, dpP3)
                                    End If
                            End Select
                        End If
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Draws a sloper guide line in colMarking and labels it with the global gsPieceName, which the
    ''' caller must set first. The label starts at X dTextPlace and 0.125 above dpP0.Y.
    ''' </summary>
    Friend Sub DrawSloperMarkings(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d, ByVal dTextPlace As Double)

        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        ' dpP0 is ByVal, so moving it to the label position does not affect the caller's point.
        dpP0.X = dTextPlace
        dpP0.Y = dpP0.Y + 0.125 'room for characters above or below line
        Call AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
    End Sub
    ''' <summary>
    ''' Draws a knee line in colMarking between the two points.
    ''' </summary>
    Friend Sub DrawKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Draws the back knee line, then, for panel lower styles on seated figures, adds two arcs from
    ''' dpP0 that bulge 0.5 to either side of the midpoint. In the princess cases the arc ends are
    ''' also shifted 0.5, so each arc ends off the line. In the other cases both arcs end at dpP1.
    ''' </summary>
    Friend Sub DrawBackKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim dpP2 As Point2d, dpP3 As Point2d, dpp12 As Point2d
        Dim lEntityType As Long
        lEntityType = notUsed
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
        ' Lower styles not listed get only the straight knee line.
        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel", "Convertible"
                If udtMeas.SeatedFigure Then
                    Call LocateMid(dpP0, dpP1, dpP2)
                    Select Case giGarmentType
                        Case gtPMB06
                            ' For gtPMB06 the princess form is also chosen by three back dart
                            ' constants, not only by the dart text.
                            If (udtStyleText.LDarts = "Princess") Or (udtStyle.BDarts = bsp3) Or (udtStyle.BDarts = sp3) Or (udtStyle.BDarts = Vps3) Then
                                ' Example: dpP0 (0, 10) and dpP1 (8, 10) give midpoint (4, 10).
                                ' The arcs run from (0, 10) through (4, 9.5) to (8, 9.5), and
                                ' through (4, 10.5) to (8, 10.5).
                                dpp12.X = dpP1.X
                                dpp12.Y = dpP1.Y - 0.5
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y - 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpp12)
                                dpp12.Y = dpP1.Y + 0.5
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y + 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpp12)
                            Else
                                ' With the same ends, the arcs run from (0, 10) through (4, 9.5)
                                ' and through (4, 10.5), and both end at (8, 10).
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y - 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpP1)
                                dpP3.X = dpP2.X
                                dpP3.Y = dpP2.Y + 0.5
                                Call DrawArcMarkings(dpP0, dpP3, dpP1)
                            End If
                        Case Else
                            Select Case udtStyleText.LDarts
                                Case "Princess"
                                    dpp12.X = dpP1.X
                                    dpp12.Y = dpP1.Y - 0.5
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y - 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpp12)
                                    dpp12.Y = dpP1.Y + 0.5
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y + 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpp12)
                                Case Else
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y - 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpP1)
                                    dpP3.X = dpP2.X
                                    dpP3.Y = dpP2.Y + 0.5
                                    Call DrawArcMarkings(dpP0, dpP3, dpP1)
                            End Select
                    End Select
                End If
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Draws two four-line outlines around CenterPt, the first on the lower-front layer and the
    ''' second on the lower-back layer, then SeparatePieces moves the back layer 25 left. Each line
    ''' takes the current layer colour; none is coloured per entity.
    ''' </summary>
    Friend Sub TestRectangle(ByVal CenterPt As Point2d)
        'dp1 = front & dp2= back
        Dim dpP1 As Point2d, dpP2 As Point2d
        Call gActiveCAD.SetLayer(notUsed, layLFront)
        Call gActiveCAD.SetColor(notUsed, colLFront)
        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X + 10
        dpP2.Y = CenterPt.Y + 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X - 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X + 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = CenterPt.X - 10
        dpP1.Y = CenterPt.Y - 10
        dpP2.X = CenterPt.X + 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        Call gActiveCAD.SetLayer(notUsed, layLBack)
        Call gActiveCAD.SetColor(notUsed, colLBack)
        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X
        dpP2.Y = CenterPt.Y + 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = CenterPt.X
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X - 10
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = CenterPt.X + 10
        dpP1.Y = CenterPt.Y + 10
        dpP2.X = CenterPt.X
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)

        dpP1.X = CenterPt.X - 10
        dpP1.Y = CenterPt.Y - 10
        dpP2.X = CenterPt.X
        dpP2.Y = CenterPt.Y - 10
        Call AddLineBP(dpP1, dpP2)
        ' SeparatePieces moves by this vector from the origin, so the back outline ends up 25
        ' units left of the front one.
        dpP1.X = -25
        dpP1.Y = 0
        Call SeparatePieces(layLBack, dpP1)
    End Sub
    ''' <summary>
    ''' Square of side 0.125 with both diagonals, the small version of FilledRectangleMarking.
    ''' </summary>
    Friend Sub SmallFilledRectangleMarking(ByVal CenterPt As Point2d) 'Filled Square
        Dim lEntityType As Long
        lEntityType = notUsed
        Dim dpP0 As Point2d, dpP1 As Point2d
        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X - 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X + 0.0625
        dpP0.Y = CenterPt.Y + 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y - 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If

        dpP0.X = CenterPt.X - 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X + 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
        dpP0.X = CenterPt.X + 0.0625
        dpP0.Y = CenterPt.Y - 0.0625
        dpP1.X = CenterPt.X - 0.0625
        dpP1.Y = CenterPt.Y + 0.0625
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub
    ''' <summary>
    ''' Moves every entity on one layer to lNewLayer and recolours it, like ChangeLayers. It does
    ''' not make the source layer current first, and it ends with ZoomAllTool instead of RedrawTool.
    ''' The loop is gated on SelectAll's result.
    ''' </summary>
    Friend Sub ChangeSelectedLayer(ByVal lLayerNum As Integer, ByVal lNewLayer As Integer, ByVal lNewColor As Color)
        Dim lEntityType As Long
        lEntityType = notUsed
        gActiveCAD.SetPreviewMode(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
        gActiveCAD.SetSelectionFilterActive(True)
        bReturnVal = gActiveCAD.SelectAll()
        If bReturnVal = True Then
            bReturnVal = gActiveCAD.FirstSelected(lEntityType)
            While bReturnVal = True
                gActiveCAD.SetLayer(lEntityType, lNewLayer)
                gActiveCAD.SetColor(lEntityType, lNewColor)
                bReturnVal = gActiveCAD.NextSelected(lEntityType)
            End While
        End If
        gActiveCAD.ClearSelectionFilter()
        gActiveCAD.SetSelectionFilterActive(False)
        gActiveCAD.DeSelectAll()
        gActiveCAD.ZoomAllTool()
        gActiveCAD.SetPreviewMode(True)
    End Sub
    ''' <summary>
    ''' Picks the layer and colour for pattern piece iPattern from the garment type, the component
    ''' flag and the upper style, writes them to the ByRef arguments, and makes them current on
    ''' gActiveCAD. Codes 9 to 16 map straight to fixed lining and facing layers. A combination that
    ''' matches no branch assigns nothing, so the caller's incoming values are the ones made
    ''' current. Select Case takes the first matching Case, so a gtPMB constant equal to an earlier
    ''' literal would take that earlier branch.
    ''' </summary>
    Friend Sub GetLayer(ByRef iLayerNum As Integer, ByRef LayerColor As Color, ByVal iPattern As Integer)
        Select Case iPattern
            Case 1  'Upper Front
                Select Case giGarmentType
                    ' Garment type 1 sends fitting skirts and pants to lower-front layers even for
                    ' the upper-front code.
                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Skirt", "Fitting Pants"
                                iLayerNum = layLFront
                                LayerColor = colLFront
                            Case Else
                                iLayerNum = layUFront
                                LayerColor = colUFront
                        End Select
                    Case 2, 7, 4, 15, 5
                        ' Component flag 2 draws on the facing layer, except for strapless styles,
                        ' which stay on the upper front.
                        Select Case giComponentFlag
                            Case 2
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        iLayerNum = layUFront
                                        LayerColor = colUFront
                                    Case Else
                                        iLayerNum = layFacingFront
                                        LayerColor = colFacingFront
                                End Select
                            Case Else
                                iLayerNum = layUFront
                                LayerColor = colUFront
                        End Select
                    Case gtPMB08
                        ' Lehenga skirts always use lower layers. Other styles use upper layers
                        ' for component flags 1 to 3 and lower layers for flag 5; flag 4 matches
                        ' nothing.
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLFront
                                LayerColor = colLFront
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUFront
                                        LayerColor = colUFront
                                    Case 5
                                        iLayerNum = layLFront
                                        LayerColor = colLFront
                                End Select
                        End Select
                    Case 3, gtPMB05, gtPMB07
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUFront
                                LayerColor = colUFront
                            Case 5
                                iLayerNum = layLFront
                                LayerColor = colLFront
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLFront
                        LayerColor = colLFront
                End Select
            Case 2 'Upper Back
                Select Case giGarmentType
                    Case 1
                        Select Case udtStyleText.UStyle
                            Case "Fitting Skirt", "Fitting Pants"
                                iLayerNum = layLBack
                                LayerColor = colLBack
                            Case Else
                                iLayerNum = layUBack
                                LayerColor = colUBack
                        End Select
                    ' Upper back has no facing variant for component flag 2.
                    Case 2, 7, 4, 15, 5
                        iLayerNum = layUBack
                        LayerColor = colUBack
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLBack
                                LayerColor = colLBack
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUBack
                                        LayerColor = colUBack
                                    Case 5
                                        iLayerNum = layLBack
                                        LayerColor = colLBack
                                End Select
                        End Select
                    Case 3, gtPMB05, gtPMB07
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUBack
                                LayerColor = colUBack
                            Case 5
                                iLayerNum = layLBack
                                LayerColor = colLBack
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLBack
                        LayerColor = colLBack
                End Select
            Case 7 'Upper Side Front
                ' Side front follows the same rules as upper front, with garment type 1 included
                ' in the component-flag group.
                Select Case giGarmentType
                    Case 2, 7, 4, 1, 15, 5
                        Select Case giComponentFlag
                            Case 2
                                Select Case udtStyleText.UStyle
                                    Case "Strapless"
                                        iLayerNum = layUSFront
                                        LayerColor = colUSFront
                                    Case Else
                                        iLayerNum = layFacingSideFront
                                        LayerColor = colFacingSideFront
                                End Select
                            Case Else
                                iLayerNum = layUSFront
                                LayerColor = colUSFront
                        End Select
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLSFront
                                LayerColor = colLSFront
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUSFront
                                        LayerColor = colUSFront
                                    Case 5
                                        iLayerNum = layLSFront
                                        LayerColor = colLSFront
                                End Select
                        End Select
                    Case 3, gtPMB05, gtPMB07
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUSFront
                                LayerColor = colUSFront
                            Case 5
                                iLayerNum = layLSFront
                                LayerColor = colLSFront
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLSFront
                        LayerColor = colLSFront
                End Select
            Case 8 'Upper Side Back
                Select Case giGarmentType
                    Case 2, 7, 4, 1, 15, 5
                        iLayerNum = layUSBack
                        LayerColor = colUSBack
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLSBack
                                LayerColor = colLSBack
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUSBack
                                        LayerColor = colUSBack
                                    Case 5
                                        iLayerNum = layLSBack
                                        LayerColor = colLSBack
                                End Select
                        End Select
                    Case 3, gtPMB05, gtPMB07
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUSBack
                                LayerColor = colUSBack
                            Case 5
                                iLayerNum = layLSBack
                                LayerColor = colLSBack
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLSBack
                        LayerColor = colLSBack
                End Select
            Case 3 'Upper Center Front
                Select Case giGarmentType
                    Case 2, 7, 4, 1, 15, 5
                        iLayerNum = layUCFront
                        LayerColor = colUCFront
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLCFront
                                LayerColor = colLCFront
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUCFront

                                        LayerColor = colUCFront
                                    Case 5
                                        iLayerNum = layLCFront

                                        LayerColor = colLCFront
                                End Select
                        End Select
                    Case 3, gtPMB05, gtPMB07
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUCFront
                                LayerColor = colUCFront
                            Case 5
                                iLayerNum = layLCFront
                                LayerColor = colLCFront
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLCFront
                        LayerColor = colLCFront
                End Select
            Case 4 'Upper Center Back
                Select Case giGarmentType
                    Case 2, 7, 4, 1, 15, 5
                        iLayerNum = layUCBack
                        LayerColor = colUCBack
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLCBack
                                LayerColor = colLCBack
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUCBack
                                        LayerColor = colUCBack
                                    Case 5
                                        iLayerNum = layLCBack
                                        LayerColor = colLCBack
                                End Select
                        End Select
                    Case 3, gtPMB05, gtPMB07
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUCBack
                                LayerColor = colUCBack
                            Case 5
                                iLayerNum = layLCBack
                                LayerColor = colLCBack
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLCBack
                        LayerColor = colLCBack
                End Select
            Case 5 'Upper/Lower Lining Side Front
                ' Codes 5 and 6 check gtPMB08 before the numeric list, so lehenga skirts get lower
                ' layers. Other types use upper layers for flags 1 to 3 and lower layers for flag
                ' 5.
                Select Case giGarmentType
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLSSFront
                                LayerColor = colLSSFront
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUSSFront
                                        LayerColor = colUSSFront
                                    Case 5
                                        iLayerNum = layLSSFront
                                        LayerColor = colLSSFront
                                End Select
                        End Select
                    Case 2, 7, 4, 1, 15, 3, gtPMB05, gtPMB07, 5
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUSSFront
                                LayerColor = colUSSFront
                            Case 5
                                iLayerNum = layLSSFront
                                LayerColor = colLSSFront
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLSSFront
                        LayerColor = colLSSFront
                End Select
            Case 6 'Upper/Lower Side Back
                Select Case giGarmentType
                    Case gtPMB08
                        Select Case udtStyleText.UStyle
                            Case "Lehenga Skirt"
                                iLayerNum = layLSSBack
                                LayerColor = colLSSBack
                            Case Else
                                Select Case giComponentFlag
                                    Case 1, 2, 3
                                        iLayerNum = layUSSBack
                                        LayerColor = colUSSBack
                                    Case 5
                                        iLayerNum = layLSSBack
                                        LayerColor = colLSSBack
                                End Select
                        End Select
                    Case 2, 7, 4, 1, 15, 3, gtPMB05, gtPMB07, 5
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                iLayerNum = layUSSBack
                                LayerColor = colUSSBack
                            Case 5
                                iLayerNum = layLSSBack
                                LayerColor = colLSSBack
                        End Select
                    Case 8, gtPMB06
                        iLayerNum = layLSSBack
                        LayerColor = colLSSBack
                End Select
            Case 9      'Front Lining Facing
                iLayerNum = layYfront
                LayerColor = colYfront
            Case 10     'Back Lining Facing
                iLayerNum = layYback
                LayerColor = colYback
            Case 11     'Front Side Lining Facing
                iLayerNum = layYSFront
                LayerColor = colYSFront
            Case 12     'Back Side Lining Facing
                iLayerNum = layYSBack
                LayerColor = colYSBack
            Case 13     'Front Facing
                iLayerNum = layFacingFront
                LayerColor = colFacingFront
            Case 15     'Back Facing
                iLayerNum = layFacingBack
                LayerColor = colFacingBack
            Case 14     'Front Side Facing
                iLayerNum = layFacingSideFront
                LayerColor = colFacingSideFront
            Case 16     'Back Side Facing
                iLayerNum = layFacingSideBack
                LayerColor = colFacingSideBack
        End Select
        ' The chosen layer and colour become current for the next Add calls. Entities drawn by the
        ' marking helpers still get their own colour on top of this.
        Call gActiveCAD.SetLayer(notUsed, iLayerNum)
        Call gActiveCAD.SetColor(notUsed, LayerColor)
    End Sub
    ''' <summary>
    ''' Draws a vertical seam line dSeamAll * iIncrement long from dpP0, upward when bAdd is True
    ''' and downward otherwise. Example: dSeamAll 0.625 and iIncrement 2 give 1.25.
    ''' </summary>
    Friend Sub DrawVerticalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
        Dim lEntityType As Long, dpP1 As Point2d
        lEntityType = notUsed
        If bAdd = True Then
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y + dSeamAll * iIncrement
        Else
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - dSeamAll * iIncrement
        End If
        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' The aim point is first set straight up or down, dSeamAll * iIncrement away as in
    ''' DrawHorzCenterSeams, then LinePt turns it by dAngle degrees, negated for the downward case.
    ''' </summary>
    Friend Sub DrawDiagonalCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal dAngle As Double, ByVal iIncrement As Double)
        Dim lEntityType As Long, dpP1 As Point2d
        lEntityType = notUsed
        dpP1 = Nothing
        If bAdd = True Then     'disp up
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y + dSeamAll * iIncrement
            ' LinePt receives dSeamAll as its distance and dpP1 as both aim and result. iIncrement
            ' only moves the aim point along the vertical and is not part of the distance passed.
            Call LinePt(dpP0, dpP1, dSeamAll, DEG2RAD(dAngle), dpP1)
        Else
            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - dSeamAll * iIncrement
            Call LinePt(dpP0, dpP1, dSeamAll, -DEG2RAD(dAngle), dpP1)
        End If

        Call AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Horizontal counterpart of DrawVerticalCenterSeams: the line runs dSeamAll * iIncrement
    ''' toward +X when bAdd is True and toward -X otherwise. Example: dSeamAll 0.5 and iIncrement 3
    ''' from (2, 0) give (3.5, 0) or (0.5, 0).
    ''' </summary>
    Friend Sub DrawHorzCenterSeams(ByVal dpP0 As Point2d, ByVal dSeamAll As Double, ByVal bAdd As Boolean, ByVal iIncrement As Double)
        Dim lEntityType As Long, dpP1 As Point2d

        If bAdd = True Then
            dpP1.X = dpP0.X + dSeamAll * iIncrement
            dpP1.Y = dpP0.Y
        Else
            dpP1.X = dpP0.X - dSeamAll * iIncrement
            dpP1.Y = dpP0.Y
        End If
        Call AddLineBP(dpP0, dpP1)
        lEntityType = notUsed
        bReturnVal = gActiveCAD.Last(lEntityType)
        If bReturnVal = True Then
            gActiveCAD.SetCurrentEntity(lEntityType)
            gActiveCAD.SetColor(lEntityType, colMarking)
        End If
    End Sub

    ''' <summary>
    ''' Same steps as FlipSelected. The mirror axis runs from the extent centre to a point 1 above
    ''' it, which is a vertical line.
    ''' </summary>
    Friend Sub FlipSelectedVertical(ByVal lLayerNum As Integer)
        Dim dpFirstPt As Point2d, dpSecondPt As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpFirstPt, dpSecondPt)
                Dim dpCenter As Point2d, dpLastPt As Point2d
                dpCenter.X = dpFirstPt.X + (dpSecondPt.X - dpFirstPt.X) / 2
                dpCenter.Y = dpFirstPt.Y + (dpSecondPt.Y - dpFirstPt.Y) / 2
                dpLastPt.X = dpCenter.X
                dpLastPt.Y = dpCenter.Y + 1
                Call MirrorSelectedBP(dpCenter, dpLastPt, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = gNoTool
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Differs from FlipSelectedVertical only in the axis. The second point is 1 to the right of
    ''' the centre, so the mirror line is horizontal and the pieces swap top and bottom. Example:
    ''' corners (2, 4) and (10, 20) give the axis Y = 12.
    ''' </summary>
    Friend Sub FlipSelectedHorizontal(ByVal lLayerNum As Integer)
        Dim dpFirstPt As Point2d, dpSecondPt As Point2d, dpCenter As Point2d, dpLastPt As Point2d
        Try
            gActiveCAD.SetPreviewMode(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bReturnVal = gActiveCAD.SelectAll()
            If bReturnVal = True Then
                Call gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpFirstPt, dpSecondPt)
                dpCenter.X = dpFirstPt.X + (dpSecondPt.X - dpFirstPt.X) / 2
                dpCenter.Y = dpFirstPt.Y + (dpSecondPt.Y - dpFirstPt.Y) / 2
                dpLastPt.X = dpCenter.X + 1
                dpLastPt.Y = dpCenter.Y
                Call MirrorSelectedBP(dpCenter, dpLastPt, False)
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            gActiveCAD.DeSelectAll()
            gActiveCAD.ZoomPreviousTool()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
            glCurrUserTool = gNoTool
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gives the same result as ChangeLayers. The results of DeSelectAll, SetSelectionFilter and
    ''' SelectAll all go into bResult1, and only SelectAll's value decides whether the loop runs.
    ''' </summary>
    Friend Sub ChangeLayersAndColors(ByVal lLayerNum As Long, ByVal lNewLayer As Long, ByVal lNewColor As Color)
        Dim bResult1 As Boolean, lEntityType As Long
        lEntityType = notUsed
        Try
            gActiveCAD.SetPreviewMode(False)
            bResult1 = gActiveCAD.DeSelectAll()
            gActiveCAD.SetLayer(notUsed, lLayerNum)
            bResult1 = gActiveCAD.SetSelectionFilter(notUsed, lLayerNum, notUsed, notUsed, notUsed)
            gActiveCAD.SetSelectionFilterActive(True)
            bResult1 = gActiveCAD.SelectAll()
            If bResult1 = True Then
                bResult1 = gActiveCAD.FirstSelected(lEntityType)
                While bResult1 = True
                    gActiveCAD.SetLayer(lEntityType, lNewLayer)
                    gActiveCAD.SetColor(lEntityType, lNewColor)
                    bResult1 = gActiveCAD.NextSelected(lEntityType)
                End While
            End If
            gActiveCAD.ClearSelectionFilter()
            gActiveCAD.SetSelectionFilterActive(False)
            bResult1 = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            gActiveCAD.SetPreviewMode(True)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

#End Region 'Measurement Grouping - End

#Region "Unique Measurements - Start"
    '*****************************************
    'Unique Measurements MUST go in a individual garment programs
    'not mixed in with Common Measurments - Global Module
    '******************************************
    Friend Sub GetCollectionsSeparatePiecesFrontOffset(ByRef dpOffset As Point2d)
        ' Front offset for the four collection garment types, reached from
        ' GetSeparatePiecesFrontOffset. Branches shift left by 3 for straight sweeps and by 3 +
        ' HemFlare for flared ones, except "Gathered Side" upper styles in gtPMB05, gtPMB07 and
        ' gtPMB08, which go to (-3, 3). Unmatched sweeps leave dpOffset as passed, and the
        ' box-pleat step still applies.
        Select Case giGarmentType
            Case gtPMB06
                Select Case udtStyle.HemlineSweep
                    Case 1, 100  '1=Straight, 2=Flared
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case 2
                        dpOffset.X = (-(3 + (udtSetting.HemFlare)))
                        dpOffset.Y = 0
                End Select
            Case gtPMB05, gtPMB07, gtPMB08
                Select udtStyleText.UStyle
                    Case "Gathered Side"
                        dpOffset.X = -3
                        dpOffset.Y = 3
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 100  '1=Straight, 2=Flared
                                dpOffset.X = -3
                                dpOffset.Y = 0
                            Case 2
                                dpOffset.X = (-(3 + (udtSetting.HemFlare)))
                                dpOffset.Y = 0
                        End Select
                End Select
            Case Else  'All others
                Select Case udtStyle.HemlineSweep  '1=Straight, 2=Flared
                    Case 1, 100
                        dpOffset.X = -3
                        dpOffset.Y = 0
                    Case 2
                        dpOffset.X = -((3) + (udtSetting.HemFlare))
                        dpOffset.Y = 0
                End Select
        End Select
        ' This is the only box-pleat adjustment for these types, because the caller's own
        ' adjustment sits outside the branch that calls here. Example: X -3 and PleatWidth 2 give
        ' -6.
        If udtStyle.SsBoxPleat Then dpOffset.X = dpOffset.X - (udtSetting.PleatWidth + 1)
    End Sub
    Friend Sub GetCollectionsSeparatePiecesBackOffset(ByRef dpOffset As Point2d)
        Dim FPlacketWidth As Double, BPlacketWidth As Double, RetVal As Integer

        ' GetHip runs here for every call. Only the gtPMB05, 06, 07 and 08 types assign an offset;
        ' any other garment type leaves dpOffset as passed, and no box-pleat step follows for any
        ' type.
        Call GetHip(FPlacketWidth, BPlacketWidth)
        Select Case giGarmentType
            Case gtPMB08
                Select Case udtStyle.HemlineSweep
                    Case 2
                        ' gtPMB08 checks the lower style for gores, while gtPMB05 and gtPMB07
                        ' check the upper style.
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                Select Case udtStyle.NumGores
                                    Case 2
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 1.5))
                                        dpOffset.Y = 0
                                End Select
                            Case Else
                                dpOffset.X = -(FPlacketWidth + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else
                        Select udtStyleText.LStyle
                            Case "Gathered"
                                dpOffset.X = -(udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 3)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -FPlacketWidth
                                dpOffset.Y = 0
                        End Select
                End Select
            Case gtPMB05, gtPMB07
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyleText.UStyle
                            Case "Gored"
                                Select Case udtStyle.NumGores
                                    Case 2
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 1.5))
                                        dpOffset.Y = 0
                                End Select
                            Case Else
                                dpOffset.X = -(FPlacketWidth + udtSetting.HemFlare)
                                dpOffset.Y = 0
                        End Select
                    Case Else
                        Select Case udtStyleText.UStyle
                            ' Example with FPlacketWidth 10: diamond chemise gives -15, crossover
                            ' -12, and princess pleats with PleatWidth 1.5 give -(10 + 6) = -16.
                            ' Stepped inset panel is a fixed -6.
                            Case "Diamond Chemise"
                                dpOffset.X = -FPlacketWidth * 1.5
                                dpOffset.Y = 0
                            Case "Crossover 1"
                                dpOffset.X = -FPlacketWidth * 1.2
                                dpOffset.Y = 0
                            Case "Stepped Inset Panel"
                                dpOffset.X = -6
                                dpOffset.Y = 0
                            Case "Princess Pleats"
                                dpOffset.X = -(FPlacketWidth + (udtSetting.PleatWidth * 4))
                                dpOffset.Y = 0
                            Case "Gathered Side"
                                ' For a gathered-side upper style, X is SkirtGathers * 12 whatever
                                ' the darts, and only BDarts 100 adds Y 3; the FDarts arms are
                                ' identical. Example: SkirtGathers 2 gives (-24, 3) or (-24, 0).
                                Select Case udtStyle.FDarts
                                    Case 100
                                        Select Case udtStyle.BDarts
                                            Case 100
                                                dpOffset.X = -((udtSetting.SkirtGathers * 12))
                                                dpOffset.Y = 3
                                            Case Else
                                                dpOffset.X = -((udtSetting.SkirtGathers * 12))
                                                dpOffset.Y = 0
                                        End Select
                                    Case Else
                                        Select Case udtStyle.BDarts
                                            Case 100
                                                dpOffset.X = -((udtSetting.SkirtGathers * 12))
                                                dpOffset.Y = 3
                                            Case Else
                                                dpOffset.X = -((udtSetting.SkirtGathers * 12))
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                            Case Else
                                Select Case udtStyleText.LStyle
                                    Case "Side Drape"
                                        dpOffset.X = -FPlacketWidth * 2
                                        dpOffset.Y = 0
                                    ' A gathered-side lower style uses 14 in place of 12, so
                                    ' SkirtGathers 2 gives -28.
                                    Case "Gathered Side"
                                        Select Case udtStyle.FDarts
                                            Case 100
                                                Select Case udtStyle.BDarts
                                                    Case 100
                                                        dpOffset.X = -((udtSetting.SkirtGathers * 14))
                                                        dpOffset.Y = 3
                                                    Case Else
                                                        dpOffset.X = -((udtSetting.SkirtGathers * 14))
                                                        dpOffset.Y = 0
                                                End Select
                                            Case Else
                                                Select Case udtStyle.BDarts
                                                    Case 100
                                                        dpOffset.X = -((udtSetting.SkirtGathers * 14))
                                                        dpOffset.Y = 3
                                                    Case Else
                                                        dpOffset.X = -((udtSetting.SkirtGathers * 14))
                                                        dpOffset.Y = 0
                                                End Select
                                        End Select
                                    Case "Yoked with Side Train", "Yoked with Side Pleats", "Side Pleats", "Side Train"
                                        ' Side-train and side-pleat styles take three times the
                                        ' width, so FPlacketWidth 10 gives -30.
                                        dpOffset.X = -(FPlacketWidth * 3)
                                        dpOffset.Y = 0
                                    Case Else
                                        Select Case udtStyle.FDarts
                                            Case 100
                                                dpOffset.X = -FPlacketWidth
                                                dpOffset.Y = 0
                                            Case Else
                                                dpOffset.X = -FPlacketWidth
                                                dpOffset.Y = 0
                                        End Select
                                End Select
                        End Select
                End Select
            Case gtPMB06
                ' gtPMB06 flared: two-gore skirts and "Double U Yoke" both take FPlacketWidth + 4
                ' * HemFlare, while "X Yoke" ignores flare and uses 1.5 times the width.
                Select Case udtStyle.HemlineSweep
                    Case 2
                        Select Case udtStyleText.LStyle
                            Case "Gored"
                                Select Case udtStyle.NumGores
                                    Case 2
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 1.5))
                                        dpOffset.Y = 0
                                End Select
                            Case Else
                                Select Case udtStyleText.LStyle
                                    Case "X Yoke"
                                        dpOffset.X = -(FPlacketWidth * 1.5)
                                        dpOffset.Y = 0
                                    Case "Double U Yoke"
                                        dpOffset.X = -(FPlacketWidth + (udtSetting.HemFlare * 4))
                                        dpOffset.Y = 0
                                    Case Else
                                        dpOffset.X = -(FPlacketWidth + udtSetting.HemFlare)
                                        dpOffset.Y = 0
                                End Select
                        End Select
                    Case Else
                        Select Case udtStyleText.LStyle
                            ' Straight sweeps: sunburst and U-yoke styles take 1.5 times the width
                            ' and others the width alone, so a width of 10 gives -15 or -10.
                            Case "Sunburst", "Double U Yoke", "U Yoke with Pleat"
                                dpOffset.X = -(FPlacketWidth * 1.5)
                                dpOffset.Y = 0
                            Case Else
                                dpOffset.X = -(FPlacketWidth)
                                dpOffset.Y = 0
                        End Select
                End Select
        End Select

    End Sub

#End Region 'Measurement Unique Garments - End
End Module
