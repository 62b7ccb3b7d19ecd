' Draws drop-skirt pattern pieces on the active CAD drawing: fronts and backs of straight, flared,
' gathered, gored, tiered, draped, ten-gored and scarf-hem styles. Most piece routines pick a
' layer with GetLayer and load hip widths with GetHip. They find the side waist and hip with
' GetDropFrontWaistHip or GetDropBackWaistHip and let the hemline calculator set the centre and
' side hem points. They then call DropSkirtFrontSeams or DropSkirtBackSeams for the centre edge,
' closure and hem allowance, and draw their own outline after that. Points and lengths live in
' shared module fields, so a helper that moves CfWaistPt or CbWaistPt changes what its caller
' draws next. Pieces are labeled, seamed with AddSeams when SeamAll is positive, and moved apart
' with SeparatePieces.
Imports System.Math
Imports CADEngineCameo.NET
''' <summary>
''' The module fields are shared scratch state. Each drawing routine reloads the points it needs at
''' its start, but values one routine writes stay in place for the next routine that reads them
''' without setting them, such as CfWaistPt from GetDropSkirtCfWaistPt or FExtension from the seam
''' helpers.
''' </summary>
Module modDressDropSkirts
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last; the handle in glEHandle0 gets mirror or do-not-copy
    ''' data only when this is True.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Filled by GetLayer at the top of each drawing routine. The seam helpers receive a by-value
    ''' copy, so their own GetLayer calls leave this field as it was.
    ''' </summary>
    Dim iLayerNum As Integer = -1  'Enables 'set' active layer
    Dim colLayerColor As Color             'Enables 'set' active layer color
    ''' <summary>
    ''' Hem end of the line dropped from WaistLeftDart in the ten-gored fronts; the flared version
    ''' swings it by the flare angle before the hem curve is drawn to it.
    ''' </summary>
    Dim FPanelHem As Point2d        'front panel hemline
    Dim BPanelHem As Point2d        'back panel hemline
    ''' <summary>
    ''' Flare pivot points. When FlareDepth is 0 they equal the waist or dart point. Otherwise they
    ''' sit FlareDepth lower in Y, a straight segment is drawn from the waist down to them, and only
    ''' the part below is rotated. In the flared gored routines the side-seam pivots copy
    ''' CenterPivot.Y, so the seams of a piece turn at the same height.
    ''' </summary>
    Dim FSidePivot As Point2d
    Dim CenterPivot As Point2d
    Dim BSidePivot As Point2d
    ''' <summary>
    ''' Tiered back hem Y: the negative of FinLength for upper lengths 3 and 4, and 0 for lengths 1
    ''' and 2 and for garment type 8.
    ''' </summary>
    Dim BackFinLength As Double   'Oct2017
    ''' <summary>
    ''' Centre and side points where tier one ends and the lower tiers begin in the tiered routines.
    ''' </summary>
    Dim CfMidHem As Point2d
    Dim CBMidHem As Point2d
    Dim FMidSideHem As Point2d
    Dim BMidSideHem As Point2d
    ''' <summary>
    ''' Scratch points reused by every routine for line ends, arc middles, text positions and
    ''' separation offsets; most uses set both X and Y just before the call that reads them.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d  'Locates text in CameoVELROVEX6
    ''' <summary>
    ''' Centre front and centre back waist points. Callers pass these module fields by reference to
    ''' the seam helpers, so any waist point the helpers compute lands here and is the start of the
    ''' caller's waist line.
    ''' </summary>
    Dim CfWaistPt, CbWaistPt As Point2d
    Dim FCenterHem As Point2d
    Dim BCenterHem As Point2d
    Dim CfHem, CbHem As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d   'Side hip point (Front)
    Dim BSideHip As Point2d   'Side hip point (Back)
    Dim FSideHem As Point2d   'Front side hem line
    Dim BSideHem As Point2d   'Back side hem line
    Dim SideBackHem As Point2d      'center back hemline when side panel is flared.
    ''' <summary>
    ''' Front and back hip widths loaded by GetHip. The routines use them as the piece width from
    ''' centre front, or from centre back for the back pieces, multiplied by SkirtGathers in the
    ''' gathered and tiered skirts.
    ''' </summary>
    Dim FHip, BHip As Double
    Dim FrontFinLength As Double
    ''' <summary>
    ''' dAngle is the flare rotation returned by INCHtoRAD. LegLength is reused as a seam length, a
    ''' tier height or a waist segment length, depending on the routine.
    ''' </summary>
    Dim dAngle, LegLength As Double
    Dim P0, P1, P2 As Point2d
    ''' <summary>
    ''' Closure extension widths. GetExtensions fills them in each seam helper; the front helper may
    ''' recompute FExtension for wraps or triple it, and the plain back helper sets both to 0 before
    ''' drawing.
    ''' </summary>
    Dim FExtension, BExtension As Double
    ''' <summary>
    ''' Hem depth from GetHemAllowance, used for most hem allowance depths drawn by the seam
    ''' helpers; some branches use HemWidth or SeamAll directly instead.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Flared gored and ten-gored front hem points: SideFrontHip is the unrotated target straight
    ''' below a dart point at the centre-front hem Y, and SideFrontHem is that target after the
    ''' flare swing.
    ''' </summary>
    Dim SideFrontHip As Point2d
    Dim SideFrontHem As Point2d
    ''' <summary>
    ''' Dart points on the waistline. On the front, WaistRightDart is the one DartPtHorz from centre
    ''' front. The gored fronts make both darts the same point, while the ten-gored fronts put
    ''' WaistLeftDart halfway between WaistRightDart and the side waist. The backs place their darts
    ''' from BTorsoDartPosition measured from centre back.
    ''' </summary>
    Dim WaistRightDart As Point2d
    Dim WaistLeftDart As Point2d

    Friend Sub DropSkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d, iLayerNum As Integer, LayerColor As Color)
        ' The button radius is 0.25 below a 0.75 button width and 0.5 from 0.75 up; it only feeds
        ' the wrap extension below.
        Dim buttonRadius As Double
        If udtSetting.ButtonWidth < 0.75 Then buttonRadius = 0.250
        If udtSetting.ButtonWidth >= 0.75 Then buttonRadius = 0.500
        ' Extensions and hem depth are loaded into module fields first, since both branches below
        ' read them and the wrap branch may overwrite FExtension.
        GetExtensions(FExtension, BExtension)
        GetHemAllowance(HemAllowance)

        ' Only these four lower styles get a recomputed centre-front waist point here; for every
        ' other style the CfWaistPt the caller passed is used unchanged.
        Select Case udtStyleText.LStyle
            Case "Stepped Yoke", "W Overlay", "Side Pleats", "Side Train"
                GetDropSkirtCfWaistPt(CfWaistPt)
            Case Else
        End Select

        ' Pleat panel width: the X at which a centre-front box pleat edge is drawn.
        Dim PleatWidth As Double = udtSetting.PleatWidth
        ' For garment types 3 and 16 the lower closure is overwritten from the upper closure:
        ' upper codes 10 and 11 become lower code 4, and any other upper code is copied. This
        ' mutates udtStyle, so it has to run before the LClosure Select further down, and later
        ' readers see the new value.
        Select Case giGarmentType
            Case 3, 16
                Select Case udtStyle.UClosure
                    Case 10, 11
                        udtStyle.LClosure = 4
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure
                End Select

                Select Case udtStyleText.LStyle
                    Case "Wrap"
                        ' Wrap overlap width is DartPtHorz − 1 plus half the button width plus the
                        ' radius. With DartPtHorz 3 and ButtonWidth 0.5 the radius is 0.25, giving
                        ' 3 − 1 + 0.25 + 0.25 = 2.5; ButtonWidth 1 gives 3 − 1 + 0.5 + 0.5 = 3.
                        ' The same value goes into gdFHemlineExt, which several front routines add
                        ' to the reported front hemline length.
                        FExtension = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + buttonRadius)
                        BExtension = 0
                        gdFHemlineExt = udtSetting.DartPtHorz - 1 + (udtSetting.ButtonWidth / 2 + buttonRadius)
                        gdBHemlineExt = 0
                End Select

                ' Upper closure 8 triples whatever extension is in place, so a 2.5 wrap extension
                ' becomes 7.5.
                If udtStyle.UClosure = 8 Then
                    FExtension *= 3     'Front Button and Loop don't protrude..can mate with front is drawn at hem area only.
                End If


        End Select

        ' The layer and color are made active before any entity is created, so everything this
        ' helper draws lands on the caller's layer.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        ' Wrap fronts get a waist line out to FExtension, an optional centre-front line, and then
        ' an overlap edge whose outline is chosen by SkirtWrapShape.
        Select Case udtStyleText.LStyle
            Case "Wrap"

                dpP0.X = CfHem.X
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                ' Wrap shape 6 skips the centre-front line; its overlap is a single arc running to
                ' the side hem instead.
                If udtStyle.SkirtWrapShape <> 6 Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                End If

                Select Case udtStyle.SkirtWrapShape

                    ' Shape 1 is a square overlap: a hem line across to FExtension and a vertical
                    ' edge back to the waist. Hem shapes 3 and 5 get a plain line here instead of
                    ' DrawHemline.
                    Case 1
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                    ' Shape 2 is one straight diagonal from the overlap corner at the waist to X 0
                    ' on the hem line.
                    Case 2
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)

                    ' Shape 3 is a straight overlap edge that stops at CfHem.Y + 3, followed by an
                    ' arc through a point 0.25 nearer the hem that ends at X 0 on the hem,
                    ' rounding the corner. With CfHem.Y −36 the line ends at −33 and the arc
                    ' passes −33.25.
                    Case 3
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 3
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 2.75
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)

                    ' Shape 4 is a single arc from the overlap corner at the waist, passing a
                    ' point 0.25 lower in Y on the extension edge and ending at X 0 on the hem.
                    Case 4
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)

                    ' Shape 6 starts like shape 4, but its arc ends at the module's FSideHem, so
                    ' that field must already hold the side hem set by CalcFrontDropSkirtHemline.
                    Case 6
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        AddArcBP(dpP0, dpP1, FSideHem)

                    ' Shape 5 is a scalloped edge of ten equal arcs, each one tenth of the
                    ' centre-front length. With CfWaistPt.Y −6 and CfHem.Y −36 each arc spans 3 in
                    ' Y and bulges through a point 0.5 past FExtension and 1.5 along. The steps
                    ' are vertical, so the last arc reaches the hem Y only when CfWaistPt and
                    ' CfHem share X.
                    Case 5
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        Dim LapVariable As Double = LegLength / 10

                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y

                        ' Each pass draws one scallop and then lowers the start Y by one step, so
                        ' the next arc begins where this one ended.
                        For x = 1 To 10
                            dpP1.X = FExtension + 0.5
                            dpP1.Y = dpP0.Y - (LapVariable / 2)
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - LapVariable
                            AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y = dpP0.Y - LapVariable
                        Next

                        ' Closing hem line from the centre-front hem out to the scalloped edge.
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        AddLineBP(CfHem, dpP0)

                End Select

                ' Hem allowance for an unshaped wrap, drawn only with a straight hem, no hemline
                ' treatment, a positive SeamAll and a straight wrap shape. It is an L: a vertical
                ' drop of HemAllowance at FExtension + SeamAll, then a line back to centre front
                ' at that depth.
                If udtStyleText.HemShape = "Straight" Then
                    If udtStyle.HemlineTreatment = 0 Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                End If

            ' Non-wrap fronts are grouped by lower closure code; a code not listed in any Case
            ' draws nothing here.
            Case Else
                Select Case udtStyle.LClosure
                    ' These closures use a centre-front line, optionally with a box pleat panel
                    ' reaching out to PleatWidth.
                    Case 0, 4, 5, 15
                        ' A box pleat gets a line at centre front, a pleat edge at X = PleatWidth,
                        ' a waist line across to it, and a hem edge that drops CfExtension further
                        ' in Y on the pleat side.
                        If udtStyle.CFBoxPleat Then
                            'seam allowance for box pleat here
                            dpP0.X = CfHem.X
                            dpP0.Y = CfWaistPt.Y
                            DrawCF(dpP0, CfHem)
                            dpP0.X = PleatWidth
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = PleatWidth
                            dpP1.Y = CfHem.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = PleatWidth
                            dpP1.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP1)
                            ' The pleat's hem end sits CfExtension lower than the centre-front
                            ' hem, so that hem edge slopes; with CfHem.Y −36 and CfExtension 1 it
                            ' ends at −37.
                            dpP1.X = PleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            ' A hemline treatment other than godets gets a bare line; no
                            ' treatment, or godets, goes through DrawHemline.
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)         'draw the hemline, adding seam allowance if necessary
                            End If

                        End If

                        If udtStyle.CFBoxPleat = False Then
                            Select Case udtStyleText.LStyle
                                ' Gored styles with one or three gores get the same fold marking
                                ' as the default branch; two or four gores get a plain seam line
                                ' at centre front.
                                Case "Straight Gored", "Flared Gored"
                                    Select Case udtStyle.NumGores
                                        Case 1, 3

                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfWaistPt.Y
                                            DrawCF(dpP0, CfHem)

                                            ' Last writes the newest entity's handle into
                                            ' glEHandle0; that entity is the centre-front line
                                            ' from DrawCF only because nothing is drawn in
                                            ' between.
                                            bReturnVal = gActiveCAD.Last(glEHandle0)
                                            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)  'Mirror for half drawn sketches 
                                            ' Place-on-fold label positioned 2 past the
                                            ' centre-front hem in +Y and rotated by gdRAngle.
                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfHem.Y + 2
                                            DrawPlaceOnFoldText(dpP0, gdRAngle)
                                            ' Short seam-allowance tick at centre front running
                                            ' SeamAll past the waist in +Y.
                                            dpP1.X = 0
                                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            DrawHemlineSeam(CfWaistPt, dpP1)

                                        Case 2, 4
                                            dpP0.X = CfHem.X
                                            dpP0.Y = CfWaistPt.Y
                                            AddLineBP(dpP0, CfHem)

                                    End Select
                                Case Else
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfWaistPt.Y
                                    DrawCF(dpP0, CfHem)

                                    bReturnVal = gActiveCAD.Last(glEHandle0)
                                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)  'Mirror for half drawn sketches 
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y + 2
                                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                                    dpP1.X = 0
                                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    DrawHemlineSeam(CfWaistPt, dpP1)

                            End Select

                        End If

                        ' Centre-front hem allowance, only when a seam allowance is set. Box
                        ' pleats get an L around the pleat edge; other styles get a vertical stub
                        ' or an L, depending on the gore count and hemline treatment.
                        If udtSetting.SeamAll > 0 Then
                            If udtStyle.CFBoxPleat Then
                                'hemline seam here
                                If udtStyleText.HemlineTreatment = "None" Then
                                    ' The box pleat hem L runs vertically at PleatWidth + SeamAll
                                    ' down CfExtension + HemAllowance, then back to centre front.
                                    ' With PleatWidth 4, SeamAll 0.5, CfExtension 1 and
                                    ' HemAllowance 2 the corner is at X 4.5, 3 below the hem in Y.
                                    dpP0.X = PleatWidth + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
                                    DrawHemlineSeam(dpP0, dpP1)

                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
                                    dpP1.X = PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + HemAllowance)
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If

                            Else
                                Select Case udtStyleText.LStyle
                                    Case "Straight Gored", "Flared Gored"
                                        Select Case udtStyle.NumGores
                                            Case 1, 3
                                                ' With a non-godet hemline treatment the stub is
                                                ' CfExtension + SeamAll deep; otherwise it is
                                                ' HemAllowance deep.
                                                If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                                    dpP1.X = 0
                                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)
                                                    DrawHemlineSeam(CfHem, dpP1)     'seam allowance
                                                Else
                                                    dpP1.X = 0
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawHemlineSeam(CfHem, dpP1)     'seam allowance
                                                End If

                                            ' Two or four gores have a seam at centre front, so
                                            ' the hem stub is drawn at X = SeamAll; without a
                                            ' treatment a horizontal line at HemAllowance depth
                                            ' closes it back to X 0.
                                            Case 2, 4
                                                If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                                    'hemline seam
                                                    dpP0.X = udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y
                                                    dpP1.X = udtSetting.SeamAll
                                                    dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll) 'seam allowance
                                                    DrawHemlineSeam(dpP0, dpP1)
                                                Else
                                                    'seam allowance
                                                    dpP0.X = udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y
                                                    dpP1.X = udtSetting.SeamAll
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawHemlineSeam(dpP0, dpP1)
                                                    'hemline seam
                                                    dpP0.X = udtSetting.SeamAll
                                                    dpP0.Y = CfHem.Y - HemAllowance
                                                    dpP1.X = 0
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawHemlineSeam(dpP0, dpP1)
                                                End If
                                        End Select

                                    ' Default styles get a vertical stub at X 0 from the hem:
                                    ' CfExtension + SeamAll deep with a non-godet treatment,
                                    ' HemAllowance deep otherwise.
                                    Case Else
                                        If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                            'hemline seam
                                            dpP1.X = 0
                                            dpP1.Y = CfHem.Y - (udtSetting.CfExtension + udtSetting.SeamAll)    'Jul2016
                                            DrawHemlineSeam(CfHem, dpP1)
                                        Else
                                            'seam allowance
                                            dpP1.X = 0
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            DrawHemlineSeam(CfHem, dpP1)
                                        End If

                                End Select

                            End If
                        End If
                    ' Closures with a front extension get a centre-front line, a waist line and a
                    ' hem line out to FExtension, and the extension edge back up, forming a
                    ' rectangle.
                    Case 1, 2, 7, 8, 14
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        DrawCF(dpP0, CfHem)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        ' Without a hemline treatment, hem shape 1 goes through DrawHemline; any
                        ' other shape, or any treatment, gets a plain line.
                        If udtStyleText.HemlineTreatment = "None" Then
                            Select Case udtStyle.HemShape
                                Case 1
                                    DrawHemline(CfHem, dpP1)
                                Case Else
                                    AddLineBP(CfHem, dpP1)
                            End Select
                        Else
                            AddLineBP(CfHem, dpP1)
                        End If

                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                        ' L-shaped hem allowance outside the extension edge, drawn only for a
                        ' straight hem with no treatment and a positive SeamAll.
                        If udtStyleText.HemShape = "Straight" Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtSetting.SeamAll > 0 Then
                                    dpP0.X = FExtension + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            End If
                        End If

                    ' These closures draw only a plain centre-front line, a hem allowance L at
                    ' FExtension + SeamAll for straight hems, and a kick pleat when one is
                    ' requested.
                    Case 3, 9, 10
                        'front wrap seams
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        AddLineBP(dpP0, CfHem)

                        If udtStyleText.HemShape = "Straight" Then

                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If

                        ' The kick pleat is positioned from the centre-front hem Y alone.
                        If udtStyle.FKickPleat Then
                            DrawFrontKickPleat(CfHem.Y)
                        End If

                    ' Closure 13 draws the same extension rectangle but always uses DrawHemline
                    ' for the hem, and it draws the allowance L whenever SeamAll is positive,
                    ' regardless of hem shape or treatment.
                    Case 13
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        DrawCF(dpP0, CfHem)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        DrawHemline(CfHem, dpP1)    'Jun2016

                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                        If udtSetting.SeamAll > 0 Then
                            'hemline seam
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll      'seam allowance for drop skirts
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CfHem.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If


                End Select
        End Select

        ' Shaped wraps also get a facing built from the waist point, the hem, the module's side
        ' hem and the extension width computed above.
        If udtStyleText.LStyle = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)

        ' GetLayer is called again for slot 1 on exit; iLayerNum and LayerColor are by-value here,
        ' so anything it writes into them stays local to this call.
        GetLayer(iLayerNum, LayerColor, 1)
    End Sub

    ''' <summary>
    ''' Computes the centre-front waist point for the styles that ask for it. X is always 0 and Y
    ''' starts at 0, and later Selects override earlier ones, so for garment types 3 and 16 the
    ''' length-specific rule wins over the first FinLength assignment. Garment types other than 3,
    ''' 16, 8 and 18 end with Y at FinLength for lengths 1–3 and 0 otherwise.
    ''' </summary>
    Private Sub GetDropSkirtCfWaistPt(ByRef CfWaistPt As Point2d)
        CfWaistPt.X = 0
        CfWaistPt.Y = 0
        Select Case udtStyle.ULength
            Case 1, 2, 3
                CfWaistPt.Y = udtSetting.FinLength
        End Select

        Select Case giGarmentType
            Case 3, 16
                Select Case udtStyle.ULength
                    Case 4
                        Select Case udtStyle.FWaistStyle
                            Case 1
                                ' Length 4 puts the waist at −(HipDepth − RaiseWaist), shifted by
                                ' CfWaistDepth according to the waist style. With HipDepth 8,
                                ' RaiseWaist 2 and CfWaistDepth 1, style 1 gives −6, style 2 gives
                                ' −5 and style 3 gives −7; any other style leaves Y at 0.
                                CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CfWaistDepth)
                            Case 3
                                CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CfWaistDepth)
                        End Select

                        ' Clamp: a zero or positive result, for example HipDepth 2 with RaiseWaist
                        ' 2, or a waist style that set nothing, becomes −0.5.
                        If CfWaistPt.Y >= 0 Then CfWaistPt.Y = -0.5

                    Case 3
                        CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                    ' Lengths 1 and 2 use the finished length, less the yoke depth when the lower
                    ' style is Yoked; FinLength 30 with LYokeDepth 4 gives 26.
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                CfWaistPt.Y = udtSetting.FinLength
                        End Select
                End Select

            ' Garment types 8 and 18 always subtract the yoke depth, whatever the length.
            Case 8, 18
                CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth

        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of GetDropSkirtCfWaistPt. X is fixed at −gdBodyWidth, the centre-back line.
    ''' Y is written only for garment types 3, 16, 8 and 18 with a handled length; otherwise it
    ''' keeps the value the caller passed in.
    ''' </summary>
    Private Sub GetDropSkirtCbWaistPt(ByRef CbWaistPt As Point2d)
        CbWaistPt.X = -gdBodyWidth
        Select Case giGarmentType
            Case 3, 16
                Select Case udtStyle.ULength
                    Case 1, 2
                        CbWaistPt.Y = udtSetting.FinLength
                    Case 3
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                End Select

                ' This second Select repeats the length 1–3 rules of the first and adds the Yoked
                ' and length 4 cases, so its result is the one that stands.
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                CbWaistPt.Y = udtSetting.FinLength
                        End Select
                    Case 3
                        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    ' Length 4 mirrors the front rule with CbWaistDepth: HipDepth 8, RaiseWaist 2
                    ' and CbWaistDepth 1 give −6, −5 or −7 for back waist styles 1, 2 and 3, and a
                    ' non-negative result is clamped to −0.5.
                    Case 4
                        Select Case udtStyle.BWaistStyle
                            Case 1
                                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case 2
                                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist - udtSetting.CbWaistDepth)
                            Case 3
                                CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist + udtSetting.CbWaistDepth)
                        End Select

                        If CbWaistPt.Y >= 0 Then CbWaistPt.Y = -0.5
                End Select

            Case 8, 18
                CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DropSkirtFrontSeams for skirts. Garment types 3 and 16 are handed to
    ''' DressDropSkirtBackSeams and return at once. Otherwise it always recomputes CbWaistPt, sets
    ''' both extensions to 0, and draws by lower closure code: a centre-back line with optional box
    ''' pleat, a plain seam with kick pleat and hem L, or a wrap centre-back line with optional
    ''' pleat.
    ''' </summary>
    Friend Sub DropSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d, iLayerNum As Integer, LayerColor As Color)
        If giGarmentType = 3 Or giGarmentType = 16 Then
            DressDropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)
            Exit Sub
        End If
        ' HemAllowance loaded here feeds the hem stubs; the extensions loaded here are reset to 0
        ' before anything is drawn.
        GetExtensions(FExtension, BExtension)
        GetHemAllowance(HemAllowance)

        ' Unlike the front helper, the back always recomputes the centre-back waist point here,
        ' writing through to the caller's CbWaistPt.
        GetDropSkirtCbWaistPt(CbWaistPt)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Dim PleatWidth As Double = udtSetting.PleatWidth

        ' With BExtension 0, the closure 4 hem allowance sits at CbHem.X − SeamAll; CbHem.X −40
        ' and SeamAll 0.625 give −40.625.
        FExtension = 0
        BExtension = 0
        Select Case udtStyle.LClosure
            Case 0, 1, 2, 5, 7, 8, 13, 14
                If udtStyle.CbBoxPleat Then
                    ' The back box pleat lies past centre back at X = −(gdBodyWidth + PleatWidth);
                    ' a body width of 40 and a pleat of 4 give −44. Its hem end drops CbExtension
                    ' further in Y.
                    dpP0.X = -(gdBodyWidth + PleatWidth)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + PleatWidth)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -(gdBodyWidth + PleatWidth)
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    dpP1.X = -(gdBodyWidth + PleatWidth)
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CbHem, dpP1)   'Option to cut off hemline
                    Else
                        DrawHemline(CbHem, dpP1)         'draw the hemline, adding seam allowance if necessary
                    End If

                End If

                ' Without a pleat, one- and three-gore styles and the default styles get a
                ' centre-back line with a place-on-fold label 0.5 inside centre back and 4 past
                ' the hem in +Y; two and four gores get a plain seam line.
                If udtStyle.CbBoxPleat = False Then
                    Select Case udtStyleText.LStyle
                        Case "Straight Gored", "Flared Gored"
                            Select Case udtStyle.NumGores
                                Case 1, 3
                                    DrawCB(CbWaistPt, CbHem)
                                    bReturnVal = gActiveCAD.Last(glEHandle0)
                                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)  'Mirror for half drawn sketches 
                                    'now add text to transform bottom of skirt back
                                    dpP0.X = -(gdBodyWidth - 0.5)
                                    dpP0.Y = CbHem.Y + 4
                                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                                Case 2, 4
                                    AddLineBP(CbWaistPt, CbHem)
                            End Select
                        Case Else
                            DrawCB(CbWaistPt, CbHem)
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)  'Mirror for half drawn sketches 
                            'now add text to transform bottom of skirt back
                            dpP0.X = -(gdBodyWidth - 0.5)
                            dpP0.Y = CbHem.Y + 4
                            DrawPlaceOnFoldText(dpP0, gdRAngle)

                    End Select
                End If

                ' Back hem allowance. The box pleat L takes HemWidth for its depth. The non-pleat
                ' stubs take SeamAll when there is a hemline treatment, and HemWidth or
                ' HemAllowance when there is none.
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.CbBoxPleat Then
                        'hemline seam here
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' For the pleat L, with body width 40, pleat 4, SeamAll 0.5,
                            ' CbExtension 1 and HemWidth 2, the vertical runs at X −44.5 down to 3
                            ' below the hem, then back to centre back.
                            dpP0.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth  'Jul2016.  Back hem less...modified
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth  'Jul2016
                            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Else
                        Select Case udtStyleText.LStyle
                            Case "Straight Gored", "Flared Gored"
                                Select Case udtStyle.NumGores
                                    Case 1, 3

                                        ' Centre-back tick SeamAll past the waist in +Y, drawn
                                        ' with DrawCB, followed by a vertical hem stub on the
                                        ' centre-back line.
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        DrawCB(CbWaistPt, dpP1)
                                        If udtStyle.HemlineTreatment > 0 Then
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)

                                        Else
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If

                                    Case 2, 4
                                        If udtStyle.HemlineTreatment > 0 Then
                                            ' Two and four gores move the hem stub out to
                                            ' CbWaistPt.X − SeamAll; without a treatment a
                                            ' horizontal line at HemWidth depth closes it back to
                                            ' centre back.
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)
                                        Else
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                            DrawHemlineSeam(dpP0, dpP1)
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y - udtSetting.HemWidth
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - udtSetting.HemWidth
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                End Select

                            Case Else
                                ' Train style 1 gets no centre-back tick or hem stub here; the
                                ' piece routines draw a cut-on train for that style instead.
                                If Not udtStyle.TrainStyle = 1 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    DrawCB(CbWaistPt, dpP1)
                                    If udtStyle.HemlineTreatment > 0 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                        DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If

                                End If
                        End Select

                    End If
                End If
            ' Closure 4 draws a plain centre-back seam, an optional kick pleat, and an L hem
            ' allowance outside centre back.
            Case 4
                AddLineBP(CbWaistPt, CbHem)      'back hemline
                If udtStyle.BKickPleat Then
                    DrawBackKickPleat(CbHem.Y)
                End If
                If udtSetting.SeamAll > 0 Then    'Aug2016
                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

            ' Wrap closures draw the centre-back line and, with a box pleat, a pleat panel
            ' PleatWidth beyond it. Without a pleat the allowance is a waist tick and a
            ' centre-back stub HemAllowance deep, both drawn with DrawCB.
            Case 3, 9, 10                 '10Oct2017
                'back wrap seams
                DrawCB(CbWaistPt, CbHem)
                If udtStyle.CbBoxPleat Then
                    dpP0.X = CbWaistPt.X - PleatWidth
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = CbHem.Y

                    AddLineBP(dpP0, dpP1)
                    dpP1.X = CbWaistPt.X - PleatWidth
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    dpP1.X = CbWaistPt.X - PleatWidth
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        DrawHemline(CbHem, dpP1)
                    End If
                End If

                If udtSetting.SeamAll > 0 Then
                    If udtStyle.CbBoxPleat Then

                        If udtStyleText.HemlineTreatment = "None" Then
                            dpP0.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Else
                        dpP1.X = CbWaistPt.X
                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawCB(CbWaistPt, dpP1)

                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawCB(CbHem, dpP1)

                    End If
                End If
        End Select


        ' GetLayer is called for back slot 2 on exit, mirroring the front helper's slot 1.
        GetLayer(iLayerNum, LayerColor, 2)
    End Sub

    ''' <summary>
    ''' Back seam helper for garment types 3 and 16. It recomputes CbWaistPt only for the four
    ''' styles the front helper also handles and re-derives the lower closure from the upper one. It
    ''' then draws by back closure code: 0 gives a centre-back line with optional box pleat, 1 a
    ''' plain seam with kick pleat, and 3 and 4 a wrap extension BExtension wide beyond centre back.
    ''' Unlike DropSkirtBackSeams it keeps the extensions GetExtensions returns.
    ''' </summary>
    Friend Sub DressDropSkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d, iLayerNum As Integer, LayerColor As Color)
        GetExtensions(FExtension, BExtension)
        GetHemAllowance(HemAllowance)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyleText.LStyle
            Case "Stepped Yoke", "W Overlay", "Side Pleats", "Side Train"
                GetDropSkirtCbWaistPt(CbWaistPt)
        End Select

        Dim PleatWidth As Double = udtSetting.PleatWidth
        ' This is the same upper-to-lower closure mapping as in the front helper; it changes
        ' shared udtStyle state, but the drawing below is chosen by BClosure.
        Select Case udtStyle.UClosure
            Case 10, 11
                udtStyle.LClosure = 4
            Case Else
                udtStyle.LClosure = udtStyle.UClosure
        End Select


        Select Case udtStyle.BClosure
            Case 0
                If udtStyle.CbBoxPleat Then
                    dpP0.X = -(gdBodyWidth + PleatWidth)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + PleatWidth)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = -(gdBodyWidth + PleatWidth)
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    dpP1.X = -(gdBodyWidth + PleatWidth)
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CbHem, dpP1)   'Option to cut off hemline
                    Else
                        DrawHemline(CbHem, dpP1)         'draw the hemline, adding seam allowance if necessary
                    End If

                End If

                ' This list also takes the plain Gored style, which the skirt-only back helper
                ' sends to its default branch.
                Select Case udtStyleText.LStyle
                    Case "Gored", "Straight Gored", "Flared Gored"
                        Select Case udtStyle.NumGores
                            Case 1, 3
                                DrawCB(CbWaistPt, CbHem)
                                ' Mirror data is added only when there is no box pleat; the fold
                                ' label is placed in both cases.
                                If udtStyle.CbBoxPleat = False Then
                                    bReturnVal = gActiveCAD.Last(glEHandle0)
                                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)  'Mirror for half drawn sketches 
                                End If

                                dpP0.X = -(gdBodyWidth - 0.5)
                                dpP0.Y = CbHem.Y + 4
                                DrawPlaceOnFoldText(dpP0, gdRAngle)

                            Case 2, 4
                                AddLineBP(CbWaistPt, CbHem)

                        End Select


                    Case Else
                        DrawCB(CbWaistPt, CbHem)
                        If udtStyle.CbBoxPleat = False Then
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)  'Mirror for half drawn sketches 
                        End If

                        dpP0.X = -(gdBodyWidth - 0.5)
                        dpP0.Y = CbHem.Y + 4
                        DrawPlaceOnFoldText(dpP0, gdRAngle)

                End Select

                ' This hem allowance follows the skirt helper, except that the box pleat L uses
                ' HemAllowance for its depth and the centre-back waist tick is drawn with
                ' DrawHemlineSeam.
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.CbBoxPleat Then
                        'hemline seam here
                        If udtStyleText.HemlineTreatment = "None" Then
                            dpP0.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)

                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            dpP1.X = -(gdBodyWidth + PleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If

                    Else
                        Select Case udtStyleText.LStyle
                            Case "Gored", "Straight Gored", "Flared Gored"
                                Select Case udtStyle.NumGores
                                    Case 1, 3
                                        'hemline seam
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                        DrawHemlineSeam(CbWaistPt, dpP1)
                                        If udtStyle.HemlineTreatment > 0 Then
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)

                                        Else
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If

                                    ' Two and four gores move the stub out to CbWaistPt.X −
                                    ' SeamAll; without a treatment a horizontal line at
                                    ' HemAllowance depth closes it back to centre back.
                                    Case 2, 4
                                        'hemline seam
                                        If udtStyle.HemlineTreatment > 0 Then 'Step turns of dress has Hemline Treatment of 4
                                            'hemline seam
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                            DrawHemlineSeam(dpP0, dpP1)
                                        Else
                                            'seam allowance
                                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP0.Y = CbHem.Y
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                            'hemline seam
                                            dpP0.X = CbWaistPt.X
                                            dpP0.Y = CbHem.Y - HemAllowance
                                            dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                                            dpP1.Y = CbHem.Y - HemAllowance
                                            DrawHemlineSeam(dpP0, dpP1)
                                        End If
                                End Select

                            Case Else
                                ' Train style 1 again skips the waist tick and hem stub.
                                If udtStyle.TrainStyle <> 1 Then
                                    dpP1.X = CbWaistPt.X
                                    dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                                    DrawHemlineSeam(CbWaistPt, dpP1)
                                    If udtStyle.HemlineTreatment > 0 Then
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                                        DrawHemlineSeam(dpP0, dpP1)
                                    Else
                                        dpP0.X = CbWaistPt.X
                                        dpP0.Y = CbHem.Y
                                        dpP1.X = CbWaistPt.X
                                        dpP1.Y = CbHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If

                                End If
                        End Select

                    End If
                End If
            ' Closure 1: with train style 1 neither the centre-back line nor the hem L is drawn,
            ' but the kick pleat is still drawn when requested.
            Case 1              'Straight Revealed Zipper"
                If udtStyle.TrainStyle <> 1 Then
                    AddLineBP(CbWaistPt, CbHem)
                End If
                If udtStyle.BKickPleat Then
                    DrawBackKickPleat(CbHem.Y)
                End If

                If udtStyle.TrainStyle <> 1 Then
                    If udtSetting.SeamAll > 0 Then    'Aug2016
                        dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CbHem.X
                        dpP0.Y = CbHem.Y - HemAllowance
                        dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                        dpP1.Y = CbHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            Case 3, 4
                'back wrap seams
                DrawCB(CbWaistPt, CbHem)
                ' The wrap extension is a vertical edge at −(gdBodyWidth + BExtension), a waist
                ' line back to centre back, and a hem line from the edge to CbHem drawn through
                ' DrawHemline. With body width 40 and BExtension 2 the edge is at X −42.
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbHem.X
                dpP1.Y = CbWaistPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                DrawHemline(dpP0, CbHem)
                ' The hem L sits at CbHem.X − BExtension − SeamAll, outside the extension edge:
                ' −40 − 2 − 0.5 = −42.5 for the example above.
                If udtSetting.SeamAll > 0 Then    'Aug2016
                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
        End Select

        GetLayer(iLayerNum, LayerColor, 2)

    End Sub

    ''' <summary>
    ''' Draws a straight front: a waist line from centre front to the side waist, a side seam
    ''' straight down or a side box pleat, and either a cut-on train or the chosen hem shape. The
    ''' hemline calculator must set CfHem and FSideHem before the seam helper draws from them, and
    ''' the seam helper may move CfWaistPt before the waist line is drawn from it.
    ''' </summary>
    Friend Sub DropSkirtStraightFront()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        ' The waist line starts at CfWaistPt as the seam helper left it.
        AddLineBP(CfWaistPt, FSideWaist)
        FilledRectangleMarking(FSideWaist)
        If udtStyle.SsBoxPleat Then
            DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            AddLineBP(FSideWaist, FSideHem)   'Feb2018
        End If

        ' Train style 1 replaces the hem shape with a cut-on train between the centre-front hem
        ' and the side hem.
        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainStraightFront(CfHem, FSideHem)
            Case Else
                SkirtFrontHemShapes(CfHem, FSideHem)
        End Select

        ' The label sits 4 left of centre front and 4 lower in Y than the waist; DrawText reads
        ' gsPieceName, so the name is set just before it.
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        DrawText(dpP0, ID_BFGRAINLINE)

        ' Seam outline for the piece identified by ID_BFGRAINLINE; the straight and flared pieces
        ' pass True as the last argument, while the gathered and gored ones pass False.
        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BFGRAINLINE, colLFront, True)
        End If

        ' Only garment type 16 separates the front here, shifting it by −3 in Y; other types leave
        ' it where it was drawn.
        If giGarmentType = 16 Then
            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(ID_BFGRAINLINE, dpP0)  'Separates the pieces including their seam allowances
        End If
    End Sub

    ''' <summary>
    ''' Back counterpart of the straight front. Draped yokes put the hip marking at centre back and
    ''' flag it so it is not copied. The piece is always separated with the offset from
    ''' GetSeparatePiecesBackOffset, and outside the Yoked branch garment type 16 forces that
    ''' offset's Y to −3.
    ''' </summary>
    Friend Sub DropSkirtStraightBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        AddLineBP(CbWaistPt, BSideWaist)

        Select Case udtStyleText.LStyle
            Case "Yoked"
                Select Case udtStyleText.LYoke
                    Case "Draped"
                        FilledRectangleMarking(CbWaistPt)
                        ' Last fetches the marking just drawn so it can be flagged.
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)  'DoNotCopy for half drawn sketches' white lines
                    Case Else
                        FilledRectangleMarking(BSideWaist)
                End Select
            Case Else
                FilledRectangleMarking(BSideWaist)
        End Select

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)   'Feb2018
        End If

        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select


        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BBGRAINLINE, colLBack, True)
        End If

        ' The piece name depends on the yoke: a draped yoke names the piece as a draped left back.
        Select Case udtStyleText.LStyle
            Case "Yoked"
                Select Case udtStyleText.LYoke
                    Case "Draped"
                        gsPieceName = "Draped Left Back"
                    Case Else
                        gsPieceName = "Skirt Back"
                End Select
                dpP0.X = -(gdBodyWidth - 2)
                dpP0.Y = CbWaistPt.Y - 4
                DrawText(dpP0, ID_BBGRAINLINE)

                ' Yoked backs use the back offset unchanged, for every garment type.
                GetSeparatePiecesBackOffset(dpP0)
                SeparatePieces(ID_BBGRAINLINE, dpP0)
            Case Else
                gsPieceName = "Skirt Back"
                dpP0.X = -(gdBodyWidth - 2)
                dpP0.Y = CbWaistPt.Y - 4
                DrawText(dpP0, ID_BBGRAINLINE)

                GetSeparatePiecesBackOffset(dpP0)
                If giGarmentType = 16 Then
                    dpP0.Y = -3
                End If
                SeparatePieces(ID_BBGRAINLINE, dpP0)  'Separates the pieces including their seam allowances

        End Select

    End Sub

    ''' <summary>
    ''' Draws a flared front. The side seam is rotated about a pivot so its hem end swings by the
    ''' flare, and then a curved hem runs from the centre-front hem through a point 3 toward the
    ''' side to the new side hem. The arc length plus gdFHemlineExt is stored in gdFHemline.
    ''' </summary>
    Friend Sub DropSkirtFlaredFront()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        AddLineBP(CfWaistPt, FSideWaist)
        FilledRectangleMarking(FSideWaist)

        'Locate the side hem of skirt when flared...Apr2012
        dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)

        ' FlareDepth 0 pivots at the side waist. Otherwise the pivot is FlareDepth lower in Y and
        ' a straight segment is drawn down to it; a side waist Y of −6 with FlareDepth 4 puts the
        ' pivot at −10. LinePt keeps the pivot-to-hem length and writes the swung point back into
        ' FSideHem. The front turns by −dAngle and the back by +dAngle, because their side seams
        ' lie on opposite sides of their centre lines.
        If udtSetting.FlareDepth = 0 Then
            FSidePivot.X = FSideWaist.X
            FSidePivot.Y = FSideWaist.Y
            LegLength = LINELENGTH(FSidePivot, FSideHem)
            LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSidePivot, FSideHem)   'Aug2016
        Else
            FSidePivot.X = FSideWaist.X
            FSidePivot.Y = FSideWaist.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(FSidePivot, FSideHem)
            LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
            AddLineBP(FSideWaist, FSidePivot)   'Aug2016
            AddLineBP(FSidePivot, FSideHem)   'Aug2016
        End If

        ' The hem curve's middle point is 3 toward the side from the centre-front hem, at the hem
        ' Y.
        dpP1.X = CfHem.X - 3
        dpP1.Y = CfHem.Y
        DrawHemlineCurve(CfHem, dpP1, FSideHem)

        ' gdFHemline is replaced, not added to: the curve's arc length plus any extension stored
        ' by the seam helper, for example 20 + 2.5 = 22.5 for a wrap.
        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

        ' For the side seam hem allowance, P0 and P1 are placed SeamAll along the seam from the
        ' pivot and from the hem, each turned by gdRAngle. P0 is then re-placed from P1 along the
        ' P1–P0 line using −HemWidth, and P2 from FSideHem along the seam using −HemWidth. The
        ' curve through P2, a point 3 along and centre front, all at HemWidth depth, is the
        ' turned-up hem line.
        If udtSetting.SeamAll > 0 Then

            Locate(FSidePivot, FSideHem, udtSetting.SeamAll, P0)
            LinePt(FSidePivot, P0, udtSetting.SeamAll, -gdRAngle, P0)

            Locate(FSideHem, FSidePivot, udtSetting.SeamAll, P1)
            LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, P1)

            Locate(P1, P0, -udtSetting.HemWidth, P0)
            Locate(FSideHem, FSidePivot, -udtSetting.HemWidth, P2)

            DrawHemlineSeam(P0, P1)
            dpP2.X = CfHem.X
            dpP2.Y = CfHem.Y - udtSetting.HemWidth
            dpP1.X = CfHem.X - 3
            dpP1.Y = CfHem.Y - udtSetting.HemWidth
            DrawHemlineSeamCurve(P2, dpP1, dpP2)
            DrawHemlineSeam(P2, P0)

        End If

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, ID_BFGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BFGRAINLINE, colLFront, True)
        End If

        If giGarmentType = 16 Then
            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(ID_BFGRAINLINE, dpP0)  'Separates the pieces including their seam allowances
        End If
    End Sub

    ''' <summary>
    ''' Back counterpart of the flared front. It uses the same pivot logic with +dAngle and a hem
    ''' curve whose middle point is 3 toward the side from centre back, and it sets gdBHemline from
    ''' the arc length plus gdBHemlineExt.
    ''' </summary>
    Friend Sub DropSkirtFlaredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)

        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)
        AddLineBP(CbWaistPt, BSideWaist)
        FilledRectangleMarking(BSideWaist)

        'Locate the side hem of skirt when flared...Apr2012
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)   'Aug2016
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSideWaist, BSidePivot)   'Aug2016
            AddLineBP(BSidePivot, BSideHem)   'Aug2016
        End If

        dpP1.X = CbHem.X + 3
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)     'Jun2017
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt     'Jun2017



        If udtSetting.SeamAll > 0 Then

            Locate(BSidePivot, BSideHem, udtSetting.SeamAll, P0)
            ' The gdRAngle turns use the opposite signs to the front version.
            LinePt(BSidePivot, P0, udtSetting.SeamAll, gdRAngle, P0)

            Locate(BSideHem, BSidePivot, udtSetting.SeamAll, P1)
            LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, P1)

            Locate(P1, P0, -udtSetting.HemWidth, P0)
            Locate(BSideHem, BSidePivot, -udtSetting.HemWidth, P2)
            DrawHemlineSeam(P0, P1)

            dpP2.X = CbHem.X
            dpP2.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = CbHem.X + 3
            dpP1.Y = CbHem.Y - udtSetting.HemWidth
            DrawHemlineSeamCurve(P2, dpP1, dpP2)        'Jun2017
            DrawHemlineSeam(P2, P0)

        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BBGRAINLINE, colLBack, True)
        End If

        ' The back is always separated; garment type 16 forces the offset's Y to −3.
        GetSeparatePiecesBackOffset(dpP0)
        If giGarmentType = 16 Then
            dpP0.Y = -3
        End If
        SeparatePieces(ID_BBGRAINLINE, dpP0)  'Separates the pieces including their seam allowances

    End Sub

    ''' <summary>
    ''' Draws a gathered front rectangle SkirtGathers times the front hip width wide. The hemline
    ''' and seam helpers run first with the ungathered side points, and only then are the side waist
    ''' and side hem moved out, so the centre-front edge does not depend on the gathering.
    ''' </summary>
    Friend Sub DropSkirtGatheredFront()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        '20Dec2013
        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
        ' Front width is SkirtGathers × FHip from centre front; for example, SkirtGathers 2 and
        ' FHip 10 put the side at X −20. Only X is set here. Its Y is the one GetDropFrontWaistHip
        ' set.
        FSideHem.X = -(udtSetting.SkirtGathers * FHip)

        AddLineBP(FSideWaist, CfWaistPt)
        FilledRectangleMarking(FSideWaist)

        ' Straight side line at the gathered width; no flare or side box pleat applies here.
        AddLineBP(FSideWaist, FSideHem)                  'Add side line of gathered skirt

        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainStraightFront(CfHem, FSideHem)
            Case Else
                SkirtFrontHemShapes(CfHem, FSideHem)
        End Select
        ' The label is placed 2 past the side hem in +Y.
        dpP0.X = -4
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, ID_BFGRAINLINE)

        ' AddSeams is called with False here, where the straight and flared pieces pass True.
        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BFGRAINLINE, colLFront, False)
        End If

        If giGarmentType = 16 Then
            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(ID_BFGRAINLINE, dpP0)  'Separates the pieces including their seam allowances
        End If

    End Sub

    ''' <summary>
    ''' Gathered back: the side sits SkirtGathers × BHip from centre back. With gdBodyWidth 40,
    ''' SkirtGathers 2 and BHip 9 the side is at −(40 − 18) = −22, which is 18 from the centre-back
    ''' line at −40. BSideHem.Y is also reset to CbHem.Y so the side line ends level with centre
    ''' back.
    ''' </summary>
    Friend Sub DropSkirtGatheredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
        BSideHem.Y = CbHem.Y
        AddLineBP(BSideWaist, CbWaistPt)
        FilledRectangleMarking(BSideWaist)
        AddLineBP(BSideWaist, BSideHem)  'Back Skirt Side Gathered Cloth.

        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BBGRAINLINE, colLBack, False)
        End If

        ' The separation offset grows with the gathered width: 2 × 9 × 1.5 = 27, so the piece
        ' moves to X −27, and garment type 16 also shifts it by −3 in Y.
        dpP0.X = -(udtSetting.SkirtGathers * BHip * 1.5)
        dpP0.Y = 0
        If giGarmentType = 16 Then
            dpP0.Y = -3
        End If
        SeparatePieces(ID_BBGRAINLINE, dpP0)  'Separates the pieces including their seam allowances

    End Sub

    ''' <summary>
    ''' Draws a gored front split at one dart point into a centre panel and a side panel on separate
    ''' layers. The centre panel runs from centre front to the dart and down to FCenterHem; the side
    ''' panel runs from the same dart to the side waist. The princess hem-shape routine draws the
    ''' hems and panel seams for both, and then each piece is labeled, seamed and separated.
    ''' </summary>
    Friend Sub DropSkirtGoredFront()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

        ' Slanted waist styles place the dart DartPtHorz along the waist line from centre front;
        ' otherwise it is at X −DartPtHorz on the centre-front waist Y. Both dart points are the
        ' same, so the two panels meet at one point.
        If udtStyle.FWaistStyle > 1 Then
            Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistRightDart.X = -udtSetting.DartPtHorz
            WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = -udtSetting.DartPtHorz
            WaistLeftDart.Y = CfWaistPt.Y
        End If
        ' The centre panel's hem point lies straight below the dart at the centre-front hem Y.
        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y

        AddLineBP(dpP0, WaistRightDart)
        FilledCircleMarking(WaistRightDart)

        '4Oct2014
        GetLayer(iLayerNum, colLayerColor, 7)

        ' These lines are drawn after the switch to slot 7, so they belong to the side panel
        ' rather than the centre panel.
        AddLineBP(WaistLeftDart, FSideWaist)  'Panel.
        FilledRectangleMarking(FSideWaist)     'Rectangle 4x3 at the FSideWaist
        FilledCircleMarking(WaistLeftDart)       'Darts.

        'This is DrawSideFrontHemShapes...Tendril on the side skirt front and back for princess skirt
        If udtStyle.SsBoxPleat Then
            DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            '28Nov2013 - 3:39 PM
            AddLineBP(FSideWaist, FSideHem)
        End If

        ' Both branches draw the princess hem shapes; train style 1 draws a cut-on train first.
        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
            Case Else
                SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, WaistRightDart, FSideHip, FSideHem)
        End Select

        dpP0.X = -2
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Front"  'the skirt panel and center panel pieces are named ok.
        DrawText(dpP0, ID_BFGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BFGRAINLINE, colLFront, False)
        End If

        ' The side panel label sits 1 to the right of the side hip.
        dpP0.X = FSideHip.X + 1
        dpP0.Y = FSideHem.Y + 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, ID_BSFGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BSFGRAINLINE, colLSFront, False)
        End If

        ' The side front is always separated by the front offset; the centre front moves only for
        ' garment type 16.
        GetSeparatePiecesFrontOffset(dpP0)
        If giGarmentType = 16 Then
            dpP0.Y = -3
        End If
        SeparatePieces(ID_BSFGRAINLINE, dpP0)  'Separates the pieces including their seam allowances

        If giGarmentType = 16 Then
            dpP0.X = 0
            dpP0.Y = -3
            SeparatePieces(ID_BFGRAINLINE, dpP0)  'Separates the pieces including their seam allowances
        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of the gored front. The dart is BTorsoDartPosition from centre back, the
    ''' centre-back panel lies between −gdBodyWidth and the dart, and the side back panel is drawn
    ''' on slot 8. Both pieces are separated, the centre back 3 further in −X than the side back.
    ''' </summary>
    Friend Sub DropSkirtGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        ' Slanted back waists place the dart along the waist line from CbWaistPt; otherwise it is
        ' at −(gdBodyWidth − BTorsoDartPosition), for example −(40 − 3) = −37.
        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        ' BCenterHem is straight below the dart at the centre-back hem Y.
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y

        AddLineBP(dpP0, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)

        'Panel
        GetLayer(iLayerNum, colLayerColor, 8)

        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)

        'This is DrawSideBackHemShapes...Tendril on the side skirt front and back for princess skirt
        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BSideHem)   'Feb2018
        End If

        Select Case udtStyle.TrainStyle
            Case 1
                CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
                SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
            Case Else
                SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, WaistLeftDart, BSideHip, BSideHem)
        End Select


        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BBGRAINLINE, colLBack, False)
            AddSeams(ID_BSBGRAINLINE, colLSBack, False)
        End If

        'Group 3...back skirt
        dpP0.X = WaistRightDart.X + 2
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"  'the side back panel piece is skirt ok in the drawing
        DrawText(dpP0, ID_BSBGRAINLINE)

        '14Oct2013
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        GetSeparatePiecesBackOffset(dpP0)
        If giGarmentType = 16 Then
            dpP0.Y = -3
        End If
        SeparatePieces(ID_BSBGRAINLINE, dpP0)
        ' The centre back is offset 3 less in X than the side back, with Y reset to 0, or to −3
        ' for garment type 16.
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        If giGarmentType = 16 Then
            dpP0.Y = -3
        End If
        SeparatePieces(ID_BBGRAINLINE, dpP0)

    End Sub

    ''' <summary>
    ''' Flared version of the gored front. The two edges that start at the dart point are swung by
    ''' the same half-flare angle in opposite directions, the side seam swings like the centre panel
    ''' edge, and two straight hem lines are drawn. gdFHemline collects both hem lengths plus
    ''' gdFHemlineExt. Any exception is reported through GeneralError with this method's name.
    ''' </summary>
    Friend Sub DropSkirtFlaredGoredFront()
        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetHip(FHip, BHip)
            GetDropFrontWaistHip(FSideWaist, FSideHip)
            CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
            DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

            If udtStyle.FWaistStyle > 1 Then
                Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                WaistLeftDart.X = WaistRightDart.X
                WaistLeftDart.Y = WaistRightDart.Y
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                WaistLeftDart.X = -udtSetting.DartPtHorz
                WaistLeftDart.Y = CfWaistPt.Y
            End If
            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y

            ' Half of HemFlare is turned into an angle on the dart-to-hem line. Both panel edges
            ' meeting at the dart use it: the centre edge with −dAngle and the side panel edge
            ' with +dAngle.
            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)
            AddLineBP(CfWaistPt, WaistRightDart)
            FilledCircleMarking(WaistRightDart)

            ' The centre panel edge pivots at the dart when FlareDepth is 0 and FlareDepth lower
            ' otherwise; CenterPivot keeps that point for the side seam further down.
            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem) '31Jan2015
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem) '1Feb2015
            End If

            DrawHemline(CfHem, FCenterHem)
            ' gdFHemline starts with the centre panel's straight hem length; the side panel's hem
            ' is added further down.
            gdFHemline = LINELENGTH(CfHem, FCenterHem)

            '4Oct2014
            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(WaistLeftDart, FSideWaist)    'Skirt Panel.

            FilledRectangleMarking(FSideWaist)      'Rectangle 4x3 at the FSideWaist
            FilledCircleMarking(WaistLeftDart)

            ' Target for the side panel's dart edge: straight below WaistLeftDart at the
            ' centre-front hem Y, then swung by +dAngle into SideFrontHem.
            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistLeftDart, SideFrontHem)  '31Jan2015
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem)   '1Feb2015
            End If

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)  '31Jan2015
            Else
                FSidePivot.X = FSideWaist.X
                ' With FlareDepth set, the side seam pivot takes CenterPivot.Y rather than its own
                ' waist Y less FlareDepth, so the side seam turns at the same height as the centre
                ' panel edge even when the side waist sits at another Y.
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)   '1Feb2015
            End If

            DrawHemline(FSideHem, SideFrontHem)
            ' Running hem total: centre panel hem plus side panel hem plus gdFHemlineExt, for
            ' example 6 + 5 + 0 = 11.
            gdFHemline = gdFHemline + LINELENGTH(FSideHem, SideFrontHem) + gdFHemlineExt

            ' With a seam allowance, the flared gored hemline routine gets every corner of both
            ' panels before AddSeams builds each outline.
            If udtSetting.SeamAll > 0 Then
                DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FSideHip, FCenterHem, SideFrontHem, FSideHem)
                AddSeams(ID_BFGRAINLINE, colLFront, True)
                AddSeams(ID_BSFGRAINLINE, colLSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, ID_BFGRAINLINE)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHem.Y + 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, ID_BSFGRAINLINE)

            ' Only the side front is separated, with the offset's Y forced to 0.
            GetSeparatePiecesFrontOffset(dpP0)
            dpP0.Y = 0
            SeparatePieces(ID_BSFGRAINLINE, dpP0)

        Catch ex As Exception
            ' The method name is taken by reflection for the error report.
            Dim eMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(eMethod, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the flared gored front. The centre-back panel edge swings by +dAngle,
    ''' the side back panel's dart edge by −dAngle and the side seam by +dAngle, with CenterPivot.Y
    ''' shared when FlareDepth is set. gdHemLength holds the centre panel hem length and is added
    ''' into gdBHemline.
    ''' </summary>
    Friend Sub DropSkirtFlaredGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)
        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistRightDart)
            WaistLeftDart.X = WaistRightDart.X
            WaistLeftDart.Y = WaistRightDart.Y
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = CbHem.Y

        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
        AddLineBP(CbWaistPt, WaistLeftDart)
        FilledCircleMarking(WaistLeftDart)

        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X      'Apr2018
            CenterPivot.Y = WaistLeftDart.Y      'Apr2018
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart)      '31Jan2015
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)  '1Feb2015
            AddLineBP(BCenterHem, CenterPivot)   '1Feb2015
        End If

        DrawHemline(CbHem, BCenterHem)
        ' gdHemLength is a shared global; it is read back below when gdBHemline is summed.
        gdHemLength = LINELENGTH(CbHem, BCenterHem)


        'Panel
        GetLayer(iLayerNum, colLayerColor, 8)

        SideBackHem.X = WaistRightDart.X
        SideBackHem.Y = CbHem.Y

        AddLineBP(WaistRightDart, BSideWaist)
        FilledRectangleMarking(BSideWaist)
        FilledCircleMarking(WaistRightDart)

        '***Pivot here for side flared.***
        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X   'Apr2018
            BSidePivot.Y = WaistRightDart.Y    'Apr2018
            LegLength = LINELENGTH(WaistRightDart, SideBackHem)
            LinePt(WaistRightDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistRightDart, SideBackHem)   '31Jan2015
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)  '1Feb2015
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem)   '1Feb2015
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)      '11Feb2015
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)   '1Feb2015
        End If

        DrawHemline(BSideHem, SideBackHem)
        ' Back hem total: side panel hem plus centre panel hem plus gdBHemlineExt.
        gdBHemline = LINELENGTH(BSideHem, SideBackHem) + gdHemLength + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then
            DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, BSideHip, BCenterHem, SideBackHem, BSideHem)
            AddSeams(ID_BBGRAINLINE, colLBack, True)
            AddSeams(ID_BSBGRAINLINE, colLSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, ID_BSBGRAINLINE)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BSideHem.Y + 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(ID_BSBGRAINLINE, dpP0)

        ' The centre back is separated 5 further in −X than the side back, keeping the same Y.
        dpP0.X = dpP0.X - 5
        SeparatePieces(ID_BBGRAINLINE, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a tiered front as up to five rectangles. Tier one spans from the waist to the mid hem
    ''' and is SkirtGathers × FHip wide; each later tier n spans the mid hem to the hem and is
    ''' SkirtGathers × n × FHip wide. Tiers one to three are always drawn, tier four only for two or
    ''' three tiers, and tier five only for three. It sets its own waist and hem points and calls
    ''' neither the seam helpers nor the hemline calculator.
    ''' </summary>
    Friend Sub DropSkirtTieredFront()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        CfWaistPt.X = 0
        Select Case giGarmentType

            ' Only garment types 3 and 8 set the points here; each length case fills the same
            ' fields with its own formulas.
            Case 3   '10Oct2017
                Select Case udtStyle.ULength
                    Case 3
                        ' Lengths 3 and 4 put the hem at −FinLength and the waist at −(HipDepth −
                        ' RaiseWaist). Tier one's height is |d + |d|/k|, where d is hem Y minus
                        ' waist Y and k is 2, 1.5 or 1.3455 for one, two or three tiers. With
                        ' FinLength 30, HipDepth 8 and RaiseWaist 0, d is −22: one tier gives |−22
                        ' + 11| = 11, so the mid hem is at −19, and two tiers give about 7.33, so
                        ' the mid hem is near −15.33.
                        FrontFinLength = -udtSetting.FinLength
                        CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                        FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Abs(FrontFinLength - FSideWaist.Y + Abs(((FrontFinLength - FSideWaist.Y) / 2)))

                            Case 2
                                LegLength = Abs(FrontFinLength - FSideWaist.Y + Abs(((FrontFinLength - FSideWaist.Y) / 1.5)))
                            Case 3
                                LegLength = Abs(FrontFinLength - FSideWaist.Y + Abs(((FrontFinLength - FSideWaist.Y) / 1.3455)))

                        End Select
                        ' Hem and mid points take X 0 at centre front and the tier-one gathered
                        ' width at the side.
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength    'Jun2017
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y - LegLength
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FrontFinLength   'Jun2017
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y - LegLength
                    Case 4
                        FrontFinLength = -udtSetting.FinLength
                        CfWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)  '10Oct2017
                        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                        FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Abs(FrontFinLength - FSideWaist.Y + Abs(((FrontFinLength - FSideWaist.Y) / 2)))
                            Case 2
                                LegLength = Abs(FrontFinLength - FSideWaist.Y + Abs(((FrontFinLength - FSideWaist.Y) / 1.5)))
                            Case 3
                                LegLength = Abs(FrontFinLength - FSideWaist.Y + Abs(((FrontFinLength - FSideWaist.Y) / 1.3455)))
                        End Select
                        CfHem.X = 0
                        CfHem.Y = FrontFinLength    'Jun2016
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y - LegLength
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FrontFinLength    'Jun2016
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y - LegLength
                    ' Lengths 1 and 2 put the waist at FinLength − LYokeDepth and the hem at that
                    ' same Y; the mid hem is that Y divided by 2, 1.5 or 1.343. FinLength 30 with
                    ' LYokeDepth 4 puts the waist at 26 and, for one tier, the mid hem at 13.
                    Case 1, 2
                        FrontFinLength = 0
                        CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth  'ul, all lengths, 15dec14

                        FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                        FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth  'ul, all lengths, 15dec14
                        Select Case udtStyle.NumTiers
                            Case 1
                                CfHem.X = 0
                                CfHem.Y = FSideWaist.Y
                                CfMidHem.X = 0
                                CfMidHem.Y = FSideWaist.Y / 2
                                FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FSideHem.Y = FSideWaist.Y
                                FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FMidSideHem.Y = FSideWaist.Y / 2
                            Case 2
                                CfHem.X = 0
                                CfHem.Y = FSideWaist.Y
                                CfMidHem.X = 0
                                CfMidHem.Y = (FSideWaist.Y / 1.5)
                                FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FSideHem.Y = FSideWaist.Y
                                FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FMidSideHem.Y = FSideWaist.Y / 1.5
                            Case 3
                                CfHem.X = 0
                                CfHem.Y = FSideWaist.Y
                                CfMidHem.X = 0
                                CfMidHem.Y = FSideWaist.Y / 1.343  '15May2010  (1.343 from Tiered Dresses program mods)
                                FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FSideHem.Y = FSideWaist.Y
                                FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                                FMidSideHem.Y = FSideWaist.Y / 1.343  '15May2010  (1.343 from Tiered Dresses program mods)
                        End Select
                End Select
            ' Garment type 8 follows the length 1 and 2 rule, with divisor 1.346 for three tiers.
            Case 8
                FrontFinLength = 0
                CfWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                FSideWaist.X = -(udtSetting.SkirtGathers * FHip)
                FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth

                Select Case udtStyle.NumTiers
                    Case 1
                        CfHem.X = 0
                        CfHem.Y = FSideWaist.Y
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y / 2
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FSideWaist.Y
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y / 2
                    Case 2
                        CfHem.X = 0
                        CfHem.Y = FSideWaist.Y
                        CfMidHem.X = 0
                        CfMidHem.Y = (FSideWaist.Y / 1.5)
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FSideWaist.Y
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y / 1.5
                    Case 3
                        CfHem.X = 0
                        CfHem.Y = FSideWaist.Y
                        CfMidHem.X = 0
                        CfMidHem.Y = FSideWaist.Y / 1.346
                        FSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FSideHem.Y = FSideWaist.Y
                        FMidSideHem.X = -(udtSetting.SkirtGathers * FHip)
                        FMidSideHem.Y = FSideWaist.Y / 1.346
                End Select
        End Select
        ' Tier one rectangle: centre front, waist, side, and the mid-hem line.
        AddLineBP(CfWaistPt, CfMidHem)
        AddLineBP(FSideWaist, CfWaistPt)
        AddLineBP(FSideWaist, FMidSideHem)
        AddLineBP(CfMidHem, FMidSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Tier One"
        DrawText(dpP0, ID_BFGRAINLINE)

        '26Dec2013
        GetLayer(iLayerNum, colLayerColor, 7)
        ' Tier two keeps the centre-front edge from mid hem to hem and moves the side out to twice
        ' the gathered width. With SkirtGathers 2 and FHip 10 the side is at −40, then −60, −80
        ' and −100 for tiers three to five.
        FSideHem.X = -(udtSetting.SkirtGathers * 2 * FHip)
        FMidSideHem.X = -(udtSetting.SkirtGathers * 2 * FHip)
        AddLineBP(CfMidHem, CfHem)
        AddLineBP(CfMidHem, FMidSideHem)
        AddLineBP(FMidSideHem, FSideHem)
        AddLineBP(CfHem, FSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(ID_BSFGRAINLINE, colLSFront, False)
        End If
        dpP0.X = -4
        dpP0.Y = CfHem.Y - 2
        gsPieceName = "Tier Two"
        DrawText(dpP0, ID_BSFGRAINLINE)
        dpP0.X = 0
        dpP0.Y = -15
        ' Each lower tier is separated a further −15 in Y: −15, −30, −45 and −60.
        SeparatePieces(ID_BSFGRAINLINE, dpP0)


        '26Dec2013
        GetLayer(iLayerNum, colLayerColor, 5)
        FSideHem.X = -(udtSetting.SkirtGathers * 3 * FHip)
        FMidSideHem.X = -(udtSetting.SkirtGathers * 3 * FHip)
        AddLineBP(CfMidHem, CfHem)
        AddLineBP(CfMidHem, FMidSideHem)
        AddLineBP(FMidSideHem, FSideHem)
        AddLineBP(CfHem, FSideHem)
        dpP0.X = -4
        dpP0.Y = CfHem.Y - 2
        gsPieceName = "Tier Three"
        DrawText(dpP0, ID_BSSFGRAINLINE)
        If udtSetting.SeamAll > 0 Then
            AddSeams(ID_BSSFGRAINLINE, colLSSFront, False)
        End If
        dpP0.X = 0
        dpP0.Y = -30
        SeparatePieces(ID_BSSFGRAINLINE, dpP0)

        If udtStyle.NumTiers = 2 Or udtStyle.NumTiers = 3 Then

            ' Tier four goes on layer 101 with the upper centre-front color, set directly rather
            ' than through GetLayer.
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            FSideHem.X = -(udtSetting.SkirtGathers * 4 * FHip)
            FMidSideHem.X = -(udtSetting.SkirtGathers * 4 * FHip)
            AddLineBP(CfMidHem, CfHem)
            AddLineBP(CfMidHem, FMidSideHem)
            AddLineBP(FMidSideHem, FSideHem)
            AddLineBP(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then
                AddSeams(ID_UCFGRAINLINE, colUCFront, False)
            End If
            dpP0.X = -4
            dpP0.Y = CfHem.Y - 2
            gsPieceName = "Tier Four"
            DrawText(dpP0, ID_UCFGRAINLINE)
            dpP0.X = 0
            dpP0.Y = -45
            SeparatePieces(ID_UCFGRAINLINE, dpP0)

        End If

        If udtStyle.NumTiers = 3 Then
            GetLayer(iLayerNum, colLayerColor, 3)

            FSideHem.X = -(udtSetting.SkirtGathers * 5 * FHip)
            FMidSideHem.X = -(udtSetting.SkirtGathers * 5 * FHip)
            AddLineBP(CfMidHem, CfHem)
            AddLineBP(CfMidHem, FMidSideHem)
            AddLineBP(FMidSideHem, FSideHem)
            AddLineBP(CfHem, FSideHem)
            If udtSetting.SeamAll > 0 Then
                AddSeams(ID_LCFGRAINLINE, colLCFront, False)
            End If
            dpP0.X = -4
            dpP0.Y = CfHem.Y - 2
            gsPieceName = "Tier Five"
            DrawText(dpP0, ID_LCFGRAINLINE)
            dpP0.X = 0
            dpP0.Y = -60
            SeparatePieces(ID_LCFGRAINLINE, dpP0)

        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of the tiered front, measured from centre back at −gdBodyWidth, so tier n's
    ''' side sits at −(gdBodyWidth − SkirtGathers × n × BHip). Tier one is moved by −(SkirtGathers ×
    ''' 1.5 × BHip × 2) in X; tier n from two on is moved by −(SkirtGathers × n × BHip × 2) in X and
    ''' by the same −15 Y steps as the front.
    ''' </summary>
    Friend Sub DropSkirtTieredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)

        Select Case giGarmentType
            'New Tiered Dresses codes here...13May2010
            Case 3
                Select Case udtStyle.ULength


                    Case 3
                        BackFinLength = -udtSetting.FinLength
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)  '10Oct2017
                        ' Back side at the tier-one gathered width: gdBodyWidth 40, SkirtGathers 2
                        ' and BHip 9 give −(40 − 18) = −22. LegLength uses the front formula, with
                        ' divisor 1.343 for three tiers.
                        BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Abs(BackFinLength - BSideWaist.Y + Abs(((BackFinLength - BSideWaist.Y) / 2)))
                            Case 2
                                LegLength = Abs(BackFinLength - BSideWaist.Y + Abs(((BackFinLength - BSideWaist.Y) / 1.5)))
                            Case 3
                                LegLength = Abs(BackFinLength - BSideWaist.Y + Abs(((BackFinLength - BSideWaist.Y) / 1.343)))
                        End Select

                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength    'Jun2016
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y - LegLength
                        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideHem.Y = BackFinLength    'Jun2016
                        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BMidSideHem.Y = BSideWaist.Y - LegLength
                    Case 4
                        BackFinLength = -udtSetting.FinLength
                        CbWaistPt.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)

                        Select Case udtStyle.NumTiers
                            Case 1
                                LegLength = Abs(BackFinLength - BSideWaist.Y + Abs(((BackFinLength - BSideWaist.Y) / 2)))
                            Case 2
                                LegLength = Abs(BackFinLength - BSideWaist.Y + Abs(((BackFinLength - BSideWaist.Y) / 1.5)))
                            Case 3
                                LegLength = Abs(BackFinLength - BSideWaist.Y + Abs(((BackFinLength - BSideWaist.Y) / 1.343)))
                        End Select

                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BackFinLength    'Jun2016
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y - LegLength
                        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideHem.Y = BackFinLength    'Jun2016
                        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BMidSideHem.Y = BSideWaist.Y - LegLength
                    Case 1, 2
                        BackFinLength = 0
                        CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                        BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                        Select Case udtStyle.NumTiers
                            Case 1
                                CbWaistPt.X = -gdBodyWidth
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BSideWaist.Y
                                CBMidHem.X = -gdBodyWidth
                                CBMidHem.Y = BSideWaist.Y / 2
                                BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                                BSideHem.Y = BSideWaist.Y
                                BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                                BMidSideHem.Y = BSideWaist.Y / 2
                            Case 2
                                CbWaistPt.X = -gdBodyWidth
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BSideWaist.Y
                                CBMidHem.X = -gdBodyWidth
                                CBMidHem.Y = (BSideWaist.Y / 1.5)
                                BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                                BSideHem.Y = BSideWaist.Y
                                BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                                BMidSideHem.Y = BSideWaist.Y / 1.5
                            Case 3
                                CbWaistPt.X = -gdBodyWidth
                                CbHem.X = -gdBodyWidth
                                CbHem.Y = BSideWaist.Y
                                CBMidHem.X = -gdBodyWidth
                                CBMidHem.Y = BSideWaist.Y / 1.343  '15May2010  (1.343 from Tiered Dresses program mods)
                                BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                                BSideHem.Y = BSideWaist.Y
                                BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                                BMidSideHem.Y = BSideWaist.Y / 1.343 '15May2010  (1.343 from Tiered Dresses program mods)

                        End Select

                End Select

            Case 8
                BackFinLength = 0
                CbWaistPt.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                BSideWaist.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                Select Case udtStyle.NumTiers
                    Case 1
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BSideWaist.Y
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y / 2
                        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideHem.Y = BSideWaist.Y
                        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BMidSideHem.Y = BSideWaist.Y / 2
                    Case 2
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BSideWaist.Y
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = (BSideWaist.Y / 1.5)
                        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideHem.Y = BSideWaist.Y
                        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BMidSideHem.Y = BSideWaist.Y / 1.5
                    Case 3
                        CbWaistPt.X = -gdBodyWidth
                        CbHem.X = -gdBodyWidth
                        CbHem.Y = BSideWaist.Y
                        CBMidHem.X = -gdBodyWidth
                        CBMidHem.Y = BSideWaist.Y / 1.343
                        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BSideHem.Y = BSideWaist.Y
                        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * BHip))
                        BMidSideHem.Y = BSideWaist.Y / 1.343
                End Select

        End Select

        AddLineBP(CbWaistPt, CBMidHem)
        AddLineBP(BSideWaist, CbWaistPt)
        AddLineBP(BSideWaist, BMidSideHem)
        AddLineBP(CBMidHem, BMidSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, False)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Tier One"
        DrawText(dpP0, ID_BBGRAINLINE)

        '26Dec2013
        dpP0.X = -(udtSetting.SkirtGathers * 1.5 * BHip * 2)
        dpP0.Y = 0
        ' With SkirtGathers 2 and BHip 9, tier one moves by −54 in X.
        SeparatePieces(ID_BBGRAINLINE, dpP0)     'Seperate Tiered One skirt back to the center Back

        GetLayer(iLayerNum, colLayerColor, 8)

        ' With the example numbers, tier two's side is at −(40 − 36) = −4 and tier three's at −(40
        ' − 54) = 14, so the lower tiers extend past X 0.
        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 2 * BHip))
        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 2 * BHip))
        AddLineBP(CBMidHem, CbHem)
        AddLineBP(CBMidHem, BMidSideHem)
        AddLineBP(BMidSideHem, BSideHem)
        AddLineBP(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(113, colLSBack, False)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbHem.Y - 2
        gsPieceName = "Tier Two"
        DrawText(dpP0, ID_BSBGRAINLINE)
        dpP0.X = -(udtSetting.SkirtGathers * 2 * BHip * 2)
        dpP0.Y = -15
        SeparatePieces(ID_BSBGRAINLINE, dpP0)
        '26Dec2013

        GetLayer(iLayerNum, colLayerColor, 6)

        BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 3 * BHip))
        BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 3 * BHip))
        AddLineBP(CBMidHem, CbHem)
        AddLineBP(CBMidHem, BMidSideHem)
        AddLineBP(BMidSideHem, BSideHem)
        AddLineBP(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(ID_BSSBGRAINLINE, colLSSBack, False)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbHem.Y - 2
        gsPieceName = "Tier Three"
        DrawText(dpP0, ID_BSSBGRAINLINE)
        dpP0.X = -(udtSetting.SkirtGathers * 3 * BHip * 2)
        dpP0.Y = -30
        SeparatePieces(ID_BSSBGRAINLINE, dpP0)


        ' Tier four goes on layer 107 with the upper centre-back color, set directly rather than
        ' through GetLayer.
        If udtStyle.NumTiers = 2 Or udtStyle.NumTiers = 3 Then
            gActiveCAD.SetLayer(-1, 107)
            gActiveCAD.SetColor(-1, colUCBack)

            BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 4 * BHip))
            BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 4 * BHip))
            AddLineBP(CBMidHem, CbHem)
            AddLineBP(CBMidHem, BMidSideHem)
            AddLineBP(BMidSideHem, BSideHem)
            AddLineBP(CbHem, BSideHem)
            If udtSetting.SeamAll > 0 Then
                AddSeams(ID_UCBGRAINLINE, colUCBack, False)
            End If
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbHem.Y - 2
            gsPieceName = "Tier Four"
            DrawText(dpP0, ID_UCBGRAINLINE)
            dpP0.X = -(udtSetting.SkirtGathers * 4 * BHip * 2)
            dpP0.Y = -45
            SeparatePieces(ID_UCBGRAINLINE, dpP0)

        End If

        If udtStyle.NumTiers = 3 Then

            GetLayer(iLayerNum, colLayerColor, 4)

            BSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 5 * BHip))
            BMidSideHem.X = -(gdBodyWidth - (udtSetting.SkirtGathers * 5 * BHip))
            AddLineBP(CBMidHem, CbHem)
            AddLineBP(CBMidHem, BMidSideHem)
            AddLineBP(BMidSideHem, BSideHem)
            AddLineBP(CbHem, BSideHem)
            If udtSetting.SeamAll > 0 Then
                AddSeams(ID_LCBGRAINLINE, colLCBack, False)
            End If
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = CbHem.Y - 2
            gsPieceName = "Tier Five"
            DrawText(dpP0, ID_LCBGRAINLINE)
            dpP0.X = -(udtSetting.SkirtGathers * 5 * BHip * 2)
            dpP0.Y = -60
            SeparatePieces(ID_LCBGRAINLINE, dpP0)

        End If

    End Sub

    ''' <summary>
    ''' Sets the front side waist and side hip points from garment type, upper length and waist fit.
    ''' X is −FHip, except fit 2 on length 4, which uses −gdFStWaistLen. For lengths 1 to 3 the hip
    ''' shares the waist Y; for length 4, and for length 0 of garment type 16, the hip drops to
    ''' −HipDepth. Unlisted combinations leave both points as the caller passed them.
    ''' </summary>
    Friend Sub GetDropFrontWaistHip(ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d)
        ' FHip is loaded here as well, so the front width is current even for callers that skip
        ' GetHip.
        GetHip(FHip, BHip)
        Select Case giGarmentType

            Case 16
                Select Case udtStyle.ULength
                    Case 4
                        Select Case udtStyle.WaistFit
                            Case 2
                                FSideWaist.X = -gdFStWaistLen
                                FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                FSideHip.X = FSideWaist.X
                                FSideHip.Y = -udtSetting.HipDepth
                            Case Else
                                FSideWaist.X = -FHip
                                FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                FSideHip.X = FSideWaist.X
                                FSideHip.Y = -udtSetting.HipDepth
                        End Select
                    Case 0
                        FSideWaist.X = -FHip
                        FSideWaist.Y = 0
                        FSideHip.X = -FHip
                        FSideHip.Y = -udtSetting.HipDepth
                End Select

            Case 3
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FSideWaist.X = -FHip
                                FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                                FSideHip.X = -FHip
                                FSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                FSideWaist.X = -FHip
                                FSideWaist.Y = udtSetting.FinLength
                                FSideHip.X = -FHip
                                FSideHip.Y = udtSetting.FinLength
                        End Select
                    Case 3
                        FSideWaist.X = -FHip
                        FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        FSideHip.X = -FHip
                        FSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    Case 4
                        Select Case udtStyle.WaistFit
                            Case 2
                                FSideWaist.X = -gdFStWaistLen
                                FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                FSideHip.X = FSideWaist.X
                                FSideHip.Y = -udtSetting.HipDepth
                            Case Else
                                FSideWaist.X = -FHip
                                FSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                FSideHip.X = FSideWaist.X
                                FSideHip.Y = -udtSetting.HipDepth
                        End Select
                End Select

            ' Garment types 8 and 18 put waist and hip at FinLength − LYokeDepth for every length.
            Case 8, 18
                FSideWaist.X = -FHip
                FSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                FSideHip.X = -FHip
                FSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of GetDropFrontWaistHip. X is −(gdBodyWidth − BHip), BHip in from centre
    ''' back, or a fitted position for fit 2 on length 4. The hip Y equals the waist Y in every case
    ''' except length 0 of garment type 16, where it drops to −HipDepth. GetHip runs only for
    ''' garment type 16, so the other types use BHip as the caller loaded it, and garment type 18 is
    ''' not listed, so its points stay as passed.
    ''' </summary>
    Friend Sub GetDropBackWaistHip(ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d)

        Select Case giGarmentType
            Case 16
                GetHip(FHip, BHip)
                Select Case udtStyle.ULength
                    Case 4
                        Select Case udtStyle.WaistFit
                            Case 2
                                ' Type 16 fitted backs take X from the global gdpBSideWaist; type
                                ' 3 fitted backs use −gdBStWaistLen.
                                BSideWaist.X = gdpBSideWaist.X
                                BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                BSideHip.X = BSideWaist.X
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case Else
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                BSideHip.X = BSideWaist.X
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        End Select
                    Case 0
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        BSideWaist.Y = 0
                        BSideHip.X = BSideWaist.X
                        BSideHip.Y = -udtSetting.HipDepth
                End Select

            Case 3
                Select Case udtStyle.ULength
                    Case 1, 2
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                                BSideHip.X = -(gdBodyWidth - BHip)
                                BSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = udtSetting.FinLength
                                BSideHip.X = -(gdBodyWidth - BHip)
                                BSideHip.Y = udtSetting.FinLength
                        End Select
                    Case 3
                        BSideWaist.X = -(gdBodyWidth - BHip)
                        BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        BSideHip.X = -(gdBodyWidth - BHip)
                        BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                    Case 4
                        Select Case udtStyle.WaistFit
                            Case 2
                                BSideWaist.X = -(gdBStWaistLen)
                                BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                BSideHip.X = BSideWaist.X
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case Else
                                BSideWaist.X = -(gdBodyWidth - BHip)
                                BSideWaist.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                                BSideHip.X = -(gdBodyWidth - BHip)
                                BSideHip.Y = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
                        End Select
                End Select

            Case 8
                BSideWaist.X = -(gdBodyWidth - BHip)
                BSideWaist.Y = udtSetting.FinLength - udtSetting.LYokeDepth
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = udtSetting.FinLength - udtSetting.LYokeDepth
        End Select
    End Sub

    ''' <summary>
    ''' Draws a draped front and a draped right back. The front spans from a draped side at −(FHip +
    ''' FinLength/2) across centre front to X = FHip, with the centre-front line and the line at
    ''' FHip running from the hip to the hem. The back re-runs the hemline calculator and the seam
    ''' helper on slot 8 and extends its side to BHip + FinLength/2 from centre back. Both pieces
    ''' are labeled, seamed and separated.
    ''' </summary>
    Friend Sub DropDrapedSkirtFront()

        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        GetDropFrontWaistHip(FSideWaist, FSideHip)
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)

        Dim PanHem As Point2d
        Select Case udtStyle.ULength
            Case 1, 2, 3
                CfWaistPt.Y = udtSetting.FinLength
        End Select
        CfWaistPt.X = 0

        ' Drape width: FHip 10 and FinLength 30 move the side hip and side hem to X −25.
        FSideHip.X = -(FHip + (udtSetting.FinLength / 2))
        FSideHem.X = FSideHip.X

        PanHem.X = CfWaistPt.X
        PanHem.Y = FSideHip.Y

        dpP1.X = CfWaistPt.X
        dpP1.Y = FSideHem.Y
        DrawCF(PanHem, dpP1)

        PanHem.X = FHip
        PanHem.Y = FSideHip.Y

        dpP1.X = CfWaistPt.X
        dpP1.Y = FSideHip.Y
        AddLineBP(PanHem, dpP1)       'Add the Hip line...20Feb2017
        FilledRectangleMarking(PanHem)        'Add slik mark 4.5

        PanHem.X = FHip
        PanHem.Y = FSideHip.Y

        ' The right edge is at X = FHip, the mirror across centre front of the normal side at
        ' −FHip, where a rectangle marking is placed further down.
        dpP1.X = FHip
        dpP1.Y = FSideHem.Y
        AddLineBP(PanHem, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)   'Used to erase the double black lines drawn onscreen when marking has been copied.

        dpP1.X = FHip
        dpP1.Y = FSideHem.Y
        DrawHemline(FSideHem, dpP1)

        'Panel Top
        PanHem.X = CfWaistPt.X
        PanHem.Y = FSideHip.Y
        AddLineBP(PanHem, FSideHip)
        FilledCircleMarking(FSideHip)         'Add slik 4.5
        'Panel Bottom
        AddLineBP(FSideHip, FSideHem)
        ' gdFHemline is the straight distance from the centre-front hem to the draped side hem
        ' plus gdFHemlineExt.
        gdFHemline = LINELENGTH(CfHem, FSideHem) + gdFHemlineExt

        'Rectangle marking at the left
        PanHem.X = -FHip
        PanHem.Y = FSideHip.Y
        FilledRectangleMarking(PanHem)        'Add slik mark 4.5

        If udtSetting.SeamAll > 0 Then   'Marks seam allowance if checked in the toolbar
            ' The hem strip runs the full drape width, from SeamAll outside the draped side to
            ' SeamAll past FHip, at HemWidth depth, with vertical ends at both sides.
            PanHem.X = FSideHip.X - udtSetting.SeamAll
            PanHem.Y = FSideHem.Y - udtSetting.HemWidth
            dpP1.X = FHip + udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth

            DrawHemlineSeam(PanHem, dpP1)       'Turn on to add the Cut on Fold line on the seam allowance in the Draped Front

            PanHem.X = FSideHip.X - udtSetting.SeamAll
            PanHem.Y = FSideHem.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(PanHem, dpP1)

            PanHem.X = FHip + udtSetting.SeamAll
            PanHem.Y = FSideHem.Y
            dpP1.X = FHip + udtSetting.SeamAll
            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(PanHem, dpP1)

            AddSeams(ID_BFGRAINLINE, colLFront, False)
        End If

        PanHem.X = -4
        PanHem.Y = FSideHip.Y - 3
        gsPieceName = "Draped Front"
        DrawText(PanHem, ID_BFGRAINLINE)

        ' The front separation offset is (FHip, 0).
        PanHem.X = FHip
        PanHem.Y = 0

        SeparatePieces(ID_BFGRAINLINE, PanHem)  'Separates the pieces including their seam allowances

        '-------------------------------------------------------------------------------------

        'Enables white layer
        GetLayer(iLayerNum, colLayerColor, 8)

        '   Call getdropbackwaisthip to locate sidesideway.  27Apr2017
        GetDropBackWaistHip(BSideWaist, BSideHip)

        ' Both calls write the module's CbHem and CbWaistPt, and CbWaistPt is then overwritten for
        ' the drape.
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)        'Adds the side seam at Hip
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        CbWaistPt.X = -gdBodyWidth    '23Apr2017

        ' Back drape: gdBodyWidth 40, BHip 9 and FinLength 30 move the side to −(40 − 24) = −16.
        BSideHip.X = -(gdBodyWidth - (BHip + (udtSetting.FinLength / 2)))
        BSideHem.X = BSideHip.X

        ' Yoked lengths 1 and 2, and length 3, take the waist Y from the side waist; other lengths
        ' 1 and 2 use FinLength; length 4 keeps the Y the seam helper set.
        Select Case udtStyle.ULength
            Case 1, 2
                Select Case udtStyleText.LStyle
                    Case "Yoked"
                        CbWaistPt.Y = BSideWaist.Y
                    Case Else
                        CbWaistPt.Y = udtSetting.FinLength
                End Select

            Case 3
                CbWaistPt.Y = BSideWaist.Y

        End Select
        AddLineBP(CbWaistPt, CbHem)

        AddLineBP(CbWaistPt, BSideHip)
        FilledCircleMarking(BSideHip)
        AddLineBP(BSideHip, BSideHem)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then SetDoNotCopyXData(glEHandle0)   'Used to erase the double black lines drawn onscreen when marking has been copied.
        SkirtBackHemShapes(CbHem, BSideHem)            'Draws the Hemline

        ' gdBHemline is the straight distance from the centre-back hem to the side hem plus
        ' gdBHemlineExt.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt
        'Adds Rectangle marking at the left of the back...still a mystery

        PanHem.X = -(gdBodyWidth - BHip)
        PanHem.Y = BSideHip.Y
        FilledRectangleMarking(PanHem)

        If udtSetting.SeamAll > 0 Then   'Marks seam allowance if checked in the toolbar
            PanHem.X = CbHem.X - udtSetting.SeamAll
            PanHem.Y = CbHem.Y
            dpP1.X = CbHem.X - udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth  '14Jun2017
            DrawHemlineSeam(PanHem, dpP1)

            PanHem.X = CbHem.X
            PanHem.Y = CbHem.Y - udtSetting.HemWidth  '14Jun2017
            dpP1.X = CbHem.X - udtSetting.SeamAll
            dpP1.Y = CbHem.Y - udtSetting.HemWidth   '14Jun2017
            DrawHemlineSeam(PanHem, dpP1)

            AddSeams(ID_BBGRAINLINE, colLBack, False)
        End If

        ' The back label's Y is taken from the front's FSideHip.Y.
        PanHem.X = -(gdBodyWidth - 2)
        PanHem.Y = FSideHip.Y - 3
        gsPieceName = "Draped Right Back"
        DrawText(PanHem, ID_BBGRAINLINE)

        ' The back separation offset is four front hip widths in −X, for example −40 for FHip 10.
        PanHem.X = -(FHip * 4)
        PanHem.Y = 0

        SeparatePieces(ID_BBGRAINLINE, PanHem)  'Separates the pieces including their seam allowances

    End Sub

    ''' <summary>
    ''' Draws a ten-gored front as three pieces on slots 1, 7 and 5: the skirt front from centre
    ''' front to WaistRightDart, the centre front panel between the two darts, and the side front
    ''' from WaistLeftDart to the side. The princess panel hem routine receives every hem and dart
    ''' point and draws the hems and panel seams. Each piece is then seamed, and the two panels
    ''' after the first are separated 3 apart in X.
    ''' </summary>
    Friend Sub DropSkirtTenGoredFront()
        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)

        GetDropFrontWaistHip(FSideWaist, FSideHip)  'Migrated here to get the FHip value to be used in the computation of Front Waistline
        CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
        DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)


        ' For slanted waists, WaistRightDart is DartPtHorz along the waist from centre front, and
        ' WaistLeftDart is half the remaining waist length in from the side. A waist 12 long with
        ' DartPtHorz 3 puts WaistLeftDart 4.5 from the side waist.
        If udtStyle.FWaistStyle > 1 Then
            Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = (LegLength - udtSetting.DartPtHorz) / 2
            Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
        Else
            ' For level waists, WaistRightDart is at X −DartPtHorz and WaistLeftDart is half the
            ' remaining length right of the side waist. With FSideWaist.X −12, equal waist Y and
            ' DartPtHorz 3, LegLength is 9 and WaistLeftDart.X is −7.5.
            WaistRightDart.X = -udtSetting.DartPtHorz
            WaistRightDart.Y = CfWaistPt.Y
            LegLength = LINELENGTH(FSideWaist, CfWaistPt)
            LegLength = LegLength - udtSetting.DartPtHorz
            WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
            WaistLeftDart.Y = CfWaistPt.Y
        End If

        ' Each panel hem point sits straight below its dart at the centre-front hem Y.
        FCenterHem.X = WaistRightDart.X
        FCenterHem.Y = CfHem.Y
        FPanelHem.X = WaistLeftDart.X
        FPanelHem.Y = CfHem.Y

        '*****Containing the CenterHem to the CenterFrontWaist. 16Jun2017
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y

        AddLineBP(dpP0, WaistRightDart)
        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Front"
        DrawText(dpP0, ID_BFGRAINLINE)

        '3Oct2014
        GetLayer(iLayerNum, colLayerColor, 7)

        AddLineBP(WaistRightDart, WaistLeftDart)
        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Center Front"
        DrawText(dpP0, ID_BSFGRAINLINE)

        GetLayer(iLayerNum, colLayerColor, 5)
        AddLineBP(WaistLeftDart, FSideWaist)
        'This is DrawSideFrontHemShapes...Tendril on the side skirt front and back for princess skirt
        If udtStyle.SsBoxPleat Then
            DrawSkirtFrontSideBoxPleat(FSideWaist, FSideHem)
        Else
            '27Nov2013
            AddLineBP(FSideWaist, FSideHem)
        End If
        dpP0.X = FSideWaist.X + 0.5
        dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Skirt Side Front"
        DrawText(dpP0, ID_BSSFGRAINLINE)

        SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, WaistRightDart, WaistRightDart, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistLeftDart, FSideHem)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BFGRAINLINE, colLFront, False)
        End If
        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BSFGRAINLINE, colLSFront, False)
        End If
        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BSSFGRAINLINE, colLSSFront, False)
        End If

        GetSeparatePiecesFrontOffset(dpP0)
        SeparatePieces(ID_BSFGRAINLINE, dpP0)
        ' The side front is separated 3 further in −X than the centre front panel, with Y reset to
        ' 0.
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(ID_BSSFGRAINLINE, dpP0)

    End Sub

    ''' <summary>
    ''' Back counterpart of the ten-gored front: the skirt back from centre back to WaistLeftDart,
    ''' the centre back panel between the darts, and the side back from WaistRightDart to the side,
    ''' on slots 2, 8 and 6. All three pieces are separated, starting with the side back and moving
    ''' each next piece 3 further in −X.
    ''' </summary>
    Friend Sub DropSkirtTenGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)

        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        ' For slanted back waists, WaistLeftDart is BTorsoDartPosition along the waist from centre
        ' back, and WaistRightDart is half the remaining length in from the side.
        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            ' For level back waists with gdBodyWidth 40, BSideWaist.X −30, equal waist Y and
            ' BTorsoDartPosition 3, LegLength is 10 − 3 = 7, so WaistRightDart.X is −30 − 3.5 =
            ' −33.5 and WaistLeftDart.X is −37.
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        ' BCenterHem takes the side hem Y, while BPanelHem takes the centre-back hem Y.
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y
        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y

        GetLayer(iLayerNum, colLayerColor, 2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y
        AddLineBP(dpP0, WaistLeftDart)
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        '3Nov2014
        GetLayer(iLayerNum, colLayerColor, 8)

        AddLineBP(WaistRightDart, WaistLeftDart)

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, ID_BSBGRAINLINE)

        GetLayer(iLayerNum, colLayerColor, 6)
        AddLineBP(WaistRightDart, BSideWaist)

        'This is DrawSideBackHemShapes...Tendril on the side skirt front and back for princess skirt
        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BSideWaist, BSideHem)
        Else
            '28Nov2013 - 11:55AM
            AddLineBP(BSideWaist, BSideHem)
        End If

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, ID_BSSBGRAINLINE)

        SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, WaistLeftDart, WaistLeftDart, WaistRightDart, WaistRightDart, WaistLeftDart, WaistRightDart, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(ID_BBGRAINLINE, colLBack, False)
            AddSeams(ID_BSBGRAINLINE, colLSBack, False)
            AddSeams(ID_BSSBGRAINLINE, colLSSBack, False)
        End If

        '29Nov2013
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(ID_BSSBGRAINLINE, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(ID_BSBGRAINLINE, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(ID_BBGRAINLINE, dpP0)

    End Sub

    ''' <summary>
    ''' Flared ten-gored front. At each dart the two edges swing in opposite directions: the edge of
    ''' the piece nearer centre front by −dAngle and the other by +dAngle, while the side seam
    ''' swings by −dAngle. Each piece gets a curved hem, and gdFHemline sums the three arc lengths
    ''' plus gdFHemlineExt. Exceptions go to GeneralError with this method's name.
    ''' </summary>
    Friend Sub DropSkirtFlaredTenGoredFront()

        ' Hem end of the side front's dart edge after flaring.
        Dim SidePanHem As Point2d

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetHip(FHip, BHip)

            GetDropFrontWaistHip(FSideWaist, FSideHip)  'Migrated here to get the FHip value to be used in the computation of Front Waistline
            CalcFrontDropSkirtHemline(CfHem, FSideHip, FSideHem)
            DropSkirtFrontSeams(CfWaistPt, CfHem, iLayerNum, colLayerColor)

            If udtStyle.FWaistStyle > 1 Then
                Locate(CfWaistPt, FSideWaist, udtSetting.DartPtHorz, WaistRightDart)
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = (LegLength - udtSetting.DartPtHorz) / 2
                Locate(FSideWaist, CfWaistPt, LegLength, WaistLeftDart)
            Else
                WaistRightDart.X = -udtSetting.DartPtHorz
                WaistRightDart.Y = CfWaistPt.Y
                LegLength = LINELENGTH(FSideWaist, CfWaistPt)
                LegLength = LegLength - udtSetting.DartPtHorz
                WaistLeftDart.X = FSideWaist.X + (LegLength / 2)
                WaistLeftDart.Y = CfWaistPt.Y
            End If

            FCenterHem.X = WaistRightDart.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = WaistLeftDart.X
            FPanelHem.Y = CfHem.Y

            dAngle = INCHtoRAD(WaistRightDart, FCenterHem, udtSetting.HemFlare / 2)
            AddLineBP(CfWaistPt, WaistRightDart)

            If udtSetting.FlareDepth = 0 Then
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, FCenterHem)
                LinePt(WaistRightDart, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(WaistRightDart, FCenterHem)
            Else
                CenterPivot.X = WaistRightDart.X
                CenterPivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, CenterPivot)
                LegLength = LINELENGTH(CenterPivot, FCenterHem)
                LinePt(CenterPivot, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(CenterPivot, FCenterHem)
            End If

            ' The skirt front hem curve runs from the centre-front hem through a point 0.25 toward
            ' the side to the flared centre hem.
            dpP0.X = CfHem.X - 0.25
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(CfHem, dpP0, FCenterHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP0, FCenterHem)

            '3Nov2014
            GetLayer(iLayerNum, colLayerColor, 7)

            AddLineBP(WaistLeftDart, WaistRightDart)

            ' The centre panel's first edge starts at WaistRightDart; its target straight below is
            ' swung by +dAngle into SideFrontHem.
            SideFrontHip.X = WaistRightDart.X
            SideFrontHip.Y = CfHem.Y

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y
                LegLength = LINELENGTH(WaistRightDart, SideFrontHip)
                LinePt(WaistRightDart, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(WaistRightDart, SideFrontHem)
            Else
                FSidePivot.X = WaistRightDart.X
                FSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistRightDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SideFrontHem)
                AddLineBP(FSidePivot, SideFrontHem)
            End If

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                ' With FlareDepth set, the centre panel's second edge and the side seam pivot at
                ' CenterPivot.Y, while the edges starting the centre panel and the side front
                ' pivot at their own dart Y less FlareDepth.
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FPanelHem)
                LinePt(FSidePivot, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(FSidePivot, FPanelHem)
            End If

            ' The centre panel hem curve passes the point below WaistRightDart at the hem Y.
            dpP0.X = WaistRightDart.X
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(FPanelHem, dpP0, SideFrontHem)
            gdFHemline += LENGTHOFARC(FPanelHem, dpP0, SideFrontHem)

            GetLayer(iLayerNum, colLayerColor, 5)

            AddLineBP(WaistLeftDart, FSideWaist)

            SideFrontHip.X = WaistLeftDart.X
            SideFrontHip.Y = CfHem.Y

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y
                LegLength = LINELENGTH(WaistLeftDart, SideFrontHip)
                LinePt(WaistLeftDart, SideFrontHip, LegLength, dAngle, SidePanHem)
                AddLineBP(WaistLeftDart, SidePanHem)
            Else
                FSidePivot.X = WaistLeftDart.X
                FSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
                AddLineBP(WaistLeftDart, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, SideFrontHip)
                LinePt(FSidePivot, SideFrontHip, LegLength, dAngle, SidePanHem)
                AddLineBP(FSidePivot, SidePanHem)
            End If

            If udtSetting.FlareDepth = 0 Then
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = FSideWaist.Y
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            Else
                FSidePivot.X = FSideWaist.X
                FSidePivot.Y = CenterPivot.Y
                AddLineBP(FSideWaist, FSidePivot)
                LegLength = LINELENGTH(FSidePivot, FSideHem)
                LinePt(FSidePivot, FSideHem, LegLength, -dAngle, FSideHem)
                AddLineBP(FSidePivot, FSideHem)
            End If

            dpP0.X = WaistLeftDart.X
            dpP0.Y = CfHem.Y
            DrawHemlineCurve(FSideHem, dpP0, SidePanHem)
            ' Front hem total: skirt front arc + centre panel arc + side front arc +
            ' gdFHemlineExt.
            gdFHemline = gdFHemline + LENGTHOFARC(FSideHem, dpP0, SidePanHem) + gdFHemlineExt

            ' The flared princess hemline routine gets every dart, hem and pivot point before the
            ' seam outlines are built.
            If udtSetting.SeamAll > 0 Then
                DrawFlaredPrincessPanelFrontHemline(CfHem, WaistRightDart, WaistRightDart, FSideWaist, WaistLeftDart, FCenterHem, SideFrontHem, FSideHem, FPanelHem, SidePanHem)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(ID_BFGRAINLINE, colLFront, True)
                AddSeams(ID_BSFGRAINLINE, colLSFront, True)
                AddSeams(ID_BSSFGRAINLINE, colLSSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Front"
            DrawText(dpP0, ID_BFGRAINLINE)

            dpP0.X = WaistLeftDart.X + 0.5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Center Front"
            DrawText(dpP0, ID_BSFGRAINLINE)

            dpP0.X = FSideHip.X + 0.5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, ID_BSSFGRAINLINE)

            ' The centre front panel is separated first and the side front second, 5 further in −X
            ' with Y 0.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(ID_BSFGRAINLINE, dpP0)
            dpP0.X = dpP0.X - 5
            dpP0.Y = 0
            SeparatePieces(ID_BSSFGRAINLINE, dpP0)

        Catch ex As Exception
            Dim eMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(eMethod, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the flared ten-gored front, with the opposite angle signs. gdHemLength
    ''' holds the skirt back arc, gdBHemline is set to the centre back panel arc plus gdHemLength
    ''' plus gdBHemlineExt, and the side back arc is added last.
    ''' </summary>
    Friend Sub DropSkirtFlaredTenGoredBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)

        GetDropBackWaistHip(BSideWaist, BSideHip)
        CalcBackDropSkirtHemline(CbHem, BSideHip, BSideHem)
        DropSkirtBackSeams(CbWaistPt, CbHem, iLayerNum, colLayerColor)

        If udtStyle.BWaistStyle > 1 Then
            Locate(CbWaistPt, BSideWaist, udtSetting.BTorsoDartPosition, WaistLeftDart)
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = (LegLength - udtSetting.BTorsoDartPosition) / 2
            Locate(BSideWaist, CbWaistPt, LegLength, WaistRightDart)
        Else
            WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            WaistLeftDart.Y = CbWaistPt.Y
            LegLength = LINELENGTH(BSideWaist, CbWaistPt)
            LegLength = LegLength - udtSetting.BTorsoDartPosition
            WaistRightDart.X = BSideWaist.X - (LegLength / 2)
            WaistRightDart.Y = CbWaistPt.Y
        End If
        BCenterHem.X = WaistLeftDart.X
        BCenterHem.Y = BSideHem.Y
        BPanelHem.X = WaistRightDart.X
        BPanelHem.Y = CbHem.Y

        GetLayer(iLayerNum, colLayerColor, 2)

        dAngle = INCHtoRAD(WaistLeftDart, BCenterHem, udtSetting.HemFlare / 2)
        AddLineBP(CbWaistPt, WaistLeftDart)

        If udtSetting.FlareDepth = 0 Then
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, BCenterHem)
            LinePt(WaistLeftDart, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(BCenterHem, WaistLeftDart)
        Else
            CenterPivot.X = WaistLeftDart.X
            CenterPivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            LegLength = LINELENGTH(CenterPivot, BCenterHem)
            LinePt(CenterPivot, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(WaistLeftDart, CenterPivot)
            AddLineBP(BCenterHem, CenterPivot)
        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BCenterHem)
        gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)

        GetLayer(iLayerNum, colLayerColor, 8)

        SideBackHem.X = WaistLeftDart.X
        SideBackHem.Y = CbHem.Y

        AddLineBP(WaistRightDart, WaistLeftDart)

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y
            LegLength = LINELENGTH(WaistLeftDart, SideBackHem)
            LinePt(WaistLeftDart, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(WaistLeftDart, SideBackHem)
        Else
            BSidePivot.X = WaistLeftDart.X
            BSidePivot.Y = WaistLeftDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistLeftDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, SideBackHem)
            LinePt(BSidePivot, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(BSidePivot, SideBackHem)
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BPanelHem)
            LinePt(BSidePivot, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(BSidePivot, BPanelHem)
        End If

        ' The centre back panel curve passes a point 1 in −X and 0.25 lower in Y from its panel
        ' hem point.
        dpP1.X = BPanelHem.X - 1
        dpP1.Y = BPanelHem.Y - 0.25
        DrawHemlineCurve(BPanelHem, dpP1, SideBackHem)

        gdBHemline = LENGTHOFARC(BPanelHem, dpP1, SideBackHem) + gdHemLength + gdBHemlineExt

        GetLayer(iLayerNum, colLayerColor, 6)

        ' Hem end of the side back's dart edge: it starts straight below WaistRightDart and is
        ' swung by −dAngle.
        Dim PivotCfHem As Point2d

        PivotCfHem.X = WaistRightDart.X
        PivotCfHem.Y = CbHem.Y

        AddLineBP(WaistRightDart, BSideWaist)

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = WaistRightDart.X      ' 04Sep2018
            BSidePivot.Y = WaistRightDart.Y      ' 04Sep2018
            LegLength = LINELENGTH(WaistRightDart, PivotCfHem)
            LinePt(WaistRightDart, PivotCfHem, LegLength, -dAngle, PivotCfHem)
            AddLineBP(WaistRightDart, PivotCfHem)
        Else
            BSidePivot.X = WaistRightDart.X
            BSidePivot.Y = WaistRightDart.Y - udtSetting.FlareDepth
            AddLineBP(WaistRightDart, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, PivotCfHem)
            LinePt(BSidePivot, PivotCfHem, LegLength, -dAngle, PivotCfHem)
            AddLineBP(BSidePivot, PivotCfHem)
        End If

        If udtSetting.FlareDepth = 0 Then
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = BSideWaist.Y
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        Else
            BSidePivot.X = BSideWaist.X
            BSidePivot.Y = CenterPivot.Y
            AddLineBP(BSideWaist, BSidePivot)
            LegLength = LINELENGTH(BSidePivot, BSideHem)
            LinePt(BSidePivot, BSideHem, LegLength, dAngle, BSideHem)
            AddLineBP(BSidePivot, BSideHem)
        End If

        ' The side back curve passes a point 3 in −X and 0.25 lower in Y from the flared side hem.
        dpP1.X = BSideHem.X - 3
        dpP1.Y = BSideHem.Y - 0.25
        DrawHemlineCurve(BSideHem, dpP1, PivotCfHem)

        gdBHemline = gdBHemline + LENGTHOFARC(BSideHem, dpP1, PivotCfHem)

        If udtSetting.SeamAll > 0 Then
            DrawFlaredPrincessPanelBackHemline(CbHem, WaistLeftDart, WaistLeftDart, BSideWaist, WaistRightDart, BCenterHem, SideBackHem, BSideHem, BPanelHem, PivotCfHem)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(ID_BBGRAINLINE, colLBack, True)
            AddSeams(ID_BSBGRAINLINE, colLSBack, True)
            AddSeams(ID_BSSBGRAINLINE, colLSSBack, True)
        End If

        dpP0.X = WaistLeftDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, ID_BSBGRAINLINE)

        dpP0.X = WaistRightDart.X + 0.5
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, ID_BSSBGRAINLINE)

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        ' Separation order is side back, then centre back panel, then skirt back, each 3 further
        ' in −X with Y 0.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(ID_BSSBGRAINLINE, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(ID_BSBGRAINLINE, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(ID_BBGRAINLINE, dpP0)

    End Sub

    'Skirt with unconstrained scarf hem (front).  22Feb2018
    Friend Sub DropScarfHemFront()

        ' Draws a scarf-hem front. After the waist line, the side seam is aimed at a point twice
        ' the side waist's distance from centre front and cut to FinLength − FlareDepth. With a
        ' positive FlareDepth a segment then runs to the side hem level and the hem shape routine
        ' joins centre front to the side hem; otherwise the side seam and hem are straight lines.
        ' This front is not separated.
        Dim ScarfHem As Point2d     'scarf hem point
        Dim ScarfSideHem As Point2d         'side hem of the scarf skirt
        Dim FSideHipScarf As Point2d         'side hip skirt

        GetLayer(iLayerNum, colLayerColor, 1)
        GetHip(FHip, BHip)
        ' The side hip goes into a local point, so the module's FSideHip is left as it was.
        GetDropFrontWaistHip(FSideWaist, FSideHipScarf)
        Dim ScarfCfHem As Point2d         'center front hem of the scarf skirt
        ' The hemline calculator writes local scarf hem points, and DropSkirtFrontSeams then draws
        ' the centre-front edge down to ScarfCfHem.
        CalcFrontDropSkirtHemline(ScarfCfHem, FSideHipScarf, ScarfSideHem)
        DropSkirtFrontSeams(CfWaistPt, ScarfCfHem, iLayerNum, colLayerColor)

        '*****To make the waist hip vertex the center of start of side seams. 19Feb2018
        AddLineBP(CfWaistPt, FSideWaist)
        FilledRectangleMarking(FSideWaist)        'the rectangle marking as Hip Marking

        ' Direction point for the side seam: X is twice the side waist distance from centre front
        ' and Y is 0.33 × FinLength. FSideWaist.X −10 with FinLength 30 gives (−20, 9.9).
        ScarfHem.X = -System.Math.Abs(FSideWaist.X * 2)
        ScarfHem.Y = udtSetting.FinLength * 0.33

        ' Locate replaces ScarfHem with the point FinLength − FlareDepth from the side waist
        ' toward that direction point; FinLength 30 with FlareDepth 5 gives a seam 25 long.
        Locate(FSideWaist, ScarfHem, (udtSetting.FinLength - udtSetting.FlareDepth), ScarfHem)
        ' The side hem takes the seam end's X but keeps the Y set by the hemline calculator.
        ScarfSideHem.X = ScarfHem.X

        ' With FlareDepth 0 there is one line from the side waist to the side hem and a straight
        ' hem. Otherwise the seam goes to ScarfHem, a segment with a rectangle marking continues
        ' to the side hem, and the hem is shaped.
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(FSideWaist, ScarfSideHem)
        Else
            AddLineBP(FSideWaist, ScarfHem)
        End If
        If udtSetting.FlareDepth > 0 Then
            AddLineBP(ScarfHem, ScarfSideHem)
            RectangleMarking(ScarfHem)
        End If

        If udtSetting.FlareDepth > 0 Then
            SkirtFrontHemShapes(ScarfCfHem, ScarfSideHem)
        Else
            AddLineBP(ScarfCfHem, ScarfSideHem)
        End If

        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skirt Front"
        DrawText(dpP0, ID_BFGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BFGRAINLINE, colLFront, True)
        End If

    End Sub

    'Skirt with unconstrained scarf hem (back).  22Feb2018
    Friend Sub DropScarfHemBack()

        ' Back counterpart of the scarf-hem front, measured from centre back at −gdBodyWidth;
        ' unlike the front, it is separated by the back offset at the end.
        Dim ScarfCbHem As Point2d     'center back hem of the scarf skirt
        Dim BSideHipScarf As Point2d         'back side hip point

        GetLayer(iLayerNum, colLayerColor, 2)
        GetHip(FHip, BHip)

        GetDropBackWaistHip(BSideWaist, BSideHipScarf)
        Dim ScarfSideHem As Point2d         'side hem of the scarf skirt
        CalcBackDropSkirtHemline(ScarfCbHem, BSideHipScarf, ScarfSideHem)
        DropSkirtBackSeams(CbWaistPt, ScarfCbHem, iLayerNum, colLayerColor)

        '*****Makes the waist hip vertex the center of start of side seams. 19Feb2018
        AddLineBP(CbWaistPt, BSideWaist)
        FilledRectangleMarking(BSideWaist)        'Add the rectangle marking as hip marking

        Dim ScarfHem As Point2d     'scarf hem of skirt
        ' Direction X is centre back plus twice the back waist width: gdBodyWidth 40 and
        ' BSideWaist.X −30 give a width of 10, so X is −(40 − 20) = −20.
        ScarfHem.X = -(gdBodyWidth - System.Math.Abs(BSideWaist.X + gdBodyWidth) * 2)
        ScarfHem.Y = udtSetting.FinLength * 0.33

        ' The same FinLength − FlareDepth cut as the front gives the seam end, whose X the side
        ' hem then takes.
        Locate(BSideWaist, ScarfHem, (udtSetting.FinLength - udtSetting.FlareDepth), ScarfHem)
        ScarfSideHem.X = ScarfHem.X

        If udtSetting.FlareDepth = 0 Then
            AddLineBP(BSideWaist, ScarfSideHem)
        Else
            AddLineBP(BSideWaist, ScarfHem)    ' 25Feb2018
        End If

        If udtSetting.FlareDepth > 0 Then
            AddLineBP(ScarfHem, ScarfSideHem)   'Aug2016
            RectangleMarking(ScarfHem)   'draw rectangle not on the fold.
        End If

        If udtSetting.FlareDepth > 0 Then
            SkirtBackHemShapes(ScarfCbHem, ScarfSideHem)
        Else
            AddLineBP(ScarfCbHem, ScarfSideHem)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, ID_BBGRAINLINE)

        If udtSetting.SeamAll > 0 Then  'Marks seam allowance if checked in the toolbar
            AddSeams(ID_BBGRAINLINE, colLBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(ID_BBGRAINLINE, dpP0)
    End Sub

End Module
