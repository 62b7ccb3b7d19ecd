' Draws the center-front edge of a front pattern piece into the active CAD drawing, choosing the
' construction from the current style settings. DrawCenterFront is the entry point. It sets the
' layer and color, fixes the center-front neck point and the hem point at the requested length,
' and then does one of three things: returns early for named styles, splits the edge through
' DrawAlternateCenterFront, or dispatches on the closure code to one of the closure routines. Each
' closure routine draws the CF line, any extension, the hem edge and markings, and several end
' with FinishFrontSeamAllowances when a seam allowance is set. The routines share the module's
' scratch points and leave results in globals such as gdpCfHem, gdFinCFLength and gdStartButton.
Option Strict Off
Option Explicit On

Module modNecklineClosuresFront
    ''' <summary>
    ''' Module-wide scratch points shared by the routines below; because they are fields, a value
    ''' one routine leaves behind is still present when the next routine runs.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' dpMidDart holds the midpoint of a dart leg, from which the control point of a curved dart
    ''' leg is offset.
    ''' </summary>
    Dim dpMidDart As Point2d
    ''' <summary>
    ''' LegLength holds a distance just measured with LINELENGTH and is passed straight on to LinePt
    ''' in the next call.
    ''' </summary>
    Dim LegLength As Double
    Dim P1 As Point2d
    Dim P0 As Point2d
    Dim P2 As Point2d
    Dim P3 As Point2d
    Dim P4 As Point2d
    ''' <summary>
    ''' FUDartPoint and FLDartPoint receive the two points returned by GetFrontDartPoint;
    ''' FUDartPoint's Y sets the height of the center-front dart, the split points and several style
    ''' lines.
    ''' </summary>
    Dim FUDartPoint As Point2d
    Dim FLDartPoint As Point2d
    Dim CfTop As Point2d
    ''' <summary>
    ''' CenterTop and CenterBottom are the two ends of the center-front opening in the darted
    ''' fronts: CenterBottom sits on X 0 at the upper dart height, and CenterTop is the point LinePt
    ''' gives for it with SideDartAngle.
    ''' </summary>
    Dim CenterTop As Point2d
    Dim CenterBottom As Point2d
    Dim dAngle As Double
    Dim DartPt As Point2d
    ''' <summary>
    ''' BustAdj is filled by BustCupAdjustment; only the Belissima Cape branch reads it, doubled,
    ''' when placing the neck point.
    ''' </summary>
    Dim BustAdj As Double
    ''' <summary>
    ''' Inside DrawCenterFront this field is hidden by a local of the same name; DrawDiagonalClosure
    ''' and the Stepped Inset Panel branch read this module-level field.
    ''' </summary>
    Dim CfWaistPt As Point2d
    ''' <summary>
    ''' Most closure routines refill this with GetHemAllowance on entry and use it as the downward
    ''' drop of the hem seam lines; DrawButtonPlacketClosure may replace it with SeamAll before
    ''' finishing.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last, which decides whether mirror-line data is attached.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' SideDartAngle goes to the closures that move the CF for a dart, FinLength is the Y of the
    ''' finished front length, and FExtension is the closure extension width. Order matters here:
    ''' the neck point must be final before the length and gdpCfHem are computed, and the gown
    ''' styles return before any closure or box pleat is drawn.
    ''' </summary>
    Friend Sub DrawCenterFront(ByVal SideDartAngle As Double, ByVal FinLength As Double, ByVal FExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        ' These locals hide the module fields CfWaistPt and HemAllowance, so their values stay
        ' inside this Sub; the closure routines receive the points as arguments and refill the
        ' module HemAllowance themselves.
        Dim FinCfNeckPt As Point2d
        Dim FCNeckPoint As Point2d
        Dim CfWaistPt As Point2d
        Dim HemAllowance As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)

        ' GetCfNeckPoint supplies the starting neck point; the neckline switch below may replace
        ' it.
        modNecklineCalculations.GetCfNeckPoint(FinCfNeckPt)

        ' For these neckline codes the CF neck point is moved to the global CF waist point, so the
        ' edge starts at the waist instead of the neckline.
        Select Case udtStyle.FNeckline
            Case 41, 42, 43, 46, 47, 48, 52, 55
                FinCfNeckPt.X = gdpCfWaistPt.X
                FinCfNeckPt.Y = gdpCfWaistPt.Y
        End Select

        ' FCNeckPoint copies the global front neck point; only the style-drawn closures and the
        ' surplice closure receive it.
        FCNeckPoint.X = gdpFNeckPt.X
        FCNeckPoint.Y = gdpFNeckPt.Y

        ' The hem end keeps the neck point's X, so the CF is vertical and gdCFLength is the Y
        ' difference: with the neck at Y 15 and FinLength -5 the length is 20.
        CfWaistPt.X = FinCfNeckPt.X
        CfWaistPt.Y = FinLength
        gdCFLength = LINELENGTH(FinCfNeckPt, CfWaistPt)
        ' gdpCfHem is published here; DrawFrontClosureByStyle and DrawAlternateCenterFront later
        ' overwrite it.
        gdpCfHem.X = CfWaistPt.X
        gdpCfHem.Y = CfWaistPt.Y

        ' DRAW GOWN CLOSURE STYLES FIRST
        Select Case udtStyleText.UStyle
            ' These styles return before any closure, box pleat or CF length global beyond
            ' gdCFLength is set.
            Case "Asymmetry 1", "Asymmetry 2", "Asymmetry 3", "Squared Away", "Triangles 1", "Diamond Chemise", "Deep Vee", "Circles 1", "Lightning", "Yoked with Shirring", "Chevron", "Curved Yokes", "Pie Wedge Top", "Rectangles 2", "Flower Power 1", "Flower Power 2", "Flower Power 3", "Rectangles 1"
                ' no markings, only seam lines
                Exit Sub
            ' Katori Blouse Double draws its center front on layer 101 in colUCFront, ending a
            ' quarter above the first dart point; dpP0.X is set, but only its Y is passed on.
            Case "Katori Blouse Double"
                GetFrontDartPoint(dpP0, dpP1)
                gActiveCAD.SetLayer(-1, 101)
                gActiveCAD.SetColor(-1, colUCFront)

                dpP0.X = FinCfNeckPt.X
                dpP0.Y = dpP0.Y + 0.25
                DrawAlternateCenterFront(FinCfNeckPt, dpP0.Y, FExtension, 101, colUCFront)
                ' Restores layer 100 and colUFront, not the caller's iLayerNum and LayerColor,
                ' before returning.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                Exit Sub

            ' The CF is split at the midpoint between the neck and the upper dart height: with the
            ' neck at Y 14 and the dart at Y 8 the split is at Y 11. The lower part, from the
            ' split to the waist, goes on layer 100, and the upper part, from the neck to the
            ' split, goes on layer 102.
            Case "Katori Blouse Center"
                GetFrontDartPoint(FUDartPoint, dpP1)

                dpP0.X = FinCfNeckPt.X
                dpP0.Y = FUDartPoint.Y
                LocateMid(FinCfNeckPt, dpP0, P0)
                Dim SplitPt As Point2d = P0
                ' DrawAlternateCenterFront subtracts udtSetting.CfExtension from the length it is
                ' given, so each part ends CfExtension short of the Y passed here.
                DrawAlternateCenterFront(SplitPt, CfWaistPt.Y, FExtension, 100, colUFront)
                DrawAlternateCenterFront(FinCfNeckPt, SplitPt.Y, FExtension, 102, colUSFront)
                Exit Sub

            ' The Sari styles draw only the CF, from the neck point down to the height of the
            ' first point returned by GetFrontDartPoint, kept at the neck point's X.
            Case "Sari Blouse Overlapped", "Sari Blouse Pinafore"
                GetFrontDartPoint(dpP0, dpP1)
                dpP0.X = FinCfNeckPt.X
                DrawCF(FinCfNeckPt, dpP0)
                Exit Sub

        End Select

        ' Collar code 52 on component flag 2 is forced to the single-breasted closure whatever the
        ' closure code is, and it also skips the box pleat.
        Select Case udtStyle.CollarStyle
            Case 52
                If giComponentFlag = 2 Then
                    DrawSingleBreastedClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)
                    Exit Sub
                End If
        End Select

        ' Dispatch on the closure code. A code with no Case here draws no CF edge but still
        ' reaches the box-pleat check.
        Select Case udtStyle.UClosure
            ' Codes 0, 5 and 14 are drawn by style name for the listed styles, as a zipper-style
            ' edge for the listed necklines, and otherwise through DrawFrontNoClosure.
            Case 0, 5, 14
                Select Case udtStyleText.UStyle
                    Case "Diamonds 1", "Scarf Wrap", "Twist", "X Yoke", "Diamond Insets", "Pleated Crossover", "Belted", "Victorian", "Teardrop Insets", "Swoosh"
                        DrawFrontClosureByStyle(FExtension, FinCfNeckPt, FCNeckPoint, CfWaistPt, SideDartAngle, iLayerNum, LayerColor)
                    Case Else
                        Select Case udtStyle.FNeckline
                            Case 9, 10, 15, 18, 38, 42, 43, 46, 47, 52, 55
                                DrawFrontZipperClosure(FExtension, FinCfNeckPt, CfWaistPt, SideDartAngle, iLayerNum, LayerColor)
                            Case Else
                                DrawFrontNoClosure(FExtension, FinCfNeckPt, CfWaistPt, SideDartAngle, iLayerNum, LayerColor)
                        End Select
                End Select

            ' For codes 1 and 2, Belissima Cape and the side-2 body of Stepped Inset Panel are
            ' drawn by style, and every other case is single-breasted.
            Case 1, 2
                Select Case udtStyleText.UStyle
                    Case "Belissima Cape"
                        DrawFrontClosureByStyle(FExtension, FinCfNeckPt, FCNeckPoint, CfWaistPt, SideDartAngle, iLayerNum, LayerColor)
                    Case "Stepped Inset Panel"
                        Select Case giFBodySide
                            Case 2
                                DrawFrontClosureByStyle(FExtension, FinCfNeckPt, FCNeckPoint, CfWaistPt, SideDartAngle, iLayerNum, LayerColor)
                            Case Else
                                DrawSingleBreastedClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)
                        End Select
                    Case Else
                        DrawSingleBreastedClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)
                End Select
            ' Codes 3, 15, 17 and 18 use the same zipper routine as the neckline-driven case
            ' above.
            Case 3, 15, 17, 18
                DrawFrontZipperClosure(FExtension, FinCfNeckPt, CfWaistPt, SideDartAngle, iLayerNum, LayerColor)
            Case 13
                ' The surplice closure receives the front neck point rather than the CF neck
                ' point, because its wrap line starts from the neck.
                DrawSurpliceClosure(FExtension, FCNeckPoint, CfWaistPt, iLayerNum, LayerColor)
            Case 8
                DrawButtonPlacketClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)
            Case 7
                DrawHiddenPlacketClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)
            Case 11
                DrawVeeFrontClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)
            Case 12
                DrawDiagonalClosure(FExtension, FinCfNeckPt, CfWaistPt, iLayerNum, LayerColor)

        End Select

        ' Not binds to the comparison here, so the box pleat is added only when CFBoxPleat is set
        ' and the component flag is not 2.
        If udtStyle.CFBoxPleat And Not giComponentFlag = 2 Then
            modNecklineShapesFront.DrawCenterFrontBoxPleat(FinCfNeckPt, CfWaistPt)
        End If

    End Sub

    ''' <summary>
    ''' Branch order decides which layout wins: neckline 37 first, then component flag 2, then front
    ''' dart codes 14 and 15, then the general neckline groups. CfNeckPt and CfHem are ByVal, so the
    ''' adjustments made to them here change only the local copies.
    ''' </summary>
    Friend Sub DrawFrontNoClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' FUDartPoint.Y drives the dart-code and rotation branches; dpP0 is not touched again
        ' before TrueDartEnd reads it in the dart-code 7 path.
        GetFrontDartPoint(FUDartPoint, dpP0)
        GetHemAllowance(HemAllowance)

        If udtStyle.FNeckline = 37 Then
            ' DRAW PANTYHOSE PATTERN
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            ' The edge here stands at X 3 from neck height to hem height and is joined back to the
            ' given neck and hem points at their own X.
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            DrawCF(dpP0, dpP1)
            AddLineBP(CfNeckPt, dpP0)
            AddLineBP(dpP1, CfHem)
            ' With a seam allowance, short CF segments at X 3 extend SeamAll above the neck and
            ' SeamAll below the hem.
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

        ElseIf giComponentFlag = 2 Then
            ' On component flag 2 these necklines get a plain line. The others get a CF extended
            ' past both ends by SeamAll: with the neck at 12, the hem at 0 and SeamAll 0.5, it
            ' runs from -0.5 to 12.5.
            Select Case udtStyle.FNeckline
                Case 9, 10, 15, 18,
                    38, 42, 43, 46,
                    47, 52, 55
                    AddLineBP(CfNeckPt, CfHem)
                Case Else
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y - udtSetting.SeamAll

                    dpP1.X = CfNeckPt.X
                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
            End Select

            ' The CF text is placed at the fixed X -0.125, one unit below the neck.
            dpP0.X = -0.125
            dpP0.Y = CfNeckPt.Y - 1
            DrawCFText(dpP0)

        ElseIf udtStyle.FDarts = 14 Or udtStyle.FDarts = 15 Then
            Select Case udtStyle.FDarts
                Case 14 : CfHem.Y = 0
                Case 15 : CfHem.Y = FUDartPoint.Y
            End Select
            CfHem.X = CfNeckPt.X

            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y - 1

            DrawGrainline(CfHem, dpP0)
            dpP0.X = CfNeckPt.X - 0.125
            dpP0.Y = CfNeckPt.Y - 2
            DrawCFText(dpP0)
            ' Nothing below runs for these dart codes.
            Exit Sub
        Else
            ' General case. Neckline 46 is kept out of the first group so that its neck point is
            ' not adjusted.
            Select Case udtStyle.FNeckline
                Case 9, 10, 15, 18,
                    38, 42, 43,
                    47, 52, 55

                    ' Keeps the neck above the hem and, otherwise, at least 3 below Cf. With Cf 16
                    ' and FNeckDepth 17, the computed neck Y of -1 is below a hem at 0, so the
                    ' neck becomes 1. With Cf 16 and FNeckDepth 2, the neck becomes 13.
                    Select Case udtMeas.Cf - udtSetting.FNeckDepth < CfHem.Y
                        Case True : CfNeckPt.Y = CfHem.Y + 1
                        Case Else : If udtSetting.FNeckDepth < 3 Then CfNeckPt.Y = udtMeas.Cf - 3
                    End Select
                    AddLineBP(CfNeckPt, CfHem)
                Case 46 : AddLineBP(CfNeckPt, CfHem)

                Case Else ' ALL OTHERS
                    ' Garment type 5 is checked before the dart rotation, so in this routine type
                    ' 5 never gets the rotated center-front dart.
                    If giGarmentType = 5 Then

                        Select Case udtStyle.FNeckline

                            Case 14

                                ' DRAW CENTER FRONT FROM NECKLINE TO WAISTLINE W/MARKINGS
                                DrawCF(CfHem, CfNeckPt)

                            Case Else
                                Select Case udtStyle.ULength
                                    ' For lengths 1 to 3 the CF is extended by SeamAll above the
                                    ' neck and by HemAllowance below the hem; other lengths get a
                                    ' plain line.
                                    Case 1, 2, 3

                                        DrawCF(CfHem, CfNeckPt)

                                        If udtSetting.SeamAll > 0 Then
                                            dpP1.X = CfNeckPt.X
                                            dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                            DrawCF(CfNeckPt, dpP1)

                                            dpP1.X = CfHem.X
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            DrawCF(CfHem, dpP1)
                                        End If

                                    Case Else
                                        AddLineBP(CfHem, CfNeckPt)
                                End Select

                        End Select

                        dpP0.X = -0.125
                        dpP0.Y = CfNeckPt.Y - 1
                        DrawCFText(dpP0)


                    ElseIf udtStyle.FDarts = 7 Then
                        ' The CF neck point and the point on X 0 at the dart height are each moved
                        ' with LinePt from the upper dart point, using SideDartAngle and their
                        ' current distance; the gap between CenterTop and CenterBottom is where
                        ' the dart opens at the center front.
                        LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                        LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                        CenterBottom.X = 0
                        CenterBottom.Y = FUDartPoint.Y
                        LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                        LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                        ' START DRAW LINE FROM CFNECK PT TO CENTERTOP
                        Select Case udtStyle.FDartShape
                            Case 1
                                AddLineBP(CfNeckPt, CenterTop)
                                AddLineBP(CfHem, CenterBottom)

                                ' Of the outputs of this call, only the straight-leg shape uses
                                ' DartPt; the curved legs below start at FUDartPoint.
                                Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)

                                'Next we move from the FUDart point to Center Top and find the mid point, for the pivot point in the curve
                                Call LocateMid(FUDartPoint, CenterTop, dpMidDart)
                                'flip line order
                                LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                                'GET PIVIT POINT
                                LinePt(dpMidDart, FUDartPoint, LegLength, -gdRAngle, dpP2)
                                ' The curve control point lies a quarter from the leg midpoint
                                ' toward the point LinePt gives for a -gdRAngle turn; the lower
                                ' leg below uses +gdRAngle.
                                Call Locate(dpMidDart, dpP2, 0.25, dpP2)

                                'flip points order
                                Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, CenterTop)

                                Call LocateMid(FUDartPoint, CenterBottom, dpMidDart)
                                'flip lines order
                                LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                                LinePt(dpMidDart, FUDartPoint, LegLength, gdRAngle, dpP2)
                                Call Locate(dpMidDart, dpP2, 0.25, dpP2)

                                'flip points order
                                Call DrawCurvedUpperDartLeg(FUDartPoint, dpP2, CenterBottom)

                            Case 2
                                ' Shape 2 replaces the legs with an arc through CenterTop. The arc
                                ' runs between points one unit from CenterTop toward the neck and
                                ' one unit from CenterBottom toward the hem, and each of those
                                ' points gets an ease mark.
                                Call Locate(CenterTop, CfNeckPt, 1, P0)
                                Call Locate(CenterBottom, CfHem, 1, P1)
                                Call EaseCircleMarking(P0)
                                Call EaseCircleMarking(P1)
                                AddLineBP(CfNeckPt, P0)
                                AddLineBP(CfHem, P1)
                                AddArcBP(P0, CenterTop, P1)
                            Case Else
                                AddLineBP(CfNeckPt, CenterTop)
                                AddLineBP(CfHem, CenterBottom)
                                Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                                Call DrawDartLeg(CenterTop, DartPt)
                                Call DrawDartLeg(CenterBottom, DartPt)
                                ' Only the straight-leg shape places the CF text, at half of
                                ' CenterBottom's height.
                                dpP0.X = -0.125
                                dpP0.Y = CenterBottom.Y / 2
                                DrawCFText(dpP0)
                        End Select
                        ' END  DRAW LINE FROM CFNECK PT TO CENTERTOP

                        'ONE PT SEAM ALLOWANCE
                        If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 2 Then

                            ' This draws the hem corner of the allowance: a drop of HemAllowance
                            ' at SeamAll right of the hem point, then a line across from the hem's
                            ' X at the lowered level. With the hem at (0, 0), SeamAll 0.5 and
                            ' HemAllowance 1.5, the lines run (0.5, 0) to (0.5, -1.5) and (0,
                            ' -1.5) to (0.5, -1.5).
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
                        ' ENDING ONE PT SEAMALLOWANCE

                    ElseIf udtStyle.FNeckline = 8 Then
                        ' Neckline 8 without dart code 7 draws nothing here.
                        Exit Sub
                    Else
                        DrawCF(CfHem, CfNeckPt)

                        If Not udtStyle.CFBoxPleat And udtStyle.FNeckline <> 14 Then
                            ' gActiveCAD.Last is called right after DrawCF, so the entity whose
                            ' handle lands in glEHandle0 comes from that call; mirror-line data is
                            ' attached only when Last returns True.
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                        End If

                        dpP0.X = CfHem.X - 0.125
                        dpP0.Y = CfNeckPt.Y - 1
                        DrawCFText(dpP0)

                        ' The place-on-fold text uses the same condition as the mirror data above:
                        ' no box pleat and a neckline other than 14.
                        If udtStyle.FNeckline <> 14 Then
                            If Not udtStyle.CFBoxPleat Then
                                dpP0.X = -0.125
                                dpP0.Y = CfNeckPt.Y - 2
                                DrawPlaceOnFoldText(dpP0, gdRAngle)
                            End If
                        End If
                        ' Inset Yoke with yoke gathers adds a hemline from the extension edge
                        ' across to X 0.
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

                        If udtSetting.SeamAll > 0 And Not udtStyle.CFBoxPleat Then FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)

                        ' gdpCfPleatAtNeck is set even without a pleat: half the pleat width out
                        ' from X 0 at neck height, so PleatWidth 2 gives X 1.
                        gdpCfPleatAtNeck.X = udtSetting.PleatWidth / 2
                        gdpCfPleatAtNeck.Y = CfNeckPt.Y

                        ' With closure 0 and collar 11, a marking is drawn left of the CF. A
                        ' vertical runs from SeamAll above the neck to 6 below it at X
                        ' -((ButtonWidth + 0.5) / 2), which is -0.75 for ButtonWidth 1. A
                        ' horizontal then runs back to X 0 at 6 below the neck.
                        If udtStyle.UClosure = 0 And udtStyle.CollarStyle = 11 Then

                            dpP0.X = -((udtSetting.ButtonWidth + 0.5) / 2)
                            dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll

                            dpP1.X = -((udtSetting.ButtonWidth + 0.5) / 2)
                            dpP1.Y = CfNeckPt.Y - 6
                            DrawMarkings(dpP0, dpP1)

                            dpP0.X = 0
                            dpP0.Y = CfNeckPt.Y - 6
                            dpP1.X = -((udtSetting.ButtonWidth + 0.5) / 2)
                            dpP1.Y = CfNeckPt.Y - 6
                            DrawMarkings(dpP0, dpP1)
                        End If

                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The CF is drawn by style name rather than by closure code. A hem-allowance corner follows
    ''' when SeamAll is set and the hem shape is not 2. gdpCfHem is reset to the origin first, and
    ''' only Pleated Crossover and Belted set it again.
    ''' </summary>
    Friend Sub DrawFrontClosureByStyle(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal FNeckPt As Point2d, ByVal CfHem As Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim DartLength As Double
        Dim FBack As Double

        GetHemAllowance(HemAllowance)

        Dim FMidNeck As Double = 0
        ' GetExtensions is called with FExtension and a zeroed FMidNeck; FMidNeck is not read
        ' afterwards.
        GetExtensions(FExtension, FMidNeck)

        ' BustAdj and the two GetHip values are loaded for every style; only Belissima Cape reads
        ' BustAdj, and only Pleated Crossover reads DartLength.
        BustCupAdjustment(BustAdj)
        GetHip(DartLength, FBack)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        gdpCfHem.X = 0
        gdpCfHem.Y = 0

        Select Case udtStyleText.UStyle
            Case "Flapper"
                DrawCF(CfNeckPt, CfHem)

            ' Belissima Cape draws nothing here. It only moves the global CF neck point out to the
            ' extension and to Cf - FNeckDepth + 2 × BustAdj, which is 16 - 3 + 0.5 = 13.5 for
            ' BustAdj 0.25.
            Case "Belissima Cape"
                gdpCfNeckPt.X = FExtension
                gdpCfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth + (BustAdj * 2)

            Case "Pleated Crossover"
                ' CENTER FRONT
                'GET FBODYSIDE
                'IF = PANT OR SKIRT FRONT POINT WILL BE DARTPT
                'ENDIF - HALTER FRONT POINT WILL BE SIDE NECK
                FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + 0.5)
                ' FExtension has just been reset to DartPtHorz - 1 plus half the button width plus
                ' 0.5; DartPtHorz 4 and ButtonWidth 1 give 4. FindInt is given the line through
                ' the two global neck points and the CF line, and returns P0.
                FindInt(gdpFNeckPt, gdpCfNeckPt, CfNeckPt, CfHem, P0)
                gdpCfHem.X = FExtension
                gdpCfHem.Y = CfHem.Y
                ' Body side 2 draws the CF only from P0 up to the global CF neck height, then a
                ' step left to -DartLength / 2 and a line straight down to the hem. A pleat
                ' marking sits a further half pleat width out, so DartLength 4 and PleatWidth 2
                ' put it at X -3.
                Select Case giFBodySide
                    Case 2
                        dpP0.X = P0.X
                        dpP0.Y = gdpCfNeckPt.Y
                        DrawCF(P0, dpP0)
                        dpP0.X = -(DartLength / 2)
                        dpP0.Y = gdpCfNeckPt.Y
                        AddLineBP(gdpCfNeckPt, dpP0)
                        dpP1.X = dpP0.X
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                        ' DRAW PLEATS
                        dpP0.X = -(DartLength / 2 + udtSetting.PleatWidth / 2)
                        dpP0.Y = gdpCfNeckPt.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = CfHem.Y
                        DrawMarkings(dpP0, dpP1)

                        CircleMarking(dpP0)

                    ' Other sides draw the CF from P0 to the hem, and an edge from the global CF
                    ' neck point down to gdpCfHem at the extension.
                    Case Else
                        DrawCF(P0, CfHem)
                        AddLineBP(gdpCfNeckPt, gdpCfHem)
                End Select

            Case "Victorian"
                ' CHANGE FROM HEMLINE TO NECKLINE
                CfNeckPt.Y = gdpNeckBottom.Y - 3
                ' Victorian draws from 3 below the global neck bottom to the hem.
                AddLineBP(CfNeckPt, CfHem)

            ' The CF is broken between HipDepth minus and plus half GodetHeight below Y 0, and
            ' both ends are joined to a point half GodetHeight left. With HipDepth 8 and
            ' GodetHeight 4, the breaks are at Y -6 and -10 and the point is (-2, -8).
            Case "Diamond Inset"

                gdpCenterTop.X = 0
                gdpCenterTop.Y = -(udtSetting.HipDepth - (udtSetting.GodetHeight / 2))
                gdpCenterBottom.X = 0
                gdpCenterBottom.Y = -(udtSetting.HipDepth + (udtSetting.GodetHeight / 2))

                DrawCF(CfNeckPt, gdpCenterTop)
                DrawCF(gdpCenterBottom, CfHem)
                dpP0.X = -(udtSetting.GodetHeight / 2)
                dpP0.Y = -udtSetting.HipDepth

                DrawCF(gdpCenterTop, dpP0)
                DrawCF(gdpCenterBottom, dpP0)


            ' Diamonds 1 draws the CF only from the neck to one above the upper dart point.
            Case "Diamonds 1"

                CfTop.X = CfNeckPt.X
                CfTop.Y = FUDartPoint.Y + 1
                DrawCF(CfNeckPt, CfTop)

            ' The CF runs from the neck down one unit, out to (upper dart X + 1, 5), back to the
            ' origin, and on down to the hem.
            Case "Diamond Insets"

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

                ' Each slanted edge gets a parallel marking. Its ends are found SeamAll along the
                ' edge and SeamAll out at right angles, then moved toward each other by twice
                ' SeamAll at one end and half SeamAll at the other.
                If udtSetting.SeamAll > 0 Then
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

                If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfTop, udtSetting.SeamAll, False, 2)
                If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(gdpCenterBottom, udtSetting.SeamAll, True, 2)

            ' Teardrop Insets draws the CF from the neck down one unit, then a straight line to
            ' (-2, neck - 4). An arc follows through (-0.25, neck - 8) to (0, neck - 8), and the
            ' CF continues from there to the hem.
            Case "Teardrop Insets"

                CfTop.X = CfNeckPt.X
                CfTop.Y = CfNeckPt.Y - 1
                DrawCF(CfNeckPt, CfTop)

                'LIKE DIAMOND INSETT
                dpP0.X = 0 - 2
                dpP0.Y = CfNeckPt.Y - 4
                DrawCF(dpP0, CfTop)

                dpP1.X = (0 - 2) + 1.75
                dpP1.Y = dpP0.Y - 4

                dpP2.X = 0
                dpP2.Y = dpP0.Y - 4
                DrawArcMarkings(dpP0, dpP1, dpP2)

                DrawCF(dpP2, CfHem)


                ' The allowance markings follow the same outline. One line is offset SeamAll from
                ' the straight edge. One arc starts from points SeamAll along the arc from each
                ' end, each moved out at right angles, and passes through a point SeamAll above
                ' the arc's middle point.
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
                If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfNeckPt, udtSetting.SeamAll, True, 1)
                If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfTop, udtSetting.SeamAll, False, 2)
                If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(dpP2, udtSetting.SeamAll, True, 1)

            ' Belted halves the angle INCHtoRAD gives for HemFlare over the line from 0 to Cf.
            ' That angle and the current CF length are passed to LinePt to place a new CfHem,
            ' which becomes gdpCfHem at the end.
            Case "Belted"

                ' NECKLINE ROTATION
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = 0
                dpP1.Y = udtMeas.Cf
                dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
                dAngle = dAngle / 2
                LegLength = LINELENGTH(CfNeckPt, CfHem)
                LinePt(CfNeckPt, CfHem, LegLength, dAngle, CfHem)

                ' DRAW A LINE FROM WAIST TO HEM
                AddLineBP(CfHem, CfNeckPt)

                ' DRAW WAIST TIE
                dpP0.X = 0
                ' The waist tie edge is a curve from X 0 through X 0.25 at hem height to the moved
                ' hem point.
                dpP0.Y = CfHem.Y
                dpP1.X = 0.25
                dpP1.Y = CfHem.Y
                DrawHemlineCurve(dpP0, dpP1, CfHem)
                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y - 1
                DrawCFText(dpP0)

                If udtSetting.SeamAll > 0 Then
                    ' WAIST TIE

                    ' SEAMLINE FROM CF
                    Locate(CfHem, CfNeckPt, udtSetting.SeamAll, P0)
                    LinePt(CfHem, P0, udtSetting.SeamAll, -gdRAngle, P0)

                    ' SEAM LINE FROM COTD
                    Locate(CfNeckPt, CfHem, udtSetting.SeamAll, P1)
                    LinePt(CfNeckPt, P1, udtSetting.SeamAll, gdRAngle, P1)

                    ' SEAM LINE BETWEEN P0 AND P1 TO HEM
                    Locate(P0, P1, -udtSetting.HemWidth, P1)
                    DrawHemlineSeam(P0, P1)
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = 0.25
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, P1)
                End If
                gdpCfHem.X = CfHem.X
                gdpCfHem.Y = CfHem.Y

            ' Scarf Wrap ignores the incoming extension and uses 12. The CF becomes a marking, and
            ' the outline is a top edge from the neck to X 12, a vertical at X 12 down to the hem,
            ' and the hemline back to the CF.
            Case "Scarf Wrap"
                FExtension = 12

                ' CF FROM NECKLINE TO HEMLINE
                DrawMarkings(CfNeckPt, CfHem)

                ' LINE 1
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                AddLineBP(dpP0, CfNeckPt)

                ' LINE 6
                dpP0.X = FExtension
                dpP0.Y = CfNeckPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)

                ' LINE 7 HEMLINE
                DrawHemline(CfHem, dpP1)

                ' Here the hem corner stands at X 12 + SeamAll, and its horizontal starts at X 0.
                If udtSetting.SeamAll > 0 Then

                    ' SEAMLINE FROM FEXTENSION
                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = CfHem.Y
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    ' SEAMLINE FROM CF
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - HemAllowance
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

            ' Twist moves the CF neck point and the dart-height center point with LinePt and
            ' SideDartAngle, as the darted fronts do. CenterTop is then placed 6 from the neck
            ' along that line, and the neck point is turned by the angle INCHtoRAD gives for 1 at
            ' that distance. CenterBottom drops below CenterTop by CenterTop's X, so a CenterTop
            ' at (2, 9) gives Y 7. An arc a quarter left of CenterTop joins the two.
            Case "Twist"

                FNeckPt.X = gdpFNeckPt.X
                FNeckPt.Y = gdpFNeckPt.Y
                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                CenterBottom.X = 0
                CenterBottom.Y = FUDartPoint.Y
                LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                Locate(CfNeckPt, CenterTop, 6, CenterTop)
                dAngle = INCHtoRAD(CenterTop, CfNeckPt, 1)
                LinePt(CenterTop, CfNeckPt, 6, -dAngle, CfNeckPt)
                CenterBottom.Y = CenterTop.Y - CenterTop.X
                AddLineBP(FNeckPt, CfNeckPt)
                AddLineBP(CfNeckPt, CenterTop)
                CircleMarking(CfNeckPt)
                CircleMarking(CenterTop)

                AddLineBP(CfHem, CenterBottom)

                dpP0.X = CenterTop.X - 0.25
                dpP0.Y = CenterTop.Y
                AddArcBP(CenterTop, dpP0, CenterBottom)

                dpP0.X = -0.125
                dpP0.Y = CenterBottom.Y / 2
                DrawCFText(dpP0)

            ' Stepped Inset Panel measures from the neck point to the module-level CfWaistPt field
            ' and recomputes FExtension with the Pleated Crossover formula. It then draws the CF,
            ' a neck line out to the extension, and a line down to 2 above the waist.
            Case "Stepped Inset Panel"
                ' from side neck to waist
                gdCFLength = LINELENGTH(CfNeckPt, CfWaistPt)
                FExtension = (udtSetting.DartPtHorz - 1) + ((udtSetting.ButtonWidth / 2) + 0.5)
                gdpNeckTop.X = CfNeckPt.X + FExtension
                gdpNeckTop.Y = CfNeckPt.Y

                gdpCenterTop.X = CfWaistPt.X + FExtension
                gdpCenterTop.Y = CfWaistPt.Y + 2

                gdpCenterBottom.X = CfWaistPt.X
                gdpCenterBottom.Y = CfWaistPt.Y

                DrawCF(CfNeckPt, CfWaistPt)
                AddLineBP(CfNeckPt, gdpNeckTop)
                AddLineBP(gdpNeckTop, gdpCenterTop)

            ' The lower CF end lies halfway between the neck and the point on X 0 at the dart
            ' height. The neck point and that end are moved with SideDartAngle, and one line to
            ' the dart point is drawn on the layer GetLayer gives for 7 before switching back with
            ' 3.
            Case "X Yoke"
                ' from waist to hem
                gdpCenterBottom.X = 0
                gdpCenterBottom.Y = FUDartPoint.Y

                LocateMid(CfNeckPt, gdpCenterBottom, gdpCenterBottom)

                LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)

                LegLength = LINELENGTH(FUDartPoint, gdpCenterBottom)
                LinePt(FUDartPoint, gdpCenterBottom, LegLength, SideDartAngle, gdpCenterTop)

                AddLineBP(CfNeckPt, gdpCenterTop)
                GetLayer(iLayerNum, LayerColor, 7)
                AddLineBP(gdpCenterTop, FUDartPoint)
                GetLayer(iLayerNum, LayerColor, 3)

                DrawCF(gdpCenterBottom, CfHem)
                'DRAW AND INDICATE GREEN LINE SEAM ALLOWANCE
                dpP0.X = gdpCenterBottom.X - udtSetting.SeamAll
                dpP0.Y = gdpCenterBottom.Y
                DrawMarkings(gdpCenterBottom, dpP0)
                AddLineBP(gdpCenterBottom, FUDartPoint)

                dpP0.X = -0.125
                dpP0.Y = (gdpCenterBottom.Y / 2)
                DrawCFText(dpP0)

        End Select
        ' START SEAM ALLOWANCE FOR VERTICAL LINES
        If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 2 Then
            ' Styles in the first list draw no hem allowance here. The second list draws only the
            ' drop below CfHem. All others draw the full corner, whose horizontal runs to the
            ' absolute X SeamAll.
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
        End If      ' END HEMLINE SEAM ALLOWANCE
        ' ENDING SEAM ALLOWANCE FOR VERTICAL LINES
    End Sub

    ''' <summary>
    ''' The CF has no extension. Outside neckline 37, the routine returns before drawing anything
    ''' when the neck and hem are at the same height. On component flag 2 it draws only the line and
    ''' the CF text.
    ''' </summary>
    Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal SideDartAngle As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        If udtStyle.FNeckline = 37 Then
            ' DRAW PANTYHOSE PATTERN
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)

            ' This draws three outline lines: a vertical at X 3 and the two joins back to the neck
            ' and hem points.
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y

            AddLineBP(dpP0, dpP1)
            AddLineBP(CfNeckPt, dpP0)
            AddLineBP(dpP1, CfHem)

        Else

            If CfNeckPt.Y = CfHem.Y Then
                Exit Sub
            ElseIf giComponentFlag = 2 Then
                AddLineBP(CfHem, CfNeckPt)

                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y - 1
                DrawCFText(dpP0)

            Else
                ' Dart code 7 repeats the center-front dart from DrawFrontNoClosure, but its
                ' curved legs start at DartPt and use a 0.1 control offset.
                If udtStyle.FDarts = 7 Then
                    BustCupAdjustment(BustAdj)

                    GetFrontDartPoint(FUDartPoint, FLDartPoint)

                    LegLength = LINELENGTH(FUDartPoint, CfNeckPt)
                    LinePt(FUDartPoint, CfNeckPt, LegLength, SideDartAngle, CfNeckPt)
                    CenterBottom.X = 0
                    CenterBottom.Y = FUDartPoint.Y
                    LegLength = LINELENGTH(FUDartPoint, CenterBottom)
                    LinePt(FUDartPoint, CenterBottom, LegLength, SideDartAngle, CenterTop)

                    AddLineBP(CfNeckPt, CenterTop)
                    AddLineBP(CfHem, CenterBottom)

                    ' DRAW FRONT OF CF
                    Select Case udtStyle.FDartShape
                        Case 1
                            Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)

                            'Next we move from the FUDart point to Center Top and find the mid point, for the pivot point in the curve
                            LocateMid(FUDartPoint, CenterTop, dpMidDart)
                            'flip line order
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            'GET PIVIT POINT
                            LinePt(dpMidDart, FUDartPoint, LegLength, -gdRAngle, dpP2)
                            ' Here the control point sits 0.1 from the leg midpoint, against 0.25
                            ' in DrawFrontNoClosure.
                            Locate(dpMidDart, dpP2, 0.1, dpP2)
                            'flip points order
                            DrawCurvedUpperDartLeg(DartPt, dpP2, CenterTop)

                            LocateMid(FUDartPoint, CenterBottom, dpMidDart)
                            'flip lines order
                            LegLength = LINELENGTH(FUDartPoint, dpMidDart)
                            LinePt(dpMidDart, FUDartPoint, LegLength, gdRAngle, dpP2)
                            Locate(dpMidDart, dpP2, 0.1, dpP2)
                            'flip points order
                            DrawCurvedUpperDartLeg(DartPt, dpP2, CenterBottom)

                        Case 2

                            ' Shape 2 bends the opening into an arc through a point 0.1 right of
                            ' the midpoint of CenterTop and CenterBottom, with ease marks one unit
                            ' from each end toward the neck and the hem.
                            LocateMid(CenterTop, CenterBottom, P0)
                            P0.X = P0.X + 0.1

                            AddArcBP(CenterTop, P0, CenterBottom)

                            Locate(CenterTop, CfNeckPt, 1, P0)
                            Locate(CenterBottom, CfHem, 1, P1)

                            EaseCircleMarking(P0)
                            EaseCircleMarking(P1)

                        Case Else


                            Call TrueDartEnd(CenterTop, CenterBottom, dpP0, FUDartPoint, DartPt)
                            Call DrawDartLeg(CenterTop, DartPt)
                            Call DrawDartLeg(CenterBottom, DartPt)
                    End Select

                    'END OF FRONT OF CF
                    dpP0.X = -0.125
                    ' The CF text goes 3 below CenterBottom.
                    dpP0.Y = CenterBottom.Y - 3
                    DrawCFText(dpP0)

                Else
                    ' Hem shape 6 stops the CF 3 above the hem and draws an arc from (FExtension,
                    ' hem + 3) through (-2.75, hem) to (-3, hem).
                    If udtStyle.HemShape = 6 Then
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y + 3
                        AddLineBP(dpP0, CfNeckPt)
                        'DRAW CIRCLE WITH LINE MARKING WITH 3 PTS
                        ' BASE ON RAW 31, 70, 72
                        ' LINE MARKING (DOTTED LINE)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3

                        dpP1.X = -2.75
                        dpP1.Y = CfHem.Y

                        dpP2.X = -3
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                        'END CIRCLE WITH LINE MARKING

                    Else
                        AddLineBP(CfHem, CfNeckPt)

                        ' Neckline 38 gets a circle marking at the neck point.
                        If udtStyle.FNeckline = 38 Then
                            CircleMarking(CfNeckPt)
                        End If

                    End If

                    ' In the darted path gdFinCFLength is left unchanged; it is set here and in
                    ' the neckline 37 path.
                    gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)

                    If Not giComponentFlag = 2 Then
                        dpP0.X = CfNeckPt.X - 0.125
                        dpP0.Y = CfNeckPt.Y - 1
                        DrawCFText(dpP0)
                    End If
                End If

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

                ' Allowances are finished only for hem shape 1, outside the listed vest and crop
                ' styles, and not for component flag 2, garment types 3 and 5, or neckline 14.
                If udtSetting.SeamAll > 0 Then
                    Select Case udtStyleText.UStyle
                        Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped"

                        Case Else
                            Select Case udtStyle.HemShape
                                Case 1
                                    If Not giComponentFlag = 2 And Not giGarmentType = 3 And Not udtStyle.FNeckline = 14 And Not giGarmentType = 5 Then FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)

                            End Select

                    End Select
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' The CF gets a button extension: the CF line, an outer edge at the extension, a top edge at
    ''' neck height and a hem edge. Outside neckline 37 the routine also records gdFinCFLength and
    ''' gdStartButton (the neck Y) and finishes the allowances for qualifying hems.
    ''' </summary>
    Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)
        GetHemAllowance(HemAllowance)
        If udtStyle.FNeckline = 37 Then
            '   DRAW FRONT
            Dim FinButtonWidth As Double = (udtSetting.ButtonWidth / 2) + 0.5
            DrawCF(CfNeckPt, CfNeckPt)
            gdFinCFLength = LINELENGTH(CfNeckPt, CfHem)
            dpP0.X = 3
            dpP0.Y = CfNeckPt.Y
            dpP1.X = 3
            dpP1.Y = CfHem.Y
            AddLineBP(dpP0, dpP1)
            AddLineBP(CfNeckPt, dpP0)
            AddLineBP(dpP1, CfHem)
            dpP0.X = FExtension + FinButtonWidth
            dpP0.Y = CfHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = CfNeckPt.Y
            DrawMarkings(dpP0, dpP1)
        Else
            ' Hem shape 6 draws the CF and the extension edge from 3 above the hem, with the same
            ' arc as the zipper routine. Here the extension is measured from X 0, not from the
            ' neck point's X.
            If udtStyle.HemShape = 6 Then
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y + 3
                'CIRCLE WITH LINE MARKING
                'DRAW CIRCLE WITH LINE MARKING WITH 3 PTS
                DrawCF(dpP0, CfNeckPt)
                ' BASE ON RAW 31, 70, 72
                ' LINE MARKING (DOTTED LINE)
                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3

                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = CfHem.Y + 3

                dpP1.X = -2.75
                dpP1.Y = CfHem.Y

                dpP2.X = -3
                dpP2.Y = CfHem.Y
                AddArcBP(dpP0, dpP1, dpP2)
                'END CIRCLE WITH LINE MARKING
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y
                Select Case udtStyle.FNeckline

                    ' Necklines 11 and 12 get the neck edge as a marking instead of an outline
                    ' line.
                    Case 11, 12
                        'New marking of sweetheart
                        DrawMarkings(CfNeckPt, dpP1)
                    Case Else
                        AddLineBP(CfNeckPt, dpP1)
                End Select
            Else

                ' DRAW FRONT
                DrawCF(CfHem, CfNeckPt)

                ' The extension edge stands FExtension right of the neck point's X.
                dpP0.X = CfNeckPt.X + FExtension
                dpP0.Y = CfHem.Y

                dpP1.X = CfNeckPt.X + FExtension
                dpP1.Y = CfNeckPt.Y

                AddLineBP(dpP0, dpP1)

                dpP1.X = CfNeckPt.X + FExtension
                dpP1.Y = CfNeckPt.Y

                Select Case udtStyle.FNeckline

                    Case 11, 12

                        DrawMarkings(CfNeckPt, dpP1)
                    Case Else
                        AddLineBP(CfNeckPt, dpP1)
                End Select

                dpP0.X = CfNeckPt.X + FExtension
                dpP0.Y = CfHem.Y

                ' Hem shapes 1 and 7 with treatment 0 get a hemline, except for the vest, crop and
                ' oversized styles, garment type 5 and component flag 2. Inset Yoke's hem runs
                ' from the extension to X 0.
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
                                        AddLineBP(dpP0, dpP1)
                                    Else
                                        DrawHemline(dpP0, dpP1)
                                    End If
                                Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                                    AddLineBP(dpP0, CfHem)
                                Case Else
                                    If giGarmentType = 5 Then
                                        AddLineBP(dpP0, CfHem)
                                    Else
                                        If giComponentFlag = 2 Then
                                            AddLineBP(dpP0, CfHem)
                                        Else
                                            DrawHemline(dpP0, CfHem)
                                        End If
                                    End If
                            End Select
                        Else
                            AddLineBP(dpP0, CfHem)
                        End If

                    Case Else
                        AddLineBP(dpP0, CfHem)
                End Select
            End If

            gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
            gdStartButton = CfNeckPt.Y
            dpP0.X = CfNeckPt.X - 0.125
            dpP0.Y = CfNeckPt.Y - 1
            DrawCFText(dpP0)

            ' Every finishing route needs treatment 0 and a component flag other than 2. Flapper
            ' finishes only hem shape 1, the general case also takes shape 7, and the vest, crop
            ' and oversized styles are not finished.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyleText.UStyle


                    Case "Classic Vest", "Pinafore Vest", "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                        'no change

                    Case "Flapper"
                        Select Case udtStyle.ULength
                            Case 4
                                If Not giComponentFlag = 2 Then
                                    If udtStyle.HemlineTreatment = 0 Then
                                        Select Case udtStyle.HemShape
                                            Case 1
                                                FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                                        End Select
                                    End If
                                End If
                            Case Else
                                If Not giComponentFlag = 2 Then
                                    If udtStyle.HemlineTreatment = 0 Then
                                        Select Case udtStyle.HemShape
                                            Case 1
                                                FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)
                                        End Select
                                    End If
                                End If
                        End Select

                    Case Else
                        If Not giGarmentType = 5 And Not giComponentFlag = 2 Then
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

    ''' <summary>
    ''' The CF is drawn as a line, a fold marking stands at FExtension, and the outer edge lies at
    ''' three times FExtension; a fold at 1.25 puts the edge at 3.75. The top edge runs from the
    ''' neck point to the outer edge.
    ''' </summary>
    Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)
        DrawCF(CfNeckPt, CfHem)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y - 2
        DrawCFText(dpP0)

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
        AddLineBP(dpP0, dpP1)

        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y
        AddLineBP(CfNeckPt, dpP1)

        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y
        Select Case udtStyle.HemShape
            Case 1
                If udtStyle.HemlineTreatment = 0 Then

                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Oversized", "Oversized Shirt"
                            AddLineBP(dpP0, CfHem)
                        Case Else
                            If giGarmentType = 5 Then
                                AddLineBP(dpP0, CfHem)
                            Else
                                DrawHemline(dpP0, CfHem)
                            End If

                    End Select
                Else
                    AddLineBP(dpP0, CfHem)
                End If

            Case Else
                AddLineBP(dpP0, CfHem)
        End Select

        If udtSetting.SeamAll > 0 Then
            If Not giGarmentType = 5 Then
                If udtStyle.HemlineTreatment = 0 Then
                    ' For hem shapes above 1 the hem allowance is narrowed to SeamAll before
                    ' finishing, and the finish is given the full 3 × FExtension width.
                    If udtStyle.HemShape > 1 Then HemAllowance = udtSetting.SeamAll
                    FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension * 3)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The placket is laid out in multiples of a base width: half the button width plus 0.25 below
    ''' 0.75, or plus 0.5 from 0.75 up. ButtonWidth 1 gives base 1, markings at X 1, 3 and 4.875,
    ''' and the outer edge at FExtension. The neck edge zigzags between neck height and 0.125 above
    ''' it across those points.
    ''' </summary>
    Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim ButtonExt As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)
        ' The two tests together cover every width, so ButtonExt always receives one of the two
        ' values.
        If udtSetting.ButtonWidth < 0.75 Then ButtonExt = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then ButtonExt = 0.5

        DrawCF(CfHem, CfNeckPt)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y

        dpP0.X = -0.125
        dpP0.Y = CfNeckPt.Y - 1
        DrawCFText(dpP0)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        Select Case udtStyle.HemShape
            Case 1

                If giGarmentType = 5 Then
                    AddLineBP(dpP0, CfHem)
                Else
                    ' The hemline test compares the style text with "None", while the seam finish
                    ' below tests the numeric treatment code 0.
                    If udtStyleText.HemlineTreatment = "None" Then
                        DrawHemline(dpP0, CfHem)
                    Else
                        AddLineBP(dpP0, CfHem)
                    End If
                End If

            Case Else
                AddLineBP(dpP0, CfHem)
        End Select

        dpP0.X = (udtSetting.ButtonWidth / 2) + ButtonExt  'FINBUTTWD

        dpP0.Y = CfHem.Y
        dpP1.X = (udtSetting.ButtonWidth / 2) + ButtonExt
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)

        dpP0.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 3
        dpP0.Y = CfHem.Y
        dpP1.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 3
        dpP1.Y = CfNeckPt.Y + 0.125
        DrawMarkings(dpP0, dpP1)

        dpP0.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 5 - 0.125
        dpP0.Y = CfHem.Y
        dpP1.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 5 - 0.125
        dpP1.Y = CfNeckPt.Y
        DrawMarkings(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 0.125
        AddLineBP(dpP0, dpP1)

        dpP1.X = (udtSetting.ButtonWidth / 2) + ButtonExt
        dpP1.Y = CfNeckPt.Y
        AddLineBP(CfNeckPt, dpP1)

        dpP0.X = (udtSetting.ButtonWidth / 2) + ButtonExt
        dpP0.Y = CfNeckPt.Y
        dpP1.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 3
        dpP1.Y = CfNeckPt.Y + 0.125
        AddLineBP(dpP0, dpP1)

        dpP0.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 3
        dpP0.Y = CfNeckPt.Y + 0.125
        dpP1.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 5 - 0.125
        dpP1.Y = CfNeckPt.Y
        AddLineBP(dpP0, dpP1)

        dpP0.X = ((udtSetting.ButtonWidth / 2) + ButtonExt) * 5 - 0.125
        dpP0.Y = CfNeckPt.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 0.125
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            If Not giGarmentType = 5 Then
                If udtStyle.HemlineTreatment = 0 Then

                    Select Case udtStyle.HemShape
                        Case 1
                            FinishFrontSeamAllowances(CfNeckPt, CfHem, FExtension)

                    End Select
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The CF is drawn together with a wrap edge that runs from the neck point to the extension at
    ''' Y 0, or at the kick-pleat height for belted fronts, and on down to the hem. Garment types 3
    ''' and 5 have their own layouts and never get finished allowances here.
    ''' </summary>
    Friend Sub DrawSurpliceClosure(ByVal FExtension As Double, ByVal FNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        Dim CfPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)

        ' CfPt is the origin; CF lines run from the hem up to it, so the CF ends at Y 0.
        CfPt.X = 0
        CfPt.Y = 0

        Select Case giGarmentType
            Case 3, 5
                Select Case udtStyle.ULength
                    Case 4

                        If Not giComponentFlag = 2 Then
                            DrawCF(CfHem, CfPt)

                        Else
                            AddLineBP(CfHem, CfPt)
                        End If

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

                        If giComponentFlag = 2 Then
                            dpP1.X = 0
                            dpP1.Y = 0
                            AddLineBP(CfHem, dpP1)

                            dpP1.X = FExtension
                            dpP1.Y = 0
                            AddLineBP(gdpFNeckPt, dpP1)

                            ' The vertical below Y 0 is drawn only when the hem lies below it.
                            If CfHem.Y < 0 Then
                                dpP0.X = FExtension
                                dpP0.Y = 0
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y
                                AddLineBP(dpP0, dpP1)
                            End If
                        Else
                            ' Outside component flag 2, the CF runs from the hem up to Y 8, and
                            ' the neck line goes straight to the extension at hem height.
                            dpP1.X = 0
                            dpP1.Y = 8
                            DrawCF(CfHem, dpP1)

                            dpP1.X = FExtension
                            dpP1.Y = CfHem.Y
                            AddLineBP(FNeckPt, dpP1)
                        End If
                        ' END COTD

                        ' LINE
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        AddLineBP(CfHem, dpP1)
                End Select

            Case Else
                If giComponentFlag = 2 Then
                    If CfHem.Y < 0 Then AddLineBP(CfHem, CfPt)

                Else
                    ' CENTER FRONT
                    If CfHem.Y < 0 Then DrawCF(CfHem, CfPt)
                End If
                dpP1.X = FExtension
                ' A belted front ends the wrap line at KickPleatHeight instead of 0.
                If udtStyle.BeltedFront = True Then
                    dpP1.Y = udtSetting.KickPleatHeight
                Else
                    dpP1.Y = 0
                End If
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
                ' A hemline is drawn only with treatment 0 or less, hem shape 1 or less, and a
                ' component flag other than 2.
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
            If Not giGarmentType = 3 And Not giGarmentType = 5 Then
                Select Case udtStyle.HemShape
                    Case 1
                        Select Case udtStyleText.HemlineTreatment
                            Case "None"
                                FinishFrontSeamAllowances(CfPt, CfHem, FExtension)
                        End Select

                End Select
            End If
        End If
    End Sub

    ''' <summary>
    ''' The routine draws a CF marking and a line from the neck to the extension; for Raglan the
    ''' line starts at the raglan mid-neck point. Garment types 2, 4 and 7 and types 3 and 5 have
    ''' separate layouts, other types draw nothing after the layer is set, and no seam allowances
    ''' are finished.
    ''' </summary>
    Friend Sub DrawVeeFrontClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)
        Select Case giGarmentType
            Case 2, 4, 7
                Select Case udtStyleText.UStyle
                    Case "Peplum", "Crop Top", "Cropped"
                        ' The CF runs from half a unit above the hem to 4 below the neck. The neck
                        ' and hem lines meet at the extension at half the neck point's Y, so a
                        ' neck Y of 12 gives 6.
                        dpP0.X = 0
                        dpP0.Y = CfHem.Y + 0.5

                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y - 4
                        DrawCF(dpP0, dpP1)

                        ' DRAW LINE FROM SIDE NECK TO LINE 1
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y / 2
                        AddLineBP(gdpFNeckPt, dpP1)

                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y / 2
                        AddLineBP(CfHem, dpP1)

                    Case "Box"
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = 0
                        dpP1.Y = 5
                        DrawCF(dpP0, dpP1)

                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(gdpFNeckPt, dpP1)

                    Case Else
                        dpP0.X = 2
                        dpP0.Y = -3
                        dpP1.X = dpP0.X
                        dpP1.Y = 5
                        DrawCF(dpP0, dpP1)

                        dpP1.X = FExtension
                        dpP1.Y = 0
                        If udtStyleText.UStyle = "Raglan" Then
                            AddLineBP(gdpRaglanFMidNeck, dpP1)
                        Else
                            AddLineBP(gdpFNeckPt, dpP1)
                        End If

                End Select

            Case 3, 5
                Select Case udtStyle.ULength
                    Case 4
                        dpP0.X = 0
                        dpP0.Y = -3

                        dpP1.X = 0
                        dpP1.Y = 5
                        DrawCF(dpP0, dpP1)

                        ' LINE 3 BAND
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        If udtStyleText.UStyle = "Raglan" Then
                            AddLineBP(gdpRaglanFMidNeck, dpP1)
                        Else
                            AddLineBP(gdpFNeckPt, dpP1)
                        End If
                        'END LINE 3

                        ' LINE 16
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(CfHem, dpP1)

                    Case Else
                        ' CENTER FRONT
                        dpP0.X = 0
                        dpP0.Y = CfHem.Y + 0.5

                        dpP1.X = 0
                        dpP1.Y = CfNeckPt.Y - 4
                        DrawCF(dpP0, dpP1)

                        'LINE 1
                        dpP1.X = FExtension
                        ' The vee point lies FNeckDepth below the neck point, at the extension; a
                        ' neck at 14 with depth 5 gives Y 9.
                        dpP1.Y = CfNeckPt.Y - udtSetting.FNeckDepth
                        If udtStyleText.UStyle = "Raglan" Then
                            AddLineBP(gdpRaglanFMidNeck, dpP1)
                        Else
                            AddLineBP(gdpFNeckPt, dpP1)
                        End If


                        ' LINE 6
                        dpP1.X = FExtension
                        dpP1.Y = CfNeckPt.Y - udtSetting.FNeckDepth
                        AddLineBP(CfHem, dpP1)

                End Select
        End Select
    End Sub

    ''' <summary>
    ''' The CF line gets a diagonal edge from the neck to the extension just below neck height, then
    ''' straight to the hem. Neckline 59 drops it by 1 and the others by 0.25.
    ''' </summary>
    Friend Sub DrawDiagonalClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)
        DrawCF(CfNeckPt, CfHem)
        ' NEW LINE FOR DIAGONAL NECK
        Select Case udtStyle.FNeckline
            Case 59
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y - 1
                AddLineBP(CfNeckPt, dpP1)
                AddLineBP(dpP1, CfHem)
            Case Else
                dpP1.X = FExtension
                dpP1.Y = CfNeckPt.Y - 0.25
                AddLineBP(CfNeckPt, dpP1)
                AddLineBP(dpP1, CfHem)
        End Select

        ' The finish starts from the module-level CfWaistPt field rather than from CfNeckPt, and
        ' is given an extension of 0.
        If udtSetting.SeamAll > 0 Then FinishFrontSeamAllowances(CfWaistPt, CfHem, 0)

    End Sub

    ''' <summary>
    ''' A CF section for split styles is redrawn with its hem point CfExtension short of FinLength
    ''' at the neck point's X; FinLength 9 with CfExtension 0.5 gives Y 8.5. The closures are
    ''' dispatched without the style-name and neckline special cases of DrawCenterFront, and the box
    ''' pleat is added whenever CFBoxPleat is set, whatever the component flag.
    ''' </summary>
    Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As Point2d, ByVal FinLength As Double, ByVal FExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Here FinCfNeckPt is the lower end of the section and is passed on as the hem point.
        Dim FinCfNeckPt As Point2d
        Dim HemAllowance As Double

        GetHemAllowance(HemAllowance)

        FinCfNeckPt.X = CfNeckPt.X
        FinCfNeckPt.Y = FinLength - udtSetting.CfExtension

        ' Each call overwrites gdpCfHem, so after Katori Blouse Center it holds the end of the
        ' upper section, drawn second.
        gdpCfHem.X = FinCfNeckPt.X
        gdpCfHem.Y = FinCfNeckPt.Y

        ' DRAW CF CLOSURE STYLES
        Select Case udtStyle.UClosure

            Case 0, 5, 14
                ' The routines that take SideDartAngle are given 0 here.
                Call DrawFrontNoClosure(FExtension, CfNeckPt, FinCfNeckPt, 0, iLayerNum, LayerColor)
            Case 1, 2
                DrawSingleBreastedClosure(FExtension, CfNeckPt, FinCfNeckPt, iLayerNum, LayerColor)
            Case 3, 15, 17, 18
                DrawFrontZipperClosure(FExtension, CfNeckPt, FinCfNeckPt, 0, iLayerNum, LayerColor)
            Case 13
                Call DrawSurpliceClosure(FExtension, gdpFNeckPt, FinCfNeckPt, iLayerNum, LayerColor)
            Case 8
                DrawButtonPlacketClosure(FExtension, CfNeckPt, FinCfNeckPt, iLayerNum, LayerColor)
            Case 7
                DrawHiddenPlacketClosure(FExtension, CfNeckPt, FinCfNeckPt, iLayerNum, LayerColor)
            Case 11
                DrawVeeFrontClosure(FExtension, CfNeckPt, FinCfNeckPt, iLayerNum, LayerColor)
            Case 12
                DrawDiagonalClosure(FExtension, CfNeckPt, FinCfNeckPt, iLayerNum, LayerColor)
        End Select

        If udtStyle.CFBoxPleat Then
            modNecklineShapesFront.DrawCenterFrontBoxPleat(CfNeckPt, FinCfNeckPt)
        End If

    End Sub

End Module
