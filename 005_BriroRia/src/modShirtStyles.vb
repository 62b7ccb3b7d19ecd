' Draws flat pattern pieces for several shirt and top styles: casual, caftan, oversized, dress
' shirt with a back yoke, sheath tie top and empire tie top. Each piece goes on its own CAD layer:
' 100 for the front, 104 for the back and 132 for the yoke. Each front routine works out its sizes
' from udtMeas and udtSetting through helper calls, draws its outline with AddLineBP and AddArcBP,
' and adds a label and seams. It then calls a back routine, which reads module fields the front
' has just filled (Depth, gdFShLth, ShoulderPt, FYokeNeck and others), so a front routine must run
' before its back routine. The back routine moves its layer aside with SeparatePieces, and the
' dress shirt chain goes on to draw the yoke. Centre front lies at X = 0 and centre back at X =
' -gdBodyWidth, with side points at negative X between them; Y = 0 is the base line, neck heights
' are positive, and hem levels are negative because FinLength is negated.
Imports CADEngineCameo.NET
Imports DevExpress.Utils
Imports System.Reflection

Module modShirtStyles

''' <summary>
''' Holds the result of gActiveCAD.Last in DressShirtYokeOLD, which decides whether the centre-back
''' line gets its mirror XData.
''' </summary>
Dim bReturnVal As Boolean
''' <summary>
''' Drawing state shared by every routine in the module: a front routine fills these points and
''' sizes, and the back and yoke routines it calls read them without recomputing, so their values
''' depend on the order of calls.
''' </summary>
Dim CbBotPt As Point2d
Dim CbTopPt As Point2d
Dim CfTopPt As Point2d
Dim CfBotPt As Point2d
Dim ShoulderPt As Point2d
Dim CfNeckPt As Point2d
Dim CbNeckPt As Point2d
Dim NeckPt As Point2d
Dim BLDartPoint As Point2d
Dim FLDartPoint As Point2d
Dim FNeckPt As Point2d
Dim BNeckPt As Point2d
Dim BShoulderPt As Point2d
Dim ArmscyeBottom As Point2d
Dim ShoulderRight As Point2d
Dim ShoulderLeft As Point2d
Dim FSideHem As Point2d
Dim BSideHem As Point2d
Dim FShoulderPt As Point2d
Dim FUDartPoint As Point2d
Dim BUDartPoint As Point2d
Dim CbWaist As Double
Dim FExtension As Double
Dim BExtension As Double
Dim ArmscyeTop As Point2d
Dim UarmMid As Point2d
Dim LArmMid As Point2d         'lower armhole point
Dim BYokeArmPt As Point2d 'back armhole bottom point
Dim BArmDepth As Point2d
Dim BSideWaist As Point2d
Dim FSideWaist As Point2d
Dim FXOffset As Double
Dim FYokeNeck As Point2d
Dim FYokeArm As Point2d
Dim FArmDepth As Point2d
''' <summary>
''' Scratch points reused for nearly every line, arc, label and offset; each is overwritten just
''' before use, so its value cannot be relied on after any drawing step.
''' </summary>
Dim dpP0 As Point2d
Dim dpP1 As Point2d
Dim dpP2 As Point2d
''' <summary>
''' Width set in DressTieTopFront as a share of a chest difference and held to at least 0.25.
''' </summary>
Dim ArmShelf As Double
''' <summary>
''' In VB.NET every name in a Dim list without its own As clause takes the trailing type, so all the
''' names in these lists are Double and the last list's names are both Point2d.
''' </summary>
Dim FShHt, FChest, BChest, Ff, FSw, Depth, Chest, Cb As Double
Dim Fb, Bsw, Neck, FWaist, BWaist, RiseA, RiseB As Double
Dim FShRise, BladeLevel, BShHt, FrontFinLength As Double
Dim BackFinLength, FHip, dAngle, LegLength, BHip As Double
Dim MidChest, P0 As Point2d
''' <summary>
''' Filled by GetSkirtFinLength in some routines and set straight from udtSetting.SeamAll in others;
''' DressShirtYoke reads whatever value the front routine left.
''' </summary>
Dim HemAllowance As Double

Sub CasualShirtFront()
    'Called by:                 modShirtBodice.ShirtBody()
    'Calls to a subroutine:     modShirtBodice.ShirtBack()
    '                           modDartCalculations.GetBust()
    '                           modDartCalculations.GetHip()
    '                           modMarkings.DrawCF()
    '                           modMarkings.DrawMarkings()
    '                           modGetDartPoint.GetChestDartPt()
    '                           modStructures.udtSetting.SeamAll
    '                           modStructures.udtMeas.Cb

    Try
        ' Layer 100 with colUFront holds the front piece; AddSeams and the label below refer to
        ' the same layer number.
        gActiveCAD.SetLayer(-1, 100)
        gactivecad.setcolor(-1, colUFront)

        ' GetSkirtFinLength is handed the module fields, and the front and back lengths and the
        ' hem allowance used by both pieces come from it.
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)

        ' Arm depth is 44% of the back length plus 2; for Cb = 17 this gives 7.48 + 2 = 9.48, and
        ' CasualShirtBack recomputes the same value.
        Depth = udtMeas.Cb * 0.44 + 2
        ' The front side point sits on the base line at the half-chest width from centre front.
        FSideWaist.X = -FChest
        FSideWaist.Y = 0

        ' The neckline routine sets gdpFNeckPt and gdpFShldPt, which are read right after, so it
        ' must run before the shoulder points are taken.
        Call OversizedShirtNecklines(FrontFinLength, BackFinLength, HemAllowance)
        ' Layer and colour are set again so the lines that follow land on layer 100, whatever the
        ' neckline routine left active.
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)
        '                                   Front neckline point
        FNeckPt.X = gdpFNeckPt.X
        ' FNeckPt and FShoulderPt are copied out of the global neckline points so the local
        ' drawing does not move the shared ones.
        FNeckPt.Y = gdpFNeckPt.Y
        FShoulderPt.X = gdpFShldPt.X
        FShoulderPt.Y = gdpFShldPt.Y

        ' The shoulder end is stepped 5 units further out toward the side and kept at neck height,
        ' which gives a level, dropped-shoulder line.
        ShoulderPt.X = gdpFShldPt.X - 5
        ShoulderPt.Y = gdpFNeckPt.Y

        FArmDepth.X = ShoulderPt.X
        ' The armhole bottom drops straight down from the shoulder end to half its height; a
        ' shoulder at Y = 16 puts FArmDepth at Y = 8.
        FArmDepth.Y = ShoulderPt.Y - ShoulderPt.Y / 2
        Call AddLineBP(FNeckPt, ShoulderPt) 'front shoulder
        ' CasualShirtBack reads gdFShLth to give the back shoulder the same length as this front
        ' shoulder.
        gdFShLth = LINELENGTH(FNeckPt, ShoulderPt)

        Call AddLineBP(ShoulderPt, FArmDepth)
        ' The straight drop from shoulder to armhole bottom serves as the whole armhole measure
        ' for this style.
        gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

        dpP1.X = FSideWaist.X
        dpP1.Y = 0.25  'end of armhole arc

        ' When the armhole bottom is already over the side point, the three points would lie in a
        ' line, so a straight segment replaces the arc.
        If FArmDepth.X = FSideWaist.X Then
            Call AddLineBP(FArmDepth, FSideWaist)
        Else
            Call AddArcBP(FArmDepth, dpP1, FSideWaist)
        End If

        ' Garment type 5 leaves the skirt off; the same test skips seam allowances below.
        If Not giGarmentType = 5 Then DrawSheathFrontSkirt(FSideWaist, Math.Abs(FSideWaist.X))
        If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)
        ' Places the style label half a chest width in from centre front, one unit below the
        ' armhole bottom.
        dpP0.X = -(FChest / 2)
        dpP0.Y = FArmDepth.Y - 1
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        ' Not binds tighter than And here, so seams are added only when the garment type is not 5
        ' and SeamAll is positive; both sides are always evaluated.
        If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        ' Runs inside this Try, so an error while drawing the back also reaches GeneralError under
        ' this routine's name.
        Call CasualShirtBack()
    Catch ex As Exception
        ' The handler reports the name of the running method along with the exception.
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try

End Sub

