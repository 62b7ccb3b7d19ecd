''' <summary>
''' Drafts dolman sheath bodice pattern pieces into the active CAD drawing, with the sleeve cut in
''' one with the torso. There are plain, shoulder-princess, yoked and yoked-princess fronts and
''' backs, plus helpers for a detachable short sleeve, the wrist placket, the underarm seam and the
''' sleeve hem allowance. Each drafting routine reads udtMeas, udtSetting and udtStyle, fills the
''' module's private point fields, then draws lines, arcs and markings on numbered layers before
''' adding seam allowances and offsetting pieces with SeparatePieces. The helpers read and overwrite
''' the same private fields (P0, P1, P2, dpP0, dpP1, LegLength, MidSidePt, ShortTopPt,
''' ShortBottomPt), so a caller cannot rely on those values after calling one. The back routines
''' read gdFShLth without setting it, so they use the shoulder length that a front routine, or other
''' code, last stored; results such as gdFinWrist, gdFArmLength, gdBArmLength, gdBackXOffset and
''' gdSideBackXOffset are written to modLIBGlobals for other code.
''' </summary>
Friend Module modSheathDolmanStyles

#Region "Declarations"

    ''' <summary>
    ''' Extra length added to the overarm line beyond SleeveLength and the shoulder length. Every
    ''' drafting routine sets it before reading it: 2 for garment types 13 and 14, 4 for all others.
    ''' </summary>
    Private dSleeveCapHeight As Double
    'Shared Variables
    Private ShortTopPt As modStructures.Point2d
    ''' <summary>
    ''' End points of the short-sleeve hem line computed by the convertible sleeve helpers.
    ''' ShortTopPt lies on the overarm line; ShortBottomPt is turned off it, then may be moved onto
    ''' the underarm seam by FindInt.
    ''' </summary>
    Private ShortBottomPt As modStructures.Point2d
    ''' <summary>
    ''' Underarm seam point returned ByRef by DolmanUnderarmSeamFront and DolmanUnderarmSeamBack,
    ''' then passed to the hem allowance and convertible sleeve helpers. It keeps its previous value
    ''' when KimonoStyle is neither 1 nor 2, because neither helper assigns it then.
    ''' </summary>
    Private MidSidePt As modStructures.Point2d
    Private BLDartPoint As modStructures.Point2d
    Private FLDartPoint As modStructures.Point2d
    Private BUDartPoint As modStructures.Point2d
    ''' <summary>
    ''' Back underarm corner: X is -(gdBodyWidth - BChest) and Y is the arm depth less 2 and less
    ''' Armdrop.
    ''' </summary>
    Private BArmDepth As modStructures.Point2d
    ''' <summary>
    ''' Center-front and center-back extensions. GetExtensions fills them only in the two yoked back
    ''' routines; the yoked fronts pass FExtension on without setting it, so they use whatever was
    ''' stored last.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Front underarm corner at X = -FChest. The yoked back routines also read this front value,
    ''' together with FSideWaist, to size their pShoulderTemp.
    ''' </summary>
    Private FArmDepth As modStructures.Point2d
    ''' <summary>
    ''' Where the princess seam meets the shoulder or yoke line. The princess routines set both to
    ''' the same point and draw one on each piece's layer, so each piece gets its own seam end.
    ''' </summary>
    Private ShoulderLeft As modStructures.Point2d
    Private ShoulderRight As modStructures.Point2d
    ''' <summary>
    ''' Copies of the neck and shoulder points that the neckline code leaves in modLIBGlobals.
    ''' ShoulderPt is later moved onto the overarm line at gdFShLth from the neck.
    ''' </summary>
    Private NeckPt As modStructures.Point2d
    Private ShoulderPt As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private WaistLeftDart As modStructures.Point2d
    Private WaistRightDart As modStructures.Point2d
    ''' <summary>
    ''' Ends of the sleeve wrist line. TopWristPt lies on the extended shoulder line; BottomWristPt
    ''' lies half the sleeve hem circumference from it, turned off the overarm line by gdRAngle.
    ''' </summary>
    Private TopWristPt As modStructures.Point2d
    Private BottomWristPt As modStructures.Point2d
    Private BHip As Double
    Private BWDart As Double
    Private BChest As Double
    ''' <summary>
    ''' Filled together with the four finished lengths by GetSkirtFinLength at the start of each
    ''' drafting routine. FrontFinLength and BackFinLength also fix where the grainlines end, at 2
    ''' past the finished length.
    ''' </summary>
    Private HemAllowance As Double
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    ''' <summary>
    ''' Scratch points reused for arc middle points, label positions, grainline ends and the offsets
    ''' passed to SeparatePieces. Every use assigns both coordinates it needs first.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private FChest As Double
    Private FWDart As Double
    ''' <summary>
    ''' Arm depth before the 2 and Armdrop are taken off. It is two thirds of Cf in the plain and
    ''' shoulder-princess drafts and 0.44 of Cb in the yoked drafts; the princess routines also
    ''' place labels at Depth + 2.
    ''' </summary>
    Private Depth As Double
    Private FHip As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Scratch points written by the drafting routines and by every helper here (the underarm, hem
    ''' allowance and convertible helpers). Their values do not survive a helper call.
    ''' </summary>
    Private P0 As modStructures.Point2d
    Private P1 As modStructures.Point2d
    Private P2 As modStructures.Point2d
    ''' <summary>
    ''' Scratch length reused for side seam, shoulder and arm distances; each step that reads it
    ''' sets it just before.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Upper dart point for the front, filled by GetFrontDartPoint; BUDartPoint is its back
    ''' counterpart from GetBackDartPoint. The princess routines run their seams from these points
    ''' to the waist dart legs on Y = 0.
    ''' </summary>
    Private FUDartPoint As modStructures.Point2d
#End Region

#Region "Front and Back Dolman"

    ''' <summary>
    ''' Drafts the plain dolman front on layer 100. The order is: arm depth, neckline, an overarm
    ''' line from the neck past the shoulder to the wrist, the wrist line, the underarm seam,
    ''' optional waist darts, and then either a detachable short sleeve or the one-piece sleeve
    ''' finish. It then records shoulder, wrist and arm lengths in modLIBGlobals, adds the skirt,
    ''' label and seams, and a gusset for KimonoStyle 2. Any exception is handed to GeneralError
    ''' with the method name, so drawing stops at the failing step and the caller continues.
    ''' </summary>
    Friend Sub SheathDolmanFront()
        Dim iButtonWidth As Double = (modStructures.udtSetting.ButtonWidth * 2) + 0.375
        Try
            'Set layer and color
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            ' Everything drawn until the next SetLayer belongs to the front piece, layer 100.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            ' GetSkirtFinLength fills all five length fields ByRef; this routine reads only
            ' FrontFinLength and HemAllowance, both passed to the neckline call.
            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            Call GetFrontDartPoint(FUDartPoint, FLDartPoint)
            ' Quarter of chest plus ease. For example, chest 36 and ease 2 give 38 / 4 = 9.5,
            ' which becomes the negated X of the underarm corner.
            FChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Select Case modLIBGlobals.giGarmentType
                Case 13, 14
                    dSleeveCapHeight = 2 ' Overhang ease
                Case Else
                    dSleeveCapHeight = 4
            End Select

            'SheathDolmanFrontArmDepth
            Depth = modStructures.udtMeas.Cf / 3 * 2
            ' Arm depth is two thirds of Cf, less 2 and Armdrop. For example, Cf 15 and Armdrop 1
            ' give 10 - 2 - 1 = 7.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            'SheathDolmanFrontNeck
            Call modNecklines.DrawNecklineFront(FrontFinLength, HemAllowance, 100, modLayerConstants.colUFront)
            ' DrawNecklineFront must run before these copies, because it leaves gdpFNeckPt and
            ' gdpFShldPt in modLIBGlobals.
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            'SheathDolmanFrontShoulder
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

            'SheathDolmanFrontTopWrist
            modLIBGlobals.gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            ' The wrist top is placed along the neck-to-shoulder direction, measured from NeckPt.
            ' The distance is shoulder length plus cap height plus SleeveLength; for example, 5 +
            ' 4 + 22 puts it 31 from the neck.
            modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)

            'SheathDolmanFrontBottomWrist
            modCalculations.Locate(TopWristPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' BottomWristPt is first set half the sleeve hem circumference back along the overarm
            ' line, then turned about TopWristPt by -gdRAngle at the same length. A hem
            ' circumference of 10 gives a wrist line of 5 leaving the overarm line at that angle;
            ' the back drafts turn by +gdRAngle instead, which mirrors the piece.
            Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, BottomWristPt)

            'SheathDolmanFrontShoulder
            modCalculations.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

            'SheathDolmanFrontShoulderMarking
            modMarkings.FilledRectangleMarking(ShoulderPt)

            'SheathDolmanUnderarmSeamFront
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, modLayerConstants.colUFront)

            'SheathDolmanFrontWaistDarts
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                ' Waist darts are drawn only when the style asks for at least one front torso
                ' dart.
                Call SheathFrontWaistDarts()
            End If

            '2011-10 bug fix
            If modStructures.udtStyle.SleeveDetachable Then
                ' A detachable sleeve replaces the shoulder line and wrist finish with the
                ' convertible helper, which receives ShoulderPt as its mid-shoulder point. The
                ' helper ends with layer 126 active, and this routine does not switch back before
                ' drawing the skirt, label and seams.
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderPt, MidSidePt, FArmDepth)
            Else
                'SheathDolmanFrontShoulderLine
                Call modDrawShoulderlines.DrawFrontShoulderLine(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)
                ' The overarm length from neck to wrist is recorded only in this one-piece branch.
                modLIBGlobals.gdSleeveOverarmLength = modCalculations.LINELENGTH(NeckPt, TopWristPt)

                ' With no cuff, the wrist gets a hemline and a hem allowance that follows the
                ' underarm direction through MidSidePt. With a cuff, only a plain wrist line is
                ' drawn.
                If modStructures.udtStyle.SleeveCuff = 0 Then
                    Call modMarkings.DrawHemline(TopWristPt, BottomWristPt)
                    Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
                Else
                    Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
                End If
            End If

            ' Shoulder length is stored again from ShoulderPt after it was moved onto the overarm
            ' line. gdFinWrist doubles the half wrist that is drawn (5 gives 10), and gdFArmLength
            ' runs from the shoulder point to the underarm corner.
            modLIBGlobals.gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            modLIBGlobals.gdFinWrist = modCalculations.LINELENGTH(TopWristPt, BottomWristPt) * 2
            modLIBGlobals.gdFArmLength = modCalculations.LINELENGTH(ShoulderPt, FArmDepth)

            'SheathDolmanFrontSkirt
            If modLIBGlobals.giGarmentType <> 5 Then
                'Shorts do not need a skirt section.
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            ' The label sits 2 to the side of the shoulder point, at arm-depth height.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y
            modLIBGlobals.gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seam allowance is added only when SeamAll is positive and the garment type is not 5.
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            End If

            ' The gusset is drawn only for KimonoStyle 2, the style whose underarm meets at a
            ' sharp corner.
            If modStructures.udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

            If modStructures.udtStyle.SleeveDetachable Then ' 2011-10
                ' For a detachable sleeve, the short-sleeve pieces on layer 126 are passed dpP0 =
                ' (-5, 0) for SeparatePieces.
                dpP0.X = -5 'SleeveLenShort
                dpP0.Y = 0
                Call modMarkings.SeparatePieces(126, dpP0)
            End If

        Catch ex As Exception
            ' The exception is reported under this method's name and not rethrown, so any pieces
            ' already drawn stay in the drawing.
            modErrorCodes.GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the plain dolman back on layer 104 in the same order as the front, mirrored. The
    ''' underarm corner sits at -(gdBodyWidth - BChest) and the wrist line is turned by +gdRAngle.
    ''' Unlike the front, there is no Try block, so an exception reaches the caller. It ends by
    ''' choosing X offsets for SeparatePieces and storing the last one in gdBackXOffset.
    ''' </summary>
    Friend Sub SheathDolmanBack()
        Dim iButtonWidth As Double = (modStructures.udtSetting.ButtonWidth + 0.25)
        'Set layer and color
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        ' Same quarter-chest formula as the front, kept in BChest.
        BChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Select Case modLIBGlobals.giGarmentType
            Case 13, 14
                dSleeveCapHeight = 2 ' Overhang ease
            Case Else
                dSleeveCapHeight = 4
        End Select

        'SheathDolmanBackArmDepth
        Depth = modStructures.udtMeas.Cf / 3 * 2
        ' For example, body width 20 and BChest 9.5 put the back underarm corner at X = -10.5.
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

        ' The back neckline must be drawn first, since it leaves gdpBNeckPt and gdpBShldPt for the
        ' copies below.
        Call modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, 104, modLayerConstants.colUBack)

        'SheathDolmanBackNeck
        NeckPt.X = modLIBGlobals.gdpBNeckPt.X
        NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y

        'SheathDolmanBackShoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        ' Layer and color are set again after the neckline call, so the sleeve lines land on layer
        ' 104 whatever the neckline drawing left active.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        'SheathDolmanBackTopShoulder
        modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)

        ' gdFShLth here is the front shoulder length left in modLIBGlobals, not a length measured
        ' from the back points. It sizes both the wrist distance above and ShoulderPt, which this
        ' call and the next move along the overarm line.
        modCalculations.Locate(NeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)

        'SheathDolmanBackTopWrist
        modCalculations.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

        'SheathDolmanBackBottomWrist
        modCalculations.Locate(TopWristPt, ShoulderPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' Here the wrist line starts from ShoulderPt as its direction point, which lies on the
        ' same overarm line as NeckPt. It is turned by +gdRAngle, the opposite sense to the front.
        Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, BottomWristPt)

        'SheathDolmanUnderarmSeamBack
        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, modLayerConstants.colUBack)

        'SheathDolmanBackWaistDarts
        If modStructures.udtStyle.NumBTorsoDarts > 0 Then
            ' Back waist darts are drawn only when at least one back torso dart is requested.
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        'SheathDolmanBackShoulderLeft
        'SheathDolmanBackShoulderRight
        If modStructures.udtStyle.SleeveDetachable Then
            ' The convertible back helper receives ShoulderLeft as its mid-shoulder point. This
            ' routine never assigns ShoulderLeft; the helper reads it only when BDarts is 1.
            ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)
            ' 2011-11 bug fix
            If modStructures.udtStyle.SleeveCuff > 0 Then
                ' With a cuff, the wrist placket goes on layer 127, the short-sleeve back that
                ' carries the wrist when the sleeve is detachable.
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, modLayerConstants.colSleeveShortBack)
            End If
        Else
            'SheathDolmanBackShoulderLine
            Call modDrawShoulderlines.DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

            ' No cuff gives a hemline plus hem allowance; a cuff gives a plain wrist line and then
            ' the placket below, drawn on layer 104.
            If modStructures.udtStyle.SleeveCuff = 0 Then
                Call modMarkings.DrawHemline(TopWristPt, BottomWristPt)
                Call DrawDolmanSleeveHemAllowance(TopWristPt, BottomWristPt, MidSidePt)
            Else
                Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
            End If

            If modStructures.udtStyle.SleeveCuff > 0 Then '2011-11 bug fix
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, modLayerConstants.colUBack)
            End If
        End If

        ' The back arm length runs from the relocated shoulder point to the back underarm corner.
        modLIBGlobals.gdBArmLength = modCalculations.LINELENGTH(ShoulderPt, BArmDepth)

        'SheathDolmanBackSkirt
        If modLIBGlobals.giGarmentType <> 5 Then
            'Shorts do not need a skirt section.
            DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        ' The label sits 3 inside -gdBodyWidth, at back arm-depth height.
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Seam allowance uses the same condition as the front: positive SeamAll and garment type
        ' other than 5.
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        End If

        ' Detachable: the short-sleeve back goes to -((SleeveLength + 10) * 2) and the back 5
        ' further out, so SleeveLength 22 gives -64 and -69. Otherwise the back goes to -((22 + 6)
        ' * 2) = -56. The X from whichever branch ran is then kept in gdBackXOffset.
        If modStructures.udtStyle.SleeveDetachable Then '2011-11 bug fix
            dpP0.X = -((modStructures.udtSetting.SleeveLength + 10) * 2)   'SleeveLenShort
            dpP0.Y = 0
            Call SeparatePieces(127, dpP0)

            dpP0.X = -((modStructures.udtSetting.SleeveLength + 10) * 2 + 5)
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)
        Else
            dpP0.X = -((modStructures.udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)
        End If

        'BackXOffset for Complete functions and probably others.
        modLIBGlobals.gdBackXOffset = dpP0.X


    End Sub

    ''' <summary>
    ''' Drafts the shoulder-princess dolman front. The front panel stays on layer 100, and a side
    ''' front on layer 102 is split off by a seam from the shoulder, through the upper dart point,
    ''' to the waist dart legs. Arm depth and wrist are built as in the plain front. The seam is
    ''' drawn once per piece with notch markings, and then come the sleeve finish, grainline, skirt,
    ''' labels and seams for both layers, and offsets for layer 102 (and 126 when detachable).
    ''' Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub SheathDolmanShoulderPrincessFront()
        Dim iButtonWidth As Double = (modStructures.udtSetting.ButtonWidth * 2) + 0.375
        Try
            'Set layer and color
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' Chest comes from GetChest here, whereas the plain and yoked fronts use a quarter of
            ' chest plus ease.
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Call modDartCalculations.GetChest(FChest, BChest)
            Call modDartCalculations.GetWaist(FWaist, BWaist)
            Call modDartCalculations.GetHip(FHip, BHip)
            Call modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Select Case modLIBGlobals.giGarmentType
                Case 13, 14
                    dSleeveCapHeight = 2 ' Overhang ease
                Case Else
                    dSleeveCapHeight = 4
            End Select

            'SheathDolmanFrontArmDepth
            Depth = modStructures.udtMeas.Cf / 3 * 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            'SheathDolmanShoulderPrincessFrontWaistDart
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' The waist dart legs lie on the waist line Y = 0, half the dart width each side of
            ' the upper dart point. For example, FUDartPoint.X = -4 and FWDart 1.5 give -3.25 and
            ' -4.75.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            'SheathDolmanFrontNeck
            Call modNecklines.DrawNecklineFront(FrontFinLength, HemAllowance, 100, modLayerConstants.colUFront)
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            'SheathDolmanFrontShoulder
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ShoulderPt.Y = modLIBGlobals.gdpFShldPt.Y

            'SheathDolmanFrontTopWrist
            modLIBGlobals.gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            Call modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)

            'SheathDolmanFrontBottomWrist
            Call modCalculations.Locate(TopWristPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
            Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, BottomWristPt)

            'SheathDolmanShoulderPrincessFrontShoulder
            LegLength = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            ' The seam meets the shoulder at half the shoulder length plus ShoulderDartPos from
            ' the neck; 5 and 0.5 give 3. ShoulderLeft copies that point so each piece gets its
            ' own end.
            LegLength = LegLength / 2 + modStructures.udtSetting.ShoulderDartPos
            Call modCalculations.Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y
  
            ' This is the front panel's side of the seam: shoulder to apex to right waist leg. It
            ' carries notches 2 from the apex along each leg.
            Call modFunctionCalls.AddLineBP(ShoulderRight, FUDartPoint)
            Call modFunctionCalls.AddLineBP(FUDartPoint, WaistRightDart)
            Call modCalculations.Locate(FUDartPoint, ShoulderRight, 2, P0)
            Call modCalculations.Locate(FUDartPoint, WaistRightDart, 2, P1)

            Call modMarkings.FilledRectangleMarking(P0)
            Call modMarkings.FilledRectangleMarking(P1)

            'SheathDolmanFromUnderBust
            modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
            ' Lines from here on belong to the side front, layer 102, until the layer changes
            ' again.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            'SheathDolmanShoulderPrincessFrontShoulderLeft
            Call modCalculations.Locate(FUDartPoint, ShoulderLeft, 2, P0)
            ' The side-front notches sit 2 from the apex toward the shoulder and toward the left
            ' waist leg. P2, 1.75 toward the left leg, becomes the middle point of the arc.
            Call modCalculations.Locate(FUDartPoint, WaistLeftDart, 2, P1)

            'SheathDolmanShoulderPrincessFrontWaistDart
            Call modCalculations.Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            Call modFunctionCalls.AddLineBP(ShoulderLeft, P0)
            Call modFunctionCalls.AddLineBP(WaistLeftDart, P1)
            ' The arc through P0, P2 and P1 rounds the side front's seam at the apex, while the
            ' front panel's lines meet there in a corner.
            Call modFunctionCalls.AddArcBP(P0, P2, P1)
            Call modMarkings.FilledRectangleMarking(P0)
            Call modMarkings.FilledRectangleMarking(P1)
            ' The shoulder-point marking is placed while layer 102 is active, so it belongs to the
            ' side front.
            Call modMarkings.FilledRectangleMarking(ShoulderPt)

            'SheathDolmanUnderarmSeamFront
            Call DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, modLayerConstants.colUSFront)

            'SheathDolmanFrontWaistDarts
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                ' Front torso darts are drawn only when requested.
                Call SheathFrontWaistDarts()
            End If

            'SheathDolmanFromUnderBust
            modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
            ' Layer 102 is set again after the darts, so the sleeve finish lands on the side front
            ' whatever the dart drawing left active.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            '2011-10 bug fix
            If modStructures.udtStyle.SleeveDetachable Then
                ' Detachable: ShoulderRight is the mid-shoulder point that the convertible helper
                ' uses when FDarts is 1.
                ConvertibleDolmanSleeveFront(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderRight, MidSidePt, FArmDepth)
            Else
                'SheathDolmanFrontShoulderLinePlacket
                Call modDrawShoulderlines.DrawFrontShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

                ' SheathDolmanShoulderPrincessFromUnderBust
                modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
                modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

                ' This style draws no hemline or hem allowance; the wrist is a plain line on layer
                ' 102.
                Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
            End If

            'SheathDolmanShoulderPrincessFromUnderBust
            ' SheathDolmanFinalCalculations
            modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
            ' Reset to layer 102 also covers the detachable branch, where the convertible helper
            ' leaves layer 126 active.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            ' Besides the shoulder, wrist and arm lengths stored by the plain front, this draft
            ' also records the front side-seam length, from the underarm corner to the side waist.
            modLIBGlobals.gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            modLIBGlobals.gdFinWrist = modCalculations.LINELENGTH(TopWristPt, BottomWristPt) * 2
            modLIBGlobals.gdFArmLength = modCalculations.LINELENGTH(ShoulderPt, FArmDepth)
            '2015-01 
            modLIBGlobals.gdFSideseamLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            'Additional Marking
            dpP0.X = FArmDepth.X + 3
            ' The grainline runs 3 inside the underarm corner, from arm depth down to 2 past the
            ' front finished length.
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            Call modMarkings.DrawGrainline(dpP0, dpP1)

            'SheathDolmanShoulderPrincessFrontSkirt
            If modLIBGlobals.giGarmentType <> 5 Then
                'Shorts do not need a skirt section.
                Call DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            ' The front label sits beside the seam's shoulder end at Depth + 2. The side-front
            ' label sits 2 in from the underarm corner.
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            modLIBGlobals.gsPieceName = "Side Front"
            modText.DrawText(dpP0, 102)

            ' Each piece's layer gets its own seam pass under the same condition.
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            End If

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(102, modLayerConstants.colUSFront, True)
            End If

            ' The side front is passed (-4, 0) for SeparatePieces; the detachable short sleeve on
            ' layer 126 gets (-10, 0).
            dpP0.X = -4
            dpP0.Y = 0
            Call modMarkings.SeparatePieces(102, dpP0)

            If modStructures.udtStyle.SleeveDetachable Then
                dpP0.X = -10   'SleeveLenShort
                dpP0.Y = 0
                Call modMarkings.SeparatePieces(126, dpP0)
            End If

            ' The gusset is drawn last, after all offsets, for KimonoStyle 2 only.
            If modStructures.udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

        Catch ex As Exception
            modErrorCodes.GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the shoulder-princess dolman back, with the back panel on layer 104 and the side back
    ''' on 105. The seam runs from BUDartPoint straight to both waist legs and arcs, through a point
    ''' 0.25 from the apex in Y, up to the shoulder points. The sleeve and underarm belong to the
    ''' side back. There is no Try block. At the end it offsets layers 127 (detachable only), 105
    ''' and 104, and stores the side back and back X offsets.
    ''' </summary>
    Friend Sub SheathDolmanShoulderPrincessBack()
        Dim iButtonWidth As Double = modStructures.udtSetting.ButtonWidth + 0.25
        'Set layer and color
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        ' Only BUDartPoint from this call is used: it anchors the dart legs, the seam arcs, the
        ' grainline and the side-back label.
        Call modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call modDartCalculations.GetChest(FChest, BChest)
        Call modDartCalculations.GetWaist(FWaist, BWaist)
        Call modDartCalculations.GetHip(FHip, BHip)
        Call modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Select Case modLIBGlobals.giGarmentType
            Case 13, 14
                dSleeveCapHeight = 2 ' Overhang ease
            Case Else
                dSleeveCapHeight = 4
        End Select

        'SheathDolmanShoulderPrincessBackArmDepth
        Depth = modStructures.udtMeas.Cf / 3 * 2
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

        'SheathDolmanShoulderPrincessBackWaistDart
        BWDart = GetBackDartWidth(BWaist, BHip)
        ' The back waist dart legs lie on Y = 0, each half of BWDart from BUDartPoint.X, mirroring
        ' the front.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'SheathDolmanBackNeck 
        Call modNecklines.DrawNecklineBack(BackFinLength, HemAllowance, 104, modLayerConstants.colUBack)

        ' Reset after the neckline call so the first seam lines land on the back panel, layer 104.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        ' SheathDolmanBackNeck
        NeckPt.X = modLIBGlobals.gdpBNeckPt.X
        NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y

        ' SheathDolmanBackShoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBShldPt.Y

        ' SheathDolmanBackTopShoulder
        Call modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)

        ' SheathDolmanBackBottomShoulder
        Call modCalculations.Locate(NeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)

        ' SheathDolmanShoulderPrincessBackShoulder
        LegLength = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
        ' LegLength is measured after ShoulderPt was moved to gdFShLth from the neck, so it is
        ' half the front shoulder length plus ShoulderDartPos.
        LegLength = LegLength / 2 + modStructures.udtSetting.ShoulderDartPos
        Call modCalculations.Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
        ShoulderLeft.X = ShoulderRight.X
        ShoulderLeft.Y = ShoulderRight.Y

        'ShoulderPrincessBackShoulderLeft
        Call modFunctionCalls.AddLineBP(BUDartPoint, WaistLeftDart)

        'ShoulderPrincessBackWaistDart
        dpP0.X = BUDartPoint.X
        ' The arc from the apex, through a point 0.25 off it in Y, to ShoulderLeft is the back
        ' panel's upper seam. It is still drawn on layer 104.
        dpP0.Y = BUDartPoint.Y + 0.25
        Call modFunctionCalls.AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        ' From here the side back, layer 105, receives the shoulder marking, sleeve and underarm.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 105)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        Call modMarkings.FilledRectangleMarking(ShoulderPt)

        'SheathDolmanPrincessToBottomWrist
        modCalculations.Locate(TopWristPt, ShoulderPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' The wrist is built from ShoulderPt and turned by +gdRAngle, as in the plain back.
        Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, BottomWristPt)

        ' SheathDolmanShoulderPrincessBackShoulderRight
        Call modFunctionCalls.AddLineBP(WaistRightDart, BUDartPoint)

        'SheathDolmanShoulderPrincessBackWaistDart
        dpP0.X = BUDartPoint.X
        ' The same 0.25 arc is drawn to ShoulderRight, so the side back gets a matching upper
        ' seam.
        dpP0.Y = BUDartPoint.Y + 0.25
        Call modFunctionCalls.AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        'SheathDolmanShoulderPrincessBackMarking
        dpP0.X = WaistRightDart.X + 2
        ' The grainline starts from the global gdpBArmDepth plus 2, not from this routine's
        ' BArmDepth, and ends 2 past BackFinLength, 2 beside the right waist leg.
        dpP0.Y = modLIBGlobals.gdpBArmDepth.Y + 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        Call modMarkings.DrawGrainline(dpP0, dpP1)

        'SheathDolmanUnderarmSeamBack
        Call DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, modLayerConstants.colUSBack)

        'SUnderarmSeamBack
        If modStructures.udtStyle.NumBTorsoDarts > 0 Then
            ' Back torso darts are drawn only when requested.
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        ' SheathDolmanPrincessToWristDolmanBack
        modLIBGlobals.gActiveCAD.SetLayer(-1, 105)
        ' Reset to the side back before the sleeve finish.
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        '2011-10 bug fix
        If modStructures.udtStyle.SleeveDetachable Then
            ' Detachable: ShoulderLeft, the back panel's seam end, is passed as the mid-shoulder
            ' point.
            Call ConvertibleDolmanSleeveBack(NeckPt, ShoulderPt, TopWristPt, BottomWristPt, ShoulderLeft, MidSidePt, BArmDepth)

            modLIBGlobals.gActiveCAD.SetLayer(-1, 105)
            ' The convertible helper leaves layer 127 active, so 105 is set again before the
            ' placket decision.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

            If modStructures.udtStyle.SleeveCuff > 0 Then '2011-10 bug fix
                ' With a cuff, the placket goes on the short-sleeve back, layer 127.
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 127, modLayerConstants.colSleeveShortBack)
            End If
        Else
            'SheathDolmanBackShoulder
            Call modDrawShoulderlines.DrawBackShoulderLinePlacket(NeckPt, TopWristPt, ShoulderRight, ShoulderLeft)

            ' SheathDolmanPrincessToWristDolmanBack
            modLIBGlobals.gActiveCAD.SetLayer(-1, 105)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
            ' This style draws no hemline or hem allowance; the wrist is a plain line on the side
            ' back.
            Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

            If modStructures.udtStyle.SleeveCuff > 0 Then
                ' With a cuff, the placket stays on the side back.
                DolmanSleevePlacket(TopWristPt, BottomWristPt, 105, modLayerConstants.colUSBack)
            End If
        End If

        modLIBGlobals.gActiveCAD.SetLayer(-1, 105)
        ' The arm length runs from the shoulder point to BArmDepth and is stored for other code.
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
        modLIBGlobals.gdBArmLength = modCalculations.LINELENGTH(ShoulderPt, BArmDepth)

        'SheathDolmanShoulderPrincessBackSkirt
        If modLIBGlobals.giGarmentType <> 5 Then
            'Shorts do not need a skirt section.
            Call DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        ' The back label sits 1 inside -gdBodyWidth; the side-back label sits 1 past the apex;
        ' both at Depth + 2.
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 1)
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2
        modLIBGlobals.gsPieceName = "Side Back"
        modText.DrawText(dpP0, 105)

        ' Seam allowance is added to both back layers under the same condition.
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        End If

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(105, modLayerConstants.colUSBack, True)
        End If

        ' Detachable: layer 127 is offset to -(10 + (SleeveLength + 6) * 2), so SleeveLength 22
        ' gives -66. Otherwise dpP0.X starts at -(5 + 56) = -61 and nothing is moved yet.
        If modStructures.udtStyle.SleeveDetachable Then '2011-10 bug fix
            dpP0.X = -(10 + (modStructures.udtSetting.SleeveLength + 6) * 2)
            dpP0.Y = 0
            modMarkings.SeparatePieces(127, dpP0)
        Else
            dpP0.X = -(5 + (modStructures.udtSetting.SleeveLength + 6) * 2)
        End If

        'adjust for straight shoulder shorter sleev
        If modStructures.udtStyle.SleeveDetachable Then
            ' A detachable sleeve pushes the side back 6 further, so -66 becomes -72.
            dpP0.X = dpP0.X - 6
        End If

        dpP0.Y = 0
        ' The side back is moved with the X chosen above, and that X is kept in gdSideBackXOffset.
        modMarkings.SeparatePieces(105, dpP0)

        modLIBGlobals.gdSideBackXOffset = dpP0.X

        ' The back panel sits 3 beyond the side back (-75 or -64 in the examples). That final X
        ' becomes gdBackXOffset.
        dpP0.X = dpP0.X - 3
        modMarkings.SeparatePieces(104, dpP0)

        'BackXOffset for Complete functions and probably others.
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the yoked dolman front: a yoke front on layer 131 above a lower front on layer 100.
    ''' Neck and shoulder points come from the neckline calculations instead of a drawn neckline.
    ''' pShoulderTemp on the underarm sets the yoke height, and the arm hole curve and yoke seam are
    ''' drawn once on each layer so both pieces share the edge. The underarm is drawn inline by
    ''' KimonoStyle, followed by darts, skirt, optional casing, labels, seams and gusset; the yoke
    ''' layer is then offset. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub SheathYokedDolmanFront()
        Dim pShoulderTemp As modStructures.Point2d
        Dim pYokeTemp As modStructures.Point2d
        Try
            ' SheathYokedDolmanFrontArmDepthMeasure
            'Yokes can be either FYoke or BYoke, not both.

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' Quarter of chest plus ease, as in the plain front.
            FChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4

            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

            'Necklines with Collars are not affected by the yoke neck on the yoke pieces.
            'No reason to calculate a neck for the style rule,

            'Lapel-collars, Shawl-collars, Hanging Neck Necklines are throughout the yoke piece.
            Call modNecklineCalculations.CalcNeckline()
            ' These calculations supply gdpFNeckPt and gdpFShldPt, which are read below; no front
            ' neckline is drawn on layer 100 here.
            Call modNecklineCalculations.CalcNeckShoulderPoints()

            Select Case modLIBGlobals.giGarmentType
                Case 13, 14
                    dSleeveCapHeight = 2 ' Overhang ease
                Case Else
                    dSleeveCapHeight = 4
            End Select

            ' Yoked arm depth uses 0.44 of Cb. For example, Cb 16 gives 7.04, and with Armdrop 1,
            ' FArmDepth.Y is 4.04.
            Depth = modStructures.udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            ' SheathYokedDolmanFrontArmDepth
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ' SheathYokedDolmanFrontShoulder
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ' ShoulderPt takes the shoulder's X but the neck's Y, so the overarm line from NeckPt
            ' is level and gdFShLth is the horizontal neck-to-shoulder distance.
            ShoulderPt.Y = modLIBGlobals.gdpFNeckPt.Y

            'SheathYokedDolmanTopWrist
            modLIBGlobals.gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            ' The wrist is built as in the plain front: shoulder length plus cap plus SleeveLength
            ' along the level line, then a half-hem wrist line turned by -gdRAngle.
            Call modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)
            Call modCalculations.Locate(TopWristPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
            Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, BottomWristPt)

            'SheathYokedDolmanTorsoArmHole
            LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            ' pShoulderTemp lies on the underarm line from FArmDepth toward BottomWristPt, at half
            ' the side seam length; a side seam of 8 puts it 4 out. The arm hole curve and the
            ' underarm both end there.
            Call modCalculations.Locate(FArmDepth, BottomWristPt, LegLength / 2, pShoulderTemp)

            'SheathYokedDolmanPieceYokeFront
            pYokeTemp.X = 0
            Select Case modStructures.udtStyle.YokeStyle
                Case 1, 4
                    pYokeTemp.Y = pShoulderTemp.Y + 1.5
                Case 2, 3
                    pYokeTemp.Y = pShoulderTemp.Y + 1.5 - modStructures.udtSetting.FYokeDepth
            End Select

            'yoke neck 
            modLIBGlobals.gActiveCAD.SetLayer(-1, 131)
            ' The yoke neckline, overarm line, shoulder marking, wrist, underarm and the first arm
            ' hole curve below go on the yoke front, layer 131.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

            'SheathYokedDolmanPieceYokeFront
            Call modNecklineShapesFront.DrawYokeFrontNeckline(pYokeTemp.Y)

            'SheathYokedDolmanFrontShoulder
            Call modFunctionCalls.AddLineBP(NeckPt, TopWristPt)
            ' ShoulderPt is moved onto the drawn overarm line, gdFShLth from the neck, for the
            ' marking and for the arm hole points below.
            Call modCalculations.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

            'SheathYokedDolmanFrontShoulderMarking
            modMarkings.FilledRectangleMarking(ShoulderPt)

            'SheathYokedDolmanFrontTopWrist
            Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
            ' The full wrist is twice the drawn half.
            modLIBGlobals.gdFinWrist = modCalculations.LINELENGTH(TopWristPt, BottomWristPt) * 2

            'SheathYokedDolmanFrontUnderBust
            Call modFunctionCalls.AddLineBP(BottomWristPt, pShoulderTemp)
            ' The filled circle marks pShoulderTemp, where the yoke's underarm meets the arm hole.
            modMarkings.FilledCircleMarking(pShoulderTemp)

            'SheathYokedDolmanFrontArmHoleYoke
            dpP0.X = ShoulderPt.X
            ' dpP0 is the arm hole's top on the yoke line (shoulder X at pShoulderTemp.Y + 1.5).
            ' dpP1, 0.25 inward, is the arc's middle point, so the arm hole bows slightly on its
            ' way to pShoulderTemp.
            dpP0.Y = pShoulderTemp.Y + 1.5

            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y

            Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)

            'SheathYokedDolmanFrontNeck 
            Select Case modStructures.udtStyle.YokeStyle
                ' The yoke seam to the center is straight for YokeStyle 1, 3 and 4, and curved for
                ' 2 through a point 0.25 the other way. Other values draw no seam.
                Case 1, 3, 4
                    Call modFunctionCalls.AddLineBP(dpP0, pYokeTemp)
                Case 2
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, pYokeTemp)
            End Select

            'SheathYokedDolmanFrontNeck
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            ' The lower front, layer 100, starts here. FExtension is not set in this routine, so
            ' it holds the value from the last GetExtensions call in a yoked back routine, or its
            ' default.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            'SheathYokedDolmanFrontCenterLine
            Call modNecklineClosuresFront.DrawAlternateCenterFront(pYokeTemp, FrontFinLength, FExtension, HemAllowance, 100, modLayerConstants.colUFront)

            'SheathYokedDolmanFrontArmHole
            dpP0.X = ShoulderPt.X
            ' The arm hole curve and yoke seam are drawn again on layer 100 so the lower front
            ' carries the same edge as the yoke.
            dpP0.Y = pShoulderTemp.Y + 1.5

            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)

            'SheathYokedDolmanFrontNecklineYoke
            Select Case modStructures.udtStyle.YokeStyle
                Case 1, 3, 4
                    Call modFunctionCalls.AddLineBP(dpP0, pYokeTemp)
                    ' YokeStyle 4 adds a circle marking 0.5 from the center on the yoke line,
                    ' drawn on the lower front only.
                    If modStructures.udtStyle.YokeStyle = 4 Then 'Button gap
                        dpP0.X = pYokeTemp.X - 0.5
                        dpP0.Y = pYokeTemp.Y

                        Call modMarkings.CircleMarking(dpP0)
                    End If

                Case 2
                    dpP1.X = dpP0.X + 0.25
                    dpP1.Y = dpP0.Y
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, pYokeTemp)
            End Select

            'Bust tucks use a goofy looking shape 
            Select Case modStructures.udtStyle.KimonoStyle
                ' KimonoStyle 1 gives a curved underarm. P0 lies halfway down the side seam; P2
                ' starts as the midpoint of P0 and pShoulderTemp and is then pulled halfway toward
                ' FArmDepth, so the arc passes between the corner and the straight chord.
                Case 1
                    LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
                    Call modCalculations.Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    'SheathKimonoParaglanFront-BackMarkings or SheathYokedDolmanFrontFinalCalculations
                    Call modCalculations.LocateMid(P0, pShoulderTemp, P2)
                    LegLength = modCalculations.LINELENGTH(FArmDepth, P2)
                    Call modCalculations.Locate(P2, FArmDepth, LegLength / 2, P2)
                    Call modFunctionCalls.AddArcBP(P0, P2, pShoulderTemp)

                    ' SheathYokedDolmanFrontFinalCalculations
                    If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                        ' For WaistFit 3, only this routine's FSideWaist moves under the underarm
                        ' corner; unlike the underarm helper, gdpFSideWaist is not updated.
                        FSideWaist.X = FArmDepth.X
                    End If

                    ' SheathYokedDolmanFrontFinalCalculations
                    Call modFunctionCalls.AddLineBP(FSideWaist, P0)

                    modMarkings.FilledCircleMarking(P0)
                    modMarkings.FilledCircleMarking(pShoulderTemp)

                Case 2
                    'UnderSleeveParagon
                    Call modFunctionCalls.AddLineBP(pShoulderTemp, FArmDepth)

                    ' SheathKimonoParaglanFront-BackMarkings
                    Call modCalculations.Locate(FArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)
                    ' KimonoStyle 2 meets in a corner at FArmDepth. A rectangle marking sits
                    ' SeamAll out along the underarm, and a diamond marking SeamAll down the side
                    ' seam.
                    Call modMarkings.RectangleMarking(dpP0)

                    ' SheathKimonoParaglanFront-BackMarkings
                    If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                        FSideWaist.X = FArmDepth.X
                    End If

                    ' SheathYokedDolmanFrontFinalCalculations
                    Call modFunctionCalls.AddLineBP(FSideWaist, FArmDepth)

                    ' SheathKimonoParaglanFront-BackMarkings
                    Call modCalculations.Locate(FArmDepth, FSideWaist, modStructures.udtSetting.SeamAll, dpP0)
                    Call modMarkings.DrawDiamondMarking(dpP0)
                    Call modCalculations.Locate(FArmDepth, FSideWaist, 3, P0)
                    Call modCalculations.Locate(FArmDepth, BottomWristPt, 3, P1)
                    ' P2 is the midpoint of points 3 along each leg. With a right-angle corner it
                    ' lies about 2.12 from FArmDepth, so going LegLength + 3 from P2 through
                    ' FArmDepth places P0 3 beyond the corner, on the bisector.
                    Call modCalculations.LocateMid(P0, P1, P2)
                    LegLength = modCalculations.LINELENGTH(FArmDepth, P2)
                    Call modCalculations.Locate(P2, FArmDepth, LegLength + 3, P0)
                    Call modMarkings.DrawMarkings(FArmDepth, P0)
                    Call modMarkings.CircleMarking(P0)
            End Select

            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                ' Front torso darts are drawn only when requested.
                Call SheathFrontWaistDarts()
            End If

            If modLIBGlobals.giGarmentType <> 5 Then
                'Shorts do not need a skirt section.
                Call DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If modStructures.udtStyle.Casing Then
                ' When Casing is set, a waist casing sized from FChest is added.
                Call modSheathHemlineShapes.DrawFrontWaistCasing(FChest)
            End If

            dpP0.X = modLIBGlobals.gdpFShldPt.X + 2
            ' The front label sits 2 before the yoke line and the yoke label 4 past it, both 2
            ' beside gdpFShldPt.X.
            dpP0.Y = pYokeTemp.Y - 2
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            dpP0.X = modLIBGlobals.gdpFShldPt.X + 2
            dpP0.Y = pYokeTemp.Y + 4
            modLIBGlobals.gsPieceName = "Yoke Front"
            modText.DrawText(dpP0, 131)

            ' Seams are added to the lower front and to the yoke under the same condition.
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            End If

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            End If

            ' The gusset is drawn for KimonoStyle 2 only.
            If modStructures.udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

            dpP0.X = 0
            ' The yoke front is passed (0, 4) for SeparatePieces.
            dpP0.Y = 4
            Call modMarkings.SeparatePieces(131, dpP0)

        Catch ex As Exception
            modErrorCodes.GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the yoked dolman back: yoke back on layer 132 above the back on 104, mirroring the
    ''' yoked front with a +gdRAngle wrist and an arm hole bowing the other way. It adds an inline
    ''' wrist placket on layer 104 and has no Try block. Both pieces share one X offset, which is
    ''' stored in gdBackXOffset.
    ''' </summary>
    Friend Sub SheathYokedDolmanBack()

        Dim pShoulderTemp As Point2d
        Dim TopPlacket As Point2d
        Dim pBottomPlacket1 As Point2d
        Dim BottomPlacket1 As Point2d
        Dim pYokeTemp As modStructures.Point2d
        'Yokes can be either FYoke or BYoke.

        modNecklineCalculations.GetExtensions(FExtension, BExtension)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        BChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4

        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Select Case modLIBGlobals.giGarmentType
            Case 13, 14
                dSleeveCapHeight = 2 ' Overhang ease
            Case Else
                dSleeveCapHeight = 4
        End Select

        ' Same 0.44 of Cb arm depth as the yoked front.
        Depth = modStructures.udtMeas.Cb * 0.44
        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

        'SheathYokedDolmanBackNeck
        NeckPt.X = modLIBGlobals.gdpBNeckPt.X
        NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y

        'SheathYokedDolmanBackShoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ' ShoulderPt takes the neck's Y, making the overarm line level, as in the yoked front.
        ShoulderPt.Y = modLIBGlobals.gdpBNeckPt.Y

        Call modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)
        ' gdFShLth is the front shoulder length left in modLIBGlobals; it sizes both the wrist
        ' distance and ShoulderPt.
        Call modCalculations.Locate(NeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)
        Call modCalculations.Locate(TopWristPt, ShoulderPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
        Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, BottomWristPt)

        'SheathYokedDolmanTorsoArmHole
        LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
        ' LegLength is taken from the front fields FArmDepth and FSideWaist, which this routine
        ' does not set, so pShoulderTemp depends on values left by an earlier front draft.
        ' BottomWristPt is this back's own.
        Call modCalculations.Locate(FArmDepth, BottomWristPt, LegLength / 2, pShoulderTemp)

        'SheathYokedDolmanBackYoke
        pYokeTemp.X = -modLIBGlobals.gdBodyWidth
        ' The yoke line reaches center back at -gdBodyWidth. Styles 2 and 3 subtract BYokeDepth;
        ' values other than 1 to 4 leave Y at 0.
        Select Case modStructures.udtStyle.YokeStyle
            Case 1, 4
                pYokeTemp.Y = pShoulderTemp.Y + 1.5
            Case 2, 3
                pYokeTemp.Y = pShoulderTemp.Y + 1.5 - modStructures.udtSetting.BYokeDepth
        End Select

        'SheathYokedDolmanBackYoke
        'SheathYokedDolmanBackNeck
        modLIBGlobals.gActiveCAD.SetLayer(-1, 132)
        ' From the yoke back neckline to the first arm hole curve, everything belongs to layer
        ' 132.
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)

        'SheathYokedDolmanBackYokeNeckline
        Call modNecklineShapesBack.DrawYokeBackNeckline(pYokeTemp.Y)

        Call modFunctionCalls.AddLineBP(NeckPt, TopWristPt)
        modMarkings.FilledRectangleMarking(ShoulderPt)

        Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
        Call modFunctionCalls.AddLineBP(BottomWristPt, pShoulderTemp)
        modMarkings.FilledCircleMarking(pShoulderTemp)

        'SheathYokedDolmanBackArmHoleYoke
        dpP0.X = ShoulderPt.X
        dpP0.Y = pShoulderTemp.Y + 1.5
        ' dpP1 lies 0.25 toward +X here, opposite the front, so the arm hole bows the mirrored
        ' way.
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)

        'SheathYokedDolmanBackNecklineYoke
        Select Case modStructures.udtStyle.YokeStyle
            Case 1, 3, 4
                Call modFunctionCalls.AddLineBP(dpP0, pYokeTemp)
            Case 2
                ' A curved yoke seam (style 2) bows 0.25 toward -X. The back has no button-gap
                ' marking for style 4.
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, pYokeTemp)
        End Select

        'SheathYokedDolmanBackNeckline
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        ' The back panel's center back runs from the yoke point, using BExtension and the back
        ' finished length.
        Call modNecklineClosuresBack.DrawAlternateCenterBack(pYokeTemp, BackFinLength, HemAllowance, BExtension, 104, modLayerConstants.colUBack)

        'SheathYokedDolmanBackArmHoleYoke
        dpP0.X = ShoulderPt.X
        ' The arm hole curve and yoke seam are repeated on layer 104 so the back carries the yoke
        ' edge.
        dpP0.Y = pShoulderTemp.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)

        'SheathYokedDolmanBackNecklineYoke
        Select Case modStructures.udtStyle.YokeStyle
            Case 1, 3, 4
                Call modFunctionCalls.AddLineBP(dpP0, pYokeTemp)
            Case 2
                dpP1.X = dpP0.X - 0.25
                dpP1.Y = dpP0.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, pYokeTemp)
        End Select

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                LegLength = modCalculations.LINELENGTH(BArmDepth, BSideWaist)
                ' The curved underarm is built as in the front KimonoStyle 1, from the back corner
                ' and side waist.
                Call modCalculations.Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                'SheathKimonoParaglanFront-BackMarkings or SheathYokedDolmanFrontFinalCalculations
                Call modCalculations.LocateMid(P0, pShoulderTemp, P2)
                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                Call modCalculations.Locate(P2, BArmDepth, LegLength / 2, P2)
                Call modFunctionCalls.AddArcBP(P0, P2, pShoulderTemp)

                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    BSideWaist.X = BArmDepth.X
                End If

                Call modFunctionCalls.AddLineBP(BSideWaist, P0)

                modMarkings.FilledCircleMarking(P0)
                modMarkings.FilledCircleMarking(pShoulderTemp)

            Case 2
                ' SheathKimonoParaglanFromUnderSleeve
                Call modFunctionCalls.AddLineBP(pShoulderTemp, BArmDepth)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(BArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modMarkings.RectangleMarking(dpP0)

                ' SheathKimonoParaglanFront-BackMarkings
                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    ' For WaistFit 3, only the routine's BSideWaist moves under the corner;
                    ' gdpBSideWaist is untouched.
                    BSideWaist.X = BArmDepth.X
                End If

                Call modFunctionCalls.AddLineBP(BSideWaist, BArmDepth)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(BArmDepth, BSideWaist, modStructures.udtSetting.SeamAll, dpP0)
                Call modMarkings.DrawDiamondMarking(dpP0)
                Call modCalculations.Locate(BArmDepth, BSideWaist, 3, P0)
                Call modCalculations.Locate(BArmDepth, BottomWristPt, 3, P1)
                Call modCalculations.LocateMid(P0, P1, P2)
                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                ' The circle marking goes 3 beyond BArmDepth on the bisector, as traced for the
                ' front.
                Call modCalculations.Locate(P2, BArmDepth, LegLength + 3, P0)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modMarkings.DrawMarkings(BArmDepth, P0)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modMarkings.CircleMarking(P0)
        End Select

        'SheathYokedDolmanBackPlacket
        Dim ArmLength As Double
        Dim pWristPlacket1 As Point2d
        ' BottomPlacket1 is a quarter of the wrist line from BottomWristPt, and pWristPlacket1 is
        ' 0.5 nearer the bottom. TopPlacket and pBottomPlacket1 lie 1 and 1.5 past BottomPlacket1
        ' toward TopWristPt, so a wrist of 5 gives 1.25, 0.75, 2.25 and 2.75 from the bottom.
        ArmLength = modCalculations.LINELENGTH(TopWristPt, BottomWristPt)
        Call modCalculations.Locate(BottomWristPt, TopWristPt, ArmLength / 4, BottomPlacket1)
        Call modCalculations.Locate(BottomWristPt, TopWristPt, ArmLength / 4 - 0.5, pWristPlacket1)
        Call modCalculations.Locate(BottomPlacket1, TopWristPt, 1, TopPlacket)
        Call modCalculations.Locate(BottomPlacket1, TopWristPt, 1.5, pBottomPlacket1)

        ' Placket shape is chosen by text. Unmatched text falls to the cuff-based choice.
        Select Case modStructures.udtStyleText.SleevePlacket
            Case "Tailored"
                Const PLACKETSTEP As Double = 4.5
                Dim dPlacket As Double
                'dance
                Select Case modStructures.udtGlobal.ProgramFlag
                    ' ProgramFlag 1 lengthens the slit from 4.5 to 6.5.
                    Case 1
                        dPlacket = PLACKETSTEP + 2
                    Case Else
                        dPlacket = PLACKETSTEP
                End Select
                ' TopPlacket is set dPlacket along the wrist, then turned about BottomPlacket1 by
                ' gdRAngle at the same length. The slit therefore leaves the wrist line at that
                ' angle and is drawn as one dart leg.
                Call modCalculations.Locate(BottomPlacket1, TopWristPt, dPlacket, TopPlacket)
                Call modCalculations.LinePt(BottomPlacket1, TopPlacket, dPlacket, modLIBGlobals.gdRAngle, TopPlacket)
                Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

            Case "Bias Bound"
                ' Bias bound: a slit of 3 turned off the wrist. Two legs run from its tip to
                ' points passed as 0.125 and -0.125 from BottomPlacket1 toward BottomWristPt, with
                ' an ease marking at the first.
                Call modCalculations.Locate(BottomPlacket1, TopWristPt, 3, TopPlacket)
                Call modCalculations.LinePt(BottomPlacket1, TopPlacket, 3, modLIBGlobals.gdRAngle, TopPlacket)
                Call modCalculations.Locate(BottomPlacket1, BottomWristPt, 0.125, pWristPlacket1)
                Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                Call modMarkings.FilledEaseCircleMarking(pWristPlacket1)
                Call modCalculations.Locate(BottomPlacket1, BottomWristPt, -0.125, pWristPlacket1)
                Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)

                Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

            Case Else
                If modStructures.udtStyle.SleeveCuff > 0 Then
                    Select Case modStructures.udtStyle.SleeveCuff
                        ' These cuff types draw no placket. Type 2 repeats the bias-bound shape,
                        ' and any other positive type gets ease markings at the four placket
                        ' points; SleeveCuff 0 draws nothing.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18

                        Case 2
                            Call modCalculations.Locate(BottomPlacket1, TopWristPt, 3, TopPlacket)
                            Call modCalculations.LinePt(BottomPlacket1, TopPlacket, 3, modLIBGlobals.gdRAngle, TopPlacket)
                            Call modCalculations.Locate(BottomPlacket1, BottomWristPt, 0.125, pWristPlacket1)
                            Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                            Call modMarkings.FilledEaseCircleMarking(pWristPlacket1)
                            Call modCalculations.Locate(BottomPlacket1, BottomWristPt, -0.125, pWristPlacket1)
                            Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                            Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

                        Case Else
                            Call modMarkings.FilledEaseCircleMarking(BottomPlacket1)
                            Call modMarkings.EaseCircleMarking(TopPlacket)
                            Call modMarkings.EaseRectangleMarking(pWristPlacket1)
                            Call modMarkings.EaseRectangleMarking(pBottomPlacket1)
                    End Select
                End If
        End Select

        If modStructures.udtStyle.NumBTorsoDarts > 0 Then
            ' Back torso darts are drawn only when requested.
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        If modLIBGlobals.giGarmentType <> 5 Then
            'Shorts do not need a skirt section.
            Call DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        If modStructures.udtStyle.Casing Then
            ' When Casing is set, a back waist casing sized from BChest is added.
            Call modSheathHemlineShapes.DrawBackWaistCasing(BChest)
        End If

        ' The back label sits 2 before the yoke line and the yoke-back label 4 past it, both 3
        ' inside -gdBodyWidth.
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = pYokeTemp.Y - 2
        modLIBGlobals.gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = pYokeTemp.Y + 4
        modLIBGlobals.gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        ' Seams are added to the back and yoke back under the same condition.
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        End If

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        End If

        ' The back and yoke back share X = -((SleeveLength + 6) * 2), which is -56 for
        ' SleeveLength 22; the yoke also gets Y 4. That shared X becomes gdBackXOffset.
        dpP0.X = -((modStructures.udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = -((modStructures.udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        Call SeparatePieces(132, dpP0)

        'BackXOffset for Complete functions and probably others.
        modLIBGlobals.gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the yoked princess front as three pieces: yoke front (131), front panel (100) and
    ''' side front (102). The yoke line always sits 1.5 past pShoulderTemp, whatever the YokeStyle.
    ''' The princess seam drops from the yoke line at FUDartPoint.X through the apex to the waist
    ''' legs, and the arm hole and yoke seam are drawn on each piece that borders them. No hem
    ''' allowance is drawn; exceptions go to GeneralError.
    ''' </summary>
    Friend Sub SheathYokedDolmanPrincessFront()
        Dim pShoulderTemp As Point2d
        Try
            'SheathYokedDolmanPrincessFrontArmDepth
            ' SheathYokedDolmanFrontArmDepthMeasure
            'Yokes can be either FYoke or BYoke, not both.

            Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' Quarter of chest plus ease, as in the plain and yoked fronts.
            FChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4

            modDartCalculations.GetWaist(FWaist, BWaist)
            modDartCalculations.GetHip(FHip, BHip)
            modDartCalculations.GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            modDartCalculations.GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Select Case modLIBGlobals.giGarmentType
                Case 13, 14
                    dSleeveCapHeight = 2 ' Overhang ease
                Case Else
                    dSleeveCapHeight = 4
            End Select

            Dim pYoke As Point2d

            Depth = modStructures.udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

            'SheathYokedDolmanFrontFinalCalculations
            NeckPt.X = modLIBGlobals.gdpFNeckPt.X
            NeckPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ' SheathYokedDolmanFrontFinalCalculations
            ShoulderPt.X = modLIBGlobals.gdpFShldPt.X
            ' ShoulderPt takes the neck's Y, so the overarm line is level.
            ShoulderPt.Y = modLIBGlobals.gdpFNeckPt.Y

            ' SheathYokedDolmanPrincessFrontFinalCalculationsWaist
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' The waist dart legs lie on Y = 0, each half of FWDart from FUDartPoint.X.
            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            WaistLeftDart.Y = 0

            'SheathYokedDolmanTopWrist
            modLIBGlobals.gdFShLth = modCalculations.LINELENGTH(NeckPt, ShoulderPt)
            ' The wrist is built as in the yoked front, turned by -gdRAngle.
            Call modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)
            Call modCalculations.Locate(TopWristPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
            Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, BottomWristPt)

            'SheathYokedDolmanTorsoArmHole
            LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
            ' pShoulderTemp lies half the side seam out along the underarm from FArmDepth.
            Call modCalculations.Locate(FArmDepth, BottomWristPt, LegLength / 2, pShoulderTemp)

            'SheathYokedDolmanPieceYokeFront
            pYoke.X = 0
            ' Unlike the yoked front, YokeStyle does not shift this line, so FYokeDepth has no
            ' effect here.
            pYoke.Y = pShoulderTemp.Y + 1.5

            'yoke neck 
            Call modNecklineShapesFront.DrawYokeFrontNeckline(pYoke.Y)

            ' Layer 131 is selected after the yoke neckline call. The overarm, wrist, underarm and
            ' first arm hole lines below belong to the yoke front.
            modLIBGlobals.gActiveCAD.SetLayer(-1, 131)
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYFront)

            'SheathYokedDolmanFrontShoulder
            Call modFunctionCalls.AddLineBP(NeckPt, TopWristPt)
            Call modCalculations.Locate(NeckPt, TopWristPt, modLIBGlobals.gdFShLth, ShoulderPt)

            'SheathYokedDolmanFrontShoulderMarking
            modMarkings.FilledRectangleMarking(ShoulderPt)

            'SheathYokedDolmanFrontTopWrist
            Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
            ' The full wrist is twice the drawn half.
            modLIBGlobals.gdFinWrist = modCalculations.LINELENGTH(TopWristPt, BottomWristPt) * 2

            'SheathYokedDolmanFrontUnderBust
            Call modFunctionCalls.AddLineBP(BottomWristPt, pShoulderTemp)
            modMarkings.FilledCircleMarking(pShoulderTemp)

            'SheathYokedDolmanFrontArmHoleYoke
            dpP0.X = ShoulderPt.X
            dpP0.Y = pShoulderTemp.Y + 1.5

            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)
            ' The yoke's lower edge runs straight from the arm hole top to the center point pYoke.
            Call modFunctionCalls.AddLineBP(dpP0, pYoke)

            'SheathYokedDolmanFrontNeck
            modLIBGlobals.gActiveCAD.SetLayer(-1, 100)
            ' The front panel, layer 100, starts here, with its center front drawn from the yoke
            ' point down.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            'SheathYokedDolmanFrontCenterLine
            Call modNecklineClosuresFront.DrawAlternateCenterFront(pYoke, FrontFinLength, FExtension, HemAllowance, 100, modLayerConstants.colUFront)
            '2015-01 added Darts
            ShoulderRight.X = FUDartPoint.X
            ' Both princess seam ends sit on the yoke line directly above the apex, so the seam
            ' drops from the yoke to FUDartPoint.
            ShoulderRight.Y = pYoke.Y

            ShoulderLeft.X = FUDartPoint.X
            ShoulderLeft.Y = pYoke.Y

            ' The front panel's yoke edge runs from the seam end to the center.
            Call modFunctionCalls.AddLineBP(ShoulderRight, pYoke)

            'SheathYokedDolmanFrontNecklineYoke
            If modStructures.udtStyle.YokeStyle = 4 Then 'Button gap
                ' YokeStyle 4 adds a circle marking 0.5 from the center on the yoke line.
                dpP0.X = pYoke.X - 0.5
                dpP0.Y = pYoke.Y

                Call modMarkings.CircleMarking(dpP0)
            End If

            ' The front panel's side of the princess seam: yoke line to apex to right waist leg.
            Call modFunctionCalls.AddLineBP(ShoulderRight, FUDartPoint)
            Call modFunctionCalls.AddLineBP(FUDartPoint, WaistRightDart)

            'SheathYokedDolmanPrincessFrontDarts placket
            modLIBGlobals.gActiveCAD.SetLayer(-1, 102)
            ' The side front, layer 102, gets the mirrored seam legs, its own arm hole curve, a
            ' yoke edge from the arm hole to the seam and the underarm.
            modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

            Call modFunctionCalls.AddLineBP(ShoulderLeft, FUDartPoint)
            Call modFunctionCalls.AddLineBP(WaistLeftDart, FUDartPoint)

            'SheathYokedDolmanFrontArmHole
            dpP0.X = ShoulderPt.X
            dpP0.Y = pShoulderTemp.Y + 1.5
            dpP1.X = ShoulderPt.X - 0.25
            dpP1.Y = dpP0.Y
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)
            ' The side front's yoke edge stops at ShoulderLeft, so together with the panel's edge
            ' the whole yoke line is covered once per piece.
            Call modFunctionCalls.AddLineBP(dpP0, ShoulderLeft)

            Select Case modStructures.udtStyle.KimonoStyle
                ' Curved underarm, built as in the yoked front but drawn on the side front.
                Case 1
                    'Bust tucks use a goofy looking shape 
                    LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
                    Call modCalculations.Locate(FArmDepth, FSideWaist, LegLength / 2, P0)
                    'SheathKimonoParaglanFront-BackMarkings or SheathYokedDolmanFrontFinalCalculations
                    Call modCalculations.LocateMid(P0, pShoulderTemp, P2)
                    LegLength = modCalculations.LINELENGTH(FArmDepth, P2)
                    Call modCalculations.Locate(P2, FArmDepth, LegLength / 2, P2)
                    Call modFunctionCalls.AddArcBP(P0, P2, pShoulderTemp)

                    ' SheathYokedDolmanFrontFinalCalculations
                    If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                        ' For WaistFit 3, only the routine's FSideWaist moves under the underarm
                        ' corner.
                        FSideWaist.X = FArmDepth.X
                    End If

                    ' SheathYokedDolmanFrontFinalCalculations
                    Call modFunctionCalls.AddLineBP(FSideWaist, P0)

                    modMarkings.FilledCircleMarking(P0)
                    modMarkings.FilledCircleMarking(pShoulderTemp)

                Case 2
                    'UnderSleeveParagon
                    Call modFunctionCalls.AddLineBP(pShoulderTemp, FArmDepth)

                    ' SheathKimonoParaglanFront-BackMarkings
                    Call modCalculations.Locate(FArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)
                    ' The corner-style underarm and its markings go on the side front.
                    Call modMarkings.RectangleMarking(dpP0)

                    ' SheathKimonoParaglanFront-BackMarkings
                    If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                        FSideWaist.X = FArmDepth.X
                    End If

                    ' SheathYokedDolmanFrontFinalCalculations
                    Call modFunctionCalls.AddLineBP(FSideWaist, FArmDepth)

                    ' SheathKimonoParaglanFront-BackMarkings
                    Call modCalculations.Locate(FArmDepth, FSideWaist, modStructures.udtSetting.SeamAll, dpP0)
                    Call modMarkings.DrawDiamondMarking(dpP0)
                    Call modCalculations.Locate(FArmDepth, FSideWaist, 3, P0)
                    Call modCalculations.Locate(FArmDepth, BottomWristPt, 3, P1)
                    Call modCalculations.LocateMid(P0, P1, P2)
                    LegLength = modCalculations.LINELENGTH(FArmDepth, P2)
                    Call modCalculations.Locate(P2, FArmDepth, LegLength + 3, P0)
                    Call modMarkings.DrawMarkings(FArmDepth, P0)
                    Call modMarkings.CircleMarking(P0)
            End Select
            ' The grainline runs 2 before the yoke line down to 2 past the front finished length,
            ' 2 from the apex toward -X.
            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = ShoulderRight.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 2
            Call modMarkings.DrawGrainline(dpP0, dpP1)

            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                Call SheathFrontWaistDarts()
            End If

            If modLIBGlobals.giGarmentType <> 5 Then
                'Shorts do not need a skirt section.
                Call modSheathSkirts.DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            'additional notes for transfer 
            dpP0.X = ShoulderRight.X + 2
            ' Labels sit near the yoke line: front and side front 2 before it on either side of
            ' the seam, yoke 4 past it.
            dpP0.Y = pYoke.Y - 2
            modLIBGlobals.gsPieceName = "Front"
            modText.DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderLeft.X - 3
            dpP0.Y = pYoke.Y - 2
            modLIBGlobals.gsPieceName = "Side Front"
            modText.DrawText(dpP0, 102)

            dpP0.X = modLIBGlobals.gdpFShldPt.X + 2
            dpP0.Y = pYoke.Y + 4
            modLIBGlobals.gsPieceName = "Yoke Front"
            modText.DrawText(dpP0, 131)

            ' Each of the three layers gets its own seam pass under the same condition.
            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(100, modLayerConstants.colUFront, True)
            End If

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(102, modLayerConstants.colUSFront, True)
            End If

            If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
                'Shorts do not add seam allowance 
                modMarkings.AddSeams(131, modLayerConstants.colYFront, True)
            End If

            If modStructures.udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

            ' The side front gets (-4, 0) and the yoke front (0, 4) for SeparatePieces.
            dpP0.X = -4
            dpP0.Y = 0
            Call modMarkings.SeparatePieces(102, dpP0)

            dpP0.X = 0
            dpP0.Y = 4
            Call modMarkings.SeparatePieces(131, dpP0)

        Catch ex As Exception
            modErrorCodes.GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the yoked princess back as yoke back (132), back panel (104) and side back (105),
    ''' mirroring the yoked princess front. The seam drops from the yoke line at BUDartPoint.X with
    ''' both a straight line and a 0.25 arc to each seam end. It includes the inline wrist placket
    ''' without a "Tailored" case and has no Try block. The three pieces are then offset, and the
    ''' back and side-back X values are stored.
    ''' </summary>
    Friend Sub SheathYokedDolmanPrincessBack()
        Dim pShoulderTemp As Point2d
        Dim TopPlacket As Point2d
        Dim pBottomPlacket1 As Point2d
        Dim BottomPlacket1 As Point2d
        Dim pYoke As Point2d

        ' GetExtensions fills BExtension for the center back below.
        modNecklineCalculations.GetExtensions(FExtension, BExtension)
        Call GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        BChest = (modStructures.udtMeas.ChestCir + modStructures.udtSetting.ChestEase) / 4

        modDartCalculations.GetWaist(FWaist, BWaist)
        modDartCalculations.GetHip(FHip, BHip)
        modDartCalculations.GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call modDartCalculations.GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Select Case modLIBGlobals.giGarmentType
            Case 13, 14
                dSleeveCapHeight = 2 ' Overhang ease
            Case Else
                dSleeveCapHeight = 4
        End Select

        ' Yoked arm depth uses 0.44 of Cb.
        Depth = modStructures.udtMeas.Cb * 0.44

        BArmDepth.X = -(modLIBGlobals.gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - modStructures.udtSetting.Armdrop

        ' SheathYokedDolmanFrontFinalCalculationsWaist
        BWDart = GetBackDartWidth(BWaist, BHip)
        ' The back waist dart legs lie on Y = 0, each half of BWDart from BUDartPoint.X.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        'SheathYokedDolmanBackNeck
        NeckPt.X = modLIBGlobals.gdpBNeckPt.X
        NeckPt.Y = modLIBGlobals.gdpBNeckPt.Y

        'SheathYokedDolmanBackShoulder
        ShoulderPt.X = modLIBGlobals.gdpBShldPt.X
        ShoulderPt.Y = modLIBGlobals.gdpBNeckPt.Y

        Call modCalculations.Locate(NeckPt, ShoulderPt, modStructures.udtSetting.SleeveLength + dSleeveCapHeight + modLIBGlobals.gdFShLth, TopWristPt)
        ' gdFShLth, the stored front shoulder length, places ShoulderPt and sizes the wrist
        ' distance.
        Call modCalculations.Locate(NeckPt, ShoulderPt, modLIBGlobals.gdFShLth, ShoulderPt)
        Call modCalculations.Locate(TopWristPt, ShoulderPt, modStructures.udtSetting.SleeveHemCir / 2, BottomWristPt)
        Call modCalculations.LinePt(TopWristPt, BottomWristPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, BottomWristPt)

        'SheathYokedDolmanTorsoArmHole
        LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
        ' As in the yoked back, pShoulderTemp is sized from the front fields FArmDepth and
        ' FSideWaist, which this routine does not set.
        Call modCalculations.Locate(FArmDepth, BottomWristPt, LegLength / 2, pShoulderTemp)

        'SheathYokedDolmanBackYoke
        pYoke.X = -modLIBGlobals.gdBodyWidth
        ' The yoke line reaches center back at -gdBodyWidth and sits 1.5 past pShoulderTemp for
        ' every YokeStyle.
        pYoke.Y = pShoulderTemp.Y + 1.5

        '2015-01 added Princess version
        ShoulderLeft.X = BUDartPoint.X
        ' Both seam ends sit on the yoke line above the back apex.
        ShoulderLeft.Y = pYoke.Y

        ShoulderRight.X = BUDartPoint.X
        ShoulderRight.Y = pYoke.Y

        'yoke neck 
        modLIBGlobals.gActiveCAD.SetLayer(-1, 132)
        ' The yoke neckline, overarm line, shoulder marking, wrist, underarm and yoke edge below
        ' go on layer 132.
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colYBack)

        Call modNecklineShapesBack.DrawYokeBackNeckline(pYoke.Y)

        Call modFunctionCalls.AddLineBP(NeckPt, TopWristPt)
        modMarkings.FilledRectangleMarking(ShoulderPt)

        Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)
        Call modFunctionCalls.AddLineBP(BottomWristPt, pShoulderTemp)

        'SheathYokedDolmanBackArmHoleYoke
        dpP0.X = ShoulderPt.X
        dpP0.Y = pShoulderTemp.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)
        ' The yoke's lower edge runs straight from the arm hole top to center back.
        Call modFunctionCalls.AddLineBP(dpP0, pYoke)

        'SheathYokedDolmanBackNeckline
        modLIBGlobals.gActiveCAD.SetLayer(-1, 104)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
        ' The back panel, layer 104, starts with its center back from the yoke point.
        Call modNecklineClosuresBack.DrawAlternateCenterBack(pYoke, BackFinLength, HemAllowance, BExtension, 104, modLayerConstants.colUBack)

        'lining 
        Call modFunctionCalls.AddLineBP(ShoulderLeft, pYoke)

        'SheathYokedDolmanPrincessBackPlacket
        Call modFunctionCalls.AddLineBP(BUDartPoint, WaistLeftDart)
        ' The back panel's seam gets a straight line to the waist leg and, to the yoke, both a
        ' straight line and an arc through a point 0.25 from the apex.
        Call modFunctionCalls.AddLineBP(BUDartPoint, ShoulderLeft)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25

        'SheathYokedDolmanPrincessBackPlacket
        Call modFunctionCalls.AddArcBP(BUDartPoint, dpP0, ShoulderLeft)

        modLIBGlobals.gActiveCAD.SetLayer(-1, 105)
        ' The side back, layer 105, gets its own arm hole curve, a yoke edge from the seam to the
        ' arm hole, and the mirrored seam lines and arc.
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

        'SheathYokedDolmanPrincessBackArmHole
        dpP0.X = ShoulderPt.X
        dpP0.Y = pShoulderTemp.Y + 1.5
        dpP1.X = ShoulderPt.X + 0.25
        dpP1.Y = dpP0.Y
        Call modFunctionCalls.AddArcBP(dpP0, dpP1, pShoulderTemp)

        Call modFunctionCalls.AddLineBP(ShoulderRight, dpP0)
        Call modFunctionCalls.AddLineBP(BUDartPoint, ShoulderRight)
        Call modFunctionCalls.AddLineBP(WaistRightDart, BUDartPoint)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BUDartPoint.Y + 0.25
        Call modFunctionCalls.AddArcBP(BUDartPoint, dpP0, ShoulderRight)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = ShoulderRight.Y - 2
        dpP1.X = dpP0.X
        dpP1.Y = BackFinLength + 2
        ' The grainline runs 2 past the apex in X, from 2 before the yoke line to 2 past the back
        ' finished length.
        Call modMarkings.DrawGrainline(dpP0, dpP1)

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                'Bust tucks use a goofy looking shape 
                LegLength = modCalculations.LINELENGTH(BArmDepth, BSideWaist)
                ' Curved underarm for KimonoStyle 1, drawn on the side back.
                Call modCalculations.Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                'SheathKimonoParaglanFront-BackMarkings or SheathYokedDolmanFrontFinalCalculations
                Call modCalculations.LocateMid(P0, pShoulderTemp, P2)
                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                Call modCalculations.Locate(P2, BArmDepth, LegLength / 2, P2)
                Call modFunctionCalls.AddArcBP(P0, P2, pShoulderTemp)

                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    ' For WaistFit 3, only the routine's BSideWaist moves under the corner.
                    BSideWaist.X = BArmDepth.X
                End If

                Call modFunctionCalls.AddLineBP(BSideWaist, P0)

                modMarkings.FilledCircleMarking(P0)
                modMarkings.FilledCircleMarking(pShoulderTemp)

            Case 2
                ' SheathKimonoParaglanFromUnderSleeve
                Call modFunctionCalls.AddLineBP(pShoulderTemp, BArmDepth)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(BArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modMarkings.RectangleMarking(dpP0)

                ' SheathKimonoParaglanFront-BackMarkings
                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    BSideWaist.X = BArmDepth.X
                End If

                Call modFunctionCalls.AddLineBP(BSideWaist, BArmDepth)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(BArmDepth, BSideWaist, modStructures.udtSetting.SeamAll, dpP0)
                Call modMarkings.DrawDiamondMarking(dpP0)
                Call modCalculations.Locate(BArmDepth, BSideWaist, 3, P0)
                Call modCalculations.Locate(BArmDepth, BottomWristPt, 3, P1)
                Call modCalculations.LocateMid(P0, P1, P2)
                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                ' The circle marking goes 3 beyond BArmDepth on the bisector of the corner.
                Call modCalculations.Locate(P2, BArmDepth, LegLength + 3, P0)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modMarkings.DrawMarkings(BArmDepth, P0)

                ' SheathKimonoParaglanFront-BackMarkings
                Call modMarkings.CircleMarking(P0)
        End Select

        'SheathYokedDolmanBackPlacket
        Dim ArmLength As Double
        Dim pWristPlacket1 As Point2d
        ' The placket points are placed as in the yoked back: a quarter of the wrist from
        ' BottomWristPt, with 0.5, 1 and 1.5 offsets.
        ArmLength = modCalculations.LINELENGTH(TopWristPt, BottomWristPt)
        Call modCalculations.Locate(BottomWristPt, TopWristPt, ArmLength / 4, BottomPlacket1)
        Call modCalculations.Locate(BottomWristPt, TopWristPt, ArmLength / 4 - 0.5, pWristPlacket1)
        Call modCalculations.Locate(BottomPlacket1, TopWristPt, 1, TopPlacket)
        Call modCalculations.Locate(BottomPlacket1, TopWristPt, 1.5, pBottomPlacket1)

        ' There is no "Tailored" case here, so that text falls to Case Else and is handled by the
        ' cuff type.
        Select Case modStructures.udtStyleText.SleevePlacket
            Case "Bias Bound"
                Call modCalculations.Locate(BottomPlacket1, TopWristPt, 3, TopPlacket)
                Call modCalculations.LinePt(BottomPlacket1, TopPlacket, 3, modLIBGlobals.gdRAngle, TopPlacket)
                Call modCalculations.Locate(BottomPlacket1, BottomWristPt, 0.125, pWristPlacket1)
                Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                Call modMarkings.FilledEaseCircleMarking(pWristPlacket1)
                Call modCalculations.Locate(BottomPlacket1, BottomWristPt, -0.125, pWristPlacket1)
                Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

            Case Else
                If modStructures.udtStyle.SleeveCuff > 0 Then
                    Select Case modStructures.udtStyle.SleeveCuff
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18

                        Case 2
                            Call modCalculations.Locate(BottomPlacket1, TopWristPt, 3, TopPlacket)
                            Call modCalculations.LinePt(BottomPlacket1, TopPlacket, 3, modLIBGlobals.gdRAngle, TopPlacket)
                            Call modCalculations.Locate(BottomPlacket1, BottomWristPt, 0.125, pWristPlacket1)
                            Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                            Call modMarkings.FilledEaseCircleMarking(pWristPlacket1)
                            Call modCalculations.Locate(BottomPlacket1, BottomWristPt, -0.125, pWristPlacket1)
                            Call modMarkings.DrawDartLeg(TopPlacket, pWristPlacket1)
                            Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

                        Case Else
                            Call modMarkings.FilledEaseCircleMarking(BottomPlacket1)
                            Call modMarkings.EaseCircleMarking(TopPlacket)
                            Call modMarkings.EaseRectangleMarking(pWristPlacket1)
                            Call modMarkings.EaseRectangleMarking(pBottomPlacket1)
                    End Select
                End If
        End Select

        If modStructures.udtStyle.NumBTorsoDarts > 0 Then
            ' Back torso darts are drawn only when requested.
            Call modSheathWaistDarts.SheathBackWaistDarts()
        End If

        If modLIBGlobals.giGarmentType <> 5 Then
            'Shorts do not need a skirt section.
            Call modSheathSkirts.DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        'additional notes for transfer 
        dpP0.X = -(modLIBGlobals.gdBodyWidth - 1)
        ' Labels: back 1 inside -gdBodyWidth, side back 1 past the apex, both 2 before the yoke
        ' line; yoke back 4 past it.
        dpP0.Y = pYoke.Y - 2
        modLIBGlobals.gsPieceName = "Back"
        modText.DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = pYoke.Y - 2
        modLIBGlobals.gsPieceName = "Side Back"
        modText.DrawText(dpP0, 105)

        dpP0.X = -(modLIBGlobals.gdBodyWidth - 3)
        dpP0.Y = pYoke.Y + 4
        modLIBGlobals.gsPieceName = "Yoke Back"
        modText.DrawText(dpP0, 132)

        ' Each of the three layers gets its own seam pass under the same condition.
        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(104, modLayerConstants.colUBack, True)
        End If

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(105, modLayerConstants.colUSBack, True)
        End If

        If modLIBGlobals.giGarmentType <> 5 And modStructures.udtSetting.SeamAll > 0 Then
            'Shorts do not add seam allowance 
            modMarkings.AddSeams(132, modLayerConstants.colYBack, True)
        End If


        ' For SleeveLength 22, the back goes to -56 and that X is kept in gdBackXOffset before
        ' dpP0 is reused.
        dpP0.X = -((modStructures.udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        modMarkings.SeparatePieces(104, dpP0)

        'BackXOffset for Complete functions and probably others.
        modLIBGlobals.gdBackXOffset = dpP0.X

        ' The side back goes to -(SleeveLength * 2), -44 in the example, kept in
        ' gdSideBackXOffset.
        dpP0.X = -(modStructures.udtSetting.SleeveLength * 2)
        dpP0.Y = 0
        modMarkings.SeparatePieces(105, dpP0)

        modLIBGlobals.gdSideBackXOffset = dpP0.X

        ' The yoke back shares the back's X, -56, with Y 4.
        dpP0.X = -((modStructures.udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 4
        modMarkings.SeparatePieces(132, dpP0)

    End Sub

#End Region

#Region "Convertible Dolman"

    ''' <summary>
    ''' Splits a front dolman sleeve into a body part and a detachable short sleeve on layer 126.
    ''' The ByVal parameters shadow the module fields of the same names, so moving them here does
    ''' not change the caller's points, but ShortTopPt, ShortBottomPt, P0 and P1 are module fields
    ''' and are overwritten. It draws the short hem and a shoulder placket on the caller's active
    ''' layer, then the short-sleeve piece with its own placket on 126, the front shoulder line
    ''' chosen by FDarts, and seams on 126 when SeamAll is positive. Layer 126 stays active on
    ''' return.
    ''' </summary>
    Friend Sub ConvertibleDolmanSleeveFront(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal MidShoulderPt As Point2d, ByVal MidSidePt As Point2d, ByVal FArmDepth As Point2d)

        'Shoulder Placket 
        Dim iButtonWidth As Double = (modStructures.udtSetting.ButtonWidth * 2) + 0.375
        ' The short hem top lies SleeveShortLen + 6 + gdFShLth from the neck along the shoulder
        ' direction. For example, 6 + 6 + 5 puts it 17 out.
        Call modCalculations.Locate(NeckPt, ShoulderPt, modDefaultsStructures.udtDefault.SleeveShortLen + 6 + modLIBGlobals.gdFShLth, ShortTopPt)
        Call modCalculations.Locate(ShortTopPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, ShortBottomPt)
        ' The short hem starts half the hem circumference long and is turned by -gdRAngle, as for
        ' the full wrist line.
        Call modCalculations.LinePt(ShortTopPt, ShortBottomPt, modStructures.udtSetting.SleeveHemCir / 2, -modLIBGlobals.gdRAngle, ShortBottomPt)

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                ' KimonoStyle 1 moves ShortBottomPt to where the short hem line meets the line
                ' from BottomWristPt to MidSidePt. KimonoStyle 2 uses the line to FArmDepth
                ' instead. Other styles keep the turned point and draw no underarm line here.
                Call modCalculations.FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                Call modFunctionCalls.AddLineBP(ShortBottomPt, MidSidePt)

            Case 2
                Call modCalculations.FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, FArmDepth, ShortBottomPt)
                Call modFunctionCalls.AddLineBP(ShortBottomPt, FArmDepth)
        End Select

        ' This hemline is drawn on the caller's layer, so the body side gets the short hem edge.
        Call modMarkings.DrawHemline(ShortTopPt, ShortBottomPt)
        ' The shoulder placket extends toward -X by ButtonWidth * 2 + 0.375; ButtonWidth 0.5 gives
        ' 1.375. The top edge is left out when ShoulderPlacket is set.
        P0.X = ShortTopPt.X - iButtonWidth
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y

        If Not modStructures.udtStyle.ShoulderPlacket Then Call modFunctionCalls.AddLineBP(ShortTopPt, P0)
        Call modFunctionCalls.AddLineBP(ShortBottomPt, P1)
        Call modFunctionCalls.AddLineBP(P0, P1)

        ' The placket's center line at half the width (0.6875 in the example) is drawn with
        ' DrawMarkings.
        P0.X = ShortTopPt.X - iButtonWidth / 2
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y

        Call modMarkings.DrawMarkings(P0, P1)

        ' The short-sleeve piece goes on layer 126: the same hem, the underarm from the wrist to
        ' ShortBottomPt, and the wrist line.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 126)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSleeveShort)

        Call modMarkings.DrawHemline(ShortTopPt, ShortBottomPt)
        Call modFunctionCalls.AddLineBP(BottomWristPt, ShortBottomPt)
        Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

        'Button Placket
        iButtonWidth = modStructures.udtSetting.ButtonWidth + 0.25
        ' The button placket on the short sleeve extends the other way, toward +X, by ButtonWidth
        ' + 0.25; 0.5 gives 0.75.
        P0.X = ShortTopPt.X + iButtonWidth
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y

        If Not modStructures.udtStyle.ShoulderPlacket Then Call modFunctionCalls.AddLineBP(ShortTopPt, P0)
        Call modFunctionCalls.AddLineBP(ShortBottomPt, P1)
        Call modFunctionCalls.AddLineBP(P0, P1)

        'Front Shoulderline 
        Select Case modStructures.udtStyle.FDarts
            ' FDarts 1 draws the princess shoulder line through MidShoulderPt; any other value
            ' draws the plain dolman shoulder line to the short hem.
            Case 1
                Call modDrawShoulderlines.DrawFrontShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)

            Case Else
                Call modDrawShoulderlines.DrawFrontShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)
        End Select

        ' Only SeamAll is checked here; the garment type is not tested before adding seams to
        ' layer 126.
        If modStructures.udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(126, modLayerConstants.colSleeveShort, True)
        End If

    End Sub

    ''' <summary>
    ''' Back counterpart of ConvertibleDolmanSleeveFront, with every sign flipped. The short hem is
    ''' turned by +gdRAngle, the shoulder placket extends toward +X and the short-sleeve button
    ''' placket toward -X. The short-sleeve piece goes on layer 127 with colSleeveShortBack, and the
    ''' back shoulder line is chosen by BDarts. Parameters are ByVal copies; ShortTopPt,
    ''' ShortBottomPt, P0 and P1 are overwritten, and layer 127 stays active on return.
    ''' </summary>
    Friend Sub ConvertibleDolmanSleeveBack(ByVal NeckPt As Point2d, ByVal ShoulderPt As Point2d, ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal MidShoulderPt As Point2d, ByVal MidSidePt As Point2d, ByVal BArmDepth As Point2d)

        'Shoulder Placket
        Dim iButtonWidth As Double = (modStructures.udtSetting.ButtonWidth * 2) + 0.375
        ' The short hem top lies SleeveShortLen + 6 + gdFShLth from the neck, the same distance as
        ' on the front.
        Call modCalculations.Locate(NeckPt, ShoulderPt, modDefaultsStructures.udtDefault.SleeveShortLen + 6 + modLIBGlobals.gdFShLth, ShortTopPt)
        Call modCalculations.Locate(ShortTopPt, NeckPt, modStructures.udtSetting.SleeveHemCir / 2, ShortBottomPt)
        Call modCalculations.LinePt(ShortTopPt, ShortBottomPt, modStructures.udtSetting.SleeveHemCir / 2, modLIBGlobals.gdRAngle, ShortBottomPt)

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                ' The short hem end moves onto the underarm: toward MidSidePt for KimonoStyle 1 or
                ' toward BArmDepth for KimonoStyle 2. Other styles keep the turned point.
                Call modCalculations.FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, MidSidePt, ShortBottomPt)
                Call modFunctionCalls.AddLineBP(ShortBottomPt, MidSidePt)

            Case 2
                Call modCalculations.FindInt(ShortTopPt, ShortBottomPt, BottomWristPt, BArmDepth, ShortBottomPt)
                Call modFunctionCalls.AddLineBP(ShortBottomPt, BArmDepth)
        End Select

        Call modMarkings.DrawHemline(ShortTopPt, ShortBottomPt)
        ' The shoulder placket extends toward +X by ButtonWidth * 2 + 0.375, mirroring the front's
        ' -X.
        P0.X = ShortTopPt.X + iButtonWidth
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y

        If Not modStructures.udtStyle.ShoulderPlacket Then Call modFunctionCalls.AddLineBP(ShortTopPt, P0)
        Call modFunctionCalls.AddLineBP(ShortBottomPt, P1)
        Call modFunctionCalls.AddLineBP(P0, P1)

        ' The placket center line sits at half that width.
        P0.X = ShortTopPt.X + iButtonWidth / 2
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y

        Call modMarkings.DrawMarkings(P0, P1)

        ' The short-sleeve back piece goes on layer 127.
        modLIBGlobals.gActiveCAD.SetLayer(-1, 127)
        modLIBGlobals.gActiveCAD.SetColor(-1, modLayerConstants.colSleeveShortBack)

        Call modMarkings.DrawHemline(ShortTopPt, ShortBottomPt)
        Call modFunctionCalls.AddLineBP(BottomWristPt, ShortBottomPt)
        Call modFunctionCalls.AddLineBP(TopWristPt, BottomWristPt)

        'Button Placket
        iButtonWidth = modStructures.udtSetting.ButtonWidth + 0.25
        ' The button placket extends toward -X by ButtonWidth + 0.25.
        P0.X = ShortTopPt.X - iButtonWidth
        P0.Y = ShortTopPt.Y
        P1.X = P0.X
        P1.Y = ShortBottomPt.Y

        If Not modStructures.udtStyle.ShoulderPlacket Then Call modFunctionCalls.AddLineBP(ShortTopPt, P0)
        Call modFunctionCalls.AddLineBP(ShortBottomPt, P1)
        Call modFunctionCalls.AddLineBP(P0, P1)

        '2011-11 bug fix
        'Back Shoulderline 
        Select Case modStructures.udtStyle.BDarts
            ' BDarts 1 draws the princess back shoulder line through MidShoulderPt; other values
            ' draw the plain dolman back shoulder line.
            Case 1
                Call modDrawShoulderlines.DrawBackShoulderLineDolmanPrincess(NeckPt, TopWristPt, MidShoulderPt, ShortTopPt)

            Case Else
                Call modDrawShoulderlines.DrawBackShoulderLineDolman(NeckPt, TopWristPt, ShortTopPt)
        End Select

        ' Seams are added on layer 127 when SeamAll is positive.
        If modStructures.udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(127, modLayerConstants.colSleeveShortBack, True)
        End If

    End Sub

    ''' <summary>
    ''' Draws the wrist placket for a cuffed dolman sleeve on the given layer. Placket points are
    ''' measured along the wrist line from BottomWristPt, and the shape is chosen first by the
    ''' SleevePlacket text and then by the cuff type. The "Tailored" slit is always 4.5 here, with
    ''' no ProgramFlag variant. Only the active layer and color are changed outside the local
    ''' points.
    ''' </summary>
    Friend Sub DolmanSleevePlacket(ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        Dim TopPlacket As Point2d
        Dim BottomPlacket0 As Point2d
        Dim pBottomPlacket1 As Point2d
        Dim BottomPlacket1 As Point2d
        Dim dWristTemp As Double
        Dim dPlacket As Double

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        ' The layer and color passed in stay active after return.
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

        'Sleeve Placket
        dWristTemp = modCalculations.LINELENGTH(TopWristPt, BottomWristPt)
        ' BottomPlacket1 is a quarter of the wrist from BottomWristPt, and BottomPlacket0 is 0.5
        ' nearer the bottom. TopPlacket and pBottomPlacket1 lie 1 and 1.5 further toward
        ' TopWristPt; a wrist of 5 gives 1.25, 0.75, 2.25 and 2.75.
        Call modCalculations.Locate(BottomWristPt, TopWristPt, dWristTemp / 4, BottomPlacket1)
        Call modCalculations.Locate(BottomWristPt, TopWristPt, dWristTemp / 4 - 0.5, BottomPlacket0)
        Call modCalculations.Locate(BottomPlacket1, TopWristPt, 1, TopPlacket)
        Call modCalculations.Locate(BottomPlacket1, TopWristPt, 1.5, pBottomPlacket1)

        Select Case modStructures.udtStyleText.SleevePlacket
            Case "Tailored"
                ' The tailored slit is 4.5 long, turned off the wrist line by gdRAngle about
                ' BottomPlacket1.
                dPlacket = 4.5
                Call modCalculations.Locate(BottomPlacket1, TopWristPt, dPlacket, TopPlacket)
                Call modCalculations.LinePt(BottomPlacket1, TopPlacket, dPlacket, modLIBGlobals.gdRAngle, TopPlacket)
                Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

            Case "Bias Bound"
                ' Bias bound: a 3-long slit with two legs from its tip to points passed as 0.125
                ' and -0.125 from BottomPlacket1 toward BottomWristPt, plus the slit itself.
                Call modCalculations.Locate(BottomPlacket1, TopWristPt, 3, TopPlacket)
                Call modCalculations.LinePt(BottomPlacket1, TopPlacket, 3, modLIBGlobals.gdRAngle, TopPlacket)
                Call modCalculations.Locate(BottomPlacket1, BottomWristPt, 0.125, BottomPlacket0)
                Call modMarkings.DrawDartLeg(TopPlacket, BottomPlacket0)
                Call modMarkings.FilledEaseCircleMarking(BottomPlacket0)
                Call modCalculations.Locate(BottomPlacket1, BottomWristPt, -0.125, BottomPlacket0)
                Call modMarkings.DrawDartLeg(TopPlacket, BottomPlacket0)

                Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

            Case Else
                If modStructures.udtStyle.SleeveCuff > 0 Then
                    Select Case modStructures.udtStyle.SleeveCuff
                        ' These cuff types draw nothing. Type 2 repeats the bias-bound shape, and
                        ' other positive types get ease markings at the four placket points;
                        ' SleeveCuff 0 draws nothing.
                        Case 3, 5, 6, 7, 8, 10, 11, 15, 16, 18

                        Case 2
                            Call modCalculations.Locate(BottomPlacket1, TopWristPt, 3, TopPlacket)
                            Call modCalculations.LinePt(BottomPlacket1, TopPlacket, 3, modLIBGlobals.gdRAngle, TopPlacket)
                            Call modCalculations.Locate(BottomPlacket1, BottomWristPt, 0.125, BottomPlacket0)
                            Call modMarkings.DrawDartLeg(TopPlacket, BottomPlacket0)
                            Call modMarkings.FilledEaseCircleMarking(BottomPlacket0)
                            Call modCalculations.Locate(BottomPlacket1, BottomWristPt, -0.125, BottomPlacket0)
                            Call modMarkings.DrawDartLeg(TopPlacket, BottomPlacket0)
                            Call modMarkings.DrawDartLeg(BottomPlacket1, TopPlacket)

                        Case Else
                            Call modMarkings.FilledEaseCircleMarking(BottomPlacket1)
                            Call modMarkings.EaseCircleMarking(TopPlacket)
                            Call modMarkings.EaseRectangleMarking(BottomPlacket0)
                            Call modMarkings.EaseRectangleMarking(pBottomPlacket1)
                    End Select
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Draws the front underarm seam and its markings for the two kimono styles on the given layer.
    ''' FSideWaist and MidSidePt are ByRef: the caller gets the underarm point back and, for a gored
    ''' waist, a side waist moved under the underarm. KimonoStyle 1 builds a curve from halfway down
    ''' the side seam to a matching point on the sleeve underarm; KimonoStyle 2 meets in a corner at
    ''' FArmDepth with seam and clip markings. Other styles draw nothing and leave both ByRef points
    ''' unchanged.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamFront(ByVal FArmDepth As Point2d, ByRef FSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        ' The caller's layer choice decides which piece receives the underarm.
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                'Bust tucks use a goofy looking shape 
                LegLength = modCalculations.LINELENGTH(FArmDepth, FSideWaist)
                ' P0 lies halfway down the side seam, and MidSidePt lies the same distance out
                ' along the sleeve underarm. A side seam of 8 puts both 4 from FArmDepth.
                Call modCalculations.Locate(FArmDepth, FSideWaist, LegLength / 2, P0)

                'SheathDolmanUnderarmSeamFront
                Call modCalculations.Locate(FArmDepth, BottomWristPt, LegLength / 2, MidSidePt)

                'SheathKimonoParaglanFront-BackMarkings or SheathYokedDolmanFrontFinalCalculations
                Call modCalculations.LocateMid(P0, MidSidePt, P2)
                ' P2 starts as the midpoint of P0 and MidSidePt and is pulled halfway toward
                ' FArmDepth. The arc P0-P2-MidSidePt therefore bends toward the corner rather than
                ' cutting straight across.
                LegLength = modCalculations.LINELENGTH(FArmDepth, P2)
                Call modCalculations.Locate(P2, FArmDepth, LegLength / 2, P2)
                Call modFunctionCalls.AddArcBP(P0, P2, MidSidePt)

                ' The straight underarm from the wrist to MidSidePt is drawn only for a one-piece
                ' sleeve without a front yoke; the convertible helper draws the wrist-to-short-hem
                ' underarm itself.
                If Not modStructures.udtStyle.SleeveDetachable And Not modStructures.udtStyle.FYoke Then
                    Call modFunctionCalls.AddLineBP(BottomWristPt, MidSidePt)
                End If

                ' A gored waist moves the side waist under P0 and copies the new X into
                ' gdpFSideWaist for later drafting.
                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    FSideWaist.X = P0.X
                    modLIBGlobals.gdpFSideWaist.X = FSideWaist.X
                End If

                Call modFunctionCalls.AddLineBP(FSideWaist, P0)

                ' Filled circles mark both ends of the curve.
                modMarkings.FilledCircleMarking(P0)
                modMarkings.FilledCircleMarking(MidSidePt)

            Case 2
                'UnderSleeveParagon
                If Not modStructures.udtStyle.SleeveDetachable Then
                    ' For a one-piece sleeve, the underarm runs straight from the wrist into the
                    ' corner.
                    Call modFunctionCalls.AddLineBP(BottomWristPt, FArmDepth)
                End If

                'SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(FArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)
                ' The rectangle marking sits SeamAll out along the sleeve underarm from the
                ' corner.
                Call modMarkings.RectangleMarking(dpP0)

                ' A gored waist moves the side waist under the corner. In this case gdpFSideWaist
                ' is not updated, only the ByRef point.
                If modStructures.udtStyle.WaistFit = 3 Then
                    'Gored
                    FSideWaist.X = FArmDepth.X
                End If

                'SheathKimonoParaglanFront-BackMarkings
                Call modFunctionCalls.AddLineBP(FSideWaist, FArmDepth)

                ' The diamond marking sits SeamAll down the side seam.
                Call modCalculations.Locate(FArmDepth, FSideWaist, modStructures.udtSetting.SeamAll, dpP0)

                Call modMarkings.DrawDiamondMarking(dpP0)
                Call modCalculations.Locate(FArmDepth, FSideWaist, 3, P0)
                ' MidSidePt comes back as the point 3 out along the sleeve underarm, so the hem
                ' allowance and convertible helpers use that point.
                Call modCalculations.Locate(FArmDepth, BottomWristPt, 3, MidSidePt)

                ' LocateMid1 returns the midpoint of the two 3-long legs directly instead of
                ' filling a ByRef argument.
                P2 = modCalculations.LocateMid1(P0, MidSidePt)

                LegLength = modCalculations.LINELENGTH(FArmDepth, P2)
                ' Going LegLength + 3 from P2 through FArmDepth lands 3 beyond the corner. With a
                ' right angle, P2 is about 2.12 from the corner, so P0 is 5.12 from P2, and the
                ' clip line and circle mark it.
                Call modCalculations.Locate(P2, FArmDepth, LegLength + 3, P0)
                Call modMarkings.DrawMarkings(FArmDepth, P0)
                Call modMarkings.CircleMarking(P0)
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DolmanUnderarmSeamFront, using BArmDepth and BSideWaist, with the same
    ''' two kimono shapes and markings. The one-piece straight underarm is skipped when the sleeve
    ''' is detachable or the style has a back yoke. A gored KimonoStyle 1 waist is copied into
    ''' gdpBSideWaist; KimonoStyle 2 changes only the ByRef BSideWaist. Other styles leave both
    ''' ByRef points unchanged.
    ''' </summary>
    Friend Sub DolmanUnderarmSeamBack(ByVal BArmDepth As Point2d, ByRef BSideWaist As Point2d, ByVal BottomWristPt As Point2d, ByRef MidSidePt As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As System.Drawing.Color)

        modLIBGlobals.gActiveCAD.SetLayer(-1, iLayerNum)
        modLIBGlobals.gActiveCAD.SetColor(-1, LayerColor)

        Select Case modStructures.udtStyle.KimonoStyle
            Case 1
                'Bust tucks use a goofy looking shape 
                LegLength = modCalculations.LINELENGTH(BArmDepth, BSideWaist)
                ' P0 lies halfway down the back side seam, and MidSidePt the same distance out
                ' along the sleeve underarm.
                Call modCalculations.Locate(BArmDepth, BSideWaist, LegLength / 2, P0)
                'SheathDolmanUnderarmSeamBack
                Call modCalculations.Locate(BArmDepth, BottomWristPt, LegLength / 2, MidSidePt)
                ' P2 is the midpoint of P0 and MidSidePt, pulled halfway toward BArmDepth to shape
                ' the arc.
                P2 = modCalculations.LocateMid1(P0, MidSidePt)
                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                Call modCalculations.Locate(P2, BArmDepth, LegLength / 2, P2)
                'SheathDolmanUnderarmSeamBack
                Call modFunctionCalls.AddArcBP(P0, P2, MidSidePt)

                ' The straight wrist-to-MidSidePt underarm is drawn only for a one-piece sleeve
                ' without a back yoke.
                If Not modStructures.udtStyle.SleeveDetachable And Not modStructures.udtStyle.BYoke Then
                    Call modFunctionCalls.AddLineBP(BottomWristPt, MidSidePt)
                End If

                ' A gored waist moves the side waist under P0 and records it in gdpBSideWaist.
                If modStructures.udtStyle.WaistFit = 3 Then 'Gored
                    BSideWaist.X = P0.X
                    modLIBGlobals.gdpBSideWaist.X = BSideWaist.X
                End If

                '2011-11 GORED 
                Call modFunctionCalls.AddLineBP(BSideWaist, P0)

                modMarkings.FilledCircleMarking(P0)
                modMarkings.FilledCircleMarking(MidSidePt)

            Case 2
                'UnderSleeveParagon
                If Not modStructures.udtStyle.SleeveDetachable Then
                    ' For a one-piece sleeve, the underarm runs straight from the wrist into the
                    ' back corner.
                    Call modFunctionCalls.AddLineBP(BottomWristPt, BArmDepth)
                End If

                'SheathKimonoParaglanFront-BackMarkings
                Call modCalculations.Locate(BArmDepth, BottomWristPt, modStructures.udtSetting.SeamAll, dpP0)
                ' The rectangle marking sits SeamAll out along the sleeve underarm from the
                ' corner.
                Call modMarkings.RectangleMarking(dpP0)

                ' A gored waist moves only the ByRef side waist under the corner.
                If modStructures.udtStyle.WaistFit = 3 Then
                    'Gored
                    BSideWaist.X = BArmDepth.X
                End If

                'SheathKimonoParaglanFront-BackMarkings
                Call modFunctionCalls.AddLineBP(BSideWaist, BArmDepth)

                Call modCalculations.Locate(BArmDepth, BSideWaist, modStructures.udtSetting.SeamAll, dpP0)

                Call modMarkings.DrawDiamondMarking(dpP0)
                Call modCalculations.Locate(BArmDepth, BSideWaist, 3, P0)
                ' MidSidePt is returned 3 out along the sleeve underarm.
                Call modCalculations.Locate(BArmDepth, BottomWristPt, 3, MidSidePt)

                P2 = modCalculations.LocateMid1(P0, MidSidePt)

                LegLength = modCalculations.LINELENGTH(BArmDepth, P2)
                ' P0 lands 3 beyond BArmDepth on the corner's bisector, for the clip line and
                ' circle marking.
                Call modCalculations.Locate(P2, BArmDepth, LegLength + 3, P0)
                Call modMarkings.DrawMarkings(BArmDepth, P0)
                Call modMarkings.CircleMarking(P0)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a turned-back hem allowance at the sleeve wrist, with depth SleeveHemWidth. The
    ''' underside edge is angled from the underarm direction at BottomWristPt, the outer edge is
    ''' held at that end's X, and it runs back to the level of TopWristPt. It uses the module
    ''' scratch P0, P1 and dpP1, and draws on whatever layer is active.
    ''' </summary>
    Friend Sub DrawDolmanSleeveHemAllowance(ByVal TopWristPt As Point2d, ByVal BottomWristPt As Point2d, ByVal MidSidePt As Point2d)
        'SheathDolmanHemAllowancePoint
        Call modCalculations.Locate(BottomWristPt, MidSidePt, modStructures.udtSetting.SleeveHemWidth, P0)
        ' dpP1 lies SleeveHemWidth from BottomWristPt straight along Y, giving a vertical
        ' reference for the angle below.
        dpP1.X = BottomWristPt.X
        dpP1.Y = BottomWristPt.Y + modStructures.udtSetting.SleeveHemWidth

        Dim dAngle As Double
        ' The angle is measured at BottomWristPt between the vertical reference and the direction
        ' toward MidSidePt.
        dAngle = CalcAngle(BottomWristPt, dpP1, P0)
        ' P0 is turned about BottomWristPt by minus twice that angle, which swings the underarm
        ' direction to the opposite side of the vertical, the way the underarm reads once the hem
        ' is folded up.
        Call modCalculations.LinePt(BottomWristPt, P0, modStructures.udtSetting.SleeveHemWidth, -(dAngle * 2), P0)
        ' P0 is placed again at exactly SleeveHemWidth from BottomWristPt along the turned
        ' direction, so the edge length equals the hem depth.
        Call modCalculations.Locate(BottomWristPt, P0, modStructures.udtSetting.SleeveHemWidth, P0)
        ' P1 shares P0's X and takes TopWristPt's Y, so the hem's outer edge stays parallel to the
        ' Y axis up to the top wrist level.
        P1.X = P0.X
        P1.Y = TopWristPt.Y

        'Shaped
        '2013-03 changed to hem allowance for all styles
        Call modFunctionCalls.AddLineBP(TopWristPt, P1)

        ' Together with the line above, this draws three edges: top of the wrist out to P1, bottom
        ' of the wrist out to P0, and P0 to P1 closing the allowance.
        Call modFunctionCalls.AddLineBP(BottomWristPt, P0)

        Call modFunctionCalls.AddLineBP(P0, P1)

    End Sub
#End Region

End Module
