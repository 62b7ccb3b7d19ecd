' Drafts the skirt part of empire-waisted garments as CAD geometry. Each style has a front routine
' that computes the front waist, hip and hem points, draws the front piece on its own layer and
' then calls the matching back routine, which draws the back piece starting from centre back at X
' = -gdBodyWidth. Positions put centre front at X = 0 with the front running to negative X, the
' back running from -gdBodyWidth toward centre front, and Y decreasing downward. The module-level
' points and lengths are shared between each front/back pair, so the front must run first: the
' sheath back places its piece at the front's FSideHip.X, the flounced front reads BSideHip after
' the back has set it, and the scarf back sizes its hem from gdFHemline written by the front.
' DressEmpireBackSeams is a separate entry that draws only the centre-back edge, closure extension
' and lower allowance corners of a dress back.
Option Strict Off
Option Explicit On

Module modEmpireSkirts
    ''' <summary>
    ''' Fin lengths are stored as negative Y levels (minus udtSetting.FinLength) in the gathered and
    ''' flounced routines; the yoked and flounced routines also pass them to GetEmpireFinLength.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FUDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    ''' <summary>
    ''' Copy of udtSetting.PleatWidth taken by DressEmpireBackSeams; the box pleat fold line sits
    ''' this far beyond centre back.
    ''' </summary>
    Private dPleatWidth As Double
    ''' <summary>
    ''' Key points shared between a front routine and the back routine it calls. Values persist
    ''' between calls, so a back routine run on its own sees whatever the previous drawing left
    ''' here; BSideHip in particular is read by the flounced front after its back has run.
    ''' </summary>
    Private FSideWaist As Point2d, CfWaistPt As Point2d, CbWaistPt As Point2d
    Private BSideHip As Point2d, FSideHip As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private FSideHem As Point2d, CfHem As Point2d, CbHem As Point2d, BSideHem As Point2d
    ''' <summary>
    ''' Assigned by DressEmpireBackSeams and by the gathered, flounced and yoked fronts. In
    ''' DressEmpireBackSeams, the folded-hem branch with no seam allowance leaves it at its value
    ''' from the previous call.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' FHip and BHip are refreshed through GetHip near the start of each routine, and FWaist and
    ''' BWaist through GetWaist where it is called.
    ''' </summary>
    Private BSideWaist As Point2d, FHip As Double, BHip As Double, FWaist As Double, BWaist As Double
    Private LegLength As Double
    ''' <summary>
    ''' Tier division points along the centre line in the flounced routines; the last one used
    ''' becomes the hem level.
    ''' </summary>
    Private P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d
    ''' <summary>
    ''' FExtension and BExtension come from GetExtensions, and BExtension sets the width of the
    ''' centre-back zip extension. bReturnVal holds the result of gActiveCAD.Last.
    ''' </summary>
    Private FExtension As Double, BExtension As Double, bReturnVal As Boolean

    ''' <summary>
    ''' Draws the centre-back edge of an empire dress back on layer 112, together with its pleat or
    ''' closure extension and the lower seam and hem allowance corners. Both arguments are ByRef and
    ''' share their names with module fields, so inside this sub they refer to the caller's points.
    ''' Setting CbWaistPt.X therefore changes the caller's point.
    ''' </summary>
    Friend Sub DressEmpireBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetExtensions(FExtension, BExtension)
        'this measurement will be auto calculated according to bust and waist measurements
        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
        ' The waist point is pinned to centre back whatever X the caller passed.
        CbWaistPt.X = -gdBodyWidth

        dPleatWidth = udtSetting.PleatWidth

        'Calculate the hem allowance
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            ' Garment type 3 with ULength 3 and a "Yoked" length style takes the ordinary seam
            ' allowance as its hem allowance.
            HemAllowance = udtSetting.SeamAll
        Else
            ' For HemShape 1, a hemline treatment takes the seam allowance. With no treatment, the
            ' hem width is used only when seam allowances are on (SeamAll > 0); otherwise
            ' HemAllowance keeps its previous value. Every other hem shape uses the seam
            ' allowance.
            Select Case udtStyle.HemShape
                Case 1
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        'dress instead of long tunic, hem is folded up
                        If udtSetting.SeamAll > 0 Then
                            HemAllowance = udtSetting.HemWidth
                        End If
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
        End If

        ' A cut-on train draws only a vertical waist edge at centre back, from the waist down to
        ' 3/4 below the mid side waist level. It returns before any closure, pleat or seam
        ' allowance geometry is drawn.
        If udtStyleText.TrainStyle = "Cut On" Then
            'draw the waist edge
            dpP0.X = -gdBodyWidth
            dpP0.Y = CbWaistPt.Y
            dpP1.X = -gdBodyWidth
            dpP1.Y = gdpMidFSideWaist.Y - 3 / 4
            AddLineBP(dpP0, dpP1)
            ' Leaving here skips the closing SetLayer and SetColor calls, which repeat the values
            ' set at the start, so the active layer and colour are the same either way.
            Exit Sub
        End If

        ' BClosure picks the centre-back treatment: 0 is an open back with an optional box pleat,
        ' 1 and 2 a plain edge, and 3 and 4 an extension for a zip.
        Select Case udtStyle.BClosure
            Case 0  'Open with box pleat
                'Add the pleat line only if a pleat
                If udtStyle.CbBoxPleat Then
                    ' The pleat fold line runs the full height at dPleatWidth beyond centre back;
                    ' with gdBodyWidth 20 and a pleat width of 2 it sits at X = -22.
                    dpP0.X = -(gdBodyWidth + dPleatWidth)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    'Draw the pleat width
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    ' The back of the pleat ends CbExtension below the hem. That closing edge is
                    ' drawn as a plain line when a hemline treatment other than godets is chosen,
                    ' and as a hemline seam otherwise.
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    'back of pleat
                    'Is there a train extension?
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        DrawHemlineSeam(CbHem, dpP1)
                    End If
                End If

                'center back
                DrawCB(CbWaistPt, CbHem)

                If udtSetting.SeamAll > 0 Then
                    ' Without a pleat, a short vertical segment is drawn up from the waist point
                    ' to one seam allowance above it.
                    If udtStyle.CbBoxPleat = False Then
                        dpP1.X = CbHem.X
                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawHemlineSeam(CbWaistPt, dpP1)
                    End If

                    If udtStyle.CbBoxPleat Then
                        ' With a pleat and no hemline treatment, a hem allowance box is drawn one
                        ' seam allowance beyond the pleat line. It has a vertical from the hem
                        ' down to CbExtension plus HemAllowance below it, and a horizontal from
                        ' centre back across to that line. Example: CbHem.Y -30, CbExtension 1 and
                        ' HemAllowance 2 put the box bottom at Y = -33.
                        If udtStyleText.HemlineTreatment = "None" Then
                            'Add the hem seam
                            dpP0.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Else
                        'Draw a seam allowance line along the waist edge 
                        dpP1.X = CbWaistPt.X
                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawHemlineSeam(CbWaistPt, dpP1)
                        ' With a hemline treatment the centre-back segment runs from the hem level
                        ' to the fixed height Y = -SeamAll; without one it drops HemAllowance
                        ' below the hem.
                        If udtStyle.HemlineTreatment > 0 Then
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = -udtSetting.SeamAll
                            DrawHemlineSeam(dpP0, dpP1)
                        Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If

            ' Closures 1 and 2 draw the centre back as a plain line. With seam allowances they add
            ' an L-shaped hem corner that sits one seam allowance outside centre back, drops
            ' HemAllowance below the hem, and returns across to centre back.
            Case 1, 2 'No seam allowance
                AddLineBP(CbWaistPt, CbHem)
                'Draw the lower seam allowance(s)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            ' Zip closures draw centre back through DrawCB, then a parallel edge BExtension
            ' farther out, joined to centre back at the hem and at the waist. With gdBodyWidth 20
            ' and BExtension 1.5 the extension edge is at X = -21.5.
            Case 3, 4   'separate zips
                DrawCB(CbWaistPt, CbHem)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                DrawHemlineSeam(CbHem, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                'For M8526
                AddLineBP(dpP0, CbWaistPt)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                'Draw the lower seam allowance(s) 
                If udtSetting.SeamAll > 0 Then
                    ' Here the hem corner sits outside the extension edge by one seam allowance,
                    ' so its X is CbWaistPt.X - BExtension - SeamAll.
                    dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If


        End Select

        ' Sets layer 112 and the back colour again, so the active state on return matches the
        ' state at the start.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub
    ''' <summary>
    ''' Draws the front of a straight sheath skirt below an empire seam on layer 108, then the back
    ''' through EmpireSheathSkirtBack, which uses the FSideHip.X left here to place its piece.
    ''' </summary>
    Friend Sub EmpireSheathSkirtFront()

        GetHip(FHip, BHip)

        ' The side hip lies FHip left of centre front at hip depth, and the side waist is set 3/4
        ' in toward centre front. For example, FHip 9.5 gives a hip X of -9.5 and a waist X of
        ' -8.75.
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 3 / 4

        FSideWaist.Y = 0

        ' The hemline is computed from the hip point before WaistFit 3 moves it, so the hem keeps
        ' the full hip width.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        EmpireFrontSeams(CfWaistPt, CfHem, 108, colLFront)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' WaistFit 3 straightens the side by moving both the side waist and the side hip to the X
        ' of the bodice side waist point.
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = gdpFSideWaist.X
            FSideHip.X = gdpFSideWaist.X
        End If

        AddLineBP(gdpFSideWaist, FSideWaist)

        ' With no torso darts the empire waist is one line from centre front to the side. With
        ' darts it stops at each dart leg; the legs are then joined and the dart is drawn by
        ' EmpireSkirtFrontWaistDarts.
        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(CfWaistPt, gdpFSideWaist)
            Case Else
                AddLineBP(CfWaistPt, gdpEmpireFRDart)
                AddLineBP(gdpEmpireFLDart, gdpFSideWaist)
        End Select

        If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)
        If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(108, colLFront)

        DrawSheathFrontSkirt(FSideWaist, FHip)

        ' The label sits halfway across the hip width, 5 below the waist.
        dpP0.X = -(FHip / 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        ' The back is drawn after the front so that the shared hip points are already set when it
        ' runs.
        EmpireSheathSkirtBack()

    End Sub
    ''' <summary>
    ''' Draws the sheath back on layer 112, from centre back at X = -gdBodyWidth toward the side.
    ''' </summary>
    Friend Sub EmpireSheathSkirtBack()

        GetHip(FHip, BHip)

        ' The back side hip is BHip in from centre back: gdBodyWidth 20 and BHip 10 give X = -10.
        ' The waist is set 3/4 back toward centre back, at -10.75.
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 3 / 4
        BSideWaist.Y = 0

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        EmpireBackSeams(CbWaistPt, CbHem, 112, colLBack)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The waist is split at the dart legs as on the front. Here the line from centre back ends
        ' at gdpEmpireBLDart and resumes at gdpEmpireBRDart.
        Select Case udtStyle.NumBTorsoDarts
            Case 0
                AddLineBP(CbWaistPt, gdpBSideWaist)
            Case Else
                AddLineBP(CbWaistPt, gdpEmpireBLDart)
                AddLineBP(gdpEmpireBRDart, gdpBSideWaist)
        End Select

        ' WaistFit 3 is applied after the waist line but before the side segment to the bodice
        ' side waist point, so that segment reflects the straightened side.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = gdpBSideWaist.X
            BSideHip.X = gdpBSideWaist.X
        End If

        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(112, colLBack)

        AddLineBP(BSideWaist, gdpBSideWaist)

        DrawSheathBackSkirt(BSideWaist, BHip)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        ' The piece is separated at the front side hip X set by EmpireSheathSkirtFront. If this
        ' sub is called on its own, it uses whatever FSideHip held from the last drawing.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a princess-seamed sheath front as two pieces: the centre front panel on layer 108 and
    ''' the side front on layer 109. It then calls the back.
    ''' </summary>
    Friend Sub EmpireSheathPrincessSkirtFront()


        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 3 / 4
        FSideWaist.Y = 0

        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        EmpireFrontSeams(CfWaistPt, CfHem, 108, colLFront)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' Only the centre-front part of the empire waist goes on the centre front piece; the side
        ' part is drawn after the layer changes to 109.
        AddLineBP(CfWaistPt, gdpEmpireFRDart)

        ' For a seated figure, a dart centre is drawn across the centre panel at hip level, with
        ' matching marks 1/2 above and 1/2 below it.
        If udtMeas.SeatedFigure = True Then
            dpP0.X = CfWaistPt.X
            dpP0.Y = FSideHip.Y
            dpP1.X = gdpEmpireFRDart.X
            dpP1.Y = FSideHip.Y

            DrawDartCenter(dpP0, dpP1)

            dpP0.X = gdpEmpireFRDart.X
            dpP0.Y = FSideHip.Y + 1 / 2
            dpP1.X = CfWaistPt.X
            dpP1.Y = FSideHip.Y + 1 / 2
            DrawMarkings(dpP0, dpP1)
            dpP0.X = gdpEmpireFRDart.X
            dpP0.Y = FSideHip.Y - 1 / 2
            dpP1.X = CfWaistPt.X
            dpP1.Y = FSideHip.Y - 1 / 2
            DrawMarkings(dpP0, dpP1)
        End If

        ' Everything from here up to the seam allowances is drawn on the side front layer.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = gdpFSideWaist.X
            FSideHip.X = gdpFSideWaist.X
        End If

        AddLineBP(gdpFSideWaist, FSideWaist)
        AddLineBP(gdpEmpireFLDart, gdpFSideWaist)

        'Add the grainline
        dpP0.X = FSideHip.X + 2
        ' The grainline is set 2 in from the side hip and runs from 2 below the waist to 2 above
        ' the hem.
        dpP0.Y = FSideWaist.Y - 2
        dpP1.X = FSideHip.X + 2
        dpP1.Y = FSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        'Draw a dart
        'draw the lower dart

        If udtStyle.HemlineSweep <> 2 Then EmpireSkirtPrincessFrontWaistDarts(gdpEmpireFRDart, gdpEmpireFLDart, gdpEmpireFRDart, gdpEmpireFLDart)

        ' When HemlineSweep is 2 the waist darts above are skipped. The lower dart point and both
        ' dart legs are still passed to DrawSheathPrincessFrontSkirt.
        DrawSheathPrincessFrontSkirt(FLDartPoint, gdpEmpireFRDart, gdpEmpireFLDart, FSideWaist, FHip)

        ' Seam allowances are added separately to each piece's layer.
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

        'add the notations
        dpP0.X = -2
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        dpP0.X = FSideHip.X + 2
        dpP0.Y = -5
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 109)

        ' The side front is offset by X = -3 to separate it from the centre front.
        dpP0.X = -3

        dpP0.Y = 0
        SeparatePieces(109, dpP0)

        EmpireSheathPrincessSkirtBack()

    End Sub
    ''' <summary>
    ''' Back counterpart of the princess front, with centre back on layer 112 and side back on layer
    ''' 113. Seam allowances and labels go on both layers, and each layer is separated by its own
    ''' offset.
    ''' </summary>
    Friend Sub EmpireSheathPrincessSkirtBack()


        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetHip(FHip, BHip)

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 3 / 4
        BSideWaist.Y = 0

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        EmpireBackSeams(CbWaistPt, CbHem, 112, colLBack)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'draw the upper dart
        AddLineBP(CbWaistPt, gdpEmpireBLDart)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = gdpBSideWaist.X
            BSideHip.X = gdpBSideWaist.X
        End If

        AddLineBP(BSideWaist, gdpBSideWaist)
        AddLineBP(gdpEmpireBRDart, gdpBSideWaist)

        ' As on the front, HemlineSweep 2 omits the waist darts.
        If udtStyle.HemlineSweep <> 2 Then EmpireSkirtPrincessBackWaistDarts(gdpEmpireBLDart, gdpEmpireBRDart, gdpEmpireBLDart, gdpEmpireBRDart)

        DrawSheathPrincessBackSkirt(BLDartPoint, gdpEmpireBRDart, gdpEmpireBLDart, BSideWaist, BHip)

        ' The side-back grainline runs at the side hip X, from 2 below the waist to 2 above the
        ' hem.
        dpP0.X = BSideHip.X
        dpP0.Y = BSideWaist.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
        End If

        'add the notations
        dpP0.X = -(gdBodyWidth - 1 / 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        dpP0.X = BSideHip.X - 3
        dpP0.Y = -5
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        ' The centre back moves by X = -14 and the side back by X = -11.
        dpP0.X = -14

        dpP0.Y = 0
        SeparatePieces(112, dpP0)

        dpP0.X = -11

        dpP0.Y = 0
        SeparatePieces(113, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a rectangular gathered front skirt hanging from the empire seam, whose width is set by
    ''' the gathering ratio rather than the hip, then calls the back.
    ''' </summary>
    Friend Sub EmpireSkirtGatheredFront()

        FrontFinLength = -udtSetting.FinLength
        Dim dSeamAll As Double = udtSetting.SeamAll
        Dim dGatherWidth As Double
        ' A quarter of the eased waist is multiplied by the gathering ratio. SkirtGathers 2,
        ' WaistCir 28 and WaistEase 1 give 2 * 29 / 4 = 14.5.
        dGatherWidth = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        HemAllowance = udtSetting.HemWidth

        ' The side top corner sits the gather width left of centre front at RaiseWaist height, and
        ' the side drops straight to the fin line.
        FSideHip.X = -dGatherWidth 'calculate the hip point
        FSideHip.Y = udtSetting.RaiseWaist
        'extend it down to the fin line
        FSideHem.X = FSideHip.X
        FSideHem.Y = FrontFinLength
        CfHem.X = 0
        ' The centre-front hem extends CfExtension below the fin line, and a petal hem (HemShape
        ' 2) lowers it further by FrontHemDepth.
        CfHem.Y = FrontFinLength - udtSetting.CfExtension

        Select Case udtStyle.HemShape
            Case 2 'Petal
                CfHem.X = 0
                CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
        End Select

        EmpireFrontSeams(CfWaistPt, CfHem, 108, colLFront)

        'add the net of the front skirt

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' The top edge runs from centre front to the side corner and the side drops to the fin
        ' line; the two hem points are then handed to SkirtFrontHemShapes.
        AddLineBP(CfWaistPt, FSideHip)
        AddLineBP(FSideHip, FSideHem)

        SkirtFrontHemShapes(CfHem, FSideHem)

        dpP0.X = -8
        dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)

        EmpireGatheredSkirtBack()

    End Sub
    ''' <summary>
    ''' Back of the gathered skirt, measured from centre back with the same gather width, so both
    ''' halves of the top edge get the same fullness.
    ''' </summary>
    Friend Sub EmpireGatheredSkirtBack()
        Dim GatherWidth As Double

        BackFinLength = -udtSetting.FinLength

        GatherWidth = (udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.CbExtension

        'calculate the hip point
        BSideHip.X = -(gdBodyWidth - GatherWidth)
        BSideHip.Y = udtSetting.RaiseWaist

        'extend it down to the fin line
        BSideHem.X = BSideHip.X
        BSideHem.Y = BackFinLength
        ' A petal hem lowers centre back by FrontHemDepth, the same setting that is used on the
        ' front.
        Select Case udtStyle.HemShape
            Case 2 'Petal
                CbHem.X = -gdBodyWidth
                CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth
        End Select

        EmpireBackSeams(CbWaistPt, CbHem, 112, colLBack)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        AddLineBP(CbWaistPt, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        SkirtBackHemShapes(CbHem, BSideHem)

        'add the lower seam allowances
        If udtSetting.SeamAll > 0 Then
            ' With seam allowances, an L sitting one seam allowance outside centre back and
            ' HemWidth below the hem marks the hem corner. It uses HemWidth directly, not
            ' HemAllowance.
            dpP0.X = CbHem.X - udtSetting.SeamAll
            dpP0.Y = CbHem.Y
            dpP1.X = CbHem.X - udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = CbHem.X
            dpP0.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = CbHem.X - udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)
        ' The piece is moved by one and a half gather widths; a width of 14.5 gives X = -21.75.
        dpP0.X = -(GatherWidth * 1.5)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one panel of an eight-panel skirt on layer 108, with the waist at Y = FinLength and
    ''' the hem at Y = 0, then its facing through EightPanelFacing. Any exception is reported
    ''' through GeneralError with this method's name.
    ''' </summary>
    Friend Sub EmpirePanelSkirtFront()
        Dim HemDepth As Double
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            HemDepth = udtSetting.FinLength + 3

            'the 8-panel skirt shaped similar to a taped waist skirt front
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FSideHip.X = -FHip 'calculate the hip point
            FSideHip.Y = -udtSetting.HipDepth
            FSideWaist.X = FSideHip.X + 3 / 4
            FSideWaist.Y = 0

            'Add lines
            CfWaistPt.X = 0
            CfWaistPt.Y = udtSetting.FinLength

            ' FHip is read back from the hip point just set, so it keeps the GetHip value.
            FHip = Math.Abs(FSideHip.X)
            ' The panel is FWaist/2 wide at the waist, to the left of centre front, and flares on
            ' each side by half the hip-waist difference, so FHip2 lies right of X = 0. FWaist 7
            ' and FHip 10 give a waist from X -3.5 to 0 and a hip line from -5 to 1.5.
            FSideWaist.X = CfWaistPt.X - (FWaist / 2)
            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = (FSideWaist.X - (FHip - FWaist) / 2)
            FSideHip.Y = FSideWaist.Y - udtSetting.HipDepth
            'side waist and cb hem now
            Dim FHip2 As Point2d
            FHip2.X = (FHip - FWaist) / 2
            FHip2.Y = FSideHip.Y
            ' At the hem (Y = 0) each side flares 2 more, giving -7 and 3.5 in that example.
            FSideHem.X = FSideHip.X - 2
            FSideHem.Y = 0
            Dim FHem As Point2d
            FHem.X = (FHip2.X + 2)
            FHem.Y = FSideHem.Y

            ' LegLength here is the panel's waist width.
            LegLength = LINELENGTH(CfWaistPt, FSideWaist)
            Dim xdiff As Double
            ' xdiff is half the difference between one eighth of the full empire waist and the
            ' panel waist width. Front and back empire lengths of 8 each give 32 / 8 = 4; with a
            ' panel waist of 3.5, each side extends by 0.25.
            xdiff = ((gdEmpireFWaistLength + gdEmpireBWaistLength) * 2) / 8
            xdiff = (xdiff - LegLength) / 2

            'xdiff lines long from the CfWaist
            dpP0.X = CfWaistPt.X + xdiff
            ' The top edge, raised by RaiseWaist, spans the panel waist plus xdiff on each side,
            ' so its length equals one eighth of the empire seam. Its ends are joined down to the
            ' two waist points.
            dpP0.Y = CfWaistPt.Y + udtSetting.RaiseWaist
            dpP1.X = FSideWaist.X - xdiff
            dpP1.Y = FSideWaist.Y + udtSetting.RaiseWaist
            AddLineBP(dpP0, dpP1)
            AddLineBP(dpP0, CfWaistPt)
            AddLineBP(dpP1, FSideWaist)
            CircleMarking(CfWaistPt)
            CircleMarking(FSideWaist)
            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(FHip2, CfWaistPt)
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(FHip2, FHem)
            FilledRectangleMarking(FSideHip)
            FilledRectangleMarking(FHip2)
            'ADD GRAINLINE AND FILLED CIRCLE MARKINGS AT HEM
            dpP0.X = FSideWaist.X / 2
            ' The grainline runs down the middle of the panel's waist width, from 2 below the
            ' waist to the hem.
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideWaist.X / 2
            dpP1.Y = FSideHem.Y
            DrawGrainline(dpP0, dpP1)
            ' The hem comes to a point 3 below the hem level at that middle X, and is joined to
            ' both hem corners.
            dpP0.X = FSideWaist.X / 2
            dpP0.Y = FSideHem.Y - 3
            AddLineBP(FSideHem, dpP0)
            AddLineBP(FHem, dpP0)
            FilledCircleMarking(FSideHem)
            FilledCircleMarking(FHem)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Eight Panel"
            DrawStyleText(dpP0, 108)

            EightPanelFacing(FSideHip, FSideHem, FHip2, FHem)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a fitted front skirt whose length below the hip is split into tiers of equal spacing,
    ''' with marking lines at each tier. It then draws the back and finally the flounce pieces
    ''' chosen by SkirtFlounce. The spacing is stored in the local HipDepth and handed to the
    ''' flounce routine.
    ''' </summary>
    Friend Sub EmpireFlouncedSkirtFront()
        Dim HipDepth As Double
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The centre-front waist Y comes from GetEmpireFinLength, and the centre front is then
            ' fixed at X = 0.
            GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
            CfWaistPt.X = 0
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth
            GetHip(FHip, BHip)

            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
            FSideWaist.X = FSideHip.X + 3 / 4
            FSideWaist.Y = 0
            ' CalcFrontSkirtHemline sets the initial hem; the tier code below replaces FSideHem
            ' with the last tier level.
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'add the net of the front skirt 
            AddLineBP(CfWaistPt, gdpEmpireFRDart)
            AddLineBP(gdpFSideWaist, FSideWaist)
            AddLineBP(gdpEmpireFLDart, gdpFSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)
            If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(108, colLFront)

            'get the leg length of the CF and divide by number of tier
            dpP0.X = 0
            ' LegLength is measured down centre front, from RaiseWaist below the waist point to
            ' the hem.
            dpP0.Y = CfWaistPt.Y - udtSetting.RaiseWaist
            dpP1.X = 0
            dpP1.Y = FSideHem.Y
            LegLength = LINELENGTH(dpP0, dpP1)

            'calculate number of tiers
            Select Case udtStyle.NumTiers
                ' The spacing is (LegLength - HipDepth + RaiseWaist) divided by the tier count
                ' plus two: one tier divides by 3, two by 4, three by 5. Example: LegLength 30,
                ' HipDepth 8, RaiseWaist 2 and one tier give (30 - 8 + 2) / 3 = 8. NumTiers
                ' outside 1 to 3 draws no tier lines and no centre front, and passes a spacing of
                ' 0 to the flounce routine.
                Case 1
                    HipDepth = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
                    'subtract the hipdepth from the legline and divide for number of tiers
                    dpP0.X = 0
                    ' Tier points are located along centre front, from below the hip line toward
                    ' the hem, at whole multiples of the spacing. In the example they fall 8 and
                    ' 16 below the start.
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y
                    Locate(dpP0, dpP1, HipDepth, P0)
                    Locate(dpP0, dpP1, HipDepth * 2, P1)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = FSideHip.Y
                    ' Marking lines at hip level and at each intermediate tier run between centre
                    ' front and the side.
                    DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    DrawMarkings(P0, dpP0)

                    dpP0.X = 0
                    dpP0.Y = P1.Y
                    ' The last tier point becomes the hem: a hem line is drawn there and the side
                    ' hem is moved up to it.
                    AddLineBP(dpP0, P1)
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P1.Y

                    DrawCF(CfWaistPt, P1)

                    ' The handle fetched after DrawCF is tagged with mirror-line data when
                    ' gActiveCAD.Last succeeds.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)

                Case 2
                    ' Same steps with three tier points, the third becoming the hem.
                    HipDepth = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y
                    Locate(dpP0, dpP1, HipDepth, P0)
                    Locate(dpP0, dpP1, HipDepth * 2, P1)
                    Locate(dpP0, dpP1, HipDepth * 3, P2)

                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    DrawMarkings(P0, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    DrawMarkings(P1, dpP0)

                    dpP0.X = 0
                    dpP0.Y = P2.Y
                    AddLineBP(dpP0, P2)
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P2.Y

                    DrawCF(CfWaistPt, P2)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)

                Case 3

                    ' Same steps with four tier points, the fourth becoming the hem.
                    HipDepth = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5
                    'subtract the hipdepth from the legline and divide for number of tiers
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                    dpP1.X = 0
                    dpP1.Y = FSideHem.Y

                    Locate(dpP0, dpP1, HipDepth, P0)
                    Locate(dpP0, dpP1, HipDepth * 2, P1)
                    Locate(dpP0, dpP1, HipDepth * 3, P2)
                    Locate(dpP0, dpP1, HipDepth * 4, P3)

                    dpP0.X = 0
                    dpP0.Y = FSideHip.Y
                    DrawMarkings(dpP0, FSideHip)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P0.Y
                    DrawMarkings(P0, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P1.Y
                    DrawMarkings(P1, dpP0)

                    dpP0.X = FSideHip.X
                    dpP0.Y = P2.Y
                    DrawMarkings(P2, dpP0)

                    dpP0.X = 0
                    dpP0.Y = P3.Y
                    AddLineBP(dpP0, P3)
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = P3.Y

                    DrawCF(CfWaistPt, P3)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)

            End Select

            ' The side from waist to hip is an arc through a point 1/4 above the hip point.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            AddArcBP(FSideWaist, dpP1, FSideHip)

            'MARK THE HIPLINE
            FilledRectangleMarking(FSideHip)
            'Add the HemLine
            AddLineBP(FSideHip, FSideHem)
            dpP1.X = 0
            dpP1.Y = FSideHem.Y
            AddLineBP(FSideHem, dpP1)
            ' gdFHemline records the front hem width from the side hem to centre front, which
            ' equals the absolute value of FSideHem.X.
            gdFHemline = LINELENGTH(FSideHem, dpP1)

            dpP0.X = -(FHip / 2)
            dpP0.Y = -5
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The back must be drawn before the flounce dispatch because PetalHemline reads
            ' BSideHip, which EmpireFlouncedSkirtBack sets.
            EmpireFlouncedSkirtBack()

            ' A SkirtFlounce value other than these five draws no flounce.
            Select Case udtStyleText.SkirtFlounce
                Case "Circular"
                    CircularRuffles(HipDepth)
                Case "Gathered"
                    StraightRuffles(HipDepth)
                Case "Pleated"
                    KnifePleatedHem(HipDepth)
                Case "Handkerchief"
                    HandkerchiefFlounce(HipDepth)
                Case "Petal"
                    ' PetalHemline gets the front hip width and the back hip width measured from
                    ' centre back. FHip 9.5, gdBodyWidth 20 and BSideHip.X -10 give 9.5 and 10.
                    PetalHemline(HipDepth, Math.Abs(FSideHip.X), gdBodyWidth - Math.Abs(BSideHip.X))
            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back of the tiered skirt on layer 112, built like the front but along centre back at X =
    ''' -gdBodyWidth. The tier spacing is recomputed here rather than shared with the front.
    ''' </summary>
    Friend Sub EmpireFlouncedSkirtBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The centre-back waist Y comes from GetEmpireFinLength, and its X is fixed at centre
        ' back.
        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
        CbWaistPt.X = -gdBodyWidth

        GetHip(FHip, BHip)

        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 3 / 4
        BSideWaist.Y = 0

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        'static waist darts
        AddLineBP(CbWaistPt, gdpEmpireBLDart)
        ' The waist line is split at the back dart legs even when NumBTorsoDarts is 0; only the
        ' closing line and the dart itself depend on the dart count.
        AddLineBP(gdpEmpireBRDart, gdpBSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(112, colLBack)

        AddLineBP(BSideWaist, gdpBSideWaist)

        Dim HipDepth As Double

        'get the leg length of the CF and divide by number of tier
        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y - udtSetting.RaiseWaist
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y
        LegLength = LINELENGTH(dpP0, dpP1)

        'calculate number of tiers
        Select Case udtStyle.NumTiers
            Case 1

                ' Same spacing rule as the front: the leg length less hip depth plus RaiseWaist,
                ' divided by the tier count plus two.
                HipDepth = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 3
                'subtract the hipdepth from the legline and divide for number of tiers
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y
                Locate(dpP0, dpP1, HipDepth, P0)
                Locate(dpP0, dpP1, HipDepth * 2, P1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                DrawMarkings(P0, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P1.Y
                AddLineBP(dpP0, P1)
                BSideHem.X = BSideHip.X
                BSideHem.Y = P1.Y

                ' The centre-back line is a plain line from the waist to the last tier and gets no
                ' mirror data, unlike the front's centre line.
                AddLineBP(CbWaistPt, P1)

            Case 2

                HipDepth = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 4
                'subtract the hipdepth from the legline and divide for number of tiers
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                Locate(dpP0, dpP1, HipDepth, P0)
                Locate(dpP0, dpP1, HipDepth * 2, P1)
                Locate(dpP0, dpP1, HipDepth * 3, P2)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                DrawMarkings(P0, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                DrawMarkings(P1, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P2.Y
                AddLineBP(dpP0, P2)
                BSideHem.X = BSideHip.X
                BSideHem.Y = P2.Y

                AddLineBP(CbWaistPt, P2)

            Case 3

                HipDepth = (LegLength - udtSetting.HipDepth + udtSetting.RaiseWaist) / 5
                'subtract the hipdepth from the legline and divide for number of tiers
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth - udtSetting.RaiseWaist
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y

                Locate(dpP0, dpP1, HipDepth, P0)
                Locate(dpP0, dpP1, HipDepth * 2, P1)
                Locate(dpP0, dpP1, HipDepth * 3, P2)
                Locate(dpP0, dpP1, HipDepth * 4, P3)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideHip.Y
                DrawMarkings(dpP0, BSideHip)

                dpP0.X = BSideHip.X
                dpP0.Y = P0.Y
                DrawMarkings(P0, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P1.Y
                DrawMarkings(P1, dpP0)

                dpP0.X = BSideHip.X
                dpP0.Y = P2.Y
                DrawMarkings(P2, dpP0)

                dpP0.X = -gdBodyWidth
                dpP0.Y = P3.Y
                AddLineBP(dpP0, P3)
                BSideHem.X = BSideHip.X
                BSideHem.Y = P3.Y

                AddLineBP(CbWaistPt, P3)

        End Select

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 1 / 4
        AddArcBP(BSideWaist, dpP1, BSideHip)

        'Add the HemLine
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)
        dpP1.X = -gdBodyWidth
        dpP1.Y = BSideHem.Y
        AddLineBP(BSideHem, dpP1)
        ' gdBHemline adds gdBHemlineExt to the drawn back hem width.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdBHemlineExt

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'add s.o.ss
        dpP0.X = BSideHip.X
        ' The back piece is separated at its own side hip X.
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the front hip yoke of an empire skirt on layer 111 and then the back yoke. The hem is
    ''' raised to the hip line, and the side edge is chosen by comparing that level with the lower
    ''' dart length and with the waist height.
    ''' </summary>
    Friend Sub EmpireYokedSkirtFront()

        GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.HemWidth
        GetHip(FHip, BHip)

        FSideHip.X = -FHip 'calculate the hip point
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 3 / 4
        FSideWaist.Y = 0

        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

        ' The yoke's lower edge is the hip line, so both hem points are lifted to FSideHip.Y,
        ' which is -HipDepth.
        CfHem.Y = FSideHip.Y 'keep this
        FSideHem.Y = CfHem.Y

        EmpireFrontSeams(CfWaistPt, CfHem, 111, colLCFront)

        'add the net of the front skirt 
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)

        AddLineBP(gdpFSideWaist, FSideWaist)
        AddLineBP(CfWaistPt, gdpEmpireFRDart)
        AddLineBP(gdpEmpireFLDart, gdpFSideWaist)
        If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)
        If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(111, colLCFront)

        'Draw the yoke
        If FSideHem.Y > -udtSetting.LFDartLength Then
            ' Reached when the hip depth is shorter than the lower front dart (HipDepth <
            ' LFDartLength). LocatePtArc finds the side point using the absolute value of
            ' LYokeDepth on the arc through the side waist, a point 1/4 above the hip, and the
            ' hip. That point is then dropped to the yoke bottom, keeping its X.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            LocatePtArc(FSideWaist, dpP1, FSideHip, Math.Abs(udtSetting.LYokeDepth), FSideHem)
            FSideHem.Y = CfHem.Y
            ' For WaistFit 1 or 2 the side is straight when the waist lies farther from centre
            ' front than the yoke point, or within 0.1 of it. Otherwise it is an arc through a
            ' point 1/4 above the yoke point. Other fits always use a straight line.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If
            FilledRectangleMarking(FSideHem)

        ElseIf FSideHem.Y = CfWaistPt.Y - udtSetting.HipDepth Then
            ' Since FSideHem.Y is -HipDepth here, this branch holds only when CfWaistPt.Y is
            ' exactly 0. The side point keeps the X set by CalcFrontSkirtHemline.
            FSideHem.Y = CfHem.Y
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If
            FilledRectangleMarking(FSideHem)
        ElseIf FSideHem.Y > (CfWaistPt.Y - udtSetting.HipDepth) Then
            ' Reached when CfWaistPt.Y is below 0. The side point is located at LYokeDepth along
            ' the arc, without the absolute value used in the first branch.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.LYokeDepth, FSideHem)
            FSideHem.Y = CfHem.Y

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 1 / 4
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If
            FilledRectangleMarking(FSideHem)
        Else
            ' In every other case the side is drawn to the hip point itself, the straight-or-arc
            ' choice is made against the hem point's X, and the hip point is the one marked.
            FSideHem.Y = CfHem.Y
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            Else
                AddLineBP(FSideWaist, FSideHip)
            End If
            If FSideHem.Y < FSideHip.Y Then AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)
        End If
        'Add the HemLine
        AddLineBP(CfHem, FSideHem)

        dpP0.X = -(FHip / 2)
        dpP0.Y = -3
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 111)

        If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)


        dpP0.X = 0
        ' The yoke is separated upward by twice RaiseWaist.
        dpP0.Y = udtSetting.RaiseWaist * 2
        SeparatePieces(111, dpP0)

        EmpireYokedSkirtBack()

    End Sub
    ''' <summary>
    ''' Back hip yoke on layer 115, built like EmpireYokedSkirtFront but measured from centre back.
    ''' The X tests are reversed because the back side lies to the right of centre back.
    ''' </summary>
    Friend Sub EmpireYokedSkirtBack()


        gActiveCAD.SetLayer(-1, 115)
        gActiveCAD.SetColor(-1, colLCBack)

        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)

        GetHip(FHip, BHip)
        'waist 
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 3 / 4
        BSideWaist.Y = 0

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' As on the front, the yoke bottom is lifted to the hip line.
        CbHem.Y = BSideHip.Y
        BSideHem.Y = CbHem.Y
        EmpireBackSeams(CbWaistPt, CbHem, 115, colLCBack)
        'add the net
        AddLineBP(CbWaistPt, gdpEmpireBLDart)

        AddLineBP(gdpBSideWaist, BSideWaist)
        AddLineBP(gdpEmpireBRDart, gdpBSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(115, colLCBack)

        'draw the yoke
        If BSideHem.Y > -udtSetting.LBDartLength Then
            ' Same branches as the front, but using LBDartLength. A straight side is used when the
            ' waist lies right of the yoke point (farther from centre back) or within 0.1 of it.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            LocatePtArc(BSideWaist, dpP1, BSideHip, Math.Abs(udtSetting.LYokeDepth), BSideHem)
            'less than lyoke depth above hipline so just one fillet
            BSideHem.Y = CbHem.Y

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 1 / 4
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If

            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
            FilledRectangleMarking(BSideHem)
        ElseIf BSideHem.Y = (CbWaistPt.Y - udtSetting.HipDepth) Then
            BSideHem.Y = CbHem.Y
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 1 / 4
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
            FilledRectangleMarking(BSideHem)

        ElseIf BSideHem.Y > (CbWaistPt.Y - udtSetting.HipDepth) Then
            'draw line from waistpt, length of yoke depth
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.LYokeDepth, BSideHem)
            BSideHem.Y = CbHem.Y
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHem)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 1 / 4
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If
            FilledRectangleMarking(BSideHem)
        Else
            ' In this last branch the waist is compared with the point 1/4 above the hip, and
            ' there is no 0.1 tolerance.
            BSideHem.Y = CbHem.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > dpP1.X Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If

            Else
                AddLineBP(BSideWaist, BSideHip)
            End If
            If BSideHem.Y < BSideHip.Y Then AddLineBP(BSideHip, BSideHem)
            FilledRectangleMarking(BSideHip)
        End If
        'Add the HemLine
        AddLineBP(CbHem, BSideHem)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -3
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 115)

        If udtSetting.SeamAll > 0 Then AddSeams(115, colLCBack, True)

        'add s.o.ss
        dpP0.X = -4
        ' The back yoke is moved by X = -4 and raised by twice RaiseWaist.
        dpP0.Y = udtSetting.RaiseWaist * 2
        SeparatePieces(115, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a scarf-hem front on layer 108 whose hem slants out to a wrap corner twice the hip
    ''' width from centre front. It then draws the back, which reuses the front hem length.
    ''' </summary>
    Friend Sub EmpireScarfHemFront()

        Dim FrontWrapCorner As Point2d
        Dim FrontHem As Point2d

        GetHip(FHip, BHip)

        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideWaist.X = FSideHip.X + 3 / 4
        FSideWaist.Y = 0

        ' The hemline is calculated from the hip point set above, before WaistFit 3 replaces the
        ' X below.
        CalcFrontSkirtHemline(FrontHem, FSideHip, FrontWrapCorner)


        EmpireFrontSeams(CfWaistPt, FrontHem, 108, colLFront)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = gdpFSideWaist.X
            FSideHip.X = gdpFSideWaist.X
        End If

        ' Only the corner's X is replaced; its Y stays as CalcFrontSkirtHemline set it. FHip 9.5
        ' puts the corner at X = -19, and the side then runs straight from the side waist to it,
        ' bypassing the hip.
        FrontWrapCorner.X = -(FHip * 2)

        AddLineBP(gdpFSideWaist, FSideWaist)

        Select Case udtStyle.NumFTorsoDarts
            Case 0
                AddLineBP(CfWaistPt, gdpFSideWaist)
            Case Else
                AddLineBP(CfWaistPt, gdpEmpireFRDart)
                AddLineBP(gdpEmpireFLDart, gdpFSideWaist)
        End Select

        If udtStyle.NumFTorsoDarts > 0 Then AddLineBP(gdpEmpireFLDart, gdpEmpireFRDart)
        If udtStyle.NumFTorsoDarts > 0 Then EmpireSkirtFrontWaistDarts(108, colLFront)
        'different for dramatic skirt wrap


        'instead use FSideWaist to point and from the hem to the wrap corner
        AddLineBP(FSideWaist, FrontWrapCorner)
        AddLineBP(FrontHem, FrontWrapCorner)

        'then add hem
        gdFHemline = LINELENGTH(FrontHem, FrontWrapCorner)

        ' gdFHemline now holds the slanted hem length, which EmpireScarfHemBack reads, so it has
        ' to be set before the back call.
        dpP0.X = -(FHip / 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Front"
        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        EmpireScarfHemBack()

    End Sub
    ''' <summary>
    ''' Back of the scarf skirt on layer 112. Its hem runs from centre back toward the side for the
    ''' same length as the front hem.
    ''' </summary>
    Friend Sub EmpireScarfHemBack()

        'FWaist = front waist length
        'BWaist = back waist length
        GetWaist(FWaist, BWaist)


        ' This local Point2d shadows the module field of the same name and holds the centre-back
        ' hem point.
        Dim BackFinLength As Point2d
        Dim BackMidHemPoint As Point2d

        GetHip(FHip, BHip)

        'calculate the hip point
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideWaist.X = BSideHip.X - 3 / 4
        BSideWaist.Y = 0
        'extend it down to the fin line
        CalcBackSkirtHemline(BackFinLength, BSideHip, BackMidHemPoint)

        ' The mid hem point is placed gdFHemline along X from the centre-back hem, keeping the Y
        ' from CalcBackSkirtHemline. A hem start at X = -20 and a gdFHemline of 19.1 give X =
        ' -0.9.
        BackMidHemPoint.X = BackFinLength.X + gdFHemline
        EmpireBackSeams(CbWaistPt, BackFinLength, 112, colLBack)

        'add the net of the back skirt
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Select Case udtStyle.NumBTorsoDarts
            Case 0
                AddLineBP(CbWaistPt, gdpBSideWaist)
            Case Else
                AddLineBP(CbWaistPt, gdpEmpireBLDart)
                AddLineBP(gdpEmpireBRDart, gdpBSideWaist)
        End Select

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = gdpBSideWaist.X
            BSideHip.X = gdpBSideWaist.X
        End If

        If udtStyle.NumBTorsoDarts > 0 Then AddLineBP(gdpEmpireBRDart, gdpEmpireBLDart)
        If udtStyle.NumBTorsoDarts > 0 Then EmpireSkirtBackWaistDarts(112, colLBack)

        AddLineBP(BSideWaist, gdpBSideWaist)

        ' The side runs straight from the side waist to that hem point.
        AddLineBP(BSideWaist, BackMidHemPoint)
        AddLineBP(BackFinLength, BackMidHemPoint)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -5
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        ' The back is separated by X = -(gdBodyWidth + 3).
        dpP0.X = -(gdBodyWidth + 3)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

End Module