Sub CasualShirtBack()
    ' Layer 104 with colUBack holds the back piece, kept apart from the front so it can be moved
    ' on its own.
    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    ' Sizes are fetched again rather than read from the front's fields, though Depth is recomputed
    ' the same way.
    Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
    Call GetChest(FChest, BChest)
    Call GetHip(FHip, BHip)

    Depth = udtMeas.Cb * 0.44 + 2
    ' The back is measured from centre back at -gdBodyWidth; with gdBodyWidth 20 and BChest 10 the
    ' side lands at X = -10.
    BSideWaist.X = -(gdBodyWidth - BChest)
    BSideWaist.Y = 0
    BNeckPt.X = gdpBNeckPt.X 'back neckline point
    BNeckPt.Y = gdpBNeckPt.Y
    BShoulderPt.X = gdpBShldPt.X
    ' The back shoulder starts level at neck height, like the front.
    BShoulderPt.Y = gdpBNeckPt.Y

    ' Places BShoulderPt on the neck-to-shoulder line at the front shoulder length, so front and
    ' back shoulder seams match; gdFShLth must come from CasualShirtFront.
    Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
    Call AddLineBP(BNeckPt, BShoulderPt)

    BArmDepth.X = BShoulderPt.X
    ' The back armhole bottom is found the same way as the front one, at half the shoulder height.
    BArmDepth.Y = BShoulderPt.Y - BShoulderPt.Y / 2
    Call AddLineBP(BShoulderPt, BArmDepth)
    gdBArmLength = LINELENGTH(BShoulderPt, BArmDepth)

    dpP1.X = BSideWaist.X
    dpP1.Y = 0.25  'end of armhole arc

    ' The same collinear check as the front, using the back side point.
    If BArmDepth.X = BSideWaist.X Then
        Call AddLineBP(BArmDepth, BSideWaist)
    Else
        Call AddArcBP(BArmDepth, dpP1, BSideWaist)
    End If

    If Not giGarmentType = 5 Then DrawSheathBackSkirt(BSideWaist, Math.Abs(BSideWaist.X))
    If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)

    ' The label sits 2 units in from centre back at arm-depth height.
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = Depth 'insert piece name
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)

    If Not giGarmentType = 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    ' GetSeparatePiecesBackOffset fills dpP0 with the shift that SeparatePieces applies to every
    ' entity on layer 104.
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
End Sub

Sub CaftanFront()
    'draw a women's caftan pattern
    Dim a, b As Double

    Try
        ' Caftan sizes are worked out here directly, not through GetChest or GetHip, and each
        ' quarter has 3 units of extra width.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        ' Quarter hip plus ease plus 3; HipCir 40 and HipEase 4 give 11 + 3 = 14.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

        ' a is the horizontal run from the neck point to the shoulder corner; FChest 13 with
        ' NeckWidth 3 gives a = 13 - 2.5 - 3 = 7.5.
        a = FChest - 2.5 - udtSetting.NeckWidth  'shoulder point
        ' Overrides the hem allowance from GetSkirtFinLength with the general seam allowance
        ' before the neckline routine receives it.
        HemAllowance = udtSetting.SeamAll

        Call OversizedShirtNecklines(FrontFinLength, BackFinLength, HemAllowance)
        ' Reset after the neckline routine so the outline is drawn on the front layer.
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)

        '                                   Front neckline point
        FNeckPt.X = gdpFNeckPt.X
        ' The shoulder is a level line running a units out from the neck point.
        FNeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = FNeckPt.X - a
        ShoulderPt.Y = FNeckPt.Y

        ' b is half the shoulder height and is used as the drop from shoulder to armhole notch.
        b = ShoulderPt.Y - ShoulderPt.Y / 2
        Call AddLineBP(FNeckPt, ShoulderPt)

        ' The sleeve edge drops straight from the shoulder corner to the notch point, then carries
        ' on down to 6 units above the hem.
        dpP1.X = FNeckPt.X - a
        dpP1.Y = FNeckPt.Y - b
        Call AddLineBP(ShoulderPt, dpP1)
        dpP0.X = FNeckPt.X - a
        dpP0.Y = FNeckPt.Y - b
        dpP1.X = FNeckPt.X - a
        dpP1.Y = FrontFinLength + 6
        Call AddLineBP(dpP0, dpP1)

        ' The three-point arc starts 6 above the hem on the sleeve line; its middle point only
        ' 0.25 lower bends it sharply into the hem, which it meets 6 in from the hip width.
        dpP0.X = FNeckPt.X - a
        dpP0.Y = FrontFinLength + 6
        dpP1.X = FNeckPt.X - a
        dpP1.Y = FrontFinLength + 5.75
        dpP2.X = -(FHip - 6)
        dpP2.Y = FrontFinLength
        Call AddArcBP(dpP0, dpP1, dpP2)
        ' Circle marking at the start of the hem curve.
        Call CircleMarking(dpP0)
        ' A 2-unit marking along the base line from centre front.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -2
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)
        ' The straight hem runs from the end of the curve to centre front.
        dpP0.X = -(FHip - 6)
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        Call AddLineBP(dpP0, dpP1)

        ' The notch runs 0.25 in from the sleeve edge at the shoulder-drop point b below the neck.
        dpP0.X = FNeckPt.X - a + 0.25
        dpP0.Y = FNeckPt.Y - b
        dpP1.X = FNeckPt.X - a
        dpP1.Y = FNeckPt.Y - b
        Call DrawNotch(dpP0, dpP1)

        dpP0.X = -4
        ' Depth is not set in the caftan routines, so the label height is whatever value the last
        ' routine in this module left.
        dpP0.Y = Depth
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        ' Runs inside this Try, so back-piece errors are reported under CaftanFront.
        Call CaftanBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try

End Sub

Sub CaftanBack()
    'draw the back of a women's caftan pattern
    Dim a, b As Double

    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)
    ' Same formulas as CaftanFront, recomputed here so the back does not rely on the front's
    ' fields.
    BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
    BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3

    ' The back length is the negated finished length, so the hem lies below the base line.
    BackFinLength = -udtSetting.FinLength
    a = BChest - 2.5 - udtSetting.NeckWidth  'shoulder point

    ' On the back, a is added because centre back sits at -gdBodyWidth and the side lies toward
    ' larger X.
    BShoulderPt.X = gdpBNeckPt.X + a
    BShoulderPt.Y = gdpBNeckPt.Y   'shoulder point

    BNeckPt.X = gdpBNeckPt.X                     'back neckline point
    BNeckPt.Y = gdpBNeckPt.Y

    ' Half the shoulder height, matching the front's drop to the notch.
    b = BShoulderPt.Y - BShoulderPt.Y / 2

    Call AddLineBP(BNeckPt, BShoulderPt)

    dpP1.X = BNeckPt.X + a
    dpP1.Y = BNeckPt.Y - b
    Call AddLineBP(BShoulderPt, dpP1)

    ' Vertical sleeve edge from the notch point down to 6 units above the hem, as on the front.
    dpP0.X = BNeckPt.X + a
    dpP0.Y = BNeckPt.Y - b
    dpP1.X = dpP0.X
    dpP1.Y = BackFinLength + 6

    Call AddLineBP(dpP0, dpP1)

    dpP0.X = BNeckPt.X + a  'shoulder point
    dpP0.Y = BackFinLength + 6

    dpP1.X = BNeckPt.X + a  'end of shoulder slope
    dpP1.Y = BackFinLength + 5.75

    ' The hem curve ends 6 units short of the back hip width measured from centre back;
    ' gdBodyWidth 22 and BHip 14 put it at X = -14.
    dpP2.X = -(gdBodyWidth - (BHip - 6))
    dpP2.Y = BackFinLength

    Call AddArcBP(dpP0, dpP1, dpP2)
    Call CircleMarking(dpP0)

    ' The straight back hem runs from centre back to the end of the curve.
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength
    dpP1.X = -(gdBodyWidth - (BHip - 6))
    dpP1.Y = BackFinLength
    Call AddLineBP(dpP0, dpP1)

    ' The notch runs 0.25 back toward centre back from the sleeve edge, the mirror of the front
    ' notch.
    dpP0.X = BNeckPt.X + a - 0.25
    dpP0.Y = BNeckPt.Y - b
    dpP1.X = BNeckPt.X + a
    dpP1.Y = BNeckPt.Y - b
    Call DrawNotch(dpP0, dpP1)

    ' The label sits 2 units in from centre back at the height of the module-level Depth.
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = Depth
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    ' The offset routine fills dpP0, and SeparatePieces moves layer 104 by it.
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
End Sub

