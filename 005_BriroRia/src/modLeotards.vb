''' <summary>
''' Drafts leotard front and back pattern pieces in three cuts: plain, empire (split at a horizontal
''' line through the dart point) and princess (split by a curved seam over the dart point). Each sub
''' reads swimwear chest, waist and hip widths from modDartCalculations and derives the armhole
''' depth and crotch values. It then builds its points in the module-level fields and draws
''' neckline, shoulder, armhole, side seam, side curve and leg cut on numbered CAD layers, then
''' labels, seam allowances and piece separation. Front subs store gdFShLth, and LeotardEmpireFront
''' stores gdFSideseamLength, which the back subs read, so a front must be drafted before its back.
''' </summary>
Module modLeotards
    ''' <summary>
    ''' Working points and widths used by all six subs. Each sub overwrites the ones it uses, so
    ''' nothing here carries a meaningful value from one pattern to the next.
    ''' </summary>
    Dim ShoulderPt As modStructures.Point2d
    Dim NeckPt As modStructures.Point2d
    Dim FUDartPoint, BUDartPoint As modStructures.Point2d
    Dim dpTNotch, dpBNotch As modStructures.Point2d
    Dim ArmscyeTop As modStructures.Point2d
    Dim FArmDepth, BArmDepth As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim P0, P1, P2 As modStructures.Point2d
    Dim LegLength As Double
    Dim Int1, Int2 As modStructures.Point2d
    Dim dpP0, dpP1, dpP2 As modStructures.Point2d
    Dim FHip, BHip As Double
    Dim FWaist, BWaist As Double
    Dim Crotch As Double
    Dim FChest, BChest As Double
    ''' <summary>
    ''' Vertical distance from the waist line (Y = 0) up to the chest reference point, always 0.44
    ''' of udtMeas.Cb; for Cb = 16 this is 7.04.
    ''' </summary>
    Dim Depth As Double

    ''' <summary>
    ''' Drafts the one-piece front on layer 100 with centre front on X = 0 and the waist on Y = 0,
    ''' so the side lies at negative X and the crotch at negative Y. Any exception is reported
    ''' through GeneralError with this sub's name.
    ''' </summary>
    Friend Sub LeotardFront()

          Try

            modDartCalculations.GetSwimwearChest(FChest, BChest)
            modDartCalculations.GetSwimwearWaist(FWaist, BWaist)
            modDartCalculations.GetSwimwearHip(FHip, BHip)

            ' Keeps the waist width distinct from chest and hip by moving it in 0.25. The checks
            ' run in order: with chest, waist and hip all 8, the first makes the waist 7.75 and
            ' the second then finds no match.
            If FWaist = FChest Then FWaist = FChest - 0.25
            If FWaist = FHip Then FWaist = FHip - 0.25

            Depth = udtMeas.Cb * 0.44

            ' Half the crotch length less 1.25, scaled for fabric stretch. For CrotchLength 26 and
            ' StretchReduction 0.9: (13 - 1.25) * 0.9 = 10.575, giving CrotchDepth 4.2875.
            Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction
            Dim CrotchDepth, CrotchWidth As Double

            CrotchDepth = (Crotch / 2) - 1

            ' Half of the configured crotch width, as the front is drafted to centre front only.
            CrotchWidth = udtSetting.CrotchWidth / 2


            ' Chest point at (-FChest, Depth) and side waist at (-FWaist, 0). Locate uses these
            ' and the arm-drop setting to produce FArmDepth, the bottom of the armhole.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)


            ' The neckline routine fills gdpFNeckPt and gdpFShldPt, which are read just below, so
            ' it must run before the shoulder is drawn. The layer and colour are set again
            ' afterwards before the remaining lines are added.
            Call DrawNecklineFront(0, 0, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' ArmscyeTop is first placed from the shoulder toward the neck, then LinePt turns it
            ' by -gdRAngle at half the shoulder-to-armhole drop. With shoulder Y 14 and FArmDepth
            ' Y 5 the distance is 4.5. The back uses +gdRAngle because it faces the other way.
            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, ArmscyeTop)
            LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ' Only the Y found by LinePt is kept; X is pinned 0.125 beyond the shoulder point so
            ' the armhole curve starts nearly straight down.
            ArmscyeTop.X = ShoulderPt.X + 0.125


            AddLineBP(NeckPt, ShoulderPt)
            ' Front shoulder length is kept for the back subs, which set their shoulder to match
            ' it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
            gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)

            dpP1.X = -FWaist
            dpP1.Y = 0
            ' dpTNotch is placed 1 unit from the side waist toward FArmDepth; the side seam runs
            ' straight from the armhole down to it.
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(CrotchDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(CrotchDepth - 0.125)
            ' The notch on the side curve must be found while dpP0 still holds the side waist,
            ' because the next call overwrites dpP0 with the curve's mid point at parameter 0.75.
            ' The arc then runs from dpTNotch through that point to dpBNotch.
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            ' Marker drawn as a vertical segment six units long crossing the waist at half the
            ' front waist width.
            dpP0.X = -(FWaist / 2)
            dpP0.Y = -3
            dpP1.X = -(FWaist / 2)
            dpP1.Y = 3
            Call DrawDOGS(dpP0, dpP1)


            ' The leg cut starts from dpBNotch and uses the same crotch values as the side curve,
            ' so the two join.
            MaillotFrontLegCut(dpBNotch, FWaist, FHip, CrotchDepth, CrotchWidth, Crotch)

            dpP0.X = -5
            dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Seam allowance is added to layer 100 only when SeamAll is positive; zero leaves the
            ' net outline.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            Exit Sub

        Catch ex As Exception

            Dim sMsg As String

            ' Passes this sub's name so the error report identifies where drafting stopped.
            sMsg = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sMsg, ex)

            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Drafts the one-piece back on layer 104. Centre back lies at X = -gdBodyWidth, and widths are
    ''' measured back toward it: with gdBodyWidth 20 and BChest 8 the chest point is at X = -12.
    ''' </summary>
    Friend Sub LeotardBack()

        modDartCalculations.GetSwimwearChest(FChest, BChest)
        modDartCalculations.GetSwimwearWaist(FWaist, BWaist)
        modDartCalculations.GetSwimwearHip(FHip, BHip)

        ' Same 0.25 nudge as the front, applied to the back waist against back chest and hip.
        If BWaist = BChest Then BWaist = BChest - 0.25
        If BWaist = BHip Then BWaist = BHip - 0.25

        Depth = udtMeas.Cb * 0.44

        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction
        Dim CrotchDepth, CrotchWidth As Double

        CrotchDepth = (Crotch / 2) - 1

        CrotchWidth = udtSetting.CrotchWidth / 2

        ' The back neckline must be drawn before gdpBNeckPt and gdpBShldPt are read below.
        Call DrawNecklineBack(0, 0, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        Locate(dpP0, BSideWaist, udtSetting.Armdrop, BArmDepth)

        ' Back side-seam notch, placed 1 unit from the side waist toward BArmDepth as on the
        ' front.
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(CrotchDepth - 0.5)
        dpP2.X = (dpP1.X)
        dpP2.Y = -(CrotchDepth - 0.125)
        ' dpP2 reuses dpP1's X, so the side curve ends in a vertical run at hip width from
        ' CrotchDepth - 0.5 down to CrotchDepth - 0.125.
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Resets the back shoulder point using gdFShLth from the front sub, so front and back
        ' shoulder seams come out the same length. The front must have run first.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        ' Mirrors the front: positive gdRAngle, and X is pinned 0.125 on the other side of the
        ' shoulder point.
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ArmscyeTop.X = ShoulderPt.X - 0.125


        AddLineBP(NeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
        gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)

        AddLineBP(BArmDepth, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(CrotchDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(CrotchDepth - 0.125)
        ' dpP1 is overwritten with the curve point at 0.75 only after its last use as an input.
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)

        AddArcBP(dpTNotch, dpP1, dpBNotch)

        ' Waist marker at half the back waist, measured from centre back.
        dpP0.X = -(gdBodyWidth - (BWaist / 2))
        dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - (BWaist / 2))
        dpP1.Y = 3
        Call DrawDOGS(dpP0, dpP1)

        MaillotBackLegCut(dpBNotch, BWaist, BHip, CrotchDepth, CrotchWidth, Crotch)


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The offset is filled by GetSeparatePiecesBackOffset and then used to move layer 104
        ' apart from the front.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts an empire front: layer 100 holds the bodice above a horizontal line at the dart
    ''' point's height, and layer 102 holds the lower body. Also stores the empire-line and
    ''' side-seam lengths that LeotardEmpireBack matches.
    ''' </summary>
    Friend Sub LeotardEmpireFront()

        Dim Int3 As modStructures.Point2d


        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Fills FUDartPoint; its Y sets the height of the empire line. The second output lands
            ' in dpP0, which is overwritten before use.
            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, dpP0)

            modDartCalculations.GetSwimwearChest(FChest, BChest)
            modDartCalculations.GetSwimwearWaist(FWaist, BWaist)
            modDartCalculations.GetSwimwearHip(FHip, BHip)

            ' Only the hip check is made here; unlike LeotardFront, the waist may equal the chest.
            If FWaist = FHip Then FWaist = FHip - 0.25

            Depth = udtMeas.Cb * 0.44


            Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction
            Dim CrotchDepth, CrotchWidth As Double

            CrotchDepth = (Crotch / 2) - 1

            CrotchWidth = udtSetting.CrotchWidth / 2

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0


            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)


            dpP1.X = -FWaist
            dpP1.Y = 0
            Locate(dpP1, FArmDepth, 1, dpTNotch)


            ' Centre-front end of the empire line at the dart height. FindInt crosses the line
            ' through it and FUDartPoint with the side seam FArmDepth–dpTNotch, giving Int3, where
            ' the empire line meets the side.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y


            FindInt(dpP0, FUDartPoint, FArmDepth, dpTNotch, Int3)

            ' Int3 is relocated from FArmDepth at its own current distance.
            LegLength = LINELENGTH(FArmDepth, Int3)
            Locate(FArmDepth, Int3, LegLength, Int3)

            gdFSideseamLength = LINELENGTH(FArmDepth, Int3)


            ' The neckline is drawn with Int3.Y as its first argument instead of the 0 used by
            ' LeotardFront.
            Call DrawNecklineFront(Int3.Y, 0, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, ArmscyeTop)
            LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = ShoulderPt.X + 0.125

            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, ArmscyeTop, FArmDepth)
            gdFArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, FArmDepth)


            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y

            ' The empire line is drawn here on layer 100 and again below on layer 102, so both
            ' pieces carry the same seam. Its length is stored three times: upper waist, empire
            ' waist and, later, the lower piece's waist.
            AddLineBP(dpP0, Int3)

            gdFWaistLength = LINELENGTH(dpP0, Int3)

            gdEmpireFWaistLength = gdFWaistLength

            AddLineBP(FArmDepth, Int3)

            gdFSideseamLength = LINELENGTH(FArmDepth, Int3)

            ' From here to the end, lines go to layer 102, so the centre-front line, side curve
            ' and leg cut all belong to the lower piece.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y
            AddLineBP(dpP0, Int3)
            gdUFWaistLength = LINELENGTH(dpP0, Int3)
            AddLineBP(Int3, dpTNotch)


            ' Little Boy style and closures other than 0 draw a plain centre-front line. Closure 0
            ' uses DrawCF with its top raised by SeamAll.
            Select Case udtStyleText.LeotardLegStyle
                Case "Little Boy"
                    dpP0.X = 0
                    dpP0.Y = FUDartPoint.Y
                    dpP1.X = 0
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)

                Case Else

                    Select Case udtStyle.UClosure

                        Case 0

                            dpP0.X = 0
                            dpP0.Y = FUDartPoint.Y + udtSetting.SeamAll
                            dpP1.X = 0
                            dpP1.Y = 0
                            Call DrawCF(dpP0, dpP1)

                        Case Else

                            dpP0.X = 0
                            dpP0.Y = FUDartPoint.Y
                            dpP1.X = 0
                            dpP1.Y = 0
                            AddLineBP(dpP0, dpP1)

                    End Select

            End Select

            ' Length is taken from whichever branch ran, so in the closure-0 case it includes
            ' SeamAll. With dart Y 6, SeamAll 0.375 and Crotch 10.575, the total is 16.95.
            gdCFLength = LINELENGTH(dpP0, dpP1) + Crotch

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(CrotchDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(CrotchDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            MaillotFrontLegCut(dpBNotch, FWaist, FHip, CrotchDepth, CrotchWidth, Crotch)


            ' Front label sits 3 units above the empire line, inside the upper piece.
            dpP0.X = -3
            dpP0.Y = (Int3.Y + 3)
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = -5
            dpP0.Y = 0
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Moves the lower piece 3 units down so it no longer overlaps the bodice.
            dpP0.X = 0
            dpP0.Y = -3
            Call SeparatePieces(102, dpP0)


        Catch ex As Exception

            Dim sMsg As String

            sMsg = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sMsg, ex)

            Exit Sub

        End Try


    End Sub

    ''' <summary>
    ''' Drafts an empire back: bodice on layer 104 and lower body on layer 105, joined by a
    ''' horizontal line whose side end sits at the front's side-seam height. It requires
    ''' gdFSideseamLength and gdFShLth from the empire front. A Skirted Leotard style also adds a
    ''' circle skirt.
    ''' </summary>
    Friend Sub LeotardEmpireBack()

        modDartCalculations.GetSwimwearChest(FChest, BChest)
        modDartCalculations.GetSwimwearWaist(FWaist, BWaist)
        modDartCalculations.GetSwimwearHip(FHip, BHip)

        If BWaist = BHip Then BWaist = BHip - 0.25

        Dim CrotchDepth, CrotchWidth As Double
        ' Centre back at the waist sits 0.5 inside the body-width line.
        Dim CBOffset As Double = 0.5

        Depth = udtMeas.Cb * 0.44

        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction


        CrotchDepth = (Crotch / 2) - 1

        CrotchWidth = udtSetting.CrotchWidth / 2

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        Locate(dpP0, BSideWaist, udtSetting.Armdrop, BArmDepth)

        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(CrotchDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(CrotchDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        ' Int1, the side end of the empire line, is set from the arm-depth point using the front
        ' side-seam length, so front and back side seams above the empire line match.
        Locate(BArmDepth, dpTNotch, gdFSideseamLength, Int1)

        ' A horizontal line from Int1 out past centre back (X = -(gdBodyWidth + 10)) is crossed
        ' with the slanted centre-back line from (-(gdBodyWidth - 0.5), 0) up to neck height.
        ' FindInt returns Int2 where they meet.
        dpP0.X = -(gdBodyWidth + 10)
        dpP0.Y = Int1.Y

        P0.X = -(gdBodyWidth - CBOffset)
        P0.Y = 0
        P1.X = -gdBodyWidth
        P1.Y = udtMeas.Cb - 1.5 - udtSetting.BNeckDepth
        FindInt(Int1, dpP0, P0, P1, Int2)

        ' The empire height at centre back becomes the neck drop passed to DrawNecklineBack.
        Dim BCFNeckDrop As Double = Int2.Y
        Call DrawNecklineBack(BCFNeckDrop, 0, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ArmscyeTop.X = ShoulderPt.X - 0.125

        AddLineBP(NeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, ArmscyeTop, BArmDepth)
        gdBArmLength = LENGTHOFARC(ShoulderPt, ArmscyeTop, BArmDepth)


        AddLineBP(BArmDepth, Int1)
        dpP0.X = Int1.X - CBOffset
        dpP0.Y = Int1.Y

        ' The centre-back end of the empire line is then pinned to the waist offset X,
        ' -(gdBodyWidth - 0.5); for gdBodyWidth 20 that is -19.5. Its Y is kept.
        Int2.X = -(gdBodyWidth - CBOffset)

        AddLineBP(Int2, Int1)

        gdBWaistLength = LINELENGTH(Int2, Int1)

        gdEmpireBWaistLength = gdBWaistLength

        dpP0.X = -(gdBodyWidth - (BWaist / 2))
        dpP0.Y = Int2.Y + 1

        dpP1.X = -(gdBodyWidth - (BWaist / 2))
        dpP1.Y = Int1.Y + 4
        Call DrawDOGS(dpP0, dpP1)


        ' Side-back layer: it gets its own marker below the empire line, a second copy of the
        ' empire line, the lower centre-back line from the offset waist point up to Int2, and the
        ' lower side seam.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = -(gdBodyWidth - (BWaist / 2))
        dpP0.Y = -5

        dpP1.X = -(gdBodyWidth - (BWaist / 2))
        dpP1.Y = Int1.Y - 2
        Call DrawDOGS(dpP0, dpP1)


        AddLineBP(Int2, Int1)

        gdUBWaistLength = LINELENGTH(Int2, Int1)

        dpP0.X = -(gdBodyWidth - CBOffset)
        dpP0.Y = 0
        AddLineBP(dpP0, Int2)
        AddLineBP(Int1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(CrotchDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(CrotchDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)

        AddArcBP(dpTNotch, dpP1, dpBNotch)

        MaillotBackLegCut(dpBNotch, BWaist, BHip, CrotchDepth, CrotchWidth, Crotch)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = (Int2.Y + 3)
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 0
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' The back offset is filled, and its X is reused for the side back with Y changed to -3,
        ' separating it from the bodice as well.
        Call GetSeparatePiecesBackOffset(dpP0)

        Call SeparatePieces(104, dpP0)

        dpP0.Y = -3
        Call SeparatePieces(105, dpP0)

        ' Only the Skirted Leotard style adds the skirt, which CircleSkirt draws; layer 108 is
        ' then moved 5 units right.
        If udtStyleText.UStyle = "Skirted Leotard" Then

            CircleSkirt()

            dpP0.X = 5
            dpP0.Y = 0

            Call SeparatePieces(108, dpP0)

        End If


    End Sub


    ''' <summary>
    ''' Drafts a princess front: layer 100 holds the centre panel and layer 102 the side panel. They
    ''' are divided by a seam from a raised armhole point, curving over the dart point down to the
    ''' waist. Any exception is reported through GeneralError.
    ''' </summary>
    Friend Sub LeotardPrincessFront()

        Try

            Call modDartCalculations.GetFrontDartPoint(FUDartPoint, dpP0)

            modDartCalculations.GetSwimwearChest(FChest, BChest)
            modDartCalculations.GetSwimwearWaist(FWaist, BWaist)
            modDartCalculations.GetSwimwearHip(FHip, BHip)

            If FWaist = FHip Then FWaist = FHip - 0.25

            Depth = udtMeas.Cb * 0.44

            Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction
            Dim CrotchDepth, CrotchWidth As Double

            CrotchDepth = (Crotch / 2) - 1

            CrotchWidth = udtSetting.CrotchWidth / 2

            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            Call DrawNecklineFront(0, 0, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, ArmscyeTop)
            LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ' Settings move the top of the princess seam inward by 0.5 plus FChestWidth and up by
            ' FChestLevel. With FChestWidth 1 and FChestLevel 0.5 it shifts by -1.5 in X and +0.5
            ' in Y.
            ArmscyeTop.X = ArmscyeTop.X - 0.5 - udtSetting.FChestWidth
            ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.FChestLevel

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            AddLineBP(NeckPt, ShoulderPt)
            AddLineBP(ShoulderPt, ArmscyeTop)
            ' Shoulder-to-seam length is the upper part of the front armhole; the lower part is
            ' measured on the side panel below.
            gdFArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)

            ' P0 is placed 1 unit from the dart point toward ArmscyeTop and P1 1 unit from it
            ' toward the waist. The arc P0–P2–P1, with P2 0.25 in from P1, rounds the seam over
            ' the dart point.
            Locate(FUDartPoint, ArmscyeTop, 1, P0)
            AddLineBP(ArmscyeTop, P0)
            CircleMarking(P0)

            ' The centre panel's waist end is 0.25 toward centre front of the dart point; the side
            ' panel's below is 0.25 the other way, so 0.5 total is taken out at the waist.
            dpP0.X = FUDartPoint.X + 0.25
            dpP0.Y = 0

            Locate(FUDartPoint, dpP0, 1, P1)
            AddLineBP(P1, dpP0)

            dpP0.X = FUDartPoint.X + 0.25
            dpP0.Y = 0

            dpP1.X = FUDartPoint.X + 0.5
            dpP1.Y = 0

            DrawNotch(dpP0, dpP1)
            Locate(P1, FUDartPoint, 0.25, P2)

            AddArcBP(P0, P2, P1)


            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP0.X = -(FWaist - 2)
            dpP0.Y = -3
            dpP1.X = -(FWaist - 2)
            dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)

            ' The same upper seam and curve are drawn again on layer 102 so both panels share that
            ' edge.
            AddLineBP(ArmscyeTop, P0)
            CircleMarking(P0)

            dpP0.X = FUDartPoint.X - 0.25
            dpP0.Y = 0
            AddLineBP(P1, dpP0)

            dpP0.X = FUDartPoint.X - 0.25
            dpP0.Y = 0

            dpP1.X = FUDartPoint.X - 0.5
            dpP1.Y = 0

            DrawNotch(dpP0, dpP1)

            AddArcBP(P0, P2, P1)

            ' The lower armhole from the seam top to FArmDepth belongs to the side panel. Its
            ' curve passes 0.25 inward of FArmDepth.
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y
            AddArcBP(ArmscyeTop, dpP1, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, dpP1, FArmDepth)

            ' The full armhole length is the straight upper part plus this arc. The shoulder
            ' length is stored for the back.
            gdFArmLength = gdFArmTop + gdFArmBot
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            dpP1.X = -FWaist
            dpP1.Y = 0
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(CrotchDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(CrotchDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)


            ' The princess leg cut is given the dart point as well, so the panel seam continues
            ' through the leg area.
            FrontPrincessLegCut(FUDartPoint, dpBNotch, FWaist, FHip, CrotchDepth, CrotchWidth, Crotch)

            dpP0.X = -2
            dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Only the side panel is moved, by the front offset from GetSeparatePiecesFrontOffset.
            Call GetSeparatePiecesFrontOffset(dpP0)

            Call SeparatePieces(102, dpP0)

        Catch ex As Exception

            Dim sMsg As String

            sMsg = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sMsg, ex)

            Exit Sub

        End Try

    End Sub

    ''' <summary>
    ''' Drafts a princess back with centre panel on layer 104 and side panel on layer 105, mirroring
    ''' the front: X offsets change sign because the back side lies toward larger X than centre
    ''' back. Unlike the other back subs, it does not set the shoulder from gdFShLth, so it reads no
    ''' front result.
    ''' </summary>
    Friend Sub LeotardPrincessBack()

        modDartCalculations.GetBackDartPoint(BUDartPoint, dpP0)

        modDartCalculations.GetSwimwearChest(FChest, BChest)
        modDartCalculations.GetSwimwearWaist(FWaist, BWaist)
        modDartCalculations.GetSwimwearHip(FHip, BHip)

        If BWaist = BHip Then BWaist = BHip - 0.25

        Depth = udtMeas.Cb * 0.44

        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction
        Dim CrotchDepth, CrotchWidth As Double

        CrotchDepth = (Crotch / 2) - 1

        CrotchWidth = udtSetting.CrotchWidth / 2

        ' A drop of 0 keeps the back neckline at its standard height.
        Dim BCFNeckDrop As Double = 0
        Call DrawNecklineBack(BCFNeckDrop, 0, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0

        Locate(dpP0, BSideWaist, udtSetting.Armdrop, BArmDepth)

        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(CrotchDepth - 0.5)
        dpP2.X = (dpP1.X)
        dpP2.Y = -(CrotchDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ' Mirrors the front: the seam top moves toward centre back by 0.5 plus BChestWidth and up
        ' by BChestLevel.
        ArmscyeTop.X = ArmscyeTop.X + 0.5 + udtSetting.BChestWidth
        ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.BChestLevel

        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(ShoulderPt, ArmscyeTop)
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)

        Locate(BUDartPoint, ArmscyeTop, 1, P0)
        AddLineBP(ArmscyeTop, P0)
        CircleMarking(P0)

        ' The centre back panel ends 0.25 toward centre back of the dart point, and the side back
        ' 0.25 the other way.
        dpP0.X = BUDartPoint.X - 0.25
        dpP0.Y = 0

        Locate(BUDartPoint, dpP0, 1, P1)
        AddLineBP(P1, dpP0)

        dpP0.X = BUDartPoint.X - 0.25
        dpP0.Y = 0

        dpP1.X = BUDartPoint.X - 0.5
        dpP1.Y = 0

        DrawNotch(dpP0, dpP1)
        Locate(P1, BUDartPoint, 0.25, P2)

        AddArcBP(P0, P2, P1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - 2)
        dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)


        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side-back marker sits 2 units in from the arm-depth point, inside the side panel.
        dpP0.X = (BArmDepth.X - 2)
        dpP0.Y = -3
        dpP1.X = dpP0.X
        dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        AddLineBP(ArmscyeTop, P0)
        CircleMarking(P0)

        dpP0.X = BUDartPoint.X + 0.25
        dpP0.Y = 0
        AddLineBP(P1, dpP0)

        dpP0.X = BUDartPoint.X + 0.25
        dpP0.Y = 0

        dpP1.X = BUDartPoint.X + 0.5
        dpP1.Y = 0

        DrawNotch(dpP0, dpP1)

        AddArcBP(P0, P2, P1)

        ' The lower back armhole curves 0.25 toward centre back of BArmDepth. Its length plus the
        ' straight upper part gives gdBArmLength.
        dpP1.X = BArmDepth.X - 0.25
        dpP1.Y = BArmDepth.Y
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        AddLineBP(BArmDepth, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(CrotchDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(CrotchDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)

        AddArcBP(dpTNotch, dpP1, dpBNotch)

        BackPrincessLegCut(BUDartPoint, dpBNotch, BWaist, BHip, CrotchDepth, CrotchWidth, Crotch)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = (BArmDepth.X - 3)
        dpP0.Y = 2

        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' The side back is moved by the back offset; the centre back then goes 3 units further
        ' left with Y reset to 0, so the two panels end up apart.
        Call GetSeparatePiecesBackOffset(dpP0)

        Call SeparatePieces(105, dpP0)

        dpP0.X = dpP0.X - 3
        dpP0.Y = 0

        Call SeparatePieces(104, dpP0)

    End Sub

End Module
