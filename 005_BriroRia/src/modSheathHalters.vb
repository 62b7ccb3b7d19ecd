' Draws the pattern pieces of a halter sheath as CAD lines and arcs: a plain or armscye-princess
' front, a plain or princess back, and a separate tie strip. Each drafting routine computes its
' points from udtMeas and udtSetting measurements, with the waist on Y = 0 and the armhole depth
' above it. It then draws each piece on its own layer and colour, adds darts, skirt, casing, seam
' allowances and a label, and shifts pieces apart with SeparatePieces. Both front routines finish
' by calling a back routine chosen by udtStyle.BDarts, so one front call produces the whole
' bodice. The back routines have no error handler of their own, so their exceptions are reported
' by the calling front routine's Catch block.
Option Strict Off
Option Explicit On

Imports BriroRia.modLIBGlobals
Imports BriroRia.modMarkings
Imports BriroRia.modSheathWaistDarts
Imports BriroRia.modSheathHemlineShapes
Imports BriroRia.modSheathSkirts
Imports BriroRia.modLayerConstants
Imports BriroRia.modStructures
Module modSheathHalters
    ''' <summary>
    ''' Module-level scratch values shared by every routine here. Each routine assigns them again
    ''' before use, so nothing carries over from one piece to the next unless a routine sets it
    ''' first.
    ''' </summary>
    Dim bReturnVal As Boolean
    Dim CbNeckPt As Point2d
    Dim BackFinLength As Double
    Dim BArmDepth As Point2d
    Dim BUDartPoint As Point2d
    Dim BExtension As Double
    Dim lReturnVal As Long
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim dpP0, dpP1 As Point2d
    Dim FChest As Double
    Dim BChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim FrontFinLength As Double
    Dim FWDart As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FArmDepth As Point2d
    Dim NewShoulder As Point2d
    Dim BWaist As Double
    Dim HemAllowance As Double


    '#############################################################################
    '### Name:         HalterSheathFront()                                      ###
    '### Purpose:      Sheath Halter front section.                             ###
    '###                                                                       ###
    '#############################################################################
    Friend Sub HalterSheathFront()

        ' The Try also covers the back routine called at the end, so a failure while drafting the
        ' back is reported under this method's name.
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, dpP0)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            ' Armhole depth is 0.44 of the Cb measurement. For example, Cb = 16 gives Depth =
            ' 7.04.
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -(FChest - 0.5)
            ' X is negative, so the front is drafted to the left of the origin. With FChest = 9,
            ' Cf = 20 and Armdrop = 1, FArmDepth is (-8.5, 11.96).
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' Sets the chest line halfway between the shoulder height and the armhole depth, then
            ' shifts it by FChestLevel less Armdrop. With a shoulder Y of 17 and an arm depth Y of
            ' 11.96, the halfway height is 14.48 before the settings are applied.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'All data for the top of the sheath front should now be here

            Locate(gdpFNeckPt, gdpFShldPt, 1.5, NewShoulder)
            ' The halter shoulder is only a 1.5 segment taken from the neck point toward the full
            ' shoulder point, not the whole shoulder line.
            AddLineBP(gdpFNeckPt, NewShoulder)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            ' The armhole is a three-point arc from the arm depth, through a point 0.25 right and
            ' 0.1 up, to the shortened shoulder end.
            AddArcBP(FArmDepth, dpP1, NewShoulder)

            If udtStyle.WaistFit = 3 And udtStyle.HemlineSweep = 2 Then
                'DO NOT DRAW THE SIDE SEAM, BECAUSE WE WILL DRAW A SIDESEAM HIGH FOR GATHERING PURPOSE
                FSideWaist.X = FArmDepth.X
                ' Collapsing the side waist onto the arm depth makes the side seam length computed
                ' below zero, and the skirt then starts its side edge at armhole height.
                FSideWaist.Y = FArmDepth.Y
            Else
                AddLineBP(FArmDepth, FSideWaist)
            End If

            ' This global side seam length is always set here, including the zero-length case.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'Draw front waist darts
            If (udtStyle.NumFTorsoDarts > 0) Then
                SheathFrontWaistDarts()
            End If

            ' When giGarmentType is 5, no skirt is drawn and no seam allowances are added.
            If giGarmentType <> 5 Then
                'Draw front sheath skirt
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            If udtStyle.Casing = True Then
                'Draw front waist casing
                DrawFrontWaistCasing(FChest)
            End If

            'Add seam allowances
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
                AddSeams(100, colUFront, True) '100 = layerID, color = cyan
            End If

            dpP0.X = ShoulderPt.X + 2
            ' The label position is set from Depth rather than from the arm depth Y.
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' A BDarts value of 1 selects the princess back. Every other value falls through to
            ' the plain back.
            Select Case udtStyle.BDarts
                Case 1 'Back princess seam
                    HalterSheathArmscyePrincessBack()
                Case Else 'Draw back
                    HalterSheathBack()
            End Select

        Catch ex As Exception
            Dim sMsg As String
            sMsg = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try

    End Sub


    '#############################################################################
    '### Name:         HalterSheathBack()                                       ###
    '### Purpose:      Sheath Halter back section.                              ###
    '###                                                                       ###
    '#############################################################################
    Friend Sub HalterSheathBack()


        'Get the hem & neckline.
        GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)

        ' The plain back fetches BExtension here. The princess back fetches it the same way in its
        ' own routine.
        GetExtensions(0, BExtension)

        'Get the Chest, Waist and Hip
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' These calls fetch the measurements again, so this routine does not rely on values left
        ' by the front routine that called it.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        'Get Armscye Depth
        Depth = udtMeas.Cb * 0.44 'For now Depth
        ' The back is measured in from -gdBodyWidth, which is the center back. For example,
        ' gdBodyWidth = 20 and BChest = 9 give X = -(20 - 8.5) = -11.5.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        'Draw back
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        CbNeckPt.X = -gdBodyWidth
        ' The center-back point sits at armhole height, so the back's top edge drawn below is a
        ' horizontal line.
        CbNeckPt.Y = BArmDepth.Y

        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y

        'Draw the armscye and sideseam
        AddLineBP(BArmDepth, CbNeckPt)

        ' A full sweep (1) always draws the side seam. A half sweep (2) draws it only for WaistFit
        ' 1 or 2. For any other sweep value, no seam is drawn and BSideWaist keeps the value from
        ' GetBackSideWaist.
        Select Case udtStyle.HemlineSweep
            Case 1 'full sweep
                AddLineBP(BArmDepth, BSideWaist)
            Case 2 'half sweep
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    AddLineBP(BArmDepth, BSideWaist)
                Else
                    'DO NOT DRAW THE SIDESEAM, BECAUSE WE WILL DRAW A SIDESEAM HIGH FOR GATHERING PURPOSE
                    BSideWaist.X = BArmDepth.X
                    ' As on the front, the side waist collapses onto the arm depth, so the skirt's
                    ' side edge starts at armhole height.
                    BSideWaist.Y = BArmDepth.Y
                End If
        End Select

        'Draw back waist darts
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        If giGarmentType <> 5 Then
            'Draw sheath back skirt
            DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        If udtStyle.Casing = True Then
            'Draw back waist casing
            DrawBackWaistCasing(BChest)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' Seams are added only after the skirt and casing are drawn, so the allowance surrounds
        ' the finished outline of layer 104.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0# Then
            AddSeams(104, colUBack, True) '104 = layerID, color = yellow
        End If


        GetSeparatePiecesBackOffset(dpP0) '100 inch increments
        ' GetSeparatePiecesBackOffset fills dpP0 before SeparatePieces moves everything on layer
        ' 104 by it. The X shift is then kept in gdBackXOffset.
        SeparatePieces(104, dpP0) 'Move the back to The X+ direction
        gdBackXOffset = dpP0.X
    End Sub

    '#############################################################################
    '### Name:         HalterTie()                                              ###
    '### Purpose:      This routine draw a halter tie for halters.              ###
    '###                                                                       ###
    '#############################################################################
    Friend Sub HalterTie()


        gActiveCAD.SetLayer(-1, 143)
        ' The tie is drafted at the origin on its own layer and is moved away afterwards.
        gActiveCAD.SetColor(-1, colStraps)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Last returns the handle of the base line just drawn. Only when that succeeds is the
        ' cut-three count attached to that entity as XData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If (bReturnVal) Then
            SetNumCopiesXData(glEHandle0, 3) 'Cut three
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0.75
        ' The two sides meet at (0.75, 20), so the tie is a tall triangle 1.5 wide at its base and
        ' 20 high.
        dpP1.Y = 20
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0.75
        dpP0.Y = 20
        dpP1.X = 1.5
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' Unlike the bodice pieces, the tie gets seam allowances whenever SeamAll is positive,
        ' whatever the garment type.
        If udtSetting.SeamAll > 0.0 Then
            AddSeams(143, colStraps, True)
        End If

        dpP0.X = 0.25
        dpP0.Y = 7
        gsPieceName = "Tie"
        DrawText(dpP0, 143)
        dpP0.X = 5
        dpP0.Y = 0
        ' The tie layer is moved 5 to the right.
        SeparatePieces(143, dpP0)

    End Sub

    '#############################################################################
    '### Name:         HalterSheathArmscyePrincessFront()                       ###
    '### Purpose:      This routine draws a sheath halter armscye princess      ###
    '###               style front.                                            ###
    '#############################################################################
    Friend Sub HalterSheathArmscyePrincessFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, dpP0)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -(FChest - 0.5)
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ' The front waist dart width is split evenly on either side of the dart point's X when
            ' the waist dart legs are set below.
            FWDart = GetFrontDartWidth(FWaist, FHip)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'All data for the top of the sheath front should now be here
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' ShoulderRight lies half the shoulder length plus ShoulderDartPos from the neck. For
            ' example, a shoulder of 5 with ShoulderDartPos 0.5 gives 3.0.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, 0, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)

            WaistRightDart.X = FUDartPoint.X + FWDart / 2
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2
            ' The dart legs sit on the waist line, Y = 0. With FUDartPoint.X = -4 and FWDart = 1,
            ' they fall at -3.5 and -4.5.
            WaistLeftDart.Y = 0

            'All data on the waist lines should be here
            'Draw top sections
            'Necklines

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront) 'draws the front neckline

            Locate(NeckPt, ShoulderPt, 1.5, NewShoulder)
            AddLineBP(NeckPt, NewShoulder)
            ' The arm depth is moved 0.5 down toward the side waist and then 0.5 to the right
            ' before the armhole arc is placed.
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15
            ' ArmscyeTop is recomputed from the princess line and the armhole arc through
            ' FArmDepth, dpP1 and NewShoulder, so the princess seam ends on that arc.
            FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, NewShoulder, ArmscyeTop, P0, lReturnVal)
            Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom is set at the same distance from the dart point as the adjusted
            ' ArmscyeTop, so the two princess seam edges above the dart point have equal length.
            Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)
            ' Layer 100 now receives the center front panel: the neckline, the short shoulder, the
            ' armhole arc to ArmscyeTop, the princess line and the right dart leg.
            AddLineBP(ArmscyeTop, FUDartPoint)

            dpP1.X = NewShoulder.X - 0.125
            dpP1.Y = NewShoulder.Y - 0.75

            AddArcBP(NewShoulder, dpP1, ArmscyeTop)

            AddLineBP(WaistRightDart, FUDartPoint)

            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            DrawNotch(WaistRightDart, dpP1)
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            ' Matching marks sit 2 along each princess edge from the dart point. The side front
            ' gets the same marks so the two panels can be aligned.
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            ' Everything drawn from here until the back routine runs belongs to the side front on
            ' layer 102.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15
            AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
            ' For WaistFit 3, the side waist X is set equal to the moved arm depth X, which makes
            ' the side seam vertical.
            If udtStyle.WaistFit = 3 Then 'close to darted
                FSideWaist.X = FArmDepth.X
            End If
            AddLineBP(FArmDepth, FSideWaist)
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddLineBP(WaistLeftDart, P1)

            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            DrawNotch(WaistLeftDart, dpP1)
            ' The side front's princess edge runs straight to P0, curves through P2 (1.75 along
            ' the left dart leg) to P1, and runs straight to the waist. This rounds off the corner
            ' at the dart point.
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            ' A vertical grainline is drawn 3 to the right of the arm depth, from armhole height
            ' up to FrontFinLength + 3.
            DrawGrainline(dpP0, dpP1)

            'Draw front waist darts
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            'Draw sheath front skirt
            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            'Add seam allowances
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
                AddSeams(100, colUFront, True) '100 = layerID, color = cyan
            End If

            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
                AddSeams(102, colUSFront, True) '102 = layerID, color = cyan
            End If

            'Move the front to it's separte location
            GetSeparatePiecesFrontOffset(dpP0)
            ' Only the side front layer is moved. The center front panel stays where it was
            ' drafted.
            SeparatePieces(102, dpP0)

            Select Case udtStyle.BDarts
                Case 1 'Back princess seam
                    HalterSheathArmscyePrincessBack()
                Case Else 'Draw back
                    HalterSheathBack()
            End Select

        Catch ex As Exception
            Dim sMsg As String
            sMsg = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sMsg, ex)
        End Try

    End Sub

    '#############################################################################
    '### Name:         HalterSheathArmscyePrincessBack()                        ###
    '### Purpose:      This routine draws a sheath halter armscye princess      ###
    '###               style back.                                             ###
    '#############################################################################
    Friend Sub HalterSheathArmscyePrincessBack()


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Get the hem & neckline.
        Dim BLDartPoint As Point2d
        Dim WaistDartWidth As Double
        GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetExtensions(0, BExtension)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' The back dart width is split on either side of the dart point's X below, in the same way
        ' as on the front.
        WaistDartWidth = GetBackDartWidth(BWaist, BHip)

        'Get Armscye Depth
        Depth = udtMeas.Cb * 0.44 'For now Depth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        WaistLeftDart.X = BUDartPoint.X - WaistDartWidth / 2
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + WaistDartWidth / 2
        WaistRightDart.Y = 0
        ' The dart apex is raised to armhole height after its X has been used for the dart legs.
        ' This way the princess seam runs straight from the top edge to the waist.
        BUDartPoint.Y = BArmDepth.Y

        'Draw back

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y

        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        ' Layer 104 receives the center back panel: its top edge runs from center back to the dart
        ' apex, and it comes down the left dart leg.
        AddLineBP(CbNeckPt, BUDartPoint)
        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        DrawNotch(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Layer 105 receives the side back: its top edge runs from the arm depth to the same apex,
        ' and it comes down the right dart leg.
        AddLineBP(BArmDepth, BUDartPoint)
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        DrawNotch(WaistRightDart, dpP0)

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' For WaistFit 3, the back side seam is made vertical in the same way as on the princess
        ' front.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
        End If

        AddLineBP(BArmDepth, BSideWaist)

        'Draw back waist darts
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        'Draw sheath back skirt
        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        'Add seam allowances
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
            AddSeams(104, colUBack, True) '104 = layerID, color = yellow
        End If

        ' Both back layers get seam allowances under the same condition, one call per layer.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
            AddSeams(105, colUSBack, True) '105 = layerID, color = yellow
        End If

        GetSeparatePiecesBackOffset(dpP0) '100 inch increments
        SeparatePieces(105, dpP0) 'Move the back to The X+ direction
        ' The side back is moved by the full offset, and the center back by 3 less. For example,
        ' an offset X of 100 puts the side back at 100 and the back at 97. Both shifts are kept in
        ' globals.
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0) 'Move the back to The X+ direction
        gdBackXOffset = dpP0.X

    End Sub
End Module