Sub OversizedShirtFront()
    'Calls to a subroutine:     GetChest()
    '                           modMarkings.DrawCF()
    '                           modDartCalculations.GetChestDartPt()
    '                           modFunctionCalls.AddLineBP()
    '                           udtStyle.OpenFrontSeam
    '                           modMarkings.DrawFoldLine()

    Try
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Fills the front and back extension widths; only FExtension is used below, for closure
        ' style 11.
        Call GetExtensions(FExtension, BExtension)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        ' Quarter hip plus ease with no extra width; this sets where the side seam meets the hem.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        HemAllowance = udtSetting.SeamAll
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        ' The front hip width is published for code outside this module.
        gdFrontHip = FHip

        Call OversizedShirtNecklines(FrontFinLength, BackFinLength, HemAllowance)
        Call gActiveCAD.SetLayer(-1, 100)
        Call gActiveCAD.SetColor(-1, colUFront)

        ' Locate with a distance of -6, measured from the shoulder point along the
        ' shoulder-to-neck line, sets the extended shoulder end.
        Call Locate(gdpFShldPt, gdpFNeckPt, -6, ShoulderPt)
        ' The extended shoulder is then raised by 2 units.
        ShoulderPt.Y = ShoulderPt.Y + 2
        Call Locate(ShoulderPt, gdpFNeckPt, -0.5, P0) 'parallel with waist
        Call AddLineBP(gdpFNeckPt, P0)
        ' OversizedShirtBack reads gdFShLth to make the back shoulder the same length.
        gdFShLth = LINELENGTH(gdpFNeckPt, P0) 'half the pattern shoulder length

        ' A horizontal line along the base line from centre front to X = -20, crossed with the
        ' side seam below.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -20
        dpP1.Y = 0

        ' FindInt finds where the line from the shoulder end to the side hem crosses the base line
        ' and stores that point in FSideWaist.
        Call FindInt(dpP0, dpP1, ShoulderPt, FSideHem, FSideWaist) 'side seam intersect the base line
        ' FSideWaist is then stepped 5 units along the side-seam line using Locate's sign
        ' convention.
        Call Locate(FSideWaist, FSideHem, -5, FSideWaist)   ' 5 inches above the bottom hem
        Call AddLineBP(FSideWaist, FSideHem)                'add the front sideseam

        ' The chest and waist are recorded as the same width, since this side seam has no shaping.
        gdFrontChest = Math.Abs(FSideWaist.X)
        gdFrontWaist = gdFrontChest
        Call AddLineBP(P0, FSideWaist)
        ' The armhole is the straight line from the shoulder end to the side point, and its length
        ' is kept for the sleeve.
        gdFArmLength = LINELENGTH(P0, FSideWaist)

        ' Closure style 11 gives a slanted front edge; any other closure gives a straight hem to
        ' centre front.
        Select Case udtStyle.UClosure
            Case 11
                ' The slant runs from the extension edge at the base line to a point at bust-point
                ' distance from centre front and FrontHemDepth above the hem.
                dpP0.X = FExtension
                dpP0.Y = 0
                dpP1.X = -udtMeas.BustPoint
                dpP1.Y = FrontFinLength - udtSetting.FrontHemDepth
                Call AddLineBP(dpP0, dpP1)
                Call AddLineBP(FSideHem, dpP1)
            Case Else
                dpP1.X = 0
                dpP1.Y = FrontFinLength
                Call AddLineBP(FSideHem, dpP1)
        End Select
        ' The filled rectangle marks where the armhole meets the side seam.
        Call FilledRectangleMarking(FSideWaist)                            'Add the filled rectangle

        dpP0.X = -4
        dpP0.Y = Depth 'insert piece name
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        ' The back is drawn from shared fields this routine has just set, such as gdFShLth and
        ' gdFrontChest.
        Call OversizedShirtBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try
End Sub

Sub OversizedShirtBack()
    'Calls to a subroutine:     modText.DrawText()
    '                           modText.DrawNotchText()
    '                           modMarkings.DrawMarkings()

    BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
    ' The back reads its sizes directly from udtSetting, with no length helper.
    BackFinLength = -udtSetting.FinLength
    HemAllowance = udtSetting.SeamAll
    ' The back hip width is measured in from centre back at -gdBodyWidth.
    BSideHem.X = -(gdBodyWidth - BHip)
    BSideHem.Y = BackFinLength

    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    ' The back shoulder is first found at the front shoulder length along the back
    ' neck-to-shoulder line.
    Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
    ' Its height is then matched to the front shoulder, and P0 is placed at the shoulder length
    ' from the back neck toward that levelled point.
    ShoulderPt.Y = gdpFShldPt.Y
    Call Locate(gdpBNeckPt, ShoulderPt, gdFShLth, P0)

    Call AddLineBP(gdpBNeckPt, P0)

    ' The base line for the back runs from centre back to centre front at Y = 0.
    dpP0.X = -gdBodyWidth
    dpP0.Y = 0
    dpP1.X = 0
    dpP1.Y = 0

    ' Crosses the base line with the line from the back shoulder to the side hem, the same
    ' construction as the front.
    Call FindInt(dpP0, dpP1, ShoulderPt, BSideHem, BSideWaist) 'side seam intersect the base line
    Call Locate(BSideWaist, BSideHem, -5, BSideWaist)      '5 inches above the bottom hem

    ' The back chest and waist are copied from the front so both side seams report the same
    ' widths.
    gdBackChest = gdFrontChest
    gdBackWaist = gdBackChest
    gdBackHip = BHip

    Call AddLineBP(BSideWaist, BSideHem) 'add the back sideseam
    Call AddLineBP(P0, BSideWaist)
    ' Straight back armhole length from the shoulder end to the side point.
    gdBArmLength = LINELENGTH(P0, BSideWaist)

    ' The back hem runs straight from centre back to the side hem.
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength
    Call AddLineBP(dpP0, BSideHem)                                      'Add the bottom element
    Call FilledRectangleMarking(BSideWaist)

    ' The kick pleat is handed the front length set by OversizedShirtFront.
    If udtStyle.BKickPleat Then Call DrawBackKickPleat(FrontFinLength)
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = Depth                'insert piece name
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    ' The offset routine fills dpP0, and SeparatePieces moves the back layer by it.
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
End Sub
Sub DressShirtFront()
    'Called by:                 modShirtBodice.ShirtBody()
    'Calls to a subroutine:     DressShirtBack()
    '                           GetChest()
    '                           DressShirtStylingLines()
    '                           modMarkings.MarkBustLine()
    '                           modDartCalculations.GetBustDartPt()
    '                           GetNeckline()
    '                           modNecklines.DrawShoulderLineFront()
    '                           udtStyle.OpenFrontSeam
    '                           modMarkings.DrawFoldLine()
    '                           modText.DrawNotchText()
    '                           modText.DrawText()
    '                           modMarkings.DrawMarkings()
    '                           modStructures.udtSetting.SeamAll
    Dim dReturnX As Double

    Try
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Chest, waist and hip widths feed GetFrontSideWaist, which sets the shaped side point on
        ' the waist line.
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

        ' Only the back extension is kept in a module field, for use by the yoke's centre back.
        Call GetExtensions(dReturnX, BExtension)
        ' These calls set gdpFNeckPt and gdpFShldPt, which the shoulder construction reads below.
        Call CalcNeckline()
        Call CalcNeckShoulderPoints()

        ' Arm depth without the extra 2 used by the casual shirt; Cb = 17 gives 7.48, and Armdrop
        ' lowers the armhole bottom from there.
        Depth = udtMeas.Cb * 0.44
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - udtSetting.Armdrop

        ' The hem is the negated finished length, and the side hem sits 2 units above it, which
        ' lifts the side of the shirt-tail hem.
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength + 2

        NeckPt.X = gdpFNeckPt.X
        NeckPt.Y = gdpFNeckPt.Y
        ShoulderPt.X = gdpFShldPt.X
        ShoulderPt.Y = gdpFShldPt.Y

        ' A negative distance to Locate, with ShoulderLength as the amount, sets the new shoulder
        ' end; gdFShLth then keeps the full neck-to-shoulder length for the back and yoke.
        Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)

        ' UarmMid is the middle point of the upper armhole arc, 0.125 in and 0.75 below the
        ' shoulder end.
        UarmMid.X = ShoulderPt.X + 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' ArmscyeTop is set in from the shoulder by the chest-width setting and placed halfway
        ' between shoulder and arm depth, then shifted by FChestLevel; a shoulder at Y 15 and arm
        ' depth at Y 5 give Y 10 before the shift.
        ArmscyeTop.X = ShoulderPt.X + 0.25 - udtSetting.FChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        ' The lower armhole middle point is derived from ArmscyeTop and FArmDepth.
        Call GetFrontLowerArmholePoint(ArmscyeTop, FArmDepth, LArmMid)

        ' These two points with gdpFNeckPt define the neckline arc on which the yoke's neck end is
        ' found.
        dpP1.X = gdpFNeckPt.X + 0.25           'Begin by drawing the bodice yoke style lines
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth + 1.75

        dpP2.X = gdpFNeckPt.X + 0.6875        'beginning of the neck center arc
        dpP2.Y = udtMeas.Cf - udtSetting.FNeckDepth + 0.8125

        Call LocatePtArc(gdpFNeckPt, dpP1, dpP2, 1, FYokeNeck) 'find the end of the neck center arc
        ' Draws the front neckline below the yoke point down to the hem; FYokeNeck also feeds
        ' DressShirtYoke.
        Call DrawShirtYokeFrontNeckline(FYokeNeck, FrontFinLength)

        ' FYokeArm is found on the upper armhole arc; the part of the arc above it belongs to the
        ' yoke, so only a straight line from FYokeArm to ArmscyeTop is drawn on the front.
        Call LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)
        Call AddLineBP(FYokeArm, ArmscyeTop)
        Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        ' The armhole length is still measured along the full upper arc from the shoulder, plus
        ' the lower arc.
        gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

        ' The yoke seam on the front runs straight from the neck yoke point to the armhole yoke
        ' point.
        Call AddLineBP(FYokeNeck, FYokeArm)
        Call FilledRectangleMarking(ArmscyeTop)

        ' WaistFit 3 gives a straight side seam to the hem; any other value bends in at the waist,
        ' then curves out to the side hem through a point 0.25 above it.
        Select Case udtStyle.WaistFit
            Case 3
                Call AddLineBP(FArmDepth, FSideHem) 'start with the straight waist line
            Case Else
                Call AddLineBP(FArmDepth, FSideWaist) 'draw line from arm depth point to waist side
                dpP0.X = FSideHem.X
                dpP0.Y = FSideHem.Y + 0.25
                Call AddArcBP(FSideWaist, dpP0, FSideHem)  'draw arc from waist side to side bottom
        End Select

        ' The hem is straight from centre front for a third of the chest width.
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -(FChest / 3)
        dpP1.Y = FrontFinLength
        Call AddLineBP(dpP0, dpP1)

        ' P0 is the midpoint between the end of the straight hem and a point 0.5 in from the side
        ' and 2 above the hem; FChest 12 gives P0 = (-7.75, hem + 1).
        dpP0.X = -(FChest / 3)
        dpP0.Y = FrontFinLength
        dpP1.X = -(FChest - 0.5)
        dpP1.Y = FrontFinLength + 2
        Call LocateMid(dpP0, dpP1, P0)  'find midpoint between topstitch line and sideseam

        dpP1.X = -(FChest / 3 + 0.25)
        dpP1.Y = FrontFinLength
        dpP2.X = -(FChest / 3)
        dpP2.Y = FrontFinLength
        ' Two arcs from P0, one back to the straight hem and one out to the side hem, make the
        ' curved shirt-tail.
        Call AddArcBP(P0, dpP1, dpP2)    'FrontArcPoint (P0)

        dpP1.X = FSideHem.X + 0.25
        dpP1.Y = FSideHem.Y
        Call AddArcBP(P0, dpP1, FSideHem)

        If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()

        ' Seams go on before the label here, unlike the other routines in this module.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        dpP0.X = -4
        dpP0.Y = Depth
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        ' Runs inside this Try; DressShirtBack and DressShirtYoke read Depth, gdFShLth,
        ' ShoulderPt, NeckPt, FYokeNeck and FYokeArm as this routine left them.
        Call DressShirtBack()

    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try
