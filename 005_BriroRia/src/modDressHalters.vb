' Drafts the pattern pieces for an empire-waist halter dress by plotting lines, arcs, notches,
' labels and seam allowances through the gActiveCAD drawing layer. Each of the two front routines
' (plain or armscye-princess) draws the front on layer 100 (the princess version also draws a side
' front on layer 102), then picks the back routine from udtStyle.BDarts. The back routines draw on
' layers 104 and 105 and reuse values the front leaves behind: the module's HemAllowance and the
' global gdFSideseamLength. A front routine must therefore run before either back routine. The
' module-level points are shared scratch state that each routine overwrites as it goes.
Option Strict Off
Option Explicit On

Imports System.Math
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports BriroRia.modLIBGlobals
Imports BriroRia.modAncillaryBallGownMethods
Imports BriroRia.modStructures
Imports BriroRia.modSettingsAndTables

Module modDressHalters
    ''' <summary>
    ''' Center back top corner; its X is always -gdBodyWidth, so the back is drafted leftward from
    ''' that line.
    ''' </summary>
    Private CbNeckPt As Point2d
    Private BackFinLength As Double
    Private BArmDepth As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private BExtension As Double
    ''' <summary>
    ''' Receives the status output of FindArcInt; nothing in this module reads it afterwards.
    ''' </summary>
    Private lReturnVal As Long

    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
    ''' <summary>
    ''' dpP0 and dpP1 are reused as scratch points for arc midpoints, label positions, grainline
    ''' ends and piece offsets, so their values only hold until the next assignment.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private BChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    Private FHip As Double
    Private BHip As Double
    Private FArmDepth As Point2d
    Private NewShoulder As Point2d

    Private BWaist As Double
    ''' <summary>
    ''' Set only by the two front routines and read by the back routines, which have no assignment
    ''' of their own.
    ''' </summary>
    Private HemAllowance As Double

    Friend Sub DressHalterFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            HemAllowance = udtSetting.SeamAll

            ' Arm depth is 44% of the Cb measurement taken down from Cf. For example Cb 16, Cf 14
            ' and Armdrop 1 give Depth 7.04 and FArmDepth.Y 5.96.
            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            'calculate empire at end
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            'draw neckline
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            'get points needed for construction
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The armscye top sits halfway between shoulder height and arm depth, shifted by
            ' FChestLevel and lowered by Armdrop. For example a shoulder Y of 16 and an arm depth
            ' Y of 6 give 11; with level 0.5 and drop 1 the result is 10.5.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25


            'draw shoulder
            Locate(gdpFNeckPt, gdpFShldPt, 1.5, NewShoulder)
            AddLineBP(gdpFNeckPt, NewShoulder)

            'locate center of Armdepth-FSideWaist line
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1

            AddArcBP(FArmDepth, dpP1, NewShoulder)

            ' Stored globally so the back routines can make their side seam exactly this length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FArmDepth, FSideWaist)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            EmpireFrontWaistline()

            'mark the front piece with its name
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Seams are added before the belt and before the back is drafted, so they apply only
            ' to what layer 100 holds at this point.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            If udtStyle.ULength = 2 Or udtStyle.BeltedFront = True Then
                BeltFront()
            End If

            ' Either back routine depends on HemAllowance and gdFSideseamLength, both of which
            ' were set above.
            Select Case udtStyle.BDarts
                Case 1
                    'draw princess style
                    DressHalterArmscyePrincessBack()
                Case Else
                    'draw backside without lift , and basic empire dress halter style
                    DressHalterBack()
            End Select


        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try
    End Sub

    Friend Sub DressHalterBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44

        ' The back chest line is measured from center back (X = -gdBodyWidth) less half a unit.
        ' For example body width 20 and BChest 9 give X = -11.5, which is 8.5 in from center back.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'lower the side waist to set blousing
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing


        ' BArmDepth is moved along the side-waist-to-armpit line until the back side seam equals
        ' the front one, so the two seams match when sewn. This is why the front must be drafted
        ' first.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        CbNeckPt.X = -gdBodyWidth
        ' The top of center back is set 2 units below the matched arm depth.
        CbNeckPt.Y = BArmDepth.Y - 2

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' A zero center opening is passed, so only the back extension returned by GetExtensions is
        ' used.
        Dim lCenterOpening As Double = 0

        GetExtensions(lCenterOpening, BExtension)
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CbNeckPt.Y

        ' A single arc from the center back top to the armpit forms the whole upper back edge.
        AddArcBP(CbNeckPt, dpP1, BArmDepth)

        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        AddLineBP(BArmDepth, BSideWaist)

        EmpireBackWaistline()

        If udtStyle.ULength = 2 Or udtStyle.BeltedBack = True Then
            BeltBack()
        End If


        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        'mark the back piece with its name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        ' The back piece is moved by the offset GetSeparatePiecesBackOffset returns, and that X is
        ' kept globally in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub DressHalterArmscyePrincessFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'calculate the empire dress/ skirt length
            GetDressWaistLength(FrontFinLength, BackFinLength)

            HemAllowance = udtSetting.SeamAll

            'get all needed measurements
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'get all needed points
            GetFrontDartPoint(FUDartPoint, dpP0)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop


            'get points needed for construction
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75


            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25


            ' The full neck-to-shoulder length is kept globally before the shoulder is cut down to
            ' the strap width below.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'drop princess/ armscye darts at depth during construction

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The dart position is half the shoulder length plus ShoulderDartPos. For example a
            ' 5-unit shoulder and 0.25 give 2.75 from the neck point. In this routine
            ' ShoulderRight is used only to place the Front label.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each LinePt call is given a point's own distance from FUDartPoint as its length and
            ' 0 as its angle, and the result is written back into ArmscyeBottom, LArmMid or
            ' FArmDepth.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LinePt(FUDartPoint, ArmscyeTop, LegLength, 0, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LinePt(FUDartPoint, LArmMid, LegLength, 0, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            LinePt(FUDartPoint, FArmDepth, LegLength, 0, FArmDepth)

            ' The dart calculation uses FArmDepth as repositioned by the LinePt call just above,
            ' not the raw chest point.
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            'lower the side waist to set blousing
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            ' The empire dart ends are copied here because the later markings and the side-front
            ' waist arc need them.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            'calculate empire at end
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            'draw neckline
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            'draw shoulder
            Locate(NeckPt, ShoulderPt, 1.5, NewShoulder)
            AddLineBP(NeckPt, NewShoulder)


            'locate center of Armdepth-FSideWaist line
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15

            ' The princess seam line FUDartPoint-ArmscyeTop and the armhole arc points are passed
            ' to FindArcInt, and its output replaces ArmscyeTop. The negative distance on the next
            ' line then moves ArmscyeTop 1 unit away from FUDartPoint.
            FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, NewShoulder, ArmscyeTop, P0, lReturnVal)
            Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)
            ' ArmscyeBottom is placed at the same distance from FUDartPoint as ArmscyeTop, so both
            ' sides of the princess seam have equal length.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

            AddLineBP(ArmscyeTop, FUDartPoint)

            dpP1.X = NewShoulder.X - 0.125
            dpP1.Y = NewShoulder.Y - 0.75
            AddArcBP(NewShoulder, dpP1, ArmscyeTop)

            ' Notches sit 2 units from the dart point along the front's seam edges. The side front
            ' gets matching ones along its own edges so the pieces align when sewn.
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Locate(FUDartPoint, WaistRightDart, 2, P1)
            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            'move to the side front layer
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15

            AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(ArmscyeBottom, P0)
            ' The side front's lower seam edge curves from the armscye-side notch through a point
            ' 1.75 along to the waist-side notch at 2.
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'draw grainline
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FSideWaist.Y + 1
            DrawGrainline(dpP0, dpP1)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            EmpirePrincessFrontWaistline()

            'mark the front piece with its name
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"

            DrawText(dpP0, 102)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)


            If udtStyle.ULength = 2 Or udtStyle.BeltedFront = True Then
                BeltFront()
            End If

            ' Only the side front layer 102 is moved apart; the center front stays where it was
            ' drafted.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

            Select Case udtStyle.BDarts
                Case 1
                    'draw princess style
                    DressHalterArmscyePrincessBack()
                Case Else
                    'draw backside without lift , and basic empire dress halter style
                    DressHalterBack()
            End Select


        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try

    End Sub

    Friend Sub DressHalterArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        Depth = udtMeas.Cb * 0.44

        ' The princess back uses BChest without the half-unit reduction the plain back applies.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        'lower the side waist to set blousing
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        ' The back side seam is matched to gdFSideseamLength from the front draft. Here it is
        ' measured from the side waist after blousing lowers it.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        CbNeckPt.X = -gdBodyWidth
        ' Center back top is level with the upper dart point, and the line drawn from that dart
        ' point to it forms the top edge of the center back.
        CbNeckPt.Y = BUDartPoint.Y

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        Dim lCenterOpening As Double = 0

        GetExtensions(lCenterOpening, BExtension)
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        AddLineBP(BUDartPoint, CbNeckPt)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        dpP1.X = BUDartPoint.X + 0.25
        dpP1.Y = BUDartPoint.Y


        ' The side back armhole is a single arc from the armpit to the upper dart point, drawn on
        ' layer 105.
        AddArcBP(BArmDepth, dpP1, BUDartPoint)
        AddLineBP(BArmDepth, BSideWaist)

        'draw grainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BSideWaist.Y + 1


        DrawGrainline(dpP0, dpP1)

        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        EmpirePrincessBackWaistline()

        'mark the back piece with its name
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 6
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        'mark the back piece with it's name
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y - 4
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' The side back is moved to the base offset, and the center back is placed a further 3
        ' units left. Both X values are kept globally for later use.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        ' Unlike the plain back, the belt is added here after the pieces have been separated and
        ' seamed.
        If udtStyle.ULength = 2 Or udtStyle.BeltedBack = True Then
            BeltBack()
        End If

    End Sub

End Module
