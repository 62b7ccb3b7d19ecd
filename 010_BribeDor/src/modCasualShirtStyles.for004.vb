' modCasualShirtStyles routines of modCasualShirtStyles.vb that 004 also compile (linked).

Partial Module modCasualShirtStyles

    Friend Sub BikeShirtFront()
        Try
            GetShirtFinLength(FinLength, HemAllowance)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Only Cb is divided by three, e.g. Cf 40 and Cb 42 give 40 - 14 - 1 = 25.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            ' define point from which the arm depth is located
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop


            DrawNecklineFront(FinLength, udtSetting.SeamAll, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' if the user desires to rotate the shoulderline (neck down to armscye)
            ' about the shoulder point (gdpFShldPt), then udtSetting.ShoulderLength will be non-zero

            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            dpP1.X = FArmDepth.X + 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.5
            dpP2.Y = FinLength

            ' The side bows 0.5 inward at the waist and 0.5 outward at the hem.
            AddArcBP(FArmDepth, dpP1, dpP2)

            ' With no centre front extension the hem is straight, otherwise it curves from a point
            ' dropped by CfExtension; gdFHemline keeps the length in either case.
            If udtSetting.CfExtension = 0 Then
                dpP0.X = FArmDepth.X - 0.5
                dpP0.Y = FinLength
                dpP1.X = 0
                dpP1.Y = FinLength

                AddLineBP(dpP0, dpP1)

                gdFHemline = LINELENGTH(dpP0, dpP1)

            Else

                dpP0.X = 0
                dpP0.Y = FinLength - udtSetting.CfExtension

                dpP1.X = -0.25
                dpP1.Y = FinLength - udtSetting.CfExtension

                dpP2.X = FArmDepth.X - 0.5
                dpP2.Y = FinLength
                AddArcBP(dpP0, dpP1, dpP2)

                gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)

            End If
            If giGarmentType <> 5 Then
                If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            BikeShirtBack()

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)
        End Try
    End Sub

    Friend Sub BikeShirtBack()

        ' set layer and color for back of pattern

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' get shirt length and grade to the length for the customer's size
        ' grading is done after all points are defined

        GetShirtFinLength(FinLength, HemAllowance)

        ' get width and depth of chest (style needs same width and depth)
        ' get width of waist (style needs same width)
        ' get width of hip (style needs same width)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        ' define point from which the arm depth is located

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Dim BCF As Point2d

        BCF.X = gdpBNeckPt.X
        BCF.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BCF, ShoulderPt)
        ' NeckPt still holds the front neck point copied in BikeShirtFront, so this back must only
        ' run after that front.
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        dpP1.X = BArmDepth.X - 0.5

        dpP1.Y = 0

        dpP2.X = BArmDepth.X + 0.25
        dpP2.Y = FinLength

        AddArcBP(BArmDepth, dpP1, dpP2)
        LocatePtArc(dpP2, dpP1, BArmDepth, 4, P0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength - 3

        dpP1.X = BArmDepth.X
        dpP1.Y = FinLength - 3

        DrawHemline(dpP0, dpP1)

        ' The back tail hangs 10 below the hem, and the centre back line goes a further SeamAll
        ' beyond it, e.g. FinLength -70 and SeamAll 1 end it at -81.
        dBackExtension = 10
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength

        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - dBackExtension - udtSetting.SeamAll

        DrawCB(dpP0, dpP1)

        ' The side below the hem steps out 0.25, in to the marked point 3 down, back out 0.25 at 6
        ' down, then meets the tail line.
        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = FinLength

        dpP1.X = BArmDepth.X
        dpP1.Y = FinLength - 3

        AddLineBP(dpP0, dpP1)

        RectangleMarking(dpP0)
        dpP0.X = BArmDepth.X
        dpP0.Y = FinLength - 3

        dpP1.X = BArmDepth.X + 0.25
        dpP1.Y = FinLength - 6

        AddLineBP(dpP0, dpP1)

        dpP0.X = BArmDepth.X + 0.25
        dpP0.Y = FinLength - 6

        dpP1.X = P0.X
        dpP1.Y = FinLength - dBackExtension

        AddLineBP(dpP0, dpP1)

        dpP0.X = P0.X
        dpP0.Y = FinLength - dBackExtension

        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - dBackExtension

        AddLineBP(dpP0, dpP1)

        If giGarmentType <> 5 Then
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

End Module