End Sub

Sub DressShirtBack()
    'calls to a subroutine:
    'modText.DrawNotchText ()
    'GetChest()
    'GetWaist()
    'GetHip()
    'modDartCalculations.GetBackSideWaist()
    'modMarkings.MarkBustLine()
    'modDartCalculations.GetBustDartPt()
    'modDartCalculations.GetWaistDartPt()
    'modNecklines.DrawShoulderLineBack ()
    'modNecklines.DrawBackCurve ()
    'udtStyle.BNeckFinish
    'modMarkings.MarkNotches()
    'modText.DrawText ()

    Call gActiveCAD.SetLayer(-1, 104)
    ' The back repeats the size lookups but reuses Depth from DressShirtFront.
    Call gActiveCAD.SetColor(-1, colUBack)

    Call GetChest(FChest, BChest)
    Call GetWaist(FWaist, BWaist)
    Call GetHip(FHip, BHip)

    ' The shaped back side-waist point is worked out from the back widths, as on the front.
    Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
    BackFinLength = -udtSetting.FinLength

    ' The back armhole bottom sits BChest in from centre back; the side hem, like the front, is 2
    ' above the hem level.
    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = Depth - udtSetting.Armdrop
    BSideHem.X = -(gdBodyWidth - BHip)
    BSideHem.Y = BackFinLength + 2

    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y
    BShoulderPt.X = gdpBShldPt.X
    BShoulderPt.Y = gdpBShldPt.Y
    ' The back shoulder is set to the front shoulder length so the two seams match.
    Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)

    ' A positive ShoulderLength raises the back shoulder by half that amount; 1.0 lifts it 0.5.
    If udtSetting.ShoulderLength > 0 Then BShoulderPt.Y = BShoulderPt.Y + (udtSetting.ShoulderLength / 2)

    ' The back armhole points mirror the front, with chest width added because the back side lies
    ' toward larger X.
    UarmMid.X = BShoulderPt.X - 0.125
    UarmMid.Y = BShoulderPt.Y - 0.75

    ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
    ArmscyeTop.Y = BShoulderPt.Y - ((BShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

    ' The yoke seam on the back sits at the armhole top, and BYokeArmPt is passed on to
    ' DressShirtYoke.
    BYokeArmPt.X = ArmscyeTop.X
    BYokeArmPt.Y = ArmscyeTop.Y

    ' Only dpP0.Y is used: the centre back runs from the yoke line down to 2 below the hem, making
    ' the back longer than the front.
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength - 2
    dpP1.X = -gdBodyWidth
    dpP1.Y = BYokeArmPt.Y

    Call DrawAlternateCenterBack(dpP1, dpP0.Y, udtSetting.SeamAll, 0, 104, colUBack)
    ' Reset after the centre-back routine so the yoke seam and armhole land on layer 104.
    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack) 'draw the back yoke

    ' The horizontal yoke seam runs from the armhole to centre back.
    dpP1.X = -gdBodyWidth 'top of armhole
    dpP1.Y = BYokeArmPt.Y
    Call AddLineBP(BYokeArmPt, dpP1)

    ' The lower back armhole arc runs from the yoke point down to the arm depth, bent by a point
    ' 0.25 below the start.
    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y - 0.25

    Call AddArcBP(ArmscyeTop, dpP1, BArmDepth) 'draw arc
    ' The top part is measured along the arc through the shoulder, which is drawn on the yoke
    ' piece.
    gdBArmTop = LENGTHOFARC(BShoulderPt, UarmMid, ArmscyeTop)
    gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
    gdBArmLength = gdBArmTop + gdBArmBot
    Call FilledCircleMarking(ArmscyeTop)

    ' The side seam follows the same WaistFit rule as the front.
    Select Case udtStyle.WaistFit
        Case 3
            Call AddLineBP(BArmDepth, BSideHem)
        Case Else
            Call AddLineBP(BArmDepth, BSideWaist) 'draw line from arm depth point to waist side
            dpP0.X = BSideHem.X
            dpP0.Y = BSideHem.Y + 0.25
            Call AddArcBP(BSideWaist, dpP0, BSideHem)  'Draw the curve
    End Select

    ' The straight back hem runs from centre back at 2 below the hem for a third of the back
    ' chest.
    dpP0.X = -gdBodyWidth 'top stitch line for darts
    dpP0.Y = BackFinLength - 2
    dpP1.X = -(gdBodyWidth - (BChest / 3))
    dpP1.Y = BackFinLength - 2
    Call AddLineBP(dpP0, dpP1)

    ' P0 is the midpoint between a point 0.25 beyond the armhole bottom at the side-hem height and
    ' the end of the straight hem; gdBodyWidth 22 and BChest 12 give P0 = (-14.125, hem).
    dpP0.X = BArmDepth.X - 0.25
    dpP0.Y = BackFinLength + 2
    dpP1.X = -(gdBodyWidth - (BChest / 3))
    dpP1.Y = BackFinLength - 2
    Call LocateMid(dpP0, dpP1, P0)
    dpP1.X = BSideHem.X - 0.5
    dpP1.Y = BSideHem.Y
    ' Two arcs meet at P0 and make the back shirt-tail curve.
    Call AddArcBP(BSideHem, dpP1, P0)

    dpP0.X = -(gdBodyWidth - (BChest / 3))
    dpP0.Y = BackFinLength - 2
    dpP1.X = -(gdBodyWidth - ((BChest / 3) + 0.25))
    dpP1.Y = BackFinLength - 2
    Call AddArcBP(dpP0, dpP1, P0)

    If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()

    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = Depth
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
    ' The back layer's X shift is kept in gdBackXOffset for code outside this routine.
    gdBackXOffset = dpP0.X
    ' The yoke reuses BNeckPt, BShoulderPt and the front yoke points, so it must follow
    ' DressShirtBack.
    Call DressShirtYoke(BYokeArmPt)

End Sub

Sub DressShirtYoke(ByVal BYokeArmPt As Point2d)

    ' The yoke is drawn on its own layer 132 with colYBack.
    Call gActiveCAD.SetLayer(-1, 132)
    Call gActiveCAD.SetColor(-1, colYBack)
    ' BShoulderPt may have been raised in DressShirtBack, so it is placed again at the front
    ' shoulder length from the back neck.
    Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
    ' Marks the shoulder line from the back neck to the shoulder.
    Call DrawMarkings(BNeckPt, BShoulderPt)

    ' FXOffset is the horizontal gap between front and back shoulder points and is used to shift
    ' front yoke points across to the back.
    FXOffset = Math.Abs(ShoulderPt.X - BShoulderPt.X)
    Dim YokeArmPt As Point2d
    ' The yoke's centre back runs from the back neck depth down to the yoke line, using the hem
    ' allowance and back extension set by the front routine.
    YokeArmPt.X = -gdBodyWidth
    YokeArmPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
    Call DrawAlternateCenterBack(YokeArmPt, BYokeArmPt.Y, HemAllowance, BExtension, 132, colYBack)
    ' Reset after the centre-back routine so the yoke outline stays on layer 132.
    Call gActiveCAD.SetLayer(-1, 132)
    Call gActiveCAD.SetColor(-1, colYBack) 'draw the back yoke
    dpP1.X = -gdBodyWidth 'top of armhole
    dpP1.Y = BYokeArmPt.Y
    Call AddLineBP(BYokeArmPt, dpP1)

    ' dpP2 is the front neck point shifted by the same offset as the shoulder, and dAngle is the
    ' angle at BShoulderPt between the back neck and dpP2.
    dpP2.X = NeckPt.X - FXOffset
    dpP2.Y = NeckPt.Y - (ShoulderPt.Y - BShoulderPt.Y)
    dAngle = CalcAngle(BShoulderPt, BNeckPt, dpP2)

    dpP1.X = FYokeNeck.X - FXOffset
    dpP1.Y = FYokeNeck.Y - (ShoulderPt.Y - BShoulderPt.Y)
    ' LegLength is the distance from BShoulderPt to the shifted front yoke neck point.
    LegLength = LINELENGTH(BShoulderPt, dpP1)

    ' The front yoke point, shifted so the front shoulder sits on BShoulderPt, is re-placed at the
    ' same distance from BShoulderPt, turned by -dAngle, the turn that takes the shifted front neck
    ' onto the back neck. This joins the front yoke strip onto the back yoke at the shoulder.
    ' FYokeNeck and FYokeArm are overwritten with these back positions, so this must run only once
    ' per DressShirtFront.
    Call LinePt(BShoulderPt, dpP1, LegLength, -dAngle, FYokeNeck)
    ' The back neck arc runs from centre back through a point 0.5 in to the back neck point.
    dpP1.X = -(gdBodyWidth - 0.5)
    dpP1.Y = udtMeas.Cb - udtSetting.BNeckDepth
    dpP2.X = -gdBodyWidth
    dpP2.Y = udtMeas.Cb - udtSetting.BNeckDepth
    Call AddArcBP(dpP2, dpP1, BNeckPt)
    ' The back neck length adds the arc to the straight run up to the moved front yoke neck point,
    ' because the yoke carries both.
    gdBNeckLength = LENGTHOFARC(dpP2, dpP1, BNeckPt)

    Call AddLineBP(BNeckPt, FYokeNeck)
    gdBNeckLength = gdBNeckLength + LINELENGTH(BNeckPt, FYokeNeck)

    ' The front yoke armhole point is shifted and turned the same way as the neck point.
    dpP1.X = FYokeArm.X - FXOffset
    dpP1.Y = FYokeArm.Y - (ShoulderPt.Y - BShoulderPt.Y)
    LegLength = LINELENGTH(BShoulderPt, dpP1)

    Call LinePt(BShoulderPt, dpP1, LegLength, -dAngle, FYokeArm)

    dpP0.X = FYokeArm.X - 0.05
    dpP0.Y = FYokeArm.Y - 0.25
    ' The yoke's armhole edge is a straight line from the moved front point to the back shoulder,
    ' then an arc down to the back yoke seam.
    Call AddLineBP(FYokeArm, BShoulderPt)
    UarmMid.X = BShoulderPt.X - 0.125
    UarmMid.Y = BShoulderPt.Y - 0.75
    Call AddArcBP(BShoulderPt, UarmMid, BYokeArmPt)
    Call AddLineBP(FYokeNeck, FYokeArm)

    ' The yoke label sits 3 units in from centre back, 1 below the back length.
    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = udtMeas.Cb - 1
    gsPieceName = "Yoke"
    Call DrawText(dpP0, 132)
    If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)
    ' Only the X shift from the offset routine is kept; Y is fixed at 5 before the yoke layer is
    ' moved.
    Call GetSeparatePiecesBackOffset(dpP0)
    dpP0.Y = 5
    Call SeparatePieces(132, dpP0)

