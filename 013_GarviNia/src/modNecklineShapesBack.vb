''' <summary>
''' Draws the back neckline of a pattern piece onto the active CAD drawing. The shape comes from the
''' numeric udtStyle.BNeckline code, refined by the dart, closure, component and garment-type
''' settings. DrawBackNeckline and DrawRaglanBackNeckline act as dispatchers: they set the layer and
''' colour, work out the center back and neck points, then hand off to a routine for each shape or
''' draw simple shapes inline. All routines share the module's private scratch points, so each one
''' either reloads CBNeckPt through GetCbNeckPoint or sets it itself, and assigns dpP0 to P3 right
''' before use. Most shapes record the drawn neckline length in gdBNeckLength, and some also publish
''' global points such as gdpBNeckPt, gdpCbWaistPt, gdpBArmscyeInt or gdpCbPleatAtNeck for later
''' drawing steps.
''' </summary>
Module modNecklineShapesBack
    ''' <summary>
    ''' Scratch points shared by all routines here for arc middle points and line ends; any routine
    ''' may overwrite them, so they are set right before each use.
    ''' </summary>
    Private dpP0 As Point2d      'Generic Point
    Private dpP1 As Point2d      'Generic Point
    Private dpP2 As Point2d      'Generic Point
    ''' <summary>
    ''' Working points for construction steps such as sweetheart shaping, seam offsets and the arc
    ''' after a dart; like dpP0 to dpP2, any routine overwrites them freely.
    ''' </summary>
    Private P0 As Point2d     'Generic Point

    Private P1 As Point2d     'Generic Point
    Private P2 As Point2d     'Generic Point
    Private P3 As Point2d     'NeckLine Points
    ''' <summary>
    ''' Filled by GetHemAllowance, or chosen from garment type and hem shape in
    ''' BackPrincessOffShoulderNeckline.
    ''' </summary>
    Private HemAllowance As Double    'Extra material for hem
    Private Int1 As Point2d     'intersection point
    Private BNeckPt As Point2d    'Back Neck Pt
    ''' <summary>
    ''' Button extension widths; GetExtensions is called with both at the start of each routine that
    ''' reads BExtension.
    ''' </summary>
    Private FExtension As Double    'Front Button Extensions
    Private BExtension As Double    'Back Button Extension
    ''' <summary>
    ''' Receives the status from FindArcInt in BackPrincessOffShoulderNeckline.
    ''' </summary>
    Private lReturnVal As Long = 0    'Status message
    ''' <summary>
    ''' Length scratch: holds a line length, or the first arc of a two-part neckline before it is
    ''' added into gdBNeckLength.
    ''' </summary>
    Private LegLength As Double    'Line Length
    Private dAngle As Double    'Angle formed by arm & shoulder
    ''' <summary>
    ''' Center back neck point shared by the routines; VB names are not case sensitive, so a
    ''' parameter or local called CbNeckPt hides this field inside that routine.
    ''' </summary>
    Private CBNeckPt As Point2d    'Center Back Neck Point
    Private BShoulderPt As Point2d   'Back Shoulder Point
    ''' <summary>
    ''' Result of gActiveCAD.Last in DrawYokeBackNeckline, checked before mirror-line data is
    ''' attached.
    ''' </summary>
    Private bReturnVal As Boolean    'Status message

