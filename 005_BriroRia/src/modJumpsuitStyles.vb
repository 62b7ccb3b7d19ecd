''' <summary>
''' Drafts one-piece overalls and oversized coverall patterns as lines, arcs and labels on fixed CAD
''' layers: 100 for the front, 104 for the back and 132 for the overall strap. Each front routine
''' draws its piece and then calls the matching back routine, so one call yields both pieces.
''' Intermediate points and widths sit in module fields shared between the routines, so a back
''' routine sees what the front last left, such as HemAllowance. Fronts are drafted leftward from
''' centre front at X = 0, and backs rightward from centre back at X = -gdBodyWidth.
''' </summary>
Module modJumpsuitStyles

    Private bReturnVal As Boolean
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private BArmDepth As Point2d
    Private FExtension As Double, BExtension As Double
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private CfWaistPt As Point2d
    Private CbWaistPt As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private FCrotchPt As Point2d
    Private BCrotchPt As Point2d
    Private CfNeckPt As Point2d
    Private CbNeckPt As Point2d
    Private FSideWaist As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private FSw As Double, Depth As Double, BChest As Double, Chest As Double, FChest As Double, FinLength As Double, HemAllowance As Double
    Private FHip As Double, BHip As Double, Cb As Double
    Private FArmDepth As Point2d
    Private FWaist As Double, BWaist As Double
    Private P0 As Point2d
    Friend Sub OverallsFront()             ' ** FRONT OF ONE PIECE ***

        Try

            Dim dX As Double
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            'Get Neckline square points and Neck and Shoulder points
            CalcNeckline()
            CalcNeckShoulderPoints()

            ' The hem sits halfway down the hip depth; for example, a HipDepth of 8 gives a
            ' FinLength of -4.
            FinLength = -udtSetting.HipDepth / 2
            HemAllowance = udtSetting.HemWidth
            ' The neckline's top edge extends 0.5 short of this width; for example, FWidth 14,
            ' ease 1 and FChestWidth 0 give dX 7.75 and an edge to X = -7.25.
            dX = (udtMeas.FWidth / 2) + gdDesignEase - 0.25 + udtSetting.FChestWidth
            GetExtensions(FExtension, BExtension)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - 3
            DrawAlternateCenterFront(CfNeckPt, FinLength, FExtension, 0, 100, colUFront)
            dpP0.X = 0
            dpP0.Y = udtMeas.Cf - 3
            dpP1.X = -(dX - 0.5)
            dpP1.Y = udtMeas.Cf - 3
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(dX - 0.5)
            dpP0.Y = udtMeas.Cf - 3
            dpP1.X = -(dX - 0.5)
            dpP1.Y = udtMeas.Cf - 3.25
            dpP2.X = -FChest
            dpP2.Y = 0.5
            ' The arc passes through the three points and joins the end of the neckline edge down
            ' to the chest point at (-FChest, 0.5).
            AddArcBP(dpP2, dpP1, dpP0)
            dpP0.X = -FChest
            dpP0.Y = 0.5
            dpP1.X = -FHip
            dpP1.Y = -(udtSetting.HipDepth + 1)
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -FChest
            dpP0.Y = 0.5
            ' The button extension reaches past the chest by two button widths plus seam
            ' allowance; for example, FChest 10, ButtonWidth 0.75 and SeamAll 0.5 put it at X =
            ' -12.
            dpP1.X = -(FChest + udtSetting.ButtonWidth * 2 + udtSetting.SeamAll)
            dpP1.Y = 0.5
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(FChest + udtSetting.ButtonWidth * 2 + udtSetting.SeamAll)
            dpP0.Y = 0.5
            dpP1.X = -(FChest + udtSetting.ButtonWidth * 2 + udtSetting.SeamAll)
            ' This drops the extension edge to one unit below the hip depth, where the next line
            ' closes it back to the hip point.
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)
            dpP0.X = -(FChest + udtSetting.ButtonWidth * 2 + udtSetting.SeamAll)
            dpP0.Y = -(udtSetting.HipDepth + 1)
            dpP1.X = -FHip
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)

            dpP0.X = -3
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'Coverall and Overalls Slacks
            OverallSlacksFront()

            'Draw The Back Piece
            OverallsBack()

        Catch ex As Exception
            Dim methodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try

    End Sub
    Friend Sub OverallsBack()             ' ** BACK OF ONE PIECE ***

        Dim fp0 As Point2d
        Dim bp0 As Point2d
        Dim cp0 As Point2d = Nothing
        Dim dp0 As Point2d = Nothing
        Dim ep0 As Point2d = Nothing
        Dim np0 As Point2d = Nothing
        Dim fw As Double = 0
        Dim bw As Double = 0
        Dim fhw As Double = 0
        Dim bhw As Double = 0
        Dim mhw As Double = 0
        Dim hw As Double = 0
        Dim sw As Double = 0
        Dim cfLength As Double = 0
        Dim cbLength As Double = 0
        Dim fcw As Double = 0
        Dim bcw As Double = 0

        GetPantDimensions _
        (CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
         BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, fw, bw, fhw, bhw, mhw, hw, sw, cfLength, cbLength, fcw, bcw)

        FinLength = -udtSetting.HipDepth / 2
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' Back neck depth and back height are derived from the Cf and Cb lengths; for example, Cf
        ' 16 and Cb 15 give Depth 10 and Cb 10 + 1 - 7.5 + 15 - 0.625 = 17.875.
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Dim NeckRad As Double
        ' For example, NeckCir 15 gives ((16 / 2) - 1) / 2 = 3.5.
        NeckRad = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
        fp0.X = gdBodyWidth - (NeckRad - 0.25)
        ' This Y equals the Cb field plus 1, so the strap's upper reference sits one unit above
        ' the back height.
        fp0.Y = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625 + 1
        bp0.X = gdBodyWidth - udtMeas.BWidth / 2 + gdDesignEase
        bp0.Y = gdpBShldPt.Y
        dpP0.X = -fp0.X
        dpP0.Y = fp0.Y
        dpP1.X = -bp0.X
        dpP1.Y = bp0.Y
        ' The points are mirrored to negative X; cp0 is the midpoint between the neck and
        ' back-shoulder references, and dp0 and ep0 sit 0.75 from it along each direction.
        LocateMid(dpP0, dpP1, cp0)
        Locate(cp0, dpP0, 0.75, dp0)
        Locate(cp0, dpP1, 0.75, ep0)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        ' dp0 is moved 8 units relative to the centre-back top point before the strap's long edge
        ' is drawn.
        Locate(dp0, dpP0, -8, dp0)
        AddLineBP(dpP0, dp0)
        Locate(dp0, dpP0, 1.5, np0)
        ' np0 is stepped 1.5 along the edge and then 1.5 at gdRAngle to form the strap's end
        ' corner.
        LinePt(dp0, np0, 1.5, gdRAngle, np0)
        AddLineBP(ep0, np0)
        AddLineBP(dp0, np0)
        Locate(ep0, np0, -0.25, P0)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        dpP1.X = -FChest
        dpP1.Y = 0.5
        ' The arc ends 5 units along the line from the centre-back top toward the chest point.
        Locate(dpP0, dpP1, 5, dpP0)
        AddArcBP(ep0, P0, dpP0)
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb - 3
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The copy count is attached only when Last reports an entity handle, so the last-drawn
        ' line is tagged to be cut three times.
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)
        dpP0.X = -gdBodyWidth + 1
        dpP0.Y = Cb - 3
        gsPieceName = "Strap"
        DrawText(dpP0, 132)
        ' Seams are added to the strap layer only when a seam allowance is set.
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        ' The back's shoulder-to-chest edge starts at the same centre-back top point as the strap,
        ' so the two pieces share that reference.
        dpP1.X = -gdBodyWidth + BChest
        dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth + BChest
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(udtSetting.HipDepth + 1)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -gdBodyWidth + BChest
        dpP0.Y = 0.5
        ' The button extension mirrors the front's, now measured rightward from the back chest
        ' point.
        dpP1.X = (-gdBodyWidth + BChest + udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)
        dpP0.X = (-gdBodyWidth + BChest + udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP0.Y = 0.5
        dpP1.X = (-gdBodyWidth + BChest + udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP1.Y = -(udtSetting.HipDepth + 1)
        AddLineBP(dpP0, dpP1)
        dpP0.X = (-gdBodyWidth + BChest + udtSetting.ButtonWidth * 2) + udtSetting.SeamAll
        dpP0.Y = -(udtSetting.HipDepth + 1)
        dpP1.X = -gdBodyWidth + BHip
        dpP1.Y = -(udtSetting.HipDepth + 1)
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' The X left in dpP0 after separation is stored for later drawing that offsets the back.
        gdBackXOffset = dpP0.X

        CoverallSlacksBack()

    End Sub
    Friend Sub OversizedCoverallFront()        ' ** FRONT ONLY ***
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' Garment type 5 ends the front at half the hip depth with a seam-width hem; every
            ' other type uses the configured finish length and hem width.
            Select Case giGarmentType
                Case 5
                    FrontFinLength = -udtSetting.HipDepth / 2
                    HemAllowance = udtSetting.SeamAll
                Case Else
                    HemAllowance = udtSetting.HemWidth
                    FrontFinLength = 0 - udtSetting.FinLength
            End Select

            GetHip(FHip, BHip)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ' The side is a straight vertical at the hip width from shoulder height to hip depth,
            ' so no chest or waist shaping is applied.
            ShoulderPt.X = -FHip
            ShoulderPt.Y = gdpFShldPt.Y
            FSideWaist.X = -FHip
            FSideWaist.Y = -udtSetting.HipDepth
            ' draw project front shoulder line
            AddLineBP(NeckPt, ShoulderPt)
            ' measurement of shoulder line
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' project side line
            AddLineBP(ShoulderPt, FSideWaist)

            dpP0.X = -5
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'Draw The Back Piece
            OversizedCoverallBack()

        Catch ex As Exception
            Dim methodName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    Friend Sub OversizedCoverallBack()         ' ** BACK ONLY ***
        ' Only type 5 sets HemAllowance here; other types keep the value last assigned, such as
        ' the one set by OversizedCoverallFront.
        Select Case giGarmentType
            Case 5
                BackFinLength = -udtSetting.HipDepth
                HemAllowance = udtSetting.SeamAll
            Case 3
                ' Type 3 raises the back hem by the waist raise; for example, HipDepth 8 and
                ' RaiseWaist 1 give -7.
                BackFinLength = -(udtSetting.HipDepth - udtSetting.RaiseWaist)
            Case Else
                BackFinLength = 0 - udtSetting.FinLength
        End Select

        GetHip(FHip, BHip)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The back side is placed FHip to the right of centre back, at the front shoulder's
        ' height.
        ShoulderPt.X = -(gdBodyWidth - FHip)
        ShoulderPt.Y = gdpFShldPt.Y
        AddLineBP(gdpBNeckPt, ShoulderPt)

        BSideWaist.X = -(gdBodyWidth - FHip)
        BSideWaist.Y = -udtSetting.HipDepth
        AddLineBP(BSideWaist, ShoulderPt)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' As in OverallsBack, the X left in dpP0 after separation becomes the back offset.
        gdBackXOffset = dpP0.X
    End Sub
End Module