End Sub

Sub DressShirtFrontOLD()
    'Called by:                 modShirtBodice.ShirtBody()
    'Calls to a subroutine:     DressShirtBack()
    '                           GetChest()
    '                           DressShirtStylingLines()
    '                           modMarkings.MarkBustLine()
    '                           modDartCalculations.GetBustDartPt()
    '                           GetNeckline()
    '                           modNecklines.DrawShoulderLineFront()
    '                           udtStyle.OpenFrontSeam
    '                           modMarkings.DrawFoldLine()
    '                           modText.DrawNotchText()
    '                           modText.DrawText()
    '                           modMarkings.DrawMarkings()
    '                           modStructures.udtSetting.SeamAll
    Dim dReturnX As Double

    Try
        ' Front for a dress shirt with a drawn centre front, fold line and facing strip, followed
        ' by the same back as DressShirtFront.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)

        ' dReturnX receives the front extension width used for the fold line and facing edges
        ' below.
        Call GetExtensions(dReturnX, 0)

        Depth = udtMeas.Cb * 0.44
        FArmDepth.X = -FChest
        ' The arm depth is measured down from the centre-front length; Cf 15, Cb 17 and Armdrop 1
        ' give 15 - 7.48 - 1 = 6.52.
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        Call CalcNeckline()
        Call CalcNeckShoulderPoints()
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        FShoulderPt.X = gdpFShldPt.X
        FShoulderPt.Y = gdpFShldPt.Y
        ' The shoulder end is set with the ShoulderLength setting as a negative Locate distance,
        ' and the resulting length is kept for the back.
        Call Locate(FShoulderPt, FNeckPt, -udtSetting.ShoulderLength, FShoulderPt)
        gdFShLth = LINELENGTH(FNeckPt, FShoulderPt)

        UarmMid.X = FShoulderPt.X + 0.125
        UarmMid.Y = FShoulderPt.Y - 0.75
        ' ArmscyeTop is placed from UarmMid, in by FChestWidth, and the lower arc's middle point
        ' sits 0.25 below it.
        ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
        ArmscyeTop.Y = FShoulderPt.Y - ((FShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' The centre front runs from the hem up to the front neck depth.
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Call DrawCF(dpP0, dpP1)

        ' The finished centre-front length is kept, and button placement starts 1 unit above the
        ' neck depth.
        gdFinCFLength = LINELENGTH(dpP0, dpP1)
        gdStartButton = dpP1.Y + 1
        dpP0.X = 0
        dpP0.Y = FrontFinLength / 2
        Call DrawCFText(dpP0)

        ' The fold line sits one extension width out from centre front, with its text halfway
        ' down.
        dpP0.X = dReturnX
        dpP0.Y = FrontFinLength
        dpP1.X = dReturnX
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = dReturnX
        dpP0.Y = FrontFinLength / 2
        Call DrawFoldlineText(dpP0)

        ' The facing's outer edge is at three times the extension; with an extension of 0.75 the
        ' fold is at 0.75 and the edge at 2.25, closed by lines at the neck and hem.
        dpP0.X = dReturnX * 3
        dpP0.Y = FrontFinLength
        dpP1.X = dReturnX * 3
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP1.X = dReturnX * 3
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = dReturnX * 3
        dpP1.Y = FrontFinLength
        Call AddLineBP(dpP0, dpP1)

        ' FYokeNeck is found on the arc from the neck point through a point 0.25 in at neck depth
        ' to centre front, and the neck arc is drawn from centre front to it.
        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Call LocatePtArc(FNeckPt, dpP1, dpP0, 1, FYokeNeck)

        dpP1.X = -0.25
        dpP1.Y = udtMeas.Cf - udtSetting.FNeckDepth
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - udtSetting.FNeckDepth
        Call AddArcBP(dpP0, dpP1, FYokeNeck)
        ' The front neck length adds 1 to the drawn arc.
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FYokeNeck) + 1

        ' The top armhole arc runs from ArmscyeTop to the yoke point, bent by a point 0.05 out and
        ' 0.25 below that point, and is measured as the top length.
        Call LocatePtArc(FShoulderPt, UarmMid, ArmscyeTop, 1, FYokeArm)
        dpP1.X = FYokeArm.X + 0.05
        dpP1.Y = FYokeArm.Y - 0.25
        Call AddArcBP(ArmscyeTop, dpP1, FYokeArm)

        gdFArmTop = LENGTHOFARC(ArmscyeTop, dpP1, FYokeArm)
        Call AddLineBP(FYokeNeck, FYokeArm)
        Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot

        Call FilledRectangleMarking(ArmscyeTop)

        ' The side seam is a vertical line from 2 above the hem up to the arm depth.
        dpP0.X = FArmDepth.X
        dpP0.Y = FrontFinLength + 2
        Call AddLineBP(dpP0, FArmDepth)

        ' The hem uses the same straight-then-curved shirt-tail construction as DressShirtFront.
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -(FChest / 3)
        dpP1.Y = FrontFinLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -(FChest / 3)
        dpP0.Y = FrontFinLength
        dpP1.X = -(FChest - 0.5)
        dpP1.Y = FrontFinLength + 2
        Call LocateMid(dpP0, dpP1, P0)

        dpP1.X = -(FChest / 3 + 0.25)
        dpP1.Y = FrontFinLength
        dpP2.X = -(FChest / 3)
        dpP2.Y = FrontFinLength
        Call AddArcBP(P0, dpP1, dpP2)

        dpP1.X = FArmDepth.X + 0.25 'FrontArcPoint (P0)
        dpP1.Y = FrontFinLength + 2
        dpP2.X = FArmDepth.X
        dpP2.Y = FrontFinLength + 2
        Call AddArcBP(P0, dpP1, dpP2)

        dpP0.Y = 0
        dpP0.X = 0
        dpP1.Y = 0
        dpP1.X = -2

        ' A 2-unit marking along the base line from centre front.
        Call DrawMarkings(dpP0, dpP1) 'mark the front grain line

        If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        dpP0.X = -4
        dpP0.Y = Depth
        gsPieceName = "Right Front"
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        ' Continues with DressShirtBack and its yoke, not the other back routine in this module.
        Call DressShirtBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try

End Sub

Sub DressShirtBackOLD()
    'calls to a subroutine:
    'modText.DrawNotchText ()
    'GetChest()
    'GetWaist()
    'GetHip()
    'modDartCalculations.GetBackSideWaist()
    'modMarkings.MarkBustLine()
    'modDartCalculations.GetBustDartPt()
    'modDartCalculations.GetWaistDartPt()
    'modNecklines.DrawShoulderLineBack ()
    'modNecklines.DrawBackCurve ()
    'udtStyle.BNeckFinish
    'modMarkings.MarkNotches()
    'modText.DrawText ()

    Dim gleHandle As Long
    ' The handle of the last entity drawn is read into gleHandle so it can carry mirror-line
    ' XData.
    Dim bReturn As Boolean
    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    Call GetChest(FChest, BChest)
    Call GetHip(FHip, BHip)

    ' Uses the centre-front-based arm depth, recomputed here.
    BackFinLength = -udtSetting.FinLength
    Depth = udtMeas.Cb * 0.44

    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y

    ' The back shoulder lies at the front shoulder length from the back neck toward gdpBShldPt.
    Call Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, BShoulderPt)

    ' The yoke seam's armhole end is 0.125 in from the shoulder and BYokeDepth below the back
    ' length.
    BYokeArmPt.X = BShoulderPt.X - 0.125
    BYokeArmPt.Y = udtMeas.Cb - udtSetting.BYokeDepth

    ArmscyeTop.X = BYokeArmPt.X
    ArmscyeTop.Y = BShoulderPt.Y - ((BShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

    ' The centre back runs from 2 below the hem up to the yoke line, and is lengthened at each end
    ' by the seam allowance.
    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength - 2 - udtSetting.SeamAll

    dpP1.X = -gdBodyWidth
    dpP1.Y = BYokeArmPt.Y + udtSetting.SeamAll

    Call DrawCB(dpP0, dpP1)
    ' Last fetches the newest entity's handle; only when that succeeds is the line tagged as a
    ' mirror line.
    bReturn = gActiveCAD.Last(gleHandle)
    If bReturn Then Call SetMirrorLineXData(gleHandle)

    If udtStyle.CFBoxPleat = False Then
        bReturn = gActiveCAD.Last(gleHandle)
        If bReturn Then Call SetMirrorLineXData(gleHandle)
    End If

    ' With a centre-back box pleat, a marking runs 1 unit outside centre back, and short lines at
    ' the yoke and hem levels close a 1-unit strip.
    If udtStyle.CbBoxPleat Then
        dpP0.X = -(gdBodyWidth + 1)
        dpP0.Y = BackFinLength - 2 - udtSetting.SeamAll
        dpP1.X = -(gdBodyWidth + 1)
        dpP1.Y = BYokeArmPt.Y + udtSetting.SeamAll
        Call DrawMarkings(dpP0, dpP1)  'center back grainline
        dpP0.X = -gdBodyWidth
        dpP0.Y = BYokeArmPt.Y
        dpP1.X = -(gdBodyWidth + 1)
        dpP1.Y = BYokeArmPt.Y
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - 2
        dpP1.X = -(gdBodyWidth + 1)
        dpP1.Y = BackFinLength - 2
        Call AddLineBP(dpP0, dpP1)
    End If

    dpP1.X = -gdBodyWidth
    dpP1.Y = BYokeArmPt.Y
    LegLength = LINELENGTH(BYokeArmPt, ArmscyeTop) 'get back arm length
    dpP1.X = -gdBodyWidth
    dpP1.Y = BYokeArmPt.Y
    ' The horizontal yoke seam runs from the armhole point to centre back.
    Call AddLineBP(BYokeArmPt, dpP1)
    ' The top armhole length is measured on the arc through the back shoulder, yoke point and
    ' armhole top.
    gdBArmTop = LENGTHOFARC(gdpBShldPt, BYokeArmPt, ArmscyeTop)

    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y - 0.25

    ' The back armhole arc runs from the yoke point to the arm depth, bent by a point 0.25 below
    ' ArmscyeTop.
    Call AddArcBP(BYokeArmPt, dpP1, BArmDepth) 'draw arc
    gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
    gdBArmLength = gdBArmTop + gdBArmBot

    Call FilledCircleMarking(ArmscyeTop)

    dpP1.X = BArmDepth.X
    dpP1.Y = BackFinLength + 2

    ' The side seam is vertical from the arm depth down to 2 above the hem.
    Call AddLineBP(BArmDepth, dpP1)

    ' The back hem uses the straight-then-curved shirt-tail construction, with the side arc
    ' starting at the side hem and bent by a point 0.5 beyond it.
    dpP0.X = -gdBodyWidth 'top stitch line for darts
    dpP0.Y = BackFinLength - 2
    dpP1.X = -(gdBodyWidth - (BChest / 3))
    dpP1.Y = BackFinLength - 2
    Call AddLineBP(dpP0, dpP1)

    dpP0.X = BArmDepth.X - 0.25
    dpP0.Y = BackFinLength + 2
    dpP1.X = -(gdBodyWidth - (BChest / 3))
    dpP1.Y = BackFinLength - 2
    Call LocateMid(dpP0, dpP1, P0)

    dpP0.X = -(gdBodyWidth - BChest)
    dpP0.Y = BackFinLength + 2
    dpP1.X = -(gdBodyWidth - BChest + 0.5)
    dpP1.Y = BackFinLength + 2
    Call AddArcBP(dpP0, dpP1, P0)

    dpP0.X = -(gdBodyWidth - (BChest / 3))
    dpP0.Y = BackFinLength - 2
    dpP1.X = -(gdBodyWidth - ((BChest / 3) + 0.25))
    dpP1.Y = BackFinLength - 2
    Call AddArcBP(dpP0, dpP1, P0)

    If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()
    dpP0.X = -(gdBodyWidth - 2)
    dpP0.Y = Depth
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
    ' Kept for DressShirtYokeOLD, which uses it as the X shift of the yoke layer.
    gdBackXOffset = dpP0.X
End Sub

Sub DressShirtYokeOLD()
    Call gActiveCAD.SetLayer(-1, 132)
    Call gActiveCAD.SetColor(-1, colYBack)
    ' Re-places the back shoulder at the front shoulder length before the yoke is built from it.
    Call Locate(BNeckPt, BShoulderPt, gdFShLth, BShoulderPt)
    Call DrawMarkings(BNeckPt, BShoulderPt)

    Dim YokeArmPt As Point2d

    ' The yoke seam's armhole end matches the one in DressShirtBackOLD.
    YokeArmPt.X = BShoulderPt.X - 0.125
    YokeArmPt.Y = udtMeas.Cb - udtSetting.BYokeDepth
    FXOffset = Math.Abs(FShoulderPt.X - BShoulderPt.X)

    ' The yoke's centre back is drawn a seam allowance above the neck depth and a seam allowance
    ' below the yoke line, then tagged as a mirror line through glEHandle0.
    dpP0.X = -gdBodyWidth
    dpP0.Y = udtMeas.Cb - udtSetting.BNeckDepth + udtSetting.SeamAll

    dpP1.X = -gdBodyWidth
    dpP1.Y = YokeArmPt.Y - udtSetting.SeamAll

    Call DrawCB(dpP0, dpP1)
    bReturnVal = gActiveCAD.Last(glEHandle0) 'select the line just drawn centerback
    If bReturnVal Then Call SetMirrorLineXData(glEHandle0) 'set the mirror line XData for the line selected

    Call gActiveCAD.SetLayer(-1, 132)
    Call gActiveCAD.SetColor(-1, colYBack) 'draw the back yoke
    dpP1.X = -gdBodyWidth 'top of armhole
    dpP1.Y = YokeArmPt.Y
    Call AddLineBP(YokeArmPt, dpP1)

    ' The front neck and yoke points are shifted by the shoulder offset, and dAngle is measured at
    ' the back shoulder between the back neck and the shifted front neck.
    dpP2.X = FNeckPt.X - FXOffset
    dpP2.Y = FNeckPt.Y - (FShoulderPt.Y - BShoulderPt.Y)
    dAngle = CalcAngle(BShoulderPt, BNeckPt, dpP2)

    dpP1.X = FYokeNeck.X - FXOffset
    dpP1.Y = FYokeNeck.Y - (FShoulderPt.Y - BShoulderPt.Y)
    LegLength = LINELENGTH(BShoulderPt, dpP1)

    ' LinePt places the yoke point at LegLength from BShoulderPt, turned by π minus dAngle.
    Call LinePt(BShoulderPt, dpP1, LegLength, 3.14159265358979 - dAngle, FYokeNeck)
    dpP1.X = -(gdBodyWidth - 0.5)
    dpP1.Y = udtMeas.Cb - udtSetting.BNeckDepth
    dpP2.X = -gdBodyWidth
    dpP2.Y = udtMeas.Cb - udtSetting.BNeckDepth
    ' The back neck arc and the straight run to the moved front yoke neck make up gdBNeckLength.
    Call AddArcBP(dpP2, dpP1, BNeckPt)
    gdBNeckLength = LENGTHOFARC(dpP2, dpP1, BNeckPt)

    Call AddLineBP(BNeckPt, FYokeNeck)
    gdBNeckLength = gdBNeckLength + LINELENGTH(BNeckPt, FYokeNeck)

    dpP1.X = FYokeArm.X - FXOffset
    dpP1.Y = FYokeArm.Y - (FShoulderPt.Y - BShoulderPt.Y)
    LegLength = LINELENGTH(BShoulderPt, dpP1)

    Call LinePt(BShoulderPt, dpP1, LegLength, 3.14159265358979 - dAngle, FYokeArm)

    dpP0.X = FYokeArm.X - 0.05
    dpP0.Y = FYokeArm.Y - 0.25
    ' The yoke's armhole is one arc from the moved front armhole point through the back shoulder
    ' to the yoke seam, replacing the top length set earlier.
    Call AddArcBP(FYokeArm, BShoulderPt, YokeArmPt)
    gdBArmTop = LENGTHOFARC(FYokeArm, BShoulderPt, YokeArmPt)
    Call AddLineBP(FYokeNeck, FYokeArm)

    dpP0.X = -(gdBodyWidth - 1)
    dpP0.Y = udtMeas.Cb - 1
    gsPieceName = "Yoke"
    Call DrawText(dpP0, 132)
    If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)
    ' The yoke layer is moved by the back's X shift and a fixed Y of 3.
    dpP0.X = gdBackXOffset
    dpP0.Y = 3
    Call SeparatePieces(132, dpP0)

End Sub

Sub TieTopSheathFront()
    'Called by:                 modShirtBodice.ShirtBody()
    'Calls to a subroutine:     modTieTops.TieTopSheathBack()
    '                           GetChest()
    '                           GetNeckline()
    '                           CorsetExtensions()
    '                           GetShoulderPoint()
    '                           modMarkings.FilledCircleMarking()
    '                           modNecklineClosuresFront.DrawAlternateCenterFront()
    '                           modDartCalculations.GetChestDartPt()
    '                           modStructures.udtStyle.NumFTorsoDarts
    '                           modStructures.udtStyle.ULength
    '                           GetFrontSideWaist()

    Try
        ' Front of a sheath tie top: a low curved top edge, a strap rising beside the armhole, and
        ' an optional skirt attached at the waist.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        ' The waist width feeds GetFrontSideWaist below, together with chest and hip.
        Call GetWaist(FWaist, BWaist)

        Call CalcNeckline()
        Call CalcNeckShoulderPoints()
        Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        Depth = udtMeas.Cb * 0.44
        FArmDepth.X = -FChest
        ' Cf 15, Cb 17 and Armdrop 1 put the arm depth at 6.52.
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        ' ArmscyeTop takes half the shoulder-to-arm-depth distance and then subtracts Armdrop once
        ' more; a shoulder at Y 15 gives 15 - 4.24 - 1 = 9.76 when FChestLevel is 0.
        ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
        ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop

        ' The lower armhole arc is bent by a point 0.25 below ArmscyeTop.
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' The top edge at centre front sits 2 units below the armhole top.
        CfNeckPt.X = 0
        CfNeckPt.Y = ArmscyeTop.Y - 2
        Call GetExtensions(FExtension, BExtension)
        ' The centre front runs from the lowered neck point down to the hem less the CfExtension
        ' setting.
        Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

        gdCFLength = CfNeckPt.Y + (FrontFinLength - udtSetting.CfExtension)

        ' The top edge curves from centre front, level at first through a point 0.25 in, to 2
        ' units in from ArmscyeTop; that 2-unit gap is the strap's base.
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        dpP2.X = ArmscyeTop.X + 2
        dpP2.Y = ArmscyeTop.Y
        Call AddArcBP(CfNeckPt, dpP1, dpP2)

        Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        ' The side seam length is stored from arm depth to side waist.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        Call AddLineBP(FArmDepth, FSideWaist)
        'draw the front waist dart
        dpP0.X = ArmscyeTop.X + 2
        ' Two vertical lines rise 10 units from the ends of the 2-unit gap and are joined across
        ' the top, forming a strap 2 wide and 10 long.
        dpP0.Y = ArmscyeTop.Y

        dpP1.X = ArmscyeTop.X + 2 'dart point
        dpP1.Y = ArmscyeTop.Y + 10
        Call AddLineBP(dpP0, dpP1)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        Call AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X + 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        Call AddLineBP(dpP0, dpP1)

        If udtStyle.NumFTorsoDarts > 0 Then Call SheathFrontWaistDarts()
        ' The skirt starts at the shaped side-waist point and is handed the front hip width.
        If Not giGarmentType = 5 Then Call DrawSheathFrontSkirt(FSideWaist, FHip)
        If udtStyle.Casing Then Call DrawFrontWaistCasing(FChest)

        ' <> gives the same test as Not … = used in the other routines.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        ' The label sits 2 in from the armhole bottom and 2 below it.
        dpP0.X = FArmDepth.X + 2
        dpP0.Y = FArmDepth.Y - 2
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)

        ' Runs inside this Try, so back errors are reported under this routine.
        Call TieTopSheathBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try