#Region "Bodice Back Necklines"

    ''' <summary>
    ''' Dispatcher for a set-in back. It loads the neck and shoulder points into module fields and
    ''' draws the shape picked by udtStyle.BNeckline. It either calls a shape routine or works
    ''' inline for bateau, boat, Queen Anne, yoke draped, sweetheart (10, 11), collar and shawl
    ''' collar. A code with no Case draws nothing but still reaches the layer reset at the end.
    ''' </summary>
    Friend Sub DrawBackNeckline(ByVal BackFinLength As Double,  'Back Final Length
                          ByVal iLayerNum As Integer, 'Layer number to place bodice
                          ByVal LayerColor As System.Drawing.Color) 'Layer color

        ' The caller's layer and colour are set first, so every shape routine below draws onto
        ' them unless it switches layers itself.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Fills FExtension and BExtension, which the shawl-collar far-side extension below reads.
        GetExtensions(FExtension, BExtension)

        GetCbNeckPoint(CBNeckPt)

        ' The global neck and shoulder points are copied coordinate by coordinate into module
        ' fields, so the boat, collar and sweetheart branches can move them without changing
        ' gdpBNeckPt or gdpBShldPt.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y

        ' A zero code is treated as 1 (jewel) and written back into udtStyle, so later readers of
        ' BNeckline also see 1.
        If udtStyle.BNeckline = 0 Then udtStyle.BNeckline = 1

        Select Case udtStyle.BNeckline
            Case Is = 41 'Bell neck
                DrawBackBellNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 8 'Cowl Neckline
                DrawBackCowlNeckline(iLayerNum, LayerColor)
            Case Is = 22 'Diamond Double
                DrawBackDoubleDiamondNeckline(BNeckPt,
                                              BackFinLength,
                                              iLayerNum, LayerColor)
            Case Is = 23 'Double Keyhole
                DrawBackDoubleKeyholeNeckline(BNeckPt,
                                              BackFinLength,
                                              iLayerNum, LayerColor)
            Case Is = 43 'Double Pointed
                DrawBackDoublePointedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 24 'Double Triangle
                DrawBackDoubleTriangleNeckline(BNeckPt,
                                                BackFinLength,
                                                iLayerNum, LayerColor)
            Case Is = 30 'Heart Shape Neckline
                DrawBackHeartNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 25 'Hexagon Neckline
                DrawBackHexagonNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 26 'Horseshoe Neckline
                DrawBackHorseshoeNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 27 'Inverted Triangle Neckline
                DrawBackInvertedTriangleNeckline(BNeckPt,
                                                 BackFinLength,
                                                 iLayerNum, LayerColor)
            Case Is = 44 'Knotted
                DrawBackKnottedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 28 'Laced Neckline
                DrawBackLacedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 40 'Oval
                DrawBackOvalNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 45 'Open Curved
                DrawBackOpenCowlNeckline(BNeckPt,
                                         BackFinLength,
                                         iLayerNum, LayerColor)
            Case Is = 46 'Open Scallop
                DrawBackOpenScallopedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 29 'Open Square
                DrawBackOpenSquareNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 39 'Petal Neckline
                DrawBackPetalNeckline(BNeckPt, BackFinLength,
                                      iLayerNum, LayerColor)
            Case Is = 31 'Pointed
                DrawBackPointedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 32 'Rounded Square Neckline
                DrawBackRoundedSquareNeckline(BNeckPt,
                                              BackFinLength,
                                              iLayerNum, LayerColor)
            Case Is = 33 'Scalloped
                DrawBackScallopedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 42 'Star Neckline
                DrawBackStarNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 34 'Sweetheart Neckline
                DrawBackSweetheartNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 35 'Teardrop Neckline
                DrawBackTeardropNeckline(BNeckPt,
                                         BackFinLength,
                                         iLayerNum, LayerColor)
            Case Is = 36 'Triangle Neckline
                DrawBackTriangleNeckline(BNeckPt,
                                         BackFinLength,
                                         iLayerNum, LayerColor)
            Case Is = 37 'Wide Diamond Neckline
                DrawBackWideDiamondNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 38 'Wide Vee Neckline
                DrawWideVeeBackStyle(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            ' Codes 1, 17 and 47 share the jewel routine, which picks its own shape from the back
            ' dart style.
            Case Is = 1, 17, 47 'Jewel & it variations Scoop & Off shoulder
                DrawBackJewelNeckline(BNeckPt)
            Case Is = 2 'Scoop Neckline
                DrawBackScoopNeckline(BNeckPt)
            Case Is = 6 'Square Neckline
                DrawBackSquareNeckline(BNeckPt)
            Case Is = 3 'Vee Neckline
                DrawBackVNeckline(BNeckPt)
            Case Is = 5 'Curved Vee
                DrawBackCurvedVeeNeckline(BNeckPt)
            Case Is = 7 'Diamond Neckline
                DrawBackDiamondNeckline(BNeckPt)
            Case Is = 14 'Keyhole Neckline
                DrawBackKeyholeNeckline(BNeckPt)
            Case Is = 12 'Bateau Neckline
                ' Bateau draws nothing here and only lowers CBNeckPt by the neck depth. The depth
                ' is capped at 6, and the cap is stored back into udtSetting, so a depth of 8
                ' becomes 6.
                If udtSetting.BNeckDepth > 6 Then udtSetting.BNeckDepth = 6
                CBNeckPt.Y = CBNeckPt.Y - udtSetting.BNeckDepth
            Case Is = 13 'Boat Neck
                ' Boat neck keeps center back no higher than the shoulder. If CBNeckPt.Y is above
                ' BShoulderPt.Y, it is set 1 below it, so a shoulder at 15 with CB at 16 gives 14;
                ' an equal or lower CB is left alone.
                If CBNeckPt.Y > BShoulderPt.Y Then
                    CBNeckPt.Y = BShoulderPt.Y - 1
                End If
                Select Case giBBodySide
                    Case Is = 1 'Left Front
                        ' Left Front mirrors the shoulder X across the center back line at
                        ' -gdBodyWidth. With gdBodyWidth 10 and shoulder X -6 this gives -(10 + 4)
                        ' = -14, which is 4 past center back on the other side. The arc's middle
                        ' point then sits 0.5 left of CB instead of right.
                        BShoulderPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BShoulderPt.X)))
                        dpP1.X = CBNeckPt.X - 0.5 : dpP1.Y = CBNeckPt.Y
                        dpP0.X = BShoulderPt.X + 1 : dpP0.Y = BShoulderPt.Y
                        AddLineBP(BShoulderPt, dpP0)
                        AddArcBP(CBNeckPt, dpP1, dpP0)
                    Case Else
                        ' Other sides: a short line runs from the shoulder point to 1 left of it,
                        ' and the neck arc runs from CB to that end, bowed by a point 0.5 right of
                        ' CB at CB height.
                        dpP1.X = CBNeckPt.X + 0.5 : dpP1.Y = CBNeckPt.Y
                        dpP0.X = BShoulderPt.X - 1 : dpP0.Y = BShoulderPt.Y
                        AddLineBP(BShoulderPt, dpP0)
                        AddArcBP(CBNeckPt, dpP1, dpP0)
                End Select
            Case Is = 16 'Queen Anne Neckline
                ' CalcBackUpperArmscyeInt runs first because the Queen Anne line ends at the
                ' global gdpBArmscyeInt.
                CalcBackUpperArmscyeInt(CBNeckPt)
                AddLineBP(CBNeckPt, gdpBArmscyeInt)
            Case Is = 18 'Yoke Draped Neckline
                ' Yoke draped: the arc's middle point is 0.25 above center back on the same X,
                ' giving a shallow curve to the neck point.
                dpP1.X = CBNeckPt.X : dpP1.Y = CBNeckPt.Y + 0.25
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
            Case Is = 10, 11 'Sweet Heart
                ' Sweetheart 10 and 11 first place P0 by Locate from BShoulderPt along the line to
                ' BNeckPt, at half the shoulder length plus 1.5 (a shoulder length of 5 gives 4).
                ' P0 is then turned by LinePt with an angle from INCHtoRAD and moved by Locate to
                ' gdTempLength from the neck point.
                Locate(BShoulderPt, BNeckPt, udtMeas.ShLth / 2 + 1.5, P0)
                dAngle = INCHtoRAD(BShoulderPt, P0, 1)
                LegLength = LINELENGTH(BShoulderPt, P0)
                LinePt(BShoulderPt, P0, LegLength, -dAngle, P0)

                Locate(BNeckPt, P0, gdTempLength, P0)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.1
                ' The value just put in dpP1 is replaced by this Locate call, which puts dpP1 0.25
                ' from the neck point toward P0; it is then dropped 0.1 to bow the first arc.
                Locate(BNeckPt, P0, 0.25, dpP1)
                dpP1.Y = dpP1.Y - 0.1
                AddArcBP(BNeckPt, dpP1, P0)
                ' The second arc reaches center back through a point 0.5 inside the CB line at CB
                ' height; only this arc is stored in gdBNeckLength.
                dpP1.X = -(gdBodyWidth - 0.5) : dpP1.Y = CBNeckPt.Y
                AddArcBP(P0, dpP1, CBNeckPt)
                gdBNeckLength = LENGTHOFARC(P0, dpP1, CBNeckPt)
            Case Is = 4 'Collar
                Select Case giBBodySide
                    Case Is = 1
                        ' Collar, Left Front: the neck point is mirrored across the CB line the
                        ' same way as the boat-neck shoulder, but into dpP0, so BNeckPt keeps its
                        ' value.
                        dpP0.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
                        dpP0.Y = BNeckPt.Y
                        dpP1.X = CBNeckPt.X - 0.5 : dpP1.Y = CBNeckPt.Y
                        AddArcBP(CBNeckPt, dpP1, dpP0)
                    Case Else
                        dpP1.X = CBNeckPt.X + 0.5 : dpP1.Y = CBNeckPt.Y
                        AddArcBP(CBNeckPt, dpP1, BNeckPt)
                End Select

            Case Is = 19 'Shawl Collar
                ' Shawl collar: a short line goes from the neck point to a point 0.25 right and
                ' CollarWidth higher. An arc then runs from there to the CB line, ending 0.5 lower
                ' than the line's top.
                dpP0.X = BNeckPt.X + 0.25 : dpP0.Y = BNeckPt.Y + udtSetting.CollarWidth
                AddLineBP(BNeckPt, dpP0)

                dpP0.X = BNeckPt.X + 0.25 : dpP0.Y = BNeckPt.Y + udtSetting.CollarWidth
                dpP1.X = BNeckPt.X - 0.25 : dpP1.Y = BNeckPt.Y + udtSetting.CollarWidth
                dpP2.X = CBNeckPt.X : dpP2.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                AddArcBP(dpP0, dpP1, dpP2)

                ' dpP0 to dpP2 lie on the CB line from the collar's top down to CBNeckPt; the
                ' closure code decides how that edge is drawn.
                dpP0.X = CBNeckPt.X : dpP0.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                dpP1.X = CBNeckPt.X : dpP1.Y = BNeckPt.Y - 1.0 + udtSetting.CollarWidth
                dpP2.X = CBNeckPt.X : dpP2.Y = CBNeckPt.Y
                Select Case udtStyle.BClosure
                    ' Far side closure marks the CB edge and adds an extension edge BExtension
                    ' left of center back, between CBNeckPt.Y and the collar top.
                    Case Is = 3 'Far Side
                        DrawMarkings(dpP0, dpP2)
                        dpP0.X = CBNeckPt.X - BExtension : dpP0.Y = CBNeckPt.Y
                        dpP1.X = CBNeckPt.X - BExtension : dpP1.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CBNeckPt.X - BExtension : dpP0.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                        dpP1.X = CBNeckPt.X - BExtension : dpP1.Y = CBNeckPt.Y
                        AddLineBP(dpP0, dpP1)
                    Case Is = 20 'None
                        AddLineBP(dpP0, dpP2)
                    ' Any other closure marks the CB edge. With seams on, it also adds a seam
                    ' segment from CBNeckPt to a point SeamAll above the collar top on the CB
                    ' line.
                    Case Else
                        DrawMarkings(dpP0, dpP2)
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = CBNeckPt.X : dpP0.Y = BNeckPt.Y - 0.5 + udtSetting.CollarWidth
                            dpP1.X = CBNeckPt.X : dpP1.Y = dpP0.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CBNeckPt, dpP1)
                        End If
                End Select
        End Select
        ' Back to layer 100 and colUFront whichever branch ran, including codes that drew nothing.
        gActiveCAD.SetLayer(-1.0, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Raglan version: draws on layer 104 with colUBack, passes a BackFinLength of 0, and replaces
    ''' the neck point with a point found on the curve from gdpBNeckPt toward center back. Unlike
    ''' DrawBackNeckline it has no zero default. Cowl, curved vee, bateau, boat, Queen Anne,
    ''' sweetheart 10/11, collar and shawl collar codes fall through and draw nothing.
    ''' </summary>
    Friend Sub DrawRaglanBackNeckline()

        Dim BackFinLength As Double = 0
        Dim iLayerNum As Integer = 104
        Dim LayerColor As System.Drawing.Color = colUBack

        gActiveCAD.SetLayer(-1.0, 104)
        gActiveCAD.SetColor(-1, colUBack)

        CBNeckPt.X = -gdBodyWidth : CBNeckPt.Y = udtMeas.Cb - 0.5
        dpP1.X = CBNeckPt.X + 0.5 : dpP1.Y = CBNeckPt.Y
        LocatePtArc(gdpBNeckPt, dpP1, CBNeckPt, 1.25, gdpRaglanBMidNeck)

        BNeckPt.X = gdpRaglanBMidNeck.X
        BNeckPt.Y = gdpRaglanBMidNeck.Y

        Select Case udtStyle.BNeckline
            Case Is = 41 'Bell Neckline
                DrawBackBellNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 22 'Diamond Double
                DrawBackDoubleDiamondNeckline(BNeckPt,
                                              BackFinLength,
                                              iLayerNum, LayerColor)
            Case Is = 23 'Double Keyhole
                DrawBackDoubleKeyholeNeckline(BNeckPt,
                                              BackFinLength,
                                              iLayerNum, LayerColor)
            Case Is = 43 'Double Pointed
                DrawBackDoublePointedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 24 'Double Triangle
                DrawBackDoubleTriangleNeckline(BNeckPt,
                                                BackFinLength,
                                                iLayerNum, LayerColor)
            Case Is = 30 'Heart Shape Neckline
                DrawBackHeartNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 25 'Hexagon Neckline
                DrawBackHexagonNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 26 'Horseshoe Neckline
                DrawBackHorseshoeNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 27 'Inverted Triangle Neckline
                DrawBackInvertedTriangleNeckline(BNeckPt,
                                                 BackFinLength,
                                                 iLayerNum, LayerColor)
            Case Is = 44 'Knotted
                DrawBackKnottedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 28 'Laced Neckline
                DrawBackLacedNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 40 'Oval
                DrawBackOvalNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 45 'Open Curved
                DrawBackOpenCowlNeckline(BNeckPt,
                                         BackFinLength,
                                         iLayerNum, LayerColor)
            Case Is = 46 'Open Scallop
                DrawBackOpenScallopedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 29 'Open Square
                DrawBackOpenSquareNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 39 'Petal Neckline
                DrawBackPetalNeckline(BNeckPt, BackFinLength,
                                      iLayerNum, LayerColor)
            Case Is = 31 'Pointed
                DrawBackPointedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 32 'Rounded Square Neckline
                DrawBackRoundedSquareNeckline(BNeckPt,
                                              BackFinLength,
                                              iLayerNum, LayerColor)
            Case Is = 33 'Scalloped
                DrawBackScallopedNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 42 'Star Neckline
                DrawBackStarNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 34 'Sweetheart Neckline
                DrawBackSweetheartNeckline(BNeckPt, iLayerNum, LayerColor)
            Case Is = 35 'Teardrop Neckline
                DrawBackTeardropNeckline(BNeckPt, BackFinLength,
                                         iLayerNum, LayerColor)
            Case Is = 36 'Triangle Neckline
                DrawBackTriangleNeckline(BNeckPt, BackFinLength,
                                         iLayerNum, LayerColor)
            Case Is = 37 'Wide Diamond Neckline
                DrawBackWideDiamondNeckline(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 38 'Wide Vee Neckline
                DrawWideVeeBackStyle(BNeckPt, BackFinLength, iLayerNum, LayerColor)
            Case Is = 1, 17, 47 'Jewel & it variations Scoop & Off shoulder
                DrawBackJewelNeckline(BNeckPt)
            Case Is = 2 'Scoop Neckline
                DrawBackScoopNeckline(BNeckPt)
            Case Is = 6 'Square Neckline
                DrawBackSquareNeckline(BNeckPt)
            Case Is = 3 'Vee Neckline
                DrawBackVNeckline(BNeckPt)
            Case Is = 7 'Diamond Neckline
                DrawBackDiamondNeckline(BNeckPt)
            Case Is = 14 'Keyhole Neckline
                DrawBackKeyholeNeckline(BNeckPt)
            Case Is = 18  'Yoke Draped Neckline
                ' Yoke draped on a raglan rebuilds CBNeckPt from the length style: 1 puts it at Y
                ' 1, 2 or 3 at RaiseWaist + 2, and anything else at 0. The arc then runs from
                ' there to the raglan neck point with a 0.25 rise at CB.
                Select Case udtStyle.ULength
                    Case Is = 1 : CBNeckPt.Y = 1
                    Case Is = 2, 3 : CBNeckPt.Y = udtSetting.RaiseWaist + 2
                    Case Else : CBNeckPt.Y = 0
                End Select
                CBNeckPt.X = -gdBodyWidth
                dpP1.X = CBNeckPt.X : dpP1.Y = CBNeckPt.Y + 0.25
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
        End Select

        gActiveCAD.SetLayer(-1.0, 100)
        gActiveCAD.SetColor(-1, colUFront)
    End Sub

    ''' <summary>
    ''' Draws a jewel-type neckline according to the back dart style. Elliptical darts (7) and the
    ''' shoulder dart (2) split the curve at the dart, two-pleat (4) uses the center dart points,
    ''' and any other style draws one arc from CB to the neck point. Component flag 1 computes the
    ''' dart points first; flag 2 (side back) draws only a single CB-to-neck arc in the first two
    ''' styles.
    ''' </summary>
    Friend Sub DrawBackJewelNeckline(ByVal BNeckPt As Point2d)     'Neck Point

        GetCbNeckPoint(CBNeckPt)

        If udtStyle.BDarts = 7 Then 'Elliptical Darts
            If giComponentFlag = 1 Then
                ' dpP0 is the dart point at Y 0, BTorsoDartPosition in from the CB line.
                ' CalcBackNecklineDarts is passed it with the CB height and the neck point.
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
                CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)

                ' The left leg's length from dpP0 is given to Locate along the right leg, writing
                ' back into gdpRightBackDt so both dart legs measure the same.
                LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
                Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)
                gdpBNeckPt.X = BNeckPt.X : gdpBNeckPt.Y = BNeckPt.Y
            End If
            Select Case giComponentFlag
                Case Is = 2 'Garment Side Back
                    dpP0.X = -gdBodyWidth : dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5) : dpP1.Y = CBNeckPt.Y
                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                ' Whole back: one arc from the CB line to the left dart point, then a second arc
                ' from the right dart point to the neck. The second arc's middle point is 0.25
                ' toward the neck and 0.1 lower, and that arc is drawn on layer 105 in colUSBack
                ' before switching back to 104.
                Case Else
                    dpP0.X = -gdBodyWidth : dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5) : dpP1.Y = CBNeckPt.Y
                    AddArcBP(dpP0, dpP1, gdpLeftBackDt)
                    LegLength = LENGTHOFARC(dpP0, dpP1, gdpLeftBackDt)
                    Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                    P0.Y = P0.Y - 0.1

                    gActiveCAD.SetLayer(-1.0, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                    AddArcBP(gdpRightBackDt, P0, BNeckPt)

                    gActiveCAD.SetLayer(-1.0, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                    gdpBNeckPt.X = BNeckPt.X : gdpBNeckPt.Y = BNeckPt.Y
                    ' The length is the sum of the two arcs, so the span between the dart points
                    ' is not counted.
                    gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) +
                                    LegLength
            End Select
        ElseIf udtStyle.BDarts = 2 Then  'Dart at the shoulder
            ' Same dart-point setup and leg matching as the elliptical branch, for the shoulder
            ' dart.
            If giComponentFlag = 1 Then
                dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                dpP0.Y = 0
                CalcBackNecklineDarts(dpP0, CBNeckPt.Y, BNeckPt)

                LegLength = LINELENGTH(dpP0, gdpLeftBackDt)
                Locate(dpP0, gdpRightBackDt, LegLength, gdpRightBackDt)
                gdpBNeckPt.X = BNeckPt.X : gdpBNeckPt.Y = BNeckPt.Y
            End If
            Select Case giComponentFlag
                Case Is = 2 'Garment Side Back
                    dpP0.X = -gdBodyWidth : dpP0.Y = CBNeckPt.Y
                    dpP1.X = -(gdBodyWidth - 0.5) : dpP1.Y = CBNeckPt.Y
                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                Case Else
                    ' Both dart legs from the shoulder dart point are drawn and trued by
                    ' TrueBackShoulderDart before the neck arcs that end at those points.
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                    TrueBackShoulderDart()

                    dpP1.X = CBNeckPt.X + 0.5 : dpP1.Y = CBNeckPt.Y
                    ' For bodices (garment type 1) the arcs go through DrawArcMarkings instead of
                    ' AddArcBP; the length sum is the same either way.
                    Select Case giGarmentType
                        Case Is = 1 'Bodice
                            DrawArcMarkings(CBNeckPt, dpP1, gdpLeftBackDt)
                        Case Else : AddArcBP(CBNeckPt, dpP1, gdpLeftBackDt)
                    End Select
                    LegLength = LENGTHOFARC(CBNeckPt, dpP1, gdpLeftBackDt)
                    Locate(gdpRightBackDt, BNeckPt, 0.25, P0)
                    P0.Y = P0.Y - 0.1

                    Select Case giGarmentType
                        Case Is = 1 'Bodice
                            DrawArcMarkings(gdpRightBackDt, P0, BNeckPt)
                        Case Else : AddArcBP(gdpRightBackDt, P0, BNeckPt)
                    End Select
                    gdBNeckLength = LENGTHOFARC(gdpRightBackDt, P0, BNeckPt) +
                                    LegLength
            End Select
        ElseIf udtStyle.BDarts = 4 Then '2-Pleat #2
            dpP0.X = -(gdBodyWidth - 3)
            dpP0.Y = 0
            ' The center dart points are recomputed only when not drawing the side back. With flag
            ' 2, gdpCbNeck, gdpBDartMidNeck and gdpBNeckPt must already hold values from an
            ' earlier call.
            If giComponentFlag <> 2 Then
                CalcBackCenterDarts(CBNeckPt.Y, BNeckPt)
            End If
            Select Case giGarmentType
                Case Is = 1
                    DrawArcMarkings(gdpCbNeck,
                                    gdpBDartMidNeck,
                                    gdpBNeckPt)
                Case Else
                    AddArcBP(gdpCbNeck,
                             gdpBDartMidNeck,
                             gdpBNeckPt)
            End Select
            ' Here the length is a single arc through the three global points.
            gdBNeckLength = LENGTHOFARC(gdpCbNeck,
                                        gdpBDartMidNeck,
                                        gdpBNeckPt)
        Else
            ' No darts: one arc from CB to the neck point, with its middle point moved by
            ' BNeckWidth and BNeckHeight.
            Select Case giBBodySide
                Case Is = 1 'Left Front
                    ' Left Front mirrors the neck point across the CB line (gdBodyWidth 10 and
                    ' neck X -7 give -13). The middle point starts 0.5 past the CB line on the
                    ' mirrored side before BNeckWidth is added, and this branch uses AddArcBP for
                    ' every garment type.
                    BNeckPt.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(BNeckPt.X)))
                    dpP1.X = -(gdBodyWidth + 0.5) + udtSetting.BNeckWidth :
                    dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                Case Else : dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth :
                    dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                    Select Case giGarmentType
                        Case Is = 1 'Bodice
                            DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                        Case Else : AddArcBP(CBNeckPt, dpP1, BNeckPt)
                    End Select
                    ' The recorded length is that one arc.
                    gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
            End Select
        End If
    End Sub


    ''' <summary>
    ''' Scoop neck: an arc from center back to a corner point, then a straight line from that corner
    ''' to the neck point. The corner's X comes from the global gdpBNeckPt rather than the BNeckPt
    ''' argument. With BNeckWidth and BNeckHeight at 0, the corner sits 0.6875 left of gdpBNeckPt.X
    ''' and 1.8125 above CB.
    ''' </summary>
    Friend Sub DrawBackScoopNeckline(ByVal BNeckPt As Point2d)

        GetCbNeckPoint(CBNeckPt)

        dpP1.X = CBNeckPt.X + 0.25 : dpP1.Y = CBNeckPt.Y
        dpP2.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP2.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddArcBP(CBNeckPt, dpP1, dpP2)

        ' The first part of gdBNeckLength is the arc; dpP0 is then rebuilt with the same formula
        ' as dpP2, so the line starts exactly where the arc ended.
        LegLength = LENGTHOFARC(CBNeckPt, dpP1, dpP2)
        dpP0.X = gdpBNeckPt.X - 0.6875 + udtSetting.BNeckWidth
        dpP0.Y = CBNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddLineBP(dpP0, BNeckPt)

        ' Total length is the arc plus the straight part.
        gdBNeckLength = LegLength + LINELENGTH(dpP0, BNeckPt)
    End Sub

    ''' <summary>
    ''' Square neck: two straight lines meeting at one corner, found at BNeckWidth - 1 from the neck
    ''' point's X and BNeckHeight from CB's Y. A width of 0 and height of 3 put the corner 1 left of
    ''' the neck point and 3 above CB. gdBNeckLength is left as it was.
    ''' </summary>
    Friend Sub DrawBackSquareNeckline(ByVal BNeckPt As Point2d)
        GetCbNeckPoint(CBNeckPt)
        'BNeckPt is at the shoulder neck
        dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth :
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, BNeckPt)
        ' dpP0 is set again to the same corner before the second line, so both lines share it.
        dpP0.X = BNeckPt.X - 1 + udtSetting.BNeckWidth :
        dpP0.Y = CBNeckPt.Y + udtSetting.BNeckHeight
        AddLineBP(dpP0, CBNeckPt)
    End Sub

    ''' <summary>
    ''' Straight V from center back to the neck point. With no closure (0) the edge is plain for
    ''' garment type 5 and marked otherwise, and other garment types with seams on also get a seam
    ''' outline. Any other closure draws a plain line.
    ''' </summary>
    Friend Sub DrawBackVNeckline(ByVal BNeckPt As Point2d)
        GetCbNeckPoint(CBNeckPt)
        Select Case udtStyle.BClosure
            Case Is = 0
                If giGarmentType = 5 Then
                    AddLineBP(CBNeckPt, BNeckPt)
                Else
                    DrawMarkings(CBNeckPt, BNeckPt)
                End If
                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
                If giGarmentType <> 5 Then
                    If udtSetting.SeamAll > 0 Then
                        ' P0 and P1 are found SeamAll in from each end of the neckline and swung
                        ' by LinePt through gdRAngle and -gdRAngle. The line through them is then
                        ' cut against the vertical from CBNeckPt down to Y 0, giving Int1.
                        Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                        LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)

                        Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
                        LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)

                        dpP1.X = CBNeckPt.X : dpP1.Y = 0
                        FindInt(P0, P1, CBNeckPt, dpP1, Int1)
                        ' The seam runs from P1 to Int1, and the CB edge is drawn from CBNeckPt
                        ' down to Int1.
                        DrawHemlineSeam(P1, Int1)
                        DrawCB(CBNeckPt, Int1)

                        ' P0 is moved again with Locate and P1 with LinePt to draw the two
                        ' segments that close the seam outline at the neck end.
                        Locate(P1, P0, -(udtSetting.SeamAll), P0)
                        DrawHemlineSeam(P1, P0)

                        LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)
                        DrawHemlineSeam(P0, P1)
                    End If
                End If
            Case Else
                AddLineBP(CBNeckPt, BNeckPt)
                gdBNeckLength = LINELENGTH(CBNeckPt, BNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Like the V neck, but the edge is an arc whose middle point is 0.25 in from the CB line plus
    ''' BNeckWidth, and 0.25 above CB plus BNeckHeight. The seam branch samples that arc by
    ''' LocatePtArc at 3 and at 3 - SeamAll to build a curved seam line through P2.
    ''' </summary>
    Friend Sub DrawBackCurvedVeeNeckline(ByVal BNeckPt As Point2d)

        GetCbNeckPoint(CBNeckPt)

        Select Case udtStyle.BClosure
            Case Is = 0
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                If giGarmentType = 5 Then
                    AddArcBP(CBNeckPt, dpP1, BNeckPt)
                Else
                    DrawArcMarkings(CBNeckPt, dpP1, BNeckPt)
                End If
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
                If giGarmentType <> 5 Then
                    If udtSetting.SeamAll > 0 Then

                        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                        LocatePtArc(CBNeckPt, dpP1, BNeckPt, 3, P2)

                        LocatePtArc(CBNeckPt, dpP1, BNeckPt, (3 - (udtSetting.SeamAll)), P3)
                        LinePt(P2, P3, udtSetting.SeamAll, -gdRAngle, P2)
                        Locate(CBNeckPt, BNeckPt, udtSetting.SeamAll, P0)
                        LinePt(CBNeckPt, P0, udtSetting.SeamAll, gdRAngle, P0)
                        Locate(BNeckPt, CBNeckPt, udtSetting.SeamAll, P1)
                        LinePt(BNeckPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                        Int1.X = CBNeckPt.X : Int1.Y = CBNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                        dpP1.Y = Int1.Y + 0.25 + udtSetting.BNeckHeight

                        ' The curved seam runs from P1 through P2 to Int1, which sits SeamAll
                        ' above CB on the CB line; the remaining steps close it as in the V neck.
                        DrawHemlineSeamCurve(P1, P2, Int1)
                        DrawCB(CBNeckPt, Int1)
                        Locate(P1, P0, -(udtSetting.SeamAll), P0)
                        DrawHemlineSeam(P1, P0)
                        LinePt(P0, P1, udtSetting.SeamAll, gdRAngle, P1)

                        DrawHemlineSeam(P0, P1)
                    End If
                End If
            Case Else
                dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth
                dpP1.Y = CBNeckPt.Y + 0.25 + udtSetting.BNeckHeight
                AddArcBP(CBNeckPt, dpP1, BNeckPt)
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Diamond neck: the neck arc runs from center back to the neck point, and the CB edge drops to
    ''' a notch. A two-segment slash line then goes out and back to the dart end below the notch.
    ''' Closures 1 and 3 also add the button extension.
    ''' </summary>
    Friend Sub DrawBackDiamondNeckline(ByVal BNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)

        GetCbNeckPoint(CBNeckPt)


        Dim ptCB As New Point2d ' First notch point on Center Back
        ' The notch sits ButtonWidth + 1 below CB, and the dart end sits BNeckDepth below the
        ' notch, with the slash's outer point halfway between. For example, CB Y 16, ButtonWidth
        ' 0.5 and depth 4 give the notch at 14.5, the dart end at 10.5, Offset 2 and the outer
        ' point at 12.5.
        ptCB.X = CBNeckPt.X :
        ptCB.Y = CBNeckPt.Y - (udtSetting.ButtonWidth + 1)
        Dim ptCbDart As New Point2d 'End Point of Center Back Dart
        ptCbDart.X = CBNeckPt.X
        ptCbDart.Y = ptCB.Y - udtSetting.BNeckDepth
        Dim Offset As Double 'Distance from ptCB to ptCBDart divded by 2
        Offset = (ptCB.Y - ptCbDart.Y) / 2
        ' The dart end is also published as gdpCbWaistPt.
        gdpCbWaistPt.X = ptCbDart.X : gdpCbWaistPt.Y = ptCbDart.Y

        'Draw the Top of the CB Dart
        dpP1.X = CBNeckPt.X + 0.5 : dpP1.Y = CBNeckPt.Y
        ' The neck arc is bowed by a point 0.5 right of CB at CB height; its length alone is
        ' stored in gdBNeckLength.
        AddArcBP(CBNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)

        'Draw the Center Back
        Select Case udtStyle.BClosure
            ' Closure 0 draws a plain CB line to the notch; any other closure uses DrawCB.
            Case Is = 0
                AddLineBP(CBNeckPt, ptCB)
            Case Else
                DrawCB(CBNeckPt, ptCB)
        End Select

        'Draw the CB Dart/Slash Line
        dpP1.X = CBNeckPt.X + udtSetting.BTorsoDartPosition : dpP1.Y = ptCB.Y - Offset
        ' The slash's outer point lies BTorsoDartPosition to the right of CB, at the mid height
        ' worked out above.
        AddLineBP(ptCB, dpP1)
        AddLineBP(dpP1, ptCbDart)

        ' Circle markings go at the notch, the dart end and the CB neck point.
        CircleMarking(ptCB)
        CircleMarking(ptCbDart)
        CircleMarking(CBNeckPt)

        Select Case udtStyle.BClosure
            Case Is = 1, 3 'Near or Far Side
                DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Keyhole: the notch and dart end are laid out as in the diamond neck, but CBNeckPt.Y is
    ''' forced to udtMeas.Cb - 0.5 after GetCbNeckPoint. The opening is a single arc from the notch
    ''' to the dart end.
    ''' </summary>
    Friend Sub DrawBackKeyholeNeckline(ByVal BNeckPt As Point2d)

        GetExtensions(FExtension, BExtension)

        GetCbNeckPoint(CBNeckPt)
        CBNeckPt.Y = udtMeas.Cb - 0.5

        Dim ptCB As New Point2d
        ptCB.X = CBNeckPt.X : ptCB.Y = CBNeckPt.Y - (udtSetting.ButtonWidth + 1)
        Dim ptCbDart As New Point2d
        ptCbDart.X = CBNeckPt.X
        ptCbDart.Y = ptCB.Y - udtSetting.BNeckDepth
        Dim Offset As Double
        Offset = (ptCB.Y - ptCbDart.Y) / 2
        gdpCbWaistPt.X = ptCbDart.X : gdpCbWaistPt.Y = ptCbDart.Y

        dpP1.X = CBNeckPt.X + 0.5 : dpP1.Y = CBNeckPt.Y
        AddArcBP(CBNeckPt, dpP1, BNeckPt)
        gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, BNeckPt)

        Select Case udtStyle.BClosure
            Case Is = 0
                AddLineBP(CBNeckPt, ptCB)
            Case Else
                DrawCB(CBNeckPt, ptCB)
        End Select


        ' The keyhole arc bulges through a point 0.25 + BNeckWidth right of CB and 0.25 below the
        ' notch.
        dpP1.X = CBNeckPt.X + 0.25 + udtSetting.BNeckWidth : dpP1.Y = ptCB.Y - 0.25
        AddArcBP(ptCB, dpP1, ptCbDart)

        CircleMarking(ptCB)
        CircleMarking(ptCbDart)
        CircleMarking(CBNeckPt)

        Select Case udtStyle.BClosure
            Case Is = 1, 3 'Near or Far Side
                DrawBackDiamondNeckButtonExtension(CBNeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a button extension to the left of center back, from CbNeckPt down to a lower corner;
    ''' only closures 1 (near) and 3 (far) draw anything. The parameter CbNeckPt hides the module
    ''' field CBNeckPt here.
    ''' </summary>
    Friend Sub DrawBackDiamondNeckButtonExtension(ByVal CbNeckPt As Point2d)

        Dim BtnOffset As Double 'Distance from CB to Center of button
        Dim BtnHtOffset As Double

        ' The extension width is half the button width plus 0.25 for buttons under 0.75, or plus
        ' 0.5 otherwise: a 0.5 button gives 0.5, and a 1 button gives 1.0.
        If udtSetting.ButtonWidth < 0.75 Then BtnHtOffset = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then BtnHtOffset = 0.5

        ' Far side sets the width here and near side sets the same value inside the Select below;
        ' for other closures it stays 0 and nothing is drawn.
        If udtStyle.BClosure = 3 Then BtnOffset =
                               (udtSetting.ButtonWidth / 2) + BtnHtOffset

        Dim ptBtn As New Point2d

        ' The heart neckline (30) makes the extension 3 deep; other codes use ButtonWidth + 1,
        ' matching the notch depth in the diamond and keyhole routines.
        Select Case udtStyle.BNeckline

            Case 30 'Heart shape Neckline the button extension
            'is pulled to the center back length
                ptBtn.X = CbNeckPt.X : ptBtn.Y = CbNeckPt.Y - 3
            Case Else
                ptBtn.X = CbNeckPt.X :
                ptBtn.Y = CbNeckPt.Y - (udtSetting.ButtonWidth + 1)
        End Select
        Select Case udtStyle.BClosure
            Case Is = 0
            Case Is = 1, 3 'Near or Far Side
                If udtStyle.BClosure = 1 Then
                    BtnOffset = (udtSetting.ButtonWidth / 2) + BtnHtOffset
                End If
                ' Three lines are drawn: the outer edge at CbNeckPt.X - BtnOffset, the top from CB
                ' across to that edge, and the bottom from ptBtn across to it.
                dpP0.X = CbNeckPt.X - BtnOffset : dpP0.Y = CbNeckPt.Y
                dpP1.X = CbNeckPt.X - BtnOffset : dpP1.Y = ptBtn.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CbNeckPt.X - BtnOffset : dpP1.Y = CbNeckPt.Y
                AddLineBP(CbNeckPt, dpP1)
                dpP1.X = CbNeckPt.X - BtnOffset : dpP1.Y = ptBtn.Y
                AddLineBP(ptBtn, dpP1)
        End Select
    End Sub

    ''' <summary>
    ''' Draws the back yoke's neckline, center back edge and seams on layer 132 in colYBack, for a
    ''' yoke that reaches YokeDepth.
    ''' </summary>
    Friend Sub DrawYokeBackNeckline(ByVal YokeDepth As Double)
        'Center Back yoke Neckline

        giTempComponentFlag = giComponentFlag
        ' giComponentFlag is saved and set to Yoke, so anything called below sees the yoke flag;
        ' it is restored at the end.
        giComponentFlag = componentFlag.Yoke

        gActiveCAD.SetLayer(-1.0, 132)
        gActiveCAD.SetColor(-1, colYBack)


        GetCbNeckPoint(CBNeckPt)
        GetExtensions(FExtension, BExtension)

        Dim HemTurn As New Point2d 'Turn Hem under Point
        Dim ptYNeck As New Point2d  'Front Yoke Neck Point

        ' HemTurn is the foot of the CB line at the yoke depth.
        HemTurn.X = -gdBodyWidth : HemTurn.Y = YokeDepth
        ' The neck point comes from gdpBNeckPt for dartless and armscye-dart styles, or from
        ' CalcBackNecklineDarts for TwoPleat2Cb. Other dart styles leave ptYNeck unset and draw no
        ' neck arc in the next Select.
        Select Case udtStyle.BDarts
            Case Is = darts.NoDarts, darts.SingleArmscye, darts.DoubleArmscye,
                darts.FrenchArmscye
                ptYNeck.X = gdpBNeckPt.X : ptYNeck.Y = gdpBNeckPt.Y
            Case Is = darts.TwoPleat2Cb
                dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = 0
                CalcBackNecklineDarts(dpP0, CBNeckPt.Y, ptYNeck)
        End Select

        Select Case udtStyle.BDarts
            Case Is = darts.NoDarts, darts.SingleArmscye, darts.DoubleArmscye,
                darts.FrenchArmscye
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth :
                dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                AddArcBP(CBNeckPt, dpP1, ptYNeck)
                gdBNeckLength = LENGTHOFARC(CBNeckPt, dpP1, ptYNeck)
            Case Is = darts.TwoPleat2Cb
                dpP1.X = -(gdBodyWidth - 0.5) + udtSetting.BNeckWidth :
                dpP1.Y = CBNeckPt.Y + udtSetting.BNeckHeight
                ' With the two-pleat style the curve is split at the dart points as in the jewel
                ' routine, with the length summing both arcs. The shoulder dart legs are then
                ' drawn and trued.
                AddArcBP(CBNeckPt, dpP1, gdpLeftBackDt)
                LegLength = LENGTHOFARC(CBNeckPt, dpP1, gdpLeftBackDt)

                Locate(gdpRightBackDt, ptYNeck, 0.25, P0)
                P0.Y = P0.Y - 0.1
                AddArcBP(gdpRightBackDt, P0, ptYNeck)

                gdBNeckLength = LegLength + LENGTHOFARC(gdpRightBackDt, P0, ptYNeck)

                DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)
                DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                TrueBackShoulderDart()
        End Select
        ' Left or right closure draws a plain CB line from the yoke foot to the neck.
        Select Case udtStyle.BClosure  'Draw CF Extensions
            Case Is = closureSide.Left, closureSide.Right
                AddLineBP(HemTurn, CBNeckPt)
                dpP0.X = -(gdBodyWidth - 0.25) : dpP0.Y = CBNeckPt.Y - 1
            Case Is = closureSide.Far, closureSide.Near
                DrawCB(HemTurn, CBNeckPt)
                gdFinCBLength = LINELENGTH(HemTurn, CBNeckPt)
                gdBStartButton = CBNeckPt.Y

                ' Far or near closure draws the CB with DrawCB and records gdFinCBLength and
                ' gdBStartButton. It then outlines an extension BExtension past the CB line from
                ' CBNeckPt.Y to the yoke depth, and places a CB label 0.25 inside and 1 below the
                ' neck.
                dpP0.X = -(gdBodyWidth + BExtension) : dpP0.Y = CBNeckPt.Y
                dpP1.X = -(gdBodyWidth + BExtension) : dpP1.Y = HemTurn.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = -(gdBodyWidth + BExtension) : dpP1.Y = CBNeckPt.Y
                AddLineBP(CBNeckPt, dpP1)

                dpP1.X = -(gdBodyWidth + BExtension) : dpP1.Y = YokeDepth
                AddLineBP(HemTurn, dpP1)

                dpP0.X = -(gdBodyWidth - 0.25) : dpP0.Y = CBNeckPt.Y - 1
                DrawCBText(dpP0)
            Case Is = closureSide.None
                ' No closure: unless YokeSeam is 4, the CB line is drawn, and if gActiveCAD.Last
                ' returns the new entity's handle, SetMirrorLineXData tags it.
                If udtStyle.YokeSeam <> 4 Then
                    DrawCB(HemTurn, CBNeckPt)

                    bReturnVal = modLIBGlobals.gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                End If
        End Select


        ' Seam lines are added only for the no-closure case: one from the neck to SeamAll above
        ' it, and one from the yoke foot to SeamAll below it, both on the CB line.
        If udtSetting.SeamAll > 0 Then
            '''''Begin Seams
            Select Case udtStyle.BClosure
                Case Is = closureSide.None

                    dpP1.X = -(gdBodyWidth) : dpP1.Y = CBNeckPt.Y + udtSetting.SeamAll
                    DrawHemlineSeam(CBNeckPt, dpP1)
                    dpP1.X = -(gdBodyWidth) : dpP1.Y = HemTurn.Y - udtSetting.SeamAll
                    DrawHemlineSeam(HemTurn, dpP1)
            End Select
        End If

        ' The component flag saved on entry is restored here; without this, giComponentFlag would
        ' stay at Yoke after return.
        giComponentFlag = giTempComponentFlag

    End Sub

    ''' <summary>
    ''' Draws a strapped back neckline from the CB point to the inner edge of a shoulder strap; only
    ''' scoop (2) and square (6) are drawn. CbNeckPt arrives as a parameter, but both its X and Y
    ''' are replaced, and it hides the module field CBNeckPt.
    ''' </summary>
    Friend Sub DrawStrappedBackNeckline(ByVal CbNeckPt As Point2d,
                                 ByRef BackFinLength As Double,
                                 ByVal iLayerNum As Integer,
                                 ByVal LayerColor As System.Drawing.Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)

        ' Depth rule: if Cb - BNeckDepth falls below BackFinLength, the CB point is set to
        ' BackFinLength + 1; otherwise a depth under 3 is deepened to 3. With Cb 17, depth 2 gives
        ' 14; depth 12 with BackFinLength 8 gives 9.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth

        'Make sure the neckline does not interfere with
        '     the yoke neckline
        If CbNeckPt.Y < BackFinLength Then
            CbNeckPt.Y = BackFinLength + 1
        Else 'Make sure the neckline is at least 2" below the Cb
            If udtSetting.BNeckDepth < 3 Then
                CbNeckPt.Y = udtMeas.Cb - 3
            End If
        End If
        'Shoulder Strap 'Bottom of the strap
        gdpBArmscyeInt.X = gdpBShldPt.X - 0.5 + udtSetting.BChestWidth
        ' The global gdpBArmscyeInt is overwritten with the strap's lower point. It lies at
        ' BChestWidth - 0.5 from the shoulder X and 3 + Armdrop - BChestLevel below the shoulder
        ' Y. BStrap then lies StrapWidth to the left of it.
        gdpBArmscyeInt.Y = gdpBShldPt.Y - 3 +
                           udtSetting.BChestLevel -
                           udtSetting.Armdrop

        Dim BStrap As New Point2d

        BStrap.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        BStrap.Y = gdpBArmscyeInt.Y

        Select Case udtStyle.BNeckline

            ' Scoop: one arc to the strap, bowed by a point 0.25 in from the CB line at CB height;
            ' its length goes to gdBNeckLength.
            Case Is = 2 'Scoop
                dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = CbNeckPt.Y
                AddArcBP(CbNeckPt, dpP1, BStrap)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, BStrap)
            Case Is = 6 'Square
                ' Square: a corner at BNeckWidth - 1 from the strap X and BNeckHeight above CB
                ' joins the strap and the CB point; only the strap-side line is counted in
                ' gdBNeckLength.
                dpP0.X = BStrap.X - 1 + udtSetting.BNeckWidth : dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddLineBP(dpP0, BStrap)
                gdBNeckLength = LINELENGTH(dpP0, BStrap)

                dpP0.X = BStrap.X - 1 + udtSetting.BNeckWidth : dpP0.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddLineBP(dpP0, CbNeckPt)

        End Select

        gActiveCAD.SetLayer(-1.0, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    ''' <summary>
    ''' Off-shoulder back: draws the CB through DrawAlternateCenterBack, then builds new shoulder
    ''' and neck points and returns them through NeckPt and ShoulderPt. The V code (3) passes the
    ''' new neck point to DrawBackVNeckline; every other code draws one arc from CB to it.
    ''' </summary>
    Friend Sub BackOffShoulderNeckline(ByRef NeckPt As Point2d,
                                ByRef ShoulderPt As Point2d,
                                ByRef BackFinLength As Double,
                                ByVal iLayerNum As Integer,
                                ByVal LayerColor As System.Drawing.Color)

        'Create an Off-Shoulder Neckline

        gActiveCAD.SetLayer(-1, iLayerNum)
        ' Layer and colour come from the caller and stay set for everything drawn below.
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)

        Dim CbNeckPt As New Point2d   'Center Back Neck point
        GetCbNeckPoint(CbNeckPt)

        'Draw the Center Back
        GetExtensions(FExtension, BExtension)
        ' The CB edge length is BackFinLength reduced by udtSetting.CbExtension.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength - udtSetting.CbExtension,
                                BExtension, iLayerNum, LayerColor)

        ' ShoulderPt is set by Locate at distance -3 on the shoulder-to-neck line, then moved by
        ' LinePt through gdRAngle using a length of 2. NeckPt is then placed 0.5 from gdpBShldPt
        ' along the line to the new ShoulderPt.
        Locate(gdpBShldPt, gdpBNeckPt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpBShldPt, 2, P1)
        LinePt(ShoulderPt, P1, 2, gdRAngle, ShoulderPt)
        Locate(gdpBShldPt, ShoulderPt, 0.5, NeckPt)

        ' DrawBackVNeckline reloads the module's CBNeckPt itself, while the arc branch uses this
        ' routine's local CbNeckPt.
        Select Case udtStyle.BNeckline
            Case Is = 3
                DrawBackVNeckline(NeckPt)
            Case Else 'All round necklines using CbNeckWidthHeight
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                AddArcBP(CbNeckPt, dpP1, NeckPt)
                gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, NeckPt)
        End Select
    End Sub

    ''' <summary>
    ''' Princess-seam off-shoulder back: center back sits 1.5 below the shoulder point, and the
    ''' neckline is cut where it crosses the princess line from BWaistDartPt to gdpBShoulderDtPt.
    ''' The part beyond that line goes on layer 105 (colUSBack) and the center back part on layer
    ''' 104 (colUBack). The crossing points come back through NeckInt1 and NeckInt2.
    ''' </summary>
    Friend Sub BackPrincessOffShoulderNeckline(ByRef BWaistDartPt As Point2d,
                                        ByRef NeckPt As Point2d,
                                        ByRef ShoulderPt As Point2d,
                                        ByRef BackFinLength As Double,
                                        ByRef NeckInt1 As Point2d,
                                        ByRef NeckInt2 As Point2d)

        gActiveCAD.SetLayer(-1.0, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Blouses (3) use SeamAll as the hem allowance; other garments use HemWidth for a straight
        ' hem (1) and SeamAll otherwise.
        Select Case giGarmentType
            Case Is = 3 'Blouse
                HemAllowance = udtSetting.SeamAll
            Case Else

                Select Case udtStyle.HemShape
                    Case Is = 1 'Straight
                        HemAllowance = udtSetting.HemWidth
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        Dim CbNeckPt As New Point2d   'Center Back Neck point
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = gdpBShldPt.Y - 1.5

        'Draw the Center Back
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(CbNeckPt, BackFinLength,
        BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1.0, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' ShoulderPt is built as in the plain off-shoulder routine, but from gdpRightBackDt and
        ' with a length of 1 instead of 2 in the LinePt step.
        Locate(gdpBShldPt, gdpRightBackDt, -3, ShoulderPt)
        Locate(ShoulderPt, gdpBShldPt, 1, P1)
        LinePt(ShoulderPt, P1, 1, gdRAngle, ShoulderPt)
        Locate(gdpBShldPt, ShoulderPt, 0.5, NeckPt)

        Select Case udtStyle.BNeckline
            Case Is = 3
                ' V: NeckInt1 is where the straight CB-to-neck line meets the princess line.
                ' NeckInt2 is then placed along the princess line at that same distance from
                ' BWaistDartPt.
                FindInt(CbNeckPt, NeckPt, BWaistDartPt, gdpBShoulderDtPt, NeckInt1)

                LegLength = LINELENGTH(BWaistDartPt, NeckInt1)
                Locate(BWaistDartPt, gdpBShoulderDtPt, LegLength, NeckInt2)

                gActiveCAD.SetLayer(-1.0, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1.0, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(CbNeckPt, NeckInt2)

            Case Else 'All round necklines using CbNeckWidthHeight
                dpP1.X = -(gdBodyWidth - 0.25) + udtSetting.BNeckWidth
                dpP1.Y = CbNeckPt.Y + udtSetting.BNeckHeight
                ' Round shapes: FindArcInt crosses the princess line with the arc through NeckPt,
                ' dpP1 and CbNeckPt, writing NeckInt1, NeckInt2 and a status. The side part gets a
                ' straight line from NeckPt to NeckInt1.
                FindArcInt(BWaistDartPt, gdpBShoulderDtPt, NeckPt, dpP1,
                           CbNeckPt,
                           NeckInt1, NeckInt2, lReturnVal)
                gActiveCAD.SetLayer(-1.0, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(NeckPt, NeckInt1)

                gActiveCAD.SetLayer(-1.0, 104)
                gActiveCAD.SetColor(-1, colUBack)
                ' NeckInt2 is then recomputed at NeckInt1's distance from BWaistDartPt along the
                ' princess line, and the back arc ends there.
                LegLength = LINELENGTH(BWaistDartPt, NeckInt1)
                Locate(BWaistDartPt, gdpBShoulderDtPt, LegLength, NeckInt2)
                AddArcBP(CbNeckPt, dpP1, NeckInt2)

        End Select

    End Sub
    ''' <summary>
    ''' Draws a center back box pleat: sets gdpCbPleatAtNeck half a PleatWidth left of the CB neck
    ''' point and draws the pleat edge and hem seams down to CbHem.Y. The "Dress Shirt" style text
    ''' gives a drop pleat with its own markings. Other styles shape the pleat top by neckline and
    ''' yoke and choose hem seams by HemShape.
    ''' </summary>
    Friend Sub DrawCenterBackBoxPleat(ByVal CbNeckPt As Point2d,
                              ByVal CbHem As Point2d)
        GetHemAllowance(HemAllowance)
        If udtStyleText.UStyle = "Dress Shirt" Then 'Drop Pleat
            ' Drop pleat: marks across at SeamAll above the neck and along the pleat edge from the
            ' hem. It then draws the hem seam at CbHem.Y - HemAllowance plus a short segment down
            ' the pleat edge to the hem.
            gdpCbPleatAtNeck.X = CbNeckPt.X - (udtSetting.PleatWidth / 2)
            gdpCbPleatAtNeck.Y = CbNeckPt.Y

            dpP0.X = CbNeckPt.X : dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
            dpP1.X = gdpCbPleatAtNeck.X :
            dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            dpP0.X = gdpCbPleatAtNeck.X : dpP0.Y = CbHem.Y
            dpP1.X = gdpCbPleatAtNeck.X :
            dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)

            dpP0.X = CbNeckPt.X : dpP0.Y = CbHem.Y - HemAllowance
            dpP1.X = gdpCbPleatAtNeck.X : dpP1.Y = CbHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = gdpCbPleatAtNeck.X : dpP0.Y = CbHem.Y
            dpP1.X = gdpCbPleatAtNeck.X : dpP1.Y = CbHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        Else
            Select Case udtStyle.BNeckline
                Case Is = 1, 17
                    ' Jewel codes 1 and 17 without a back yoke lift the pleat top by 0.25 +
                    ' PleatWidth/3. A pleat of 3 gives an X offset of 1.5 and a lift of 1.25; with
                    ' a yoke, or for other necklines, the top stays at CB height.
                    gdpCbPleatAtNeck.X = CbNeckPt.X - (udtSetting.PleatWidth / 2)
                    If udtStyle.BYoke Then
                        gdpCbPleatAtNeck.Y = CbNeckPt.Y
                    Else
                        gdpCbPleatAtNeck.Y = CbNeckPt.Y +
                                             0.25 + (udtSetting.PleatWidth / 3)
                    End If
                Case Else
                    gdpCbPleatAtNeck.X = CbNeckPt.X - (udtSetting.PleatWidth / 2)
                    gdpCbPleatAtNeck.Y = CbNeckPt.Y
            End Select

            ' Without a yoke, the neck edge between CB and the pleat top is marked.
            If udtStyle.BYoke = False Then
                Select Case udtStyle.BNeckline
                    Case Is = 1, 17
                        dpP1.X = CbNeckPt.X - 0.25 : dpP1.Y = CbNeckPt.Y
                        DrawMarkings(CbNeckPt, gdpCbPleatAtNeck)
                    Case Else
                        DrawMarkings(CbNeckPt, gdpCbPleatAtNeck)
                End Select
            End If
            ' The pleat edge is drawn as a CB line from the pleat top down to CbHem height.
            dpP1.X = gdpCbPleatAtNeck.X : dpP1.Y = CbHem.Y
            DrawCB(gdpCbPleatAtNeck, dpP1)
            'This draws a line that represents the hemline
            '      if seams are not added.
            If udtSetting.SeamAll = 0 Then 'No Seams
                ' Without seams, a hemline joins CbHem to the foot of the pleat edge.
                dpP1.X = gdpCbPleatAtNeck.X : dpP1.Y = CbHem.Y
                DrawHemline(CbHem, dpP1)
            End If

            ' With seams, jewel codes mark a short arc at SeamAll above the neck; other necklines
            ' mark across at that height and then down to the pleat top.
            If udtSetting.SeamAll > 0 Then 'Seam Display
                Select Case udtStyle.BNeckline
                    Case Is = 1, 17
                        dpP0.X = CbNeckPt.X : dpP0.Y = CbNeckPt.Y + udtSetting.SeamAll
                        dpP1.X = CbNeckPt.X - 0.25 :
                        dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                        DrawArcMarkings(gdpCbPleatAtNeck, dpP1, dpP0)
                    Case Else
                        dpP0.X = CbNeckPt.X :
                        dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                        dpP1.X = gdpCbPleatAtNeck.X :
                        dpP1.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                        DrawMarkings(dpP0, dpP1) 'This should be the 1/4 Marking

                        dpP0.X = gdpCbPleatAtNeck.X :
                        dpP0.Y = gdpCbPleatAtNeck.Y + udtSetting.SeamAll
                        DrawMarkings(dpP0, gdpCbPleatAtNeck)
                End Select

                ' Hem shapes 1, 4 and 6 use HemAllowance, but only when HemlineTreatment is 0;
                ' otherwise no hem seam is drawn here.
                Select Case udtStyle.HemShape
                    Case Is = 1, 4, 6
                        If udtStyle.HemlineTreatment = 0 Then
                            dpP0.X = CbNeckPt.X : dpP0.Y = CbHem.Y - HemAllowance
                            dpP1.X = gdpCbPleatAtNeck.X :
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = gdpCbPleatAtNeck.X : dpP0.Y = CbHem.Y
                            dpP1.X = gdpCbPleatAtNeck.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    ' All other hem shapes place the hem seam SeamAll above CbHem, with the same
                    ' two segments.
                    Case Else
                        dpP0.X = CbNeckPt.X : dpP0.Y = CbHem.Y - udtSetting.SeamAll
                        dpP1.X = gdpCbPleatAtNeck.X :
                        dpP1.Y = CbHem.Y - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = gdpCbPleatAtNeck.X : dpP0.Y = CbHem.Y
                        dpP1.X = gdpCbPleatAtNeck.X : dpP1.Y = CbHem.Y - udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1)
                End Select
            End If
        End If
    End Sub

#End Region

End Module
