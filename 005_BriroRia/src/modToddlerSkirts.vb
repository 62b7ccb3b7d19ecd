''' <summary>
''' Draws the pattern pieces for toddler skirts (straight, gathered, flared, circle, handkerchief,
''' gored, casing-gored and yoke styles) into the active CAD drawing. Front centre pieces go on
''' layer 108, back centre pieces on 112, gored side panels on 109 and 113, and yokes on 131 and
''' 132. Most routines first compute key points, either through GetSkirtDimensions with a hemline
''' helper or through ToddlerDressSkirtFrontLengths/ToddlerDressSkirtBackLengths. They then draw
''' outline lines and arcs, closure edges, seam and hem allowances and labels, and move the finished
''' layer with SeparatePieces. All points and lengths live in module-level fields shared by every
''' routine, so a back routine may read values left by an earlier call, and several front routines
''' end by calling their matching back routine. Hem and waist lengths are published through global
''' fields such as gdFHemline, gdBHemline and gdHemLength.
''' </summary>
Module modToddlerSkirts
    ''' <summary>
    ''' Result of gActiveCAD.Last. When it is True, glEHandle0 holds the handle of the entity just
    ''' drawn and that entity can be given extra data.
    ''' </summary>
    Private bReturnVal As Boolean
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private SideFrontHip As Point2d
    Private FSidePivot As Point2d
    Private CenterPivot As Point2d
    Private BSidePivot As Point2d
    Private FCenterHem As Point2d
    Private BCenterHem As Point2d
    Private SideFrontHem As Point2d
    Private SideBackHem As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    ''' <summary>
    ''' Scratch points reused by nearly every drawing step and by the label and SeparatePieces
    ''' offsets, so a value is only meaningful until the next assignment.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    ''' <summary>
    ''' Filled by GetSkirtDimensions. The gored routines use FCwd as the distance from centre front
    ''' to the panel seam and BCwd as the distance in from centre back.
    ''' </summary>
    Private FCwd As Double
    Private BCwd As Double
    Private FWaist As Double
    Private BWaist As Double
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    ''' <summary>
    ''' Swing angle computed by INCHtoRAD in the flared routines and reused for every leg swung in
    ''' the same routine, with its sign chosen per leg.
    ''' </summary>
    Private dAngle As Double
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d
    Private BDart As Double
    Private FDart As Double
    Private FSideWaist As Point2d
    Private LDart1 As Point2d
    Private RDart1 As Point2d
    ''' <summary>
    ''' Length of the leg currently being swung or measured. It is recomputed before each LinePt
    ''' call so the swung point keeps the leg's original length.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' A quarter of chest plus ease, set by the two dress-length routines; for example chest 22
    ''' with ease 2 gives 6.
    ''' </summary>
    Private BodyWidth As Double
    ''' <summary>
    ''' Read from udtSetting.HemWidth when the module's fields are first initialised. Routines that
    ''' need a different depth either pass their own value or declare a local of the same name.
    ''' </summary>
    Private HemAllowance As Double = udtSetting.HemWidth
    ''' <summary>
    ''' Overlap widths for the front and back closures, passed to GetExtensions before the overlap
    ''' cases use them.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Third point on the handkerchief waist arc, located by LinePt.
    ''' </summary>
    Private P0 As Point2d

    ''' <summary>
    ''' Draws the centre-front edge of a dress-length front piece as chosen by udtStyle.UClosure,
    ''' then its seam and hem allowance when SeamAll is positive. The parameters shadow the module
    ''' fields of the same names, so each caller chooses the hem depth: ToddlerFlaredSkirtFront
    ''' passes SeamAll and ToddlerSkirtGoredFront passes HemWidth.
    ''' </summary>
    Friend Sub DrawToddlerSkirtFrontClosure(CfWaistPt As Point2d,
                CfHem As Point2d,
                HemAllowance As Double)

        ' Called on every entry so the overlap width is current before case 1 adds FExtension to
        ' the centre-front X.
        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.UClosure
            ' These cases draw only the centre line. When Last succeeds, that line is tagged with
            ' SetMirrorLineXData.
            Case 0, 4, 6
                DrawCF(CfWaistPt, CfHem)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
            ' Draws the centre line, a short waist line out to +FExtension, the outer edge down to
            ' the hem and a hem line back to CF. Together these form a rectangle FExtension wide
            ' outside centre front. With CfWaistPt (0,0), CfHem (0,-12) and FExtension 1, the
            ' outer edge runs from (1,0) to (1,-12).
            Case 1
                DrawCF(CfWaistPt, CfHem)
                dpP1.X = CfWaistPt.X + FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)
                dpP0.X = CfWaistPt.X + FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = CfHem.X + FExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CfHem.X + FExtension
                dpP1.Y = CfHem.Y
                DrawHemline(CfHem, dpP1)
            ' A plain line rather than a centre line, so nothing is tagged here.
            Case 3
                AddLineBP(CfWaistPt, CfHem)
        End Select

        ' Allowances are drawn only for a positive SeamAll; a zero setting leaves the net outline
        ' alone.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.UClosure
                Case 0, 4, 6
                    ' Extends the centre line upward by SeamAll past the waist, and drops a
                    ' hem-seam line HemAllowance below the hem at CF.
                    dpP1.X = CfWaistPt.X
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(CfHem, dpP1)
                Case 1
                    ' Allowances sit outside the extension. A vertical at FExtension+SeamAll runs
                    ' from the hem down by HemAllowance, and a hem-allowance line runs from CF
                    ' across to it. With FExtension 1, SeamAll 0.5, HemAllowance 1.5 and CfHem
                    ' (0,-12), the vertical is at X 1.5 from Y -12 to -13.5.
                    dpP0.X = CfHem.X + FExtension + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawCF(dpP0, dpP1)
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = CfHem.X + FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case 3
                    ' The vertical at SeamAll outside CF starts at the waist Y rather than the hem
                    ' Y, so it spans the whole piece down to the hem minus HemAllowance.
                    dpP0.X = CfHem.X + udtSetting.SeamAll
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawCF(dpP0, dpP1)
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Back counterpart of the front closure, with different codes: BClosure 1 is a plain line and
    ''' 3 is the overlap. It reads the module-level CbWaistPt rather than a parameter, so the caller
    ''' must set CbWaistPt first; ToddlerDressSkirtBackLengths does this when given the module
    ''' field.
    ''' </summary>
    Friend Sub DrawToddlerSkirtBackClosure(CbHem As Point2d,
        HemAllowance As Double)

        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.BClosure
            Case 0
                DrawCB(CbWaistPt, CbHem)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
            Case 1
                AddLineBP(CbWaistPt, CbHem)
            Case 3
                DrawCB(CbWaistPt, CbHem)
                ' The overlap extends toward -X by BExtension, because the back piece lies with
                ' its side seam to the right of centre back and the extension goes the other way.
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                AddLineBP(CbWaistPt, dpP0)
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                DrawHemline(CbHem, dpP1)
        End Select

        ' Case Else covers BClosure 0 and any other value. It extends the centre-back line up by
        ' SeamAll and drops the hem allowance at CB.
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyle.BClosure
                Case 3
                    ' A vertical at BExtension+SeamAll left of CB runs from the hem down by
                    ' HemAllowance and is joined back to CB by the hem-allowance line. With
                    ' CbHem.X -12, BExtension 1 and SeamAll 0.5, the vertical sits at X -13.5.
                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawCF(dpP0, dpP1)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case 1
                    ' Same shape as the overlap case but only SeamAll left of CB, with no
                    ' extension.
                    dpP0.X = CbHem.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawCF(dpP0, dpP1)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case Else
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(CbHem, dpP1)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Draws the straight skirt front on layer 108 from GetSkirtDimensions points. The hemline and
    ''' centre-front seams are computed before the outline so that FSideHem and CfHem exist for the
    ''' side seam and hem shaping.
    ''' </summary>
    Friend Sub ToddlerStraightSkirtFront()

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Fills the shared module points. The FSideHip set here is also read later by
            ' ToddlerStraightSkirtBack to position the back.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            AddLineBP(CfWaistPt, FSideWaist)
            ' Stores the straight waist length from centre front to side waist in gdFWaistLength.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            ' WaistFit 3 gives a straight waist-to-hip side seam. Any other value curves it
            ' through a point 0.25 above the hip on the hip's vertical, so the arc meets the hip
            ' almost vertically before the straight leg down to the hem.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            ' Marks the hip point on the current layer (108).
            FilledRectangleMarking(FSideHip)
            AddLineBP(FSideHip, FSideHem)
            SkirtFrontHemShapes(CfHem, FSideHem)
            ' Seams are added only after the whole outline of layer 108 has been drawn, and only
            ' for a positive SeamAll.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
            ' The style label is anchored 3 units toward the side from CF and 2 below the waist.
            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart on layer 112. It has no Try block, so an exception here reaches the caller.
    ''' </summary>
    Friend Sub ToddlerStraightSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        ' Recomputes the shared points so the back does not depend on the front having run.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        AddLineBP(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        Select Case udtStyle.WaistFit
            Case 3
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)
        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack)
        ' Anchors the label 2 units inside centre back, which sits at X -gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' The offset uses FSideHip.X with Y 0, so the back layer moves only horizontally.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a rectangular dress-skirt front from CF to the side at -BodyWidth, with its length
    ''' from ToddlerDressSkirtFrontLengths. The back is drawn after the Try, so it is still
    ''' attempted if the front raised an error.
    ''' </summary>
    Friend Sub ToddlerDressSkirtStraightFront()

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ToddlerDressSkirtFrontLengths(CfWaistPt, CfHem, FSideWaist, FSideHem)
            ' Uses the module HemAllowance, taken from HemWidth.
            DrawToddlerSkirtFrontClosure(CfWaistPt, CfHem, HemAllowance)

            AddLineBP(CfWaistPt, FSideWaist)
            AddLineBP(FSideWaist, FSideHem)
            DrawHemline(CfHem, FSideHem)
            ' The hem is straight, so its length equals BodyWidth; for example 6.
            gdFHemline = LINELENGTH(CfHem, FSideHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                ' HemlineSweep 1 adds explicit hem allowance: a line below the hem from SeamAll
                ' beyond the side across to CF, and a vertical at the side allowance. With
                ' FSideWaist.X -6, SeamAll 0.5, HemAllowance 1.5 and hem Y -12, the line runs from
                ' (-6.5,-13.5) to (0,-13.5) and the vertical from (-6.5,-12) to (-6.5,-13.5).
                If udtStyle.HemlineSweep = 1 Then
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y - HemAllowance
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FSideHem.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                AddSeams(108, colLFront)

            End If

            ' The label sits 2 units inside the side seam.
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Straight Skirt Front"
            DrawText(dpP0, 108)

            ' Moves the front layer down by 3 with no horizontal shift.
            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        ToddlerDressSkirtStraightBack()

    End Sub

    ''' <summary>
    ''' Back counterpart on layer 112. The allowance lines sit at BSideWaist.X + SeamAll because the
    ''' back side seam lies to the right of centre back.
    ''' </summary>
    Friend Sub ToddlerDressSkirtStraightBack()

        Try

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            ToddlerDressSkirtBackLengths(CbWaistPt, CbHem, BSideWaist, BSideHem)
            DrawToddlerSkirtBackClosure(CbHem, HemAllowance)

            AddLineBP(CbWaistPt, BSideWaist)
            AddLineBP(BSideWaist, BSideHem)
            DrawHemline(CbHem, BSideHem)
            gdBHemline = LINELENGTH(CbHem, BSideHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemlineSweep = 1 Then
                    ' This vertical starts at the side waist Y, so it runs the whole side length
                    ' down to the hem-allowance depth.
                    dpP0.X = BSideWaist.X + udtSetting.SeamAll
                    dpP0.Y = BSideWaist.Y
                    dpP1.X = BSideWaist.X + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BSideWaist.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                AddSeams(112, colLBack)

            End If

            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Straight Skirt Back"
            DrawText(dpP0, 112)

            ' Shifts the back left by half of gdBodyWidth and down by 3.
            dpP0.X = -(gdBodyWidth / 2)
            dpP0.Y = -3
            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Like the straight dress front, but the piece is widened to a quarter of SkirtGathers times
    ''' the hip measure, so the fabric can be gathered into the waist.
    ''' </summary>
    Friend Sub ToddlerGatheredSkirtFront()

        Dim GatherLength As Double

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ToddlerDressSkirtFrontLengths(CfWaistPt, CfHem, FSideWaist, FSideHem)

            ' For example, SkirtGathers 2 with hip 22 and ease 2 gives 2 × 24 / 4 = 12, so the
            ' side seam moves to X -12 and the hem is 12 wide.
            GatherLength = (udtSetting.SkirtGathers * (udtMeas.HipCir + udtSetting.HipEase)) / 4
            FSideWaist.X = -GatherLength
            ' The side hem takes the same X so the side seam stays vertical, while the hem Y from
            ' the length routine is kept.
            FSideHem.X = FSideWaist.X
            DrawToddlerSkirtFrontClosure(CfWaistPt, CfHem, HemAllowance)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            AddLineBP(CfWaistPt, FSideWaist)
            AddLineBP(FSideWaist, FSideHem)
            DrawHemline(CfHem, FSideHem)
            gdFHemline = LINELENGTH(CfHem, FSideHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemlineSweep = 1 Then
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y - HemAllowance
                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FSideHem.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                AddSeams(108, colLFront, False)

            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Gathered Skirt Front"
            DrawText(dpP0, 108)

            ' Only the listed styles set the offset. For Skirt, the piece moves by FinLength - 3
            ' in Y; for example FinLength 14 gives 11.
            Select Case udtStyleText.UStyle
                Case "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress"
                    dpP0.X = 0
                    dpP0.Y = -3
                Case "Skirt"
                    dpP0.X = 0
                    dpP0.Y = udtSetting.FinLength - 3
            End Select
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        ' Called outside the Try, so the back is still attempted after a front error.
        ToddlerGatheredSkirtBack()

    End Sub

    ''' <summary>
    ''' Gathered back on layer 112, widened by the same GatherLength as the front.
    ''' </summary>
    Friend Sub ToddlerGatheredSkirtBack()

        Dim GatherLength As Double

        Try

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            ToddlerDressSkirtBackLengths(CbWaistPt, CbHem, BSideWaist, BSideHem)

            GatherLength = (udtSetting.SkirtGathers * (udtMeas.HipCir + udtSetting.HipEase)) / 4
            ' Measured from centre back at -gdBodyWidth. With gdBodyWidth 30 and GatherLength 12
            ' this gives -18, so the back is also 12 wide.
            BSideWaist.X = -(gdBodyWidth - GatherLength)
            BSideHem.X = BSideWaist.X
            DrawToddlerSkirtBackClosure(CbHem, HemAllowance)

            AddLineBP(CbWaistPt, BSideWaist)
            AddLineBP(BSideWaist, BSideHem)
            DrawHemline(CbHem, BSideHem)
            gdBHemline = LINELENGTH(CbHem, BSideHem)

            'Seams
            If udtSetting.SeamAll > 0 Then
                If udtStyle.HemlineSweep = 1 Then
                    dpP0.X = BSideWaist.X + udtSetting.SeamAll
                    dpP0.Y = BSideWaist.Y
                    dpP1.X = BSideWaist.X + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BSideWaist.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                AddSeams(112, colLBack)

            End If

            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Gathered Skirt Back"
            DrawText(dpP0, 112)

            Select Case udtStyleText.UStyle
                Case "Two Piece Dress", "Drop Waist Dress", "Empire Waist Dress"
                    ' Both styles shift the back left by gdBodyWidth + 5; only the Y offset
                    ' differs.
                    dpP0.X = -(gdBodyWidth + 5)
                    dpP0.Y = -3
                Case "Skirt"
                    dpP0.X = -(gdBodyWidth + 5)
                    dpP0.Y = udtSetting.FinLength - 3
            End Select

            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the flared front. It starts from the rectangular dress outline, swings the side leg
    ''' about the side waist by a flare angle, and replaces the straight hem with an arc.
    ''' </summary>
    Friend Sub ToddlerFlaredSkirtFront()

        ' This local shadows the module-wide HemAllowance, so only this piece uses the seam
        ' allowance and later pieces in this module keep HemWidth.
        Dim HemAllowance As Double = udtSetting.SeamAll

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ToddlerDressSkirtFrontLengths(CfWaistPt, CfHem, FSideWaist, FSideHem)
            DrawToddlerSkirtFrontClosure(CfWaistPt, CfHem, HemAllowance)

            AddLineBP(CfWaistPt, FSideWaist)
            ' INCHtoRAD takes the unswung side leg and HemFlare, and its result is used as the
            ' swing angle.
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            FSidePivot.X = FSideWaist.X
            FSidePivot.Y = FSideWaist.Y
            ' Taken from the unswung leg so that LinePt keeps the same length while overwriting
            ' FSideHem with the swung point.
            LegLength = LINELENGTH(FSidePivot, FSideHem)
            LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSidePivot, FSideHem)
            dpP1.X = CfHem.X - 3
            dpP1.Y = CfHem.Y
            AddArcBP(CfHem, dpP1, FSideHem)
            ' The front hem length is the arc length plus gdFHemlineExt.
            gdFHemline = (LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt)

            'Seams
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Flared Skirt Front"
            DrawText(dpP0, 108)

            ' Moves the front by CfWaistPt.Y - 3 in Y, with no horizontal shift.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - 3
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

        ToddlerFlaredSkirtBack()

    End Sub

    ''' <summary>
    ''' Flared back. Its local HemAllowance is SeamAll, as in the front, and is passed to the back
    ''' closure.
    ''' </summary>
    Friend Sub ToddlerFlaredSkirtBack()

        Dim HemAllowance As Double = udtSetting.SeamAll

        Try

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            ToddlerDressSkirtBackLengths(CbWaistPt, CbHem, BSideWaist, BSideHem)
            DrawToddlerSkirtBackClosure(CbHem, HemAllowance)

            AddLineBP(CbWaistPt, BSideWaist)
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            ' The sign is +dAngle here and -dAngle in the front, because the back side lies to the
            ' right of CB while the front side lies to the left of CF; the opposite signs mirror
            ' the swing.
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
            ' The arc's middle point is 3 units right of the CB hem, toward the side.
            dpP1.X = CbHem.X + 3
            dpP1.Y = CbHem.Y
            AddArcBP(CbHem, dpP1, BSideHem)
            gdBHemline = (LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt)

            'Seams
            If udtSetting.SeamAll > 0.0 Then AddSeams(112, colLBack)

            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Flared Skirt Back"
            DrawText(dpP0, 112)
            ' The X offset equals -BodyWidth, a quarter of chest plus ease; for example 24 / 4
            ' gives -6.
            dpP0.X = -(udtMeas.ChestCir + udtSetting.ChestEase) / 4
            dpP0.Y = CbWaistPt.Y - 3
            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the whole circle skirt as one half-ring on layer 108 centred at (0, yOffset). The
    ''' waist radius is CirLength and the ring is yOffset wide.
    ''' </summary>
    Friend Sub ToddlerCircleSkirt()

        Dim CirLength As Double
        ' yOffset is a Double, so a fractional SkirtFinLength such as 12.5 is kept as given and
        ' the skirt length drawn matches it.
        Dim yOffset As Double = 0

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        GetExtensions(FExtension, BExtension)

        ' A zero FinLength is replaced by KneeDepth in the shared settings, so the change persists
        ' after this call.
        If udtSetting.FinLength = 0 Then udtSetting.FinLength = udtDefault.KneeDepth

        Select Case udtStyleText.UStyle
            Case "Skirt"

                Select Case udtStyleText.LStyle
                    Case "Circle"
                        ' FinLength represents hem circumference
                        CirLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 6.28318530717958
                        yOffset = udtSetting.SkirtFinLength

                    Case "Yoked"
                        ' FinLength represents hem circumference
                        CirLength = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
                        ' For the yoked style the radius comes from the hip, and the length drops
                        ' HipDepth.
                        yOffset = udtSetting.SkirtFinLength - udtSetting.HipDepth

                End Select
                ' For Skirt, both published waist lengths become a quarter of waist plus ease.
                ' Other styles keep whatever gdFWaistLength and gdBWaistLength hold.
                gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                gdBWaistLength = gdFWaistLength
            Case "Empire Waist Dress"
                ' FinLength represents hem circumference
                CirLength = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
                ' Adds a quarter of udtMeas.Cf to the length.
                yOffset = udtSetting.SkirtFinLength + (udtMeas.Cf / 4)

            Case "Drop Waist Dress"
                ' FinLength represents hem circumference
                CirLength = (udtMeas.HipCir + udtSetting.HipEase) / 6.28318530717958
                yOffset = udtSetting.SkirtFinLength - udtSetting.HipDepth

            Case Else
                ' FinLength represents circumference at drop waist aligned with Nape/CB
                CirLength = (gdFWaistLength + gdBWaistLength) * 2 / 6.28318530717958
                yOffset = udtSetting.FinLength

        End Select

        gdFrontWaist = gdFWaistLength
        gdBackWaist = gdBWaistLength

        ' The three points (-R, yOffset), (0, yOffset - R) and (R, yOffset) lie on a circle of
        ' radius R centred at (0, yOffset), so the arc is the lower half of the waist circle.
        dpP0.X = -CirLength
        dpP0.Y = yOffset
        dpP1.X = 0
        dpP1.Y = yOffset - CirLength
        dpP2.X = CirLength
        dpP2.Y = yOffset
        AddArcBP(dpP0, dpP1, dpP2)

        ' Each straight edge runs along Y = yOffset from radius R out to R + yOffset, which makes
        ' yOffset the skirt length.
        Select Case udtStyle.LClosure
            Case 1 ' Overlap Closure
                ' The left edge is a plain line. The right edge is drawn with DrawCF, and a
                ' parallel line FExtension above it plus two short verticals close an extension
                ' rectangle.
                dpP0.X = -CirLength
                dpP0.Y = yOffset
                dpP1.X = -(CirLength + yOffset)
                dpP1.Y = yOffset
                AddLineBP(dpP0, dpP1)
                dpP0.X = CirLength
                dpP0.Y = yOffset
                dpP1.X = CirLength + yOffset
                dpP1.Y = yOffset
                DrawCF(dpP0, dpP1)
                dpP0.X = CirLength
                dpP0.Y = yOffset + FExtension
                dpP1.X = yOffset + CirLength
                dpP1.Y = yOffset + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = CirLength
                dpP0.Y = yOffset
                dpP1.X = CirLength
                dpP1.Y = yOffset + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = yOffset + CirLength
                dpP0.Y = yOffset + FExtension
                dpP1.X = yOffset + CirLength
                dpP1.Y = yOffset
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = -CirLength
                dpP0.Y = yOffset
                dpP1.X = -(CirLength + yOffset)
                dpP1.Y = yOffset
                AddLineBP(dpP0, dpP1)
                dpP0.X = CirLength
                dpP0.Y = yOffset
                dpP1.X = CirLength + yOffset
                dpP1.Y = yOffset
                AddLineBP(dpP0, dpP1)
        End Select

        ' The ends at ±(R + yOffset) and the middle at (0, -R), which is yOffset - (R + yOffset),
        ' share the waist arc's centre, giving radius R + yOffset. For example, R 3.34 and yOffset
        ' 12 give an outer radius of 15.34 with the lowest point at Y -3.34.
        dpP0.X = -(CirLength + yOffset)
        dpP0.Y = yOffset
        dpP1.X = 0
        dpP1.Y = -CirLength
        dpP2.X = yOffset + CirLength
        dpP2.Y = yOffset
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = 3
        dpP0.Y = yOffset - 3
        gsPieceName = "Skirt Front/Back"
        giBodySideXData = 209
        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
        ' Yoked moves by (-5, -3); other styles also drop by FinLength + 5.
        If udtStyleText.LStyle = "Yoked" Then
            dpP0.X = -5
            dpP0.Y = -3
        Else
            dpP0.X = -5
            dpP0.Y = -(udtSetting.FinLength + 5)
        End If
        SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the handkerchief skirt on layer 108 as a square of side PointLength + ArcLength with a
    ''' quarter-circle waist cut out at the origin corner.
    ''' </summary>
    Friend Sub ToddlerHandkerchiefSkirt()

        Dim PointLength As Double
        Dim ArcLength As Double

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetExtensions(FExtension, BExtension)

            ' As in the circle skirt, a zero FinLength is replaced by KneeDepth in the shared
            ' settings.
            If udtSetting.FinLength = 0 Then udtSetting.FinLength = udtDefault.KneeDepth

            Select Case udtStyleText.UStyle
                Case "Skirt"

                    Select Case udtStyleText.LStyle
                        Case "Handkerchief"
                            ' FinLength represents hem circumference
                            PointLength = (udtMeas.WaistCir + udtSetting.WaistEase) / (2 * PI)
                            ArcLength = udtSetting.SkirtFinLength

                        Case "Yoked"
                            ' FinLength represents hem circumference
                            PointLength = (udtMeas.HipCir + udtSetting.HipEase) / (2 * PI)
                            ArcLength = udtSetting.SkirtFinLength - udtSetting.HipDepth

                    End Select
                    gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                    gdBWaistLength = gdFWaistLength
                Case "Empire Waist Dress"
                    ' FinLength represents hem circumference
                    PointLength = (udtMeas.HipCir + udtSetting.HipEase) / (2 * PI)
                    ' Adds a quarter of udtMeas.Cf to the length.
                    ArcLength = udtSetting.SkirtFinLength + (udtMeas.Cf / 4)

                Case "Drop Waist Dress"
                    ' FinLength represents hem circumference
                    PointLength = (udtMeas.HipCir + udtSetting.HipEase) / (2 * PI)
                    ArcLength = udtSetting.SkirtFinLength - udtSetting.HipDepth

                Case Else
                    ' FinLength represents circumference at drop waist aligned with Nape/CB
                    PointLength = (gdFWaistLength + gdBWaistLength) * 2 / (2 * PI)
                    ArcLength = udtSetting.FinLength

            End Select
            gdFrontWaist = gdFWaistLength
            gdBackWaist = gdBWaistLength
            ' UClosure 1 draws the top edge from (P,0) to (P+A,0) with DrawCF, adds a parallel
            ' line FExtension above, and closes it with two verticals. Any other value draws only
            ' the plain top edge.
            Select Case udtStyle.UClosure
                Case 1 ' Overlap Closure
                    dpP0.X = PointLength
                    dpP0.Y = 0
                    dpP1.X = PointLength + ArcLength
                    dpP1.Y = 0
                    DrawCF(dpP0, dpP1)
                    dpP0.X = PointLength
                    dpP0.Y = FExtension
                    dpP1.X = PointLength + ArcLength
                    dpP1.Y = FExtension
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = PointLength
                    dpP0.Y = FExtension
                    dpP1.X = PointLength
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = PointLength + ArcLength
                    dpP0.Y = FExtension
                    dpP1.X = PointLength + ArcLength
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                Case Else
                    dpP0.X = PointLength
                    dpP0.Y = 0
                    dpP1.X = PointLength + ArcLength
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
            End Select

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -PointLength
            dpP2.X = PointLength
            dpP2.Y = 0
            ' LinePt, used throughout to swing a leg about its first point while keeping the given
            ' length, finds P0 on the same radius-PointLength circle. The arc then runs from
            ' (0,-P) through P0 to (P,0), centred on the origin.
            LinePt(dpP0, dpP1, PointLength, gd45Angle, P0)
            AddArcBP(dpP1, P0, dpP2)
            ' Yoked styles mark the midpoint of the waist arc, found with LocatePtArc at half its
            ' length.
            If udtStyleText.LStyle = "Yoked" Then
                LegLength = LENGTHOFARC(dpP1, P0, dpP2)
                LocatePtArc(dpP1, P0, dpP2, LegLength / 2, dpP0)
                FilledRectangleMarking(dpP0)
            End If

            ' Left edge from the waist arc end down to the square's corner. When Last succeeds,
            ' the line is tagged by SetNumCopiesXData with 3.
            dpP0.X = 0
            dpP0.Y = -PointLength
            dpP1.X = 0
            dpP1.Y = -(PointLength + ArcLength)
            AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
            ' Bottom edge, then right edge up to the top; the right edge gets the same copies tag
            ' of 3.
            dpP0.X = 0
            dpP0.Y = -(PointLength + ArcLength)
            dpP1.X = PointLength + ArcLength
            dpP1.Y = -(PointLength + ArcLength)
            AddLineBP(dpP0, dpP1)
            dpP0.X = PointLength + ArcLength
            dpP0.Y = -(PointLength + ArcLength)
            dpP1.X = PointLength + ArcLength
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
            ' The label is anchored at (P, -P), just outside the waist arc.
            dpP0.X = PointLength
            dpP0.Y = -PointLength
            gsPieceName = "Handkerchief Skirt"
            DrawStyleText(dpP0, 108)
            ' Yoked skirts use a larger offset that scales with FinLength; for example FinLength
            ' 14 gives (-42, 28).
            Select Case udtStyleText.UStyle
                Case "Empire Waist Dress"
                    dpP0.X = -(udtSetting.FinLength + 5)
                    dpP0.Y = 0
                Case "Drop Waist Dress"
                    dpP0.X = -(udtSetting.FinLength + 5)
                    dpP0.Y = -(udtSetting.FinLength / 1.5)
                Case "Two Piece Dress"
                    dpP0.X = -(udtSetting.FinLength + 5)
                    dpP0.Y = -(udtSetting.FinLength / 2)
                Case Else
                    If udtStyleText.LStyle = "Yoked" Then
                        dpP0.X = -(udtSetting.FinLength * 3)
                        dpP0.Y = udtSetting.FinLength * 2
                    Else
                        dpP0.X = -(udtSetting.FinLength + 5)
                        dpP0.Y = 0
                    End If
            End Select
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Splits the straight skirt front into a centre panel on layer 108 and a side panel on layer
    ''' 109, joined at a gore seam at X -FCwd that runs straight down to the hem.
    ''' </summary>
    Friend Sub ToddlerStraightCasingGoredSkirtFront()

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'Draw the center front dart
            RDart1.X = -FCwd
            RDart1.Y = CfWaistPt.Y
            FCenterHem.X = RDart1.X
            FCenterHem.Y = CfHem.Y
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' Publishes the seam X for the empire routines through gdpEmpireFRDart.
            gdpEmpireFRDart.X = RDart1.X
            gdpEmpireFLDart.X = LDart1.X

            ' LWaist 3 or 10 draws a casing waistline through DrawSkirtGoredFrontCasing; other
            ' values draw a plain waist line to the seam point.
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, RDart1)
            End Select

            SkirtFrontSeams(CfWaistPt, CfHem)

            FCenterHem.X = RDart1.X
            FCenterHem.Y = CfHem.Y
            ' The gore seam on layer 108, from the hem up to the waist.
            AddLineBP(FCenterHem, RDart1)
            ' HemlineTreatment 0 draws a hemline entity; any other value draws a plain line.
            Select Case udtStyle.HemlineTreatment
                Case 0
                    DrawHemline(CfHem, FCenterHem)
                Case Else
                    AddLineBP(CfHem, FCenterHem)
            End Select
            ' Switches to the side panel layer before drawing its edges.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' Casing styles get a straight side seam down to Y 0, since the casing routine drew
            ' the waist. Style 12 adds the panel waist line and a straight side. Other values
            ' curve the side through 0.25 above the hip, then run straight to Y 0.
            Select Case udtStyle.LWaist
                Case 3, 10
                    FSideHem.X = FSideWaist.X
                    FSideHem.Y = 0
                    AddLineBP(FSideWaist, FSideHem)
                Case 12
                    AddLineBP(RDart1, FSideWaist)
                    FSideHem.X = FSideWaist.X
                    FSideHem.Y = 0
                    AddLineBP(FSideWaist, FSideHem)
                Case Else
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = 0

                    AddLineBP(FSideHip, FSideHem)
                    AddLineBP(RDart1, FSideWaist)
            End Select
            ' The gore seam is drawn again on layer 109 so each panel has its own copy of the
            ' shared edge.
            FCenterHem.X = RDart1.X
            FCenterHem.Y = CfHem.Y
            AddLineBP(FCenterHem, RDart1)
            FilledRectangleMarking(FSideHip)
            ' The grainline runs 3 units right of the side hip, from 1 below the waist to Y 1.
            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)
            Select Case udtStyle.HemlineTreatment
                Case 0
                    DrawHemline(FCenterHem, FSideHem)
                Case Else
                    AddLineBP(FCenterHem, FSideHem)
            End Select
            ' The total front hem is the side-panel hem plus the centre-panel hem.
            gdFHemline = LINELENGTH(FCenterHem, FSideHem) + LINELENGTH(CfHem, FCenterHem)
            ' Hem allowances for both panels are drawn on each side of the gore seam.
            If udtSetting.SeamAll > 0 Then DrawToddlerStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
            dpP0.X = RDart1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            ' Only the side panel is moved here, 3 units left.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart with panels on layers 112 and 113. The seam point lies BCwd to the right of
    ''' centre back. It has no Try, so exceptions reach the caller.
    ''' </summary>
    Friend Sub ToddlerStraightCasingGoredSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' For example, gdBodyWidth 30 and BCwd 4 put the seam at X -26.
        LDart1.X = -(gdBodyWidth - BCwd)
        LDart1.Y = CbWaistPt.Y
        BCenterHem.X = LDart1.X
        BCenterHem.Y = CbHem.Y
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25

        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 3, 10
                DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, LDart1)
        End Select

        BCenterHem.X = LDart1.X
        BCenterHem.Y = CbHem.Y
        AddLineBP(BCenterHem, LDart1)
        Select Case udtStyle.HemlineTreatment
            Case 0
                DrawHemline(CbHem, BCenterHem)
            Case Else
                AddLineBP(CbHem, BCenterHem)
        End Select

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        Select Case udtStyle.LWaist
            Case 3, 10
                AddLineBP(BSideWaist, BSideHem)
            Case 12
                AddLineBP(LDart1, BSideWaist)
                AddLineBP(BSideWaist, BSideHem)
            Case Else
                AddLineBP(LDart1, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                BSideHem.X = BSideHip.X
                BSideHem.Y = 0
                AddLineBP(BSideHip, BSideHem)
        End Select
        FilledRectangleMarking(BSideHip)
        ' The gore seam drawn on the side-back layer, matching the copy on layer 112.
        AddLineBP(LDart1, BCenterHem)
        dpP0.X = BSideHip.X - 3
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)
        ' Seated figures get an extra back hip dart on the side back.
        If udtMeas.SeatedFigure = True Then DrawBackHipDart(BSideWaist, BSideHip)
        Select Case udtStyle.HemlineTreatment
            Case 0
                DrawHemline(BCenterHem, BSideHem)
            Case Else
                AddLineBP(BCenterHem, BSideHem)
        End Select
        gdBHemline = LINELENGTH(BCenterHem, BSideHem) + LINELENGTH(CbHem, BCenterHem)
        If udtSetting.SeamAll > 0 Then DrawToddlerStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack)
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = -(gdBodyWidth - (BCwd + 0.5))
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        ' The side back moves by FSideHip.X - 3 and the back by FSideHip.X - 5. Both X values are
        ' kept in gdSideBackXOffset and gdBackXOffset.
        dpP0.X = FSideHip.X - 3
        dpP0.Y = 0
        SeparatePieces(113, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = FSideHip.X - 5
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Gored front in which the centre-panel seam, the side-panel seam and the side seam are each
    ''' swung by the same angle, so flare is added at both seams of the side panel.
    ''' </summary>
    Friend Sub ToddlerFlaredGoredSkirtFront()

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)

            'Draw the center front dart
            RDart1.X = -FCwd
            RDart1.Y = CfWaistPt.Y
            FCenterHem.X = RDart1.X
            FCenterHem.Y = 0
            SideFrontHem.X = RDart1.X
            SideFrontHem.Y = 0

            ' This local shadows the module field. It starts at the seam's waist point and serves
            ' as the pivot for the side panel's seam.
            Dim SideFrontHip As Point2d
            SideFrontHip.X = RDart1.X
            SideFrontHip.Y = RDart1.Y

            Dim SideFrontWaist As Point2d
            SideFrontWaist.X = FSideWaist.X
            SideFrontWaist.Y = FSideWaist.Y

            dpP1.X = FSideWaist.X
            dpP1.Y = SideFrontHem.Y
            ' Uses a third of HemFlare on the leg from the side waist down to Y 0, so the total
            ' flare is shared by the three swung edges.
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, RDart1)
            End Select

            FCenterHem.X = RDart1.X
            FCenterHem.Y = FCenterHem.Y
            LegLength = LINELENGTH(RDart1, FCenterHem)
            ' Swings the centre-panel seam by -dAngle, then sets Y to CfHem.Y so the hem stays
            ' level and the edge keeps only the swing's X shift.
            LinePt(RDart1, FCenterHem, LegLength, -dAngle, FCenterHem)
            FCenterHem.Y = CfHem.Y
            AddLineBP(RDart1, FCenterHem)
            AddLineBP(CfHem, FCenterHem)
            ' The centre-panel hem length plus gdFHemlineExt starts the front total.
            gdFHemline = LINELENGTH(CfHem, FCenterHem) + gdFHemlineExt
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' CASING
            If udtStyle.LWaist <> 3 And udtStyle.LWaist <> 10 Then
                AddLineBP(RDart1, FSideWaist)
            End If
            LegLength = LINELENGTH(FSideHip, FSideWaist)
            ' Swings the side leg by -dAngle to set a direction, then Locate places FSideHem at
            ' SkirtFinLength - SsDrop from the side waist along it; for example 14 - 1 gives 13.
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
            Locate(FSideWaist, FSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, FSideHem)
            AddLineBP(FSideWaist, FSideHem)
            LegLength = LINELENGTH(SideFrontHip, SideFrontHem)
            ' The side panel's seam swings by +dAngle, opposite to the centre panel's, and takes
            ' the side hem's Y so the panel hem is level.
            LinePt(SideFrontHip, SideFrontHem, LegLength, dAngle, SideFrontHem)
            SideFrontHem.Y = FSideHem.Y
            AddLineBP(SideFrontHip, SideFrontHem)
            dpP0.X = RDart1.X - 2
            dpP0.Y = RDart1.Y - 2
            dpP1.X = RDart1.X - 2
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            AddLineBP(FSideHem, SideFrontHem)
            ' The front total becomes the centre-panel hem plus gdFHemlineExt plus the side-panel
            ' hem.
            gdFHemline = gdFHemline + LINELENGTH(SideFrontHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
            dpP0.X = -2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            ' Only the side panel is moved here, 5 units left.
            dpP0.X = -5
            dpP0.Y = 0
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the flared gored front, with every swing sign reversed because the back
    ''' side lies to the right of centre back. It has no Try block.
    ''' </summary>
    Friend Sub ToddlerFlaredGoredSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)

        LDart1.X = -(gdBodyWidth - BCwd)
        LDart1.Y = CbWaistPt.Y
        BCenterHem.X = LDart1.X
        BCenterHem.Y = 0
        SideBackHem.X = LDart1.X
        SideBackHem.Y = 0

        Dim SideBackHip As Point2d
        Dim SideBackWaist As Point2d
        SideBackHip.X = LDart1.X
        SideBackHip.Y = LDart1.Y

        SideBackWaist.X = BSideWaist.X
        SideBackWaist.Y = BSideWaist.Y

        dpP1.X = BSideWaist.X
        dpP1.Y = SideBackHem.Y
        dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Select Case udtStyle.LWaist
            Case 3, 10
                DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, LDart1)
        End Select

        ' Center Back Hemline
        BCenterHem.X = LDart1.X
        BCenterHem.Y = BCenterHem.Y
        LegLength = LINELENGTH(LDart1, BCenterHem)
        ' The back centre-panel seam swings by +dAngle, where the front used -dAngle.
        LinePt(LDart1, BCenterHem, LegLength, dAngle, BCenterHem)
        BCenterHem.Y = CbHem.Y
        AddLineBP(LDart1, BCenterHem)
        AddLineBP(CbHem, BCenterHem)
        gdBHemline = LINELENGTH(CbHem, BCenterHem) + gdBHemlineExt

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        If udtStyle.LWaist <> 3 And udtStyle.LWaist <> 10 Then
            AddLineBP(LDart1, BSideWaist)
        End If

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, BSideHem)

        AddLineBP(BSideWaist, BSideHem)
        LegLength = LINELENGTH(SideBackHip, SideBackHem)
        LinePt(SideBackHip, SideBackHem, LegLength, -dAngle, SideBackHem)
        SideBackHem.Y = BSideHem.Y
        AddLineBP(SideBackHip, SideBackHem)
        AddLineBP(BSideHem, SideBackHem)
        gdBHemline = gdBHemline + LINELENGTH(SideBackHem, BSideHem)
        ' The combined hem adds whatever gdFHemline holds, so the front routine must run first for
        ' the total to include the front.
        gdHemLength = gdFHemline + gdBHemline
        dpP0.X = LDart1.X + 2
        dpP0.Y = LDart1.Y - 2
        dpP1.X = LDart1.X + 2
        dpP1.Y = BSideHem.Y + 2
        DrawGrainline(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack)
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        dpP0.X = SideBackHip.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        ' The side back moves 10 units left and the back 20, both with no vertical shift.
        dpP0.X = -10
        dpP0.Y = 0
        SeparatePieces(113, dpP0)
        dpP0.X = -20
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the front yoke on layer 131 from the yoke hemline helper, then draws the back yoke
    ''' inside the same Try, so a front error also skips the back.
    ''' </summary>
    Friend Sub ToddlerSkirtYokeFront()

        Try

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            GetSkirtYokeFrontHemline(CfWaistPt, CfHem, FSideHem)
            SkirtYokeFrontSeams(CfWaistPt, CfHem)

            ' Casing styles draw the waist in DrawSkirtFrontCasing, so gdFWaistLength is only
            ' updated for the other values.
            Select Case udtStyle.LWaist
                Case 3, 10
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' Styles 3, 4, 10 and 12 drop the side straight from the waist to the yoke hem Y.
            ' Others curve from the side waist to the hip X at the hem Y, through a point 0.25
            ' above it.
            Select Case udtStyle.LWaist
                Case 3, 4, 10, 12
                    FSideHem.X = FSideWaist.X
                    FSideHem.Y = CfHem.Y
                    AddLineBP(FSideWaist, FSideHem)
                Case Else
                    FSideHem.X = FSideHip.X
                    FSideHem.Y = CfHem.Y
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
            End Select
            FilledRectangleMarking(FSideHem)

            AddLineBP(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront)
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)
            ' Moves the yoke front up by 4.
            dpP0.X = 0
            dpP0.Y = 4
            SeparatePieces(131, dpP0)

            ToddlerSkirtYokeBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back yoke on layer 132, mirroring the front's waist and side rules.
    ''' </summary>
    Friend Sub ToddlerSkirtYokeBack()

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        GetSkirtYokeBackHemline(CbWaistPt, CbHem, BSideHem)
        SkirtYokeBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist
            Case 3, 10
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        Select Case udtStyle.LWaist
            Case 3, 4, 10, 12
                BSideHem.X = BSideWaist.X
                BSideHem.Y = CbHem.Y
                AddLineBP(BSideWaist, BSideHem)
            Case Else
                BSideHem.X = BSideHip.X
                BSideHem.Y = CbHem.Y
                dpP1.X = BSideHem.X
                dpP1.Y = BSideHem.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHem)
        End Select

        FilledRectangleMarking(BSideHem)
        AddLineBP(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack)

        ' The label sits 2 units inside centre back, which is at X -gdBodyWidth.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)
        dpP0.X = -4
        dpP0.Y = 4
        SeparatePieces(132, dpP0)

    End Sub


    ''' <summary>
    ''' Draws the gored dress-skirt front as a centre panel and a side panel. giComponentFlag is set
    ''' to 5 here and reset to 1 at the end of ToddlerSkirtGoredBack, which this routine calls last.
    ''' </summary>
    Friend Sub ToddlerSkirtGoredFront()

        giComponentFlag = 5
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        ToddlerDressSkirtFrontLengths(CfWaistPt, CfHem, FSideWaist, FSideHem)
        DrawToddlerSkirtFrontClosure(CfWaistPt, CfHem, udtSetting.HemWidth)

        ' Both seam points are at FTorsoDartPosition left of CF. One ends the centre panel's waist
        ' and the other starts the side panel's waist, and each gets a filled circle marking on
        ' its own layer.
        WaistRightDart.X = -udtSetting.FTorsoDartPosition
        WaistRightDart.Y = CfWaistPt.Y
        WaistLeftDart.X = -udtSetting.FTorsoDartPosition
        WaistLeftDart.Y = CfWaistPt.Y
        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y
        AddLineBP(CfWaistPt, WaistRightDart)
        FilledCircleMarking(WaistRightDart)
        dpP0.X = -2
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, 108)
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        AddLineBP(WaistLeftDart, FSideWaist)
        FilledRectangleMarking(FSideWaist)
        FilledCircleMarking(WaistLeftDart)
        AddLineBP(FSideWaist, FSideHem)
        dpP0.X = FSideHem.X + 1
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, 109)
        ' The hem-shaping helper receives both panels' points and draws their remaining seam and
        ' hem edges.
        SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistLeftDart, WaistRightDart, _
                                                                WaistLeftDart, FSideHip, FSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, False)
        ' Drop waist styles move lower by 3 + 2 × RaiseWaist; for example RaiseWaist 1 gives -5.
        Select Case udtStyleText.UStyle
            Case "Drop Waist Dress"
                dpP0.Y = -(3 + udtSetting.RaiseWaist * 2)
            Case Else
                dpP0.Y = -3
        End Select
        dpP0.X = 0
        SeparatePieces(108, dpP0)
        ' The side panel shifts a further 3 left at the same Y.
        dpP0.X = -3

        SeparatePieces(109, dpP0)
        ToddlerSkirtGoredBack()

    End Sub

    ''' <summary>
    ''' Back counterpart with panels on layers 112 and 113. The seam point is BTorsoDartPosition
    ''' right of centre back.
    ''' </summary>
    Friend Sub ToddlerSkirtGoredBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        ToddlerDressSkirtBackLengths(CbWaistPt, CbHem, BSideWaist, BSideHem)
        WaistLeftDart.X = CbWaistPt.X + udtSetting.BTorsoDartPosition
        WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = CbWaistPt.X + udtSetting.BTorsoDartPosition
        WaistRightDart.Y = CbWaistPt.Y
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y

        ' Uses the module HemAllowance.
        DrawToddlerSkirtBackClosure(CbHem, HemAllowance)
        AddLineBP(CbWaistPt, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)
        AddLineBP(BSideWaist, BSideHem)
        SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, _
                                                                   WaistLeftDart, BSideHip, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, False)
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        Select Case udtStyleText.UStyle
            Case "Drop Waist Dress"
                dpP0.Y = -(3 + udtSetting.RaiseWaist * 2)
            Case Else
                dpP0.Y = -3
        End Select
        dpP0.X = -6
        SeparatePieces(113, dpP0)
        dpP0.X = -8
        SeparatePieces(112, dpP0)
        ' Restores the flag set to 5 by ToddlerSkirtGoredFront.
        giComponentFlag = 1

    End Sub

    ''' <summary>
    ''' Flared version of the gored dress front. The centre-panel seam, the side-panel seam and the
    ''' side seam are swung by a single angle derived from half of HemFlare.
    ''' </summary>
    Friend Sub ToddlerSkirtFlaredGoredFront()

        giComponentFlag = 5
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ToddlerDressSkirtFrontLengths(CfWaistPt, CfHem, FSideWaist, FSideHem)
            DrawToddlerSkirtFrontClosure(CfWaistPt, CfHem, udtSetting.SeamAll)

            WaistRightDart.X = -udtSetting.FTorsoDartPosition
            WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = -udtSetting.FTorsoDartPosition
            WaistLeftDart.Y = CfWaistPt.Y
            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y
            ' The angle comes from the unswung centre-panel seam and half the flare.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)
            AddLineBP(CfWaistPt, WaistRightDart)
            FilledCircleMarking(WaistRightDart)
            CenterPivot.X = WaistRightDart.X
            CenterPivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(WaistRightDart, FCenterHem)
            ' The centre-panel seam swings by -dAngle, and its hem point is then returned to
            ' CfHem.Y so the hem stays level.
            LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
            FCenterHem.Y = CfHem.Y
            AddLineBP(WaistRightDart, FCenterHem)
            AddLineBP(CfHem, FCenterHem)
            gdFHemline = LINELENGTH(CfHem, FCenterHem)
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(WaistLeftDart, FSideWaist)
            FilledRectangleMarking(FSideWaist)
            FilledCircleMarking(WaistLeftDart)
            SideFrontHip.X = WaistLeftDart.X
            ' The point directly below the seam at hem depth, used as the unswung end of the side
            ' panel's seam.
            SideFrontHip.Y = CfHem.Y
            FSidePivot.X = WaistLeftDart.X
            FSidePivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
            ' The side panel's seam swings by +dAngle from the same waist point, opening a wedge
            ' between the two panels.
            LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
            AddLineBP(WaistLeftDart, SideFrontHem)
            FSidePivot.X = FSideWaist.X
            FSidePivot.Y = FSideWaist.Y
            LegLength = LINELENGTH(FSidePivot, FSideHem)
            ' The side seam swings by -dAngle, as in ToddlerFlaredSkirtFront.
            LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSidePivot, FSideHem)
            AddLineBP(FSideHem, SideFrontHem)
            ' The front total is the centre-panel hem, the side-panel hem and gdFHemlineExt.
            gdFHemline = gdFHemline + LINELENGTH(FSideHem, SideFrontHem) + gdFHemlineExt
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront)
            dpP0.X = -3
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, 108)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(108, dpP0)
            ' The side-panel offset grows with the flare; for example HemFlare 2 moves it 4 left.
            dpP0.X = -(2 * udtSetting.HemFlare)
            SeparatePieces(109, dpP0)
            ' The back is drawn inside the Try, so an error in the front skips it.
            ToddlerSkirtFlaredGoredBack()

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart with mirrored swing signs. It ends by resetting giComponentFlag to 1.
    ''' </summary>
    Friend Sub ToddlerSkirtFlaredGoredBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        ToddlerDressSkirtBackLengths(CbWaistPt, CbHem, BSideWaist, BSideHem)
        WaistLeftDart.X = CbWaistPt.X + udtSetting.BTorsoDartPosition
        WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = CbWaistPt.X + udtSetting.BTorsoDartPosition
        WaistRightDart.Y = CbWaistPt.Y
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y

        DrawToddlerSkirtBackClosure(CbHem, udtSetting.SeamAll)
        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
        AddLineBP(CbWaistPt, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)
        CenterPivot.X = WaistLeftDart.X
        CenterPivot.Y = WaistLeftDart.Y
        LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
        LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
        BCenterHem.Y = CbHem.Y
        AddLineBP(BCenterHem, WaistLeftDart)
        AddLineBP(CbHem, BCenterHem)
        ' gdHemLength temporarily holds the centre-back panel's hem and is then folded into
        ' gdBHemline; afterwards it holds only that panel's hem.
        gdHemLength = LINELENGTH(CbHem, BCenterHem)
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        SideBackHem.X = WaistRightDart.X
        SideBackHem.Y = CbHem.Y
        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)
        BSidePivot.X = WaistRightDart.X
        BSidePivot.Y = WaistRightDart.Y
        LegLength = LINELENGTH(WaistRightDart, SideBackHem)
        LinePt(WaistRightDart, SideBackHem, LegLength, -dAngle, SideBackHem)
        AddLineBP(WaistRightDart, SideBackHem)
        BSidePivot.X = BSideWaist.X
        BSidePivot.Y = BSideWaist.Y
        LegLength = LINELENGTH(BSidePivot, BSideHem)
        LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
        AddLineBP(BSidePivot, BSideHem)
        AddLineBP(BSideHem, SideBackHem)
        gdBHemline = LINELENGTH(BSideHem, SideBackHem) + gdHemLength + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack)
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' Both back offsets grow with the flare; for example HemFlare 2 gives -8 for the side back
        ' and -12 for the back.
        dpP0.X = -(4 * udtSetting.HemFlare)
        dpP0.Y = -3
        SeparatePieces(113, dpP0)
        dpP0.X = -(6 * udtSetting.HemFlare)
        SeparatePieces(112, dpP0)

        giComponentFlag = 1

    End Sub

    ''' <summary>
    ''' Sets the waist, hem and side points of a dress-length front through the ByRef parameters;
    ''' callers pass the module fields.
    ''' </summary>
    Friend Sub ToddlerDressSkirtFrontLengths(ByRef CfWaistPt As Point2d, _
                                      ByRef CfHem As Point2d, _
                                      ByRef FSideWaist As Point2d, _
                                      ByRef FSideHem As Point2d)

        ' A zero SkirtFinLength is replaced by KneeDepth in the shared settings.
        If udtSetting.SkirtFinLength = 0 Then udtSetting.SkirtFinLength = udtDefault.KneeDepth
        BodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        'Calculate the front side waist line for dress or jumper dress
        Select Case udtStyleText.UStyle
            Case "Empire Waist Dress"
                CfWaistPt.Y = udtMeas.Cf / 4
            Case "Drop Waist Dress"
                CfWaistPt.Y = -udtSetting.HipDepth
            Case Else
                CfWaistPt.Y = 0
        End Select
        CfWaistPt.X = 0
        FSideWaist.X = -BodyWidth
        FSideWaist.Y = CfWaistPt.Y
        ' The hem Y is absolute, not measured from the waist. For Skirt it is -(SkirtFinLength -
        ' LYokeDepth); for example 14 - 3 gives -11. For dresses it is -SkirtFinLength, so a drop
        ' waist with SkirtFinLength 14 and HipDepth 4 spans Y -4 to -14, a length of 10.
        Select Case udtStyleText.UStyle
            Case "Skirt"
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        CfHem.X = 0
                        CfHem.Y = -(udtSetting.SkirtFinLength - udtSetting.LYokeDepth)

                    Case Else
                        CfHem.X = 0
                        CfHem.Y = -(udtSetting.SkirtFinLength - udtSetting.LYokeDepth)
                End Select

            Case Else
                CfHem.X = 0
                CfHem.Y = -udtSetting.SkirtFinLength

        End Select
        ' The side hem lies straight below the side waist at -BodyWidth.
        FSideHem.X = -BodyWidth
        FSideHem.Y = CfHem.Y

    End Sub

    ''' <summary>
    ''' Back counterpart that places centre back at X -gdBodyWidth and the side BodyWidth to its
    ''' right.
    ''' </summary>
    Friend Sub ToddlerDressSkirtBackLengths(ByRef CbWaistPt As Point2d, _
                                     ByRef CbHem As Point2d, _
                                     ByRef BSideWaist As Point2d, _
                                     ByRef BSideHem As Point2d)

        If udtSetting.SkirtFinLength = 0 Then udtSetting.SkirtFinLength = udtDefault.KneeDepth
        BodyWidth = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        'Calculate the back side waist line for dress or jumper dress
        Select Case udtStyleText.UStyle
            Case "Empire Waist Dress"
                CbWaistPt.Y = udtMeas.Cf / 4
            Case "Drop Waist Dress"
                CbWaistPt.Y = -udtSetting.HipDepth
            Case Else
                CbWaistPt.Y = 0
        End Select
        ' For example, gdBodyWidth 12 and BodyWidth 6 put CB at -12 and the side at -6, the same X
        ' as the front side seam; the two match whenever gdBodyWidth is twice BodyWidth.
        CbWaistPt.X = -gdBodyWidth
        BSideWaist.X = -(gdBodyWidth - BodyWidth)
        BSideWaist.Y = CbWaistPt.Y
        ' For Skirt the hem is raised by LYokeDepth; every other style uses the full
        ' SkirtFinLength.
        Select Case udtStyleText.UStyle
            Case "Skirt"
                CbHem.X = CbWaistPt.X
                CbHem.Y = -(udtSetting.SkirtFinLength - udtSetting.LYokeDepth)

            Case Else
                CbHem.X = CbWaistPt.X
                CbHem.Y = -udtSetting.SkirtFinLength

        End Select
        BSideHem.X = BSideWaist.X
        BSideHem.Y = CbHem.Y

    End Sub

    ''' <summary>
    ''' Draws hem allowances for the two gored front panels: the centre panel's on layer 108, then
    ''' the side panel's on 109. Each box is drawn SeamAll outside the shared gore seam at
    ''' FCenterHem.X, with depth HemWidth.
    ''' </summary>
    Friend Sub DrawToddlerStraightPrincessFrontHemline( _
                                            ByRef CfHem As Point2d, _
                                            ByRef FSideHem As Point2d, _
                                            ByRef FCenterHem As Point2d)
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Dim HemAllowance As Double = udtSetting.HemWidth
        ' Centre panel: a vertical SeamAll beyond the seam on the side-panel side, then the
        ' hem-allowance line from CF across to it.
        dpP0.X = FCenterHem.X - udtSetting.SeamAll
        dpP0.Y = FCenterHem.Y
        dpP1.X = FCenterHem.X - udtSetting.SeamAll
        dpP1.Y = FCenterHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = CfHem.X
        dpP0.Y = CfHem.Y - HemAllowance
        dpP1.X = FCenterHem.X - udtSetting.SeamAll
        dpP1.Y = CfHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
        ' Side panel: a vertical SeamAll beyond the seam on the CF side, the hem-allowance line to
        ' SeamAll beyond the side seam, and a closing vertical there.
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        dpP0.X = FCenterHem.X + udtSetting.SeamAll
        dpP0.Y = FCenterHem.Y
        dpP1.X = FCenterHem.X + udtSetting.SeamAll
        dpP1.Y = FCenterHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = FCenterHem.X + udtSetting.SeamAll
        dpP0.Y = FSideHem.Y - HemAllowance
        dpP1.X = FSideHem.X - udtSetting.SeamAll
        dpP1.Y = FSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = FSideHem.X - udtSetting.SeamAll
        dpP0.Y = FSideHem.Y
        dpP1.X = FSideHem.X - udtSetting.SeamAll
        dpP1.Y = FSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Mirrors the front helper for the back panels on layers 112 and 113. The offsets at
    ''' BCenterHem and BSideHem have reversed signs because the back runs from centre back toward
    ''' +X.
    ''' </summary>
    Friend Sub DrawToddlerStraightPrincessBackHemline( _
                                        ByRef CbHem As Point2d, _
                                        ByRef BSideHem As Point2d, _
                                        ByRef BCenterHem As Point2d)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Dim HemAllowance As Double = udtSetting.HemWidth

        dpP0.X = BCenterHem.X + udtSetting.SeamAll
        dpP0.Y = BCenterHem.Y
        dpP1.X = BCenterHem.X + udtSetting.SeamAll
        dpP1.Y = BCenterHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = BCenterHem.X + udtSetting.SeamAll
        dpP0.Y = BSideHem.Y - HemAllowance
        dpP1.X = CbHem.X
        dpP1.Y = BSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Side back: a vertical SeamAll left of the gore seam, the hem-allowance line to SeamAll
        ' right of the side hem, and a closing vertical there.
        dpP0.X = BCenterHem.X - udtSetting.SeamAll
        dpP0.Y = BSideHem.Y
        dpP1.X = BCenterHem.X - udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = BCenterHem.X - udtSetting.SeamAll
        dpP0.Y = BSideHem.Y - HemAllowance
        dpP1.X = BSideHem.X + udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = BSideHem.X + udtSetting.SeamAll
        dpP0.Y = BSideHem.Y
        dpP1.X = BSideHem.X + udtSetting.SeamAll
        dpP1.Y = BSideHem.Y - HemAllowance
        DrawHemlineSeam(dpP0, dpP1)

    End Sub

End Module
