' Drafts a knit top whose upper body joins a lower skirt through a rib inset, putting each piece
' on its own CAD layer (100 upper front, 104 upper back, 144 rib, 108 lower front, 112 lower
' back). InsetTopFront is the entry point: it draws the upper front, then calls the rib, upper
' back, lower front and lower back routines in that order. The routines share the module-level
' points and measurements, and the back reads gdFSideseamLength set by the front, so it must run
' after it. The upper pieces end at Y = 3, the rib spans Y = 3 to -3, and both skirt pieces hang
' from Y = -3 down to -udtSetting.FinLength.
Option Strict Off
Option Explicit On

Module modKnitTops
    ''' <summary>
    ''' Working points and measurements shared by all the routines below; each routine overwrites
    ''' them, so a value read in one may have been left by another.
    ''' </summary>
    Dim CfTopPt, CbTopPt, CfBotPt, CbBotPt As Point2d
    Dim BArmDepth As Point2d, FSideHem As Point2d, BSideHem As Point2d
    Dim FArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim BChest As Double
    Dim BSideWaist As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FSideWaist As Point2d
    Dim FrontFinLength, BackFinLength As Double
    Dim FHip, BHip As Double
    Dim BustAdj As Double
    Dim FExtension As Double
    Dim CbWaist As Double
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Only this routine catches errors, so an exception thrown in any routine it calls is reported
    ''' here under this routine's name.
    ''' </summary>
    Friend Sub InsetTopFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetHip(FHip, BHip)
            FrontFinLength = 3
            BackFinLength = 3
            ' Depth always ends at Cb/2 - 0.625, because CbWaist works out to 1 and 1 - 0.375 is
            ' then subtracted; for Cb = 16, Depth = 8 - 0.625 = 7.375.
            Depth = udtMeas.Cb / 2
            CbWaist = Depth + 1 - (udtMeas.Cb / 2)
            Depth = Depth - (CbWaist - 0.375)

            ' Locate takes the chest width at Depth and the hip width at the rib join, together
            ' with udtSetting.Armdrop, and gives the front arm depth, which is then raised 0.5.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)
            ' Copies the neck and shoulder points that DrawNecklineFront left in globals.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive shoulder length first lifts the shoulder 0.25. Locate then writes its
            ' result back into ShoulderPt, and gdFShLth records the resulting neck-to-shoulder
            ' length.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The guide height sits midway between shoulder and arm depth, plus FChestLevel;
            ' shoulder Y 15 and arm depth Y 7 give 11 + FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            Call DrawBustPt()
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' The side seam drops straight from the arm depth to the rib join. Its length is saved
            ' in gdFSideseamLength, which InsetTopBack uses to place its own arm depth.
            FSideWaist.X = FArmDepth.X
            gdpFSideWaist.X = FSideWaist.X
            ' The side waist Y is set to the rib join for every waist style.
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' Closes the bottom with the rib-join line from centre front (X = 0) to the side.
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, FSideWaist)
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            Call InsetTopRibPanel()
            Call InsetTopBack()
            Call InsetTopSkirtFront()
            Call InsetTopSkirtBack()

        Catch ex As Exception
            Dim StrProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(StrProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Centre back lies at X = -gdBodyWidth and the side lies BChest inside it; this routine has no
    ''' error handler of its own.
    ''' </summary>
    Friend Sub InsetTopBack()


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        BackFinLength = 3


        ' Same formula as the front. The earlier Depth cancels out, so Depth again lands on Cb/2 -
        ' 0.625.
        CbWaist = Depth + 1 - (udtMeas.Cb / 2)
        Depth = Depth - (CbWaist - 0.375)
        Call DrawNecklineBack(BackFinLength, 104, colUBack)


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' BSideWaist sits at the rib join directly below the side, and Locate then repositions
        ' BArmDepth from it using the front side seam length.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
        gdpBSideWaist.X = BSideWaist.X
        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' This new local hides the module-level NeckPt, so the front neck point stored there is
        ' left untouched.
        Dim NeckPt As New Point2d
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        ' Mirrors the front construction: the 0.125 and 0.25 offsets change sign and BChestWidth
        ' is added, while the guide height again sits midway between shoulder and arm depth, plus
        ' BChestLevel.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + (udtSetting.BChestWidth)
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
        AddLineBP(BArmDepth, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideWaist)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        ' The offset returned for separating the back is also kept in gdSloperXOffset and
        ' gdBackXOffset.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Builds a rectangle 6 units high, from Y = 3 to -3, filling the gap between the rib join of
    ''' the upper pieces and the top of the skirts. Its width is 0.8 of front plus back chest, so 9
    ''' + 9 gives 14.4.
    ''' </summary>
    Friend Sub InsetTopRibPanel()
        gActiveCAD.SetLayer(-1, 144)
        gActiveCAD.SetColor(-1, colFBelt)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        CfTopPt.X = 0
        CfTopPt.Y = 3
        CfBotPt.X = 0
        CfBotPt.Y = -3

        CbTopPt.X = -(((FChest) + (BChest)) * 0.8)
        CbTopPt.Y = 3
        CbBotPt.X = -(((FChest) + (BChest)) * 0.8)
        CbBotPt.Y = -3
        AddLineBP(CfTopPt, CfBotPt)
        AddLineBP(CbTopPt, CbBotPt)
        AddLineBP(CfTopPt, CbTopPt)
        AddLineBP(CfBotPt, CbBotPt)
        If udtSetting.SeamAll > 0 Then Call AddSeams(144, colFBelt, False)
        dpP0.X = -(FChest / 2)
        dpP0.Y = 0
        gsPieceName = "Rib Inset"
        Call DrawText(dpP0, 144)
        dpP0.X = -5
        dpP0.Y = -3
        Call SeparatePieces(144, dpP0)
    End Sub
    ''' <summary>
    ''' Spans Y = -3 down to -FinLength, between centre front and -FChest, so FinLength must exceed
    ''' 3 to give the piece a positive height.
    ''' </summary>
    Friend Sub InsetTopSkirtFront()

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Call GetExtensions(FExtension, 0)
        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        CfTopPt.X = 0
        CfTopPt.Y = -3
        CfBotPt.X = 0
        CfBotPt.Y = -udtSetting.FinLength

        FSideWaist.X = -FChest
        FSideWaist.Y = -3
        FSideHem.X = -FChest
        FSideHem.Y = -udtSetting.FinLength

        ' Closure 2 draws a plain centre-front edge. Closure 3 adds a rectangular extension out to
        ' X = FExtension past centre front. Any other value marks centre front as the mirror line.
        Select Case udtStyle.UClosure
            Case 2

                Call AddLineBP(CfTopPt, CfBotPt)
            Case 3
                Call DrawCF(CfTopPt, CfBotPt)
                dpP0.X = FExtension
                dpP0.Y = CfTopPt.Y
                Call AddLineBP(CfTopPt, dpP0)
                dpP1.X = FExtension
                dpP1.Y = CfBotPt.Y
                Call AddLineBP(CfBotPt, dpP1)
                Call AddLineBP(dpP0, dpP1)

            Case Else
                Call DrawCF(CfTopPt, CfBotPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                ' With seams, extra centre-front segments carry the fold line through the seam
                ' allowance at both ends; SeamAll 0.5 and FinLength 20 add -2.5 to -3 and -20 to
                ' -20.5.
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = 0
                    dpP0.Y = -(3 - udtSetting.SeamAll)
                    Call DrawCF(dpP0, CfTopPt)
                    dpP1.X = 0
                    dpP1.Y = -(udtSetting.FinLength + udtSetting.SeamAll)
                    Call DrawCF(CfBotPt, dpP1)
                End If
        End Select

        ' Top, side and hem edges; the centre-front edge was already drawn by the closure branch.
        Call AddLineBP(CfTopPt, FSideWaist)
        Call AddLineBP(FSideWaist, FSideHem)
        Call AddLineBP(CfBotPt, FSideHem)
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, False)
        dpP0.X = -(FChest / 2)
        dpP0.Y = -5
        gsPieceName = "Lower Front"
        Call DrawText(dpP0, 108)
        dpP0.X = 0
        dpP0.Y = -6
        Call SeparatePieces(108, dpP0)

    End Sub
    ''' <summary>
    ''' Mirrors the lower front, between centre back at -gdBodyWidth and a side seam BChest inside
    ''' it.
    ''' </summary>
    Friend Sub InsetTopSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)

        CbTopPt.X = -gdBodyWidth
        CbTopPt.Y = -3
        CbBotPt.X = -gdBodyWidth
        CbBotPt.Y = -udtSetting.FinLength

        BSideWaist.X = -(gdBodyWidth - BChest)
        BSideWaist.Y = -3
        BSideHem.X = -(gdBodyWidth - BChest)
        BSideHem.Y = -udtSetting.FinLength

        ' Closure 1 gives a plain centre-back edge. Any other value marks centre back as the
        ' mirror line and, with seams, extends it by SeamAll at the top and bottom, as the front
        ' does.
        Select Case udtStyle.BClosure
            Case 1
                Call AddLineBP(CbTopPt, CbBotPt)
            Case Else
                Call DrawCB(CbTopPt, CbBotPt)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal Then Call SetMirrorLineXData(glEHandle0)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -(3 - udtSetting.SeamAll)
                    Call DrawCB(dpP0, CbTopPt)
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = -(udtSetting.FinLength + udtSetting.SeamAll)
                    Call DrawCB(CbBotPt, dpP1)

                End If


        End Select

        Call AddLineBP(CbTopPt, BSideWaist)
        Call AddLineBP(BSideWaist, BSideHem)
        Call AddLineBP(CbBotPt, BSideHem)
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, False)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = -5
        gsPieceName = "Lower Back"
        Call DrawText(dpP0, 112)
        dpP0.X = -5
        dpP0.Y = -6
        Call SeparatePieces(112, dpP0)

    End Sub

End Module
