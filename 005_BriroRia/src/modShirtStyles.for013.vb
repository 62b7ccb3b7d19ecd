' modShirtStyles routines of modShirtStyles.vb that 013 also compile (linked).
Imports CADEngineCameo.NET
Imports DevExpress.Utils
Imports System.Reflection

Partial Module modShirtStyles

''' <summary>
''' Drafts the front of the yoga shirt. Chest and hip quarters are made equal first. For example,
''' chest 36 with ease 2 gives 9.5 and hip 40 with ease 2 gives 10.5, so both become 10.5 and the
''' side seam runs straight. The routine then calls YogaShirtBack, which reads FArmDepth and
''' gdFShLth as this routine leaves them, so the back must not be drafted first.
''' </summary>
Sub YogaShirtFront()
    'Calls to a subroutine:     GetChest()
    '                           GetHip()
    '                           modText.DrawText()
    '                           modMarkings.DrawCF()
    '                           modText.DrawCFText()

    Try
        ' Layer 100 and colUFront are also passed to DrawStyleText and AddSeams below, so the
        ' front outline, label and seams all share one layer.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        FrontFinLength = -4
        ' Each piece covers a quarter of the full girth plus ease.
        FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

        If FHip > FChest Then
            FChest = FHip
        ElseIf FChest > FHip Then
            FHip = FChest
        End If

        Ff = udtMeas.Cf + 2.75
        FSw = udtMeas.FWidth / 2
        ' Math.Sqrt returns NaN when FSw exceeds gdFSlope, and every point derived from FShHt
        ' would then be NaN. For example, a slope of 15 with FSw 7 gives sqrt(225 - 49) ≈ 13.27.
        FShHt = Math.Sqrt((gdFSlope ^ 2) - (FSw ^ 2))
        RiseA = Ff - FShHt
        ' RiseB must not be negative, or the square root on the next line yields NaN. That happens
        ' when the vertical rise RiseA is longer than the shoulder length.
        RiseB = (udtMeas.ShLth ^ 2) - (RiseA ^ 2)
        FShRise = FSw - Math.Sqrt(RiseB)
        dpP0.X = -FShRise
        dpP0.Y = Ff
        dpP1.X = -FSw
        dpP1.Y = FShHt

        ' Both points are derived from the same two reference points, dpP1 and dpP0, taken in
        ' opposite order, with different distance arguments.
        Call Locate(dpP1, dpP0, -1, ShoulderPt)
        Call Locate(dpP0, dpP1, 0.5, FNeckPt)

        ' FChestWidth moves the chest guide sideways from the shoulder, and the guide sets where
        ' the piece label is placed.
        Chest = ShoulderPt.X + 0.25 + udtSetting.FChestWidth
        Depth = udtMeas.Cb * 0.44

        MidChest.X = -Chest
        ' The chest mark sits at one and a half times Depth plus the level setting. With Cb 16,
        ' Depth is 7.04 and the mark is at 10.56 plus FChestLevel.
        MidChest.Y = (Depth / 2) + Depth + udtSetting.FChestLevel
        'draw an armhole
        dpP0.X = -FChest
        dpP0.Y = Depth
        dpP1.X = -FHip
        dpP1.Y = FrontFinLength
        Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth) 'side bottom of arm eye
        ' The armhole bottom is lowered 2.25 below the point found along the side line. Both the
        ' armhole and side-seam geometry below start from this point.
        FArmDepth.Y = FArmDepth.Y - 2.25

        dpP0.X = 0
        dpP0.Y = FArmDepth.Y
        dpP1.X = 0
        dpP1.Y = FrontFinLength + 2

        ' The centre-front line runs from armhole depth down to 2 above the finished length, which
        ' is -4 here.
        Call DrawCF(dpP0, dpP1)
        dpP0.X = -1 / 8
        dpP0.Y = FrontFinLength + 4

        Call DrawCFText(dpP0)
        dpP0.X = -(FShRise + 1 / 2)
        dpP0.Y = Ff
        dpP1.X = -FArmDepth.X - 1 / 4
        dpP1.Y = FArmDepth.Y
        dpP2.X = -FArmDepth.X
        dpP2.Y = FArmDepth.Y
        ' The armhole arc ends at the X mirror of FArmDepth. Several lines below use -FArmDepth.X
        ' for the same reason.
        Call AddArcBP(FNeckPt, dpP1, dpP2)

        Call Locate(ShoulderPt, FNeckPt, -5, P0) 'front bodice shoulder point
        P0.Y = P0.Y - 3 / 4 'Parallel to the top of the waistline
        Call AddLineBP(FNeckPt, ShoulderPt)  'front shoulder
        Call AddLineBP(ShoulderPt, P0)    'little detached shoulder
        ' This length is stored in a shared field so YogaShirtBack can place its shoulder point
        ' the same distance from the back neck.
        gdFShLth = LINELENGTH(FNeckPt, ShoulderPt) 'half the pattern shoulder length

        dpP0.X = FArmDepth.X - 1.5
        dpP0.Y = FArmDepth.Y + 1 / 2
        dpP1.X = FArmDepth.X - 1 / 10
        dpP1.Y = FArmDepth.Y + 1 / 10
        Call AddArcBP(dpP0, dpP1, FArmDepth) 'draw the back armhole shaper

        dpP1.X = FArmDepth.X - 1.5
        dpP1.Y = FArmDepth.Y + 3 / 4
        dpP2.X = FArmDepth.X - 1.5
        dpP2.Y = FArmDepth.Y + 1 / 2
        Call AddArcBP(P0, dpP1, dpP2) 'back armhole shaper the little detached one at the shoulder

        dpP1.X = FArmDepth.X
        dpP1.Y = 0
        Call AddLineBP(FArmDepth, dpP1)

        dpP0.X = -FArmDepth.X
        dpP0.Y = FArmDepth.Y
        dpP1.X = -FArmDepth.X
        dpP1.Y = FrontFinLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = FArmDepth.X
        dpP0.Y = 0
        dpP1.X = -FArmDepth.X - 1 / 4
        dpP1.Y = FrontFinLength
        dpP2.X = -FArmDepth.X
        dpP2.Y = FrontFinLength
        Call AddArcBP(dpP0, dpP1, dpP2) 'add side seam

        ' MidChest.X is -Chest, so the label lands at X = Chest + 2.
        dpP0.X = -(MidChest.X - 2)
        dpP0.Y = MidChest.Y
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        ' YogaShirtBack has no Try block of its own, so any exception it raises is caught and
        ' reported here under this routine's name.
        Call YogaShirtBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try

