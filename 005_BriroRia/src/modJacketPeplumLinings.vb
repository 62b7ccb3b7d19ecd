''' <summary>
''' Drafts the lining and facing pieces of a peplum jacket into the active CAD drawing. There are
''' two front routines, a plain one and a shoulder-princess one, and each draws its front pieces and
''' then calls LiningPeplumBack. The module-level points and lengths are shared scratch state: every
''' routine refills them from the measurement getters before using them. The front routines store
''' gdFSideseamLength, and the back routine reads it to place its underarm point, so the front must
''' run first. SetLayer/SetColor choose which piece each following line or arc belongs to, and
''' AddSeams and SeparatePieces then act on a whole layer once its outline is complete.
''' </summary>
Module modJacketPeplumLinings
    Private MidCfWaist, BNeckPt, FArmDepth, BArmDepth As Point2d
    Private FrontFinLength, BackFinLength As Double
    Private ArmscyeTop, ArmscyeBottom, ShoulderLeft, ShoulderRight As Point2d
    Private NeckPt, ShoulderPt, LArmMid, UarmMid As Point2d
    Private WaistLeftDart, WaistRightDart As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    ''' <summary>
    ''' dpP0 is reused throughout as a throwaway point for intersection rays, hem corners, label
    ''' positions and separation offsets, so its value only matters until the next assignment.
    ''' </summary>
    Private dpP0, dpP1 As Point2d
    Private FChest, Depth, FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0, P1, P2 As Point2d
    Private FHip, BHip As Double
    Private BWaist As Double
    Private HemAllowance As Double
    Private dFacingWidth As Double
    Private FacingTopPt, FacingMidPt, FacingBotPt As Point2d

    ''' <summary>
    ''' Draws the front facing on layer 129 and the front lining on layer 177, which share the
    ''' facing edge, then draws the back.
    ''' </summary>
    Friend Sub LiningPeplumFront()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)

            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb * 0.44      'Estimation of the position of the underarm
            FArmDepth.X = -FChest
            ' Center front is X 0 and the side lies at negative X. For example Cf 16, Cb 17 and
            ' Armdrop 1 give Depth 7.48 and an underarm Y of 7.52.
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' Must run before NeckPt and ShoulderPt are copied from the global front neck and
            ' shoulder points below.
            LiningNoDartNecklines(FrontFinLength, BackFinLength, HemAllowance)

            'NEW PRINCESS LINE
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'NEW PRINCESS LINE
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Change shoulder level
            If udtSetting.ShoulderLength > 0 Then
                'Change shoulder level
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            ' ShoulderPt is lowered by 0.25 only when ShoulderLength is positive, then relocated
            ' along its line with NeckPt by the negated ShoulderLength.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' These fixed offsets from the shoulder give the upper control point that is passed to
            ' the armhole drawing.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between shoulder and underarm height, shifted by FChestLevel. For example
            ' shoulder Y 20 and underarm Y 8 give 14 plus the level.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) +
                            udtSetting.FChestLevel

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' Caps the facing at half the front shoulder minus 0.25. For example gdFShLth 5 with
            ' FacingWidth 3 gives 2.25.
            If (gdFShLth / 2) - 0.25 < udtSetting.FacingWidth Then
                dFacingWidth = (gdFShLth / 2) - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If
            Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)

            AddLineBP(NeckPt, FacingTopPt)

            ' The facing's inner edge is vertical at X -dFacingWidth, running from dart-point
            ' height down to the hem.
            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y

            AddLineBP(FacingTopPt, FacingMidPt)

            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FrontFinLength

            AddLineBp(FacingMidPt, FacingBotPt)

            dpP0.X = 0
            dpP0.Y = FrontFinLength

            AddLineBP(FacingBotPt, dpP0)

            ' The same facing edge is drawn again on layer 177 so that the lining piece is closed
            ' by the edge it shares with the facing.
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            AddLineBp(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)
            AddLineBp(FacingTopPt, ShoulderPt)

            'PRINCESS LINE GARMENT
            DrawLiningFrontArmhole(NeckPt, ShoulderPt, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' The side seam runs from the underarm through the waist point and is extended by
            ' FindInt to the horizontal hem line at Y FrontFinLength, which spans X 0 to -20.
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            MidCfWaist.X = 0
            MidCfWaist.Y = FrontFinLength
            dpP0.X = -20
            dpP0.Y = FrontFinLength
            FindInt(FArmDepth, FSideWaist, MidCfWaist, dpP0, FSideWaist)

            ' Crop styles force a vertical side seam straight down from the underarm.
            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
                Case Else
            End Select

            AddLineBP(FArmDepth, FSideWaist)

            ' LiningPeplumBack reads this global to match the back side seam. A belted front adds
            ' BeltWidth plus 0.25.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.BeltedFront = True Then
                gdFSideseamLength = gdFSideseamLength + udtSetting.BeltWidth + 0.25
            End If
            AddLineBP(FacingBotPt, FSideWaist)

            ' Seam allowances are added per layer, and only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(177, colFacingSideFront, True)
            End If

            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            dpP0.X = -3
            dpP0.Y = 0
            ' Moves the lining layer 177 by (-3, 0) so that it no longer overlaps the facing.
            SeparatePieces(177, dpP0)

            ' The back is drawn last because it depends on gdFSideseamLength set above.
            LiningPeplumBack()
        Catch ex As Exception
            ' Errors are reported with this method's name, and this handler also catches failures
            ' from LiningPeplumBack, which has none of its own.
            Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(mName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the back lining on layer 139 and the back facing on layer 178. It has no error
    ''' handling of its own and relies on the caller's Try.
    ''' </summary>
    Friend Sub LiningPeplumBack()
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44       'Estimation of the position of the underarm
        ' The back is measured from center back at X -gdBodyWidth, so the back chest is counted
        ' inward from there.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        'NEW PRINCESS LINE
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Slides the underarm along the side line from BSideWaist so that the back side seam
        ' matches the front length. When the back is belted, BeltWidth is taken off.
        Select Case udtStyle.BeltedBack

            Case False
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

            Case True
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)

        End Select

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' Unlike the plain front, Armdrop is also subtracted from the back armscye level.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) +
        udtSetting.BChestLevel - udtSetting.Armdrop

        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' For FDarts 1 or 2 the facing width is exactly half the front shoulder length, with no
        ' cap against FacingWidth.
        Select Case udtStyle.FDarts
            Case 1, 2
                dFacingWidth = gdFShLth / 2
            Case Else
                If (gdFShLth / 2) - 0.25 < udtSetting.FacingWidth Then
                    dFacingWidth = (gdFShLth / 2) - 0.25
                Else
                    dFacingWidth = udtSetting.FacingWidth
                End If
        End Select
        Locate(gdpBNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(gdpBNeckPt, FacingTopPt)

        FacingBotPt.X = -gdBodyWidth
        ' The facing ends at center back a FacingWidth below the back neck depth. FacingMidPt sits
        ' 0.25 inward from it to bend the arc.
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y

        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        ' The shoulder segment and the facing arc are drawn on the back layer as well, so both
        ' pieces share the curved edge.
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)
        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        'PRINCESS LINE GARMENT
        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'Bulge fix.
        If BackFinLength <> 0 Then
            ' Skipped when BackFinLength is zero. Otherwise the side waist is rebuilt at Y 0 and
            ' moved BackFinLength along its line toward BArmDepth.
            BSideWaist.X = -(gdBodyWidth - BWaist)
            BSideWaist.Y = 0
            Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        End If

        Select Case udtStyleText.UStyle

            Case "Crop Top", "Cropped"
                BSideWaist.X = BArmDepth.X

            Case Else

        End Select

        AddLineBP(BArmDepth, BSideWaist)

        ' Hem line from center back at Y BackFinLength across to the side.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideWaist)

        If udtSetting.SeamAll > 0 Then
            AddSeams(139, colFacingBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(178, colFacingSideBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back"
        DrawText(dpP0, 178)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)

        ' The same offset moves layer 139. Then only its Y is replaced with 3 for the facing layer
        ' 178, keeping the X.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(139, dpP0)

        dpP0.Y = 3

        SeparatePieces(178, dpP0)

    End Sub

    ''' <summary>
    ''' A shoulder-princess variant of the front: draws a center front panel on layer 129 and a side
    ''' front on layer 177, split by a seam through the dart point, then draws the back.
    ''' </summary>
    Friend Sub LiningPeplumShoulderPrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, dpP0)

            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb * 0.44       'Estimation of the position of the underarm
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' Only Y is reset here. The X from GetFrontSideWaist fixes the slope of the line that
            ' FindInt extends to the hem.
            FSideWaist.Y = 0
            MidCfWaist.X = 0
            MidCfWaist.Y = FrontFinLength
            dpP0.X = -20
            dpP0.Y = FrontFinLength
            FindInt(FArmDepth, FSideWaist, MidCfWaist, dpP0, FSideWaist)

            ' Both seam legs start below the dart point at the waist. They are extended toward the
            ' hem by FrontFinLength only for a belted front or ULength 2 or 3.
            WaistLeftDart.X = FUDartPoint.X
            WaistLeftDart.Y = 0
            WaistRightDart.X = FUDartPoint.X
            WaistRightDart.Y = 0

            If udtStyle.BeltedFront = True Or udtStyle.ULength = 2 Or udtStyle.ULength = 3 Then
                Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

            End If

            'NEW PRINCESS LINE
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'NEW PRINCESS LINE
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            'Change shoulder level
            If udtSetting.ShoulderLength > 0 Then
                'Change shoulder level
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) +
                udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            'PRINCESS LINE GARMENT

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The princess seam meets the shoulder at half its length plus ShoulderDartPos. For
            ' example 5 and 0.5 give 3.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            'PRINCESS LINE GARMENT

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' Each LinePt call takes the full distance from FUDartPoint with offset 0 and writes
            ' back into the point. ShoulderRight's result goes into ShoulderLeft, giving the side
            ' front its own seam top.
            LinePt(FUDartPoint, ArmscyeTop, LegLength, 0, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, 0, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, 0, FArmDepth)

            ' Making ArmscyeTop equal to ArmscyeBottom makes the upper and lower armhole arcs meet
            ' at one point.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            LinePt(FUDartPoint, UarmMid, LegLength, 0, UarmMid)

            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            LinePt(FUDartPoint, ShoulderPt, LegLength, 0, ShoulderPt)

            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            LinePt(FUDartPoint, ShoulderRight, LegLength, 0, ShoulderLeft)

            LiningNecklines(FrontFinLength, BackFinLength, HemAllowance)

            AddLineBP(NeckPt, ShoulderRight)

            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y

            DrawNotch(WaistRightDart, dpP1)

            ' Balance marks are placed 2 units from the dart point along each center-panel leg.
            Locate(FUDartPoint, ShoulderRight, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            dpP0.X = 0
            dpP0.Y = FrontFinLength

            AddLineBP(dpP0, WaistRightDart)

            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)

            AddLineBP(ShoulderLeft, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)

            'UARM LENGTH CALC

            gdFArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)

            'LARM LENGTH CALC

            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            'TOTAL ARMSCYE LENGTH
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)

            ' P2 sits 1.75 along the waist leg and bends the side-front seam arc between the marks
            ' P0 and P1.
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ShoulderLeft, P0)

            AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y

            DrawNotch(WaistLeftDart, dpP1)

            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Measured before the crop and WaistFit overrides, so those never change the length
            ' passed to the back. A belted front adds BeltWidth here but not the extra 0.25 used
            ' in the plain front.
            If udtStyle.BeltedFront = True Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If

            Select Case udtStyleText.UStyle
                Case "Crop Top", "Cropped"
                    FSideWaist.X = FArmDepth.X
                Case Else
            End Select

            ' WaistFit 3 also makes the side seam vertical.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            AddLineBP(FArmDepth, FSideWaist)

            AddLineBP(FSideWaist, WaistLeftDart)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3

            ' The grainline is vertical, 3 units in from the underarm, and runs to 3 past the hem.
            DrawGrainline(dpP0, dpP1)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 129)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 177)

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(177, colFacingSideFront, True)
            End If

            ' The offset comes from the shared helper rather than the fixed (-3, 0) used by the
            ' plain front.
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(177, dpP0)

            LiningPeplumBack()
        Catch ex As Exception
            Dim mName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(mName, ex)
        End Try
    End Sub
End Module
