''' <summary>
''' Drafts infant upper-body pattern pieces as lines, arcs and markings on CAD layers 100 (front),
''' 104 (back) and 143 (straps): blouse and dress fronts and backs, sundress, playsuit, pillowcase
''' dress, bunting, dolman and straps. Most front routines follow the same path: derive chest width,
''' armhole depth and finished lengths from udtMeas and udtSetting, draw the neckline or top edge,
''' armhole and skirt, add seams and a label, then call the matching back routine. The private
''' fields below and globals such as gdFShLth, gdpFNeckPt and gdpFShldPt carry values from front to
''' back, so a back routine only gets the right values after its front has run. The waist sits at y
''' = 0 with hems at negative y; the front grows leftward from center front at x = 0, and the back's
''' center back sits at x = -gdBodyWidth. Back routines end by passing an offset to SeparatePieces
''' and, in most cases, recording its X in gdBackXOffset for layout.
''' </summary>
Module modInfantBlouses
    ''' <summary>
    ''' Module-level working points shared by every routine here, so a back routine sees whatever
    ''' its front routine left in them.
    ''' </summary>
    Private CfNeckPt As Point2d, CbNeckPt As Point2d, NeckPt As Point2d, ShoulderPt As Point2d
    ''' <summary>
    ''' Used only by the pillowcase dress, where it holds the enlarged chest width minus 1.5 and
    ''' sets the underarm curve start.
    ''' </summary>
    Private Chest As Double
    Private MidSideseam As Point2d, MidUnderarm As Point2d, DartPoint As Point2d
    Private TopWristPt As Point2d, BottomWristPt As Point2d, SideWaist As Point2d, SideHem As Point2d, BSideWaist As Point2d, FSideWaist As Point2d
    ''' <summary>
    ''' Filled by GetExtensions and passed as the extension widths when drawing the alternate center
    ''' front and back.
    ''' </summary>
    Private FExtension As Double, BExtension As Double
    ''' <summary>
    ''' Scratch points reused for construction lines, label positions and layout offsets.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    Private CfHem As Point2d, CbHem As Point2d, FSideHem As Point2d, BSideHem As Point2d
    ''' <summary>
    ''' Depth is 0.44 of the center back measurement in most routines; BuntingBack instead stores Cf
    ''' minus that amount.
    ''' </summary>
    Private Depth As Double, FChest As Double, BChest As Double, FHip As Double, BHip As Double
    Private FArmDepth As Point2d, BArmDepth As Point2d, ArmscyeTop As Point2d, UArmMid As Point2d, LArmMid As Point2d
    ''' <summary>
    ''' bReturnVal holds the result of gActiveCAD.Last; FinLength is set only by BuntingFront;
    ''' HemAllowance is either SeamAll or HemWidth depending on style.
    ''' </summary>
    Private bReturnVal As Boolean, FinLength As Integer, HemAllowance As Double
    ''' <summary>
    ''' dAngle is in radians; DrawLappedShoulder writes it through its ByRef parameter and the
    ''' dolman routines set it directly.
    ''' </summary>
    Private MidShlth As Point2d, P0 As Point2d, P1 As Point2d, LegLength As Double, dAngle As Double
    ''' <summary>
    ''' Finished lengths are stored as negative y values because the hem lies below the waist line
    ''' at y = 0. They are Integers, so a fractional setting is rounded when assigned.
    ''' </summary>
    Private FrontFinLength As Integer, BackFinLength As Integer
    ''' <summary>
    ''' Height of the neck casing in the pillowcase dress, drawn above the neck line.
    ''' </summary>
    Private ReadOnly dCasing As Double = 1

    ''' <summary>
    ''' Drafts the fitted front for the blouse-based styles, then calls InfantBlouseBack, which
    ''' depends on gdFShLth, FChest and Depth set here.
    ''' </summary>
    Friend Sub InfantBlouseFront()
        Try
            'front shoulder to Center front length will be same as back
            'infantblousefront is not specific style,
            'Peter pan is in infantblousepeterpanfront
            GetFrontChestHip(FChest, FHip)
            ' Armhole depth is 0.44 of Cb below Cf. Example: Cb 10 and Cf 9 give Depth 4.4; with
            ' Armdrop 0.5 the underarm lies at y = 9 - 4.4 - 0.5 = 4.1.
            Depth = udtMeas.Cb * 0.44
            'measured out depth is parallel Cf, not waist intercept
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ' Supplies FrontFinLength, BackFinLength and HemAllowance, which are used by the
            ' neckline draw below and again by InfantBlouseBack.
            GetInfantFinishedLength(FArmDepth, FrontFinLength, BackFinLength, HemAllowance)
            'fnecklinelength is the center back parallel length
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive shoulder-length setting also drops the shoulder point by 0.25 before the
            ' point is moved along the neck-to-shoulder line.
            If udtSetting.ShoulderLength > 0 Then
                'shift shoulder point down if negative shoulder slope
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' The back routine reuses this front shoulder length so that the front and back
            ' shoulder seams match.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' A lapped shoulder gets seam markings plus a separate lapped edge drawn from both
            ' front and back shoulder points; otherwise a plain shoulder line is drawn.
            If udtStyle.LappedShoulder Then
                DrawMarkings(NeckPt, ShoulderPt)
                DrawFrontLappedShoulder()
            Else
                Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            End If
            ' The underarm curve passes 0.125 outside the shoulder point and 0.75 below it.
            UArmMid.X = ShoulderPt.X + 0.125 'curve at mid underarm
            UArmMid.Y = ShoulderPt.Y - 0.75
            ' ArmscyeTop sits FChestWidth in from the underarm curve, adjusted by 0.25. Its height
            ' is halfway between the shoulder and the underarm, shifted by FChestLevel. Example:
            ' shoulder at y = 8 and underarm at y = 4 give 6 + FChestLevel.
            ArmscyeTop.X = UArmMid.X + 0.25 _
                        - udtSetting.FChestWidth  '2.25/1.5 1/2 between underarm and shoulder marking
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 _
                        + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, _
                            UArmMid, ArmscyeTop, ArmscyeTop)
            ' The style name chooses the lower body: crawler legs; a yoked dress with a straight
            ' sheath plus a gathered or circle skirt; the I1108-C flared pinafore. Other styles
            ' follow HemlineSweep, 1 for straight and 2 for flared, and any other sweep value
            ' draws no skirt.
            Select Case udtStyleText.UStyle
                Case "Crawler"
                    InfantCrawlerFront(FrontFinLength, FArmDepth)
                Case "Yoked Dress"
                    InfantSheathStraightSkirtFront(FArmDepth)
                    Select Case udtStyleText.LStyle
                        Case "Gathered"
                            InfantGatheredSkirt()
                        Case "Circle"
                            InfantCircleSkirt()
                    End Select
                Case "I1108-C" 'infant flared pinafore, no sleeves
                    InfantSheathFlaredSkirtFront(FArmDepth)
                Case Else
                    Select Case udtStyle.HemlineSweep
                        Case 1
                            InfantSheathStraightSkirtFront(FArmDepth)
                        Case 2
                            InfantSheathFlaredSkirtFront(FArmDepth)
                    End Select
            End Select

            ' Seam allowances are added around layer 100 only when a seam width is set.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The label sits two thirds of the chest width in from center front at underarm
            ' height; FChest 6 puts it at x = -4.
            dpP0.X = -FChest / 1.5
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Select Case udtStyleText.UStyle
                Case "Yoked Dress"
                    DrawText(dpP0, 100)
                Case Else
                    DrawStyleText(dpP0, 100)
            End Select
            ' Must follow the front draft because the back reads gdFShLth, FChest and Depth from
            ' it.
            Call InfantBlouseBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back that pairs with InfantBlouseFront on layer 104, measuring positions from
    ''' center back at x = -gdBodyWidth.
    ''' </summary>
    Friend Sub InfantBlouseBack()
        GetBackChestHip(BChest, BHip)
        Depth = udtMeas.Cb * 0.44
        'measured out depth is parallel Cf, not waist intercept
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        GetInfantFinishedLength(BArmDepth, FrontFinLength, BackFinLength, HemAllowance)
        'FrontFinLength is the center back parallel length
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is resized to the front shoulder length stored in gdFShLth.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        If udtStyle.LappedShoulder Then
            DrawMarkings(NeckPt, ShoulderPt)
            DrawBackLappedShoulder(NeckPt, ShoulderPt)
        Else
            Call DrawBackShoulderLine(NeckPt, ShoulderPt)
        End If
        ' These offsets mirror the front ones because the back armhole opens toward +x.
        UArmMid.X = ShoulderPt.X - 0.125 'curve at mid underarm
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 _
                        + udtSetting.BChestWidth  '2.25/1.5 1/2 between underarm and shoulder marking
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 _
                        + udtSetting.BChestLevel
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth, UArmMid, ArmscyeTop)
        Select Case udtStyleText.UStyle
            Case "Crawler"
                ' Adding 3 to a negative length moves the crawler back hem 3 units closer to the
                ' waist line; -12 becomes -9.
                InfantCrawlerBack(BackFinLength + 3, BArmDepth)
            Case "I1108-C" 'infant flared pinafore, no sleeves
                InfantSheathFlaredSkirtBack(BArmDepth)
            Case Else
                InfantSheathStraightSkirtBack(BArmDepth)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' The label sits one unit in from center back at underarm height.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' The pinafore's flared skirt is offset by three times HemFlare, while other styles use
        ' the back underarm X.
        Select Case udtStyleText.UStyle
            Case "I1108-C" 'infant flared pinafore, no sleeves
                dpP0.X = -udtSetting.HemFlare * 3
                dpP0.Y = 0
            Case Else
                dpP0.X = BArmDepth.X
                dpP0.Y = 0
        End Select
        ' The same X is kept in gdBackXOffset so that later layout code can use it.
        SeparatePieces(104, dpP0) 'for layout routine
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws nothing itself. It measures the front neckline-to-shoulder angle against a horizontal
    ''' reference 2 units left of the front neck, and the back one against a reference 2 units right
    ''' of the back neck. It then returns pi plus both angles in dAngle. The parameter shadows the
    ''' module field, and callers pass that field.
    ''' </summary>
    Friend Sub DrawLappedShoulder(ByRef dAngle As Double)
        'in infant square top, lapped shoulder is centered on shoulder
        dpP0.X = gdpFNeckPt.X - 2
        dpP0.Y = gdpFNeckPt.Y
        Dim a As Double = CalcAngle(gdpFNeckPt, dpP0, gdpFShldPt)
        dpP0.X = gdpBNeckPt.X + 2
        dpP0.Y = gdpBNeckPt.Y
        Dim b As Double = CalcAngle(gdpBNeckPt, gdpBShldPt, dpP0)
        dAngle = DEG2RAD(180) + a + b
    End Sub

    ''' <summary>
    ''' Lays the front shoulder region onto the back so that a lapped shoulder overlap can be drawn
    ''' from the back shoulder point. FChest and Depth must already be set by the front draft.
    ''' </summary>
    Friend Sub DrawBackLappedShoulder(ByVal BNeckPt As Point2d, BShoulderPt As Point2d)
        Dim OverlapPt As Point2d, BackDifPt As Point2d, YokeDifPt As Point2d
        ' YokeDifPt is the front shoulder, and BackDifPt starts 0.75 below it.
        YokeDifPt.X = gdpFShldPt.X
        YokeDifPt.Y = gdpFShldPt.Y
        BackDifPt.X = gdpFShldPt.X
        BackDifPt.Y = gdpFShldPt.Y - 0.75
        ' A local copy that shadows the module field, rebuilt from FChest and Depth the same way
        ' the front draft computes its underarm point.
        Dim FArmDepth As New Point2d
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        ' The overlap is the absolute X and Y gap between front and back shoulders. Example: front
        ' (-5, 8) and back (-15, 7.5) give (10, 0.5), and both transferred points are shifted left
        ' and down by it.
        OverlapPt.X = Math.Abs(YokeDifPt.X - BShoulderPt.X)
        OverlapPt.Y = Math.Abs(BShoulderPt.Y - YokeDifPt.Y)
        BackDifPt.X = BackDifPt.X - OverlapPt.X
        BackDifPt.Y = BackDifPt.Y - OverlapPt.Y
        FArmDepth.X = FArmDepth.X - OverlapPt.X
        FArmDepth.Y = FArmDepth.Y - OverlapPt.Y

        ' Both transferred points are then rotated by -dAngle about the back shoulder while
        ' keeping their distances from it.
        DrawLappedShoulder(dAngle)
        LegLength = LINELENGTH(BShoulderPt, BackDifPt)
        LinePt(BShoulderPt, BackDifPt, LegLength, -dAngle, BackDifPt)
        LegLength = LINELENGTH(BShoulderPt, FArmDepth)
        LinePt(BShoulderPt, FArmDepth, LegLength, -dAngle, FArmDepth)
        ' P0 and P1 are found a third of gdFArmLength, and 0.25 less, along the arc through the
        ' transferred points. gdFArmLength must already hold the front armhole length.
        LocatePtArc(BShoulderPt, BackDifPt, FArmDepth, gdFArmLength / 3, P0)
        LocatePtArc(BShoulderPt, BackDifPt, FArmDepth, gdFArmLength / 3 - 0.25, P1)
        AddArcBP(BShoulderPt, P1, P0)
        ' The neck arc bows through a control point 0.25 right of and 0.25 above the back neck
        ' point and ends at P0.
        dpP0.X = BNeckPt.X + 0.25
        dpP0.Y = BNeckPt.Y + 0.25
        AddArcBP(BNeckPt, dpP0, P0)
    End Sub

    ''' <summary>
    ''' Mirror of DrawBackLappedShoulder, laying the back shoulder region onto the front and
    ''' rotating by +dAngle instead.
    ''' </summary>
    Friend Sub DrawFrontLappedShoulder()
        Dim OverlapPt As Point2d, FrontDifPt As Point2d, YokeDifPt As Point2d
        YokeDifPt.X = gdpFShldPt.X
        YokeDifPt.Y = gdpFShldPt.Y
        Dim BShoulderPt As New Point2d
        BShoulderPt.X = gdpBShldPt.X
        BShoulderPt.Y = gdpBShldPt.Y
        FrontDifPt.X = gdpBShldPt.X
        FrontDifPt.Y = gdpBShldPt.Y - 0.75
        Dim BArmDepth As New Point2d
        ' Sets the module's BChest before InfantBlouseBack runs, because the back underarm depends
        ' on it.
        GetBackChestHip(BChest, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        OverlapPt.X = Math.Abs(YokeDifPt.X - BShoulderPt.X)
        OverlapPt.Y = Math.Abs(BShoulderPt.Y - YokeDifPt.Y)
        ' The X shift is added rather than subtracted because the back region is carried rightward
        ' onto the front.
        FrontDifPt.X = FrontDifPt.X + OverlapPt.X
        FrontDifPt.Y = FrontDifPt.Y - OverlapPt.Y
        BArmDepth.X = BArmDepth.X + OverlapPt.X
        BArmDepth.Y = BArmDepth.Y - OverlapPt.Y

        DrawLappedShoulder(dAngle)
        LegLength = LINELENGTH(YokeDifPt, FrontDifPt)
        LinePt(YokeDifPt, FrontDifPt, LegLength, dAngle, FrontDifPt)
        ' gdpFShldPt is the same point as YokeDifPt here, so the leg is measured from the front
        ' shoulder.
        LegLength = LINELENGTH(gdpFShldPt, BArmDepth)
        LinePt(YokeDifPt, BArmDepth, LegLength, dAngle, BArmDepth)
        LocatePtArc(YokeDifPt, FrontDifPt, BArmDepth, gdFArmLength / 3, P0)
        LocatePtArc(YokeDifPt, FrontDifPt, BArmDepth, gdFArmLength / 3 - 0.25, P1)
        AddArcBP(YokeDifPt, P1, P0)
        dpP0.X = gdpFNeckPt.X - 0.25
        dpP0.Y = gdpFNeckPt.Y + 0.25
        AddArcBP(gdpFNeckPt, dpP0, P0)
    End Sub

    ''' <summary>
    ''' Sundress front: a straight top edge at half the armhole depth with no shoulder, a curved
    ''' underarm, and a skirt. InfantSundressBack and the straps are drawn afterwards.
    ''' </summary>
    Friend Sub InfantSundressFront()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetExtensions(FExtension, BExtension)
        ' The settings' finished length is stored negated so that the hem falls below the waist
        ' line.
        FrontFinLength = -udtSetting.FinLength
        BackFinLength = -udtSetting.FinLength
        ' A hemline treatment means an applied band, so only a seam allowance is added and no
        ' turned hem.
        If udtStyle.HemlineTreatment > 0 Then
            'no finished hem on dress yokes, dresses, skirts with applied bands
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        'center front cut on fold
        GetFrontChestHip(FChest, FHip)
        Depth = udtMeas.Cb * 0.44
        CfNeckPt.X = 0
        ' Example: Cf 9 and Cb 10 give Depth 4.4, a top edge at y = 6.8 and an underarm at y =
        ' 4.6.
        CfNeckPt.Y = udtMeas.Cf - Depth / 2
        ' The top edge stops 1.5 short of the side, and the armhole curve takes up the rest.
        UArmMid.X = -FChest + 1.5
        UArmMid.Y = CfNeckPt.Y
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cf - Depth
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension,
                                HemAllowance, 100, colUFront)
        AddLineBP(CfNeckPt, UArmMid)
        dpP1.X = UArmMid.X
        dpP1.Y = UArmMid.Y - 0.25
        ' The curve starts with a downward tangent through a point 0.25 below its start. Its
        ' length is saved in gdFArmLength.
        AddArcBP(UArmMid, dpP1, FArmDepth)
        gdFArmLength = LENGTHOFARC(UArmMid, dpP1, FArmDepth)
        Select Case udtStyle.HemlineSweep
            Case 1
                InfantSheathStraightSkirtFront(FArmDepth)
            Case 2
                InfantSheathFlaredSkirtFront(FArmDepth)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        dpP0.X = -2
        dpP0.Y = Depth
        gsPieceName = "Front"
        DrawStyleText(dpP0, 100)
        ' Twice the front length, rounded to whole units on assignment; Cf 8.3 gives 16.6, rounded
        ' to 17.
        Dim PillowLength As Integer = udtMeas.Cf * 2
        ' InfantSundressBack sets neither BackFinLength nor HemAllowance, so it relies on the
        ' values assigned above.
        InfantSundressBack()
        InfantSundressStraps(PillowLength)
    End Sub

    ''' <summary>
    ''' Mirror of the sundress front on layer 104, using BackFinLength and HemAllowance from
    ''' InfantSundressFront.
    ''' </summary>
    Friend Sub InfantSundressBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetExtensions(FExtension, BExtension)
        GetBackChestHip(BChest, BHip)
        Depth = udtMeas.Cb * 0.44
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - Depth / 2
        ' The top edge ends 1.5 short of the back underarm, measured from center back.
        UArmMid.X = -(gdBodyWidth - (BChest - 1.5))
        UArmMid.Y = CbNeckPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance,
                                BExtension, 104, colUBack)
        AddLineBP(CbNeckPt, UArmMid)
        dpP1.X = UArmMid.X
        dpP1.Y = UArmMid.Y - 0.25
        AddArcBP(UArmMid, dpP1, BArmDepth)
        gdBArmLength = LENGTHOFARC(UArmMid, dpP1, BArmDepth)
        Select Case udtStyle.HemlineSweep
            Case 1
                InfantSheathStraightSkirtBack(BArmDepth)
            Case 2
                InfantSheathFlaredSkirtBack(BArmDepth)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' For sweeps other than 1 and 2, dpP0 keeps the label position as the layout offset.
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -BChest
                dpP0.Y = 0
            Case 2
                dpP0.X = -udtSetting.HemFlare * 4
                dpP0.Y = 0
        End Select
        SeparatePieces(104, dpP0) 'for layout routine
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Playsuit front: the same top edge and underarm curve as the sundress, with a straight side
    ''' seam down to the hip depth and no skirt routine.
    ''' </summary>
    Friend Sub InfantPlaysuitFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetExtensions(FExtension, BExtension)
            GetFrontChestHip(FChest, FHip)
            ' The pieces end at hip depth; the hem gets only a seam allowance.
            FrontFinLength = -udtSetting.HipDepth
            BackFinLength = -udtSetting.HipDepth
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb * 0.44
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - Depth / 2
            UArmMid.X = -FChest + 1.5
            UArmMid.Y = CfNeckPt.Y
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension,
                                     HemAllowance, 100, colUFront)
            AddLineBP(CfNeckPt, UArmMid)
            dpP1.X = UArmMid.X
            dpP1.Y = UArmMid.Y - 0.25
            AddArcBP(UArmMid, dpP1, FArmDepth)
            gdFArmLength = LENGTHOFARC(UArmMid, dpP1, FArmDepth)
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            ' The side seam drops straight from the underarm to the hem line at the same X.
            AddLineBP(FArmDepth, FSideHem)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            Dim PillowLength As Integer = udtMeas.Cf * 2
            ' The back runs next using the finished lengths and hem allowance set here, followed
            ' by the shared straps.
            InfantPlaysuitBack()
            InfantSundressStraps(PillowLength)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Playsuit back: center back at x = -gdBodyWidth, with a straight side seam from the back
    ''' underarm down to BackFinLength.
    ''' </summary>
    Friend Sub InfantPlaysuitBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetExtensions(FExtension, BExtension)
        GetBackChestHip(BChest, BHip)
        Depth = udtMeas.Cb * 0.44
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - Depth / 2
        UArmMid.X = -(gdBodyWidth - (BChest - 1.5))
        UArmMid.Y = CbNeckPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance,
                                BExtension, 104, colUBack)
        AddLineBP(CbNeckPt, UArmMid)
        dpP1.X = UArmMid.X
        dpP1.Y = UArmMid.Y - 0.25
        AddArcBP(UArmMid, dpP1, BArmDepth)
        gdBArmLength = LENGTHOFARC(UArmMid, dpP1, BArmDepth)
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        AddLineBP(BArmDepth, BSideHem)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -BChest
        dpP0.Y = 0
        SeparatePieces(104, dpP0) 'for layout routine
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws a strap as a StrapLength by 1 rectangle from x = 0 leftward, then a second rectangle
    ''' expanded by SeamAll on every side. Example: length 17 and SeamAll 0.5 give an outer outline
    ''' from x = 0.5 to -17.5 and from y = -0.5 to 1.5. With SeamAll 0 the two outlines coincide.
    ''' </summary>
    Friend Sub InfantSundressStraps(ByVal StrapLength As Integer)
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        Dim SHemAllow As Double
        SHemAllow = 1
        'draw straight across top and bottom without seam allowance
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = SHemAllow
        AddLineBP(dpP0, dpP1)
        dpP0.X = -StrapLength
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = SHemAllow
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = SHemAllow
        dpP1.X = -StrapLength
        dpP1.Y = SHemAllow
        AddLineBP(dpP0, dpP1)
        'add seam allowances to top and bottom
        dpP0.X = udtSetting.SeamAll
        dpP0.Y = 0 - udtSetting.SeamAll
        dpP1.X = udtSetting.SeamAll
        dpP1.Y = SHemAllow + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        dpP0.X = -StrapLength - udtSetting.SeamAll
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -StrapLength - udtSetting.SeamAll
        dpP1.Y = SHemAllow + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.SeamAll
        dpP0.Y = 0 - udtSetting.SeamAll
        dpP1.X = -StrapLength - udtSetting.SeamAll
        dpP1.Y = 0 - udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtSetting.SeamAll
        dpP0.Y = SHemAllow + udtSetting.SeamAll
        dpP1.X = -StrapLength - udtSetting.SeamAll
        dpP1.Y = SHemAllow + udtSetting.SeamAll
        AddLineBP(dpP0, dpP1)
        ' The label is centered along the strap at half its width.
        dpP0.X = -StrapLength / 2
        dpP0.Y = 0.5
        gsPieceName = "Straps"
        DrawText(dpP0, 143)
        ' The strap layer is offset above the bodies by the front length plus 3.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + 3
        SeparatePieces(143, dpP0) 'for layout routine
    End Sub

    ''' <summary>
    ''' Pillowcase dress front: a chest widened by a third, a neck casing of height dCasing, an
    ''' underarm curve and a skirt. Example: FChest 6 becomes 8, and Chest becomes 6.5.
    ''' </summary>
    Friend Sub PillowCaseDressFront() 'not used, see PillowCaseFront
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetFrontChestHip(FChest, FHip)
            FChest = FChest + FChest / 3
            FrontFinLength = -udtSetting.FinLength
            BackFinLength = -udtSetting.FinLength
            If udtStyle.HemlineTreatment > 0 Then
                'no finished hem on dress yokes, dresses, skirts with applied bands
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If
            Depth = udtMeas.Cb * 0.44
            Chest = FChest - 1.5
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - Depth / 2
            UArmMid.X = -Chest
            UArmMid.Y = CfNeckPt.Y 'modification to lengthen shoulder
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth

            ' Center front is extended above the neck by the casing height plus a seam allowance.
            dpP1.X = CfNeckPt.X
            dpP1.Y = CfNeckPt.Y + dCasing + udtSetting.SeamAll
            DrawCF(CfNeckPt, dpP1)
            ' The top of the casing runs across at casing height from center front to the underarm
            ' start, with a fold marking halfway up.
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y + dCasing
            dpP1.X = UArmMid.X
            dpP1.Y = CfNeckPt.Y + dCasing
            AddLineBP(dpP0, dpP1)
            dpP0.X = CfNeckPt.X
            dpP0.Y = CfNeckPt.Y + dCasing / 2
            dpP1.X = UArmMid.X
            dpP1.Y = dpP0.Y
            DrawMarkings(dpP0, dpP1)
            dpP0.X = UArmMid.X
            dpP0.Y = CfNeckPt.Y
            dpP1.X = UArmMid.X
            dpP1.Y = CfNeckPt.Y + dCasing
            AddLineBP(dpP0, dpP1)
            DrawCF(CfNeckPt, CfHem)
            ' The center front line just drawn is fetched as the last entity and tagged as a
            ' mirror line if found.
            bReturnVal = gActiveCAD.Last(glEHandle0) 'make up bottom allowance object on CF layer
            If bReturnVal = True Then
                SetMirrorLineXData(glEHandle0)
            End If
            ' The center front is extended below the hem by the hem allowance only when seams are
            ' on.
            If udtSetting.SeamAll > 0 Then
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y - HemAllowance
                DrawCF(CfHem, dpP1)
            End If
            DrawMarkings(CfNeckPt, UArmMid)
            dpP0.X = -Chest
            dpP0.Y = CfNeckPt.Y
            dpP1.X = UArmMid.X
            dpP1.Y = UArmMid.Y - 0.25
            AddArcBP(UArmMid, dpP1, FArmDepth)
            gdFArmLength = LENGTHOFARC(UArmMid, dpP1, FArmDepth)
            Select Case udtStyle.HemlineSweep
                Case 1
                    InfantSheathStraightSkirtFront(FArmDepth)
                Case 2
                    InfantSheathFlaredSkirtFront(FArmDepth)
            End Select
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Pillowcase dress back with the same casing construction. It uses BackFinLength and
    ''' HemAllowance from an earlier routine such as PillowCaseDressFront, then draws straps.
    ''' </summary>
    Friend Sub PillowCaseDressBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetBackChestHip(BChest, BHip)
        BChest = BChest + BChest / 3
        Chest = BChest - 1.5
        Depth = udtMeas.Cb * 0.44
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = udtMeas.Cf - Depth / 2
        UArmMid.X = -(gdBodyWidth - (Chest))
        UArmMid.Y = CbNeckPt.Y
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        dpP1.X = CbNeckPt.X
        dpP1.Y = CbNeckPt.Y + dCasing + udtSetting.SeamAll
        DrawCB(CbNeckPt, dpP1)
        dpP0.X = CbNeckPt.X
        dpP0.Y = CbNeckPt.Y + dCasing
        dpP1.X = UArmMid.X
        dpP1.Y = CbNeckPt.Y + dCasing
        AddLineBP(dpP0, dpP1)
        dpP0.X = CbNeckPt.X
        dpP0.Y = CbNeckPt.Y + dCasing / 2
        dpP1.X = UArmMid.X
        dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)
        dpP1.X = UArmMid.X
        dpP1.Y = CbNeckPt.Y + dCasing
        AddLineBP(UArmMid, dpP1)
        DrawCB(CbNeckPt, CbHem)
        ' The center back is tagged as a mirror line only when there is no box pleat at center
        ' back.
        If udtStyle.CbBoxPleat = False Then
            bReturnVal = gActiveCAD.Last(glEHandle0) 'make up bottom allowance object on CB layer
            If bReturnVal = True Then
                SetMirrorLineXData(glEHandle0)
            End If
        End If
        If udtSetting.SeamAll > 0 Then
            dpP0.X = -gdBodyWidth
            dpP0.Y = Depth + CbNeckPt.Y
            dpP1.X = -gdBodyWidth
            dpP1.Y = Depth + CbNeckPt.Y + udtSetting.SeamAll
            dpP1.X = CbHem.X
            dpP1.Y = CbHem.Y - HemAllowance
            DrawCB(CbHem, dpP1)
        End If
        DrawMarkings(CbNeckPt, UArmMid)
        dpP1.X = UArmMid.X
        dpP1.Y = UArmMid.Y - 0.25
        AddArcBP(UArmMid, dpP1, BArmDepth)
        gdBArmLength = LENGTHOFARC(UArmMid, dpP1, BArmDepth)
        Select Case udtStyle.HemlineSweep
            Case 1
                InfantSheathStraightSkirtBack(BArmDepth)
            Case 2
                InfantSheathFlaredSkirtBack(BArmDepth)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        Select Case udtStyle.HemlineSweep
            Case 1
                dpP0.X = -BChest
                dpP0.Y = 0
            Case 2
                dpP0.X = -udtSetting.HemFlare * 4
                dpP0.Y = 0
        End Select
        SeparatePieces(104, dpP0) 'for layout routine
        gdBackXOffset = dpP0.X
        ' Strap length is half the chest circumference plus 10, rounded; ChestCir 20 gives 20.
        Dim PillowLength As Integer = udtMeas.ChestCir / 2 + 10
        InfantSundressStraps(PillowLength)
    End Sub

    ''' <summary>
    ''' Bunting-style front with a straight sloped shoulder and a straight armhole line from
    ''' shoulder to side, down to the side seam length plus 2.
    ''' </summary>
    Friend Sub BuntingFront()
        Try
            'this bunting front is now used for peterpan and dolman styles,
            'in infantblouses not infantsleepers
            FHip = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            FinLength = -(gdSideseam + 2)
            HemAllowance = udtSetting.SeamAll
            SideHem.X = -FHip
            SideHem.Y = FinLength
            'not like blouse neckline front because no armfold line
            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Locate(ShoulderPt, NeckPt, -2, ShoulderPt)
            'shoulder slope
            Locate(ShoulderPt, NeckPt, -0.5, P0)  'shift from armfold 1/4 to halfway
            ' The shoulder end is raised 1 above the point 0.5 along, which sets the shoulder
            ' slope.
            P0.Y = P0.Y + 1
            AddLineBP(NeckPt, P0)
            gdFShLth = LINELENGTH(NeckPt, P0)
            'armfold line
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -20
            dpP1.Y = 0   'horizontal
            ' SideWaist is where the line from shoulder to side hem crosses the horizontal waist
            ' line y = 0; it is then moved 2 along that line.
            FindInt(dpP0, dpP1, ShoulderPt, SideHem, SideWaist)
            'for shoulder slope
            Locate(SideWaist, SideHem, -2, SideWaist)
            AddLineBP(SideWaist, SideHem)
            Locate(P0, NeckPt, 0.5, P1)
            LinePt(P0, P1, 0.5, -gdRAngle, P1)
            AddLineBP(P0, SideWaist)
            ' The armhole here is the straight line from shoulder to SideWaist, so its length is
            ' measured directly.
            gdFArmLength = LINELENGTH(P0, SideWaist)
            dpP0.X = 0
            dpP0.Y = FinLength
            AddLineBP(dpP0, SideHem)
            FilledRectangleMarking(SideWaist)
            'print name on lower left
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            Call BuntingBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Bunting back, which must follow BuntingFront because it reuses gdFShLth and the front
    ''' shoulder height.
    ''' </summary>
    Friend Sub BuntingBack()
        GetBackChestHip(BChest, BHip)
        ' This overwrites the back hip returned above with the same quarter-chest width that the
        ' front uses.
        BHip = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        BackFinLength = -(gdSideseam + 2)
        HemAllowance = udtSetting.SeamAll
        Depth = udtMeas.Cf - udtMeas.Cb * 0.44
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        SideHem.X = -(gdBodyWidth - BHip)
        SideHem.Y = BackFinLength
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'shoulder slope
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' The back shoulder is leveled to the front shoulder height, and P0 is placed at the front
        ' shoulder length from the neck.
        ShoulderPt.Y = gdpFShldPt.Y
        Locate(NeckPt, ShoulderPt, gdFShLth, P0)
        AddLineBP(gdpBNeckPt, P0)
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        FindInt(dpP0, dpP1, ShoulderPt, SideHem, SideWaist)
        Locate(SideWaist, SideHem, -2, SideWaist)
        AddLineBP(SideWaist, SideHem)
        Locate(P0, gdpBNeckPt, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P1)
        AddLineBP(P0, SideWaist)
        gdBArmLength = LINELENGTH(P0, SideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, SideHem)
        FilledRectangleMarking(SideWaist)
        'print name on lower left
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' The layout offset grows with the gap between back chest and hip widths; BChest 6 and
        ' BHip 8 give -8.
        dpP0.X = -(6 + Math.Abs(BChest - BHip))
        dpP0.Y = 0
        SeparatePieces(104, dpP0) 'for layout routine
    End Sub

    ''' <summary>
    ''' Dolman front: the sleeve is cut in one with the bodice. It extends from a lowered shoulder
    ''' to a wrist edge, then a curved underarm runs to the side waist.
    ''' </summary>
    Friend Sub InfantDolmanFront()
        'not sleepers, done in infantblouses
        Try
            ' I1105-C keeps only a seam allowance and a straight side to the hem, while other
            ' styles get a turned hem and the straight skirt routine.
            Select Case udtStyleText.UStyle
                Case "I1105-C"
                    HemAllowance = udtSetting.SeamAll
                    'in function GetInfantFinishedLength, FrontFinLength set with 4 extra
                    FrontFinLength = 0
                    BackFinLength = 0
                    FrontFinLength = -udtSetting.FinLength
                    BackFinLength = -udtSetting.FinLength
                Case Else
                    'four extra inches at center back, sides at HipDepth
                    'in function GetInfantFinishedLength, FrontFinLength set with 4 extra
                    HemAllowance = udtSetting.HemWidth
                    FrontFinLength = -udtSetting.FinLength
                    BackFinLength = -udtSetting.FinLength
            End Select
            GetFrontChestHip(FChest, FHip)
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            DartPoint.X = -(FChest / 3)
            DartPoint.Y = udtMeas.Cf - udtMeas.Cf / 3
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            'this is not modified peter pan armhole, use regular peterpan blouse for that front
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' The outer half of the shoulder is rotated 3 degrees downward about its midpoint.
            ' This rewrites the global gdpFShldPt, so later readers see the rotated point.
            LocateMid(gdpFNeckPt, gdpFShldPt, MidShlth)
            LegLength = LINELENGTH(MidShlth, gdpFShldPt)
            dAngle = DEG2RAD(3)
            LinePt(MidShlth, gdpFShldPt, LegLength, -dAngle, gdpFShldPt)
            ' The overarm runs SleeveLength beyond the shoulder, and the wrist is leveled to
            ' shoulder height so the overarm is horizontal.
            Locate(gdpFShldPt, MidShlth, -udtSetting.SleeveLength, TopWristPt)
            TopWristPt.Y = gdpFShldPt.Y
            ' The wrist edge is half the sleeve hem circumference, turned a right angle to the
            ' overarm; SleeveHemCir 8 gives an edge of 4.
            Locate(TopWristPt, gdpFShldPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            ' The underarm runs straight to the midpoint between wrist and armhole depth. It then
            ' curves through a point half the leg plus 0.25 from the wrist and ends at the side
            ' waist.
            LocateMid(FArmDepth, BottomWristPt, MidUnderarm)
            LegLength = LINELENGTH(FArmDepth, BottomWristPt)
            Locate(BottomWristPt, FArmDepth, LegLength / 2 + 0.25, MidSideseam)
            AddLineBP(gdpFNeckPt, MidShlth)
            AddLineBP(MidShlth, gdpFShldPt)
            FilledRectangleMarking(gdpFShldPt)
            AddLineBP(gdpFShldPt, TopWristPt)
            gdSleeveOverarmLength = LINELENGTH(gdpFShldPt, TopWristPt)
            AddLineBP(TopWristPt, BottomWristPt)
            AddLineBP(BottomWristPt, MidUnderarm)
            AddArcBP(MidUnderarm, MidSideseam, FSideWaist)
            FilledCircleMarking(MidUnderarm)
            FilledCircleMarking(FSideWaist)
            Select Case udtStyleText.UStyle 'dolman skirt is cut on straight grain, not flared sweep
                Case "I1105-C"
                    FSideHem.X = FSideWaist.X
                    FSideHem.Y = FrontFinLength
                    AddLineBP(FSideWaist, FSideHem)
                Case Else
                    InfantSheathStraightSkirtFront(FSideWaist)
            End Select
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            dpP0.X = gdpFShldPt.X
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' InfantDolmanBack reuses gdFShLth measured from the unrotated front shoulder.
            Call InfantDolmanBack()
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Dolman back, mirroring the front with a 10 degree shoulder rotation. The shoulder is first
    ''' resized to gdFShLth.
    ''' </summary>
    Friend Sub InfantDolmanBack()
        Select Case udtStyleText.UStyle
            Case "I1105-C"
                HemAllowance = udtSetting.SeamAll
            Case Else
                HemAllowance = udtSetting.HemWidth
        End Select
        BackFinLength = -udtSetting.FinLength
        GetBackChestHip(BChest, BHip)
        Depth = udtMeas.Cb * 0.44
        'measured out depth is parallel Cf, not waist intercept
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        LocateMid(gdpBNeckPt, ShoulderPt, MidShlth)
        AddLineBP(gdpBNeckPt, MidShlth)
        LegLength = LINELENGTH(MidShlth, ShoulderPt)
        dAngle = DEG2RAD(10)
        LinePt(MidShlth, ShoulderPt, LegLength, dAngle, ShoulderPt)
        AddLineBP(MidShlth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)
        Locate(ShoulderPt, MidShlth, -udtSetting.SleeveLength, TopWristPt)
        TopWristPt.Y = ShoulderPt.Y
        AddLineBP(ShoulderPt, TopWristPt)
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)
        LocateMid(BArmDepth, BottomWristPt, MidUnderarm)
        LegLength = LINELENGTH(BArmDepth, BottomWristPt)
        Locate(BottomWristPt, BArmDepth, LegLength / 2 + 0.25, MidSideseam)
        AddLineBP(BottomWristPt, MidUnderarm)
        AddArcBP(MidUnderarm, MidSideseam, BSideWaist)
        FilledCircleMarking(MidUnderarm)
        FilledCircleMarking(BSideWaist)
        Select Case udtStyleText.UStyle  'dolman skirt is cut on straight grain, not flared sweep
            Case "I1105-C"
                BSideHem.X = BSideWaist.X
                BSideHem.Y = BackFinLength
                AddLineBP(BSideWaist, BSideHem)
            Case Else
                InfantSheathStraightSkirtBack(BSideWaist)
        End Select
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' The back is offset by twice the sleeve length so that the dolman sleeve clears the front
        ' piece in layout.
        dpP0.X = -udtSetting.SleeveLength * 2
        dpP0.Y = 0
        SeparatePieces(104, dpP0) 'for layout routine
        gdBackXOffset = dpP0.X
    End Sub

End Module
