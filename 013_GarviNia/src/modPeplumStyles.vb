Imports CADEngineCameo
Imports GarviNia.modLIBGlobals
Imports GarviNia.modStructures
Imports GarviNia.modCalc
Imports GarviNia.modWaistlines
Imports GarviNia.modSheathWaistDarts
Imports GarviNia.modFunctionCalls
Imports GarviNia.modMarkings
Imports GarviNia.modLeftLarger
Imports GarviNia.modArmholeCalculations
Imports GarviNia.modSkirtStyles
Imports GarviNia.modLayerConstants
Imports GarviNia.modDartCalculations
Imports GarviNia.modErrorCodes
Imports GarviNia.modNecklineCalculations
Imports GarviNia.modText
Imports GarviNia.modConvertXData
Imports GarviNia.modDressBodices
Imports GarviNia.modEmpireWaistlines
Imports GarviNia.modNecklines
Imports GarviNia.modCalcSkirtLengths
Imports GarviNia.modDrawBodiceDarts
Imports GarviNia.modDrawShoulderlines

Module modPeplumStyles
    ''' <summary>
    ''' Module-level scratch state shared by the routines below; values persist between calls, so a
    ''' routine that reads a field without setting it sees what an earlier routine left there.
    ''' PeplumBack declares a local BNeckPt that hides the field of that name, while
    ''' PeplumNoDartsBack and PeplumGathersBack write the field itself.
    ''' </summary>
    Dim CfWaistPt, BLDartPoint, BNeckPt, FSideHem, BSideHem As Point2d
    Dim FSideHip, BSideHip, FSideHip1, BSideHip1, FLDartPoint, BUDartPoint As Point2d
    Dim FArmDepth, BArmDepth As Point2d
    ''' <summary>
    ''' FrontFinLength and BackFinLength hold the waist height while a bodice is drawn (from
    ''' GetDressWaistLength or GetEmpireFinLength), but the peplum routines overwrite them with the
    ''' negated finished length or a skirt length, so their meaning depends on which routine ran
    ''' last.
    ''' </summary>
    Dim FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
    Dim ArmscyeTop, ArmscyeBottom As Point2d
    Dim ShoulderLeft, ShoulderRight As Point2d
    Dim NeckPt, ShoulderPt As Point2d
    ''' <summary>
    ''' Receives the Boolean returned by gActiveCAD.Last; it decides whether SetMirrorLineXData is
    ''' applied in the back, belt and extension routines.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim LArmMid, UarmMid As Point2d
    Dim CbWaistPt, CfHem, CbHem As Point2d
    Dim P1, P2 As Point2d
    Dim SideDartAngle As Double
    Dim SideDartCenter, SideDartPt As Point2d
    Dim WaistDartPt, WaistDartCenter As Point2d
    Dim SideTop, SideBottom As Point2d
    Dim WaistLeftDart, WaistRightDart As Point2d
    Dim BChest As Double
    Dim BSideWaist As Point2d
    ''' <summary>
    ''' General-purpose points reused by nearly every routine for line ends, arc middle points,
    ''' label positions and SeparatePieces offsets; their contents carry no meaning from one step to
    ''' the next.
    ''' </summary>
    Dim dpP0, dpP1, dpP2, dpP3 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    Dim P0 As Point2d
    ''' <summary>
    ''' dAngle holds the latest angle from CalcAngle or INCHtoRAD and is consumed by LinePt right
    ''' after it is set; FWDart and BWDart hold the current front and back dart widths.
    ''' </summary>
    Dim FWDart, FHip, BHip, dAngle As Double
    ''' <summary>
    ''' HemAllowance is usually set from udtSetting.SeamAll, but PeplumBackExtension replaces it
    ''' through GetHemAllowance. FExtension and BExtension come from GetExtensions and are altered
    ''' locally for some codes: tripled for UClosure 8, zeroed in the petal and tail-coat routines.
    ''' </summary>
    Dim BustAdj, BWaist, HemAllowance, FExtension, BExtension, BWDart As Double

    ''' <summary>
    ''' Draws the darted dress-style bodice front on lU100 and then the front peplum. Order matters:
    ''' measurements and the side bust dart come first, the neckline call publishes gdpFNeckPt and
    ''' gdpFShldPt that the shoulder code copies, the armhole points must exist before
    ''' DrawFrontUpperDarts, and the waist lengths must be recorded before BeltFront and the peplum
    ''' routines read them. Exceptions go to GeneralError with the routine name, and the entities
    ''' drawn before the failure stay in the drawing.
    ''' </summary>
    Friend Sub PeplumFront()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumFront
        '
        '       Description:    This procedure draws the Peplum Front.
        '
        '********************************************************************************************************
        Try
            ' Layer and colour are set before the first drawing call so the bodice entities land
            ' on lU100 in the front colour; the belt and peplum routines switch to their own
            ' layers later.
            gActiveCAD.SetLayer(-1, lU100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            ' Depth is two thirds of the centre-front measurement, e.g. Cf 15 gives 10; in this
            ' routine it only positions the label at Depth + 2.
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' CalcSheathSideBustDart writes FArmDepth, so the bust raise has to come after it; the
            ' arm depth Y moves by twice the cup adjustment, e.g. BustAdj 0.5 adds 1.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' Provisional side waist at the hip width less 0.75, negated because the front extends
            ' left of centre front; e.g. FHip 10 gives X -9.25. Y is zeroed before the Locate call
            ' below.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            ' The front dart width comes from GetFrontDartWidth using the waist and hip values
            ' fetched above.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            ' The dart legs sit half the dart width either side of the dart point's X at Y 0; e.g.
            ' a dart point at X -4 with FWDart 1.5 gives legs at -4.75 and -3.25.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            ' Only for a belted front or ULength 2 or 3 are the legs passed through Locate with
            ' the dart point and FrontFinLength; otherwise they keep the horizontal spacing just
            ' set.
            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then

                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

            End If

            ' The leg spacing is measured before the legs are moved to the waist height, so it
            ' equals FWDart unless Locate moved them. It is later multiplied by the number of
            ' torso darts and taken off the belted empire waist length, e.g. 1.5 with 2 darts
            ' removes 3.
            Dim _distance As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

            ' Locate is given the provisional side waist, the arm depth and FrontFinLength and
            ' writes back into FSideWaist; its Y and both dart legs' Y are then forced to
            ' FrontFinLength so the waistline, side seam end and darts share one height.
            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            'Draw Necklines
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, lU100, colUFront)

            ' DrawNecklineFront publishes the neck and shoulder points in gdpFNeckPt and
            ' gdpFShldPt, so these copies must follow that call.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive shoulder-length setting first shifts the shoulder point 0.25 in Y; Locate
            ' then repositions it from the neck point using the negated shoulder length.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            'Collect the Armhole Points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Draw Bust Point
            DrawBustPt()

            'Draw the front shoulder line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'Draw the Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            'Draw the Dress Side Seams
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' DrawFrontUpperDarts receives the side-dart points, armhole points and shoulder ends
            ' produced by the earlier calls, so it must stay after CalcFrontArmhole and
            ' DrawFrontShoulderLine; it gets FSideWaist after its height was fixed.
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            'Add the Waistline
            dpP0.X = 0
            ' The waistline runs horizontally from centre front at X 0 to the side waist at the
            ' same Y; its length is what the dartless branches below store.
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)

            'Check Waist Fit
            If udtStyle.NumFTorsoDarts > 0 Then

                ' With torso darts the waist darts are drawn and gdFWaistLength takes the measured
                ' FWaist, not the drawn line length. A belted front also stores the empire length
                ' as the drawn waist less the intake of the darts; an unbelted darted front leaves
                ' gdEmpireFWaistLength as it was.
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

                If udtStyle.BeltedFront Then
                    gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (_distance * udtStyle.NumFTorsoDarts)
                End If

                gdFWaistLength = FWaist

            Else

                ' Without darts the empire length is the drawn waist, and gdFWaistLength is the
                ' measured FWaist when belted and the drawn length otherwise; e.g. a drawn waist
                ' of 9.25 with FWaist 8 stores 8 when belted and 9.25 when not.
                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)

                If udtStyle.BeltedFront Then

                    gdFWaistLength = FWaist

                Else

                    gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

                End If

            End If

            ' gdFStWaistLen keeps a copy of the final front waist length for later readers.
            gdFStWaistLen = gdFWaistLength

            'Draw text for Front
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lU100)

            ' Seams are added to lU100 only when a seam allowance is set and after the bodice
            ' outline is complete; the belt and peplum pieces get their own AddSeams on their own
            ' layers.
            If udtSetting.SeamAll > 0 Then
                AddSeams(lU100, colUFront, True)
            End If

            ' BeltFront sizes itself from gdEmpireFWaistLength and gdFWaistLength, so it has to
            ' follow the waist-fit block above.
            If udtStyle.BeltedFront Then
                'Draw the Front Belt
                BeltFront()
            End If

            'Peplum style
            Select Case udtStyleText.PeplumStyle

                ' "Straight" and "Split" both call StraightPeplumFront, which branches on the
                ' style text itself. "Gathered" is sized from udtMeas.WaistCir, "Flounce" and
                ' "Pleated" from the global waist lengths, and a style text matching no case draws
                ' no peplum.
                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

        Catch ex As Exception

            'Error Logging Procedure
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Variant of PeplumFront that computes the side dart angle, runs CalcFrontShoulderPt and, for
    ''' FDarts 4 to 7, CalcUpperFrontDarts, draws the side seam itself and records gdFSideseamLength
    ''' for the back routines. Its seams are added before the label, and the label sits at the arm
    ''' depth height.
    ''' </summary>
    Friend Sub PeplumFrontDarts()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumFrontDarts
        '
        '       Description:    This procedure draws the Peplum Front Darted.
        '
        '********************************************************************************************************
        Try
            gActiveCAD.SetLayer(-1, lU100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' CalcAngle is given the bust dart point and the two side-dart ends; the angle feeds
            ' DrawNecklineFront and CalcUpperFrontDarts, so it must be set before them.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            FWDart = GetFrontDartWidth(FWaist, FHip)

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)
            End If

            Dim _distance As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
            FSideWaist.Y = FrontFinLength
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.Y = FrontFinLength

            'Draw Necklines
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, lU100, colUFront)

            ' Here CalcFrontShoulderPt fills NeckPt and ShoulderPt directly, rather than copying
            ' them from the gdp globals as PeplumFront does.
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' Only FDarts values 4 through 7 recalculate the upper darts, a call that is passed
            ' ShoulderRight, ShoulderLeft and the armscye ends; other values leave those fields as
            ' the earlier calls set them.
            Select Case udtStyle.FDarts

                Case 4 To 7
                    CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            End Select

            'Draw Bust Point
            DrawBustPt()
            'Draw the front shoulder line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            'Draw the Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            ' For cropped styles the side waist takes the arm depth's X, so the side seam drawn
            ' below is a vertical line.
            Select Case udtStyleText.UStyle

                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X

            End Select

            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom, SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            'Draw the Side
            AddLineBP(FArmDepth, FSideWaist)
            ' The front side-seam length is stored for the back routines, which position their arm
            ' depth from it; a belted front adds the belt width plus 0.25, e.g. a 7 seam with a
            ' 1.5 belt records 8.75.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.BeltedFront Then
                gdFSideseamLength += udtSetting.BeltWidth + 0.25
            End If

            'Add the Waistline
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)

            'Check Waist Fit
            If udtStyle.NumFTorsoDarts > 0 Then

                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)

                If udtStyle.BeltedFront Then
                    gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist) - (_distance * udtStyle.NumFTorsoDarts)
                End If

                gdFWaistLength = FWaist

            Else

                gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)

                If udtStyle.BeltedFront Then

                    gdFWaistLength = FWaist

                Else

                    gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

                End If

            End If

            gdFStWaistLen = gdFWaistLength

            If udtSetting.SeamAll > 0 Then
                AddSeams(lU100, colUFront, True)
            End If

            'Draw text for Front
            dpP0.X = ShoulderPt.X + 2
            ' In this variant the label is placed level with the arm depth instead of at Depth +
            ' 2.
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, lU100)

            If udtStyle.BeltedFront Then
                'Draw the Front Belt
                BeltFront()
            End If

            'Peplum style
            Select Case udtStyleText.PeplumStyle

                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

        Catch ex As Exception

            'Error Logging Procedure
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws a full cowl front as two mirrored halves on lU100: the first half uses the empire dart
    ''' layout and the computed points, then giFBodySide switches and the stored points are negated
    ''' in X to draw the other half's shoulder, armhole, side and waist. It then adds neck markings,
    ''' two facing edges, a bias grainline, seams and an optional belt, and dispatches no peplum
    ''' piece.
    ''' </summary>
    Friend Sub PeplumCowlFront()
        Dim dpP2 As Point2d

        Try
            gActiveCAD.SetLayer(-1, lU100)
            gActiveCAD.SetColor(-1, colUFront)

            'Left body flag for cowl front
            giFBodySide = 0

            ' With giFBodySide 0 set just before, the first half is drawn; it is set to 1 before
            ' the mirrored half, and DrawBustPt is called once in each state.
            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            ' CalcEmpireFrontDarts consumes the FrontFinLength that GetDressWaistLength produced,
            ' and GetEmpireFinLength then replaces it, so the neckline and the later steps use the
            ' empire length.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            'Draw Necklines
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, lU100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Collect the Armhole Points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' The cowl upper darts are computed from the copied neck and shoulder points and the
            ' armhole points, so this call must follow CalcFrontArmhole.
            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ArmscyeTop, ArmscyeBottom)

            Depth = udtMeas.Cf / 3 * 2

            'Draw Bust Point
            DrawBustPt()

            'Draw the front shoulder line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'Draw the Armhole
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth, LArmMid)

            'Draw the Sides
            AddLineBP(FArmDepth, FSideWaist)

            ' The side-seam length is recorded as in PeplumFrontDarts, including the belt width
            ' plus 0.25 when belted.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.BeltedFront Then
                gdFSideseamLength += udtSetting.BeltWidth + 0.25
            End If

            'Draw Waist
            EmpireFrontWaistline()

            'Draw text for Front
            dpP0.X = FArmDepth.X + 6
            ' The label sits six units right of the arm depth, at the armscye top height.
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, lU100)

            gActiveCAD.SetLayer(-1, lU100)
            gActiveCAD.SetColor(-1, colUFront)

            'Left body flag for cowl front
            giFBodySide = 1

            'Draw Bust Point
            DrawBustPt()

            ' FNeckline 20 mirrors the neck point across X 0; 21 also shifts it by -3 in Y. Any
            ' other value leaves dpP2 as declared, and the second shoulder line and second facing
            ' start from it.
            Select Case udtStyle.FNeckline

                Case 20
                    dpP2.X = -NeckPt.X
                    dpP2.Y = NeckPt.Y

                Case 21
                    dpP2.X = -NeckPt.X
                    dpP2.Y = NeckPt.Y - 3


            End Select

            ' dpP3 is the shoulder point mirrored across centre front, the far end of the second
            ' shoulder line.
            Dim dpP3 As Point2d
            dpP3.X = -ShoulderPt.X
            dpP3.Y = ShoulderPt.Y

            'Flip right values to left
            ArmscyeBottom.X = -ArmscyeBottom.X
            ' Negating X mirrors a point across the centre line X 0, e.g. an arm depth at X -9
            ' moves to 9. The fields are changed in place, so after this routine they describe the
            ' mirrored half.
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            'Draw the front shoulder line
            DrawFrontShoulderLine(dpP2, dpP3, ShoulderRight, ShoulderLeft)

            ' The two arcs rebuild the armhole on the mirrored side, shoulder to armscye bottom
            ' and armscye bottom to arm depth, through the mirrored mid points.
            AddArcBP(dpP3, UarmMid, ArmscyeBottom)

            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)

            ' The marking goes on the mirrored armscye bottom, the point the two arcs share.
            FilledRectangleMarking(ArmscyeBottom)

            'Draw the sides
            AddLineBP(FArmDepth, FSideWaist)

            'Draw Waist
            EmpireFrontWaistline()

            'Draw Markings
            DrawMarkings(NeckPt, dpP2)

            'Draw Facing
            LegLength = gdFShLth

            ' Facing for the first side: LegLength is the front shoulder length gdFShLth. A helper
            ' point LegLength left of the neck point at the same height and the shoulder point
            ' give the angle CalcAngle measures; LinePt receives the neck point, helper, length
            ' and negated angle and returns P0, and the edge P0 to NeckPt is drawn.
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)

            ' The facing's lower curve ends on the centre line at twice FacingWidth from the neck
            ' point's Y, with its middle point 0.25 off centre; e.g. FacingWidth 2 puts the end 4
            ' from the neck point.
            dpP0.X = -0.25
            dpP0.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
            dpP1.X = 0
            dpP1.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)

            AddArcBP(P0, dpP0, dpP1)

            ' Same construction for the mirrored side: the helper lies LegLength to the right of
            ' dpP2, the angle is taken against the mirrored shoulder dpP3, and the curve's middle
            ' point is +0.25 off centre.
            dpP1.X = dpP2.X + LegLength
            dpP1.Y = dpP2.Y
            dAngle = CalcAngle(dpP2, dpP1, dpP3)
            LinePt(dpP2, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, dpP2)

            dpP0.X = 0.25
            dpP0.Y = dpP2.Y + (udtSetting.FacingWidth * 2)
            dpP1.X = 0
            dpP1.Y = dpP2.Y + (udtSetting.FacingWidth * 2)
            AddArcBP(P0, dpP0, dpP1)

            'Draw Grainline
            dpP0.X = -(FChest - 2)
            ' The bias grainline runs from two units inside -FChest to two units past +FChest, one
            ' unit off the side waist height, at -gd45Angle.
            dpP0.Y = FSideWaist.Y + 1
            dpP1.X = FChest + 2
            dpP1.Y = FSideWaist.Y + 1
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)

            If udtSetting.SeamAll > 0 Then

                AddSeams(lU100, colUFront, True)

            End If

            If udtStyle.BeltedFront Then
                'Draw the Front Belt
                BeltFront()

            End If


        Catch ex As Exception

            'Error Logging Procedure
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the darted bodice back on lU104 from centre back at X -gdBodyWidth, positions its arm
    ''' depth with the gdFSideseamLength a front routine left, records the back waist lengths and
    ''' gdBackXOffset, and dispatches the back peplum. It has no Try block, so an exception reaches
    ''' the caller rather than GeneralError.
    ''' </summary>
    Friend Sub PeplumBack()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumBack
        '
        '       Description:    This procedure draws the Peplum Back.
        '
        '********************************************************************************************************
        gActiveCAD.SetLayer(-1, lU104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll

        BWDart = GetBackDartWidth(BWaist, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' The back side waist sits hip-less-0.75 in from centre back: gdBodyWidth 20 and BHip 9
        ' give X -(20 - 8.25) = -11.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        'Dart location
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' Back dart legs lie half BWDart either side of the back dart point and are relocated by
        ' Locate only for a belted back or ULength 2 or 3, as on the front.
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then

            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)

        End If

        ' This local BNeckPt hides the module field of the same name inside PeplumBack; _distance
        ' keeps the leg spacing for the belted empire length below.
        Dim BNeckPt As Point2d
        Dim _distance As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

        'Draw Necklines
        DrawNecklineBack(BackFinLength, lU104, colUBack)

        gActiveCAD.SetLayer(-1, lU104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Neck and shoulder are copied from the globals DrawNecklineBack publishes, so these lines
        ' must follow that call.
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The arm depth starts at the back chest width in from centre back at height Depth; e.g.
        ' gdBodyWidth 20, BChest 9 and Cf 15 give (-11, 10).
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Locate is given the side waist, the arm depth and gdFSideseamLength and writes into
        ' BArmDepth, so the back armhole height follows the front side seam; if no front routine
        ' has set that global, its earlier value is used.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        'Draw the back shoulder line
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        'Collect the Armhole Points
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        'Draw the back armhole
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        'Add the Waistline
        BSideWaist.Y = 0
        ' The side waist is reset to Y 0, located again from the adjusted arm depth with
        ' BackFinLength, and then forced onto the waist height together with both dart legs.
        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        BSideWaist.Y = BackFinLength
        WaistRightDart.Y = BSideWaist.Y
        WaistLeftDart.Y = BSideWaist.Y

        ' Cropped styles put the side waist directly under the arm depth, making the back side
        ' seam vertical.
        Select Case udtStyleText.UStyle
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X

        End Select

        AddLineBP(BArmDepth, BSideWaist)

        ' The back waistline runs from centre back to the side waist at the same height.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)

        'Check Waist Fit
        If udtStyle.NumBTorsoDarts > 0 Then
            ' Same waist-fit rule as the front: darted backs store the measured BWaist and, when
            ' belted, take the dart intake off the empire length (a spacing of 1 with 2 darts
            ' removes 2); dartless backs store the drawn waist, or BWaist when belted.
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            If udtStyle.BeltedBack Then
                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - (_distance * udtStyle.NumBTorsoDarts)
            End If
            gdBWaistLength = BWaist
        Else
            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)
            If udtStyle.BeltedBack Then
                gdBWaistLength = BWaist
            Else
                gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
            End If
        End If

        'Draw text for Back
        dpP0.X = -(gdBodyWidth - 3)
        ' The label sits three units in from centre back at Depth + 2.
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, lU104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU104, colUBack, True)
        End If

        ' GetSeparatePiecesBackOffset supplies the offset SeparatePieces uses for lU104, and its X
        ' is kept in gdBackXOffset; BeltBack and SariBeltBack reuse that value, so it must be
        ' stored before BeltBack runs below.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(lU104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack Then
            'Draw the Back Belt
            BeltBack()
        End If

        'Peplum style
        Select Case udtStyleText.PeplumStyle

            ' Only "Straight", "Graduated", "Split" and "Petal" draw a back peplum here, and
            ' "Petal" reuses the straight back; the gathered, circular and knife-pleated pieces
            ' are drawn from the front dispatch.
            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a dartless bodice front: the arm depth is located along the line from chest level to
    ''' hip level, the shoulder is a single straight line whose length becomes gdFShLth, and the
    ''' side seam and waist lengths are recorded for the back, belt and peplum routines before the
    ''' front peplum is dispatched.
    ''' </summary>
    Friend Sub PeplumNoDartsFront()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumNoDartsFront
        '
        '       Description:    This procedure draws the Peplum Front.
        '
        '********************************************************************************************************

        Try

            gActiveCAD.SetLayer(-1, lU100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf / 3 * 2
            ' This subtraction cancels the two-thirds value: Depth becomes Cb / 2 - 1 + 0.375 = Cb
            ' / 2 - 0.625, e.g. Cb 16 gives 7.375. It sets the chest-level height for the arm
            ' depth and the label.
            Depth -= Depth + 1 - (udtMeas.Cb / 2) - 0.375

            'Calculate Armdepth
            dpP0.X = -FChest
            ' Locate is given a chest-level point (-FChest, Depth), a hip-level point (-FHip,
            ' FrontFinLength) and the arm drop and writes FArmDepth, which is then shifted 0.5 in
            ' Y.
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5

            ' The waist dart legs are set from the dart point without the belted relocation the
            ' darted fronts apply.
            FWDart = GetFrontDartWidth(FWaist, FHip)
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            'Draw Necklines
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, lU100, colUFront)

            ' Neck and shoulder are copied from the neckline globals and then handed to
            ' CalcFrontShoulderPt.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Collect the Shoulder Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            'Collect the Armhole Points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Draw Bust Point
            DrawBustPt()

            'Draw the Shoulder Line
            AddLineBP(NeckPt, ShoulderPt)
            ' The straight shoulder length is published in gdFShLth; PeplumCowlFront reads that
            ' global as its facing length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Draw the Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            'Draw the Sides
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = 0

            Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)

            ' The located side waist is published before the crop-top override below, so
            ' gdpMidFSideWaist keeps the located point even for cropped styles.
            gdpMidFSideWaist.X = FSideWaist.X
            gdpMidFSideWaist.Y = FSideWaist.Y

            'Sheath Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then
                ' Darts are drawn when requested, but the waist lengths below come from the drawn
                ' line either way.
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
            End If

            Select Case udtStyleText.UStyle

                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X

            End Select

            'Draw the Side
            AddLineBP(FArmDepth, FSideWaist)
            ' As in PeplumFrontDarts, the recorded side seam includes the belt width plus 0.25
            ' when belted.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            If udtStyle.BeltedFront Then
                gdFSideseamLength += udtSetting.BeltWidth + 0.25
            End If

            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)

            ' The empire length is the drawn waistline. A belted front measures gdFWaistLength to
            ' the unlocated side waist at hip less 0.75 (FHip 10 gives 9.25); an unbelted front
            ' uses the drawn waistline.
            gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)

            If udtStyle.BeltedFront Then

                dpP1.X = -(FHip - 0.75)
                dpP1.Y = FSideWaist.Y

                gdFWaistLength = LINELENGTH(dpP0, dpP1)

            Else

                gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

            End If

            gdFStWaistLen = gdFWaistLength

            'Draw text for Front
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, lU100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(lU100, colUFront, True)
            End If

            If udtStyle.BeltedFront Then
                'Draw the Front Belt
                BeltFront()
            End If

            'Peplum style
            Select Case udtStyleText.PeplumStyle

                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

        Catch ex As Exception

            'Error Logging Procedure
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the dartless bodice back: WaistFit picks the starting side waist, the arm depth is
    ''' located from it with the front side-seam length, and the side waist is located again with
    ''' BackFinLength when that is non-zero. Waist lengths, gdpMidBSideWaist and gdBackXOffset are
    ''' recorded before the back peplum is dispatched.
    ''' </summary>
    Friend Sub PeplumNoDartsBack()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumNoDartsBack
        '
        '       Description:    This procedure draws the Peplums Back for a Dartless Pattern.
        '
        '********************************************************************************************************
        gActiveCAD.SetLayer(-1, lU104)
        gActiveCAD.SetColor(-1, colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackDartWidth(BWaist, BHip)
        Depth = udtMeas.Cf / 3 * 2

        'Draw Necklines
        DrawNecklineBack(BackFinLength, lU104, colUBack)

        gActiveCAD.SetLayer(-1, lU104)
        gActiveCAD.SetColor(-1, colUBack)
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' WaistFit 1 starts the side waist at hip less 0.75 in from centre back and 2 starts it
        ' under the arm depth; other values leave BSideWaist as an earlier routine left it.
        Select Case udtStyle.WaistFit

            Case 1
                'Straight Front
                BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
                BSideWaist.Y = BackFinLength

            Case 2
                'Dart Front
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BackFinLength

        End Select

        ' As in PeplumBack, the front side-seam length positions BArmDepth relative to the side
        ' waist.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        'Sheath Waist Darts
        BWDart = GetBackDartWidth(BWaist, BHip)
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0

        If udtStyle.BeltedBack Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
            Locate(WaistRightDart, BUDartPoint, BackFinLength, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, BackFinLength, WaistLeftDart)
        End If

        Dim _distance As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

        'Draw the backshoulder line
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        'Collect the Armhole Points
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        'Draw the back armhole
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        Select Case udtStyleText.UStyle
            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X

        End Select

        ' When BackFinLength is zero the side waist keeps the position from the WaistFit or
        ' crop-top step instead of being located.
        If BackFinLength <> 0 Then

            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
            BSideWaist.Y = BackFinLength

        End If

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideWaist)

        gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)

        'Check Waist Fit
        If udtStyle.NumBTorsoDarts > 0 Then

            ' Dart and waist-length rule as in PeplumBack; the dart legs were relocated only for a
            ' belted back or ULength 2 or 3.
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)

            If udtStyle.BeltedBack Then

                gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist) - (_distance * udtStyle.NumBTorsoDarts)

            End If

            gdBWaistLength = BWaist

        Else

            gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)

            If udtStyle.BeltedBack Then

                gdBWaistLength = BWaist

            Else

                gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

            End If

        End If

        ' Published after the crop-top override and relocation, so gdpMidBSideWaist holds the
        ' final drawn side waist, whereas the dartless front publishes its point before its
        ' override.
        gdpMidBSideWaist.X = BSideWaist.X
        gdpMidBSideWaist.Y = BSideWaist.Y

        'Draw text for Back
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, lU104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU104, colUBack, True)
        End If

        ' The separation offset here is fixed at (-FHip, 0) rather than taken from
        ' GetSeparatePiecesBackOffset; gdBackXOffset still follows it for the belt routines.
        dpP0.X = -FHip
        dpP0.Y = 0
        SeparatePieces(lU104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack Then
            'Draw the Back Belt
            BeltBack()
        End If

        'Peplum style
        Select Case udtStyleText.PeplumStyle

            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a bodice front whose side seam runs from the arm depth to a side hem set by the hem
    ''' flare, with a curved lower edge from centre front to that hem, then dispatches the peplum
    ''' and adds seams and the label last. The recorded side seam is the drawn line, plus the belt
    ''' width when belted, and gdFWaistLength ends as FWaist when belted or the hip-less-0.75
    ''' distance otherwise.
    ''' </summary>
    Friend Sub PeplumGathersFront()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumGathersFront
        '
        '       Description:    This procedure draws the Peplum Gathers Front.
        '
        '********************************************************************************************************

        Try

            gActiveCAD.SetLayer(-1, lU100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' The side waist is placed directly at hip less 0.75 and at the waist height, without
            ' Locate.
            FSideWaist.X = -(FHip - 0.75)
            FSideWaist.Y = FrontFinLength

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then

                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

                Dim _distance As Double = LINELENGTH(WaistRightDart, WaistLeftDart)

            End If

            ' The bust raise follows CalcSheathSideBustDart, which wrote FArmDepth.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            'Draw Necklines
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, lU100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Collect the Shoulder Fit Points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            'Collect the Armhole Points
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Draw Bust Point
            DrawBustPt()
            'Draw the front shoulder line
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            'Draw the Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            'Calculate Front Sideseam Length
            dpP0.X = 0
            ' Side-seam construction: dAngle is what INCHtoRAD returns for a vertical of length Cf
            ' and 1.3 times the hem flare (a flare of 2 passes 2.6). LegLength is the distance
            ' from the dart point to the arm depth's X at Y 0; LinePt with the negated side-dart
            ' angle gives P0, and the arm-depth-to-P0 distance is a provisional seam length.
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf
            dAngle = INCHtoRAD(dpP0, dpP1, (udtSetting.HemFlare * 1.3))
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            ' LinePt with the negated flare angle gives the side hem direction; Locate then places
            ' the hem from the arm depth using the provisional length less FrontFinLength.
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideHem)
            Locate(FArmDepth, FSideHem, gdFSideseamLength - FrontFinLength, FSideHem)

            AddLineBP(FArmDepth, FSideHem)

            ' The recorded length is the drawn seam; garment types 3 and 5 with ULength 2 skip the
            ' belt width, and the other cases add the belt width when belted, here without the
            ' extra 0.25 the other fronts add.
            Select Case giGarmentType

                Case 3, 5

                    If udtStyle.ULength = 2 Then
                        gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

                    Else

                        Select Case udtStyle.BeltedFront

                            Case False
                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

                            Case True
                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) + udtSetting.BeltWidth

                        End Select

                    End If

                Case Else

                    Select Case udtStyle.BeltedFront

                        Case False
                            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

                        Case True
                            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem) + udtSetting.BeltWidth

                    End Select

            End Select

            'Draw the skirt at the side seam
            dpP0.X = 0
            ' The lower edge curves from centre front at the waist height, through a point 0.25
            ' left of centre front, to the side hem.
            dpP0.Y = FrontFinLength
            dpP1.X = -0.25
            dpP1.Y = FrontFinLength
            AddArcBP(dpP0, dpP1, FSideHem)

            ' dpP0 and FSideWaist share the waist height, so this length is FHip - 0.75, e.g. FHip
            ' 10 gives 9.25; the unbelted gdFWaistLength below is the same distance, while a
            ' belted front ends with the measured FWaist.
            gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)

            If udtStyle.BeltedFront Then

                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = -(FHip - 0.75)
                dpP1.Y = FSideWaist.Y

                gdFWaistLength = LINELENGTH(dpP0, dpP1)
                gdFWaistLength = FWaist

            Else


                dpP0.X = 0
                dpP0.Y = FrontFinLength
                gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

            End If

            If udtStyle.BeltedFront Then
                'Draw the Front Belt
                BeltFront()

            End If

            'Peplum style
            Select Case udtStyleText.PeplumStyle

                Case "Straight"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Gathered"
                    GatheredPeplum()

                Case "Flounce"
                    CircularPeplum()

                Case "Graduated"
                    GraduatedPeplumFront(FSideWaist, FHip)

                Case "Split"
                    StraightPeplumFront(FSideWaist, FHip)

                Case "Pleated"
                    PeplumKnifePleatedSkirt()

                Case "Petal"
                    PetalPeplumFront()

                Case "Handkerchief"
                    HandkerchiefSkirt()

                Case "Waistband"
                    PeplumWaistband()

            End Select

            ' Seams go onto lU100 after the belt and peplum have drawn on their own layers,
            ' followed by the front label.
            If udtSetting.SeamAll > 0 Then
                AddSeams(lU100, colUFront, True)
            End If

            'Draw text for Front
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, lU100)

        Catch ex As Exception

            'Error Logging Procedure
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Draws the matching back with an angled side seam: the side waist is passed through LinePt
    ''' with an angle INCHtoRAD derives from 4, the arm depth is moved along the seam, and the side
    ''' hem is placed from the front side-seam length. A curve joins centre back to the side hem,
    ''' the waist lengths are taken from the hip-less-0.75 side waist, and the peplum, label, seams
    ''' and separation follow.
    ''' </summary>
    Friend Sub PeplumGathersBack()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumGathersBack
        '
        '       Description:    This procedure draws the Peplums Back.
        '
        '********************************************************************************************************
        gActiveCAD.SetLayer(-1, lU104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        HemAllowance = udtSetting.SeamAll
        Depth = udtMeas.Cf / 3 * 2

        BArmDepth.X = -(gdBodyWidth - BChest)

        ' The back arm depth sits the arm drop above Depth in this variant, e.g. Depth 10 and
        ' Armdrop 1 give 9.
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        'Draw Necklines
        DrawNecklineBack(BackFinLength, lU104, colUBack)


        gActiveCAD.SetLayer(-1, lU104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        ' INCHtoRAD derives an angle from 4 units over the arm-depth-to-side-waist line; LinePt
        ' uses that line's length and angle to write a new BSideWaist.
        dAngle = INCHtoRAD(BArmDepth, BSideWaist, 4)
        LegLength = LINELENGTH(BArmDepth, BSideWaist)
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)

        ' Locate moves BArmDepth by 1.5 with the side waist, then places BSideHem from the moved
        ' arm depth using the front side-seam length.
        Locate(BArmDepth, BSideWaist, 1.5, BArmDepth)
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideHem)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'Draw the back shoulder line no darts
        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        'Collect the Armhole Points
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

        'Draw the back armhole
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)

        ' Garment types 3 and 5 with ULength 2 keep the full front side-seam length; the other
        ' cases subtract BackFinLength, as the front subtracts FrontFinLength.
        Select Case giGarmentType

            Case 3, 5

                If udtStyle.ULength = 2 Then
                    Locate(BArmDepth, BSideHem, gdFSideseamLength, BSideHem)

                Else
                    Locate(BArmDepth, BSideHem, gdFSideseamLength - BackFinLength, BSideHem)

                End If

            Case Else
                Locate(BArmDepth, BSideHem, gdFSideseamLength - BackFinLength, BSideHem)

        End Select

        AddLineBP(BArmDepth, BSideHem)

        'Draw the skirt at the side seam
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = BackFinLength

        ' The curve runs from centre back at the waist height, through a point 0.25 inside it, to
        ' the side hem.
        AddArcBP(dpP0, dpP1, BSideHem)

        ' The side waist is reset to hip less 0.75 in from centre back at the waist height for the
        ' peplum and waist lengths; gdBodyWidth 20 and BHip 9 give X -11.75 and an empire length
        ' of 8.25.
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = BackFinLength

        gdEmpireBWaistLength = LINELENGTH(dpP0, BSideWaist)

        If udtStyle.BeltedBack Then

            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength
            dpP1.X = -(gdBodyWidth - (BHip - 0.75))
            dpP1.Y = BSideWaist.Y

            gdBWaistLength = LINELENGTH(dpP0, dpP1)
            gdBWaistLength = BWaist

        Else

            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength
            gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        End If

        If udtStyle.BeltedBack Then
            'Draw the Back Belt
            BeltBack()


        End If

        'Peplum style
        Select Case udtStyleText.PeplumStyle

            Case "Straight"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Graduated"
                GraduatedPeplumBack(BSideWaist, BHip)

            Case "Split"
                StraightPeplumBack(BSideWaist, BHip)

            Case "Petal"
                StraightPeplumBack(BSideWaist, BHip)

        End Select

        'Draw text for Back
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, lU104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU104, colUBack, True)
        End If

        ' The separation offset comes from GetSeparatePiecesBackOffset and its X is kept in
        ' gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(lU104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws the straight front peplum on lU131 from the waist at udtSetting.RaiseWaist down to the
    ''' hem at the negated finished length. Its parameters hide the module fields FSideWaist and
    ''' FHip, but it overwrites the shared FrontFinLength, so code reading that field afterwards
    ''' sees the peplum value.
    ''' </summary>
    Friend Sub StraightPeplumFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)
        '********************************************************************************************************
        '
        '       Procedure:      StraightPeplumFront
        '
        '       Description:    This procedure draws the straight peplum pattern
        '                       Front.
        '
        '********************************************************************************************************

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        'Get the seam allowance and extensions
        GetExtensions(FExtension, BExtension)
        ' The negated finished length puts the hem below the waist in Y, e.g. FinLength 8 gives
        ' -8.
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        Dim _waistline As Double = udtSetting.RaiseWaist

        'Adjust for belt
        If udtStyle.BeltedFront Then
            ' A belted front lowers the side waist's Y by the belt width.
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        'Draw Center Front
        PeplumFrontExtension(FrontFinLength, FExtension)

        ' The extension was drawn before this shortening, so the split's slanted edge keeps the
        ' full length while the side and hem use the value 2 shorter, e.g. -8 becomes -6.
        If udtStyleText.PeplumStyle = "Split" Then
            FrontFinLength += 2
        End If

        'Draw the Side seam for style
        FSideWaist.X = -gdFWaistLength
        ' The waist width comes from the gdFWaistLength the bodice published, so the peplum waist
        ' matches the bodice waist; hip and hem use the hip width.
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideHip1.X = FSideHip.X
        ' FSideHip1 sits 0.25 above the hem at hip width and is the middle point of the side-seam
        ' arc.
        FSideHip1.Y = FrontFinLength + 0.25
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        CfWaistPt.X = 0
        CfWaistPt.Y = _waistline

        AddLineBP(CfWaistPt, FSideWaist)

        ' The side-seam shape follows the peplum length against the hip depth. At least one unit
        ' shorter: a straight line to the hip point when the waist is wider than the hip or within
        ' 0.1 of it, otherwise an arc to the hem. Exactly equal: an arc to the hem. Any other
        ' length: an arc to the hip point, then a straight line to the hem. HipDepth 8 with
        ' FinLength 6, 8 or 10 takes these branches in turn.
        If udtSetting.FinLength <= udtSetting.HipDepth - 1 Then

            If FSideWaist.X < FSideHem.X Then
                AddLineBP(FSideWaist, FSideHip)

            Else

                If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

                    AddLineBP(FSideWaist, FSideHip)

                Else

                    AddArcBP(FSideWaist, FSideHip1, FSideHem)

                End If

            End If

        Else

            If udtSetting.FinLength = udtSetting.HipDepth Then

                AddArcBP(FSideWaist, FSideHip1, FSideHem)

            Else

                ' The curve reaches the hip through a point 0.25 above it before the straight run
                ' to the hem.
                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP0, FSideHip)
                AddLineBP(FSideHip, FSideHem)

            End If

        End If

        ' The Split hem starts at (-2, FrontFinLength - 2), which with -6 is (-2, -8), the lower
        ' end of the slanted edge PeplumFrontExtension drew; other styles run the hem from centre
        ' front at the hem height.
        Select Case udtStyleText.PeplumStyle

            Case "Split"

                dpP0.X = -2
                dpP0.Y = FrontFinLength - 2
                AddLineBP(dpP0, FSideHem)

            Case Else

                dpP0.X = 0
                dpP0.Y = FrontFinLength

                AddLineBP(dpP0, FSideHem)

        End Select

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU131, colYFront, True)
        End If

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, lU131)

        ' A Cummerbund midriff separates the piece to Y -8 instead of -6.
        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8

            Case Else
                dpP0.X = 0
                dpP0.Y = -6

        End Select

        SeparatePieces(lU131, dpP0)

    End Sub

    ''' <summary>
    ''' Mirror of StraightPeplumFront for the back on lU132, measured from centre back at X
    ''' -gdBodyWidth, with the side waist taken from gdBWaistLength. It passes the shared BExtension
    ''' to PeplumBackExtension without calling GetExtensions itself.
    ''' </summary>
    Friend Sub StraightPeplumBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        '********************************************************************************************************
        '
        '       Procedure:      StraightPeplumBack
        '
        '       Description:    This procedure draws the straight peplum pattern
        '                       Back.
        '
        '********************************************************************************************************

        gActiveCAD.SetLayer(-1, lU132)
        gActiveCAD.SetColor(-1, colYBack)

        ' This is the negated FinLength. Example: 8.5 becomes -8.5.
        Dim _backlegth As Double = -udtSetting.FinLength

        HemAllowance = udtSetting.SeamAll

        If udtStyleText.PeplumStyle = "Split" Then

            ' Split raises the hem by 2, e.g. -8 becomes -6, and here the extension below is drawn
            ' with the shortened length.
            _backlegth = _backlegth + 2

        End If

        If udtStyle.BeltedBack Then

            BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth

        End If

        PeplumBackExtension(_backlegth, BExtension)

        'Draw the Side seam for style
        BSideWaist.X = -(gdBodyWidth - gdBWaistLength)
        ' Widths are counted in from centre back: gdBodyWidth 20, back waist 8 and BHip 9 give a
        ' side waist X of -12 and a hip X of -11.
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideHip1.X = BSideHip.X
        BSideHip1.Y = _backlegth + 0.25
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = _backlegth

        'Add the Waistline
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)

        ' Same length test as the front, but the straight line is chosen when the side waist lies
        ' right of the hip point, meaning the waist is wider than the hip; with -12 against -11
        ' the arc is drawn. At equal length a straight line is drawn only when the two X values
        ' match exactly.
        If udtSetting.FinLength <= udtSetting.HipDepth - 1 Then

            If BSideWaist.X > BSideHip1.X Then
                'draw straight sideseam
                AddLineBP(BSideWaist, BSideHip)


            Else
                'Draw side seam to side hem
                AddArcBP(BSideWaist, BSideHip1, BSideHem)

            End If

        Else

            If udtSetting.FinLength = udtSetting.HipDepth Then

                If BSideWaist.X = BSideHip.X Then

                    AddLineBP(BSideWaist, BSideHip)

                Else

                    AddArcBP(BSideWaist, BSideHip1, BSideHem)

                End If

            Else

                dpP0.X = BSideHip.X
                dpP0.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP0, BSideHip)
                AddLineBP(BSideHip, BSideHem)

            End If

        End If

        dpP0.X = -gdBodyWidth
        dpP0.Y = _backlegth
        AddLineBP(dpP0, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU132, colYBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -2
        gsPieceName = "Peplum Back"
        DrawText(dpP0, lU132)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                ' The separation X uses the module field FHip, the front hip, not the BHip
                ' parameter.
                dpP0.X = -FHip
                dpP0.Y = -8

            Case Else
                dpP0.X = -FHip
                dpP0.Y = -6

        End Select

        SeparatePieces(lU132, dpP0)

    End Sub

    ''' <summary>
    ''' Draws two rectangular gathered peplum pieces, the front on lU131 and the back on lU132, each
    ''' as wide as the gathered quarter waist and reaching from the raised waist to the negated
    ''' finished length. The front gets a centre-front extension for some closure codes, and both
    ''' pieces are separated with offsets that depend on the midriff style.
    ''' </summary>
    Friend Sub GatheredPeplum()
        '********************************************************************************************************
        '
        '       Procedure:      GatheredPeplum
        '
        '       Description:    This procedure draws the Gathered peplum Pattern.
        '
        '********************************************************************************************************
        Dim dGatherLength As Double

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)
        ' The width is the gathering ratio times a quarter of the eased waist, e.g. RuffleGathers
        ' 1.5, WaistCir 28 and WaistEase 1 give 1.5 × 29 / 4 = 10.875.
        dGatherLength = udtSetting.RuffleGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        Select Case udtStyle.UClosure

            ' For these closures centre front is marked with DrawCF, an FExtension-wide rectangle
            ' is drawn to its right with a hemline, and with a seam allowance two hem seam lines
            ' are drawn HemAllowance below the hem.
            Case 1, 2, 7, 13

                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                DrawCF(dpP0, dpP1)

                dpP0.X = FExtension
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength

                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = FExtension
                dpP1.Y = udtSetting.RaiseWaist

                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = FExtension
                dpP1.Y = FrontFinLength

                DrawHemline(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then

                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength - HemAllowance
                    dpP1.X = 0
                    dpP1.Y = FrontFinLength - HemAllowance

                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FExtension + udtSetting.SeamAll
                    dpP0.Y = FrontFinLength
                    dpP1.X = FExtension + udtSetting.SeamAll
                    dpP1.Y = FrontFinLength - HemAllowance

                    DrawHemlineSeam(dpP0, dpP1)

                End If

            ' Other closures draw centre front as a plain line.
            Case Else

                dpP0.X = 0
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist

                AddLineBP(dpP0, dpP1)

        End Select

        ' Top, side and hem edges complete the rectangle out to X -dGatherLength.
        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -dGatherLength
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dGatherLength
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -dGatherLength
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dGatherLength
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU131, colYFront, False)
        End If

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        SeparatePieces(lU131, dpP0)

        'Back Side
        gActiveCAD.SetLayer(-1, lU132)
        gActiveCAD.SetColor(-1, colYBack)

        ' The back rectangle repeats the four edges on lU132 with no extension.
        dpP0.X = -dGatherLength
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -dGatherLength
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = -dGatherLength
        dpP1.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dGatherLength
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU132, colYBack, False)
        End If

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                ' The back is separated by 1.5 times the piece width in X, e.g. 16.3125 for a
                ' width of 10.875.
                dpP0.X = -(dGatherLength * 1.5)
                dpP0.Y = -8
            Case Else
                dpP0.X = -(dGatherLength * 1.5)
                dpP0.Y = -4
        End Select

        SeparatePieces(lU132, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one circular flounce for front and back on lU131: a lower half circle for the waist
    ''' whose length is half the waist circumference, a concentric half circle larger by the
    ''' finished length plus RaiseWaist for the hem, and straight ends carrying the front and back
    ''' extensions. It rewrites gdFWaistLength and gdBWaistLength to a quarter of the circumference
    ''' each.
    ''' </summary>
    Friend Sub CircularPeplum()
        '********************************************************************************************************
        '
        '       Procedure:      CircularPeplum
        '
        '       Description:    This procedure draws the Circular peplum Pattern.
        '
        '********************************************************************************************************
        Dim dWaistCircum, dRadius As Double

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)

        ' Assigning the Double to an Integer rounds it with halves to even: 8.5 becomes 8 and 7.5
        ' becomes 8. The rounded value is used as both X and Y of the circle centre, while the
        ' outer radius adds the unrounded udtSetting.FinLength.
        Dim _finlength As Integer = udtSetting.FinLength

        'Get full circumference Peplum
        dWaistCircum = (gdFWaistLength + gdBWaistLength) * 2
        'Calculate the Radius
        dRadius = dWaistCircum / 6.28318530717958

        ' The circumference is twice the sum of front and back waist, and the radius is that
        ' divided by 2π: front 7.5 and back 6.5 give 28 and about 4.456. Both globals then become
        ' 7, a quarter of 28, so routines that run afterwards read equal front and back lengths.
        gdFWaistLength = dWaistCircum / 4
        gdBWaistLength = dWaistCircum / 4

        'Draw the Top Curve of Peplum from C.F.
        dpP0.X = _finlength - dRadius
        ' The waist arc passes through the left end, a point one radius lower in Y and the right
        ' end, making it the lower half circle about (c, c), with c the rounded length.
        dpP0.Y = _finlength
        dpP1.X = _finlength
        dpP1.Y = _finlength - dRadius
        dpP2.X = _finlength + dRadius
        dpP2.Y = _finlength
        AddArcBP(dpP0, dpP1, dpP2)

        Select Case udtStyle.UClosure

            ' These front closures mark the right-hand end with DrawCF from the waist arc to the
            ' hem arc and add an extension rectangle FExtension high above it.
            Case 1, 2, 7, 13

                'Draw the C.F. with Extension
                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength

                DrawCF(dpP0, dpP1)

                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength + FExtension
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength + FExtension

                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength + FExtension
                dpP1.X = _finlength + dRadius
                dpP1.Y = _finlength

                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP0.Y = _finlength + FExtension
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength

                AddLineBP(dpP0, dpP1)

            ' Closure 8 makes the extension FExtension + 1 high and adds a second DrawCF line at
            ' FExtension.
            Case 8

                'Draw the C.F. with Extension
                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength

                DrawCF(dpP0, dpP1)
                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength + FExtension + 1
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength + FExtension + 1

                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength + FExtension + 1
                dpP1.X = _finlength + dRadius
                dpP1.Y = _finlength

                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP0.Y = _finlength + FExtension + 1
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength

                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength + FExtension
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength + FExtension
                DrawCF(dpP0, dpP1)

            ' Other front closures draw the right-hand end as a plain line.
            Case Else

                dpP0.X = _finlength + dRadius
                dpP0.Y = _finlength
                dpP1.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
                dpP1.Y = _finlength
                AddLineBP(dpP0, dpP1)

        End Select

        Select Case udtStyle.BClosure

            ' Back closures 3 and 4 do the same at the left-hand end with BExtension, also marked
            ' through DrawCF; other back closures draw a plain line.
            Case 3, 4

                'Draw the C.B. with Extension
                dpP0.X = _finlength - dRadius
                dpP0.Y = _finlength
                dpP1.X = _finlength - dRadius - udtSetting.FinLength - udtSetting.RaiseWaist
                dpP1.Y = _finlength

                DrawCF(dpP0, dpP1)

                dpP0.X = _finlength - dRadius
                dpP0.Y = _finlength + BExtension
                dpP1.X = _finlength - (dRadius + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = _finlength + BExtension

                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength - dRadius
                dpP0.Y = _finlength + BExtension
                dpP1.X = _finlength - dRadius
                dpP1.Y = _finlength


                AddLineBP(dpP0, dpP1)

                dpP0.X = _finlength - (dRadius + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP0.Y = _finlength + BExtension
                dpP1.X = _finlength - (dRadius + udtSetting.FinLength + udtSetting.RaiseWaist)
                dpP1.Y = _finlength

                AddLineBP(dpP0, dpP1)

            Case Else

                dpP0.X = _finlength - dRadius
                dpP0.Y = _finlength
                dpP1.X = _finlength - dRadius - udtSetting.FinLength - udtSetting.RaiseWaist
                dpP1.Y = _finlength

                AddLineBP(dpP0, dpP1)

        End Select

        ' The hem arc is the same lower half circle with its radius grown by FinLength plus
        ' RaiseWaist, e.g. 4.456 with 8 and 1 gives 13.456.
        dpP0.X = _finlength - dRadius - udtSetting.FinLength - udtSetting.RaiseWaist
        dpP0.Y = _finlength
        dpP1.X = _finlength
        dpP1.Y = _finlength - dRadius - udtSetting.FinLength - udtSetting.RaiseWaist
        dpP2.X = _finlength + dRadius + udtSetting.FinLength + udtSetting.RaiseWaist
        dpP2.Y = _finlength

        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = _finlength + 5
        dpP0.Y = _finlength - 5
        gsPieceName = "Peplum Front and Back"
        DrawText(dpP0, lU131)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU131, colYFront, True)
        End If

        ' The piece is separated by twice the hip in X and twice the finished length in Y.
        dpP0.X = -(FHip * 2)
        dpP0.Y = -udtSetting.FinLength * 2
        SeparatePieces(lU131, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the petal front peplum on lU131 using the module fields FSideWaist and FHip as the
    ''' bodice routine left them: a waist line from the extension edge, the same length-dependent
    ''' side seam as the straight peplum, and a curved front edge from the waist to the side hem in
    ''' place of a hemline.
    ''' </summary>
    Friend Sub PetalPeplumFront()
        '********************************************************************************************************
        '
        '       Procedure:      PetalPeplumFront
        '
        '       Description:    This procedure draws the Petal peplum pattern
        '                       Front.
        '
        '********************************************************************************************************

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        'Get the seam allowance and extensions
        GetExtensions(FExtension, BExtension)
        ' Closures 11 and 12 drop the extension, so the waist and the curved front edge start at X
        ' 0.
        If (udtStyle.UClosure = 12) Or (udtStyle.UClosure = 11) Then
            FExtension = 0
        End If
        FrontFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        ' The shared FWDart is set to hip less 0.75 less waist, e.g. 10 - 0.75 - 8 = 1.25.
        FWDart = FHip - 0.75 - FWaist

        If udtStyle.BeltedFront Then
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        ' The side waist width comes from gdFWaistLength, as in the straight peplum.
        FSideWaist.X = -gdFWaistLength

        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth
        FSideHip1.X = FSideHip.X
        FSideHip1.Y = FrontFinLength + 0.25
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength

        dpP0.X = FExtension
        dpP0.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, FSideWaist)

        If udtSetting.FinLength <= udtSetting.HipDepth - 1 Then

            If FSideWaist.X < FSideHem.X Then
                'draw straight sideseam
                AddLineBP(FSideWaist, FSideHip)

            Else

                If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

                    AddLineBP(FSideWaist, FSideHip)

                Else

                    'Draw side seam to side hem
                    AddArcBP(FSideWaist, FSideHip1, FSideHem)

                End If

            End If

        Else

            If udtSetting.FinLength = udtSetting.HipDepth Then

                AddArcBP(FSideWaist, FSideHip1, FSideHem)

            Else

                dpP0.X = FSideHip.X
                dpP0.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP0, FSideHip)
                AddLineBP(FSideHip, FSideHem)

            End If

        End If

        dpP0.X = FExtension
        dpP0.Y = udtSetting.RaiseWaist

        ' The front curve's middle point lies at Y -0.25, moved 0.1 toward the side when the
        ' peplum does not go past the hip depth.
        If udtSetting.FinLength <= udtSetting.HipDepth Then

            dpP1.X = FExtension - 0.1
            dpP1.Y = -0.25

        Else

            dpP1.X = FExtension
            dpP1.Y = -0.25

        End If

        AddArcBP(dpP0, dpP1, FSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU131, colYFront, True)
        End If

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, lU131)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8

            Case Else
                dpP0.X = 0
                dpP0.Y = -4

        End Select

        SeparatePieces(lU131, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a front peplum whose hem drops from centre front to 2.5 lower at the side, with a
    ''' length of at least the hip depth plus one. The side seam meets the hip with a line or an arc
    ''' and then runs straight to the side hem.
    ''' </summary>
    Friend Sub GraduatedPeplumFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)
        '********************************************************************************************************
        '
        '       Procedure:      GraduatedPeplumFront
        '
        '       Description:    This procedure draws the Graduated peplum pattern
        '                       Front.
        '
        '********************************************************************************************************

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        'Get the seam allowance and extensions
        GetExtensions(FExtension, BExtension)
        ' Short settings are lengthened, e.g. HipDepth 8 with FinLength 6 gives -9; longer
        ' settings take GetSkirtFinLength, which is passed the shared back and side length fields
        ' too.
        If udtSetting.FinLength < udtSetting.HipDepth + 1 Then
            FrontFinLength = -(udtSetting.HipDepth + 1)
        Else
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        End If

        If udtStyle.BeltedFront Then
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        HemAllowance = udtSetting.SeamAll

        FUDartPoint.X = 0
        FSideWaist.X = -gdFWaistLength
        FSideWaist.Y = udtSetting.RaiseWaist
        FSideHip.X = -FHip
        FSideHip.Y = -udtSetting.HipDepth

        FSideHip1.X = -FHip
        FSideHip1.Y = -(udtSetting.HipDepth - 0.25)
        FSideHem.X = -FHip
        ' The side hem lies 2.5 below the centre-front hem, e.g. -9 gives -11.5; FSideHip1, 0.25
        ' above the hip point, is the arc's middle point.
        FSideHem.Y = FrontFinLength - 2.5

        '******************************CF LINE*************************
        PeplumFrontExtension(FrontFinLength, FExtension)
        'Draw the Side seam for graduated peplum
        dpP0.X = 0
        dpP0.Y = udtSetting.RaiseWaist
        AddLineBP(dpP0, FSideWaist)

        ' A straight line to the hip is drawn when the waist is wider than the hip or within 0.1
        ' of it; otherwise an arc through the point just above the hip.
        If FSideWaist.X < FSideHem.X Then
            'draw straight sideseam
            AddLineBP(FSideWaist, FSideHip)


        Else

            If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then

                AddLineBP(FSideWaist, FSideHip)

            Else

                AddArcBP(FSideWaist, FSideHip1, FSideHip)

            End If

        End If

        AddLineBP(FSideHip, FSideHem)

        ' The hem curves from centre front, through a point 0.25 to its left, to the lower side
        ' hem.
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -0.25
        dpP1.Y = FrontFinLength

        AddArcBP(dpP0, dpP1, FSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU131, colYFront, True)
        End If

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, lU131)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8

            Case Else
                dpP0.X = 0
                dpP0.Y = -4

        End Select

        SeparatePieces(lU131, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the back graduated peplum on lU132 with its centre-back hem 5 below the front's centre
    ''' hem and its side hem 2.5 below it, plus three marking lines and a 6-wide extension past
    ''' centre back whose outer edge is drawn with DrawCB and given mirror-line data.
    ''' </summary>
    Friend Sub GraduatedPeplumBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        '********************************************************************************************************
        '
        '       Procedure:      GraduatedPeplumBack
        '
        '       Description:    This procedure draws the Graduated peplum pattern
        '                       Back.
        '
        '********************************************************************************************************

        gActiveCAD.SetLayer(-1, lU132)
        gActiveCAD.SetColor(-1, colYBack)

        ' Same length rule as the front; the result lands in the shared FrontFinLength, which this
        ' back routine uses for its hem.
        If udtSetting.FinLength < udtSetting.HipDepth + 1 Then
            FrontFinLength = -(udtSetting.HipDepth + 1)
        Else
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)
        End If

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        HemAllowance = udtSetting.SeamAll
        If udtStyle.BeltedBack Then
            BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth
        End If
        BWDart = BHip - 0.75 - BWaist

        BSideWaist.X = -(gdBodyWidth - gdBWaistLength)
        BSideHip.X = -(gdBodyWidth - BHip)
        BSideHip.Y = -udtSetting.HipDepth
        BSideHip1.X = BSideHip.X
        BSideHip1.Y = BSideHip.Y + 0.25
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FrontFinLength - 2.5
        '******************************CB LINE*************************

        dpP0.X = -gdBodyWidth
        ' DrawMarkings is called on vertical lines at centre back and 2 and 4 beyond it, from the
        ' raised waist to the lowered hem.
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - 5

        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 2)
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -(gdBodyWidth + 2)
        dpP1.Y = FrontFinLength - 5

        DrawMarkings(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth + 4)
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -(gdBodyWidth + 4)
        dpP1.Y = FrontFinLength - 5

        DrawMarkings(dpP0, dpP1)

        ' The outer line, 6 beyond centre back, is extended by SeamAll at both ends before DrawCB;
        ' the handle gActiveCAD.Last fills is given mirror-line data when that call returns True.
        dpP0.X = -(gdBodyWidth + 6)
        dpP0.Y = udtSetting.RaiseWaist + udtSetting.SeamAll

        dpP1.X = -(gdBodyWidth + 6)
        dpP1.Y = FrontFinLength - 5 - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)

        If bReturnVal = True Then

            SetMirrorLineXData(glEHandle0)

        End If

        ' Bottom and top edges close the 6-wide extension.
        dpP0.X = -(gdBodyWidth + 6)
        dpP0.Y = FrontFinLength - 5
        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - 5

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist

        dpP1.X = -(gdBodyWidth + 6)
        dpP1.Y = udtSetting.RaiseWaist

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = udtSetting.RaiseWaist

        AddLineBP(dpP0, BSideWaist)

        If BSideWaist.X > BSideHip1.X Then
            'draw straight sideseam
            AddLineBP(BSideWaist, BSideHip)


        Else

            AddArcBP(BSideWaist, BSideHip1, BSideHip)

        End If

        AddLineBP(BSideHip, BSideHem)

        ' The hem curves from centre back through a point 0.25 inside it to the side hem; with
        ' FrontFinLength -9 it runs from Y -14 to -11.5.
        dpP0.X = -gdBodyWidth
        dpP0.Y = FrontFinLength - 5

        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = FrontFinLength - 5

        AddArcBP(dpP0, dpP1, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU132, colYBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -2
        gsPieceName = "Peplum Back"
        DrawText(dpP0, lU132)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                dpP0.X = -FHip
                dpP0.Y = -8

            Case Else
                dpP0.X = -FHip
                dpP0.Y = -4

        End Select

        SeparatePieces(lU132, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one knife-pleated strip on lU108, labelled to be cut twice for front and back: its
    ''' length is front plus back waist plus pleat intake, its height the finished length plus
    ''' RaiseWaist from Y 0 upward. Half pleats are marked at both ends and full pleats at equal
    ''' steps between.
    ''' </summary>
    Friend Sub PeplumKnifePleatedSkirt()
        '********************************************************************************************************
        '
        '       Procedure:      PeplumKnifePleatedSkirt
        '
        '       Description:    This procedure draws the front Knife Pleated
        '                       Skirt.
        '
        '********************************************************************************************************
        Dim i As Integer
        Dim pleatincrement As Integer
        Dim pleatcurrent, pleatwidth As Double
        Dim pleatstart, pleatxlen As Double
        Dim vPleatStart As Point2d

        gActiveCAD.SetLayer(-1, lU108)
        gActiveCAD.SetColor(-1, colLFront)

        'Get the seam allowance and extensions
        GetExtensions(FExtension, BExtension)

        Dim dWaistFullCircum As Double = (gdFWaistLength + gdBWaistLength)
        Dim dHemlen As Double = udtSetting.FinLength + udtSetting.RaiseWaist


        ' Half the pleat count less one, converted by CInt with halves to even: 8 pleats give 3,
        ' and 7 pleats give 2.5, which becomes 2.
        pleatincrement = CInt(udtStyle.NumPleats / 2 - 1)
        pleatwidth = udtSetting.PleatWidth
        pleatcurrent = dWaistFullCircum / (pleatincrement + 1)
        ' The strip length is the waist plus one pleat width per section, less 1: waist 30, width
        ' 2 and 3 increments give 30 + 8 - 1 = 37.
        pleatxlen = dWaistFullCircum + ((pleatincrement + 1) * pleatwidth) - 1
        Select Case udtStyle.UClosure

            ' Closures 1, 2 and 7 add an extension rectangle at the right end and mark the end
            ' with DrawCF; 3 and 15 draw the end as a plain line.
            Case 1, 2, 7

                dpP0.X = pleatxlen
                dpP0.Y = dHemlen
                dpP1.X = pleatxlen + FExtension
                dpP1.Y = dHemlen
                AddLineBP(dpP0, dpP1)

                dpP0.X = pleatxlen + FExtension
                dpP0.Y = 0
                dpP1.X = pleatxlen + FExtension
                dpP1.Y = dHemlen

                AddLineBP(dpP0, dpP1)

                dpP0.X = pleatxlen
                dpP0.Y = 0
                dpP1.X = pleatxlen + FExtension
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)

                dpP0.X = pleatxlen
                dpP0.Y = dHemlen
                dpP1.X = pleatxlen
                dpP1.Y = 0

                DrawCF(dpP0, dpP1)

            Case 3, 15

                dpP0.X = pleatxlen
                dpP0.Y = dHemlen

                dpP1.X = pleatxlen
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)

        End Select

        dpP0.X = 0
        dpP0.Y = dHemlen
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = dHemlen
        dpP1.X = pleatxlen
        dpP1.Y = dHemlen
        AddLineBP(dpP0, dpP1)
        dpP0.X = pleatxlen
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Half-pleat legs sit half a pleat width in from each end of the strip.
        dpP0.X = udtSetting.PleatWidth / 2
        dpP0.Y = 0
        dpP1.X = udtSetting.PleatWidth / 2
        dpP1.Y = dHemlen

        DrawDartLeg(dpP0, dpP1)

        dpP0.X = pleatxlen - (udtSetting.PleatWidth / 2)
        dpP0.Y = dHemlen
        dpP1.X = pleatxlen - (udtSetting.PleatWidth / 2)
        dpP1.Y = 0

        DrawDartLeg(dpP0, dpP1)

        ' The first inner pleat centre sits at pleatxlen / (increment + 1). pleatstart starts at 0
        ' and then moves each further pleat on by the same step. With the 37 example the centres
        ' are 9.25 apart. When the increment is 0 or less the loop does not run.
        vPleatStart.X = pleatxlen / (pleatincrement + 1)
        vPleatStart.Y = dHemlen

        For i = 1 To pleatincrement

            ' Each pleat gets a centre line and two legs half a pleat width either side: a centre
            ' at 9.25 with width 2 puts the legs at 8.25 and 10.25.
            dpP0.X = vPleatStart.X + pleatstart
            dpP0.Y = dHemlen
            dpP1.X = vPleatStart.X + pleatstart
            dpP1.Y = 0

            DrawPleatCenter(dpP0, dpP1)

            dpP0.X = vPleatStart.X - (udtSetting.PleatWidth / 2) + pleatstart
            dpP0.Y = dHemlen
            dpP1.X = vPleatStart.X - (udtSetting.PleatWidth / 2) + pleatstart
            dpP1.Y = 0

            DrawDartLeg(dpP0, dpP1)

            dpP0.X = vPleatStart.X + (udtSetting.PleatWidth / 2) + pleatstart
            dpP0.Y = dHemlen
            dpP1.X = vPleatStart.X + (udtSetting.PleatWidth / 2) + pleatstart
            dpP1.Y = 0

            DrawDartLeg(dpP0, dpP1)

            pleatstart = pleatstart + (pleatxlen / (pleatincrement + 1))

        Next i

        AddSeams(lU108, colLFront, False)

        dpP0.X = 10
        dpP0.Y = dHemlen - 2
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, lU108)
        ' "Cut 2" is placed 3 below the style text, at angle 0.
        dpP0.Y = dpP0.Y - 3

        gsPieceName = "Cut 2"
        DrawTextToAngle(dpP0, 0)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"
                dpP0.X = -pleatxlen
                dpP0.Y = -(dHemlen + 8)

            Case Else
                dpP0.X = -pleatxlen
                dpP0.Y = -(dHemlen + 5)


        End Select

        SeparatePieces(lU108, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the centre-front edge of a front peplum between the raised waist and the given hem Y,
    ''' chosen by style and closure. Its parameters hide the module fields FrontFinLength and
    ''' FExtension, so the caller's values are used, and closure codes not listed draw nothing.
    ''' </summary>
    Friend Sub PeplumFrontExtension(ByVal FrontFinLength As Double, ByVal FExtension As Double)

        Select Case udtStyleText.PeplumStyle

            ' Split draws a slanted edge from (-2, hem) up to centre front at the waist;
            ' StraightPeplumFront starts its Split hemline at the same lower point.
            Case "Split"

                dpP0.X = -2
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)

            Case Else

                Select Case udtStyle.UClosure

                    ' Closures 0 and 5 mark centre front with DrawCF, extended by SeamAll beyond
                    ' both the hem and the waist.
                    Case 0, 5

                        'Draw the C.F.
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll

                        DrawCF(dpP0, dpP1)

                    ' Closure 8 draws an extension rectangle three times FExtension wide, e.g. 1
                    ' gives 3.
                    Case 8

                        'Draw the C.F.
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist

                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension * 3
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension * 3
                        dpP1.Y = FrontFinLength

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension * 3
                        dpP1.Y = udtSetting.RaiseWaist

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension * 3
                        dpP1.Y = FrontFinLength

                        AddLineBP(dpP0, dpP1)

                    ' These closures draw an FExtension-wide rectangle to the right of the DrawCF
                    ' centre line.
                    Case 1, 2, 7, 13, 14

                        'Draw the C.F.
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist

                        DrawCF(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.RaiseWaist

                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength

                        AddLineBP(dpP0, dpP1)

                    ' These closures draw centre front as a plain line.
                    Case 3, 11, 12, 15

                        'Draw the C.F.
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist

                        AddLineBP(dpP0, dpP1)

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Draws the centre-back edge of a back peplum at X -gdBodyWidth between the raised waist and
    ''' the given hem Y, chosen by BClosure. It refreshes the shared HemAllowance through
    ''' GetHemAllowance.
    ''' </summary>
    Friend Sub PeplumBackExtension(ByVal BackFinLength As Double, ByVal BExtension As Double)
        '*************************************************************
        ' Purpose: This function will extend the Cb of the Peplum
        '*************************************************************

        GetHemAllowance(HemAllowance)

        Select Case udtStyle.BClosure

            Case 1, 2

                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist

                AddLineBP(dpP0, dpP1)

            ' Closures 3 and 4 mark centre back with DrawCF and add a BExtension-wide rectangle to
            ' the left with a hemline; with a seam allowance, hem seam lines mark HemAllowance
            ' below the hem, e.g. gdBodyWidth 20, BExtension 1 and SeamAll 0.5 run them from X
            ' -21.5 to -20.
            Case 3, 4

                'Draw the C.B.
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist

                DrawCF(dpP0, dpP1)

                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength

                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = udtSetting.RaiseWaist

                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength

                DrawHemline(dpP0, dpP1)

                If udtSetting.SeamAll > 0 Then

                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = BackFinLength - HemAllowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BackFinLength - HemAllowance

                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = BackFinLength
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = BackFinLength - HemAllowance

                    DrawHemlineSeam(dpP0, dpP1)

                End If

            ' Other closures mark centre back with DrawCB extended by SeamAll both ways and attach
            ' mirror-line data when gActiveCAD.Last returns True.
            Case Else

                'Draw the C.B.
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength - udtSetting.SeamAll
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll

                DrawCB(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(glEHandle0)

                If bReturnVal = True Then

                    SetMirrorLineXData(glEHandle0)

                End If

        End Select

    End Sub

    ''' <summary>
    ''' Draws the front belt, or midriff for garment types 3 and 5, on lU144 as a band from centre
    ''' front at X 0 leftward: a top edge dWaistLen long at height dHeight, a bottom edge
    ''' dWaistPleatLen long at Y 0, and a slanted side joining them. Lengths come from the waist
    ''' globals the bodice set, and the midriff style adds gathering, four vertical pleats or
    ''' horizontal cummerbund pleats.
    ''' </summary>
    Friend Sub BeltFront()

        gActiveCAD.SetLayer(-1, lU144)
        gActiveCAD.SetColor(-1, colFBelt)

        Dim iPleats As Integer
        Dim dHeight, dWaistLen, dWaistPleatLen, dPleatWidth As Double
        Dim pleatbottom, pleatsection As Double
        Dim vBeltBottom1, vPleatScroll As Point2d

        GetExtensions(FExtension, BExtension)

        Select Case giGarmentType

            ' Height is the raised waist for garment types 3 and 5 and the belt width otherwise.
            Case 3, 5

                dHeight = udtSetting.RaiseWaist

            Case Else

                dHeight = udtSetting.BeltWidth

        End Select

        dWaistLen = gdEmpireFWaistLength
        dWaistPleatLen = gdEmpireFWaistLength

        ' The bottom length starts as the empire length for WaistFit 2 and as gdFWaistLength
        ' otherwise.
        Select Case udtStyle.WaistFit

            Case 2
                dWaistPleatLen = dWaistLen

            Case Else
                dWaistPleatLen = gdFWaistLength

        End Select

        Select Case udtStyleText.MidriffStyle

            ' Gathered multiplies the bottom by the gathering ratio and makes the top equal, e.g.
            ' 8 × 1.5 gives 12 for both.
            Case "Gathered"
                dWaistPleatLen = dWaistPleatLen * udtSetting.RuffleGathers
                dWaistLen = dWaistPleatLen

            ' Pleated adds four pleat widths to the bottom, and the top becomes gdFWaistLength
            ' plus the same, e.g. width 1 adds 4.
            Case "Pleated"
                iPleats = 4
                dPleatWidth = udtSetting.PleatWidth
                dWaistPleatLen = dWaistPleatLen + (iPleats * udtSetting.PleatWidth)
                dWaistLen = gdFWaistLength + (iPleats * udtSetting.PleatWidth)

            ' Cummerbund takes the pleat count from the height, rounded into an Integer, and grows
            ' the height by one pleat width per pleat: height 3 and width 0.5 give 3 pleats and
            ' height 4.5.
            Case "Cummerbund"
                iPleats = dHeight
                dPleatWidth = udtSetting.PleatWidth
                dHeight = dHeight + (udtSetting.PleatWidth * iPleats)

        End Select

        ' Closure 8 triples the extension, as PeplumFrontExtension does.
        If udtStyle.UClosure = 8 Then
            FExtension = FExtension * 3
        End If

        dpP0.X = 0
        dpP0.Y = 0
        vBeltBottom1.X = 0
        vBeltBottom1.Y = dHeight

        Select Case udtStyle.UClosure

            ' These closures mark centre front with DrawCF and add the extension rectangle to its
            ' right.
            Case 1, 2, 7, 8, 13, 14

                DrawCF(dpP0, vBeltBottom1)

                dpP0.X = FExtension
                dpP0.Y = vBeltBottom1.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = vBeltBottom1.Y
                dpP1.X = FExtension
                dpP1.Y = vBeltBottom1.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)

            Case 3, 15

                AddLineBP(dpP0, vBeltBottom1)

            ' Other closures draw a plain edge for garment type 5 and otherwise a DrawCF edge with
            ' mirror data; with a seam allowance a second DrawCF line reaches SeamAll past both
            ' ends.
            Case Else

                If giGarmentType = 5 Then

                    AddLineBP(dpP0, vBeltBottom1)

                Else

                    DrawCF(dpP0, vBeltBottom1)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        SetMirrorLineXData(glEHandle0)
                    End If

                End If

                If udtSetting.SeamAll > 0 Then

                    dpP0.X = vBeltBottom1.X
                    dpP0.Y = vBeltBottom1.Y + udtSetting.SeamAll
                    dpP1.X = vBeltBottom1.X
                    dpP1.Y = -udtSetting.SeamAll

                    DrawCF(dpP0, dpP1)

                End If

        End Select

        ' The top edge runs from centre front to -dWaistLen, the slanted side down to
        ' -dWaistPleatLen, and the bottom edge back to centre front.
        dpP1.X = -dWaistLen
        dpP1.Y = dHeight

        AddLineBP(vBeltBottom1, dpP1)

        'Draw belt darted/gathered top waist
        dpP0.X = -dWaistLen
        dpP0.Y = dHeight
        dpP1.X = -dWaistPleatLen
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = -dWaistPleatLen
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"

                ' The slanted side, dpP2 to dpP3, is the line FindInt clips each horizontal pleat
                ' against.
                dpP2.X = -dWaistLen
                dpP2.Y = dHeight
                dpP3.X = -dWaistPleatLen
                dpP3.Y = 0
                ' Pleats are spaced by the height over pleats plus one, e.g. 4.5 over 4 gives
                ' 1.125 and centres at 1.125, 2.25 and 3.375; each runs from the extension edge to
                ' the side, with legs half a pleat width either side. pleatbottom starts at 0 as a
                ' fresh local.
                vPleatScroll.Y = dHeight / (iPleats + 1)
                vPleatScroll.X = 0

                For n As Integer = 1 To iPleats

                    dpP0.X = FExtension
                    dpP0.Y = vPleatScroll.Y + pleatbottom
                    dpP1.X = -dWaistLen
                    dpP1.Y = vPleatScroll.Y + pleatbottom
                    FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                    DrawPleatCenter(dpP0, Int1)

                    dpP0.X = FExtension
                    dpP0.Y = vPleatScroll.Y - (udtSetting.PleatWidth / 2) + pleatbottom
                    dpP1.X = -dWaistLen
                    dpP1.Y = vPleatScroll.Y - (udtSetting.PleatWidth / 2) + pleatbottom
                    FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                    DrawDartLeg(dpP0, Int1)

                    dpP0.X = FExtension
                    dpP0.Y = vPleatScroll.Y + (udtSetting.PleatWidth / 2) + pleatbottom
                    dpP1.X = -dWaistLen
                    dpP1.Y = vPleatScroll.Y + (udtSetting.PleatWidth / 2) + pleatbottom
                    FindInt(dpP0, dpP1, dpP2, dpP3, Int1)
                    DrawDartLeg(dpP0, Int1)
                    pleatbottom = pleatbottom + (dHeight / (iPleats + 1))

                Next n

            Case "Pleated"
                ' Vertical pleats start 1.5 pleat widths left of centre front and step left by the
                ' bottom length over five: width 1 and length 12 give centres at -1.5, -3.9, -6.3
                ' and -8.7.
                vPleatScroll.X = -(dPleatWidth * 1.5)
                vPleatScroll.Y = dHeight
                For n As Integer = 1 To iPleats
                    dpP0.X = vPleatScroll.X - pleatsection
                    dpP0.Y = dHeight
                    dpP1.X = vPleatScroll.X - pleatsection
                    dpP1.Y = 0
                    DrawPleatCenter(dpP0, dpP1)

                    dpP0.X = vPleatScroll.X - (dPleatWidth / 2) - pleatsection
                    dpP0.Y = dHeight
                    dpP1.X = vPleatScroll.X - (dPleatWidth / 2) - pleatsection
                    dpP1.Y = 0
                    DrawDartLeg(dpP0, dpP1)

                    dpP0.X = vPleatScroll.X + (dPleatWidth / 2) - pleatsection
                    dpP0.Y = dHeight
                    dpP1.X = vPleatScroll.X + (dPleatWidth / 2) - pleatsection
                    dpP1.Y = 0
                    DrawDartLeg(dpP0, dpP1)
                    pleatsection = pleatsection + (dWaistPleatLen / (iPleats + 1))

                Next n

        End Select

        Select Case giGarmentType

            Case 3, 5

                gsPieceName = "Midriff Front"

            Case Else

                gsPieceName = "Belt Front"

        End Select

        dpP0.X = -(dWaistLen / 2)
        dpP0.Y = dHeight / 2
        DrawText(dpP0, lU144)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU144, colFBelt, True)
        End If

        ' The band is separated downward by its own height.
        dpP0.X = 0
        dpP0.Y = -dHeight
        SeparatePieces(lU144, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the back belt or midriff on lU145 from centre back at X -gdBodyWidth rightward, with
    ''' the same top, slanted side and bottom construction and midriff options as BeltFront but
    ''' sized from the back waist globals. Its default separation uses gdBackXOffset, so the back
    ''' bodice routine must have stored that first.
    ''' </summary>
    Friend Sub BeltBack()

        gActiveCAD.SetLayer(-1, lU145)
        gActiveCAD.SetColor(-1, colBPeplum)

        Dim dHeight, BeltLength, dPleatWidth, dWaistPleatLen As Double
        Dim pleatbottom, pleatsection As Double
        Dim iPleats, n As Integer
        Dim XPleatStart As Point2d


        GetExtensions(FExtension, BExtension)

        ' Draws the belt rear half
        Select Case giGarmentType

            Case 3, 5
                ' For garment types 3 and 5 the height is the raised waist, as on the front.
                dHeight = udtSetting.RaiseWaist

            Case Else
                dHeight = udtSetting.BeltWidth

        End Select

        BeltLength = gdEmpireBWaistLength
        dWaistPleatLen = gdEmpireBWaistLength

        ' The bottom length starts as the empire length for WaistFit 2 and as gdBWaistLength
        ' otherwise.
        Select Case udtStyle.WaistFit

            Case 2
                dWaistPleatLen = BeltLength

            Case Else
                dWaistPleatLen = gdBWaistLength

        End Select

        Select Case udtStyleText.MidriffStyle

            ' Gathered takes the empire back length times the gathering ratio for the bottom and
            ' makes the top equal, e.g. 7 × 2 gives 14.
            Case "Gathered"
                dWaistPleatLen = BeltLength * udtSetting.RuffleGathers
                BeltLength = dWaistPleatLen

            Case "Pleated"
                iPleats = 4
                dPleatWidth = udtSetting.PleatWidth
                dWaistPleatLen = dWaistPleatLen + (iPleats * udtSetting.PleatWidth)
                BeltLength = gdBWaistLength + (iPleats * udtSetting.PleatWidth)

            ' Cummerbund grows the height as in BeltFront, e.g. height 3 and width 0.5 give 3
            ' pleats and 4.5.
            Case "Cummerbund"
                iPleats = dHeight
                dPleatWidth = udtSetting.PleatWidth
                dHeight = dHeight + (udtSetting.PleatWidth * iPleats)


        End Select

        Select Case udtStyle.BClosure

            ' Closures 1 and 2 draw a plain centre-back edge; 3 and 4 a DrawCB edge extended by
            ' SeamAll plus a BExtension-wide rectangle to the left; others a plain edge for
            ' garment type 5 or a DrawCB edge with mirror data.
            Case 1, 2

                dpP0.X = -gdBodyWidth
                dpP0.Y = 0

                dpP1.X = -gdBodyWidth
                dpP1.Y = dHeight

                AddLineBP(dpP0, dpP1)

            Case 3, 4

                dpP0.X = -gdBodyWidth
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = -gdBodyWidth
                dpP1.Y = dHeight + udtSetting.SeamAll

                DrawCB(dpP0, dpP1)

                'Draws the belt center back and sides
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = dHeight
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = dHeight

                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = dHeight

                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = 0

                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = 0

                AddLineBP(dpP0, dpP1)

            Case Else

                If giGarmentType = 5 Then

                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0

                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dHeight

                    AddLineBP(dpP0, dpP1)

                Else

                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = dHeight + udtSetting.SeamAll

                    DrawCB(dpP0, dpP1)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        SetMirrorLineXData(glEHandle0)
                    End If

                End If

        End Select

        'Draw belt top length
        dpP0.X = -gdBodyWidth
        ' The top edge runs from centre back to -(gdBodyWidth - BeltLength), e.g. width 20 and
        ' length 8 end at -12; the slanted side and bottom follow as on the front.
        dpP0.Y = dHeight
        dpP1.X = -(gdBodyWidth - BeltLength)
        dpP1.Y = dHeight

        AddLineBP(dpP0, dpP1)

        'Darted/Gathered bottom belt length
        dpP0.X = -(gdBodyWidth - BeltLength)
        dpP0.Y = dHeight
        dpP1.X = -(gdBodyWidth - dWaistPleatLen)
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = 0

        dpP1.X = -(gdBodyWidth - dWaistPleatLen)
        dpP1.Y = 0

        AddLineBP(dpP0, dpP1)

        Select Case udtStyleText.MidriffStyle

            Case "Cummerbund"

                dpP2.X = -(gdBodyWidth - BeltLength)
                dpP2.Y = dHeight
                dpP3.X = -(gdBodyWidth - dWaistPleatLen)
                dpP3.Y = 0

                'Draw pleats
                XPleatStart.Y = dHeight / (iPleats + 1)
                XPleatStart.X = 0

                ' Horizontal pleats are spaced as in BeltFront, starting at the outer extension
                ' edge and clipped to the slanted side by FindInt.
                For n = 1 To iPleats

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = XPleatStart.Y + pleatbottom
                    dpP1.X = -(gdBodyWidth - BeltLength)
                    dpP1.Y = XPleatStart.Y + pleatbottom

                    FindInt(dpP0, dpP1, dpP2, dpP3, Int1)

                    DrawPleatCenter(dpP0, Int1)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = XPleatStart.Y - (udtSetting.PleatWidth / 2) + pleatbottom
                    dpP1.X = -(gdBodyWidth - BeltLength)
                    dpP1.Y = XPleatStart.Y - (udtSetting.PleatWidth / 2) + pleatbottom

                    FindInt(dpP0, dpP1, dpP2, dpP3, Int1)

                    DrawDartLeg(dpP0, Int1)

                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = XPleatStart.Y + (udtSetting.PleatWidth / 2) + pleatbottom
                    dpP1.X = -(gdBodyWidth - BeltLength)
                    dpP1.Y = XPleatStart.Y + (udtSetting.PleatWidth / 2) + pleatbottom


                    FindInt(dpP0, dpP1, dpP2, dpP3, Int1)

                    DrawDartLeg(dpP0, Int1)


                    pleatbottom = pleatbottom + (dHeight / (iPleats + 1))

                Next n

            Case "Pleated"


                ' Vertical pleats start 1.5 pleat widths right of centre back and step right by
                ' the bottom length over five.
                XPleatStart.X = -(gdBodyWidth - (dPleatWidth * 1.5))
                XPleatStart.Y = dHeight
                For n = 1 To iPleats
                    dpP0.X = XPleatStart.X + pleatsection
                    dpP0.Y = dHeight
                    dpP1.X = XPleatStart.X + pleatsection
                    dpP1.Y = 0
                    DrawPleatCenter(dpP0, dpP1)

                    dpP0.X = XPleatStart.X - (dPleatWidth / 2) + pleatsection
                    dpP0.Y = dHeight
                    dpP1.X = XPleatStart.X - (dPleatWidth / 2) + pleatsection
                    dpP1.Y = 0
                    DrawDartLeg(dpP0, dpP1)

                    dpP0.X = XPleatStart.X + (dPleatWidth / 2) + pleatsection
                    dpP0.Y = dHeight
                    dpP1.X = XPleatStart.X + (dPleatWidth / 2) + pleatsection
                    dpP1.Y = 0
                    DrawDartLeg(dpP0, dpP1)
                    pleatsection = pleatsection + (dWaistPleatLen / (iPleats + 1))

                Next n

        End Select

        Select Case giGarmentType

            Case 3, 5

                gsPieceName = "Midriff Back"

            Case Else

                gsPieceName = "Belt Back"

        End Select

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = dHeight / 2
        DrawText(dpP0, lU145)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU145, colBPeplum, True)
        End If

        Select Case udtStyleText.MidriffStyle

            ' Gathered and Pleated styles separate by the belt length plus 2; other styles reuse
            ' gdBackXOffset.
            Case "Gathered", "Pleated"
                dpP0.X = -(BeltLength + 2)
                dpP0.Y = -dHeight
                SeparatePieces(lU145, dpP0)

            Case Else
                dpP0.X = gdBackXOffset
                dpP0.Y = -dHeight
                SeparatePieces(lU145, dpP0)

        End Select

    End Sub

    ''' <summary>
    ''' Draws a tail-coat peplum as one piece on lU131: the waist runs from the front extension to
    ''' the front side waist, on to the back side waist and to centre back; creases run from both
    ''' side waists to a point below their midpoint; a pleated tail strip lies past centre back; and
    ''' curves join the back hem to the front waist.
    ''' </summary>
    Friend Sub TailCoatPeplum()

        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        GetExtensions(FExtension, BExtension)
        ' FNeckline 13 drops the front extension.
        If udtStyle.FNeckline = 13 Then
            FExtension = 0
        End If

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The side-waist helpers are called, but the X and Y used below are then set from
        ' gdFrontWaist and gdBackWaist at the raised waist height.
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)


        ' Front and back hems share the negated finished length, e.g. FinLength 8 gives -8.
        FrontFinLength = -udtSetting.FinLength
        BackFinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        Dim _waistline As Double = udtSetting.RaiseWaist

        'Side Seam waist
        FSideWaist.X = -gdFrontWaist
        FSideWaist.Y = _waistline
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength

        BSideWaist.X = -(gdBodyWidth - gdBackWaist)
        BSideWaist.Y = _waistline
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        'Centre Waist
        CfWaistPt.X = FExtension
        CfWaistPt.Y = FSideWaist.Y

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BSideWaist.Y

        'Center Hem
        CfHem.X = 0
        CfHem.Y = FrontFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        'Draw the centre front
        gActiveCAD.SetLayer(-1, lU131)
        gActiveCAD.SetColor(-1, colYFront)

        AddLineBP(CfWaistPt, FSideWaist)

        'Draw the back tails
        DrawCB(CbWaistPt, CbHem)
        ' The tail strip is two pleat widths wide to the left of centre back, with a pleat centre
        ' line one width in.
        dpP0.X = CbWaistPt.X - (udtSetting.PleatWidth * 2)
        dpP0.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP0)

        dpP1.X = CbHem.X - (udtSetting.PleatWidth * 2)
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)

        AddLineBP(CbHem, dpP1)

        dpP0.X = CbWaistPt.X - udtSetting.PleatWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = CbHem.X - udtSetting.PleatWidth
        dpP1.Y = CbHem.Y

        DrawPleatCenter(dpP0, dpP1)

        'Draw the creases
        LocateMid(FSideWaist, BSideWaist, P0)
        ' LocateMid gives the midpoint of the two side waists, and both crease legs end
        ' LBDartLength lower in Y than that midpoint.
        dpP0.X = P0.X
        dpP0.Y = P0.Y - udtSetting.LBDartLength
        DrawDartLeg(FSideWaist, dpP0)
        DrawDartLeg(BSideWaist, dpP0)

        'Draw Waist
        AddLineBP(FSideWaist, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)


        'Draw the waist radii to the side seam
        LegLength = LINELENGTH(CbHem, BSideHem)

        ' P0 lies a third of the way from the centre-back hem toward the back side hem, P1 a third
        ' back from the side hem and raised 1 in Y; a 9 hem gives points 3 from each end. The hem
        ' runs straight to P0 and curves to P1, and a second curve joins the front waist to P1
        ' through a point just inside and 1 below it.
        Locate(CbHem, BSideHem, LegLength / 3, P0)
        Locate(BSideHem, CbHem, LegLength / 3, P1)
        P1.Y = BSideHem.Y + 1

        dpP0.X = P0.X + 0.25
        dpP0.Y = CbHem.Y

        LocatePtArc(P1, dpP0, P0, -0.25, P2)

        P2.X = CfWaistPt.X - 0.05
        P2.Y = CfWaistPt.Y - 1

        AddLineBP(CbHem, P0)
        AddArcBP(P0, dpP0, P1)
        AddArcBP(CfWaistPt, P2, P1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(lU131, colYFront, True)
        End If

        ' The lU132 layer is separated by (-FHip, -4), then lU131 by 4 downward, or 4 plus the
        ' belt width when either belt is on.
        dpP0.X = -FHip
        dpP0.Y = -4
        SeparatePieces(lU132, dpP0)

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Tails"
        DrawText(dpP0, lU131)
        If udtStyle.BeltedFront Or udtStyle.BeltedBack Then
            dpP0.X = 0
            dpP0.Y = -(4 + udtSetting.BeltWidth)
        Else
            dpP0.X = 0
            dpP0.Y = -4
        End If


        SeparatePieces(lU131, dpP0)


    End Sub

    ''' <summary>
    ''' Draws a straight front belt band on lU144 from Y FrontFinLength down by BeltWidth, with
    ''' upper length gdEmpireFWaistLength and lower length gdEmpireFWaistLen. The parameter hides
    ''' the module field of the same name.
    ''' </summary>
    Friend Sub SariBeltFront(ByVal FrontFinLength As Double)
        Dim vBeltTop1, vBeltTop2, vBeltBottom1, vBeltBottom2 As Point2d

        gActiveCAD.SetLayer(-1, lU144)
        gActiveCAD.SetColor(-1, colFBelt)

        GetExtensions(FExtension, BExtension)

        If udtStyle.UClosure = 8 Then
            FExtension = FExtension * 3
        End If

        'Draws the belt front
        vBeltTop1.X = 0
        vBeltTop1.Y = FrontFinLength
        vBeltTop2.X = 0
        vBeltTop2.Y = FrontFinLength - udtSetting.BeltWidth
        vBeltBottom1.X = -gdEmpireFWaistLength
        vBeltBottom1.Y = vBeltTop1.Y
        vBeltBottom2.X = -gdEmpireFWaistLen
        vBeltBottom2.Y = vBeltTop2.Y


        ' FWaistStyle 2 raises the centre-front top corner by 1, e.g. 15 to 16, and the top edge
        ' becomes a line to the empire dart X plus an arc from the raised corner through a point
        ' 0.25 past that X.
        Select Case udtStyle.FWaistStyle

            Case 2

                vBeltTop1.Y = vBeltTop1.Y + 1

        End Select


        Select Case udtStyle.UClosure

            Case 1, 2, 7, 8, 13, 14

                DrawCF(vBeltTop1, vBeltTop2)

                dpP0.X = FExtension
                dpP0.Y = vBeltTop1.Y
                dpP1.X = FExtension
                dpP1.Y = vBeltTop2.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = vBeltTop1.Y
                dpP1.X = FExtension
                dpP1.Y = vBeltTop1.Y
                AddLineBP(dpP0, dpP1)

                dpP1.X = FExtension
                dpP1.Y = vBeltTop2.Y
                AddLineBP(vBeltTop2, dpP1)

            Case 3, 15

                AddLineBP(vBeltTop1, vBeltTop2)

            Case Else

                DrawCF(vBeltTop1, vBeltTop2)

                bReturnVal = gActiveCAD.Last(glEHandle0)

                If bReturnVal = True Then

                    SetMirrorLineXData(glEHandle0)

                End If

                If udtSetting.SeamAll > 0 Then

                    dpP0.X = vBeltTop1.X
                    dpP0.Y = vBeltTop1.Y + udtSetting.SeamAll
                    dpP1.X = vBeltTop1.X
                    dpP1.Y = vBeltTop2.Y - udtSetting.SeamAll

                    DrawCF(dpP0, dpP1)

                End If

        End Select

        Select Case udtStyle.FWaistStyle

            Case 2

                dpP1.X = gdpEmpireFRDart.X
                dpP1.Y = vBeltBottom1.Y

                AddLineBP(vBeltBottom1, dpP1)

                dpP2.X = dpP1.X + 0.25
                dpP2.Y = dpP1.Y

                AddArcBP(vBeltTop1, dpP2, dpP1)

            Case Else

                AddLineBP(vBeltTop1, vBeltBottom1)


        End Select


        ' Side and lower edges close the band; the label goes at half the top length.
        AddLineBP(vBeltBottom1, vBeltBottom2)
        AddLineBP(vBeltTop2, vBeltBottom2)
        gsPieceName = "Belt Front"
        dpP0.X = vBeltBottom1.X / 2
        dpP0.Y = vBeltBottom1.Y - 0.25
        DrawText(dpP0, lU144)
        If udtSetting.SeamAll > 0 Then
            AddSeams(lU144, colFBelt, True)
        End If
        dpP0.X = 0
        dpP0.Y = -3
        SeparatePieces(lU144, dpP0)

    End Sub

    ''' <summary>
    ''' Mirror of SariBeltFront on lU145, running from centre back at X -gdBodyWidth rightward by
    ''' gdEmpireBWaistLength at the top and gdEmpireBWaistLen below, and separated with
    ''' gdBackXOffset.
    ''' </summary>
    Friend Sub SariBeltBack(ByVal BackFinLength As Double)
        Dim vBeltTop1, vBeltTop2, vBeltBottom1, vBeltBottom2 As Point2d

        gActiveCAD.SetLayer(-1, lU145)
        gActiveCAD.SetColor(-1, colBPeplum)

        GetExtensions(FExtension, BExtension)

        'Draw the back belt
        vBeltTop1.X = -gdBodyWidth
        vBeltTop1.Y = BackFinLength
        vBeltTop2.X = vBeltTop1.X
        vBeltTop2.Y = BackFinLength - udtSetting.BeltWidth
        vBeltBottom1.X = vBeltTop1.X + gdEmpireBWaistLength
        vBeltBottom1.Y = vBeltTop1.Y
        vBeltBottom2.X = vBeltTop2.X + gdEmpireBWaistLen
        vBeltBottom2.Y = vBeltTop2.Y


        ' BWaistStyle 2 raises the centre-back top corner by 1 and builds the top edge from a line
        ' to gdpEmpireBLDart.X and an arc through a point 0.25 toward centre back of it.
        Select Case udtStyle.BWaistStyle

            Case 2

                vBeltTop1.Y = vBeltTop1.Y + 1

        End Select


        Select Case udtStyle.BClosure

            Case 1, 2

                AddLineBP(vBeltTop1, vBeltTop2)

            Case 3, 4

                dpP0.X = vBeltTop2.X
                dpP0.Y = vBeltTop2.Y - udtSetting.SeamAll
                dpP1.X = vBeltTop1.X
                dpP1.Y = vBeltTop1.Y + udtSetting.SeamAll

                DrawCB(dpP0, dpP1)

                dpP0.X = vBeltTop1.X - BExtension
                dpP0.Y = vBeltTop1.Y
                dpP1.X = vBeltTop1.X - BExtension
                dpP1.Y = vBeltTop2.Y

                AddLineBP(dpP0, dpP1)

                dpP1.X = vBeltTop1.X - BExtension
                dpP1.Y = vBeltTop1.Y

                AddLineBP(vBeltTop1, dpP1)

                dpP1.X = vBeltTop1.X - BExtension
                dpP1.Y = vBeltTop2.Y

                AddLineBP(vBeltTop2, dpP1)

            Case Else

                dpP0.X = vBeltTop2.X
                dpP0.Y = vBeltTop2.Y - udtSetting.SeamAll
                dpP1.X = vBeltTop1.X
                dpP1.Y = vBeltTop1.Y + udtSetting.SeamAll

                DrawCB(dpP0, dpP1)

                bReturnVal = gActiveCAD.Last(glEHandle0)

                If bReturnVal = True Then

                    SetMirrorLineXData(glEHandle0)

                End If

        End Select

        Select Case udtStyle.BWaistStyle

            Case 2

                dpP1.X = gdpEmpireBLDart.X
                dpP1.Y = vBeltBottom1.Y

                AddLineBP(vBeltBottom1, dpP1)

                dpP2.X = dpP1.X - 0.25
                dpP2.Y = dpP1.Y

                AddArcBP(vBeltTop1, dpP2, dpP1)

            Case Else

                AddLineBP(vBeltTop1, vBeltBottom1)


        End Select


        AddLineBP(vBeltBottom1, vBeltBottom2)
        AddLineBP(vBeltTop2, vBeltBottom2)
        gsPieceName = "Belt Back"
        dpP0.X = vBeltTop1.X + 3
        dpP0.Y = vBeltBottom1.Y - 0.25
        DrawText(dpP0, lU145)
        If udtSetting.SeamAll > 0 Then
            AddSeams(lU145, colBPeplum, True)
        End If
        ' gdBackXOffset is the X stored by the back bodice routine, so the belt moves with the
        ' back pieces.
        dpP0.X = gdBackXOffset
        dpP0.Y = -3
        SeparatePieces(lU145, dpP0)

    End Sub


End Module
