Option Strict Off
Option Explicit On
''' <summary>
''' Shared scratch points for every routine in this module. dpP0, dpP1, dpP2 and TopInt1 are
''' overwritten freely by each routine, so no value stored in them survives from one call to the
''' next. Copy a point into a local first if it must outlive a call to another routine here.
''' </summary>
Module modSkirtHemlineShapes
    Private TopInt1 As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Finished lengths and hem allowance, loaded by GetSkirtFinLength inside the two
    ''' Calc...Hemline routines. SkirtFrontPrincessHemShapes reads FrontFinLength without reloading
    ''' it, so it sees whatever the last Calc call left here.
    ''' </summary>
    Private BackFinLength As Double, HemAllowance As Double
    Private FrontFinLength As Double, SideFrontFinLength As Double, SideBackFinLength As Double

    'FIELDS (Fh_)
    'CHAIN -> Line
    Friend Sub SkirtFrontHemShapes(ByRef CfHem As Point2d, ByRef FSideHem As Point2d)
        'LOCAL VARIABLES***
        Dim CenterExt As Double
        ' Draws the front hem for the chosen HemShape and sets gdFHemline. Some branches move the
        ' ByRef points (the facing branch moves CfHem, the curved branch moves FSideHem), so
        ' callers and the kick pleat at the end see the moved values.
        Dim TopExt As Double
        Dim ArcCenter As Point2d

        'gdFHemlineExt is used to draw the hemline of Dresses to INTERSECT (bust line)
        'Should be BustLine not ShoulderLine

        Select Case udtStyle.UClosure
            ' This routine sets gdFHemlineExt only for closures 11 and 13. For any other closure
            ' gdFHemlineExt keeps the value it already held, and that value is still added to
            ' gdFHemline below. CenterExt then becomes the negative bust point instead.
            Case 11, 13
                '<<<CALC TASK>>>
                GetExtensions(CenterExt, TopExt)
                gdFHemlineExt = CenterExt
            Case Else
                CenterExt = -udtMeas.BustPoint
        End Select

        'Sep 28, 2001
        If udtStyleText.UStyle = "Weskit" Then udtStyle.HemShape = 4

        'Dec 02, 2015
        Select Case udtStyle.HemShape
            ' HemShape is read after the Weskit override above. That override writes 4 into
            ' udtStyle itself, so the change persists for every later routine that reads
            ' udtStyle.HemShape.
            Case 1, 6 'Line / Flow Line
                ' The flow line starts the hem at X = -3; a plain line starts at X = 0. dpP0 is
                ' the start point used by the non-skirt branch below.
                If udtStyle.HemShape = 6 Then
                    dpP0.X = -3
                    dpP0.Y = CfHem.Y
                Else
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y
                End If

                Select Case giGarmentType
                    Case 3
                        ' In a skirt, this branch stores the line length in gdFStWaistLen and
                        ' leaves gdFHemline unchanged. Other garment types set gdFHemline instead.
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                'Pleat line markers get messed up when SeamAll forces a jog
                                If udtStyle.ULength <> 0 Then
                                    'Skirt without a jog
                                    AddLineBP(FSideHem, CfHem)
                                Else
                                    ' Only the micro length (ULength 0) with no hemline treatment
                                    ' gets DrawHemline here. Every other length or treatment gets
                                    ' a plain line.
                                    If udtStyle.HemlineTreatment > 0 Then
                                        AddLineBP(FSideHem, CfHem)
                                    Else
                                        DrawHemline(FSideHem, CfHem)
                                    End If
                                End If
                                gdFStWaistLen = LINELENGTH(CfHem, FSideHem)
                            Case 5
                                If udtStyleText.HemlineTreatment = "None" Then
                                    'Jul 11, 2012
                                    'Draw An Arc if extension is not zero
                                    If Not (udtSetting.CfExtension = 0) Then
                                        ' With a centre extension, AddArcBP gets CfHem, a point
                                        ' 0.25 left of it at the same height, and FSideHem.
                                        dpP0.X = CfHem.X - 0.25
                                        dpP0.Y = CfHem.Y

                                        AddArcBP(CfHem, dpP0, FSideHem)
                                    Else
                                        'If hem is straight and Extension set to Zero then don't draw line / arc
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Straight"
                                                DrawHemline(FSideHem, CfHem)
                                            ' A petal wrap with no extension draws no hem at all
                                            ' in this branch.
                                            Case "Petal"
                                            Case Else
                                                AddLineBP(FSideHem, CfHem)
                                        End Select
                                    End If
                                Else
                                    AddLineBP(FSideHem, CfHem)
                                End If
                        End Select
                    Case Else
                        If Not (udtSetting.CfExtension = 0) Then 'draw arc
                            ' The offset point goes 0.25 right of centre for a right front body
                            ' and 0.25 left otherwise. The arc runs from dpP0 through it to
                            ' FSideHem. gdFHemline is that arc length plus gdFHemlineExt.
                            If giFBodySide = 1 Then 'Right
                                dpP1.X = 0.25
                                dpP1.Y = CfHem.Y
                            Else
                                dpP1.X = -0.25
                                dpP1.Y = CfHem.Y
                            End If

                            AddArcBP(dpP0, dpP1, FSideHem)
                            gdFHemline = LENGTHOFARC(FSideHem, dpP1, dpP0)
                            gdFHemline = gdFHemline + gdFHemlineExt
                        Else
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtStyle.HemShape = 6 Then
                                    AddLineBP(dpP0, FSideHem)
                                Else
                                    Select Case udtStyle.UClosure
                                        Case 11 'Facing
                                            'Dec 06, 2012 draw line from FSideHem to Intercept

                                            dpP0.X = CenterExt
                                            dpP0.Y = 0

                                            '***Mar 03, 2015 invalid operation error
                                            CfHem.X = -CenterExt
                                            ' CfHem is ByRef, so the caller keeps this moved
                                            ' point. It goes to X = -CenterExt and FrontHemDepth
                                            ' less in Y. For example, CenterExt -8, CfHem.Y 23 and
                                            ' FrontHemDepth 2 give CfHem = (8, 21). The line from
                                            ' (CenterExt, 0) and the later gdFHemline both use the
                                            ' moved point.
                                            CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
                                            AddLineBP(dpP0, CfHem)

                                            dpP0.X = -CenterExt
                                            dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth

                                            AddLineBP(CfHem, FSideHem)

                                        Case Else
                                            Select Case udtStyleText.SkirtWrapShape
                                                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                                                    AddLineBP(dpP0, FSideHem)
                                                Case "Petal"
                                                Case Else
                                                    DrawHemline(dpP0, FSideHem)
                                            End Select
                                    End Select
                                End If
                            Else
                                AddLineBP(dpP0, FSideHem)
                            End If

                            ' Measured from the current CfHem, which the facing branch may have
                            ' just moved. It is set even when the petal case drew nothing.
                            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
                        End If
                End Select

                ' The straight hem seam allowance is drawn only when all of these hold: the
                ' closure is not 11, the garment is neither 1 nor 12, SeamAll is positive, the
                ' treatment text is None and CfExtension is zero.
                If Not (udtStyle.UClosure = 11) Then
                    If (giGarmentType <> 1 And giGarmentType <> 12) Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtSetting.CfExtension = 0 Then
                                    Select Case giGarmentType
                                        Case 3
                                            Select Case udtStyle.ULength
                                                ' At skirt length 4, the seam is added only on
                                                ' component 5 with a straight wrap. Every other
                                                ' skirt length always gets it.
                                                Case 4
                                                    If giComponentFlag = 5 Then
                                                        Select Case udtStyleText.SkirtWrapShape
                                                            Case "Straight"
                                                                DrawStraightFrontHemline(FSideHem)
                                                        End Select
                                                    End If
                                                Case Else
                                                    DrawStraightFrontHemline(FSideHem)
                                            End Select
                                        Case Else
                                            ' Non-skirt garments skip the seam for a rounded hem,
                                            ' and otherwise add it only for a straight wrap.
                                            Select Case udtStyleText.HemShape
                                                Case "Rounded"
                                                Case Else
                                                    Select Case udtStyleText.SkirtWrapShape
                                                        'Dec 12, 2012 fixed bug, getting extra line markers
                                                        Case "Straight"
                                                            DrawStraightFrontHemline(FSideHem)
                                                    End Select
                                            End Select
                                    End Select
                                End If
                            End If
                        End If
                    End If
                End If
            ' Shapes 3 and 8 always draw a plain side-to-centre line. The UStyle select has only a
            ' Case Else.
            Case 3, 8
                Select Case udtStyleText.UStyle
                    Case Else
                        AddLineBP(FSideHem, CfHem)
                        gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
                End Select
            ' The extension point sits FrontHemDepth less in Y than CfHem. It is placed at X =
            ' CenterExt for front body 0 and at -CenterExt for front body 1, and both CfHem and
            ' FSideHem are joined to it. Any other giFBodySide draws no hem here.
            Case 4 'Line with Extensions at CF and at bustline side
                'Front left extension... notice that side is reversed.  The spare extension
                'should be reversed when the other piece is cut.

                'this is asymmetrical
                Select Case udtStyle.UClosure
                    Case 11 'Facing
                        'extend CF Neckline to intercept bustline

                        dpP0.X = CenterExt
                        dpP0.Y = 0

                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                End Select

                Select Case giFBodySide
                    Case 0 'Line to the right / extend left
                        dpP0.X = CenterExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, CfHem)

                        dpP0.X = CenterExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, FSideHem)
                    Case 1 'Line to the left / extend right
                        dpP0.X = -CenterExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, CfHem)

                        dpP0.X = -CenterExt
                        dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                        AddLineBP(dpP0, FSideHem)
                End Select
            ' dpP0 keeps the original side hem, and FSideHem (ByRef) is then raised by
            ' FrontHemDepth. For example, FSideHem.Y 22 and depth 2 give 20. The side segment
            ' joins the two points, and the hem runs from the raised point to CfHem. The caller,
            ' gdFHemline and DrawFrontKickPleat all see the raised Y.
            Case 5 'Curved Line
                'SS2 / Sideseam Front
                dpP0.X = FSideHem.X
                dpP0.Y = FSideHem.Y

                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        'Drawn smae as lapped seams on sides
                        DrawMarkings(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                'DF2
                'Dart ---> CenterFront
                AddLineBP(FSideHem, CfHem)

                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            Case 7
                AddLineBP(CfHem, FSideHem)
            ' The arc centre is half of FrontHemDepth less in Y than the side hem. For example,
            ' FSideHem.Y 22 and depth 4 put it at 20. The arc ends at CfHem, via a point 0.25 left
            ' of it. This branch does not set gdFHemline.
            Case 9 'Arc / Convex
                'Arc center is located at middle of FrontHemDepth
                ArcCenter.X = FSideHem.X
                ArcCenter.Y = FSideHem.Y - udtSetting.FrontHemDepth / 2

                dpP0.X = CfHem.X - 0.25
                dpP0.Y = CfHem.Y

                AddArcBP(ArcCenter, dpP0, CfHem)

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        'Drawn smae as lapped seams on sides
                        DrawMarkings(FSideHem, ArcCenter)
                    Case Else
                        AddLineBP(FSideHem, ArcCenter)
                End Select
        End Select

        ' The kick pleat is drawn only on component 5, at the side hem Y after any shift made
        ' above.
        If (giComponentFlag = 5) And (udtStyle.FKickPleat = True) Then
            DrawFrontKickPleat(FSideHem.Y)
        End If
    End Sub
    'FIELDS (Bh_)
    'CHAIN -> Line
    Friend Sub SkirtBackHemShapes(ByRef CbHem As Point2d, ByRef BSideHem As Point2d)
        'LOCAL VARIABLES***
        Dim ArcCenter As Point2d

        ' Back hem. Shapes 3 and 4 share the line branch here, unlike the front, where 3 draws a
        ' single line and 4 adds extensions. BSideHem is ByRef, and the curved branch raises it.
        Select Case udtStyle.HemShape
            Case 1, 3, 4, 6 'Line, Straight Line, Curved Line, Flow Line
                ' dpP0 is the centre back start, used only by the non-skirt arc branch.
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbHem.Y

                Select Case giGarmentType
                    Case 3 'Skirt
                        Select Case giComponentFlag
                            Case 1, 2, 3
                                'Pleat line markers get messed up when SeamAll forces a jog
                                If udtStyle.ULength <> 0 Then
                                    'Skirt without a jog
                                    AddLineBP(CbHem, BSideHem)
                                Else
                                    If udtStyle.HemlineTreatment > 0 Then
                                        AddLineBP(CbHem, BSideHem)
                                    Else
                                        DrawHemline(BSideHem, CbHem)
                                    End If
                                End If
                                gdBStWaistLen = LINELENGTH(CbHem, BSideHem)
                            Case 5 'Petticoat / Organza
                                If udtStyleText.HemlineTreatment = "None" Then
                                    'Jul 11, 2012
                                    'Draw An Arc if extension is not zero
                                    If Not (udtSetting.CbExtension = 0) Then
                                        ' The back offset point goes 0.25 right of CbHem, where
                                        ' the front skirt uses 0.25 left.
                                        dpP0.X = CbHem.X + 0.25
                                        dpP0.Y = CbHem.Y

                                        AddArcBP(CbHem, dpP0, BSideHem)
                                    Else
                                        Select Case udtStyleText.LStyle
                                            Case "Wrap"
                                                Select Case udtStyleText.SkirtWrapShape
                                                    Case "Straight"
                                                        DrawHemline(CbHem, BSideHem)
                                                    Case Else
                                                        AddLineBP(CbHem, BSideHem)
                                                End Select
                                            Case Else
                                                'Dec 11, 2012
                                                DrawHemline(CbHem, BSideHem)
                                        End Select
                                    End If
                                Else
                                    AddLineBP(CbHem, BSideHem)
                                End If
                        End Select
                    Case Else
                        If Not (udtSetting.CbExtension = 0) Then 'draw arc
                            ' A right back body puts the offset point left of CbHem, and any other
                            ' value puts it right. This is the reverse of the front.
                            If giBBodySide = 1 Then 'Right
                                dpP1.X = CbHem.X - 0.25
                                dpP1.Y = CbHem.Y
                            Else
                                dpP1.X = CbHem.X + 0.25
                                dpP1.Y = CbHem.Y
                            End If
                            AddArcBP(dpP0, dpP1, BSideHem)
                        Else
                            ' HemShape 3 with no treatment draws a plain line; the other shapes in
                            ' this group use DrawHemline.
                            If udtStyleText.HemlineTreatment = "None" Then 'Shirt dart hems fall into this category
                                Select Case udtStyle.HemShape
                                    Case 3
                                        AddLineBP(CbHem, BSideHem)
                                    Case Else
                                        DrawHemline(CbHem, BSideHem)
                                End Select
                            Else
                                AddLineBP(CbHem, BSideHem)
                            End If
                        End If
                End Select

                ' gdBHemline is the straight CbHem-BSideHem distance plus gdBHemlineExt. It is set
                ' this way whichever drawing branch ran, including the skirt branch.
                gdBHemline = LINELENGTH(CbHem, BSideHem)
                gdBHemline = gdBHemline + gdBHemlineExt

                'This routine is not compatable with the Blouse
                If (giGarmentType <> 1 And giGarmentType <> 12) Then
                    ' Same seam rules as the front, except the closure is not checked and any
                    ' non-skirt garment gets the seam with no wrap-shape test.
                    If udtSetting.SeamAll > 0 Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            'Dec 12, 2012 Don't draw hemline seam for Princess Seam on Skirt Hem
                            If udtSetting.CbExtension = 0 Then
                                Select Case giGarmentType
                                    Case 3
                                        Select Case udtStyle.ULength
                                            Case 4
                                                If giComponentFlag = 5 Then
                                                    Select Case udtStyleText.SkirtWrapShape
                                                        Case "Straight"
                                                            DrawStraightBackHemline(BSideHem)
                                                    End Select
                                                End If
                                            Case Else
                                                DrawStraightBackHemline(BSideHem)
                                        End Select
                                    Case Else
                                        DrawStraightBackHemline(BSideHem)
                                End Select
                            End If
                        End If
                    End If
                End If
            Case 5 'Curved Line
                'SS1 / Sideseam
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y

                ' BSideHem is ByRef and is raised here by BackHemDepth. The caller, gdBHemline and
                ' DrawBackKickPleat all see the raised Y, not the one passed in.
                BSideHem.Y = BSideHem.Y - udtSetting.BackHemDepth

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        'Drawn smae as lapped seams on sides
                        DrawMarkings(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select
                'DB1
                'CB -> Dart
                AddLineBP(BSideHem, CbHem)

                gdBHemline = LINELENGTH(BSideHem, CbHem)
                gdBHemline = gdBHemline + gdBHemlineExt
            Case 7, 8 'Convex, Shorts
                AddLineBP(BSideHem, CbHem)

                gdBHemline = LINELENGTH(BSideHem, CbHem)
                gdBHemline = gdBHemline + gdBHemlineExt
            Case 9 'Arc / Concave
                'Arc center is located at middle of FrontHemDepth
                ArcCenter.X = BSideHem.X
                ' The arc centre takes half of udtSetting.FrontHemDepth off the side hem Y. The
                ' side segment is drawn first; the arc then runs via a point 0.25 right of CbHem
                ' and ends at CbHem. gdBHemline is not set here.
                ArcCenter.Y = BSideHem.Y - udtSetting.FrontHemDepth / 2

                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        'Drawn smae as lapped seams on sides
                        DrawMarkings(BSideHem, ArcCenter)
                    Case Else
                        AddLineBP(BSideHem, ArcCenter)
                End Select

                dpP0.X = CbHem.X + 0.25
                dpP0.Y = CbHem.Y

                AddArcBP(ArcCenter, dpP0, CbHem)
        End Select

        ' The back kick pleat is drawn only on component 5, at the possibly raised side hem Y.
        If (giComponentFlag = 5) And (udtStyle.BKickPleat = True) Then
            DrawBackKickPleat(BSideHem.Y)
        End If
    End Sub

    'FIELDS (Fp_)
    'CHAIN -> Line / Arc
    Friend Sub SkirtFrontPrincessHemShapes(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal FLDartPoint As Point2d, ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
        'LOCAL VARIABLES***
        Dim CenterExt As Double
        ' Front princess hem. All points are ByVal, so every move below stays local. Layer and
        ' colour are set before each dart leg, so the left and right legs land on different
        ' layers. Keep each SetLayer/SetColor ahead of the lines it is meant for.
        Dim TopExt As Double

        '<<<CALC TASK>>>
        TopExt = 0

        ' TopExt is reset to 0 before the call. CenterExt is used only by the facing branch below.
        GetExtensions(CenterExt, TopExt)

        Select Case udtStyle.HemShape
            Case 1, 6 'Line / Flow Line
                ' Component flags outside 1, 2, 3 and 5 keep whatever layer and colour were
                ' already active.
                Select Case giComponentFlag
                    Case 2 'Front Facing
                        gActiveCAD.SetLayer(-1, 177) 'Front Waist Dart
                        gActiveCAD.SetColor(-1, colFacingSideFront)
                    Case 1, 3
                        gActiveCAD.SetLayer(-1, 102) 'Front Waist Dart
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case 5 'SkirtFront
                        gActiveCAD.SetLayer(-1, 109) 'Front Waist Dart
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select

                ' Waist dart legs and filled rectangle markers appear only on components 1, 2 and
                ' 3. Component 5 gets the FCenterHem-FLDartPoint line but no legs.
                Select Case giComponentFlag
                    Case 1, 2, 3
                        'WaistLeftDart ----> FLDartPoint
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                Select Case udtStyle.FNeckline
                    ' Neckline 29 takes FrontHemDepth off FCenterHem.Y before any line uses it.
                    ' The change is local to this call.
                    Case 29
                        'EnCadan Version 1 Bug Fix
                        FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
                End Select

                'Dec 06, 2012 made adjustment to hemline to intercept bustline
                'Draw Line from FCenterHem to Hemline, then Draw a arc to FSideHem
                AddLineBP(FCenterHem, FLDartPoint)

                If Not (udtSetting.CfExtension = 0) Then
                    dpP1.X = FCenterHem.X - 0.25
                    dpP1.Y = CfHem.Y

                    ' The arc runs from FCenterHem via a point 0.25 left of it, at CfHem height,
                    ' to FSideHem.
                    AddArcBP(FCenterHem, dpP1, FSideHem)
                    'SM2 Hemline for an Arc
                    gdFHemline = LENGTHOFARC(FSideHem, dpP1, FCenterHem) + gdFHemlineExt
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        'Jan 26, 2015 Draw line if HemTrt > 0
                        AddLineBP(FSideHem, FCenterHem)

                        'Mar 25, 2013 Correct Hemline Length
                    Else
                        ' Neckline 29 and length 4 get a straight line; everything else uses
                        ' DrawHemline.
                        Select Case udtStyle.FNeckline
                            Case 29
                                'Princess Line Bodice extends in front to intercept the bustline
                                'Don't draw FSideHem ---> FCenterHem if bodice extends
                                AddLineBP(FSideHem, FCenterHem)
                            Case Else
                                Select Case udtStyle.ULength
                                    Case 4
                                        AddLineBP(FSideHem, FCenterHem)
                                    Case Else
                                        DrawHemline(FSideHem, FCenterHem)
                                End Select
                        End Select
                    End If

                End If

                'SM2 measurement from FSideHip to FSideHem
                If giGarmentType = 1 Then
                    ' Jacket only: an SM2 marking at hip height, from the dart point X to the side
                    ' hip.
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y

                    DrawMarkings(dpP0, FSideHip)
                End If

                Select Case giComponentFlag
                    Case 5
                        'LEFT FRONT
                        gActiveCAD.SetLayer(-1, 108) 'Left Front Dart
                        gActiveCAD.SetColor(-1, colLFront)
                    Case 2
                        'FACING FRONT
                        gActiveCAD.SetLayer(-1, 129) 'Facing Front Dart
                        gActiveCAD.SetColor(-1, colFacingFront)
                    Case Else
                        'USFront or USFront Sideseam

                        gActiveCAD.SetLayer(-1, 100) 'Front Waist Dart
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        'WaistRightDart ----> FLDartPoint
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                ' With a side-seam box pleat, DrawSkirtFrontSsBoxPleat draws the
                ' FLDartPoint-FCenterHem markings in place of the plain line.
                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtFrontSsBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                'DF1
                'CenterFront ----> CfHem
                If udtStyle.HemShape = 6 Then
                    ' The flow-line centre segment is drawn only when FCenterHem is more than 3
                    ' from centre front. CfHem is moved to X = -3 to match the flow start used in
                    ' SkirtFrontHemShapes. For example, FCenterHem.X -5 gives the segment (-3, Y)
                    ' to (-5, Y). CfHem is ByVal, so only the seam and gdFHemline below see the
                    ' move.
                    If Math.Abs(FCenterHem.X) > 3 Then
                        CfHem.X = -3

                        AddLineBP(CfHem, FCenterHem)
                    End If
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CfHem, FCenterHem)
                    Else
                        Select Case udtStyle.UClosure
                            Case 11 'Facing
                                dpP0.X = CenterExt
                                dpP0.Y = 0

                                '*** Mar 03, 2015 invalid operation error
                                FCenterHem.X = -udtMeas.BustPoint
                                ' FCenterHem moves to the negative bust point, FrontHemDepth less
                                ' in Y than CfHem, and is joined to (CenterExt, 0).
                                FCenterHem.Y = CfHem.Y - udtSetting.FrontHemDepth

                                AddLineBP(dpP0, FCenterHem)
                            Case Else
                                'Sep 03, 2001
                                Select Case giGarmentType
                                    Case 8 'Shorts
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Diagonal", "Rounded"
                                                'Level hem / don't draw same as skirt
                                                AddLineBP(CfHem, FCenterHem)
                                            Case Else
                                                DrawHemline(CfHem, FCenterHem)
                                        End Select
                                    Case 3 'Skirt
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Diagonal", "Rounded"
                                                AddLineBP(CfHem, FCenterHem)
                                            Case Else
                                                Select Case giComponentFlag
                                                    Case 1, 2, 3
                                                        If udtStyle.ULength = 0 Then
                                                            DrawHemline(CfHem, FCenterHem)
                                                        Else
                                                            AddLineBP(CfHem, FCenterHem)
                                                        End If
                                                    Case 5
                                                        'Skirt front has layer for extension
                                                        DrawHemline(CfHem, FCenterHem)
                                                End Select
                                        End Select
                                    Case Else
                                        DrawHemline(CfHem, FCenterHem)
                                End Select
                        End Select
                    End If
                End If

                If giGarmentType = 1 Then
                    'SM2 measurement from FSideHip to FSideHem
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y

                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y

                    DrawMarkings(dpP0, dpP1)
                End If

                ' This check reads the numeric HemlineTreatment 0. The back princess routine reads
                ' the text None instead.
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.HemlineTreatment = 0 Then
                        If giGarmentType <> 1 Then
                            DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
                        End If
                    End If
                End If

                ' This is the straight FSideHem-CfHem distance, using any CfHem move above, plus
                ' gdFHemlineExt. It replaces any arc length set earlier in this branch.
                gdFHemline = LINELENGTH(FSideHem, CfHem)
                gdFHemline = gdFHemline + gdFHemlineExt

                ' Princess routines draw the kick pleat at Y = 0 on any component, unlike
                ' SkirtFrontHemShapes, which uses the side hem Y on component 5 only.
                If udtStyle.FKickPleat = True Then
                    DrawFrontKickPleat(0)
                End If
            Case 3, 8
                'Dec 06, 2012 not to use line on Princess Cut Front starting point

                Select Case giComponentFlag
                    Case 5
                        'left side front
                        gActiveCAD.SetLayer(-1, 109) 'LS Front Waist Dart
                        gActiveCAD.SetColor(-1, colLSFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 102) 'US Front Waist Dart
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select

                'Apr 22, 2015 error in SideBodice
                'I assume this code is mostly for the front

                'First I need to identify the intersect point
                'for the waist dart which is the bust line
                'The bust line goes through centerfront and side hem
                dpP0.X = FCenterHem.X
                ' dpP0 sits 50 less in Y on the same X as FCenterHem, so the pair defines a
                ' vertical through FCenterHem. TopInt1 is handed to FindInt, and the lines after
                ' it treat TopInt1 as the point where that vertical crosses the FSideHem-CfHem
                ' line. Both hem segments end there.
                dpP0.Y = FCenterHem.Y - 50

                ' The hem is split at TopInt1, so FSideHem-TopInt1 and TopInt1-CfHem both lie on
                ' the original FSideHem-CfHem line.
                FindInt(FCenterHem, dpP0, FSideHem, CfHem, TopInt1)

                '1.  Waist side bottom
                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                '2. Waist Dart deduct in bust line
                AddLineBP(TopInt1, FLDartPoint)
                '3. Upper portion
                AddLineBP(FSideHem, TopInt1)

                '4. Right side dart
                Select Case giComponentFlag
                    Case 5
                        gActiveCAD.SetLayer(-1, 108) 'SL Front Waist Dart
                        gActiveCAD.SetColor(-1, colLFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 100) 'USFrontLeft
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                'Finally draw the hemline
                AddLineBP(TopInt1, FLDartPoint)
                ' TopInt1-FLDartPoint is drawn again after the layer switch, so the dart line
                ' exists on both layers.
                AddLineBP(TopInt1, CfHem)
                gdFHemline = LINELENGTH(FSideHem, CfHem)
                gdFHemline = gdFHemline + gdFHemlineExt
            ' Line with extensions: no intersection is used. A vertical goes from FLDartPoint to
            ' CfHem height, and the extension point sits at FCenterHem.X with Y = FrontFinLength -
            ' FrontHemDepth. For example, 24 and 2 give Y = 22.
            Case 4 'Line with Extensions at CF and bustline
                Select Case giComponentFlag
                    Case 5
                        'left side front
                        gActiveCAD.SetLayer(-1, 109) 'LS Front Waist Dart
                        gActiveCAD.SetColor(-1, colLSFront)
                    Case Else
                        'SS2 ----> Waist Dart
                        gActiveCAD.SetLayer(-1, 102) 'US Front Waist Dart
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                '1. Draft Hemline
                '1.A SalesSide Extension at Waist Dart
                dpP0.X = FLDartPoint.X
                dpP0.Y = CfHem.Y
                AddLineBP(dpP0, FLDartPoint)

                dpP0.X = FCenterHem.X
                ' FrontFinLength here is the module field loaded by the last Calc...Hemline call.
                dpP0.Y = FrontFinLength - udtSetting.FrontHemDepth

                AddLineBP(dpP0, FSideHem)
                AddLineBP(dpP0, FCenterHem)

                Select Case giComponentFlag
                    Case 5
                        gActiveCAD.SetLayer(-1, 108) 'Front Waist Dart / ----> Bust
                        gActiveCAD.SetColor(-1, colLFront)
                    Case Else
                        'SS2 ----> Waist Dart
                        gActiveCAD.SetLayer(-1, 100) 'SS2 ----> Waist Dart
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtFrontSsBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                dpP0.X = FCenterHem.X
                dpP0.Y = FrontFinLength - udtSetting.FrontHemDepth

                dpP2.X = 0
                dpP2.Y = FrontFinLength

                ' The same extension point is joined to (0, FrontFinLength) at centre front. This
                ' branch sets no gdFHemline.
                AddLineBP(dpP0, dpP2)
                AddLineBP(dpP0, FCenterHem)
            Case 5 'Curved Line
                'Average Center Length / BL or UBL and FrontHemDepth
                'UBL Inter FrontHemDepth - NO

                dpP0.X = FCenterHem.X
                dpP0.Y = FCenterHem.Y - 50

                ' The side point is raised by FrontHemDepth, and the intersection is taken on the
                ' dpP1-CfHem line instead of the FSideHem-CfHem line.
                dpP1.X = FSideHem.X
                'Frontheemdepth gets longer with side curve
                dpP1.Y = FSideHem.Y - udtSetting.FrontHemDepth

                FindInt(FCenterHem, dpP0, dpP1, CfHem, TopInt1)

                Select Case giComponentFlag
                    Case 5
                        'left side front
                        gActiveCAD.SetLayer(-1, 109) 'LS Front Waist Dart
                        gActiveCAD.SetColor(-1, colLSFront)
                    Case Else
                        'SS2 ----> Waist Dart
                        gActiveCAD.SetLayer(-1, 102) 'US Front Waist Dart
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select

                '1. Waist side bottom - no waistdart for lapped
                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                '2. Waist Dart deduct in bust line
                AddLineBP(TopInt1, FLDartPoint)
                '3. Upper portion
                AddLineBP(dpP1, FSideHem)
                AddLineBP(dpP1, TopInt1)

                Select Case giComponentFlag
                    Case 5
                        'left side front
                        gActiveCAD.SetLayer(-1, 108) 'Front Waist Dart
                        gActiveCAD.SetColor(-1, colLFront)
                    Case Else
                        'SS2 ----> Waist Dart
                        gActiveCAD.SetLayer(-1, 100) 'SS2 ----> Waist Dart / USFrontRight
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtFrontSsBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                'Draw Hemline
                AddLineBP(FCenterHem, TopInt1)
                AddLineBP(TopInt1, CfHem)

                ' Measured from the unraised FSideHem, not from dpP1.
                gdFHemline = LINELENGTH(FSideHem, CfHem)
                gdFHemline = gdFHemline + gdFHemlineExt
            ' Shape 7 has no intersection: FCenterHem is joined to the dart point, the side hem
            ' and CfHem directly.
            Case 7
                Select Case giComponentFlag
                    Case 5
                        'left side front
                        gActiveCAD.SetLayer(-1, 109) 'LS Front Waist Dart
                        gActiveCAD.SetColor(-1, colLSFront)
                    Case Else
                        'SS2 ----> Waist Dart
                        gActiveCAD.SetLayer(-1, 102) 'US Front Waist Dart
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                'If there is a concave or convex then make sure to note the direction of the curve

                'typical end point for right body
                '1.Draft right side front
                'FCenterHem ----> FLDartPoint
                AddLineBP(FCenterHem, FLDartPoint)

                '2 Draft side hem to center hem
                AddLineBP(FSideHem, FCenterHem)

                Select Case giComponentFlag
                    Case 5
                        gActiveCAD.SetLayer(-1, 108) 'Front Waist Dart
                        gActiveCAD.SetColor(-1, colLFront)
                    Case Else
                        'SS2 ----> Waist Dart
                        gActiveCAD.SetLayer(-1, 100) 'SS2 ----> Waist Dart
                        gActiveCAD.SetColor(-1, colUFront)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select

                '3.Dart
                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtFrontSsBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                'Hemline
                AddLineBP(CfHem, FCenterHem)

                If udtStyle.FKickPleat = True Then
                    DrawFrontKickPleat(0)
                End If
        End Select
    End Sub
    'FIELDS (Bp_)
    'CHAIN -> Arc
    Friend Sub SkirtBackPrincessHemShapes(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d, ByVal BLDartPoint As Point2d, ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)
        'LOCAL VARIABLES***

        Select Case udtStyle.HemShape
            ' Back princess hem, with ByVal points and layer order as in the front routine. Left
            ' and right are named the other way round: the first legs join BLDartPoint to
            ' WaistRightDart, the later ones to WaistLeftDart.
            Case 1, 6 'Line / Flow Line
                Select Case giComponentFlag
                    Case 1, 2, 3
                        'Back Left Dart Layer (4)
                        'Facing Back Left Dart Layer (182)
                        'Facing Back Dart / USBackLeft / Lining Back
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        'LEFT BACK
                        gActiveCAD.SetLayer(-1, 113) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select

                'WaistRightDart ----> BLDartPoint
                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(BCenterHem, BLDartPoint)

                If Not (udtSetting.CbExtension = 0) Then
                    ' The back arc offset point goes 0.25 right of BCenterHem.
                    dpP1.X = BCenterHem.X + 0.25
                    dpP1.Y = BCenterHem.Y

                    AddArcBP(BCenterHem, dpP1, BSideHem)
                    'Aug 11, 2008 - 2
                    gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem)
                    ' The arc case also adds gdHemLength, which no other branch does.
                    gdBHemline = gdBHemline + gdHemLength
                    gdBHemline = gdBHemline + gdBHemlineExt
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(BSideHem, BCenterHem)
                        'Mar 27, 2013 added condition, if hem is straight then no need to draw hemline
                    Else
                        Select Case udtStyle.ULength
                            Case 4
                                AddLineBP(BSideHem, BCenterHem)
                            Case Else
                                DrawHemline(BSideHem, BCenterHem)
                        End Select
                    End If

                End If

                Select Case giComponentFlag
                    Case 5
                        'LEFT BACK
                        gActiveCAD.SetLayer(-1, 112) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 104) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(BCenterHem, BLDartPoint)

                ' Jacket only: a marking at hip height, from the dart point X to the centre back
                ' X.
                If giGarmentType = 1 Then
                    dpP0.X = BLDartPoint.X
                    dpP0.Y = BSideHip.Y

                    dpP1.X = CbHem.X
                    dpP1.Y = BSideHip.Y

                    DrawMarkings(dpP0, dpP1)
                End If

                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CbHem, BCenterHem)
                    'Mar 27, 2013 added if statement - if hem is straight then don't draw hemline
                Else
                    Select Case udtStyle.ULength
                        Case 4
                            AddLineBP(CbHem, BCenterHem)
                        Case Else
                            DrawHemline(CbHem, BCenterHem)
                    End Select

                End If

                ' This check reads the text None, where the front princess routine reads the
                ' numeric treatment 0.
                If udtSetting.SeamAll > 0 Then
                    If udtStyleText.HemlineTreatment = "None" Then
                        If Not (giGarmentType = 1) Then
                            DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                        End If
                    End If
                End If

                gdBHemline = LINELENGTH(BSideHem, CbHem)
                gdBHemline = gdBHemline + gdBHemlineExt
            ' Shapes 3 and 4 never call DrawHemline; without an extension, every hem piece is a
            ' plain line.
            Case 3, 4 'Straight line
                Select Case giComponentFlag
                    Case 1, 2, 3
                        'Back Left Dart Layer (4)
                        'Facing Back Left Dart Layer (182)
                        'Facing Back Dart / USBackLeft / Lining Back
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        'LEFT BACK
                        gActiveCAD.SetLayer(-1, 113) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select

                'WaistRightDart ----> BLDartPoint
                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(BCenterHem, BLDartPoint)

                If Not (udtSetting.CbExtension = 0) Then
                    dpP1.X = BCenterHem.X + 0.25
                    dpP1.Y = BCenterHem.Y

                    AddArcBP(BCenterHem, dpP1, BSideHem)
                    'Aug 11, 2008 - 2
                    gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem)
                    gdBHemline = gdBHemline + gdHemLength
                    gdBHemline = gdBHemline + gdBHemlineExt

                    'DB2.Calc side back hem to center back hem
                Else
                    AddLineBP(BSideHem, BCenterHem)
                End If

                Select Case giComponentFlag
                    Case 5
                        'LEFT BACK
                        gActiveCAD.SetLayer(-1, 112) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 104) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        'WaistLeftDart ----> BLDartPoint
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(BCenterHem, BLDartPoint)

                AddLineBP(CbHem, BCenterHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem)
                gdBHemline = gdBHemline + gdBHemlineExt
            Case 7, 8 'Convex
                Select Case giComponentFlag
                    Case 1, 2, 3
                        'Back Left Dart Layer (4)
                        'Facing Back Left Dart Layer (182)
                        'Facing Back Dart / USBackLeft / Lining Back
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        'LEFT BACK
                        gActiveCAD.SetLayer(-1, 113) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select

                dpP0.X = BCenterHem.X
                ' Same vertical-through-centre intersection as front shapes 3 and 8, with
                ' BCenterHem and the BSideHem-CbHem line.
                dpP0.Y = BCenterHem.Y - 50

                'This function release from hemlineshape subroutine
                'Front Version
                FindInt(BCenterHem, dpP0, BSideHem, CbHem, TopInt1)

                '2. Waist Dart deduct in bust line
                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(TopInt1, BLDartPoint)
                '3. Upper portion
                AddLineBP(BSideHem, TopInt1)

                '4. Right side dart
                Select Case giComponentFlag
                    Case 5
                        gActiveCAD.SetLayer(-1, 112) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 104) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                'Finally draw the hemline
                AddLineBP(TopInt1, BLDartPoint)
                AddLineBP(TopInt1, CbHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem)
                gdBHemline = gdBHemline + gdBHemlineExt
            Case 5 'Curve Line
                Select Case giComponentFlag
                    Case 1, 2, 3
                        'Back Left Dart Layer (4)
                        'Facing Back Left Dart Layer (182)
                        'Facing Back Dart / USBackLeft / Lining Back
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case 5
                        'LEFT BACK
                        gActiveCAD.SetLayer(-1, 113) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select

                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - 50

                dpP1.X = BSideHem.X
                ' The side point is raised by BackHemDepth, and the intersection is taken on the
                ' dpP1-CbHem line.
                dpP1.Y = BSideHem.Y - udtSetting.BackHemDepth

                'This function release from hemlineshape subroutine
                FindInt(BCenterHem, dpP0, dpP1, CbHem, TopInt1)

                '2. Waist Dart deduct in bust line
                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(TopInt1, BLDartPoint)
                '3. Upper portion
                AddLineBP(dpP1, BSideHem)
                AddLineBP(dpP1, TopInt1)

                '4. Right side dart
                Select Case giComponentFlag
                    Case 5
                        gActiveCAD.SetLayer(-1, 112) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colLBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 104) 'Left Back Dart
                        gActiveCAD.SetColor(-1, colUBack)
                End Select

                Select Case giComponentFlag
                    Case 1, 2, 3
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                'BLDartPoint ----> TopInt1
                AddLineBP(TopInt1, BLDartPoint)
                AddLineBP(TopInt1, CbHem)

                ' Measured from the raised side point dpP1, not from BSideHem.
                gdBHemline = LINELENGTH(dpP1, CbHem)
                gdBHemline = gdBHemline + gdBHemlineExt
        End Select

        ' The back kick pleat is drawn at Y = 0 for any component.
        If udtStyle.BKickPleat = True Then
            DrawBackKickPleat(0)
        End If
    End Sub

    'SKIRT FRONT PRINCESS SEAM BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawPrincessSkirtFrontSsBoxPleat(ByVal FLDartPoint As Point2d, ByVal FCenterHem As Point2d)
        'LOCAL VARIABLES***

        'No darts in Princess line

        DrawMarkings(FLDartPoint, FCenterHem)

        'Layer 3/1/23/11
        'rear SL Back Waist Dart US/ES/LS Back
        'Layer 18 / Facing US Back SL Back Waist Dart
        'Layer 138 in  Facing LS Back
        'Layer 13 / Back CenterSeam
        '1. Notch at top of pleat
        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
        ' The front princess pleat folds right (+PleatWidth), the opposite of
        ' DrawSkirtFrontSsBoxPleat. Seam lines follow the same J-K layout.
        dpP0.Y = FLDartPoint.Y

        dpP1.X = FCenterHem.X + udtSetting.PleatWidth
        dpP1.Y = FCenterHem.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
        dpP0.Y = FLDartPoint.Y
        AddLineBP(dpP0, FLDartPoint)

        dpP0.X = FCenterHem.X + udtSetting.PleatWidth
        dpP0.Y = FCenterHem.Y

        DrawHemline(dpP0, FCenterHem)

        If udtSetting.SeamAll > 0 Then
            'Sketch up lines J-K
            dpP0.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y

            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            'Cut Lines Only
            'dpP0/draw jogged hemline
            dpP0.X = FCenterHem.X
            dpP0.Y = FCenterHem.Y - udtSetting.HemWidth

            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub
    'SKIRT BACK PRINCESS SEAM BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawPrincessSkirtBackSsBoxPleat(ByVal BLDartPoint As Point2d, ByVal BCenterHem As Point2d)
        'LOCAL VARIABLES***
        'No darts in Princess line
        DrawMarkings(BLDartPoint, BCenterHem)

        ' The back princess pleat folds left (-PleatWidth), mirroring the front princess pleat.
        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
        dpP0.Y = BLDartPoint.Y

        dpP1.X = BCenterHem.X - udtSetting.PleatWidth
        dpP1.Y = BCenterHem.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
        dpP0.Y = BLDartPoint.Y

        AddLineBP(dpP0, BLDartPoint)

        dpP0.X = BCenterHem.X - udtSetting.PleatWidth
        dpP0.Y = BCenterHem.Y

        DrawHemline(dpP0, BCenterHem)

        If udtSetting.SeamAll > 0 Then
            'Sketch up lines J-K
            dpP0.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP0.Y = BCenterHem.Y

            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            'Cut Lines Only
            'dpP0/draw jogged hemline
            dpP0.X = BCenterHem.X
            dpP0.Y = BCenterHem.Y - udtSetting.HemWidth

            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub
    'SKIRT FRONT SL BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawSkirtFrontSideBoxPleat(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)
        'LOCAL VARIABLES***

        DrawMarkings(FSideHip, FSideHem)

        'Layer 102 / US Front SL Front Waist Dart
        'Layer 108 / LS Front SL Front Waist Dart
        'Layer 4 / US Back SL Back Waist Dart
        'Layer 32 / LS Back SL Back Waist Dart
        'Layer 117 / US Frnt SL1 / LS Frnt SL1
        'Frnt SS Curve
        'Layer 112 / FCn Dart
        Select Case giFBodySide
            ' The fold direction follows giFBodySide: 0 folds left and 1 folds right. Any other
            ' value draws only the markings above.
            Case Is = 0 '1. Front Body on the left / Side on the Right

                'Toggle pleats to the left, with pleat stitched down at pleatwidth

                '1. Shift Hipline pleatwidth to the Left
                '2. Shift Pleat Hem pleatwidth to the Left
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y

                dpP1.X = FSideHem.X - udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)

                '3. Shift Waist Pleat pleatwidth to the Left
                '4. Draw Pleat Hemline
                dpP0.X = FSideHem.X - udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y

                ' Only None and Godets get DrawHemline and the J-K seam lines. Other treatments
                ' get a plain pleat hem and no seam.
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        'Mar 04 2008
                        'Problem JackPot Seam Situation, Topstitching problem

                        If udtSetting.SeamAll > 0 Then
                            'Sketch up lines J-K

                            dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FSideHem.X
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            Case Is = 1 '2. Front Body on the Right / Side on the Left

                '1. Shift Hipline pleatwidth to the Right
                '2. Shift Pleat Hem pleatwidth to the Right
                dpP0.X = FSideHip.X + udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y

                dpP1.X = FSideHem.X + udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FSideHip.X + udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)

                '3. Shift Waist Pleat pleatwidth to the Right
                '4. Draw Pleat Hemline
                dpP0.X = FSideHem.X + udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        'Mar 04 2008
                        'Problem JackPot Seam Situation, Topstitching problem

                        If udtSetting.SeamAll > 0 Then
                            'Sketch up lines J-K

                            dpP0.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = FSideHem.X
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select
    End Sub
    'SKIRT BACK SL BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawSkirtBackSideBoxPleat(ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)
        'LOCAL VARIABLES***

        Select Case giBBodySide
            ' Markings are drawn inside each case, so a giBBodySide other than 0 or 1 draws
            ' nothing at all. Back body 0 folds right and 1 folds left, the reverse of the front.
            Case 0 '1.Back Body on the Left / Side on the Right

                'Toggle pleats to the Right, with pleat stitched down at pleatwidth

                DrawMarkings(BSideHip, BSideHem)

                'Shift Pleat Hipline Right
                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y

                dpP1.X = BSideHem.X + udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)

                'Shift Pleat Hem Right
                dpP0.X = BSideHem.X + udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        'Mar 04, 2008
                        'Problem Jackpot Seam situation, topstitching problem

                        If udtSetting.SeamAll > 0 Then
                            'Sketch up of lines J-K

                            dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = BSideHem.X
                            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                            dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            Case Is = 1 '2. Back Body on the Right / Side on the Left

                'Toggle pleats to the Left, with pleat stitched down at pleatwidth

                '1 Shift Pleat Hipline Left
                '2 Shift Pleat Hem Left
                DrawMarkings(BSideHip, BSideHem)

                dpP0.X = BSideHip.X - udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y

                dpP1.X = BSideHem.X - udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = BSideHip.X - udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)

                '3 Shift Pleat Hem Left
                dpP0.X = BSideHem.X - udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        'Mar 04, 2008
                        'Problem Jackpot Seam situation, topstitching problem

                        If udtSetting.SeamAll > 0 Then
                            'Sketch up of lines J-K

                            dpP0.X = BSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = BSideHem.X
                            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                            dpP1.X = BSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth

                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select
    End Sub
    'SKIRT FRONT PRINCESS SEAM BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawPrincessSkirtFrontSideBoxPleat(ByVal FLDartPoint As Point2d, ByVal FCenterHem As Point2d)
        'LOCAL VARIABLES***

        '1. SalesLine any markers that refer to SL Draft
        '2. Notch / single dot to ArcCenter
        '3. freestyle lines except point to point line
        'No darts in Princess line

        DrawMarkings(FLDartPoint, FCenterHem)

        'Layer 3/1/23/11
        'rear SL Back Waist Dart US/ES/LS Back
        'Layer 18 / Facing US Back SL Back Waist Dart
        'Layer 138 in  Facing LS Back
        'Layer 13 / Back CenterSeam
        '1. Notch at top of pleat
        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
        ' Same geometry as DrawPrincessSkirtFrontSsBoxPleat: the fold goes right by PleatWidth,
        ' and J-K sits PleatWidth + SeamAll out.
        dpP0.Y = FLDartPoint.Y

        dpP1.X = FCenterHem.X + udtSetting.PleatWidth
        dpP1.Y = FCenterHem.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth
        dpP0.Y = FLDartPoint.Y
        AddLineBP(dpP0, FLDartPoint)

        dpP0.X = FCenterHem.X + udtSetting.PleatWidth
        dpP0.Y = FCenterHem.Y

        DrawHemline(dpP0, FCenterHem)

        If udtSetting.SeamAll > 0 Then
            'Sketch up lines J-K
            dpP0.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP0.Y = FCenterHem.Y

            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = FCenterHem.X
            dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub
    'SKIRT BACK PRINCESS SEAM BOX PLEAT
    'Pleats
    'Line / Brush Strokes
    Friend Sub DrawPrincessSkirtBackSideBoxPleat(ByVal BLDartPoint As Point2d, ByVal BCenterHem As Point2d)
        'LOCAL VARIABLES***
        'No darts in Princess line
        DrawMarkings(BLDartPoint, BCenterHem)

        ' Same geometry as DrawPrincessSkirtBackSsBoxPleat: the fold goes left by PleatWidth.
        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
        dpP0.Y = BLDartPoint.Y

        dpP1.X = BCenterHem.X - udtSetting.PleatWidth
        dpP1.Y = BCenterHem.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth
        dpP0.Y = BLDartPoint.Y

        AddLineBP(dpP0, BLDartPoint)

        dpP0.X = BCenterHem.X - udtSetting.PleatWidth
        dpP0.Y = BCenterHem.Y

        DrawHemline(dpP0, BCenterHem)

        If udtSetting.SeamAll > 0 Then
            'Sketch up lines J-K
            dpP0.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP0.Y = BCenterHem.Y

            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)

            'Cut Lines Only
            'dpP0/draw jogged hemline
            dpP0.X = BCenterHem.X
            dpP0.Y = BCenterHem.Y - udtSetting.HemWidth

            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(dpP0, dpP1)
        End If
    End Sub
End Module