End Sub

Sub TieTopSheathBack()
    'Called by:                 modTieTops.TieTopSheathFront()
    'Calls to a subroutine:     GetChest()
    '                           modNecklineClosuresBack.DrawAlternateCenterBack()
    '                           modDartCalculations.GetChestDartPt()
    '                           modStructures.udtStyle.NumFTorsoDarts
    '                           modStructures.udtStyle.ULength
    '                           GetBackSideWaist()
    '                           GetWaistDartPt()
    '                           GetExtensions()

    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)
    ' giBBodySide is reset to 0 before the back is drawn.
    giBBodySide = 0

    Call GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
    Call GetChest(FChest, BChest)
    Call GetWaist(FWaist, BWaist)
    Call GetHip(FHip, BHip)

    ' The shaped back side-waist point comes from the back widths.
    Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
    Depth = udtMeas.Cb * 0.44
    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

    BShoulderPt.X = gdpBShldPt.X
    BShoulderPt.Y = gdpBShldPt.Y

    ' The back armhole top mirrors the front: in by BChestWidth toward the side, with Armdrop
    ' subtracted a second time after the midpoint.
    ArmscyeTop.X = BShoulderPt.X - 0.375 + udtSetting.BChestWidth
    ArmscyeTop.Y = BShoulderPt.Y - ((BShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop

    LArmMid.X = ArmscyeTop.X
    LArmMid.Y = ArmscyeTop.Y - 0.25

    ' The back top edge starts at centre back, 2 units below the armhole top.
    CbNeckPt.X = -gdBodyWidth
    CbNeckPt.Y = ArmscyeTop.Y - 2

    Call GetExtensions(FExtension, BExtension)
    ' The centre back runs down to the back hem less the CbExtension setting, using the back
    ' extension.
    Call DrawAlternateCenterBack(CbNeckPt, BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)


    ' Reset after the centre-back routine so the outline lands on layer 104.
    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)
    ' The top edge curves from centre back through a point 0.25 in to 2 units short of ArmscyeTop,
    ' leaving the strap base.
    dpP1.X = -(gdBodyWidth - 0.25)
    dpP1.Y = CbNeckPt.Y
    dpP2.X = ArmscyeTop.X - 2
    dpP2.Y = ArmscyeTop.Y
    Call AddArcBP(CbNeckPt, dpP1, dpP2)


    Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

    Call AddLineBP(BArmDepth, BSideWaist)

    ' The back strap is 2 wide and 10 tall, built toward centre back from ArmscyeTop.
    dpP0.X = ArmscyeTop.X - 2
    dpP0.Y = ArmscyeTop.Y

    dpP1.X = ArmscyeTop.X - 2 'dart point
    dpP1.Y = ArmscyeTop.Y + 10
    Call AddLineBP(dpP0, dpP1)

    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y + 10
    Call AddLineBP(ArmscyeTop, dpP1)

    dpP0.X = ArmscyeTop.X - 2
    dpP0.Y = ArmscyeTop.Y + 10
    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y + 10
    Call AddLineBP(dpP0, dpP1)

    If udtStyle.NumBTorsoDarts > 0 Then Call SheathBackWaistDarts()

    ' The back skirt starts at the back side-waist point with the back hip width.
    If Not giGarmentType = 5 Then Call DrawSheathBackSkirt(BSideWaist, BHip)
    If udtStyle.Casing Then Call DrawBackWaistCasing(BChest)

    If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

    ' The label sits 3 in from centre back and 2 below the arm depth.
    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = BArmDepth.Y - 2
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)

    ' Kept in gdBackXOffset after the back layer is moved.
    gdBackXOffset = dpP0.X