End Sub

Sub YogaShirtBack()
    'Calls to a subroutine:     GetChest()
    '                           GetHip()
    '                           DrawBody()
    '                           modText.DrawNotchText()
    '                           modMarkings.DrawMarkings()
    '                           modText.DrawText()
    '                           modText.DrawChestText()
    '                           modMarkings.DrawChestCircle()
    '                           modMarkings.DrawHipCircle()
    '                           modStructures.udtStyle.NumFTorsoDarts
    '                           udtSetting.SeamAll
    '                           udtFrontNeckFinish

    gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    ' Chest and hip are equalised exactly as on the front, so the front and back side seams come
    ' out the same length.
    FrontFinLength = -4
    BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
    BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
    If BHip > BChest Then
        BChest = BHip
    ElseIf BChest > BHip Then
        BHip = BChest
    End If
    Depth = udtMeas.Cb * 0.44
    ' This simplifies to Depth + 1 + Cb/2 - 5/8. With Cb 16, Depth 7.04 gives 15.415, Fb 17.04 and
    ' BShHt 16.54.
    Cb = (Depth + 1) - (udtMeas.Cb / 2) + udtMeas.Cb - 5 / 8
    Fb = Cb + 1.625
    Bsw = udtMeas.BWidth / 2
    BShHt = Fb - 1 / 2
    BladeLevel = BShHt - 3.5 + udtSetting.BChestLevel
    ' Half the neck plus one, less one, then halved. A 14 neck gives (7.5 - 1) / 2 = 3.25.
    Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2

    ' Back points are measured in from -gdBodyWidth, the centre-back line, rather than from X = 0.
    gdpBNeckPt.X = -(gdBodyWidth - Neck)
    gdpBNeckPt.Y = Fb
    BShoulderPt.X = -(gdBodyWidth - Bsw)
    BShoulderPt.Y = BShHt
    ' gdFShLth comes from the front draft, so the back shoulder seam is matched to the front one.
    Call Locate(gdpBNeckPt, BShoulderPt, gdFShLth, gdpBShldPt)
    dpP0.X = -gdBodyWidth 'centerback
    dpP0.Y = Cb
    dpP1.X = -gdBodyWidth
    dpP1.Y = FrontFinLength
    Call DrawCB(dpP0, dpP1)

    dpP0.X = -(gdBodyWidth - 0.25)
    dpP0.Y = FrontFinLength + 4
    Call DrawCBText(dpP0)

    dpP0.X = -(gdBodyWidth - 0.25)
    dpP0.Y = FrontFinLength + 6
    ' The fold note is placed 2 above the CB text so the two labels do not overlap.
    Call DrawPlaceOnFoldText(dpP0, gdRAngle)

    dpP0.X = -gdBodyWidth
    dpP0.Y = Cb
    dpP1.X = -(gdBodyWidth - 0.5)
    dpP1.Y = Cb
    Call AddArcBP(dpP0, dpP1, gdpBNeckPt) 'back neckline curve

    Call Locate(gdpBShldPt, gdpBNeckPt, -5, P0) 'back bodice shoulder point
    P0.Y = P0.Y - 1.5 'Parallel to the top of the waistline
    Call AddLineBP(gdpBNeckPt, gdpBShldPt) 'backshoulder
    Call AddLineBP(gdpBShldPt, P0)

    ' These shaping arcs reuse the front's FArmDepth, offset in +X instead of -X.
    dpP0.X = FArmDepth.X + 1.5
    dpP0.Y = FArmDepth.Y + 1 / 2
    dpP1.X = FArmDepth.X + 1 / 10
    dpP1.Y = FArmDepth.Y + 1 / 10
    Call AddArcBP(dpP0, dpP1, FArmDepth)

    dpP1.X = FArmDepth.X + 1.5
    dpP1.Y = FArmDepth.Y + 3 / 4
    dpP2.X = FArmDepth.X + 1.5
    dpP2.Y = FArmDepth.Y + 1 / 2
    Call AddArcBP(P0, dpP1, dpP2) 'back armhole shaper the little detached one at the shoulder

    dpP0.X = FArmDepth.X
    dpP0.Y = FrontFinLength
    Call AddLineBP(FArmDepth, dpP0)

    dpP0.X = -gdBodyWidth
    dpP0.Y = FrontFinLength
    dpP1.X = FArmDepth.X
    dpP1.Y = FrontFinLength
    Call AddLineBP(dpP0, dpP1)

    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = BladeLevel
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    ' GetSeparatePiecesBackOffset overwrites dpP0, and SeparatePieces then moves layer 104 by that
    ' offset.
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
End Sub

