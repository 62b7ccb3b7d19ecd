' Draws the front and back pattern pieces of straight skirts onto CAD layer 8 (front, colLFront)
' and layer 9 (back, colLBack). Two kinds are drawn: darted skirts, whose dimensions come from the
' dress or skirt routine, and knit skirts with a casing waist. Each builder first fills the shared
' module points, then computes the hem and calls SkirtFrontSeams or SkirtBackSeams to draw the
' centre edge and its allowance corners. It then draws the darts or casing, the side seam, the
' markings, the hem shapes, the seam allowance and the label, and finally offsets the piece. Front
' centre lies at X = 0 and back centre at X = -gdBodyWidth, with Y falling toward the hem, so
' allowances go to +X on the front and to -X on the back. SkirtBackSeams sets HemAllowance, and
' closure 4 on the back reads the front's CfHem, so the two sides depend on each other's earlier
' calls.
Option Explicit On

Module modSkirtStyles
    ''' <summary>
    ''' Centre widths and dart amounts, filled by reference by GetDressSkirtDimensions or
    ''' GetSkirtDimensions in the darted builders; the values persist between calls.
    ''' </summary>
    Private BCwd As Double, FCwd As Double, FDart As Double, BDart As Double
    ''' <summary>
    ''' Downward length of the hem allowance below each hem point. It is assigned only in
    ''' SkirtBackSeams, where it equals SeamAll, so front hem corners use the value from the most
    ''' recent back call, or zero before any back call.
    ''' </summary>
    Private HemAllowance As Double
    Private CfHem, CbHem As Point2d
    ''' <summary>
    ''' Scratch points reused by every routine; each pair is set just before the drawing call that
    ''' consumes it, so a coordinate must never be assumed to survive from an earlier block.
    ''' </summary>
    Private dpP0, dpP1 As Point2d
    Private BSideWaist, FSideHip, BSideHip As Point2d
    Private FWaist, BWaist As Double
    ''' <summary>
    ''' The seams subs have parameters with these same names, which hide these fields inside them;
    ''' the builders pass these fields ByRef, so the changes the subs make land here.
    ''' </summary>
    Private CfWaistPt, CbWaistPt As Point2d
    Private FMidHip, BMidHip As Point2d
    Private FSideHem, BSideHem, FSideWaist As Point2d

    ''' <summary>
    ''' Draws the front centre edge from the waist down to the hem, plus the short allowance lines
    ''' at its top and bottom corners, choosing the shape by the closure code LClosure. CfHem is
    ''' ByRef: its X is forced to 0 and its Y is lowered by CfExtension, so the caller's hem point
    ''' moves; for example, Y -24 with an extension of 1 becomes -25. Closure codes not listed below
    ''' still move the hem but draw nothing.
    ''' </summary>
    Friend Sub SkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)

        Dim ShortWaist As Double
        If udtStyle.LWaist = 3 Then
            Dim WaistbandOverlap As Double = udtSetting.WaistbandWidth * 2
        End If
        ' Later calls such as AddSeams(8, ...) and SeparatePieces(8, ...) act on this same layer
        ' number, so the front geometry must be drawn here.
        gActiveCAD.SetLayer(-1, 8)
        gActiveCAD.SetColor(-1, colLFront)
        CfHem.X = 0
        CfHem.Y = CfHem.Y - udtSetting.CfExtension
        Select Case udtStyle.LClosure
            ' For closures 0, 4 and 5, a gored style always puts the centre on the fold. Other
            ' styles do so only when the centre drop equals the side-seam drop; otherwise the
            ' centre becomes a plain line with no place-on-fold label.
            Case 0, 4, 5
                If udtStyleText.LStyle = "Gored" Then
                    dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                    ' The fold label sits at the fixed point (0, 2) on the centre line, whatever
                    ' the waist height.
                    dpP0.X = 0 : dpP0.Y = 2
                    DrawPlaceOnFoldText(dpP0)
                Else
                    dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                    If udtSetting.CfDrop <> udtSetting.SsDrop Then
                        AddLineBP(dpP0, CfHem)
                    Else
                        DrawCF(dpP0, CfHem)
                        dpP0.X = 0 : dpP0.Y = 2
                        DrawPlaceOnFoldText(dpP0)
                    End If

                End If
                'Add seam allowance
                If udtSetting.SeamAll > 0 Then
                    ' With no hemline treatment, the centre line is extended upward by SeamAll
                    ' above the waist; non-gored styles do this only when the centre is on the
                    ' fold.
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyleText.LStyle = "Gored" Then
                            dpP1.X = 0 : dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            DrawCF(CfWaistPt, dpP1)
                        Else
                            dpP1.X = CfWaistPt.X : dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            If udtSetting.CfDrop = udtSetting.SsDrop Then
                                DrawCF(CfWaistPt, dpP1)
                            End If
                        End If
                    End If
                    ' Any hemline treatment gets a straight extension down the centre line by
                    ' HemAllowance.
                    If udtStyle.HemlineTreatment > 0 Then
                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(CfHem, dpP1)

                    Else
                        ' Garment type 1 without a hem treatment gets no hem corner at all.
                        If giGarmentType <> 1 Then
                            If udtStyleText.LStyle = "Gored" Then
                                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(CfHem, dpP1)
                            Else
                                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                                    ' Off the fold, the allowance is an L shape: a vertical line
                                    ' SeamAll outside the centre runs down HemAllowance, then a
                                    ' horizontal line returns to the centre. With SeamAll and
                                    ' HemAllowance of 0.5 and CfHem at (0, -25), it gives
                                    ' (0.5,-25)-(0.5,-25.5) and then (0,-25.5)-(0.5,-25.5).
                                    dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                                    dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                Else
                                    If udtSetting.CfDrop = udtSetting.SsDrop Then
                                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(CfHem, dpP1)
                                    Else
                                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(CfHem, dpP1)
                                    End If
                                End If

                            End If
                        End If
                    End If
                End If
            ' For a full fly, the centre is drawn as a fold, plus a waist segment from the centre
            ' to X = ShortWaist; waist style LWaist 3 draws that segment with DrawCF, and other
            ' waists draw it as a plain line.
            Case 2      'Full Fly
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                DrawCF(dpP0, CfHem)

                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = ShortWaist : dpP1.Y = CfWaistPt.Y
                Select Case udtStyle.LWaist
                    Case 3
                        DrawCF(dpP0, dpP1)
                    Case Else
                        AddLineBP(dpP0, dpP1)
                End Select

                If udtSetting.SeamAll > 0 Then
                    ' For a treated hem other than godets, the allowance corner sits at Y =
                    ' -SeamAll; otherwise it sits at the hem less HemAllowance.
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        dpP0.X = ShortWaist + udtSetting.SeamAll : dpP0.Y = CfHem.X
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
                        AddLineBP(dpP0, dpP1)
                    Else
                        dpP0.X = ShortWaist + udtSetting.SeamAll : dpP0.Y = CfHem.X
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            ' Side and zipper closures draw the same centre fold as the full fly. For gathered
            ' styles the waist segment follows LWaist. Other styles skip the segment when ULength
            ' is 3, unless HemlineSweep is 2.
            Case 1, 8, 12, 13 '"Right Closure", "Left Closure", "Crotch Zipper", "AXD Zipper"
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                DrawCF(dpP0, CfHem)

                'Close the left leg except for the overlap
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = ShortWaist : dpP1.Y = CfWaistPt.Y
                Select Case udtStyleText.LStyle
                    Case "Gathered" 'LWaist Gathered
                        Select Case udtStyle.LWaist
                            Case 3
                                DrawCF(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select
                    Case Else   'Cut as part of a waist seam
                        Select Case udtStyle.ULength
                            Case 3
                                If udtStyle.HemlineSweep = 2 Then
                                    AddLineBP(dpP0, dpP1)
                                End If
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select
                End Select

                ' Draws a hem segment from the centre out to X = ShortWaist, then a vertical edge
                ' from there back up to the waist.
                dpP1.X = ShortWaist : dpP1.Y = CfHem.Y
                DrawHemlineSeam(CfHem, dpP1)
                dpP0.X = ShortWaist : dpP0.Y = CfHem.Y
                dpP1.X = ShortWaist : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                'Add seam allowance
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        dpP0.X = ShortWaist + udtSetting.SeamAll : dpP0.Y = CfHem.X
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
                        AddLineBP(dpP0, dpP1)
                    Else
                        dpP0.X = ShortWaist + udtSetting.SeamAll : dpP0.Y = CfHem.X
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = ShortWaist + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If

            ' For centre-zipper closures the centre is always a plain seam line, and the hem gets
            ' the L-shaped allowance corner in both branches.
            Case 3, 9, 10 'Closed with centre zipper. Extends to hip and no shorter.
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                AddLineBP(dpP0, CfHem)
                If udtSetting.SeamAll > 0 Then
                    If udtStyleText.HemlineTreatment = "None" Then
                        dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Else
                        dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
        End Select

        ' Sets the front layer and colour again, so drawing after this call stays on layer 8
        ' whatever the helper calls changed.
        gActiveCAD.SetLayer(-1, 8)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' Mirrors SkirtFrontSeams for the back, at X = -gdBodyWidth, with allowance offsets subtracted
    ''' from X. CbHem is ByRef and is lowered by CbExtension. HemAllowance is set to SeamAll, and
    ''' later front calls reuse that value. Closure 4 has its own rules; codes not listed draw
    ''' nothing.
    ''' </summary>
    Friend Sub SkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)
        CbHem.X = -gdBodyWidth
        CbHem.Y = CbHem.Y - udtSetting.CbExtension
        HemAllowance = udtSetting.SeamAll
        Select Case udtStyle.LClosure
            ' A gored back always uses DrawCB. Other styles draw a plain line when the centre-back
            ' drop differs from the side-seam drop, and DrawCB when the two drops are equal.
            Case 0, 1, 2, 3, 5, 8, 9, 10, 12, 13 '"Open", "Right Closure", "Full Fly, Overlapped *, * Waist Zipper", "AXD Zipper"
                If udtStyleText.LStyle = "Gored" Then
                    DrawCB(CbWaistPt, CbHem)
                Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        AddLineBP(CbWaistPt, CbHem)
                    Else
                        DrawCB(CbWaistPt, CbHem)
                    End If

                End If
                'Add seam allowance
                If udtSetting.SeamAll > 0 Then
                    ' The waist allowance is a short vertical extension upward by SeamAll at the
                    ' centre back.
                    If udtStyleText.LStyle = "Gored" Then
                        dpP1.X = CbHem.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawHemlineSeam(CbWaistPt, dpP1)
                    Else
                        If udtSetting.CbDrop = udtSetting.SsDrop Then
                            dpP1.X = CbHem.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CbWaistPt, dpP1)
                        End If
                    End If
                    If udtStyleText.LStyle = "Gored" Then
                        dpP1.X = CbWaistPt.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawHemlineSeam(CbWaistPt, dpP1)
                        If udtStyle.HemlineTreatment > 0 Then
                            dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(CbHem, dpP1)
                        Else
                            dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(CbHem, dpP1)
                        End If
                    Else
                        If udtStyle.HemlineTreatment > 0 Then
                            dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(CbHem, dpP1)
                        Else
                            ' Off the fold, the corner is an L drawn outward to the left. With
                            ' CbWaistPt.X at -20, SeamAll 0.5 and CbHem.Y at -24, it gives
                            ' (-20.5,-24)-(-20.5,-24.5) and then (-20.5,-24.5)-(-20,-24.5).
                            If udtSetting.CbDrop <> udtSetting.SsDrop Then
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            Else
                                dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(CbHem, dpP1)

                            End If
                        End If
                    End If
                End If
            ' Closure 4 always draws the centre back as a plain line. A gored style with
            ' HemlineSweep 2 runs it down to the Y of the module's CfHem, which the front builders
            ' fill, so the front must be built before this back.
            Case 4
                Select Case udtStyleText.LStyle
                    Case "Gored"
                        If udtStyle.HemlineSweep = 2 Then
                            dpP1.X = CbWaistPt.X : dpP1.Y = CfHem.Y
                            AddLineBP(CbWaistPt, dpP1)
                        Else
                            AddLineBP(CbWaistPt, CbHem)
                        End If
                    Case Else
                        AddLineBP(CbWaistPt, CbHem)
                End Select

                If udtSetting.SeamAll > 0 Then
                    ' Garment type 1 draws no allowance corners for closure 4.
                    If giGarmentType <> 1 Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            'Cut waistline this way and hem straight across
                            If udtStyleText.LStyle = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    dpP0.X = CbWaistPt.X : dpP0.Y = CbHem.Y - HemAllowance
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If

                            Else
                                dpP0.X = CbWaistPt.X : dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                                dpP1.X = dpP0.X : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        Else  'Hemline has a treatment
                            ' With a hem treatment, a single line runs from SeamAll left of the
                            ' waist-point X at hem level to SeamAll left of the hem X,
                            ' HemAllowance lower.
                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If
        End Select

        ' Sets the back layer and colour again before returning, for the same reason as on the
        ' front.
        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub


    ''' <summary>
    ''' Builds the darted front in a fixed order: dimensions, hemline, centre seams, darts, side
    ''' seam, markings, lower side seam, hem shapes, allowance, label. Any exception goes to
    ''' GeneralError and ends the drawing at that point, leaving partial geometry. If UStyle is
    ''' neither "Dress" nor "Skirt", no dimensions are fetched, and the shared fields keep their
    ''' earlier values.
    ''' </summary>
    Friend Sub StraightDartedSkirtFront()

        Try
            gActiveCAD.SetLayer(-1, 8)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case udtStyleText.UStyle
                Case "Dress"
                    ' The two dimension routines take their arguments in different orders. The
                    ' dress one takes the side-waist points first and FWaist/BWaist before the
                    ' centre widths; the skirt one takes the centre waist points first and the
                    ' widths last. Keep each call's order as it is.
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip,
                                  FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case "Skirt"
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                        FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            'Calculate the hemline
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'Add seams
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' 005's skirt dart routines draw a dress's waist from GetDressSkirtDimensions, as above,
            ' only while the garment type is the dress's.
            If udtStyleText.UStyle = "Dress" Then giGarmentType = GarmentCodes.GarmentTypeDress
            'Draw darts
            If udtGlobal.BodyType = 0 Then
                ' For body type 0, the dart count 1 to 3 picks the dart routine; any other count
                ' draws neither darts nor a waistline here.
                If udtStyle.NumFWaistDarts = 1 Then
                    DrawOneFrontSkirtDart()
                ElseIf udtStyle.NumFWaistDarts = 2 Then
                    DrawTwoFrontSkirtDarts()
                ElseIf udtStyle.NumFWaistDarts = 3 Then
                    DrawThreeFrontSkirtDarts()
                End If
            Else    'If fashion or extreme then use no darts as an intermediate step.
                ' For other body types, a dress gets a straight waist line with no darts, while a
                ' skirt still gets its darts.
                Select Case udtStyleText.UStyle
                    Case "Dress"
                        AddLineBP(CfWaistPt, FSideWaist)
                    Case Else
                        If udtStyle.NumFWaistDarts = 1 Then
                            DrawOneFrontSkirtDart()
                        ElseIf udtStyle.NumFWaistDarts = 2 Then
                            DrawTwoFrontSkirtDarts()
                        ElseIf udtStyle.NumFWaistDarts = 3 Then
                            DrawThreeFrontSkirtDarts()
                        End If
                End Select
            End If
            ' The garment type is reset to FitGarment on every run, so any type set before entry
            ' is replaced, not restored.
            giGarmentType = eFGGarmentType.FitGarment

            ' WaistFit 3 draws a straight waist-to-hip side seam. Otherwise AddArcBP draws a
            ' three-point arc through a point 0.25 above the hip on the same X; for example, a
            ' side hip at (-10, -8) gives a middle point at (-10, -7.75).
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select

            'Draw remaining markings
            dpP0.X = 0 : dpP0.Y = FSideHip.Y
            ' Draws the hip-level marking from the centre front across to the side hip.
            DrawMarkings(dpP0, FSideHip)

            'Lower side seam from hip to hem
            AddLineBP(FSideHip, FSideHem)

            'Draw hemline shape creased across the hem
            SkirtFrontHemShapes(CfHem, FSideHem)

            'Add seam allowance
            If udtSetting.SeamAll > 0 Then AddSeams(8, colLFront, True)

            'Add the styletext
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            ' The label is placed 6 units inside the centre front and 4 below the waist.
            DrawStyleText(dpP0, 8)

        Catch ex As Exception
            ' Reflection supplies this method's name for the error report.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the darted back in the same order as the front, but without a Try, so exceptions pass
    ''' to the caller. It fetches the dimensions again itself, overwriting the shared fields.
    ''' </summary>
    Friend Sub StraightDartedSkirtBack()

        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case udtStyleText.UStyle
            Case "Dress"
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip,
                              FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case "Skirt"
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                              FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        'Calculate the hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        'Add seams
        SkirtBackSeams(CbWaistPt, CbHem)

        If udtStyleText.UStyle = "Dress" Then giGarmentType = GarmentCodes.GarmentTypeDress
        'Draw darts and the curved waistline seam
        If udtGlobal.BodyType = 0 Then
            Select Case udtStyle.NumBWaistDarts
                Case 1
                    DrawOneBackSkirtDart()
                Case 2
                    DrawTwoBackSkirtDarts()
                Case 3
                    DrawThreeBackSkirtDarts()
            End Select
        Else    'If fashion or extreme then use no darts as an intermediate step.
            Select Case udtStyleText.UStyle
                Case "Dress"
                    AddLineBP(CbWaistPt, BSideWaist)
                Case Else
                    Select Case udtStyle.NumBWaistDarts
                        Case 1
                            DrawOneBackSkirtDart()
                        Case 2
                            DrawTwoBackSkirtDarts()
                        Case 3
                            DrawThreeBackSkirtDarts()
                    End Select

            End Select
        End If
        ' As on the front, the garment type ends as FitGarment whatever it was on entry.
        giGarmentType = eFGGarmentType.FitGarment

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
        End Select

        'Draw remaining markings
        dpP0.X = -gdBodyWidth : dpP0.Y = BSideHip.Y
        ' Draws the hip marking from the centre back at X = -gdBodyWidth across to the back side
        ' hip.
        DrawMarkings(dpP0, BSideHip)

        'Lower back seam from hip to hem
        AddLineBP(BSideHip, BSideHem)

        'Draw hemline shape creased across the hem
        SkirtBackHemShapes(CbHem, BSideHem)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(9, colLBack, True)

        'Add the StyleText
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        ' The back uses DrawText where the front uses DrawStyleText, with the label 2 units inside
        ' the centre back.
        DrawText(dpP0, 9)

        'Separate the pieces, allowing for a pleat closure.
        If udtStyle.LStyle = 2 Then
            ' Pleated style LStyle 2 shifts the back by -(6 + PleatWidth) to leave room for the
            ' pleat; PleatWidth 2 gives X = -8. Otherwise the shift is FSideHip.X, and Y is
            ' unchanged.
            dpP0.X = -(6 + udtSetting.PleatWidth) : dpP0.Y = 0
        Else
            dpP0.X = FSideHip.X : dpP0.Y = 0
        End If
        SeparatePieces(9, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the knit front, which has no darts. The waist is drawn as a casing, and the side seam
    ''' above the hip curves through FMidHip. The lower side seam is drawn only when FinLength
    ''' exceeds HipDepth, so a skirt ending above the hip gets no segment below it. Exceptions go to
    ''' GeneralError as in the darted front.
    ''' </summary>
    Friend Sub StraightSkirtFront()
        Try

            gActiveCAD.SetLayer(-1, 8)
            gActiveCAD.SetColor(-1, colLFront)

            GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                          FWaist, BWaist)

            'Calculate the hemline
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' The middle point of the side-seam arc sits 0.25 above the side hip on the same X.
            FMidHip.X = FSideHip.X : FMidHip.Y = FSideHip.Y + 0.25

            'Draw waistline seam
            DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

            'Add seams
            SkirtFrontSeams(CfWaistPt, CfHem)

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            'Draw remaining markings
            dpP0.X = 0 : dpP0.Y = FSideHip.Y
            DrawMarkings(dpP0, FSideHip)

            'Lower side seam from hip to hem
            If udtSetting.FinLength > udtSetting.HipDepth Then AddLineBP(FSideHip, FSideHem)

            'Draw hemline shape creased across the hem
            SkirtFrontHemShapes(CfHem, FSideHem)

            'Add seam allowance
            If udtSetting.SeamAll > 0 Then AddSeams(8, colLFront, True)

            'Add the StyleText
            dpP0.X = -6 : dpP0.Y = CfWaistPt.Y - 2
            ' The knit label sits 2 below the waist, against 4 on the darted pieces.
            gsPieceName = "Front"
            DrawStyleText(dpP0, 8)

            'Separate the piece below the finished length
            dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 3)
            ' Moves the piece so it starts 3 units below the finished length; FinLength 22 gives Y
            ' = -25.
            SeparatePieces(8, dpP0)

        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the knit back in the same way as the knit front, but without a Try, so errors reach
    ''' the caller.
    ''' </summary>
    Friend Sub StraightSkirtBack()

        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip,
                      FWaist, BWaist)

        'Calculate the hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' The back arc's middle point is 0.25 above the back side hip.
        BMidHip.X = BSideHip.X : BMidHip.Y = BSideHip.Y + 0.25

        'Draw waistline seam
        DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

        'Add seams
        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        'Lower back seam from hip to hem
        If udtSetting.FinLength > udtSetting.HipDepth Then AddLineBP(BSideHip, BSideHem)

        'Draw remaining markings
        dpP0.X = -gdBodyWidth : dpP0.Y = BSideHip.Y
        DrawMarkings(dpP0, BSideHip)

        'Draw hemline shape creased across the hem
        SkirtBackHemShapes(CbHem, BSideHem)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then AddSeams(9, colLBack, True)

        'Add the StyleText
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 9)

        'Separate the piece below the finished length
        If gdBackXOffset = 0 Then
            ' An unset global offset is replaced with -4 and left that way, so later calls also
            ' use -4 unless something else sets it.
            gdBackXOffset = -4
        End If
        dpP0.X = gdBackXOffset : dpP0.Y = -(udtSetting.FinLength + 3)
        ' The back shift combines the global X offset with the same Y = -(FinLength + 3) used for
        ' the front.
        SeparatePieces(9, dpP0)

    End Sub


End Module
