''' <summary>
''' Drafts the front and back dress bodice pattern pieces, the front on CAD layer 100 and the back
''' on layer 104. The module-level points and lengths are shared scratch state that DressFront and
''' DressBack each refill from the measurement helpers before use. Each routine follows the same
''' order: read the measurements, compute the arm depth, calculate the empire darts, lower the side
''' waist for blousing, then draw the neckline, shoulder, armhole, side seam, waistline, label,
''' seams, optional belt and any peplum chosen by the style text. DressFront reports exceptions
''' through GeneralError, while DressBack has no handler, so its exceptions reach the caller.
''' </summary>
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

            ' The layer and colour are set before any drawing so that the lines added later land
            ' on the front layer.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)

            'empire dress, measurements taken when torsos lifted
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' Arm depth Y is Cf minus 44% of Cb minus the arm drop. For example, Cb 16, Cf 17 and
            ' Armdrop 0.5 give Depth 7.04 and Y 9.46. X is set to minus the front chest, so the
            ' underarm sits left of the origin.
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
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
            ' The side waist is lowered by the blousing depth only after the darts are set. The
            ' side seam added later runs to this lowered point.
            FSideWaist.Y -= udtSetting.Blousing

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            ' The neck and shoulder points left in the globals by DrawNecklineFront are copied
            ' into the locals.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' When a shoulder length is set, the shoulder point is raised a quarter inch before
            ' Locate repositions it against the neck point using the negated shoulder length.
            If udtSetting.ShoulderLength > 0# Then
                ShoulderPt.Y = gdpFShldPt.Y + QTR_INCH
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The upper arm midpoint sits 1/8 inch outward and 3/4 inch below the shoulder point.
            UarmMid.X = ShoulderPt.X + EIGHTH_INCH
            UarmMid.Y = ShoulderPt.Y - (HALF_INCH + QTR_INCH)

            'Located the armsyce top and bottom at the FChestWidth setting
            ArmscyeTop.X = UarmMid.X + QTR_INCH - udtSetting.FChestWidth
            ' The armscye top is placed halfway between shoulder and arm depth, shifted by the
            ' chest level and lowered by the arm drop. For example, shoulder Y 16, arm depth Y
            ' 9.46, level 0 and drop 0.5 give 16 − 3.27 − 0.5 = 12.23.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2.0# + udtSetting.FChestLevel - udtSetting.Armdrop
            ' Top and bottom are given the same point.
            ArmscyeBottom.X = ArmscyeTop.X
            ArmscyeBottom.Y = ArmscyeTop.Y

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'adding FArmDepth to the DataBase
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' The side seam is a straight line from the underarm to the bloused side waist, and
            ' its length is stored in gdFSideseamLength.
            AddLineBP(FArmDepth, FSideWaist)
            gdpFSideWaist.X = FSideWaist.X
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
            ' "Tail Coat" adds nothing to the front, and "Split" reuses the straight peplum
            ' routine.
            Select Case udtStyleText.UStyle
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
            ' The method name is passed to GeneralError so the report identifies this routine.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(ProcName, ex)
            Exit Sub
        End Try

    End Sub

#Region "Sub DressBack"
    ''' <summary>
    ''' This routine has no Try block, so a failure in any helper propagates to the caller.
    ''' </summary>
    Friend Sub DressBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)

        'empire dress, measurements taken when torsos lifted
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44
        ' The back arm depth X is measured from the far side of the body width. For example, a
        ' body width of 20 and BChest of 9 give X −11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        'used for seam allowance
        HemAllowance = udtSetting.SeamAll

        ' As on the front, the back darts are calculated before blousing lowers BSideWaist.
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'add depth of blousing for waistline
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        BSideWaist.Y -= udtSetting.Blousing

        ' The neckline routine receives layer 104 and its colour directly, and the active layer is
        ' then set for the drawing that follows.
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        If udtSetting.ShoulderLength > 0# Then
            ' With a shoulder length set, the shoulder Y is taken from the back neck point minus
            ' half an inch. Locate then places the shoulder from the neck point using gdFShLth.
            ShoulderPt.Y = gdpBNeckPt.Y - QTR_INCH * 2
        End If

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        ' The offsets mirror the front ones: the midpoint moves 1/8 inch the other way, and the
        ' chest width is added instead of subtracted.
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

        ' Only "Tail Coat" and some peplum styles have back pieces here, and "Petal" uses the
        ' straight back peplum.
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
#End Region

#Region "Sub DressBallerinaFront"
#End Region

#Region "Sub DressBallerinaBack"
#End Region

End Module
