' Draws the front and back facing pieces for sundress, halter and tie-top sheaths on the facing
' layers by computing key points from udtMeas, udtSetting and udtStyle and emitting lines and
' three-point arcs. Each front routine sets the front points and the fin length and draws the
' centre edge, armhole, side and lower edge, then calls the matching back routine. All points and
' lengths live in module-level fields shared across routines, so a routine sees whatever the
' previous one left. X is 0 at centre front and grows negative toward the side; the back centre
' sits at X = -gdBodyWidth.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module modNecklineFacingsSheaths


    ''' <summary>
    ''' Side fin lengths are only filled by GetSkirtFinLength in TieTopFacingBack.
    ''' </summary>
    Private SideFrontFinLength As Double

    Private SideBackFinLength As Double

    Private CfNeckPt As modStructures.Point2d

    Private BArmDepth As modStructures.Point2d

    Private ArmscyeTop As modStructures.Point2d

    Private NeckPt As modStructures.Point2d

    Private ShoulderPt As modStructures.Point2d

    Private UArmMid As modStructures.Point2d

    Private LArmMid As modStructures.Point2d

    ''' <summary>
    ''' Holds either a Y coordinate (FacingWidth below arm depth) or -FinLength, depending on the
    ''' back closure; TieTopFacingBack's non-lace case stores a length measured down from dpMid
    ''' instead.
    ''' </summary>
    Private BackFinLength As Double

    Private FSideWaist As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Scratch points reused by every routine for one line or arc at a time, so their values never
    ''' carry meaning across draw calls.
    ''' </summary>
    Private dpP0 As modStructures.Point2d, dpP1 As modStructures.Point2d, dpP2 As modStructures.Point2d

    Private FChest As Double
    Private BChest As Double
    Private Depth As Double
    Private FWaist As Double
    ''' <summary>
    ''' Either a Y coordinate for the facing's lower edge (FacingWidth below FArmDepth) or the
    ''' negative of udtSetting.FinLength, chosen by the front closure.
    ''' </summary>
    Private FrontFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private FArmDepth As modStructures.Point2d
    Private BWaist As Double

    ''' <summary>
    ''' Set from udtSetting.SeamAll in SundressSheathFacingBack, HalterSheathFacingFront and
    ''' TieTopFacingBack; HalterSheathFacingFrontNAN reads it without setting it.
    ''' </summary>
    Private HemAllowance As Double

    Private FExtension As Double
    Private BExtension As Double


    ''' <summary>
    ''' Depth is 0.44 of udtMeas.Cb; e.g. Cb 16 gives Depth 7.04, so with Cf 14 and Armdrop 1 the
    ''' arm depth sits at Y 5.96 and the centre-front neck point halfway down Depth at Y 10.48.
    ''' </summary>
    Friend Sub SundressSheathFacingFront()

        'This procedure draws the graded front facing
        'Separate facing for neckline variations other than sundress
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cb * 0.44

        FArmDepth.X = -FChest
        FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        CfNeckPt.X = 0
        CfNeckPt.Y = udtMeas.Cf - (Depth / 2)

        ' UArmMid sits a quarter unit outside the front shoulder X, level with the centre-front
        ' neck point, and starts the armhole curve.
        UArmMid.X = gdpFShldPt.X + 0.25
        UArmMid.Y = CfNeckPt.Y

        Select Case udtStyle.UClosure

            ' With no closure or elastic the facing ends FacingWidth below arm depth, e.g. 5.96 -
            ' 2 = 3.96; other closures use a negative fin length so the placket facing runs below
            ' Y 0.
            Case eZClosure.ClosureNone, eZClosure.Elastic
                'used for necklines that do not need a front placket 
                FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth

            Case Else
                FrontFinLength = -udtSetting.FinLength

        End Select
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, udtSetting.SeamAll, eLayerNames.FacingFrontLayer, colFacingFront)

        ' Layer and colour are set again after DrawAlternateCenterFront so the following lines go
        ' on the front facing layer whatever that call left active.
        gActiveCAD.SetLayer(-1, eLayerNames.FacingFrontLayer) 'Set layer
        gActiveCAD.SetColor(-1, colFacingFront) 'Set color

        'Draw the side seam and armhole
        AddLineBP(CfNeckPt, UArmMid)
        ' The side edge drops straight down FacingWidth from the arm-depth point.
        FSideWaist.X = FArmDepth.X
        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth

        dpP1.X = UArmMid.X
        ' The arc's middle point is a quarter unit below UArmMid, giving a curve from UArmMid
        ' through it to FArmDepth.
        dpP1.Y = UArmMid.Y - 0.25 'Upper mid point
        AddArcBP(UArmMid, dpP1, FArmDepth)

        AddLineBP(FArmDepth, FSideWaist)

        Select Case udtStyle.UClosure

            ' Without a placket the lower edge runs straight across to centre front at X 0.
            Case eZClosure.ClosureNone, eZClosure.Elastic
                'continue facing to back
                dpP1.X = 0.0#
                dpP1.Y = FSideWaist.Y
                AddLineBP(FSideWaist, dpP1)

            Case Else
                'add facing finline
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = FArmDepth.Y - udtSetting.FacingWidth
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)

                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FSideWaist.Y
                AddLineBP(FSideWaist, dpP1)

                dpP0.X = 0.0#
                dpP0.Y = FrontFinLength
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = FrontFinLength
                AddLineBP(dpP0, dpP1)

        End Select

        ' Seam lines are added only for a positive allowance; zero or negative leaves the piece as
        ' drawn.
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(eLayerNames.FacingFrontLayer, colFacingFront, True)
        End If

        'Draw the back half
        SundressSheathFacingBack()

        'Add label
        dpP0.X = -4.0#
        ' The label is placed 4 units toward the side and 1 unit below the neck line.
        dpP0.Y = UArmMid.Y - 1.0#
        gsPieceName = "Facing Front"
        DrawText(dpP0, eLayerNames.FacingFrontLayer)

    End Sub

    ''' <summary>
    ''' Places the back arm depth on the line from the hip-level point (Y 0) to the chest-level
    ''' point (Y Depth), using gdFSideseamLength; BArmDepth is passed as Locate's fourth argument
    ''' and read afterwards as the back arm-depth point.
    ''' </summary>
    Friend Sub SundressSheathFacingBack()

        'Draw the back
        'Separate facing for neckline variations other than sundress
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        Depth = udtMeas.Cb * 0.44

        dpP0.X = -(gdBodyWidth - (BChest - 0.5))
        dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - (BHip - 0.75))
        dpP1.Y = 0.0#
        Locate(dpP1, dpP0, gdFSideseamLength, BArmDepth)

        Dim dpMid As Point2d

        ' dpMid is the centre-back point level with the back arm depth and is the top of the
        ' centre-back edge drawn by DrawAlternateCenterBack.
        dpMid.X = -gdBodyWidth
        dpMid.Y = BArmDepth.Y

        Select Case udtStyle.BClosure

            ' Back_Lace takes -FinLength as the fin Y; every other back closure stops the facing
            ' FacingWidth below arm depth.
            Case eZClosure.Back_Lace
                BackFinLength = -udtSetting.FinLength 'used for necklines that do not need a back placket

            Case Else
                BackFinLength = dpMid.Y - udtSetting.FacingWidth

        End Select
        HemAllowance = udtSetting.SeamAll
        GetExtensions(FExtension, BExtension)
        DrawAlternateCenterBack(dpMid, BackFinLength, HemAllowance, BExtension, eLayerNames.FacingBackLayer, colFacingBack)

        gActiveCAD.SetLayer(-1, eLayerNames.FacingBackLayer) 'Set layer
        gActiveCAD.SetColor(-1, colFacingBack) 'Set color

        'Draw the side seam and armhole
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth
        AddLineBP(BArmDepth, BSideWaist)

        Select Case udtStyle.BClosure

            ' For Back_Lace the piece gets a finline FacingWidth in from centre back running down
            ' to BackFinLength, mirroring the front placket finline.
            Case eZClosure.Back_Lace
                dpP1.X = -gdBodyWidth
                dpP1.Y = BArmDepth.Y
                AddLineBP(BArmDepth, dpP1)

                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)

                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)

            Case Else
                dpP1.X = -gdBodyWidth
                dpP1.Y = BArmDepth.Y
                AddLineBP(BArmDepth, dpP1)

                ' Other closures close the piece with one horizontal across the whole back at
                ' FacingWidth below arm depth.
                dpP0.X = -gdBodyWidth
                dpP0.Y = dpMid.Y - udtSetting.FacingWidth
                dpP1.X = BSideWaist.X
                dpP1.Y = dpMid.Y - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)

        End Select

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(eLayerNames.FacingBackLayer, colFacingBack, True)
        End If

        ' The back piece is shifted by SeparatePieces starting from X = -FHip; gdBackXOffset
        ' records dpP0.X as it stands after that call.
        dpP0.X = -FHip
        dpP0.Y = 0.0#
        SeparatePieces(eLayerNames.FacingBackLayer, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Relies on FArmDepth and FSideWaist already holding values from an earlier routine, since
    ''' Locate is called with them before this method sets either; HemAllowance is likewise used as
    ''' last stored.
    ''' </summary>
    Friend Sub HalterSheathFacingFrontNAN()
        'This draws the front facing per the halter shell
        'Was modification from STRINPUT form
        Try

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb * 0.44
            'Modify front points
            FArmDepth.Y = FArmDepth.Y
            Depth = udtMeas.Cb * 0.44
            ' Locate moves along the arm-depth to side-waist line by 0.5 with FArmDepth as the
            ' fourth argument, then the point is pulled 0.5 toward centre front.
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            Select Case udtStyle.UClosure

                Case eZClosure.ClosureNone, eZClosure.Elastic
                    'used for necklines that do not need a front placket 
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth

                Case Else
                    FrontFinLength = -udtSetting.FinLength

            End Select
            DrawNecklineFront(FrontFinLength, HemAllowance, eLayerNames.FacingFrontLayer, colFacingFront)

            gActiveCAD.SetLayer(-1, eLayerNames.FacingFrontLayer)
            gActiveCAD.SetColor(-1, colFacingFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The shoulder point is replaced by the point Locate gives 1.5 along the
            ' neck-to-shoulder line, so the shoulder edge drawn here is 1.5 long.
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            AddArcBP(FArmDepth, dpP1, ShoulderPt)
            Dim dpMid As Point2d

            dpMid.X = FArmDepth.X
            dpMid.Y = FArmDepth.Y - udtSetting.FacingWidth
            ' If the neckline bottom (Cf - FNeckDepth) falls below the facing bottom, the bottom
            ' drops a further half neck depth; e.g. arm depth 5.96, FacingWidth 2 gives 3.96, and
            ' FNeckDepth 11 gives 3 < 3.96, so the bottom becomes 3.96 - 5.5 = -1.54.
            If udtMeas.Cf - udtSetting.FNeckDepth < dpMid.Y Then
                dpMid.Y = FArmDepth.Y - udtSetting.FacingWidth - (udtSetting.FNeckDepth / 2)
            End If

            Select Case udtStyle.UClosure

                Case eZClosure.ClosureNone, eZClosure.Elastic

                    AddLineBP(FArmDepth, dpMid)
                    dpP1.X = 0.0#
                    dpP1.Y = dpMid.Y
                    AddLineBP(dpMid, dpP1)

                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = dpMid.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = dpMid.Y
                    AddLineBP(dpMid, dpP1)

                    AddLineBP(FArmDepth, dpMid)

                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

            End Select

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(eLayerNames.FacingFrontLayer, colFacingFront, True)
            End If

            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Facing Front"
            DrawText(dpP0, eLayerNames.FacingFrontLayer)

            ' The halter shares the sundress back facing.
            SundressSheathFacingBack()

        Catch ex As Exception

            ' Errors are reported with this method's name; the back routine called inside has no
            ' handler of its own, so its errors land here too.
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Unlike the NAN variant, this one computes its own arm depth, half a unit narrower than the
    ''' chest, and sets HemAllowance before drawing.
    ''' </summary>
    Friend Sub HalterSheathFacingFront()

        'This draws the front facing per the halter shell
        'Was modification from STRINPUT form
        Try

            gActiveCAD.SetLayer(-1, eLayerNames.FacingFrontLayer)
            gActiveCAD.SetColor(-1, colFacingFront)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -(FChest - 0.5)
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            HemAllowance = udtSetting.SeamAll


            Select Case udtStyle.UClosure

                Case eZClosure.ClosureNone, eZClosure.Elastic
                    'used for necklines that do not need a front placket 
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth

                Case Else
                    FrontFinLength = -udtSetting.FinLength

            End Select
            DrawNecklineFront(FrontFinLength, HemAllowance, eLayerNames.FacingFrontLayer, colFacingFront)

            gActiveCAD.SetLayer(-1, eLayerNames.FacingFrontLayer)
            gActiveCAD.SetColor(-1, colFacingFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)

            ' The armhole arc bends through a point 0.25 toward centre front and 0.1 above arm
            ' depth, ending at the shortened shoulder point.
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            AddArcBP(FArmDepth, dpP1, ShoulderPt)
            Dim dpMid As Point2d

            dpMid.X = FArmDepth.X
            dpMid.Y = FArmDepth.Y - udtSetting.FacingWidth
            If udtMeas.Cf - udtSetting.FNeckDepth < dpMid.Y Then
                dpMid.Y = FArmDepth.Y - udtSetting.FacingWidth - (udtSetting.FNeckDepth / 2)
            End If

            Select Case udtStyle.UClosure

                Case eZClosure.ClosureNone, eZClosure.Elastic

                    AddLineBP(FArmDepth, dpMid)
                    dpP1.X = 0.0#
                    dpP1.Y = dpMid.Y
                    AddLineBP(dpMid, dpP1)


                Case Else
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = dpMid.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = dpMid.Y
                    AddLineBP(dpMid, dpP1)

                    AddLineBP(FArmDepth, dpMid)

                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

            End Select

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(eLayerNames.FacingFrontLayer, colFacingFront, True)
            End If

            ' The label sits 2 units right of the shortened shoulder and 2 above Depth.
            dpP0.X = ShoulderPt.X + 2.0#
            dpP0.Y = Depth + 2.0#
            gsPieceName = "Facing Front"
            DrawText(dpP0, eLayerNames.FacingFrontLayer)

            SundressSheathFacingBack()

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub
    Friend Sub TieTopFacingFront()
        'This facing is for the tie top
        'It is for a front that has no neckline elements, so the armdrop is lowered 2"
        Try

            'This facing is for a front closure
            gActiveCAD.SetLayer(-1, eLayerNames.FacingFrontLayer)
            gActiveCAD.SetColor(-1, colFacingFront)

            ' FrontFinLength from GetSkirtFinLength is replaced by the closure choice below; the
            ' side fin lengths are passed as literal zeros.
            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            CalcNeckline()
            CalcNeckShoulderPoints()
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            'Add front facing; assume no center front seam
            Depth = udtMeas.Cb * 0.44
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ' ArmscyeTop is halfway between shoulder height and arm depth, shifted by FChestLevel
            ' and lowered by Armdrop; e.g. shoulder Y 16 and arm depth 6 give 11, then +0.5 level
            ' -1 drop gives 10.5, putting the centre-front top at 8.5.
            ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            CfNeckPt.X = 0.0#
            CfNeckPt.Y = ArmscyeTop.Y - 2.0#

            Select Case udtStyle.UClosure

                Case eZClosure.ClosureNone, eZClosure.Elastic
                    'used for necklines that do not need a front placket 
                    FrontFinLength = FArmDepth.Y - udtSetting.FacingWidth

                Case Else
                    FrontFinLength = -udtSetting.FinLength

            End Select

            GetExtensions(FExtension, BExtension)
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, udtSetting.SeamAll, eLayerNames.FacingFrontLayer, colFacingFront)

            'Draw the armhole 
            dpP1.X = -0.25
            ' The neckline arc bows a quarter unit in from centre front and ends 2 units toward
            ' centre front from ArmscyeTop, the inner edge of the extension drawn next.
            dpP1.Y = CfNeckPt.Y
            dpP2.X = ArmscyeTop.X + 2.0#
            dpP2.Y = ArmscyeTop.Y
            AddArcBP(CfNeckPt, dpP1, dpP2)

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            ' Two verticals 2 units apart rise 10 units from armhole-top level and are joined at
            ' the top, forming a 2 by 10 extension above the armhole.
            dpP0.X = ArmscyeTop.X + 2.0#
            dpP0.Y = ArmscyeTop.Y
            dpP1.X = ArmscyeTop.X + 2.0#
            dpP1.Y = ArmscyeTop.Y + 10.0#
            AddLineBP(dpP0, dpP1)


            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10.0#
            AddLineBP(ArmscyeTop, dpP1)

            dpP0.X = ArmscyeTop.X + 2.0#
            dpP0.Y = ArmscyeTop.Y + 10.0#
            dpP1.X = ArmscyeTop.X
            dpP1.Y = ArmscyeTop.Y + 10.0#
            AddLineBP(dpP0, dpP1)

            'Draw the side seam/waist area
            Select Case udtStyle.HemlineSweep

                ' Only SwapeBack with no waist fit drops the side straight down; every other case
                ' moves FacingWidth along the arm-depth to side-waist line from GetFrontSideWaist.
                Case eHemlineSweep.SwapeBack

                    If udtStyle.WaistFit = eWaistFit.NoFit Then
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y - udtSetting.FacingWidth
                    Else
                        Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)
                    End If

                Case Else

                    Locate(FArmDepth, FSideWaist, udtSetting.FacingWidth, FSideWaist)

            End Select

            AddLineBP(FArmDepth, FSideWaist)

            Select Case udtStyle.UClosure

                Case eZClosure.ClosureNone, eZClosure.Elastic
                    'continue facing to back
                    dpP1.X = 0.0#
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)

                Case Else
                    'add facing finline
                    dpP0.X = -udtSetting.FacingWidth
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP1)

                    dpP0.X = 0.0#
                    dpP0.Y = FrontFinLength
                    dpP1.X = -udtSetting.FacingWidth
                    dpP1.Y = FrontFinLength
                    AddLineBP(dpP0, dpP1)

            End Select

            'Add label
            dpP0.X = -2.0#
            dpP0.Y = Depth
            gsPieceName = "Facing Front"
            DrawText(dpP0, eLayerNames.FacingFrontLayer)

            If udtSetting.SeamAll > 0.0# Then
                AddSeams(eLayerNames.FacingFrontLayer, colFacingFront, True)
            End If

            ' The back is drawn after the front's seams, so AddSeams on the front layer runs
            ' before any back geometry exists.
            TieTopFacingBack()

        Catch ex As Exception

            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub
    Friend Sub TieTopFacingBack()
        'This draws the back facing if needed
        gActiveCAD.SetLayer(-1, eLayerNames.FacingBackLayer) 'Set layer
        gActiveCAD.SetColor(-1, colFacingBack) 'Set color
        ' giBBodySide is reset to 0 before the shared measurement getters run.
        giBBodySide = 0
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cb * 0.44

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        'Assume the dart is combined in back shoulder 
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0.0#

        'changed back 3/20/2021 
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = gdpFArmDepth.Y
        If udtStyle.WaistFit = eWaistFit.NoFit Then
            BSideWaist.X = BArmDepth.X
        Else
            BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        End If
        BSideWaist.Y = 0.0#

        'Add back facing: assume no center back seam

        Dim dpMid As Point2d

        'Calculate the shoulder tip
        Dim BShldPt As Point2d

        BShldPt.X = gdpBShldPt.X
        BShldPt.Y = gdpBShldPt.Y

        ' Mirrors the front armhole top but moves away from the shoulder by BChestWidth in the
        ' opposite X direction and applies no Armdrop.
        ArmscyeTop.X = BShldPt.X - 0.375 + udtSetting.BChestWidth
        ArmscyeTop.Y = BShldPt.Y - ((BShldPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        dpMid.X = -gdBodyWidth
        dpMid.Y = ArmscyeTop.Y - 2.0#

        Dim dFinLength As Double

        Select Case udtStyle.BClosure

            Case eZClosure.Back_Lace

                BackFinLength = -udtSetting.FinLength
                dFinLength = BackFinLength

            ' Here BackFinLength becomes a length down from dpMid and dFinLength the matching Y;
            ' e.g. dpMid.Y 12, arm depth 6, FacingWidth 2 give BackFinLength 8 and dFinLength 4.
            Case Else
                BackFinLength = dpMid.Y - (BArmDepth.Y - udtSetting.FacingWidth)
                dFinLength = dpMid.Y - BackFinLength

        End Select

        HemAllowance = udtSetting.SeamAll
        GetExtensions(FExtension, BExtension)

        DrawAlternateCenterBack(dpMid, dFinLength, HemAllowance, BExtension, eLayerNames.FacingBackLayer, colFacingBack)

        gActiveCAD.SetLayer(-1, eLayerNames.FacingBackLayer) 'Set layer
        gActiveCAD.SetColor(-1, colFacingBack) 'Set color

        'Draw the armhole 
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = dpMid.Y
        ' The back extension sits 2 units from ArmscyeTop toward centre back (more negative X),
        ' mirroring the front.
        dpP2.X = ArmscyeTop.X - 2.0#
        dpP2.Y = ArmscyeTop.Y
        AddArcBP(dpMid, dpP1, dpP2)

        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        dpP0.X = ArmscyeTop.X - 2.0#
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = ArmscyeTop.X - 2.0#
        dpP1.Y = ArmscyeTop.Y + 10.0#
        AddLineBP(dpP0, dpP1)


        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10.0#
        AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X - 2.0#
        dpP0.Y = ArmscyeTop.Y + 10.0#
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y + 10.0#
        AddLineBP(dpP0, dpP1)

        'Draw the side seam/waist area
        'Add the seam/hem on the side if applicable
        ' whichever seam/hem width is larger 
        Select Case udtStyle.WaistFit

            ' Semi moves the side bottom FacingWidth along the side seam; NoFit drops it straight
            ' down; other fits keep the Y 0 side waist set above.
            Case eWaistFit.Semi

                'Add the width to side seam
                Locate(BArmDepth, BSideWaist, udtSetting.FacingWidth, BSideWaist)

                ' For ClosureNone or Back_Split the side bottom is reset to dpMid.Y -
                ' BackFinLength, which in the non-lace case equals arm depth minus FacingWidth.
                If udtStyle.BClosure = eZClosure.ClosureNone Or udtStyle.BClosure = eZClosure.Back_Split Then
                    'Draw the hemline
                    BSideWaist.Y = dpMid.Y - BackFinLength
                End If

            Case eWaistFit.NoFit

                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y - udtSetting.FacingWidth

                If udtStyle.BClosure = eZClosure.ClosureNone Or udtStyle.BClosure = eZClosure.Back_Split Then
                    'Draw the hemline
                    BSideWaist.Y = dpMid.Y - BackFinLength
                End If

        End Select

        AddLineBP(BArmDepth, BSideWaist)

        Select Case udtStyle.BClosure

            Case eZClosure.Back_Lace

                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(BSideWaist, dpP1)

                dpP0.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BSideWaist.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth - udtSetting.FacingWidth)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)

            ' Non-lace closures close the piece with one horizontal from centre back to the side
            ' bottom.
            Case Else

                dpP0.X = -gdBodyWidth
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, BSideWaist)

        End Select

        ' The label sits 3 units in from centre back at arm-depth height.
        dpP0.X = -(gdBodyWidth - 3.0#)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Facing Back"
        DrawText(dpP0, eLayerNames.FacingBackLayer)

        If udtSetting.SeamAll > 0.0# Then
            AddSeams(eLayerNames.FacingBackLayer, colFacingBack, True)
        End If

        ' Unlike SundressSheathFacingBack, this shift starts from X = -4 and the result is not
        ' stored in gdBackXOffset.
        dpP0.X = -4.0#
        dpP0.Y = 0.0#
        SeparatePieces(eLayerNames.FacingBackLayer, dpP0)

    End Sub
End Module
