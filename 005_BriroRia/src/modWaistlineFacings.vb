' Draws the front and back waistline facing pattern pieces for a skirt into the active CAD
' drawing, with one routine each for a standard skirt, a tiered or yoked skirt, and an
' asymmetrical yoke. Each routine works in the same order. It sets layer 129 and the front colour
' and loads the skirt measurements and dart. It places the side points relative to the dart apex
' using the dart angle, then traces the waist, side and lower edges. It adds seam allowance and a
' label and offsets the piece with SeparatePieces, then repeats on layer 139 for the back. The
' module-level fields are shared scratch storage, and every routine starts by reloading them
' through GetSkirtDimensions.
Imports CADEngineCameo

Module modWaistlineFacings
    ''' <summary>
    ''' Module-level working values shared by all three routines. They keep whatever the previous
    ''' call left, so each routine must refill the ones it reads before using them.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim BExtension As Double
    Dim FMidHip, BMidHip As modStructures.Point2d
    Dim FMidCrotch, BMidCrotch As modStructures.Point2d
    Dim CrotchInt As modStructures.Point2d
    Dim MidCrotch As modStructures.Point2d
    Dim CrotchPt As modStructures.Point2d
    Dim dAngle As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim SDart As Double
    Dim FCwd As Double
    Dim BCwd As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    Dim FDart As Double
    Dim BDart As Double
    Dim FCrotchExt As Double
    Dim BCrotchExt As Double
    Dim CbWaistPt As modStructures.Point2d
    Dim FSideWaist As modStructures.Point2d
    Dim LDart1 As modStructures.Point2d
    Dim DartPt1 As modStructures.Point2d
    Dim RDart1 As modStructures.Point2d
    Dim RDart2 As modStructures.Point2d
    Dim LDart2 As modStructures.Point2d
    Dim DartPt2 As modStructures.Point2d
    ''' <summary>
    ''' Temporary endpoints reused for almost every line and arc. A value is only meaningful until
    ''' the next assignment.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    Dim FExtension As Double
    Dim DartAngle As Double
    Dim LegLength As Double
    ''' <summary>
    ''' Outline points. After the dart step, P0, P1 and P2 are the side waist, the side hip lifted
    ''' 0.25 and the side hip. P0 later becomes the trimmed side-waist corner and P3 the side point
    ''' one facing width down.
    ''' </summary>
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    Dim P3 As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim FSideHip As modStructures.Point2d
    Dim BSideHip As modStructures.Point2d
    Dim BCrotchPt As modStructures.Point2d

    ''' <summary>
    ''' Front centre edge is chosen by the closure name in udtStyleText.LClosure. The back centre
    ''' edge is chosen by the numeric code in udtStyle.LClosure.
    ''' </summary>
    Friend Sub SkirtFacing()
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' Loads the waist corners, side points, centre-to-dart widths, waist lengths and dart
        ' sizes that everything below reads, so it must run before the dart and closure steps.
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)
        ' Front side waist moves 0.25 in positive X before the dart step; the back side waist
        ' later moves 0.5 the other way.
        FSideWaist.X = FSideWaist.X + 0.25
        ' Yoked styles take FCwd from the dart position setting and set both centre waist points
        ' just under FinLength, with the back 1/8 lower than the front.
        If udtStyleText.LStyle = "Yoked" Then
            FCwd = udtSetting.FDartPosition
            CfWaistPt.Y = udtSetting.FinLength - 1 / 8
            CbWaistPt.Y = udtSetting.FinLength - 1 / 4
        End If
        Select Case udtStyleText.LClosure
            Case "Button Front"
                ' Reduces to FExtension + 2 - SeamAll. For example, an extension of 1 with SeamAll
                ' 0.5 gives 2.5, which is taken off FWaist and moves the centre front to X = -2.5.
                FExtension = FExtension * 2 + 2 - FExtension - udtSetting.SeamAll
                FWaist = FWaist - FExtension
                CfWaistPt.X = -FExtension
                dpP1.X = CfWaistPt.X
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(CfWaistPt, dpP1)
            Case "Wrap Front"
                ' Wrap front uses twice the seam allowance, so SeamAll 0.5 gives 1.0, again
                ' removed from FWaist before the waist is measured from the shifted CfWaistPt.
                FExtension = udtSetting.SeamAll * 2
                FWaist = FWaist - FExtension
                CfWaistPt.X = -FExtension
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, CfWaistPt)
            Case "Front Zipper"
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, CfWaistPt)
            ' Any other closure draws the centre front as a CF line and tags it as a mirror line
            ' through the handle of the last entity. When seam allowance is set, CF segments
            ' SeamAll long are added at X = 0 above the waist and below the facing edge.
            Case Else
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                DrawCF(dpP0, CfWaistPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                End If
        End Select
        ' Angle is taken at the apex DartPt1 between the two dart legs. It is halved only when the
        ' style has exactly one front torso dart.
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2
        ' Each side point is passed to LinePt with its own distance from DartPt1 and the dart
        ' angle, giving P0, P1 and P2 on the same distances from the apex.
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)
        ' dpP1 marks the dart position on the waist. LocatePtArc, given FWaist as the distance
        ' along the arc from CfWaistPt through dpP1 toward P0, replaces P0, so the drawn waist arc
        ' ends at the front waist length.
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)
        ' P3 is taken FacingWidth along the side curve P0-P1-P2. P1 is then reused for a point 1/8
        ' shorter, giving the side arc a middle point just before its end.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 0.125, P1)
        AddArcBP(P0, P1, P3)
        ' Closures with an extension bend the lower edge through a point 1/2 outside the shifted
        ' centre front and end on it. The others pass under the dart position and end at X = 0.
        Select Case udtStyleText.LClosure
            Case "Button Front", "Wrap Front"
                dpP1.X = CfWaistPt.X - 1 / 2
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddArcBP(P3, dpP1, dpP0)
            Case Else
                dpP1.X = -FCwd
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddArcBP(P3, dpP1, dpP0)
        End Select
        ' AddSeams runs only after the whole front outline is on layer 129, and only when a seam
        ' allowance is set.
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        ' Label sits one unit below the waist and half a unit beyond the dart position.
        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)
        ' SeparatePieces offset depends on the style. For Yoked it is half the finished length, so
        ' FinLength 24 gives Y = 12.
        Select Case udtStyleText.LStyle
            Case "Puzzle"
                dpP0.X = 6
                dpP0.Y = udtSetting.FinLength
            Case "Yoked"
                dpP0.X = 0
                dpP0.Y = udtSetting.FinLength / 2
            Case "Tiered", "Chevron"
                dpP0.X = 0
                dpP0.Y = 12
            Case Else
                dpP0.X = 0
                dpP0.Y = 8
        End Select
        SeparatePieces(129, dpP0)
        ' Back reuses the shared fields. The back dart replaces RDart1, LDart1 and DartPt1, while
        ' CbWaistPt keeps any Yoked adjustment made above.
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        BSideWaist.X = BSideWaist.X - 0.5
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        ' Codes 0 to 3 and 5 make the centre back a marked mirror line with SeamAll extensions.
        ' Every other code draws a plain line.
        Select Case udtStyle.LClosure
            Case 0 To 3, 5
                DrawCB(dpP0, CbWaistPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select
        ' Legs are passed in reverse order and the angle is negated below, so the back points are
        ' placed with the opposite sign to the front.
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        ' Trims P0 to BWaist along the back waist arc from CbWaistPt through the dart position.
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        ' Back side edge is a straight line from P3 to P0, so no middle side point is recomputed
        ' as on the front.
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)
        ' Lower edge runs straight from centre back to the dart position, then arcs through a
        ' point 0.25 past it to P3.
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd + 0.25
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(dpP0, dpP1, P3)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        Select Case udtStyleText.LStyle
            Case "Puzzle"
                dpP0.X = 3
                dpP0.Y = udtSetting.FinLength
            Case "Yoked"
                dpP0.X = -3
                dpP0.Y = udtSetting.FinLength / 2
            Case "Tiered", "Chevron"
                dpP0.X = -3
                dpP0.Y = 12
            Case Else
                dpP0.X = -3
                dpP0.Y = 8
        End Select
        SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' Follows the same front-then-back sequence as SkirtFacing. The dart apex is moved to the yoke
    ''' hemline height before the angle is taken, and the front centre edge comes from the numeric
    ''' udtStyle.LClosure.
    ''' </summary>
    Friend Sub TieredSkirtFacing()
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        WaistbandExtensions(FExtension, BExtension)
        Dim YokeLeftFrontPt, YokeRightFrontPt, YokeLeftBackPt, YokeRightBackPt As modStructures.Point2d
        ' CfWaistPt is passed to the yoke hemline before the Yoked override below changes its Y.
        ' The angle is not halved for a single dart in this routine.
        GetSkirtYokeFrontHemline(CfWaistPt, YokeLeftFrontPt, YokeRightFrontPt)
        DartPt1.Y = YokeLeftFrontPt.Y
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        FSideWaist.X = FSideWaist.X + 0.25
        If udtStyleText.LStyle = "Yoked" Then
            FCwd = udtSetting.FDartPosition
            CfWaistPt.Y = udtSetting.FinLength - 1 / 8
            CbWaistPt.Y = udtSetting.FinLength - 1 / 4
        End If
        Select Case udtStyle.LClosure
            ' Codes 1 and 2 add a box to the right of X = 0, FExtension wide and FacingWidth tall,
            ' drawn as its top, outer and bottom edges. FExtension is used exactly as
            ' WaistbandExtensions returned it.
            Case 1, 2
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
            ' Code 3 gives a plain centre front line without mirror tagging or seam extensions.
            Case 3
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
            Case Else
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                    dpP0.X = 0
                    dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = 0
                    dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                End If
        End Select
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, P0)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, P2)
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        LocatePtArc(CfWaistPt, dpP1, P0, FWaist, P0)
        AddArcBP(P0, dpP1, CfWaistPt)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth - 0.125, P1)
        AddArcBP(P0, P1, P3)
        ' Lower edge always ends at X = 0 here, even when the extension box was drawn.
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y - udtSetting.FacingWidth
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(P3, dpP1, dpP0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)
        ' Yoked front offset is -(FinLength - 15), so FinLength 22 gives Y = -7.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                dpP0.X = 0
                dpP0.Y = -(udtSetting.FinLength - 15)
            Case "Tiered"
                dpP0.X = 0
                dpP0.Y = 12
            Case Else
                dpP0.X = 0
                dpP0.Y = 8
        End Select
        SeparatePieces(129, dpP0)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        ' Unlike the front, the back yoke hemline is passed CbWaistPt after any Yoked adjustment.
        ' The back angle is again taken at the moved apex without halving.
        GetSkirtYokeBackHemline(CbWaistPt, YokeLeftBackPt, YokeRightBackPt)
        DartPt1.Y = YokeLeftBackPt.Y
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        BSideWaist.X = BSideWaist.X - 0.5
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        Select Case udtStyle.LClosure
            Case 0 To 3, 5
                DrawCB(dpP0, CbWaistPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                    DrawCB(CbWaistPt, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                    dpP1.X = CbWaistPt.X
                    dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                End If
            Case Else
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)
        End Select
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, udtSetting.FacingWidth, P3)
        AddLineBP(P3, P0)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = CbWaistPt.X + BCwd
        dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
        dpP1.X = CbWaistPt.X + BCwd + 0.25
        dpP1.Y = CbWaistPt.Y - udtSetting.FacingWidth
        AddArcBP(dpP0, dpP1, P3)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        Select Case udtStyleText.LStyle
            Case "Yoked"
                dpP0.X = -3
                dpP0.Y = -(udtSetting.FinLength - 15)
            Case "Tiered"
                dpP0.X = -3
                dpP0.Y = 12
            Case Else
                dpP0.X = -3
                dpP0.Y = 8
        End Select
        SeparatePieces(139, dpP0)
    End Sub

    ''' <summary>
    ''' Front is drawn as left and right halves that end at their own yoke lengths and meet at a
    ''' shared lower point P0. The back is a plain facing. Both use dFacingWidth instead of the
    ''' FacingWidth setting.
    ''' </summary>
    Friend Sub AsymmetricalYokeWaistlineFacing(ByVal dFacingWidth As Double, ByVal LYokeLength As Double, ByVal RYokeLength As Double)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
        ' P0 sits FWaist/2 right of the centre front and (HipDepth - CfDrop)/2 + 4 below the
        ' waist; HipDepth 8 and CfDrop 0.5 give 3.75 + 4 = 7.75. The vertical from the waist to P0
        ' is drawn as a CF line, with P2 at its top.
        Dim dYokeLength As Double = (udtSetting.HipDepth - udtSetting.CfDrop) / 2
        FSideWaist.X = FSideWaist.X + 0.25
        P0.X = CfWaistPt.X + FWaist / 2
        P0.Y = CfWaistPt.Y - dYokeLength - 4
        P2.X = P0.X
        P2.Y = CfWaistPt.Y
        dpP0.X = P0.X
        dpP0.Y = CfWaistPt.Y
        DrawCF(dpP0, P0)
        DartAngle = CalcAngle(DartPt1, LDart1, RDart1)
        If udtStyle.NumFTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(FSideWaist, DartPt1)
        ' Results overwrite FSideWaist and FSideHip directly, because P0 and P2 already hold the
        ' yoke points.
        LinePt(DartPt1, FSideWaist, LegLength, DartAngle, FSideWaist)
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, DartAngle, P1)
        LegLength = LINELENGTH(FSideHip, DartPt1)
        LinePt(DartPt1, FSideHip, LegLength, DartAngle, FSideHip)
        dpP1.X = -FCwd
        dpP1.Y = CfWaistPt.Y
        ' FSideWaist is moved to FWaist along the waist from CfWaistPt. The left waist is then one
        ' arc from it through CfWaistPt to P2.
        LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
        AddArcBP(FSideWaist, CfWaistPt, P2)
        ' P1 goes 0.25 short of the facing width on the side curve and FSideHip goes to the full
        ' width. FSideHip is then replaced by Locate from P0 with LYokeLength, and P1 is reset
        ' 0.25 above it as the side arc's middle point.
        LocatePtArc(FSideWaist, P1, FSideHip, dFacingWidth - 0.25, P1)
        LocatePtArc(FSideWaist, P1, FSideHip, dFacingWidth, FSideHip)
        Locate(P0, FSideHip, LYokeLength, FSideHip)
        P1.X = FSideHip.X
        P1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, P1, FSideHip)
        ' Right half uses mirror images across X = 0, negating X and keeping Y. A side waist at
        ' (-9, 20) becomes (9, 20).
        Dim P0mFt, P1mFt, P2mFt As modStructures.Point2d
        P0mFt.X = -FSideWaist.X
        P0mFt.Y = FSideWaist.Y
        P1mFt.X = -FSideHip.X
        P1mFt.Y = FSideHip.Y
        P2mFt.X = -P1.X
        P2mFt.Y = P1.Y
        AddLineBP(FSideHip, P0)
        ' Right waist arc runs from the mirrored side waist through a point 0.25 right of P2 and
        ' ends at P2, where the left arc ended.
        dpP1.X = P2.X + 0.25
        dpP1.Y = CfWaistPt.Y
        AddArcBP(P0mFt, dpP1, P2)
        ' Right end is placed with RYokeLength from P0, gets its own middle point 0.25 above, and
        ' closes to P0 with a straight line.
        Locate(P0, P1mFt, RYokeLength, P1mFt)
        P2mFt.X = P1mFt.X
        P2mFt.Y = P1mFt.Y + 0.25
        AddArcBP(P0mFt, P2mFt, P1mFt)
        AddLineBP(P1mFt, P0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(129, colFacingFront, True)
        End If
        dpP0.X = -(FCwd + 0.5)
        dpP0.Y = CfWaistPt.Y - 1.0
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)
        dpP0.X = 0
        dpP0.Y = 8.0
        SeparatePieces(129, dpP0)
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        CalcOneBackSkirtDartPoint(RDart1, LDart1, DartPt1)
        ' Back gets a plain centre back line whatever the closure, a straight side from P3 to P0,
        ' and one lower arc from centre back through the dart position to P3.
        BSideWaist.X = BSideWaist.X - 0.5
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X
        dpP1.Y = CbWaistPt.Y
        AddLineBP(dpP0, dpP1)
        DartAngle = CalcAngle(DartPt1, RDart1, LDart1)
        If udtStyle.NumBTorsoDarts = 1 Then DartAngle = DartAngle / 2
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, -DartAngle, P0)
        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y + 0.25
        LegLength = LINELENGTH(dpP0, DartPt1)
        LinePt(DartPt1, dpP0, LegLength, -DartAngle, P1)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, -DartAngle, P2)
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y
        LocatePtArc(CbWaistPt, dpP1, P0, BWaist, P0)
        AddArcBP(CbWaistPt, dpP1, P0)
        LocatePtArc(P0, P1, P2, dFacingWidth, P3)
        AddLineBP(P3, P0)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dFacingWidth
        dpP1.X = CbWaistPt.X + BCwd
        dpP1.Y = CbWaistPt.Y - dFacingWidth
        AddArcBP(dpP0, dpP1, P3)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 1.0
        gsPieceName = "Back Facing"
        DrawText(dpP0, 139)
        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If
        dpP0.X = -3
        dpP0.Y = 8.0
        SeparatePieces(139, dpP0)
    End Sub

End Module
