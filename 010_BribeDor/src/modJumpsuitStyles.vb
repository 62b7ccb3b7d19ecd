' Draws overall and coverall pattern pieces into the active CAD drawing, using the module-level
' points and sizes below. Each routine fills those values from the chest, waist and hip helpers
' and then reuses them. Each front routine draws its front piece on layer 100 and ends by calling
' its matching back routine. That back routine draws on layer 104 (the overalls also add a strap
' on layer 132) and then moves the back layer aside with SeparatePieces. The coverall back sizes
' its shoulder from gdFShLth, which the coverall front sets, so the front must run first.
Option Explicit On
Imports CADEngineCameo
Imports DevExpress.XtraEditors
Imports DevExpress.Utils
Imports System.Math
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraPrinting.Drawing
Imports DevExpress.XtraPrintingLinks
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit.Layout
Imports BribeDor.modConstants

Module modJumpsuitStyles
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Module-level working values keep what the last routine stored, so any routine that reads one
    ''' before assigning it sees the previous call's value.
    ''' </summary>
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim FSideHip As Point2d
    Dim BSideHip As Point2d
    Dim CrotchPt As Point2d
    Dim BCrotchPt As Point2d
    ''' <summary>
    ''' Filled by GetExtensions; the front uses FExtension as the width of the closure extension
    ''' drawn beside the centre front.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    Dim ArmscyeTop As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UArmMid As Point2d
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' Chest-depth level, Cf - Cb/3 - 1; with Cf 16 and Cb 15 it is 16 - 5 - 1 = 10.
    ''' </summary>
    Dim Depth As Double
    Dim BChest As Double
    Dim FChest As Double
    Dim FinLength As Double
    Dim HemAllowance As Double
    Dim FHip As Double
    Dim BHip As Double
    ''' <summary>
    ''' A back-neck level derived in OverallBack, separate from the udtMeas.Cb measurement it is
    ''' computed from.
    ''' </summary>
    Dim Cb As Double
    Dim FArmDepth As Point2d
    Dim BArmDepth As Point2d
    Dim FWaist As Double
    Dim BWaist As Double
    Dim P0 As Point2d

    ''' <summary>
    ''' Draws the overall bib front: the centre front with or without an extension, the top edge, a
    ''' rounded side corner and a stepped side tab, then draws the back and strap through
    ''' OverallBack.
    ''' </summary>
    Friend Sub OverallsFront()
        Try
            Dim HalfBodyWidth As Double
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Negative, so the bib bottom sits below the origin; a HipDepth of 8 gives -4.
            FinLength = udtSetting.HipDepth / -2
            HemAllowance = udtSetting.HemWidth
            ' Half the bib width, for example FWidth 14, ease 1 and FChestWidth 0 give 7 + 1 -
            ' 0.25 = 7.75.
            HalfBodyWidth = udtMeas.FWidth / 2 + gdDesignEase - 0.25 + udtSetting.FChestWidth
            GetExtensions(FExtension, BExtension)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'Assume no fastening
            Select Case udtStyle.UClosure
                ' Closure types 1 and 2 get a centre front line through DrawCF plus a rectangular
                ' extension FExtension wide between FinLength and Cf - 3; every other type gets
                ' only a plain centre-line segment.
                Case 1, 2
                    'Front centerline
                    'Top point
                    dpP0.X = 0
                    dpP0.Y = FinLength
                    'Waist seam
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf - 3
                    DrawCF(dpP0, dpP1)
                    ' Records the finished centre-front length and the button start level for
                    ' later use.
                    gdFinCFLength = LINELENGTH(dpP0, dpP1)
                    gdStartButton = dpP1.Y
                    'Front extension line
                    'Top corner
                    dpP0.X = FExtension
                    dpP0.Y = udtMeas.Cf - 3
                    'Bottom corner
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf - 3
                    AddLineBP(dpP0, dpP1)
                    'Extension side
                    dpP0.X = FExtension
                    dpP0.Y = FinLength
                    dpP1.X = FExtension
                    dpP1.Y = udtMeas.Cf - 3
                    AddLineBP(dpP0, dpP1)
                    'Waist seam
                    dpP0.X = FExtension
                    dpP0.Y = FinLength
                    dpP1.X = 0
                    dpP1.Y = FinLength
                    AddLineBP(dpP0, dpP1)
                Case Else

                    'Waist seam
                    dpP0.X = 0
                    dpP0.Y = FinLength
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf - 3
                    AddLineBP(dpP0, dpP1)
            End Select
            'Front top
            'Waist
            dpP0.X = 0
            dpP0.Y = udtMeas.Cf - 3
            ' The top edge stops 0.5 short of HalfBodyWidth, for example at X = -7.25 when
            ' HalfBodyWidth is 7.75.
            dpP1.X = -(HalfBodyWidth - 0.5)
            dpP1.Y = udtMeas.Cf - 3
            AddLineBP(dpP0, dpP1)
            'Center front to 1/4 neck
            dpP0.X = -(HalfBodyWidth - 0.5)
            dpP0.Y = udtMeas.Cf - 3
            dpP1.X = -(HalfBodyWidth - 0.5)
            dpP1.Y = udtMeas.Cf - 3.25
            dpP2.X = -FChest
            dpP2.Y = 0.5
            ' The arc starts at the chest point (-FChest, 0.5), passes 0.25 below the top corner
            ' and ends on it, rounding the corner between the side and the top edge.
            AddArcBP(dpP2, dpP1, dpP0)
            '1/4 neck to chest level
            dpP0.X = -FChest
            dpP0.Y = 0.5
            dpP1.X = -FHip
            dpP1.Y = -(udtSetting.HipDepth + 1)
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -FChest
            dpP0.Y = 0.5
            ' The side steps out by two button widths plus the seam allowance, for example FChest
            ' 9, ButtonWidth 0.75 and SeamAll 0.5 give X = -11; it then runs down to one unit
            ' below hip depth and returns to -FHip, forming a button tab.
            dpP1.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP1.Y = 0.5
            AddLineBP(dpP0, dpP1)
            'Chest level to button level
            dpP0.X = dpP1.X
            dpP0.Y = dpP1.Y
            dpP1.X = -(FChest + (udtSetting.ButtonWidth * 2) + udtSetting.SeamAll)
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)
            dpP0.X = dpP1.X
            dpP0.Y = dpP1.Y
            'Button level to hip level
            dpP1.X = -FHip
            dpP1.Y = -(udtSetting.HipDepth + 1)
            AddLineBP(dpP0, dpP1)
            'Piece name
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            dpP0.X = -5
            dpP0.Y = Depth
            gsPieceName = "Front"
            ' Depth here is whatever a previous routine last stored in the module field.
            DrawStyleText(dpP0, 100)
            ' Any exception raised inside OverallBack reaches the handler below and is reported
            ' under this method's name.
            OverallBack()
        Catch ex As Exception
            Dim strErr As String
            strErr = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strErr, ex)
        End Try
    End Sub    'OverallsFront

    ''' <summary>
    ''' Draws the shoulder strap on layer 132 and the back bib on layer 104, then offsets the back
    ''' layer away from the front.
    ''' </summary>
    Friend Sub OverallBack()
        Dim FrontOutseamLth As Double
        Dim BackOutseamLth As Double
        Dim FrontInseamLth As Double
        Dim BackInseamLth As Double
        Dim FlyWidth As Double
        Dim FrontSideAngle As Double
        Dim BackSideAngle As Double
        Dim FrontCrotchAngle As Double
        Dim BackCrotchAngle As Double
        Dim FrontWaistDart As Double
        Dim BackWaistDart As Double
        Dim StrapNeckPt As Point2d
        Dim StrapShldPt As Point2d
        Dim StrapMidPt As Point2d
        Dim StrapInnerPt As Point2d
        Dim StrapOuterPt As Point2d
        Dim StrapEndPt As Point2d
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                        FrontOutseamLth, BackOutseamLth, FrontInseamLth, BackInseamLth, FlyWidth, FrontSideAngle, BackSideAngle, FrontCrotchAngle, BackCrotchAngle,
                        FrontWaistDart, BackWaistDart)
        ' Slightly lower than the front: a HipDepth of 8 gives -4.25 instead of -4.
        FinLength = udtSetting.HipDepth / -2 + -0.25
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        ' Simplifies to Depth + 1 + Cb/2 - 5/8; with Depth 10 and Cb 15 this is 17.875, and BLower
        ' is 18.875.
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 5 / 8
        Dim NBy2 As Double
        Dim HalfNeckBack As Double
        Dim NBy4 As Double
        Dim BLower As Double
        BLower = Cb + 1
        ' A neck circumference of 15 gives NBy2 8, HalfNeckBack 7 and NBy4 3.5, so the strap's
        ' neck point is 3.25 inside gdBodyWidth.
        NBy2 = (udtMeas.NeckCir + 1) / 2
        HalfNeckBack = NBy2 - 1
        NBy4 = HalfNeckBack / 2
        'gdBodyWidth is half the body width
        'Strap Cf
        StrapNeckPt.X = gdBodyWidth - (NBy4 - 0.25)
        StrapNeckPt.Y = BLower
        StrapShldPt.X = gdBodyWidth - udtMeas.BWidth / 2 + gdDesignEase
        StrapShldPt.Y = gdpBShldPt.Y
        dpP0.X = -StrapNeckPt.X
        dpP0.Y = StrapNeckPt.Y
        dpP1.X = -StrapShldPt.X
        dpP1.Y = StrapShldPt.Y
        LocateMid(dpP0, dpP1, StrapMidPt)
        ' The inner and outer points sit 0.75 on either side of the neck-to-shoulder midpoint,
        ' giving the strap a width of 1.5, which matches the 1.5 used for its end below.
        Locate(StrapMidPt, dpP0, 0.75, StrapInnerPt)
        Locate(StrapMidPt, dpP1, 0.75, StrapOuterPt)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        'Back strap centerline
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        ' A negative distance pushes the inner point 8 units away from the back centre point,
        ' lengthening the strap beyond the shoulder.
        Locate(StrapInnerPt, dpP0, -8, StrapInnerPt)
        AddLineBP(dpP0, StrapInnerPt)
        Locate(StrapInnerPt, dpP0, 1.5, StrapEndPt)
        LinePt(StrapInnerPt, StrapEndPt, 1.5, gdRAngle, StrapEndPt)
        AddLineBP(StrapOuterPt, StrapEndPt)
        AddLineBP(StrapInnerPt, StrapEndPt)
        'Back strap bottom
        Locate(StrapOuterPt, StrapEndPt, -1 / 4, P0)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        dpP1.X = -FChest
        dpP1.Y = 0.5
        Locate(dpP0, dpP1, 5, dpP0)
        'Back strap length from back to centerline
        AddArcBP(StrapOuterPt, P0, dpP0)
        'Back strap length length from side seam
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb - 3
        AddLineBP(dpP0, dpP1)
        ' Only when Last returns a handle for the line just added is that line tagged to be cut
        ' three times.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call SetNumCopiesXData(glEHandle0, 3)
        'Piece name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Cb - 3
        gsPieceName = "Strap"
        DrawText(dpP0, 132)
        'Add seams
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)
        'Back waist
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb - 3
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        '1/4 neck to chest level
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = 0.5
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(udtSetting.HipDepth + 0.875)
        DrawMarkings(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = 0.5
        ' Mirrors the front tab, stepping out by two button widths, so front and back tabs meet at
        ' the same hip level.
        dpP1.X = -(gdBodyWidth - BHip - (udtSetting.ButtonWidth * 2)) + udtSetting.SeamAll
        dpP1.Y = 0.5
        AddLineBP(dpP0, dpP1)
        'Chest level to button level
        dpP0.X = dpP1.X
        dpP0.Y = dpP1.Y
        dpP1.X = -(gdBodyWidth - BHip - (udtSetting.ButtonWidth * 2)) + udtSetting.SeamAll
        dpP1.Y = -(udtSetting.HipDepth + 0.875)
        AddLineBP(dpP0, dpP1)
        'Button level to hip level
        dpP0.X = dpP1.X
        dpP0.Y = dpP1.Y
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(udtSetting.HipDepth + 0.875)
        AddLineBP(dpP0, dpP1)
        'Piece name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' The offset used to move layer 104 is kept in gdBackXOffset for later placement.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub    'OverallBack

    ''' <summary>
    ''' Draws the top of the oversized coverall front, from the neck to a dropped shoulder, through
    ''' a two-arc armhole and down the side seam, recording shoulder, armhole and side lengths
    ''' before drawing the back.
    ''' </summary>
    Friend Sub OversizedCoverallFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Select Case giGarmentType
                ' Garment type 5 ends at half the hip depth and uses the seam allowance as hem;
                ' other types use the FinLength setting and the hem width.
                Case 5
                    ' Set finLength equal to front length
                    FinLength = -(udtSetting.HipDepth / 2)
                    HemAllowance = udtSetting.SeamAll
                Case Else
                    HemAllowance = udtSetting.HemWidth
                    FinLength = -udtSetting.FinLength
            End Select
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FinLength
            ' The arm depth lies Armdrop along the line from the chest point toward the hip point,
            ' raised 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y += 0.5
            Call DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
            'Front top
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y + 0.5

            ' A negative distance moves the shoulder 2 units further from the neck, giving the
            ' oversized dropped shoulder.
            Locate(ShoulderPt, NeckPt, -2, ShoulderPt)
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = ShoulderPt.X + 0.5
            ' Halfway between Cf and Depth, adjusted by chest level and arm drop; Cf 16, Depth 10,
            ' level 0 and Armdrop 1 give 13 - 1 = 12.
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = FArmDepth.X
            LArmMid.Y = FArmDepth.Y + 0.375
            'Neck to shoulder, shoulder to upper arm cutline
            'to arm top
            AddLineBP(NeckPt, ShoulderPt)
            ' The back routine sets its shoulder to this length, which is why the front must be
            ' drawn first.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
            'Arm top to arm depth
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            ' A rectangle marks the front armhole notch, while the back uses a circle, so the two
            ' can be told apart.
            FilledRectangleMarking(ArmscyeTop)
            'Arm depth to waist
            FSideWaist.X = -FHip
            FSideWaist.Y = -udtSetting.HipDepth
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            'Piece name
            dpP0.X = -4
            dpP0.Y = Depth + 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            OversizedCoverallBack()


        Catch ex As Exception
            Dim strErr As String
            strErr = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strErr, ex)
        End Try
    End Sub    'OversizedCoverallFront

    ''' <summary>
    ''' Draws the coverall back shoulder, armhole and side seam with a shoulder matched to the front
    ''' and extra chest width; it has no handler of its own.
    ''' </summary>
    Friend Sub OversizedCoverallBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' Type 5 drops the back to the full hip depth, unlike the front's half; in the Else branch
        ' HemAllowance keeps the value the front stored.
        Select Case giGarmentType
            Case 5
                ' Set finLength equal to front length
                FinLength = -udtSetting.HipDepth
                HemAllowance = udtSetting.SeamAll
            Case Else
                FinLength = -udtSetting.FinLength
        End Select
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        ' Adds 1.5 of extra width at the back chest.
        BChest = BChest + 1.5
        Call DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)
        ' Set again so the armhole and side lines land on the back layer and colour.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ShoulderPt.Y = ShoulderPt.Y + 1
        ' Places the shoulder at the front shoulder length from the neck, along the line toward
        ' the raised shoulder point.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        UArmMid.X = ShoulderPt.X - 0.5 + udtSetting.BChestWidth
        UArmMid.Y = ShoulderPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ' The 0.01 offset keeps the arc's middle and end points distinct while the upper armhole
        ' stays almost vertical.
        ArmscyeTop.X = UArmMid.X - 0.01
        ' Two fifths of the way down from shoulder to chest depth; a shoulder Y of 20 and a Depth
        ' of 10 give 16 before the level and arm-drop adjustments.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - Depth) * (2 / 5) + udtSetting.BChestLevel - udtSetting.Armdrop
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        AddLineBP(NeckPt, ShoulderPt)
        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)
        dpP1.X = ArmscyeTop.X
        ' The lower armhole arc bends through a point 0.25 below its top.
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)
        BSideWaist.X = -(gdBodyWidth - BHip)
        BSideWaist.Y = FinLength
        AddLineBP(BArmDepth, BSideWaist)
        'Piece name
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
End Module    'modJumpsuitStyles