End Sub

Sub DressTieTopFront()
    'Called by:                 modTieTops.TieTop()
    '                           modDRVTieTops.DrawTieTops()
    'Calls to a subroutine:     DressTieTopBack()
    '                           CalcFrontEmpireDarts()
    '                           FilledRectangleMarking()
    '                           modMarkings.MarkBustLine()
    '                           modDartCalculations.GetBustDartPt()
    '                           modDartCalculations.GetWaistDartPt()
    '                           udtStyle.UClosure
    '                           udtStyle.BeltedFront
    '                           udtStyle.ULength = 2
    '                           modText.DrawText()
    '                           modMarkings.MarkNotches()
    '                           modMarkings.DrawCF()

    Try
        ' Front of an empire-waist tie top: the same top edge and strap as the sheath version,
        ' with empire darts, blousing and an optional belt.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Waist lengths and dart points come first; CalcEmpireFrontDarts needs them, and
        ' GetEmpireFinLength then resets the lengths for the drawing below.
        Call GetDressWaistLength(FrontFinLength, BackFinLength)
        Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Call GetChest(FChest, BChest)

        Call GetHip(FHip, BHip)
        Call GetWaist(FWaist, BWaist)

        Call CalcNeckline()
        Call CalcNeckShoulderPoints()
        Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        Depth = udtMeas.Cb * 0.44
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        Call CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' The side waist is lowered by the Blousing setting so the bodice stands longer than the
        ' waist seam.
        FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing 'To show Blousing

        ' 15% of the chest difference, held to at least 0.25; a difference of 4 gives 0.6, a
        ' difference of 1 gives 0.15 and is raised to 0.25.
        ArmShelf = Math.Abs(((FChest - Chest) * 0.15))           '15% looks good the width of tie top 1/2 arm shelf
        If ArmShelf < 0.25 Then ArmShelf = 0.25                                'but don't let it become less than 1/4"

        ' Same armhole-top construction as TieTopSheathFront, with Armdrop subtracted after the
        ' midpoint.
        ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
        ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        CfNeckPt.X = 0
        CfNeckPt.Y = ArmscyeTop.Y - 2

        ' The hem allowance is the general seam allowance, passed to the centre-front routine.
        HemAllowance = udtSetting.SeamAll
        Call GetExtensions(FExtension, BExtension)
        Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength - udtSetting.CfExtension, FExtension, HemAllowance, 100, colUFront)

        gdCFLength = CfNeckPt.Y + (FrontFinLength - udtSetting.CfExtension)


        ' The top edge curves from centre front to 2 units in from ArmscyeTop, leaving the strap
        ' base.
        dpP0.X = 0
        dpP0.Y = CfNeckPt.Y
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        dpP2.X = ArmscyeTop.X + 2
        dpP2.Y = ArmscyeTop.Y
        Call AddArcBP(dpP0, dpP1, dpP2)

        Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

        ' The side seam runs to the lowered, bloused side-waist point, and its length is kept.
        Call AddLineBP(FArmDepth, FSideWaist)
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        'draw the front waist dart
        dpP0.X = ArmscyeTop.X + 2
        ' Builds the same 2-wide, 10-tall strap above the armhole top as the sheath version.
        dpP0.Y = ArmscyeTop.Y

        dpP1.X = ArmscyeTop.X + 2 'dart point
        dpP1.Y = ArmscyeTop.Y + 10
        Call AddLineBP(dpP0, dpP1)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        Call AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X + 2
        dpP0.Y = ArmscyeTop.Y + 10
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10
        Call AddLineBP(dpP0, dpP1)
        ' The empire waistline is drawn after the side seam reaches its final side-waist point.
        Call EmpireFrontWaistline()
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

        ' A belt is added for length code 2 or when the front is belted.
        If udtStyle.ULength = 2 Or udtStyle.BeltedFront Then Call BeltFront()

        dpP0.X = FArmDepth.X + 2
        dpP0.Y = FArmDepth.Y
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        ' Runs inside this Try, so back errors are reported under DressTieTopFront.
        Call DressTieTopBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try
