''' <summary>
''' Drafts the front and back bodice of a raglan-sleeve dress on CAD layers 100 and 104, building
''' each piece from body measurements, skirt finished lengths and global pattern points.
''' DressRaglanFront is the entry point: it draws the necklines, the curved raglan seam, the side
''' seam and the waistline, then calls DressRaglanBack before labelling the front. The back sizes
''' its side seam from gdFSideseamLength, so it must run after the front has set that value. The
''' module fields hold measurements and scratch points shared by both routines, and each routine
''' refetches the measurements before using them.
''' </summary>
Module modDressRaglan
    Private BArmDepth, FArmDepth, ArmscyeTop, UarmMid, BSideWaist As Point2d
    Dim BHip, BChest As Double
    Private HemAllowance As Double
    Private FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength As Double
    Dim dpP0, dpP1 As Point2d
    Dim FChest, Depth, FHip, Bsw, FWaist, BWaist, BShHt As Double
    Dim FSideWaist, P0 As Point2d
    Friend Sub DressRaglanFront()
        'PURPOSE: Draw raglan sleeve style
        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            'SET CURRENT CAD CONDITIONS
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            RaglanNecklines(FrontFinLength, BackFinLength, HemAllowance, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Guide point 0.125 right of and 0.75 below the front shoulder point, used as the
            ' middle point of the arc from the shoulder to the arm depth.
            dpP1.X = gdpFShldPt.X + 0.125
            dpP1.Y = gdpFShldPt.Y - 0.75
            gdFArmLength = LENGTHOFARC(gdpFShldPt, dpP1, gdpFArmDepth)
            ' Both notch points sit along that arc 0.25 apart, e.g. an arc length of 10 gives
            ' distances of 4 and 3.75.
            LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1, gdpFMidArm)
            LocatePtArc(gdpFArmDepth, dpP1, gdpFShldPt, gdFArmLength / 2 - 1.25, gdpFLowerArm)
            LocateMid(gdpFMidArm, gdpFMidNeck, gdpFMidChest)
            ' The mid chest point is pushed 0.375 off the straight neck-to-arm line at -gdRAngle
            ' so the raglan seam bows; the back uses +gdRAngle to mirror it.
            Locate(gdpFMidChest, gdpFMidArm, 0.375, P0)
            LinePt(gdpFMidChest, P0, 0.375, -gdRAngle, gdpFMidChest)
            AddArcBP(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            gdFUpperArmLength = LENGTHOFARC(gdpFMidNeck, gdpFMidChest, gdpFMidArm)
            AddArcBP(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            gdFLowerArmLength = LENGTHOFARC(gdpFMidArm, gdpFLowerArm, gdpFArmDepth)
            ' A rectangle notch on the front and a circle notch on the back let the two raglan
            ' seams be told apart when matching.
            FilledRectangleMarking(gdpFMidArm)
            AddLineBP(gdpFArmDepth, FSideWaist)
            ' The back reads this stored length to make its side seam the same length.
            gdFSideseamLength = LINELENGTH(gdpFArmDepth, FSideWaist)
            ' The waistline starts at x = 0, the center front.
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(dpP0, FSideWaist)
            gdFStWaistLen = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                'ADD FRONT WAIST DARTS
                SheathFrontWaistDarts()
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' The back is drawn inside this Try, so its exceptions are also reported under this
            ' method's name.
            DressRaglanBack()
            dpP0.X = gdpFShldPt.X
            dpP0.Y = gdpFArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(st, ex)

        End Try
    End Sub
    Friend Sub DressRaglanBack()
        'PURPOSE: Draw raglan sleeve style
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(FChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        Bsw = udtMeas.BWidth / 2 + gdDesignEase
        ' Vertical leg of a right triangle with hypotenuse gdBSlope and horizontal leg BWidth/2,
        ' e.g. 10 and 12 give sqrt(100 - 36) = 8, plus half the ease. If BWidth/2 exceeds
        ' gdBSlope, Math.Sqrt returns NaN.
        BShHt = Math.Sqrt(gdBSlope ^ 2 - (udtMeas.BWidth / 2) ^ 2) + gdDesignEase / 2
        ' Middle point of the back arm arc, set in from the body width by the back shoulder width
        ' less 0.5 and lowered by the arm drop.
        UarmMid.X = -(gdBodyWidth - (Bsw - 0.5)) + udtSetting.BChestWidth
        UarmMid.Y = BShHt - 2.5 + udtSetting.BChestLevel - udtSetting.Armdrop
        ArmscyeTop.X = -(gdBodyWidth - (Bsw - 0.5)) + udtSetting.BChestWidth
        ArmscyeTop.Y = BShHt - (BShHt - Depth) * 0.6 + udtSetting.BChestLevel - udtSetting.Armdrop
        ' Moves the back arm depth point so that the back side seam takes the front side seam
        ' length.
        Locate(BSideWaist, gdpBArmDepth, gdFSideseamLength, gdpBArmDepth)
        gdBArmLength = LENGTHOFARC(gdpBShldPt, UarmMid, gdpBArmDepth)

        LocatePtArc(gdpBArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1, gdpBMidArm)
        LocatePtArc(gdpBArmDepth, UarmMid, gdpBShldPt, gdBArmLength / 2 - 1.25, gdpBLowerArm)
        LocateMid(gdpBMidArm, gdpBMidNeck, gdpBMidChest)
        Locate(gdpBMidChest, gdpBMidArm, 0.375, P0)
        LinePt(gdpBMidChest, P0, 0.375, gdRAngle, gdpBMidChest)
        AddArcBP(gdpBMidNeck, gdpBMidChest, gdpBMidArm)
        gdBUpperArmLength = LENGTHOFARC(gdpBMidNeck, gdpBMidChest, gdpBMidArm)

        AddArcBP(gdpBMidArm, gdpBLowerArm, gdpBArmDepth)
        gdBLowerArmLength = LENGTHOFARC(gdpBMidArm, gdpBLowerArm, gdpBArmDepth)
        FilledCircleMarking(gdpBMidArm)
        AddLineBP(gdpBArmDepth, BSideWaist)
        ' The back waistline starts at -gdBodyWidth, the center back edge.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        AddLineBP(dpP0, BSideWaist)
        gdBStWaistLen = LINELENGTH(dpP0, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            'ADD BACK WAIST DARTS
            SheathBackWaistDarts()
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        ' dpP0 is reused to receive the offset that separates the back piece, and its X is kept in
        ' gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub


End Module
