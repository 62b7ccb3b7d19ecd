Module modDressBodices

    'Global variables used by sub DressBallerinaFront & DressBallerinaBack
    Private RFArmDepth As Point2d
    Private RFSideWaist As Point2d
    Private LBArmDepth As Point2d
    Private LBSideWaist As Point2d
    Private RArmscyeTop As Point2d
    Private RUArmMid As Point2d
    Private RLArmMid As Point2d
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double

    'Global variables used by sub DressBallerinaBack
    Private BLDartPoint As Point2d
    Private BArmDepth As Point2d
    Private BNeckPt As Point2d
    Private BUDartPoint As Point2d

    'Global variables used by sub DressCowlFront & DressCowlBack
    Private FArmDepth As Point2d
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private WaistDartPt As Point2d
    Private WaistDartCenter As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    Private BChest As Double
    Private BSideWaist As Point2d
    Private dpP0 As Point2d  'P0 is the center of an arc
    Private dpP1 As Point2d  'P1 is the end of the shoulder
    Private ArmShelf As Double
    Private FChest As Double
    Private FSw As Double
    Private Depth As Double
    Private Chest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private dAngle As Double
    Private BWaist As Double
    Private HemAllowance As Double
    Private FLDartPoint As Point2d

    Friend Sub DressFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'empire dress, measurements taken when torsos lifted
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            ' Example: Cb 16, Cf 15 and Armdrop 0.5 give Depth 7.04 and FArmDepth.Y 7.46.
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            'used for seam allowance
            HemAllowance = udtSetting.SeamAll

            '--------------------
            'begin drawning dress
            '--------------------

            'calculate the dart positions when the torsos are lifted
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'add depth of blousing for waistline
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y -= udtSetting.Blousing

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The quarter inch lift happens only when a shoulder length is set. The Locate below
            ' then overwrites ShoulderPt with a point on the shoulder line.
            If udtSetting.ShoulderLength > 0# Then
                ShoulderPt.Y = gdpFShldPt.Y + QTR_INCH
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The upper armhole guide sits 1/8 in outward and 3/4 in below the shoulder tip.
            ' Example: a shoulder at (-5, 15) gives (-4.875, 14.25).
            UarmMid.X = ShoulderPt.X + EIGHTH_INCH
            UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

            'Located the armsyce top and bottom at the FChestWidth setting
            ArmscyeTop.X = UarmMid.X + QTR_INCH - udtSetting.FChestWidth
            ' Halfway between the shoulder and arm depth, then moved by FChestLevel. Armdrop
            ' enters twice, half through FArmDepth.Y and once here, so this point drops 1.5 ×
            ' Armdrop in all.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel - udtSetting.Armdrop
            ' Top and bottom coincide, so the armhole is drawn through a single chest-width point.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'adding FArmDepth to the DataBase
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            ' Stored for later use by code outside this sub.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            'place piece name
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'add seams to markings
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'belt front and back
            If (udtStyle.ULength = 2 Or udtStyle.BeltedFront = True) Then
                BeltFront()
            End If
            Select Case udtStyleText.UStyle
                ' Tail Coat has no front peplum piece here. DressBack draws it.
                Case "Tail Coat"
                Case "Peplum"
                    Select Case udtStyleText.PeplumStyle
                        Case "Straight"
                            StraightPeplumFront(FSideWaist, FHip)
                        Case "Gathered"
                            GatheredPeplum()
                        Case "Flounce"
                            CircularPeplum()
                        Case "Graduated"
                            GraduatedPeplumFront(FSideWaist, FHip)
                        ' Split uses the straight peplum draft.
                        Case "Split"
                            StraightPeplumFront(FSideWaist, FHip)
                        Case "Pleated"
                            PeplumKnifePleatedSkirt()
                        Case "Petal"
                            PetalPeplumFront(FSideWaist, FHip)
                        Case "Handkerchief"
                            HandkerchiefSkirt()
                        Case "Waistband"
                            PeplumWaistband()
                        Case "Scarf Hem"
                            ScarfPeplumFront(FSideWaist)
                    End Select
            End Select

        Catch ex As Exception
            ' Errors are reported with this sub's name. Whatever was drawn before the error stays
            ' on the canvas.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
            Exit Sub
        End Try

    End Sub