End Sub

Sub DressTieTopBack()
    'Called by:                 modTieTops.TieTop()
    '                           modDRVTieTops.DrawTieTops()
    'Calls to a subroutine:     CalcEmpireBackDarts()
    '                           modMarkings.MarkBustLine()
    '                           GetWaistDartPt()
    '                           modDartCalculations.GetChestDartPt()
    '                           udtStyle.UClosure
    '                           modStructures.udtSetting.SeamAll
    '                           udtStyle.BeltedBack
    '                           udtStyle.ULength
    '                           modMarkings.DrawCB()
    '                           modText.DrawText()
    '                           modMarkings.MarkNotches()
    '                           modMarkings.DrawMarkings()
    '                           udtStyle.BKickPleat
    '                           modText.DrawPivotText()
    '                           modText.DrawPlaceOnFoldText()

    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)
    giBBodySide = 0
    ' Lengths and back dart points come first because CalcEmpireBackDarts uses them.
    Call GetDressWaistLength(FrontFinLength, BackFinLength)

    Call GetBackDartPoint(BUDartPoint, BLDartPoint)
    Call GetChest(FChest, BChest)
    Call GetWaist(FWaist, BWaist)
    Call GetHip(FHip, BHip)
    Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

    HemAllowance = udtSetting.SeamAll
    Depth = udtMeas.Cb * 0.44
    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
    ' The darts are worked out from the unlowered side-waist point; Blousing is applied only
    ' afterward.
    Call CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
    BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing 'To show Blousing

    BShoulderPt.X = gdpBShldPt.X
    BShoulderPt.Y = gdpBShldPt.Y
    ' The back armhole top mirrors the front, with BChestWidth and BChestLevel.
    ArmscyeTop.X = BShoulderPt.X - 0.375 + udtSetting.BChestWidth
    ArmscyeTop.Y = BShoulderPt.Y - ((BShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop
    LArmMid.X = ArmscyeTop.X
    LArmMid.Y = ArmscyeTop.Y - 0.25
    CbNeckPt.X = -gdBodyWidth
    CbNeckPt.Y = ArmscyeTop.Y - 2

    ' The empire lengths are fetched after the darts, so the centre back below uses them.
    Call GetEmpireFinLength(FrontFinLength, BackFinLength)
    Call GetExtensions(FExtension, BExtension)
    Call DrawAlternateCenterBack(CbNeckPt, BackFinLength - udtSetting.CbExtension, HemAllowance, BExtension, 104, colUBack)

    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    ' The top edge curves from centre back through a point 0.25 in to 2 units short of ArmscyeTop.
    dpP0.X = -gdBodyWidth
    dpP0.Y = CbNeckPt.Y
    dpP1.X = -(gdBodyWidth - 0.25)
    dpP1.Y = CbNeckPt.Y
    dpP2.X = ArmscyeTop.X - 2
    dpP2.Y = ArmscyeTop.Y
    Call AddArcBP(dpP0, dpP1, dpP2)


    Call AddArcBP(ArmscyeTop, LArmMid, BArmDepth)

    Call AddLineBP(BArmDepth, BSideWaist)

    ' The back strap is 2 wide and 10 tall, toward centre back from ArmscyeTop.
    dpP0.X = ArmscyeTop.X - 2
    dpP0.Y = ArmscyeTop.Y

    dpP1.X = ArmscyeTop.X - 2 'dart point
    dpP1.Y = ArmscyeTop.Y + 10
    Call AddLineBP(dpP0, dpP1)

    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y + 10
    Call AddLineBP(ArmscyeTop, dpP1)

    dpP0.X = ArmscyeTop.X - 2
    dpP0.Y = ArmscyeTop.Y + 10
    dpP1.X = ArmscyeTop.X
    dpP1.Y = ArmscyeTop.Y + 10
    Call AddLineBP(dpP0, dpP1)

    ' The label is drawn before the empire waistline, 3 in from centre back at arm-depth height.
    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = BArmDepth.Y
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)

    Call EmpireBackWaistline()

    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

    ' A belt is added for length code 2 or when the back is belted; the layer is moved only after
    ' that, so the belt moves with it.
    If udtStyle.ULength = 2 Or udtStyle.BeltedBack Then Call BeltBack()
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
    gdBackXOffset = dpP0.X
End Sub






End Module
