''' <summary>
''' Drafts the bodice pieces for dolman, kimono and yoked dolman dresses as lines, arcs and markings
''' in numbered CAD layers. Each style has a front routine and a back routine. The routines share
''' one broad path: get waist lengths and quarter chest, waist and hip values, derive arm depth from
''' udtMeas.Cb, take the neck and shoulder points, extend the shoulder line to the wrist, and draw
''' the wrist and underarm. They then add the waistline, labels and seam allowances, and where the
''' style calls for it, belts, gussets and shifted layers. The module-level fields and several
''' globals are shared between calls, so a back routine reads what its front routine left behind:
''' gdFShLth, gdFSideseamLength and, in the yoked backs, FArmDepth and FSideWaist. The front of a
''' style therefore has to be drafted before its back. Front routines catch exceptions and report
''' them through GeneralError with the method name, while back routines let them propagate to the
''' caller.
''' </summary>
Module modDressDolman
    ''' <summary>
    ''' Extra length added to the shoulder-to-wrist distance. It is set to 2 for WesternWedding and
    ''' BustleUnderskirt garments and to 4 for every other garment type, each time a routine starts.
    ''' </summary>
    Private dSleeveCapHeight As Double
    Private MidSidePt As Point2d
    Private BLDartPoint As Point2d
    Private FLDartPoint As Point2d
    ''' <summary>
    ''' Back upper dart point from GetBackDartPoint. The princess backs end their shoulder style
    ''' lines and arcs here, and label and grainline positions are measured from its X.
    ''' </summary>
    Private BUDartPoint As Point2d
    ''' <summary>
    ''' Back arm depth corner. The princess backs move it along the side seam so that its distance
    ''' from BSideWaist equals the front side seam length.
    ''' </summary>
    Private BArmDepth As Point2d
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Front arm depth corner. It is set by the front routines and read again by the yoked back
    ''' routines, which measure their yoke point from it, so its value outlives a single call.
    ''' </summary>
    Private FArmDepth As Point2d
    ''' <summary>
    ''' ShoulderLeft and ShoulderRight are given the same coordinates in the princess styles. The
    ''' piece on each side of the style line can then draw its own copy of the shared edge.
    ''' </summary>
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    ''' <summary>
    ''' Reassigned several times per routine. It is first copied from the neckline globals, then
    ''' moved along the neck-to-wrist line to the front shoulder length, where the shoulder notch is
    ''' marked.
    ''' </summary>
    Private ShoulderPt As Point2d
    Private BSideWaist As Point2d
    Private WaistDartCenter As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    ''' <summary>
    ''' TopWristPt and BottomWristPt are the two ends of the sleeve's wrist edge. Its length feeds
    ''' gdFinWrist and the placket and cuff markings.
    ''' </summary>
    Private TopWristPt As Point2d
    Private BottomWristPt As Point2d
    Private BHip As Double
    Private BChest As Double
    ''' <summary>
    ''' Copy of udtSetting.SeamAll, passed to the neckline and center front routines.
    ''' DressDolmanShoulderPrincessBack does not assign it, so there it keeps the last value stored.
    ''' </summary>
    Private HemAllowance As Double
    Private FrontFinLength As Double
    Private BackFinLength As Double
    ''' <summary>
    ''' Scratch points reused for label positions, grainline ends, arc control points and layer
    ''' offsets. Each use assigns them again first.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dAngle As Double
    ''' <summary>
    ''' Point on the back shoulder where the kimono princess back style line starts.
    ''' </summary>
    Private MidShlth As Point2d
    Private FChest As Double
    ''' <summary>
    ''' Arm depth base, computed as 0.44 of udtMeas.Cb. For example, Cb 16 gives Depth 7.04.
    ''' </summary>
    Private Depth As Double
    Private FHip As Double
    Private FWaist As Double
    Private BWaist As Double
    ''' <summary>
    ''' Front side waist point. The yoked back routines read it again to size their yoke point, so
    ''' its last front value carries over to the back.
    ''' </summary>
    Private FSideWaist As Point2d
    ''' <summary>
    ''' P0, P1 and P2 are construction points for the French underarm curve and the gusset marking,
    ''' recomputed in each case branch.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    ''' <summary>
    ''' Scratch distance reused for the shoulder style line position, side seam halves and gusset
    ''' offsets.
    ''' </summary>
    Private LegLength As Double
    Private FUDartPoint As Point2d
    ''' <summary>
    ''' Drafts the one-piece dolman front on layer 100, labeled Front, with the sleeve cut in one
    ''' along the neck-to-wrist line. When udtStyle.SleeveDetachable is set, a separate sleeve goes
    ''' to layer 126 instead.
    ''' </summary>
    Friend Sub DressDolmanFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            ' Quarter of chest plus ease: ChestCir 36 with ChestEase 4 gives 10. The value is then
            ' handed to GetChest together with BChest.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Select Case giGarmentType
                Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                    ' A shorter cap for these two garment types. With SleeveLength 24 and a 5
                    ' shoulder, the wrist distance below becomes 24 + 2 + 5 = 31 instead of 24 + 4
                    ' + 5 = 33.
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select
            Depth = udtMeas.Cb * 0.44
            ' Arm depth sits FChest to the negative side of X 0. With FChest 10 that is X -10.
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - (Depth) - udtSetting.Armdrop
            ' Depth 7.04 with Armdrop 1 puts the arm depth corner at Y 4.04.
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            HemAllowance = udtSetting.SeamAll
            ' The dart calculation sees FSideWaist before the blousing shift below, because that
            ' shift comes after this call.
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            ' Blousing moves the side waist along Y after the darts are placed. Y 16 with Blousing
            ' 1 becomes 15.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            ' Neck and shoulder are copied from the globals only after DrawNecklineFront, so they
            ' match the neckline just drawn.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Front shoulder length. The back routines read gdFShLth to size their own shoulder
            ' and wrist distance, which keeps both halves the same length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Wrist distance from the neck is sleeve length plus cap plus shoulder length, passed
            ' with NeckPt and ShoulderPt.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            ' Half the sleeve hem circumference is the wrist edge. A hem of 12 gives 6, which
            ' LinePt then turns by -gdRAngle away from the shoulder line.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            ' The shoulder point is placed again using TopWristPt, so the notch at gdFShLth from
            ' the neck lies on the line that is actually drawn.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            ' Underarm seam from arm depth past the side waist to the lower wrist point, drawn on
            ' layer 100.
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt,
                                    MidSidePt, 100, colUFront)
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
            ' A detachable sleeve gets its own outline. Otherwise the shoulder line runs straight
            ' to the wrist and the hem or cuff line closes the sleeve.
            If udtStyle.SleeveDetachable = True Then
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt,
                                             ShoulderPt, MidSidePt, FArmDepth)
            Else
                DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                ' SleeveCuff 0 means a hemmed sleeve with a hem allowance. Any other value draws
                ' only the bare wrist line.
                If udtStyle.SleeveCuff = 0 Then
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Else
                    AddLineBP(TopWristPt, BottomWristPt)
                End If
            End If
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Twice the wrist edge is stored. A 6 edge records 12.
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            ' gdFArmLength is measured from the relocated shoulder notch to the arm depth corner.
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            EmpireFrontWaistline()
            ' Label sits 2 past the shoulder X and at Depth + 2. With Depth 7.04 that is Y 9.04.
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = (Depth + 2)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Seam allowances are added only for a positive SeamAll, so a zero setting leaves the
            ' net outline.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True) 'Left front
            End If
            ' A belt is drawn for ULength 2 or a belted front.
            If udtStyle.ULength = 2 Or udtStyle.BeltedFront = True Then
                BeltFront()
            End If
            ' KimonoStyle 2 adds a gusset piece even in this dolman routine.
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If
            If udtStyle.SleeveDetachable = True Then
                ' The detachable sleeve layer 126 is shifted 5 units toward negative X so it does
                ' not overlap the body.
                dpP0.X = -5
                dpP0.Y = 0
                SeparatePieces(126, dpP0)
            End If
        Catch ex As Exception
            ' The method name goes to GeneralError with the exception, and the routine then
            ' returns without finishing the draft.
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the dolman back on layer 104, labeled Back. It has no exception handler. It uses
    ''' gdFShLth from the front so the back shoulder notch and wrist distance match the front's.
    ''' </summary>
    Friend Sub DressDolmanBack()
        GetDressWaistLength(FrontFinLength, BackFinLength)
        ' Quarter chest with ease, for example (36 + 4) / 4 = 10. GetChest is not called here.
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Select Case giGarmentType
            Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select
        Depth = udtMeas.Cb * 0.44
        ' Back arm depth X counts from the body width: gdBodyWidth 20 with BChest 10 gives X -10.
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' With Cf 15, Depth 7.04 and Armdrop 1, the arm depth Y is 6.96.
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Blousing is applied after the dart calculation, as in the front.
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        ' The neckline is drawn with its own layer and color arguments before the explicit switch
        ' to layer 104.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The waist dart points move by the same Blousing amount as BSideWaist.
        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
        WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing

        ' The front shoulder length sets the wrist distance, so with gdFShLth 5 and sleeve 24 both
        ' halves reach 33.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' The notch is placed on the final neck-to-wrist line at the front shoulder length.
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' Positive gdRAngle turns the wrist edge to the side opposite the front's -gdRAngle.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If
        If udtStyle.SleeveDetachable = True Then
            ' Detachable sleeve outline. A cuff adds a placket on layer 127 with the short-back
            ' sleeve color.
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt,
                                        ShoulderLeft, MidSidePt, BArmDepth)
            If udtStyle.SleeveCuff > 0 Then
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
            End If
        Else
            ' One-piece sleeve: shoulder line with placket, then hem or wrist line, and a placket
            ' on layer 104 when a cuff is chosen.
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            If udtStyle.SleeveCuff > 0 Then
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
            End If
        End If
        ' Back arm length is stored from the notch to the back arm depth corner.
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)
        EmpireBackWaistline()
        ' Label X is 3 inside the body width: width 20 gives -17.
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtStyle.ULength = 2 Or udtStyle.BeltedBack = True Then
            BeltBack()
        End If
        If udtStyle.SleeveDetachable = True Then
            ' With SleeveLength 24, the detachable sleeve layer 127 shifts to -68 and the back
            ' layer 104 to -73. Without a detachable sleeve, the back shifts to -60.
            dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
            dpP0.Y = 0
            SeparatePieces(127, dpP0)
            dpP0.X = -(((udtSetting.SleeveLength + 10) * 2) + 5)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
        Else
            dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)
        End If
        ' Records the shift applied last to the back layer so other code can find the piece.
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a princess front split by a line from the shoulder to the upper dart point. The
    ''' center piece goes on layer 100 (Front) and the side piece with the sleeve on layer 102 (Side
    ''' Front). The front side seam length is stored for the matching back.
    ''' </summary>
    Friend Sub DressDolmanShoulderPrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Select Case giGarmentType
                Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - (Depth) - udtSetting.Armdrop
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            HemAllowance = udtSetting.SeamAll
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            ' The empire dart ends that CalcEmpireFrontDarts left in gdpEmpireFRDart and
            ' gdpEmpireFLDart are copied into the shared waist dart fields.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' Style line position is half the shoulder plus udtSetting.ShoulderDartPos. A 5
            ' shoulder with 0.5 gives 3 from the neck.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Both sides of the style line start at one point so each piece owns its own edge.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' The style line to the dart point is drawn once before the layer switch and again on
            ' layer 102, so both pieces carry the seam.
            AddLineBP(ShoulderRight, FUDartPoint)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(ShoulderLeft, FUDartPoint)
            ' Side front shoulder runs from the style line out to the shoulder point.
            AddLineBP(ShoulderLeft, ShoulderPt)

            FilledRectangleMarking(ShoulderPt)
            ' Underarm seam goes to the side front layer 102.
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt,
                                    MidSidePt, 102, colUSFront)

            ' Layer and color are reasserted after the helper call so the next lines go to layer
            ' 102 whatever that call left active.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            If udtStyle.SleeveDetachable = True Then
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt,
                                             ShoulderRight, MidSidePt, FArmDepth)
            Else
                DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                If udtStyle.SleeveCuff = 0 Then
                    DrawHemline(TopWristPt, BottomWristPt)
                    DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Else
                    AddLineBP(TopWristPt, BottomWristPt)
                End If
            End If
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Grainline runs 3 inside the arm depth X, from arm depth Y down to FrontFinLength +
            ' 2.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)
            ' gdFSideseamLength is read by DressDolmanShoulderPrincessBack to move the back arm
            ' depth.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpirePrincessFrontWaistline()
            ' Front label is placed 2 past the style line point.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = (Depth + 2)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtStyle.ULength = 2 Or udtStyle.BeltedFront = True Then
                BeltFront()
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
                AddSeams(102, colUSFront, True)
            End If

            ' Only the side front layer 102 is moved, by the offset GetSeparatePiecesFrontOffset
            ' returns in dpP0.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

            If udtStyle.SleeveDetachable = True Then
                ' The detachable sleeve layer 126 shifts 10 units toward negative X.
                dpP0.X = -10
                dpP0.Y = 0
                SeparatePieces(126, dpP0)
            End If

            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

        Catch ex As Exception
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts the princess back, split at the shoulder into Back on layer 104 and Side Back on
    ''' layer 105. It relies on gdFShLth and gdFSideseamLength stored by
    ''' DressDolmanShoulderPrincessFront.
    ''' </summary>
    Friend Sub DressDolmanShoulderPrincessBack()
        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Select Case giGarmentType
            Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select
        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Depth 7.04 with Armdrop 1 gives Y 4.04 before the side seam adjustment below.
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Arm depth is moved along the side seam to the front side seam length from BSideWaist. A
        ' front seam of 8 puts it 8 from the side waist, so the seams sew together evenly.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
        WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        ' ShoulderRight and ShoulderLeft are located with the same distance, so they coincide.
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderLeft)
        dpP0.X = BUDartPoint.X
        ' Arc from the upper dart point to the style point, with a control point 0.25 off along Y.
        ' It is drawn here on layer 104 and again after the switch to layer 105.
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Notch half the front shoulder length from the style point toward the wrist. A 5 shoulder
        ' gives 2.5.
        Locate(ShoulderRight, TopWristPt, gdFShLth / 2, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)
        ' Grainline 4 units left of the arm depth global, from 2 below its Y down to BackFinLength
        ' + 2.
        dpP0.X = gdpBArmDepth.X - 4
        dpP0.Y = gdpBArmDepth.Y + 2
        dpP1.X = gdpBArmDepth.X - 4
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)
        ' Underarm seam goes to the side back layer 105.
        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt,
                               MidSidePt, 105, colUSBack)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        If udtStyle.SleeveDetachable = True Then
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt,
                                        ShoulderLeft, MidSidePt, BArmDepth)
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            If udtStyle.SleeveCuff > 0 Then
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, colSleeveShortBack)
            End If
        Else
            DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
            gActiveCAD.SetLayer(-1, 105)
            gActiveCAD.SetColor(-1, colUSBack)
            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            If udtStyle.SleeveCuff > 0 Then
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, colUSBack)
            End If
        End If
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        EmpirePrincessBackWaistline()
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
            AddSeams(105, colUSBack, True)
        End If
        If udtStyle.ULength = 2 Or udtStyle.BeltedBack = True Then
            BeltBack()
        End If
        If udtStyle.SleeveDetachable = True Then
            ' With SleeveLength 24, a detachable sleeve shifts to -70 and the side back to -77.
            ' Without it, the side back goes to -72.
            dpP0.X = -(10 + ((udtSetting.SleeveLength + 6) * 2))
            dpP0.Y = 0
            SeparatePieces(127, dpP0)
        Else
            dpP0.X = -(5 + ((udtSetting.SleeveLength + 6) * 2))
        End If
        ' The side back moves 7 past the sleeve offset and the back moves 9 further, and both
        ' positions are recorded.
        dpP0.X = dpP0.X - 7
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 9
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a kimono front on layer 100 with the sleeve line turned 4 degrees from the shoulder
    ''' line. KimonoStyle 1 gives a curved French underarm, and 2 gives a gusset corner with
    ''' notches. The pieces are not shifted apart here.
    ''' </summary>
    Friend Sub DressKimonoFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Select Case giGarmentType
                Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - (Depth) - udtSetting.Armdrop
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            HemAllowance = udtSetting.SeamAll
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            ' Four degrees is about 0.0698 radians.
            dAngle = DEG2RAD(4)
            ' Wrist is placed again with a fixed 6 in place of the cap height. Sleeve 24 and
            ' shoulder 5 give 35 from the neck, turned by -dAngle.
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            ' The shoulder and sleeve top are one straight edge from the neck to the wrist.
            AddLineBP(NeckPt, TopWristPt)
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)
            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                ' The kimono hem allowance also takes the shoulder point.
                DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            ' Underarm shape by style: 1 French curve, 2 gusset. Any other value draws no underarm
            ' here.
            Select Case udtStyle.KimonoStyle
                Case 1  'French Style
                    ' With a side seam of 8, P0 and P1 sit 4 from arm depth on the side seam and
                    ' the sleeve seam. P2 is their midpoint pulled halfway toward arm depth, so
                    ' arc P0–P2–P1 rounds the corner.
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)
                    If udtStyle.WaistFit = 3 Then
                        gdpFSideWaist.X = P0.X
                        gdpFSideWaist.X = FSideWaist.X
                    End If
                    ' Straight side seam from the waist up to the start of the curve, with notches
                    ' at both curve ends.
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)
                Case 2  'Gusset
                    ' Gusset corner: the sleeve and side seams meet at arm depth. A rectangle
                    ' marks SeamAll along the sleeve seam and a diamond marks SeamAll along the
                    ' side seam.
                    AddLineBP(BottomWristPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)

                    If udtStyle.WaistFit = 3 Then
                        gdpFSideWaist.X = FArmDepth.X
                        gdpFSideWaist.X = FSideWaist.X
                    End If
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    ' P0 and P1 sit 3 from the corner and P2 is their midpoint. The distance
                    ' handed to Locate is P2's own distance from the corner plus 3, and the
                    ' marking runs from the corner to the result.
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            ' The waistline, label, seams and belt follow the same rules as the dolman front.
            EmpireFrontWaistline()
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = (Depth + 2)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True) 'Left front
            End If
            If udtStyle.ULength = 2 Or udtStyle.BeltedFront = True Then
                BeltFront()
            End If
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If
        Catch ex As Exception
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a kimono back on layer 104 with a 3 degree sleeve line turn. The underarm follows
    ''' KimonoStyle, and the wrist gets a placket or cuff markings chosen by the style text and cuff
    ''' number.
    ''' </summary>
    Friend Sub DressKimonoBack()
        Dim cuff1, cuff0, cuff2, cuff00 As Point2d
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Select Case giGarmentType
            Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select
        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)

        ' Three degrees, applied with positive sign, is the mirror of the front's -4 degree turn.
        dAngle = DEG2RAD(3)

        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        AddLineBP(NeckPt, TopWristPt)

        ' The notch is placed on the turned neck-to-wrist line at the front shoulder length.
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If
        Select Case udtStyle.KimonoStyle
            Case 1  'French Style
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)
                If udtStyle.WaistFit = 3 Then
                    gdpBSideWaist.X = P0.X
                    gdpBSideWaist.X = BSideWaist.X
                End If
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)
            Case 2  'Gusset
                AddLineBP(BottomWristPt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    gdpBSideWaist.X = BArmDepth.X
                    gdpBSideWaist.X = BSideWaist.X
                End If
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select
        ' Placket points along the wrist edge from the bottom. An edge of 6 puts cuff1 at 1.5 and
        ' cuff2 at 1.0, with cuff0 and cuff00 at 1 and 1.5 past cuff1 toward the top.
        Dim SleevePlacketLength As Double = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4), cuff1)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4) - 0.5, cuff2)
        Locate(cuff1, TopWristPt, 1, cuff0)
        Locate(cuff1, TopWristPt, 1.5, cuff00)
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim w As Double
                ' The tailored placket length is 6.5 when ProgramFlag is 1 and 4.5 otherwise. It
                ' is turned by gdRAngle off the wrist edge.
                Select Case udtGlobal.ProgramFlag
                    Case 1
                        w = 6.5
                    Case Else
                        w = 4.5
                End Select
                Locate(cuff1, TopWristPt, w, cuff0)
                LinePt(cuff1, cuff0, w, gdRAngle, cuff0)
                DrawDartLeg(cuff1, cuff0)
            ' Bias bound: a 3-unit slit at right angles, with legs from its end to points 0.125 on
            ' each side of cuff1. These form a narrow wedge with an ease mark on one side.
            Case "Bias Bound"
                Locate(cuff1, TopWristPt, 3, cuff0)
                LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)
                FilledEaseCircleMarking(cuff2)

                Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)

                DrawDartLeg(cuff1, cuff0)
            ' Without a named placket, markings depend on the cuff number and only a positive
            ' SleeveCuff draws anything.
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff

                        ' These cuff numbers draw nothing at the wrist here.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18 'flat placket
                        ' Cuff 2 gets the same 3-unit slit and 0.125 wedge as the bias bound
                        ' placket.
                        Case 2 'Standard Plain Cuff fold on back with hem, split, circle, square
                            Locate(cuff1, TopWristPt, 3, cuff0)
                            LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                            Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)
                            FilledEaseCircleMarking(cuff2)

                            Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)

                            DrawDartLeg(cuff1, cuff0)
                        ' Any other cuff number gets ease markings at all four placket points.
                        Case Else
                            FilledEaseCircleMarking(cuff1)
                            EaseCircleMarking(cuff0)
                            EaseRectangleMarking(cuff2)
                            EaseRectangleMarking(cuff00)
                    End Select
                End If
        End Select

        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtStyle.ULength = 2 Or udtStyle.BeltedBack = True Then
            BeltBack()
        End If
        ' The back shifts by twice sleeve length plus 6: 24 gives -60, recorded in gdBackXOffset.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a kimono princess front. The shoulder style line starts at half the shoulder plus
    ''' ShoulderDartPos and runs to the upper dart point. Front goes on layer 100, and Side Front
    ''' with the whole sleeve goes on layer 102.
    ''' </summary>
    Friend Sub DressKimonoShoulderPrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Select Case giGarmentType
                Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - (Depth) - udtSetting.Armdrop
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            HemAllowance = udtSetting.SeamAll
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)

            dAngle = DEG2RAD(4)

            ' Wrist is placed again at sleeve + 6 + shoulder from the neck, turned -4 degrees as
            ' in the plain kimono front.
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Neck-to-style-line shoulder and style line are drawn before switching to layer 102.
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderLeft, FUDartPoint)
            AddLineBP(ShoulderLeft, ShoulderPt)
            ' The side front shoulder continues from the shoulder point straight to the wrist.
            AddLineBP(ShoulderPt, TopWristPt)

            FilledRectangleMarking(ShoulderPt)
            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            Select Case udtStyle.KimonoStyle
                Case 1  'French Style
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)
                    If udtStyle.WaistFit = 3 Then
                        ' WaistFit 3 makes the side seam straight below arm depth by giving the
                        ' side waist the arm depth X. This also changes the side seam length
                        ' stored below.
                        FSideWaist.X = FArmDepth.X
                    End If
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)
                Case 2  'Gusset
                    AddLineBP(BottomWristPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)
            ' Stored after any WaistFit change so the back side seam is sized to the drawn front
            ' seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            EmpirePrincessFrontWaistline()
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = (Depth + 2)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True) 'Center front
                AddSeams(102, colUSFront, True)
            End If
            If udtStyle.ULength = 2 Or udtStyle.BeltedFront = True Then
                BeltFront()
            End If
            ' Only the side front layer 102 is moved.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If
        Catch ex As Exception
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a kimono princess back: Back on layer 104 and Side Back on layer 105, split at
    ''' MidShlth on the shoulder. Back arm depth is set from the front side seam length, and the
    ''' same placket and cuff markings as DressKimonoBack are added.
    ''' </summary>
    Friend Sub DressKimonoShoulderPrincessBack()
        Dim cuff1, cuff0, cuff2, cuff00 As Point2d
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetDressWaistLength(FrontFinLength, BackFinLength)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Select Case giGarmentType
            Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Back arm depth is moved so the side seam matches the stored front side seam length.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' The waist dart points move by the same Blousing amount as BSideWaist.
        WaistLeftDart.Y = WaistLeftDart.Y - udtSetting.Blousing
        WaistRightDart.Y = WaistRightDart.Y - udtSetting.Blousing
        WaistDartCenter.Y = WaistDartCenter.Y - udtSetting.Blousing

        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)

        dAngle = DEG2RAD(3)

        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
        ' With a 5 shoulder and ShoulderDartPos 0.5, MidShlth sits 3 from the neck.
        Locate(NeckPt, ShoulderPt, LegLength, MidShlth)
        AddLineBP(NeckPt, MidShlth)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        ' Style arc from the upper dart point to MidShlth, drawn on layer 104 here and again on
        ' layer 105 further down.
        AddArcBP(BUDartPoint, dpP0, MidShlth)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(MidShlth, TopWristPt)
        ' Notch half the front shoulder length from MidShlth toward the wrist.
        Locate(MidShlth, TopWristPt, gdFShLth / 2, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If

        Select Case udtStyle.KimonoStyle
            Case 1  'French Style
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)
            Case 2  'Gusset
                AddLineBP(BottomWristPt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select

        ' Placket geometry is the same as in DressKimonoBack. An edge of 6 puts cuff1 1.5 from the
        ' bottom.
        Dim SleevePlacketLength As Double = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4), cuff1)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4) - 0.5, cuff2)
        Locate(cuff1, TopWristPt, 1, cuff0)
        Locate(cuff1, TopWristPt, 1.5, cuff00)

        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim w As Double
                Select Case udtGlobal.ProgramFlag
                    Case 1
                        w = 6.5
                    Case Else
                        w = 4.5
                End Select
                Locate(cuff1, TopWristPt, w, cuff0)
                LinePt(cuff1, cuff0, w, gdRAngle, cuff0)
                DrawDartLeg(cuff1, cuff0)
            Case "Bias Bound"
                Locate(cuff1, TopWristPt, 3, cuff0)
                LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)
                FilledEaseCircleMarking(cuff2)

                Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)

                DrawDartLeg(cuff1, cuff0)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff

                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18 'flat placket
                        Case 2 'Standard Plain Cuff fold on back with hem, split, circle, square
                            Locate(cuff1, TopWristPt, 3, cuff0)
                            LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                            Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)
                            FilledEaseCircleMarking(cuff2)

                            Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)

                            DrawDartLeg(cuff1, cuff0)
                        Case Else
                            FilledEaseCircleMarking(cuff1)
                            EaseCircleMarking(cuff0)
                            EaseRectangleMarking(cuff2)
                            EaseRectangleMarking(cuff00)
                    End Select
                End If
        End Select

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, MidShlth)

        ' Grainline 4 units left of the back arm depth, down to BackFinLength + 2.
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y + 2
        dpP1.X = BArmDepth.X - 4
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)

        EmpirePrincessBackWaistline()
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
            AddSeams(105, colUSBack, True)
        End If
        If udtStyle.ULength = 2 Or udtStyle.BeltedBack = True Then
            BeltBack()
        End If
        ' With SleeveLength 24 the back shifts to -63 and the side back to -60. Both offsets are
        ' recorded.
        dpP0.X = -(3 + ((udtSetting.SleeveLength + 6) * 2))
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a yoked dolman front: a yoke on layer 131 across the shoulders and sleeve top, and
    ''' the lower front on layer 100 below the yoke seam. The yoke seam depth follows
    ''' udtStyle.YokeStyle, and the underarm follows KimonoStyle.
    ''' </summary>
    Friend Sub DressYokedDolmanFront()
        Try
            ' FExtension is later passed to DrawAlternateCenterFront.
            GetExtensions(FExtension, BExtension)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Select Case giGarmentType
                Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - (Depth) - udtSetting.Armdrop
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ' Giving the shoulder the neck's Y makes the neck-to-wrist line level. Neck X -3 and
            ' shoulder X -8 give a shoulder length of 5.
            ShoulderPt.Y = gdpFNeckPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            Dim YokePt As Point2d
            ' YokePt sits half the front side seam from arm depth toward the lower wrist. A seam
            ' of 8 puts it 4 along.
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, YokePt)
            Dim YokeMidPt As Point2d
            ' The yoke seam meets center front at X 0.
            YokeMidPt.X = 0
            Select Case udtStyle.YokeStyle
                Case 4, 1   'Standing collar or "Dickey"
                    ' Styles 1 and 4 put the yoke seam 1.5 past YokePt on Y. Styles 2 and 3 also
                    ' subtract FYokeDepth, so YokePt Y 5 with depth 2 gives 4.5.
                    YokeMidPt.Y = YokePt.Y + 1.5
                Case 2, 3   'Kimono or Kimono with standing collar
                    YokeMidPt.Y = YokePt.Y + 1.5 - udtSetting.FYokeDepth
            End Select

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' The yoke neckline is drawn down to the yoke seam Y.
            DrawYokeFrontNeckline(YokeMidPt.Y)
            AddLineBP(NeckPt, TopWristPt)

            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)

            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            AddLineBP(BottomWristPt, YokePt)
            FilledCircleMarking(YokePt)
            ' Curve from the yoke seam at the shoulder X down to YokePt, with a control point 0.25
            ' off in X. It is drawn on the yoke layer here and again on layer 100 so both pieces
            ' carry it.
            dpP0.X = ShoulderPt.X
            dpP0.Y = YokePt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            AddArcBP(dpP0, dpP1, YokePt)
            ' Yoke seam to center front: straight for styles 1, 3 and 4, and an arc with the
            ' control point 0.25 the other way for style 2.
            Select Case udtStyle.YokeStyle
                Case 4, 1, 3  'Standing collar Or "Dickey"
                    AddLineBP(dpP0, YokeMidPt)
                Case 2  'Kimono
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    AddArcBP(dpP0, dpP1, YokeMidPt)
            End Select

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The center front is drawn from the yoke seam with the extension and hem allowance on
            ' the body layer.
            DrawAlternateCenterFront(YokeMidPt, FrontFinLength,
                                     FExtension, HemAllowance,
                                     100, colUFront)
            dpP0.X = ShoulderPt.X
            dpP0.Y = YokePt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            AddArcBP(dpP0, dpP1, YokePt)
            Select Case udtStyle.YokeStyle
                Case 1, 3, 4  'Standing collar Or "Dickey"
                    AddLineBP(dpP0, YokeMidPt)
                    ' Style 4 adds a circle mark 0.5 inside center front on the yoke seam.
                    If udtStyle.YokeStyle = 4 Then
                        dpP0.X = YokeMidPt.X - 0.5
                        dpP0.Y = YokeMidPt.Y
                        CircleMarking(dpP0)
                    End If
                Case 2  'Kimono
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    AddArcBP(dpP0, dpP1, YokeMidPt)
            End Select
            Select Case udtStyle.KimonoStyle
                ' The French curve ends at YokePt, not at a point on the sleeve seam as in the
                ' kimono routines.
                Case 1 'French style
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    LocateMid(P0, YokePt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, YokePt)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(YokePt)
                Case 2
                    AddLineBP(YokePt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            EmpireFrontWaistline()
            ' Front label sits 2 less than the yoke seam Y and the yoke label 4 more.
            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = YokeMidPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = YokeMidPt.Y + 4
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
                AddSeams(131, colYFront, True)
            End If
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If
            dpP0.X = 0
            ' The yoke layer 131 is shifted 4 units in Y only.
            dpP0.Y = 4
            SeparatePieces(131, dpP0)
        Catch ex As Exception
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a yoked dolman back: Yoke Back on layer 132 and Back on layer 104. Its yoke point is
    ''' sized with the front's FArmDepth and FSideWaist, so DressYokedDolmanFront has to run first.
    ''' </summary>
    Friend Sub DressYokedDolmanBack()
        Dim cuff1, cuff0, cuff2, cuff00 As Point2d
        GetDressWaistLength(FrontFinLength, BackFinLength)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Select Case giGarmentType
            Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)

        ' With Cf 15, Depth 7.04 and Armdrop 1, the back arm depth Y is 6.96.
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ' The level shoulder line is set as in the yoked front, and the wrist distance uses the
        ' front shoulder length gdFShLth.
        ShoulderPt.Y = gdpBNeckPt.Y
        ' The side waist starts at Y -Blousing and is then moved to BackFinLength, measured toward
        ' BArmDepth.
        BSideWaist.Y = -udtSetting.Blousing
        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        Dim YokePt As Point2d
        ' The yoke point uses the front's arm depth and side seam half, so the yoke seam sits at
        ' the same height as the front's.
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        Locate(FArmDepth, BottomWristPt, LegLength / 2, YokePt)
        Dim YokeMidPt As Point2d
        ' The yoke seam meets center back at -gdBodyWidth. Styles 2 and 3 subtract BYokeDepth from
        ' the 1.5 offset.
        YokeMidPt.X = -gdBodyWidth
        Select Case udtStyle.YokeStyle
            Case 4, 1   'Standing collar or "Dickey"
                YokeMidPt.Y = YokePt.Y + 1.5
            Case 2, 3   'Kimono or Kimono with standing collar
                YokeMidPt.Y = YokePt.Y + 1.5 - udtSetting.BYokeDepth
        End Select

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        DrawYokeBackNeckline(YokeMidPt.Y)
        AddLineBP(NeckPt, TopWristPt)
        FilledRectangleMarking(ShoulderPt)
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If
        AddLineBP(BottomWristPt, YokePt)
        FilledCircleMarking(YokePt)
        dpP0.X = ShoulderPt.X
        dpP0.Y = YokePt.Y + 1.5
        ' The control point is 0.25 to the positive side, mirroring the front's -0.25.
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, YokePt)
        Select Case udtStyle.YokeStyle
            Case 4, 1, 3  'Standing collar Or "Dickey"
                AddLineBP(dpP0, YokeMidPt)
            Case 2  'Kimono
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, YokeMidPt)
        End Select
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(YokeMidPt, BackFinLength,
                                HemAllowance, BExtension,
                                104, colUBack)

        ' The same yoke edge curve is drawn again on layer 104 so the back carries it too.
        dpP0.X = ShoulderPt.X
        dpP0.Y = YokePt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, YokePt)
        Select Case udtStyle.YokeStyle
            Case 4, 1, 3 'Standing collar Or "Dickey"
                AddLineBP(dpP0, YokeMidPt)
            Case 2  'Kimono
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, YokeMidPt)
        End Select

        Select Case udtStyle.KimonoStyle
            Case 1 'French style
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                LocateMid(P0, YokePt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, YokePt)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(YokePt)
            Case 2
                AddLineBP(YokePt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select

        ' Placket geometry is the same as in the kimono backs. An edge of 6 puts cuff1 1.5 from
        ' the bottom.
        Dim SleevePlacketLength As Double = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4), cuff1)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4) - 0.5, cuff2)
        Locate(cuff1, TopWristPt, 1, cuff0)
        Locate(cuff1, TopWristPt, 1.5, cuff00)
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim w As Double
                Select Case udtGlobal.ProgramFlag
                    Case 1
                        w = 6.5
                    Case Else
                        w = 4.5
                End Select
                Locate(cuff1, TopWristPt, w, cuff0)
                LinePt(cuff1, cuff0, w, gdRAngle, cuff0)
                DrawDartLeg(cuff1, cuff0)
            Case "Bias Bound"
                Locate(cuff1, TopWristPt, 3, cuff0)
                LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)
                FilledEaseCircleMarking(cuff2)

                Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)

                DrawDartLeg(cuff1, cuff0)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff

                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18 'flat placket
                        Case 2 'Standard Plain Cuff fold on back with hem, split, circle, square
                            Locate(cuff1, TopWristPt, 3, cuff0)
                            LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                            Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)
                            FilledEaseCircleMarking(cuff2)

                            Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)

                            DrawDartLeg(cuff1, cuff0)
                        Case Else
                            FilledEaseCircleMarking(cuff1)
                            EaseCircleMarking(cuff0)
                            EaseRectangleMarking(cuff2)
                            EaseRectangleMarking(cuff00)
                    End Select
                End If
        End Select

        EmpireBackWaistline()
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = YokeMidPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = YokeMidPt.Y + 4
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
            AddSeams(132, colYBack, True)
        End If

        ' Back and yoke back both shift to -60 for sleeve 24, and the yoke also shifts 4 in Y.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        SeparatePieces(132, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Drafts a yoked princess front. The yoke goes on layer 131, and below it a style line at the
    ''' upper dart point X splits Front (layer 100) from Side Front (layer 102). The yoke seam
    ''' always sits 1.5 past YokePt.
    ''' </summary>
    Friend Sub DressYokedDolmanPrincessFront()
        Try
            GetExtensions(FExtension, BExtension)
            GetDressWaistLength(FrontFinLength, BackFinLength)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Select Case giGarmentType
                Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                    dSleeveCapHeight = 2
                Case Else
                    dSleeveCapHeight = 4
            End Select
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFNeckPt.Y
            HemAllowance = udtSetting.SeamAll
            ' The empire dart ends are copied from the globals after the dart calculation, and the
            ' style lines below end at them.
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            Dim YokePt As Point2d
            LegLength = LINELENGTH(FArmDepth, FSideWaist)
            Locate(FArmDepth, BottomWristPt, LegLength / 2, YokePt)
            Dim YokeMidPt As Point2d
            YokeMidPt.X = 0
            YokeMidPt.Y = YokePt.Y + 1.5

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            DrawYokeFrontNeckline(YokeMidPt.Y)
            AddLineBP(NeckPt, TopWristPt)
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledRectangleMarking(ShoulderPt)

            If udtStyle.SleeveCuff = 0 Then
                DrawHemline(TopWristPt, BottomWristPt)
                DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            gdFinWrist = (LINELENGTH(TopWristPt, BottomWristPt) * 2)
            AddLineBP(BottomWristPt, YokePt)
            FilledCircleMarking(YokePt)
            dpP0.X = ShoulderPt.X
            dpP0.Y = YokePt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            AddArcBP(dpP0, dpP1, YokePt)
            AddLineBP(dpP0, YokeMidPt)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(YokeMidPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            ' Both style line ends sit on the yoke seam at the dart point X, so each piece can
            ' draw its own edge.
            ShoulderRight.X = FUDartPoint.X
            ShoulderRight.Y = YokeMidPt.Y
            ShoulderLeft.X = FUDartPoint.X
            ShoulderLeft.Y = YokeMidPt.Y
            ' Front piece: yoke seam to center front, style line down to the dart point and on to
            ' the right waist dart.
            AddLineBP(ShoulderRight, YokeMidPt)
            If udtStyle.YokeStyle = 4 Then
                dpP0.X = YokeMidPt.X - 0.5
                dpP0.Y = YokeMidPt.Y
                CircleMarking(dpP0)
            End If
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            ' Side front: matching style line to the dart point and the left waist dart.
            AddLineBP(ShoulderLeft, FUDartPoint)
            AddLineBP(WaistLeftDart, FUDartPoint)

            ' The yoke edge curve is drawn again on layer 102, and the side front yoke seam runs
            ' from it to the style line.
            dpP0.X = ShoulderPt.X
            dpP0.Y = YokePt.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            AddArcBP(dpP0, dpP1, YokePt)
            AddLineBP(dpP0, ShoulderLeft)

            Select Case udtStyle.KimonoStyle
                Case 1 'French style
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    LocateMid(P0, YokePt, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength / 2, P2)
                    AddArcBP(P0, P2, YokePt)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If
                    AddLineBP(FSideWaist, P0)
                    FilledCircleMarking(P0)
                    FilledCircleMarking(YokePt)
                Case 2
                    AddLineBP(YokePt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)
                    If udtStyle.WaistFit = 3 Then
                        FSideWaist.X = FArmDepth.X
                    End If
                    AddLineBP(FSideWaist, FArmDepth)
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0)
                    CircleMarking(P0)
            End Select

            ' Stored for DressYokedDolmanPrincessBack to size its back side seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' Grainline 2 left of the dart point, from 2 before the yoke seam to FrontFinLength +
            ' 2.
            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = ShoulderRight.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            EmpirePrincessFrontWaistline()
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = YokeMidPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderLeft.X - 3
            dpP0.Y = YokeMidPt.Y - 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = YokeMidPt.Y + 4
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
                AddSeams(102, colUSFront, True)
                AddSeams(131, colYFront, True)
            End If
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If
            ' The side front moves by the offset returned in dpP0. The yoke moves by the same X
            ' with Y set to 4.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            dpP0.Y = 4
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            Dim msg As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(msg, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Drafts a yoked princess back: Yoke Back on layer 132, and Back (104) and Side Back (105)
    ''' split at the upper dart point X. It reads gdFShLth, gdFSideseamLength, FArmDepth and
    ''' FSideWaist from DressYokedDolmanPrincessFront.
    ''' </summary>
    Friend Sub DressYokedDolmanPrincessBack()
        Dim cuff1, cuff0, cuff2, cuff00 As Point2d
        GetDressWaistLength(FrontFinLength, BackFinLength)
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Dim YokePt As Point2d
        Dim YokeMidPt As Point2d
        Select Case giGarmentType
            Case GarmentType.WesternWedding, GarmentType.BustleUnderskirt
                dSleeveCapHeight = 2
            Case Else
                dSleeveCapHeight = 4
        End Select

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)

        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Back arm depth is moved to the front side seam length from the side waist before
        ' blousing shifts the waist.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBNeckPt.Y
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        ' The yoke point uses the front's arm depth and side seam half, matching the front yoke
        ' seam height.
        LegLength = LINELENGTH(FArmDepth, FSideWaist)
        Locate(FArmDepth, BottomWristPt, LegLength / 2, YokePt)
        YokeMidPt.X = -gdBodyWidth
        YokeMidPt.Y = YokePt.Y + 1.5
        ' Both style line ends sit on the yoke seam at the back dart point X.
        ShoulderLeft.X = BUDartPoint.X
        ShoulderLeft.Y = YokeMidPt.Y
        ShoulderRight.X = BUDartPoint.X
        ShoulderRight.Y = YokeMidPt.Y

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        DrawYokeBackNeckline(YokeMidPt.Y)

        AddLineBP(NeckPt, TopWristPt)
        FilledRectangleMarking(ShoulderPt)
        If udtStyle.SleeveCuff = 0 Then
            DrawHemline(TopWristPt, BottomWristPt)
            DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If
        AddLineBP(BottomWristPt, YokePt)
        dpP0.X = ShoulderPt.X
        dpP0.Y = YokePt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, YokePt)
        AddLineBP(dpP0, YokeMidPt)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(YokeMidPt, BackFinLength, HemAllowance,
                                BExtension, 104, colUBack)

        ' Back piece: yoke seam to center back, then a line and a 0.25-offset arc down to the dart
        ' point.
        AddLineBP(ShoulderLeft, YokeMidPt)

        AddLineBP(BUDartPoint, ShoulderLeft)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Side back: the yoke edge curve is drawn again on layer 105, with the yoke seam to the
        ' style line and its line and arc to the dart point.
        dpP0.X = ShoulderPt.X
        dpP0.Y = YokePt.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        AddArcBP(dpP0, dpP1, YokePt)

        AddLineBP(ShoulderRight, dpP0)
        AddLineBP(BUDartPoint, ShoulderRight)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        ' Grainline 2 past the dart point X, from 2 before the yoke seam down to BackFinLength +
        ' 2.
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)

        Select Case udtStyle.KimonoStyle
            Case 1 'French style
                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                LocateMid(P0, YokePt, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength / 2, P2)
                AddArcBP(P0, P2, YokePt)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, P0)
                FilledCircleMarking(P0)
                FilledCircleMarking(YokePt)
            Case 2
                AddLineBP(YokePt, BArmDepth)
                Locate(BArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                RectangleMarking(dpP0)
                If udtStyle.WaistFit = 3 Then
                    BSideWaist.X = BArmDepth.X
                End If
                AddLineBP(BSideWaist, BArmDepth)
                Locate(BArmDepth, BSideWaist, udtSetting.SeamAll, dpP0)
                DrawDiamondMarking(dpP0)
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0)
                CircleMarking(P0)
        End Select
        Dim SleevePlacketLength As Double = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4), cuff1)
        Locate(BottomWristPt, TopWristPt, (SleevePlacketLength / 4) - 0.5, cuff2)
        Locate(cuff1, TopWristPt, 1, cuff0)
        Locate(cuff1, TopWristPt, 1.5, cuff00)
        Select Case udtStyleText.SleevePlacket

            Case "Bias Bound"
                Locate(cuff1, TopWristPt, 3, cuff0)
                LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)
                FilledEaseCircleMarking(cuff2)

                Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                DrawDartLeg(cuff0, cuff2)

                DrawDartLeg(cuff1, cuff0)
            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff

                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18 'flat placket
                        Case 2 'Standard Plain Cuff fold on back with hem, split, circle, square
                            Locate(cuff1, TopWristPt, 3, cuff0)
                            LinePt(cuff1, cuff0, 3, gdRAngle, cuff0)

                            Locate(cuff1, BottomWristPt, 0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)
                            FilledEaseCircleMarking(cuff2)

                            Locate(cuff1, BottomWristPt, -0.125, cuff2) '1/8 ease
                            DrawDartLeg(cuff0, cuff2)

                            DrawDartLeg(cuff1, cuff0)
                        Case Else
                            FilledEaseCircleMarking(cuff1)
                            EaseCircleMarking(cuff0)
                            EaseRectangleMarking(cuff2)
                            EaseRectangleMarking(cuff00)
                    End Select
                End If
        End Select

        EmpirePrincessBackWaistline()
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = YokeMidPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = YokeMidPt.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = YokeMidPt.Y + 4
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
            AddSeams(105, colUSBack, True)
            AddSeams(132, colYBack, True)
        End If

        ' For sleeve 24 the back shifts to -60, the side back to -48 and the yoke back to -60 with
        ' Y 4. The recorded back offset is -60.
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -(udtSetting.SleeveLength * 2)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        SeparatePieces(132, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
End Module