#Region "Sub DressBack"
    Friend Sub DressBack()

        ' Unlike the front, this sub has no Try block, so errors reach the caller. When it is
        ' called from DressBallerinaFront, that caller's handler reports them.
        GetDressWaistLength(FrontFinLength, BackFinLength)

        'empire dress, measurements taken when torsos lifted
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        ' The back is drafted left of the front, offset by gdBodyWidth.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        'used for seam allowance
        HemAllowance = udtSetting.SeamAll

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'add depth of blousing for waistline
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        BSideWaist.Y -= udtSetting.Blousing

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' Everything below goes to the back layer 104 in the back colour.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        If udtSetting.ShoulderLength > 0# Then
            ' ShoulderPt was already copied from gdpBShldPt, so this change reaches only later
            ' readers of gdpBShldPt, not the shoulder drawn here.
            gdpBShldPt.Y = gdpBNeckPt.Y - QTR_INCH * 2
        End If

        ' The back shoulder is set to gdFShLth measured from the back neck, and the result
        ' overwrites ShoulderPt.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        UarmMid.X = ShoulderPt.X - EIGHTH_INCH
        UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

        ArmscyeTop.X = UarmMid.X - QTR_INCH + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)
        gdpBSideWaist.X = BSideWaist.X

        EmpireBackWaistline()

        'placing text on layer 104
        dpP0.X = -(gdBodyWidth - HALF_INCH * 2)
        dpP0.Y = BArmDepth.Y + HALF_INCH * 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'add seams to markings
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        'belt front and back
        If (udtStyle.ULength = 2 Or udtStyle.BeltedBack = True) Then
            BeltBack()
        End If

        'separate pieces on layer 104
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

        Select Case udtStyleText.UStyle
            Case "Tail Coat"
                TailCoatPeplum()
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Straight"
                        StraightPeplumBack(BSideWaist, BHip)
                    Case "Graduated"
                        GraduatedPeplumBack(BSideWaist, BHip)
                    Case "Split"
                        StraightPeplumBack(BSideWaist, BHip)
                    Case "Petal"
                        StraightPeplumBack(BSideWaist, BHip)
                    Case "Scarf Hem"
                        ScarfPeplumBack(BSideWaist)
                End Select
        End Select

    End Sub
#End Region

#Region "Sub DressCowlFront"
    Friend Sub DressCowlFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' 0 marks the first half drawn. It is set to 1 before the mirrored half is drawn.
            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'empire dress, measurements taken when torsos lifted
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FSw = udtMeas.FWidth / 2 + gdDesignEase
            Chest = FSw - QTR_INCH + udtSetting.FChestWidth 'Override to torso depth sleeve styles
            Depth = udtMeas.Cf / 3 * 2

            FChest = FChest

            ' The shelf is 15% of the gap between the front chest and the torso chest, never less
            ' than a quarter inch. Example: FChest 9 and Chest 8 give 0.15, which is raised to
            ' 0.25.
            ArmShelf = Math.Abs((FChest - Chest) * 0.15)
            If ArmShelf < QTR_INCH Then ArmShelf = QTR_INCH

            'calculate the dart positions when the torsos are lifted
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'esentially dropping neck and waistline, right shoulder
            'calculating side waist with blousing
            FSideWaist.Y -= udtSetting.Blousing
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            ' Taken from the neckline just drawn, so this must follow DrawNecklineFront.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ArmscyeTop.X = -Chest
            ArmscyeTop.Y = (udtMeas.Cf - Depth) / 2 + Depth + udtSetting.FChestLevel - udtSetting.Armdrop
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            UarmMid.X = ShoulderPt.X + EIGHTH_INCH
            UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

            LArmMid.X = FArmDepth.X + ArmShelf
            LArmMid.Y = FArmDepth.Y

            ' The front shoulder length is measured here and reused as LegLength for both facings.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Depth = udtMeas.Cf / 3 * 2

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom)
            DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)

            'adding line from the DataBase
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            'place piece name
            dpP0.X = FArmDepth.X + HALF_INCH * 12
            dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 1

            '----------------------------------------------
            'drawning mirror shape inside of cowl front
            '----------------------------------------------

            FSideWaist.Y -= udtSetting.Blousing

            'creating mirror ShoulderPt 
            Dim dpNeckPt1 As Point2d
            Dim dpShldPt1 As Point2d
            dpNeckPt1.X = -NeckPt.X
            dpNeckPt1.Y = NeckPt.Y
            dpShldPt1.X = -ShoulderPt.X
            dpShldPt1.Y = ShoulderPt.Y

            ArmscyeBottom.X = -ArmscyeBottom.X
            FArmDepth.X = -FArmDepth.X
            FSideWaist.X = -FSideWaist.X
            WaistRightDart.X = -WaistRightDart.X
            WaistLeftDart.X = -WaistLeftDart.X
            WaistDartPt.X = -WaistDartPt.X
            WaistDartCenter.X = -WaistDartCenter.X
            FUDartPoint.X = -FUDartPoint.X
            UarmMid.X = -UarmMid.X
            LArmMid.X = -LArmMid.X

            'start drawning
            DrawFrontShoulderLine(dpNeckPt1, dpShldPt1, ShoulderRight, ShoulderLeft)

            AddArcBP(dpShldPt1, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)

            AddLineBP(FArmDepth, FSideWaist)
            EmpireFrontWaistline()

            'grainline and facing at neck and armhole
            DrawMarkings(NeckPt, dpNeckPt1)

            'facing at neckline
            'This pt should be the unsoften pt
            LegLength = gdFShLth
            dpP1.X = NeckPt.X - LegLength
            dpP1.Y = NeckPt.Y
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, NeckPt)
            dpP0.X = -QTR_INCH
            dpP0.Y = NeckPt.Y + udtSetting.FacingWidth * 2

            dpP1.X = 0
            dpP1.Y = NeckPt.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            'facing at armhole
            dpP1.X = dpNeckPt1.X + LegLength
            dpP1.Y = dpNeckPt1.Y
            dAngle = CalcAngle(dpNeckPt1, dpP1, dpShldPt1)
            LinePt(dpNeckPt1, dpP1, LegLength, -dAngle, P0)
            AddLineBP(P0, dpNeckPt1)
            dpP0.X = QTR_INCH
            dpP0.Y = dpNeckPt1.Y + udtSetting.FacingWidth * 2

            dpP1.X = 0
            dpP1.Y = dpNeckPt1.Y + udtSetting.FacingWidth * 2
            AddArcBP(P0, dpP0, dpP1)

            'draw grainline
            dpP0.X = -(FChest - 2)
            dpP0.Y = FSideWaist.Y + 1
            dpP1.X = FChest + 2
            dpP1.Y = FSideWaist.Y + 1
            LinePt(dpP0, dpP1, -(FChest * 2), -DEG2RAD(-45), dpP1)
            dpP0.X += 1
            dpP1.X += 1
            DrawGrainline(dpP0, dpP1)

            'add seams to markings
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'Flip the darts back for the peplum
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
            Exit Sub
        End Try

    End Sub