''' <summary>
''' Drafts the inset-top front and then, in a fixed order, the rib panel, back, lower front and
''' lower back. InsetTopBack relies on the Depth and gdFSideseamLength left here.
''' </summary>
Sub InsetTopFront()
    'Used by to make a product other than a garment or use for measurements, not for sewing
    'Called by          modShirtBodice.InsetTop()
    '                   modFlexibleSleeves.DrawSleeveCap()
    'Calls to a subroutine GetChest()
    '                   modMarkings.DrawCapCenter()
    '                   modMarkings.MarkNotches
    '                   modText.DrawText()
    '                   DrawFrontArmhole()

    Try
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Call GetChest(FChest, BChest)
        Call GetHip(FHip, BHip)
        ' Both finished lengths are 3, which is the top of the rib panel at Y = 3 to -3.
        FrontFinLength = 3
        BackFinLength = 3

        HemAllowance = udtSetting.SeamAll
        Depth = udtMeas.Cb * 0.44

        CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
        ' Depth reduces to Cb/2 - 0.625 no matter what the 0.44 factor gave. For example, Cb 16
        ' gives 7.04, CbWaist 0.04, and Depth 7.375.
        Depth = Depth - (CbWaist - 0.375)
        dpP0.X = -FChest
        dpP0.Y = Depth
        dpP1.X = -FHip
        dpP1.Y = FrontFinLength
        Call Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth) 'side bottom of arm eye
        FArmDepth.Y = FArmDepth.Y + 1 / 2

        Call DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

        ' Neck and shoulder points are copied from gdpFNeckPt and gdpFShldPt as they stand after
        ' DrawNecklineFront has run.
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        FShoulderPt.X = gdpFShldPt.X
        FShoulderPt.Y = gdpFShldPt.Y
        ' A positive ShoulderLength raises the shoulder by 1/4 before Locate is run with the
        ' negated length.
        If udtSetting.ShoulderLength > 0 Then FShoulderPt.Y = gdpFShldPt.Y + 1 / 4
        Call Locate(FShoulderPt, FNeckPt, -udtSetting.ShoulderLength, FShoulderPt)

        gdFShLth = LINELENGTH(FNeckPt, FShoulderPt)

        UarmMid.X = FShoulderPt.X + 1 / 8
        UarmMid.Y = FShoulderPt.Y - 3 / 4

        ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
        ' The armhole top is halfway between the shoulder and armhole-bottom levels, shifted by
        ' the chest level and lowered by Armdrop.
        ArmscyeTop.Y = FShoulderPt.Y - ((FShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop

        ' The bottom point starts equal to the top, so DrawFrontArmhole receives two identical
        ' points.
        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        Call DrawFrontShoulderLine(FNeckPt, FShoulderPt, ShoulderRight, ShoulderLeft)
        Call DrawFrontArmhole(FNeckPt, FShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

        FSideWaist.X = FArmDepth.X    'front bottom of arm eye
        gdpFSideWaist.X = FSideWaist.X
        FSideWaist.Y = FrontFinLength
        Call AddLineBP(FArmDepth, FSideWaist)
        ' The front side-seam length is saved so InsetTopBack can give the back side seam the same
        ' length.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

        dpP0.X = 0
        dpP0.Y = FrontFinLength
        Call AddLineBP(dpP0, FSideWaist)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        dpP0.X = FShoulderPt.X + 2
        dpP0.Y = Depth + 4
        gsPieceName = "Front"
        Call DrawStyleText(dpP0, 100)

        Call InsetTopRibPanel()
        Call InsetTopBack()
        Call InsetTopSkirtFront()
        Call InsetTopSkirtBack()
    Catch ex As Exception
        Dim strProcName As String = MethodBase.GetCurrentMethod.Name
        Call GeneralError(strProcName, ex)
    End Try

End Sub

Sub InsetTopBack()
    'draw the Back of the under bust bodice
    'Called by          modShirtBodice.InsetTop()
    '                   modFlexibleSleeves.DrawSleeveCap()
    'Calls to a subroutine: GetChest()
    '                   DrawBackNeckLine()
    '                   modMarkings.DrawCapCenter()
    '                   modMarkings.MarkNotches()
    '                   modText.DrawText()
    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    Call GetChest(FChest, BChest)
    Call GetHip(FHip, BHip)

    BackFinLength = 3
    HemAllowance = udtSetting.SeamAll

    ' Depth here is the value left by InsetTopFront, which already equals Cb/2 - 0.625. CbWaist -
    ' 0.375 is therefore 0 and Depth stays unchanged (7.375 for Cb 16).
    CbWaist = (Depth + 1) - (udtMeas.Cb / 2)
    Depth = Depth - (CbWaist - 0.375)

    Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
    ' Layer 104 and colUBack are set again after the neckline call, so the remaining back lines
    ' are drawn with them whatever that call left active.
    Call gActiveCAD.SetLayer(-1, 104)
    Call gActiveCAD.SetColor(-1, colUBack)

    BNeckPt.X = gdpBNeckPt.X
    BNeckPt.Y = gdpBNeckPt.Y

    BShoulderPt.X = gdpBShldPt.X
    BShoulderPt.Y = gdpBShldPt.Y

    BArmDepth.X = -(gdBodyWidth - BChest)
    BArmDepth.Y = Depth

    BSideWaist.X = BArmDepth.X  'back bottom of arm eye
    BSideWaist.Y = BackFinLength

    gdpBSideWaist.X = BSideWaist.X
    ' Starting from the side waist, the armhole bottom is relocated so the back side seam equals
    ' gdFSideseamLength from the front.
    Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
    Call DrawBackShoulderLine(BNeckPt, BShoulderPt)

    UarmMid.X = BShoulderPt.X - 1 / 8
    UarmMid.Y = BShoulderPt.Y - 3 / 4

    ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
    ' Same midpoint rule as the front, but using the back chest width and level settings.
    ArmscyeTop.Y = BShoulderPt.Y - ((BShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop

    Call DrawBackArmhole(BNeckPt, BShoulderPt, BArmDepth, UarmMid, ArmscyeTop)
    Call AddLineBP(BArmDepth, BSideWaist)

    dpP0.X = -gdBodyWidth
    dpP0.Y = BackFinLength 'bottom of the block
    Call AddLineBP(dpP0, BSideWaist)
    dpP0.X = -(gdBodyWidth - 3)
    dpP0.Y = Depth + 2
    gsPieceName = "Back"
    Call DrawText(dpP0, 104)
    If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
    Call GetSeparatePiecesBackOffset(dpP0)
    Call SeparatePieces(104, dpP0)
    ' The separation offset is kept in two shared fields for code that runs after the back piece.
    gdSloperXOffset = dpP0.X
    gdBackXOffset = dpP0.X

End Sub

''' <summary>
''' Draws the rib band as a plain rectangle 6 tall, from Y = 3 to -3. Its length is 0.8 of the
''' combined chest quarters, so 10.5 + 10.5 gives 16.8.
''' </summary>
Sub InsetTopRibPanel()
    Call gActiveCAD.SetLayer(-1, 144)
    gActiveCAD.SetColor(-1, colFBelt)

    Call GetChest(FChest, BChest)
    Call GetHip(FHip, BHip)

    CfTopPt.X = 0
    CfTopPt.Y = 3
    CfBotPt.X = 0
    CfBotPt.Y = -3
    ' The band extends in -X from centre front at X = 0.
    CbTopPt.X = -((FChest + BChest) * 0.8)
    CbTopPt.Y = 3
    CbBotPt.X = -((FChest + BChest) * 0.8)
    CbBotPt.Y = -3

    Call AddLineBP(CfTopPt, CfBotPt)
    Call AddLineBP(CbTopPt, CbBotPt)
    Call AddLineBP(CfTopPt, CbTopPt)
    Call AddLineBP(CfBotPt, CbBotPt)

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
''' Draws the lower front as a rectangle from Y = -3 down to -FinLength and FChest wide. The centre
''' edge depends on UClosure.
''' </summary>
Sub InsetTopSkirtFront()
    'draw the linings for the lower Front of the under bust bodice
    'Called by          modShirtBodice.InsetTop()
    '                   modFlexibleSkirts.DrawSkirt()
    'Calls to a subroutine: GetChest()
    '               GetHip()
    '               DrawNotchText()
    '               DrawText()
    '               DrawMarkings()
    '               DrawCF()
    Call gActiveCAD.SetLayer(-1, 108)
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

    ' With UClosure 3, the centre edge is a plain line. With 1, a placket strip runs to X =
    ' FExtension. Any other value gives a centre-front fold line.
    Select Case udtStyle.UClosure
        Case 3
            Call AddLineBP(CfTopPt, CfBotPt)
        Case 1
            Call DrawMarkings(CfTopPt, CfBotPt) ' draw a placket
            dpP0.X = FExtension
            dpP0.Y = CfTopPt.Y
            Call AddLineBP(CfTopPt, dpP0)
            dpP1.X = FExtension
            dpP1.Y = CfBotPt.Y
            Call AddLineBP(CfBotPt, dpP1)
            Call AddLineBP(dpP0, dpP1)
        Case Else

            Call DrawCF(CfTopPt, CfBotPt)
            ' The line just drawn is fetched as the last entity, and it is tagged as a mirror line
            ' only when that lookup succeeds.
            bReturnVal = gActiveCAD.Last(glEHandle0) 'select the line just drawn centerfront
            If bReturnVal Then Call SetMirrorLineXData(glEHandle0) 'set the mirror line XData for the line selected
            ' With seams on, the CF mark is extended by SeamAll past both ends. For example, with
            ' SeamAll 0.5 it runs from -2.5 to -3 and from -FinLength to -(FinLength + 0.5).
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = -(3 - udtSetting.SeamAll)
                Call DrawCF(dpP0, CfTopPt)
                dpP1.X = 0
                dpP1.Y = -(udtSetting.FinLength + udtSetting.SeamAll)
                Call DrawCF(CfBotPt, dpP1)
            End If
    End Select
    Call AddLineBP(CfTopPt, FSideWaist) ' centerfront under to side under bust
    Call AddLineBP(FSideWaist, FSideHem) ' sideseam under bust
    Call AddLineBP(CfBotPt, FSideHem) ' centerfront bottom to side bottom
    If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, False)
    dpP0.X = -(FChest / 2)
    dpP0.Y = -5
    gsPieceName = "Lower Front"
    Call DrawText(dpP0, 108)
    dpP0.X = 0
    dpP0.Y = -6
    ' The lower pieces have Y values only from -3 down, so they start below the rib band before
    ' SeparatePieces moves them.
    Call SeparatePieces(108, dpP0)

End Sub

''' <summary>
''' Mirrors InsetTopSkirtFront for the back, measuring from the centre-back line at -gdBodyWidth and
''' using BChest for the width.
''' </summary>
Sub InsetTopSkirtBack()
    'draw the lining for the lower Back of the under bust bodice
    'Called by          modShirtBodice.InsetTop()
    '                   modFlexibleSkirts.DrawSkirt()
    'Calls to a subroutine: GetChest()
    '               GetHip()
    '               DrawNotchText()
    '               DrawText()
    '               DrawMarkings()
    '               DrawCF()
    Call gActiveCAD.SetLayer(-1, 112)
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

    ' BClosure 1 leaves the centre back as a plain line. Any other value marks it as a fold with
    ' mirror data, plus seam-allowance extensions when SeamAll is positive.
    Select Case udtStyle.BClosure
        Case 1
            Call AddLineBP(CbTopPt, CbBotPt)
        Case Else

            Call DrawCB(CbTopPt, CbBotPt)
            bReturnVal = gActiveCAD.Last(glEHandle0) 'select the line just drawn centerback
            If bReturnVal Then Call SetMirrorLineXData(glEHandle0) 'set the mirror line XData for the line selected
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
    ' SeparatePieces is given a fixed offset of (-5, -6) here, whereas the upper back computes its
    ' offset with GetSeparatePiecesBackOffset.
    Call SeparatePieces(112, dpP0)
End Sub

End Module
