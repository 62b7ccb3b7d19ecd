''' <summary>
''' Drafts a men's leotard front and back from stretch-reduced quarter measurements, with waist at Y
''' 0, body points above it and the crotch below it. LeotardFront draws the front on user layer 0
''' and then calls LeotardBack, so the back is always drawn after the front. The order matters
''' because the back reuses the front shoulder length held in gdFShLth. Both pieces share module
''' fields such as Depth, MidChest and the notch points, and each sets its own values before use.
''' Errors in either piece reach the single handler in LeotardFront.
''' </summary>
Module modMensLeotards

#Region "Variables"
    Private CfWaistPt As Point2d, CbWaistPt As Point2d
    Private dpTNotch As Point2d, dpBNotch As Point2d, MidChest As Point2d, ArmDepth As Point2d, BArmDepth As Point2d
    Private FSideHip As Point2d, BSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private FHip As Double, BHip As Double, FWaist As Double, BWaist As Double, Crotch As Double, FChest As Double, BChest As Double, Depth As Double
#End Region

#Region "Main Code"

    Friend Sub LeotardFront()
        Try

            gActiveCAD.SetLayer(-1, 0)
            gActiveCAD.SetColor(-1, colUFront)

            ' Each width is a quarter circumference scaled by StretchReduction; for example
            ' ChestCir 40 with 0.9 gives 9.
            FChest = (udtMeas.ChestCir / 4) * udtSetting.StretchReduction
            FWaist = (udtMeas.WaistCir / 4) * udtSetting.StretchReduction
            FHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
            ' Armhole base height: with Cf 17 and Cb 18 this gives 17 - 6 - 1 = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            ' With CrotchLength 28 and StretchReduction 0.9, Crotch is (14 - 1.25) * 0.9 = 11.475,
            ' and Za below becomes 4.7375.
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction

            'Determine Crotch Reduction
            Dim Za As Double = Crotch / 2 - 1 'Crotch to 8.5" below waist
            Dim za7 As Double = udtSetting.CrotchWidth / 2 ' Crotch to 7.5" below waist : Amount of width in Crotch

            dpP0.X = -FChest 'Centerback 
            dpP0.Y = Depth
            dpP1.X = -FWaist
            dpP1.Y = 0
            ' The side line runs from the chest width at Depth down to the waist width at Y 0;
            ' ArmDepth is Armdrop along that line.
            Locate(dpP0, dpP1, udtSetting.Armdrop, ArmDepth)

            Dim VAngle = 0#
            Dim HLength As Double = 0


            ShirtNecklines(VAngle, HLength)

            ' MidChest is first placed half the shoulder-to-armhole height along the shoulder
            ' line, then turned by minus gdRAngle. Its X is then forced to 0.125 left of the
            ' shoulder point, so only its Y is kept.
            Locate(gdpFShldPt, gdpFNeckPt, (gdpFShldPt.Y - ArmDepth.Y) / 2, MidChest)

            LinePt(gdpFShldPt, MidChest, (gdpFShldPt.Y - ArmDepth.Y) / 2, -gdRAngle, MidChest)

            MidChest.X = gdpFShldPt.X - 0.125

            AddLineBP(gdpFNeckPt, gdpFShldPt)

            ' The front shoulder length is stored so LeotardBack can match the back shoulder to
            ' it.
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            AddArcBP(gdpFShldPt, MidChest, ArmDepth)

            gdFArmLength = LENGTHOFARC(gdpFShldPt, MidChest, ArmDepth)

            dpP1.X = -FWaist
            dpP1.Y = 0

            ' The top notch is 1 from ArmDepth toward the side waist, and a short line joins them.
            Locate(dpP1, ArmDepth, 1, dpTNotch)

            AddLineBP(ArmDepth, dpTNotch)

            'Draw the Crotch arc
            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(Za - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(Za - 0.125)

            ' Two points are taken on the arc from the side waist down to hip width near depth Za:
            ' the end notch at 1 and a middle point at 0.75. dpP0 is both input and output of the
            ' second call, so the end notch must be taken first.
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)

            ' The side curve goes from the top notch through the 0.75 point to the bottom notch.
            AddArcBP(dpTNotch, dpP0, dpBNotch)


            ' The dart marking sits at half the waist width and runs from 3 below to 3 above the
            ' waist.
            dpP0.X = -(FWaist / 2) ' Dart Placement
            dpP0.Y = -3
            dpP1.X = -(FWaist / 2)
            dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)


            FrontLeotardLegStyle(FSideHip, CfWaistPt)

            dpP0.X = -5
            dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 0)

            If udtSetting.SeamAll > 0 Then AddSeams(0, colUFront, True)

            ' The back is drawn inside this Try, so its exceptions are reported under
            ' LeotardFront's name.
            LeotardBack()

        Catch ex As Exception
            Dim source As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try

    End Sub

    Friend Sub LeotardBack()

        gActiveCAD.SetLayer(-1, 1)
        gActiveCAD.SetColor(-1, colUBack)

        BChest = (udtMeas.ChestCir / 4) * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir / 4) * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
        ' Recomputes the same Depth, Crotch and Za as the front, using back widths.
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction

        Dim Za As Double 'Determine Crotch Reduction
        Za = Crotch / 2 - 1 'Crotch to 8.5" below waist
        Dim za7 As Double = udtSetting.CrotchWidth / 2 ' Crotch to 7.5" below waist : Amount of width in Crotch

        ' Moves the back shoulder point along the neck-to-shoulder line so the back shoulder is as
        ' long as the front's.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)

        ' Back X values are measured in from minus gdBodyWidth; with gdBodyWidth 20 and BChest 9
        ' the chest point is at X -11.
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        Locate(dpP0, BSideWaist, udtSetting.Armdrop, BArmDepth)

        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(Za - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(Za - 0.125)

        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        Locate(gdpBShldPt, gdpBNeckPt, (gdpBShldPt.Y - BArmDepth.Y) / 2, MidChest)

        ' Mirrors the front: the turn uses plus gdRAngle, and the X is again forced to 0.125 left
        ' of the shoulder.
        LinePt(gdpBShldPt, MidChest, (gdpBShldPt.Y - BArmDepth.Y) / 2, gdRAngle, MidChest)

        MidChest.X = gdpBShldPt.X - 0.125

        AddLineBP(gdpBNeckPt, gdpBShldPt)
        AddArcBP(gdpBShldPt, MidChest, BArmDepth)

        'This data is used to make the lining for mens suits
        gdBArmLength = LENGTHOFARC(gdpBShldPt, MidChest, BArmDepth)

        AddLineBP(BArmDepth, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(Za - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(Za - 0.125)
        ' Takes the arc's 0.75 point into dpP1, so dpP1 is set again just before this call.
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)

        dpP0.X = -(gdBodyWidth - BWaist / 2) ' Dart Placement
        dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - BWaist / 2)
        dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        BackLeotardLegStyle(BSideWaist, CbWaistPt)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 2
        gsPieceName = "Back"
        ' Unlike the front, the back label uses DrawText.
        DrawText(dpP0, 1)

        If udtSetting.SeamAll > 0 Then AddSeams(1, colUBack, True)

        dpP0.X = -3
        dpP0.Y = 0
        ' Shifts layer 1 by 3 to the left.
        SeparatePieces(1, dpP0)

    End Sub
#End Region

End Module
