''************************************** Module Header *****************************************'
'' Module Name:  modLiningsDolman.vb
''
''**********************************************************************************************
''
'' Classes:  modLiningsDolman
''
'' Procedures: LiningDolmanFront, LiningDolmanBack, LiningKimonoFront,
''             LiningKimonoBack
''
''***********************************************************************************************

''' <summary>
''' Drafts the lining and facing pieces for dolman and kimono sleeves. Each front procedure finishes
''' by calling its matching back procedure, so one call draws all four pieces.
''' </summary>
Module modLiningsDolman

    ' Front Lining variables
    Dim dFacingWidth As Double
    ''' <summary>
    ''' Module-level working points shared by all four procedures. Each procedure overwrites the
    ''' ones it uses, but the back procedures read gdFShLth as the front left it.
    ''' </summary>
    Dim FacingTopPt As Point2d
    Dim FacingMidPt As Point2d
    Dim FacingBotPt As Point2d
    Dim FrontFinLength As Double
    Dim BArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d
    Dim BSideWaist As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim TopWristPt As Point2d
    Dim BottomWristPt As Point2d
    Dim BHip As Double
    Dim FArmDepth As Point2d
    Dim BChest As Double
    Dim HemAllowance As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dAngle As Double
    Dim FChest As Double
    Dim FWDart As Double
    Dim Depth As Double
    Dim FHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim FSideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d
    Dim LegLength As Double
    Dim FUDartPoint As Point2d

    '' Lining Dolman Front draws the front lining and facing pattern

    Friend Sub LiningDolmanFront()

        ' The back procedure is called inside this Try and has no handler of its own. An error
        ' there is caught here, and GetCurrentMethod then reports this sub's name.
        Try

            ' Set component flag
            giComponentFlag = 2 ' Liningsdolman.vb

            ' Define the layer
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' Get finish length of front lining
            GetShirtFinLength(FrontFinLength, HemAllowance)

            ' Get Chest, Waist, Hip
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Find Armhole reference points
            FSideWaist.X = -FWaist
            ' The waist sits at Y = 0. Front X values are negative measurements taken from centre
            ' front at X = 0.
            FSideWaist.Y = 0

            ''3. Find top of shoulder point
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            ' Armhole depth is half of udtMeas.Cb, less 2 and less the arm drop. For example, Cb
            ' 16 and Armdrop 1 give 8 - 2 - 1 = 5.
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' Find bottom of shirt reference points
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            ' Find Darts
            ' Find top Dart Point
            FUDartPoint.X = -udtSetting.FacingWidth
            FUDartPoint.Y = udtSetting.UFDartLength

            ' get the width of the front dart
            FWDart = GetFrontDartWidth()
            ' The dart legs sit FWDart either side of the dart point, so the waist takes up 2 ×
            ' FWDart. For example, FacingWidth 3 and FWDart 0.75 give legs at -2.25 and -3.75.
            WaistRightDart.X = FUDartPoint.X + FWDart
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart
            WaistLeftDart.Y = 0

            '' Draw the neckline using language neutral generic subroutines
            LiningNecklines(FrontFinLength, FrontFinLength, HemAllowance)

            ' Define the local points using a subroutine to maintain language neutrality
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' Define the shoulder point
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Get the finish lengththe finishlength of the shoulder at the neck ot the back shoulder'
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Find top of sleeve
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' TopWristPt lies SleeveLength + 6 + gdFShLth from NeckPt, e.g. 20 + 6 + 5 = 31.
            ' BottomWristPt starts SleeveHemCir / 2 back toward the neck, then is swung by
            ' -gdRAngle about TopWristPt. The back uses +gdRAngle, so keep the two signs opposite.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' Find Shoulder Points
            ' Mark shoulder at same point as front shoulder
            ' locate shoudler dart
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The dart sits past the middle of the shoulder by ShoulderDartPos. For example,
            ' shoulder 6 and ShoulderDartPos 0.5 put it 3.5 from NeckPt.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' mark shoulder dart point
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Draw the elements of the Front of Shirt'
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            '' now draw sideleft panel'
            gActiveCAD.SetLayer(-1, 177)
            ' Lines drawn after this go to layer 177. AddSeams and SeparatePieces act on layer
            ' numbers, so each line must stay on the same side of its SetLayer call.
            gActiveCAD.SetColor(-1, colFacingSideFront)

            ' ShoulderLeft is a copy of ShoulderRight, so the facing and the lining panel share
            ' one point at the shoulder dart.
            AddLineBP(ShoulderLeft, FUDartPoint)
            AddLineBP(WaistLeftDart, FUDartPoint)
            ' draw the shoulder line
            AddLineBP(ShoulderLeft, ShoulderPt)
            AddLineBP(ShoulderPt, TopWristPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' Draw the Armscye'
            Select Case udtStyle.KimonoStyle
                ' Draw one piece sleeve'
                Case 1
                    ' Get length of the sideseam line for arc
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)

                    '1. find center of arc
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)

                    '2. find start of arc
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)

                    '3. find midpoint of arc
                    LocateMid(P0, P1, P2)

                    '4. find the length to the armscye point
                    LegLength = LINELENGTH(FArmDepth, P2)

                    '5. find the end of the arc at the armscye point
                    ' Draw Armscye Lines with Arc and Line Procedure'
                    Locate(P2, FArmDepth, LegLength / 2, P2)

                    '4. draw onepiece sleeve lining armscye'
                    AddArcBP(P0, P2, P1)
                    ' P0 and P1 sit half the side-seam length from FArmDepth on each seam. P2 is
                    ' pulled from their midpoint halfway back to the corner. For a 90° corner and
                    ' a side seam of 8, P0 and P1 are 4 out, the midpoint is 2.83 in and P2 is
                    ' 1.41 from the corner.
                    AddLineBP(BottomWristPt, P1)

                    '5. Determine if dart or taper

                    If (udtStyle.WaistFit = 3) Then
                        ' draw sideseam straight
                        FSideWaist.X = FArmDepth.X
                        ' FSideWaist is moved here, so the diamond mark, gdFSideseamLength and the
                        ' gored torso all use the straightened point.
                        AddLineBP(FSideWaist, P0)
                    Else
                        ' draw side seam with darts
                        DrawFrontSideDarts(P0, FSideHem)
                    End If

                    ' put some makings to finish garment'
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)

                    ' Draw Kimono Sleeves'
                Case 2

                    ' The kimono underarm is a sharp corner at FArmDepth with no curve. The
                    ' rectangle mark sits one seam allowance up the sleeve seam.
                    AddLineBP(BottomWristPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)

                    '4. draw the sideseam'
                    If (udtStyle.WaistFit = 3) Then
                        ' draw sideseam straight'
                        FSideWaist.X = FArmDepth.X
                        AddLineBP(FSideWaist, FArmDepth)
                    Else
                        ' draw side seam with darts
                        DrawFrontSideDarts(FArmDepth, FSideHem)
                    End If

                    ' With WaistFit 3 this runs along the straightened seam, because FSideWaist
                    ' has already moved.
                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)

                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    ' Measured from P2 through FArmDepth, LegLength + 3 ends 3 beyond the corner
                    ' on the outside of the underarm. For a 90° corner, P2 is 2.12 in and P0 lands
                    ' 3 past FArmDepth.
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0) ' indicates sleeve is the same size'
                    CircleMarking(P0)

            End Select

            ' Draw Grainline for Facing
            dpP0.X = FArmDepth.X + 3
            ' The grainline runs 3 in from the armhole point, from armhole depth to 2 past the
            ' hem. For example, FChest 10 gives X = -7.
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)

            '' draw shirt sides'
            DrawLiningGoredTorsoFront(FSideWaist, ArmscyeTop)

            '' add text to pieces
            ' first add the Facing Front to sleevehead
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front" ' to send value of localization to then draw text'
            DrawStyleText(dpP0, 129)

            '' then add front lining text
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            ' add seams to facing and lining'
            If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
            ' With SeamAll zero or negative, no allowance is added to either piece.
            If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

            'separate pieces such as fronts and back
            GetSeparatePiecesFrontOffset(dpP0)
            ' Only layer 177 is shifted. The facing on layer 129 stays where it was drafted.
            SeparatePieces(177, dpP0)

            ' start creating the lining back
            LiningDolmanBack()
            ' The back reads gdFShLth set above, so the back shoulder matches the front shoulder
            ' length.
            Exit Sub

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try

    End Sub
    '' Lining Dolman Back draws the lining and facing pattern pieces for the dolman back
    Friend Sub LiningDolmanBack()

        ' Local Variable
        Dim dpVent0 As Point2d
        ' No Try here. Errors pass to the caller's handler.
        Dim dpVent1 As Point2d
        Dim dpC0 As Point2d
        Dim dpC1 As Point2d

        ' Set component flag
        giComponentFlag = 2 ' Liningsdolman.vb

        ' Get finish length of front lining
        GetShirtFinLength(FrontFinLength, HemAllowance)

        ' Get Chest, Waist, Hip
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Find Armhole reference points
        BSideWaist.X = -gdBodyWidth + BWaist
        ' The back is drafted from X = -gdBodyWidth. For example, gdBodyWidth 20 and BChest 10
        ' give BArmDepth.X = -10.
        BSideWaist.Y = 0

        ''3. Find top of shoulder point
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -gdBodyWidth + BChest
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        ' Find bottom of shirt reference points
        BSideHem.X = -gdBodyWidth + BHip
        BSideHem.Y = FrontFinLength

        ' Find Neck and Shoulder Points

        ' Define the local points using a subroutine to maintain language neutrality
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' Define the shoulder point
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Find top of sleeve
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        ' ShoulderPt is pulled in to gdFShLth from the neck, so the back shoulder length equals
        ' the front one.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Find the inner portion of the facing at the back of the neck below the neckpoint'
        ' set value for seam'
        ' Draw the Facing for the Lining from the shirt front
        dFacingWidth = gdFShLth / 2
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' The facing reaches half the shoulder length along the shoulder, e.g. 2.5 for a 5
        ' shoulder.
        Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(NeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        ' The facing's lower point is on centre back, FacingWidth below the back neck depth. For
        ' example, Cb 16, BNeckDepth 1 and FacingWidth 3 give Y = 12.
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        ' draw arc for the undercollar
        FacingMidPt.X = FacingBotPt.X + 0.25
        ' The middle arc point is 0.25 off centre back at the same height, so the three arc points
        ' never coincide.
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        '' draw facing for back, from shirt'
        ' Draw back facing
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' Facing Top
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        ' The same arc is drawn again on layer 139, so each layer has its own copy of the shared
        ' edge for seams and separation.
        AddLineBP(FacingTopPt, TopWristPt)

        ' Draw Shoulderline for Back Facing
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        ' ShoulderPt is re-placed on the NeckPt–TopWristPt line before marking. In the kimono back
        ' that line is the rotated one.
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        ' The turn here is +gdRAngle where the front uses -gdRAngle.
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        ' Draw Back ARMSCYE and Arc and Line Procedure'
        Select Case udtStyle.KimonoStyle
            ' Draw one piece sleeve'
            Case 1
                ' Get length of the sideseam line for arc
                LegLength = LINELENGTH(BArmDepth, BSideWaist)

                '1. find center of arc
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)

                '2. find start of arc
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)

                '3. find midpoint of arc
                LocateMid(P0, P1, P2)

                '4. find the length to the armscye point
                LegLength = LINELENGTH(BArmDepth, P2)

                '5. find the end of the arc'
                ' Draw Armscye Lines with Arc and Line Procedure
                Locate(P2, BArmDepth, LegLength / 2, P2)

                '4. draw onepiece sleeve sideseam'
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)

                '6. Determine if dart or taper

                If (udtStyle.WaistFit = 3) Then
                    ' draw sideseam straight
                    BSideWaist.X = BArmDepth.X
                    AddLineBP(BSideWaist, P0)
                Else
                    ' draw side seam with darts
                    DrawBackSideDarts(P0, BSideHem)
                End If

                ' put some makings to finish garment'
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)

                ' Draw Kimono Sleeves
            Case 2

                AddLineBP(BottomWristPt, BArmDepth)
                '4. draw the sideseam'
                If (udtStyle.WaistFit = 3) Then
                    ' draw sideseam straight
                    BSideWaist.X = BArmDepth.X
                    AddLineBP(BSideWaist, BArmDepth)
                Else
                    ' draw side seam with darts
                    DrawBackSideDarts(BArmDepth, BSideHem)
                End If

                ' Draw marking for the back'
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0) ' indicates sleeve is the same size'
                CircleMarking(P0)

        End Select

        Dim dLegLength As Double
        ' draw the dart for the top portion of the end of the tailored sleeve vent'
        dLegLength = LINELENGTH(TopWristPt, BottomWristPt)
        ' The vent point is a quarter of the wrist edge up from BottomWristPt. For a 5 wrist edge,
        ' dpVent0 sits 1.25 up, dpC1 0.75, dpVent1 2.25 and dpC0 2.75.
        Locate(BottomWristPt, TopWristPt, dLegLength / 4, dpVent0)
        Locate(BottomWristPt, TopWristPt, dLegLength / 4 - 0.5, dpC1)
        Locate(dpVent0, TopWristPt, 1, dpVent1)
        Locate(dpVent0, TopWristPt, 1.5, dpC0)

        ' Begin section to add a placket and bias bound placket
        Select Case udtStyleText.SleevePlacket
            ' Matching is on the exact text in SleevePlacket. Any other text falls to Case Else
            ' and the cuff rules.
            Case "Tailored"
                Dim dPlacketLength As Double
                If udtGlobal.ProgramFlag = 1 Then
                    ' The placket length depends only on ProgramFlag: 6.5 when it is 1, 4.5
                    ' otherwise.
                    dPlacketLength = 6.5
                Else
                    dPlacketLength = 4.5
                End If

                Locate(dpVent0, TopWristPt, dPlacketLength, dpVent1)
                ' The placket line is turned by gdRAngle away from the wrist edge, keeping its
                ' length.
                LinePt(dpVent0, dpVent1, dPlacketLength, gdRAngle, dpVent1)
                DrawDartLeg(dpVent0, dpVent1)
                Exit Select


            Case "Bias Bound"
                ' add markings for a bias bound edge for a bias bound placket on sleeve'
                ' change to a compound base line'
                Locate(dpVent0, TopWristPt, 3, dpVent1)
                LinePt(dpVent0, dpVent1, 3, gdRAngle, dpVent1)

                ' The two legs meet dpVent1 from points 0.125 either side of dpVent0, giving a
                ' 0.25 wide opening at the wrist.
                Locate(dpVent0, BottomWristPt, 0.125, dpC1)
                DrawDartLeg(dpVent1, dpC1)
                FilledEaseCircleMarking(dpC1)
                ' A negative distance places dpC1 on the TopWristPt side of dpVent0, reusing the
                ' same variable for the second leg.
                Locate(dpVent0, BottomWristPt, -0.125, dpC1)
                DrawDartLeg(dpVent1, dpC1)
                DrawDartLeg(dpVent0, dpVent1)
                Exit Select

            Case Else
                ' With SleeveCuff zero or negative, no vent marking is drawn at all.
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        ' These cuff types get no vent markings.
                        Case 3, 5, 10
                            ' Do nothing

                        Case 2
                            ' add markings for a bias bound edge for a bias bound placket on sleeve'
                            ' change to a compound base line'
                            Locate(dpVent0, TopWristPt, 3, dpVent1)
                            LinePt(dpVent0, dpVent1, 3, gdRAngle, dpVent1)
                            Locate(dpVent0, BottomWristPt, 0.125, dpC1)
                            DrawDartLeg(dpVent1, dpC1)
                            FilledEaseCircleMarking(dpC1)
                            Locate(dpVent0, BottomWristPt, -0.125, dpC1)
                            DrawDartLeg(dpVent1, dpC1)
                            DrawDartLeg(dpVent0, dpVent1)

                        ' Any other positive cuff type gets ease marks at the four vent points
                        ' found above.
                        Case Else
                            FilledEaseCircleMarking(dpVent0)
                            EaseCircleMarking(dpVent1)
                            EaseRectangleMarking(dpC1)
                            EaseRectangleMarking(dpC0)

                    End Select

                End If

                Exit Select

        End Select

        ' Add Back Darts'
        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()

        ' draw body'
        DrawTorsoBack(BSideWaist)

        ' add seams to facing and lining'
        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

        '' add text to pieces
        ' add Facing Back to neck lining'
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back" ' to send value of localization to then draw text'
        DrawText(dpP0, 178)

        '' then add back text
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)

        'separate pieces such as fronts and back
        ' For back fronts add the sleeve width plus gap times 2

        dpP0.X = -(udtSetting.SleeveLength + 6) * 2
        ' The back pieces shift by twice the sleeve length plus 6. For example, SleeveLength 20
        ' gives -52.
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

        dpP0.X = -(udtSetting.SleeveLength + 6) * 2
        ' The facing moves 5 higher than the lining back, so the two do not overlap.
        dpP0.Y = 5
        SeparatePieces(178, dpP0)

    End Sub

    Friend Sub LiningKimonoFront()

        Try

            ' Set component flag
            giComponentFlag = 2 ' Liningsdolman.vb

            ' Define the layer
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' Get finish length of front lining
            GetShirtFinLength(FrontFinLength, HemAllowance)

            ' Get Chest, Waist, Hip
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Find Armhole reference points
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0

            ''3. Find top of shoulder point
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            ' Find bottom of shirt reference points
            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength


            ' HemAllowance is replaced by SeamAll before LiningNecklines uses it. The dolman front
            ' passes the value from GetShirtFinLength instead.
            HemAllowance = udtSetting.SeamAll

            ' Find Darts
            ' Find top Dart Point
            FUDartPoint.X = -udtSetting.FacingWidth
            FUDartPoint.Y = udtSetting.UFDartLength

            'get and double the width of the opening for two doors
            FWDart = GetFrontDartWidth()
            If udtStyle.NumFTorsoDarts = 2 Then
                ' With two front torso darts the width doubles, e.g. 0.75 becomes 1.5 and the legs
                ' span 3.
                FWDart = FWDart * 2
            End If
            WaistRightDart.X = FUDartPoint.X + FWDart
            WaistRightDart.Y = 0
            WaistLeftDart.X = FUDartPoint.X - FWDart
            WaistLeftDart.Y = 0

            '' Draw the neckline using language neutral generic subroutines
            LiningNecklines(FrontFinLength, FrontFinLength, HemAllowance)

            ' Define the local points using a subroutine to maintain language neutrality
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' Define the shoulder point
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Get the finish lengththe finishlength of the shoulder at the neck ot the back shoulder'
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Find top of sleeve
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)

            ' Redraw the Shoulder Seam on a four degree angle to allow for the seam of the raglan sleeve.
            dAngle = Deg2Rad(4)
            ' TopWristPt swings 4° about NeckPt at the same distance. At 31 out, its end moves
            ' about 31 × sin 4° ≈ 2.16.
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)

            ' Now locate the Bottom Wristpoint and rotate the line from neck point
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' Find Shoulder Points
            ' Mark shoulder at same point as front shoulder
            ' locate shoudler dart
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' mark shoulder dart point
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Draw the elements of the Front of Shirt'
            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)

            '' now draw sideleft panel'
            gActiveCAD.SetLayer(-1, 177)
            gActiveCAD.SetColor(-1, colFacingSideFront)
            AddLineBP(ShoulderLeft, FUDartPoint)
            AddLineBP(WaistLeftDart, FUDartPoint)
            ' draw the shoulder line
            AddLineBP(ShoulderLeft, ShoulderPt)
            ' After the turn, TopWristPt is off the NeckPt–ShoulderPt line, so the shoulder line
            ' bends at ShoulderPt.
            AddLineBP(ShoulderPt, TopWristPt)
            FilledRectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' Draw the Armscye'
            Select Case udtStyle.KimonoStyle
                ' Draw one piece sleeve'
                Case 1
                    ' Get length of the sideseam line for arc
                    LegLength = LINELENGTH(FArmDepth, FSideWaist)

                    '1. find center of arc
                    Locate(FArmDepth, FSideWaist, LegLength / 2, P0)

                    '2. find start of arc
                    Locate(FArmDepth, BottomWristPt, LegLength / 2, P1)

                    '3. find midpoint of arc
                    LocateMid(P0, P1, P2)

                    '4. find the length to the armscye point
                    LegLength = LINELENGTH(FArmDepth, P2)

                    '5. find the end of the arc at the armscye point
                    ' Draw Armscye Lines with Arc and Line Procedure'
                    Locate(P2, FArmDepth, LegLength / 2, P2)

                    '4. draw onepiece sleeve lining armscye'
                    AddArcBP(P0, P2, P1)
                    AddLineBP(BottomWristPt, P1)

                    '5. Determine if dart or taper

                    If (udtStyle.WaistFit = 3) Then
                        ' draw sideseam straight
                        FSideWaist.X = FArmDepth.X
                        AddLineBP(FSideWaist, P0)
                    Else
                        ' draw side seam with darts
                        DrawFrontSideDarts(P0, FSideHem)
                    End If

                    ' put some makings to finish garment'
                    FilledCircleMarking(P0)
                    FilledCircleMarking(P1)

                    ' Draw Kimono Sleeves'
                Case 2

                    AddLineBP(BottomWristPt, FArmDepth)
                    Locate(FArmDepth, BottomWristPt, udtSetting.SeamAll, dpP0)
                    RectangleMarking(dpP0)

                    '4. draw the sideseam'
                    If (udtStyle.WaistFit = 3) Then
                        ' draw sideseam straight'
                        FSideWaist.X = FArmDepth.X
                        AddLineBP(FSideWaist, FArmDepth)
                    Else
                        ' draw side seam with darts
                        DrawFrontSideDarts(FArmDepth, FSideHem)
                    End If

                    Locate(FArmDepth, FSideWaist, udtSetting.SeamAll, dpP0)
                    DrawDiamondMarking(dpP0)
                    ' Draw markings to indicate sleeve is the same size
                    Locate(FArmDepth, FSideWaist, 3, P0)
                    Locate(FArmDepth, BottomWristPt, 3, P1)
                    LocateMid(P0, P1, P2)
                    LegLength = LINELENGTH(FArmDepth, P2)
                    ' Draw markings to indicate sleeve is the same size
                    Locate(P2, FArmDepth, LegLength + 3, P0)
                    DrawMarkings(FArmDepth, P0) ' indicates sleeve is the same size'
                    CircleMarking(P0)

            End Select

            ' Draw Grainline for Facing'
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2
            DrawGrainline(dpP0, dpP1)
            ' Taken after the WaistFit branch, so with WaistFit 3 it measures the straightened
            ' seam.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '' draw shirt sides'
            DrawLiningGoredTorsoFront(FSideWaist, ArmscyeTop)

            '' add text to pieces
            ' first add the Facing Front to sleevehead
            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front" ' to send value of localization to then draw text'
            DrawStyleText(dpP0, 129)

            '' then add front lining text
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            ' add seams to facing and lining'
            If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(177, colFacingSideFront, True)

            'separate pieces such as fronts and back
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            ' start creating the lining back
            LiningKimonoBack()
            Exit Sub

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try

    End Sub
    '' Lining Kimono Back draws the lining and facing pattern pieces for the kimono back
    Friend Sub LiningKimonoBack()

        ' Variable Declaration
        Dim dpVent0 As Point2d
        Dim dpVent1 As Point2d
        Dim dpC0 As Point2d
        Dim dpC1 As Point2d

        ' Set component flag
        giComponentFlag = 2 ' Liningsdolman.vb

        ' Get finish length of front lining
        GetShirtFinLength(FrontFinLength, HemAllowance)

        ' Get Chest, Waist, Hip
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Calculate both the neck and shoulder points
        CalcNeckShoulderPoints()

        ' Find Armhole reference points
        BSideWaist.X = -gdBodyWidth + BWaist
        BSideWaist.Y = 0

        ''3. Find top of shoulder point
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -gdBodyWidth + BChest
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        ' Find bottom of shirt reference points
        BSideHem.X = -gdBodyWidth + BHip
        BSideHem.Y = FrontFinLength

        ' Find Neck and Shoulder Points

        ' Define the local points using a subroutine to maintain language neutrality
        NeckPt.X = gdpBNeckPt.X
        ' These read the back neck and shoulder globals after CalcNeckShoulderPoints has run. Keep
        ' that call ahead of this.
        NeckPt.Y = gdpBNeckPt.Y

        ' Define the shoulder point
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Find top of sleeve
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        ' Rotate Shoulder Line 3 degree for raglan sleeve
        dAngle = Deg2Rad(3)
        ' The back turns +3° where the front turns -4°. The two shoulder seams are not mirror
        ' images.
        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' Draw the Facing for the Lining from the shirt front
        dFacingWidth = gdFShLth / 2
        gActiveCAD.SetLayer(-1, 178)
        gActiveCAD.SetColor(-1, colFacingSideBack)
        ' find the inner portion of the facing at the back of the neck below the neckpoint'
        ' set value for seam'
        Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)
        AddLineBP(NeckPt, FacingTopPt)
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.FacingWidth

        ' draw arc for the undercollar
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        '' draw facing for back, from shirt'
        ' Draw back facing
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        ' Facing Top'
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)
        AddLineBP(FacingTopPt, TopWristPt)

        ' draw shoulder line for back Facing''
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        ' ShoulderPt now lies on the rotated shoulder line, gdFShLth from the neck.
        FilledRectangleMarking(ShoulderPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        ' Draw Back ARMSCYE and Arc and Line Procedure
        Select Case udtStyle.KimonoStyle
            ' Draw one piece sleeve'
            Case 1
                ' Get length of the sideseam line for arc'
                LegLength = LINELENGTH(BArmDepth, BSideWaist)

                '1. find center of arc
                Locate(BArmDepth, BSideWaist, LegLength / 2, P0)

                '2. find start of arc
                Locate(BArmDepth, BottomWristPt, LegLength / 2, P1)

                '3. find midpoint of arc
                LocateMid(P0, P1, P2)

                '4. find the length to the armscye point
                LegLength = LINELENGTH(BArmDepth, P2)

                '5. find the end of the arc'
                ' Draw Armscye Lines with Arc and Line Procedure
                Locate(P2, BArmDepth, LegLength / 2, P2)

                '4. draw onepiece sleeve sideseam'
                AddArcBP(P0, P2, P1)
                AddLineBP(BottomWristPt, P1)

                '6. Determine if dart or taper

                If (udtStyle.WaistFit = 3) Then
                    ' draw sideseam straight'
                    BSideWaist.X = BArmDepth.X
                    AddLineBP(BSideWaist, P0)
                Else
                    ' draw side seam with darts
                    DrawBackSideDarts(P0, BSideHem)
                End If

                ' put some makings to finish garment'
                FilledCircleMarking(P0)
                FilledCircleMarking(P1)

                ' Draw Kimono Sleeves
            Case 2

                AddLineBP(BottomWristPt, BArmDepth)

                '4. draw the sideseam'
                If (udtStyle.WaistFit = 3) Then
                    ' draw sideseam straight
                    BSideWaist.X = BArmDepth.X
                    AddLineBP(BSideWaist, BArmDepth)
                Else
                    ' draw side seam with darts
                    DrawBackSideDarts(BArmDepth, BSideHem)
                End If

                ' Draw marking for the back'
                ' Draw markings to indicate sleeve is the same size'
                Locate(BArmDepth, BSideWaist, 3, P0)
                Locate(BArmDepth, BottomWristPt, 3, P1)
                LocateMid(P0, P1, P2)
                LegLength = LINELENGTH(BArmDepth, P2)
                ' Draw markings to indicate sleeve is the same size'
                Locate(P2, BArmDepth, LegLength + 3, P0)
                DrawMarkings(BArmDepth, P0) ' indicates sleeve is the same size'
                CircleMarking(P0)

        End Select

        Dim dLegLength As Double
        ' draw the dart for the top portion of the end of the tailored sleeve vent'
        dLegLength = LINELENGTH(TopWristPt, BottomWristPt)
        Locate(BottomWristPt, TopWristPt, dLegLength / 4, dpVent0)
        Locate(BottomWristPt, TopWristPt, dLegLength / 4 - 0.5, dpC1)
        Locate(dpVent0, TopWristPt, 1, dpVent1)
        Locate(dpVent0, TopWristPt, 1.5, dpC0)

        ' Begin section to add a placket and bias bound placket
        Select Case udtStyleText.SleevePlacket
            Case "Tailored"
                Dim dPlacketLength As Double
                If udtGlobal.ProgramFlag = 1 Then
                    dPlacketLength = 6.5
                Else
                    dPlacketLength = 4.5
                End If

                Locate(dpVent0, TopWristPt, dPlacketLength, dpVent1)
                LinePt(dpVent0, dpVent1, dPlacketLength, gdRAngle, dpVent1)
                DrawDartLeg(dpVent0, dpVent1)
                Exit Select

            Case "Bias Bound"
                ' add markings for a bias bound edge for a bias bound placket on sleeve'
                ' change to a compound base line'
                Locate(dpVent0, TopWristPt, 3, dpVent1)
                LinePt(dpVent0, dpVent1, 3, gdRAngle, dpVent1)

                Locate(dpVent0, BottomWristPt, 0.125, dpC1)
                DrawDartLeg(dpVent1, dpC1)
                FilledEaseCircleMarking(dpC1)
                Locate(dpVent0, BottomWristPt, -0.125, dpC1)
                DrawDartLeg(dpVent1, dpC1)
                DrawDartLeg(dpVent0, dpVent1)
                Exit Select

            Case Else
                If udtStyle.SleeveCuff > 0 Then
                    Select Case udtStyle.SleeveCuff
                        Case 3, 5, 10
                            ' Do nothing
                        Case 2
                            ' add markings for a bias bound edge for a bias bound placket on sleeve'
                            ' change to a compound base line'
                            Locate(dpVent0, TopWristPt, 3, dpVent1)
                            LinePt(dpVent0, dpVent1, 3, gdRAngle, dpVent1)
                            Locate(dpVent0, BottomWristPt, 0.125, dpC1)
                            DrawDartLeg(dpVent1, dpC1)
                            FilledEaseCircleMarking(dpC1)
                            Locate(dpVent0, BottomWristPt, -0.125, dpC1)
                            DrawDartLeg(dpVent1, dpC1)
                            DrawDartLeg(dpVent0, dpVent1)

                        Case Else
                            FilledEaseCircleMarking(dpVent0)
                            EaseCircleMarking(dpVent1)
                            EaseRectangleMarking(dpC1)
                            EaseRectangleMarking(dpC0)
                    End Select

                End If
                Exit Select

        End Select

        ' Add Back Darts'
        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts()

        ' draw body'
        DrawTorsoBack(BSideWaist)

        ' add seams to facing and lining'
        If udtSetting.SeamAll > 0 Then AddSeams(139, colFacingBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(178, colFacingSideBack, True)

        '' add text to pieces
        ' add Facing Back to neck lining'

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = FacingBotPt.Y + 2
        gsPieceName = "Facing Back" ' to send value of localization to then draw text'
        DrawText(dpP0, 178)

        '' then add back text
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Lining Back"
        DrawText(dpP0, 139)

        'separate pieces such as fronts and back
        ' For back fronts add the sleeve width plus gap times 2

        dpP0.X = -(udtSetting.SleeveLength + 6) * 2
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

        dpP0.X = -(udtSetting.SleeveLength + 6) * 2
        dpP0.Y = 5
        SeparatePieces(178, dpP0)

    End Sub

End Module