#End Region

#Region "Sub DressBallerinaFront"
    Friend Sub DressBallerinaFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            ' The ballerina style takes its lengths from the skirt settings, including
            ' HemAllowance, not from the dress waist length.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            'determine chest & waist measurements from front & back
            'when twisted
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            'basic shape
            CalcNeckline()
            CalcNeckShoulderPoints()
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + EIGHTH_INCH
            UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

            ArmscyeTop.X = UarmMid.X + QTR_INCH - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            ' The lower armhole guide is a quarter inch below the chest-width point.
            LArmMid.Y = ArmscyeTop.Y - QTR_INCH

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)
            AddLineBP(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            EmpireFrontWaistline()

            'place piece name
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            '---------------------------------
            'Drawning ballerina dress
            '---------------------------------

            'drawning mirror shape
            'drawning side body front and back
            'body side used to mirror image
            'except text will not mirror image
            'text used for metric markings
            giFBodySide = 1

            RArmscyeTop.X = -ArmscyeTop.X
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y

            RUArmMid.X = -UarmMid.X
            RLArmMid.X = -LArmMid.X
            ' gdFSideseamLength was set from the left half's side seam just above, so this must
            ' stay after it. The wrap neckline meets the opposite side seam one third of that
            ' length from the side waist, and RFArmDepth is overwritten with that point.
            Locate(RFSideWaist, RFArmDepth, gdFSideseamLength / 3, RFArmDepth)
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, RFArmDepth)

            ' The wrap neckline length is kept for later use outside this sub.
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)

            AddLineBP(RFArmDepth, RFSideWaist)
            EmpireFrontWaistline()

            'add seams to markings
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'belt front and back
            If (udtStyle.ULength = 2 Or udtStyle.BeltedFront = True) Then
                BeltFront()
            End If

            DressBallerinaBack()

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
            Exit Sub
        End Try

    End Sub
#End Region

#Region "Sub DressBallerinaBack"
    Friend Sub DressBallerinaBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


        ' The neck point is overwritten by a point gdFShLth from the shoulder, then lowered a
        ' quarter inch.
        Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, gdpBNeckPt)
        gdpBNeckPt.Y -= QTR_INCH

        'in case back is dropped
        AddLineBP(gdpBNeckPt, gdpBShldPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - EIGHTH_INCH
        UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

        ArmscyeTop.X = UarmMid.X - QTR_INCH + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2.0# + udtSetting.BChestLevel - udtSetting.Armdrop

        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)
        gdpBSideWaist.X = BSideWaist.X

        EmpireBackWaistline()

        'placing text on layer 104
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' 1 marks the mirrored back half.
        giBBodySide = 1

        ' Centre back is at X = -gdBodyWidth, and this half mirrors BArmDepth about it. Example:
        ' gdBodyWidth 20 and BChest 9 give BArmDepth.X = -11 and LBArmDepth.X = -29.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        ' WaistFit 3 keeps the mirrored side seam vertical. With back torso darts, the side takes
        ' the hip less 0.75; otherwise it takes the back waist.
        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            If udtStyle.NumBTorsoDarts > 0 Then
                LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75#))
            Else
                LBSideWaist.X = -(gdBodyWidth + BWaist)
            End If
        End If
        LBSideWaist.Y = BSideWaist.Y

        ' This relies on gdFSideseamLength left by DressBallerinaFront, which is why
        ' DressBallerinaFront calls this sub last and it is not run on its own first.
        Locate(LBSideWaist, LBArmDepth, gdFSideseamLength / 3, LBArmDepth)
        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)

        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)
        ' Updated for each half before its EmpireBackWaistline call.
        gdpBSideWaist.X = LBSideWaist.X

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'add seams to markings
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        'belt front and back
        If (udtStyle.ULength = 2 Or udtStyle.BeltedBack = True) Then
            BeltBack()
        End If

        'separate pieces on layer 104
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
#End Region

End Module
