#Region " Option Statements "

Option Strict Off
Option Explicit On

Imports CADLibrary.modLIBGlobals
Imports CADLibrary.modGeneralDeclarations
Imports CADLibrary.modPatternPieceNames
Imports CADLibrary.modNecklines
Imports CADLibrary.modMarkingConstants
Imports CADLibrary.modMarkings
Imports CADLibrary.modGarmentType
Imports CADLibrary.modSheathHemlineShapes
Imports CADLibrary.modCalculations
Imports CADLibrary.modArmholeCalculations
Imports CADLibrary.modSheathSkirtConstants
Imports CADLibrary.modStylesNotches
Imports CADLibrary.modSetupDisplayConstants
Imports CADLibrary.modDartCalculations
Imports CADLibrary.modStructures
Imports CADLibrary.modDataBaseFunctions
Imports CADLibrary.modFunctionCalls
Imports CADLibrary.modSheathWaistDarts
Imports CADLibrary.modLayerConstants
Imports CADLibrary.modSheathSkirts
Imports CADLibrary.modText
Imports CADLibrary.modSheathNecklines
Imports CADLibrary.modErrorCodes

#End Region

Module modSheathsStrapped

#Region " Declarations "

    ''' <summary>
    ''' Every routine below shares these fields and overwrites them as it runs. P0, P1, P2, dpP0,
    ''' dpP1 and LegLength are reused as scratch several times within one routine, so read each one
    ''' only right after it is set.
    ''' </summary>
    Private FLDartPoint As CADLibrary.modStructures.Point2d
    Private FUDartPoint As CADLibrary.modStructures.Point2d
    Private BLDartPoint As CADLibrary.modStructures.Point2d
    Private BackFinLength As Double
    Private BArmDepth As CADLibrary.modStructures.Point2d
    Private BUDartPoint As CADLibrary.modStructures.Point2d
    Private DartPt As CADLibrary.modStructures.Point2d
    Private FArmDepth As CADLibrary.modStructures.Point2d
    Private ArmscyeTop As CADLibrary.modStructures.Point2d
    Private ArmscyeBottom As CADLibrary.modStructures.Point2d
    Private ShoulderRight As CADLibrary.modStructures.Point2d
    Private NeckPt As CADLibrary.modStructures.Point2d
    Private ShoulderPt As CADLibrary.modStructures.Point2d
    Private LArmMid As CADLibrary.modStructures.Point2d
    Private UarmMid As CADLibrary.modStructures.Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As CADLibrary.modStructures.Point2d
    Private SideDartPt As CADLibrary.modStructures.Point2d
    Private SideTop As CADLibrary.modStructures.Point2d
    Private SideBottom As CADLibrary.modStructures.Point2d
    Private WaistLeftDart As CADLibrary.modStructures.Point2d
    Private WaistRightDart As CADLibrary.modStructures.Point2d
    Private BChest As Double
    Private BSideWaist As CADLibrary.modStructures.Point2d
    Private dpP0 As CADLibrary.modStructures.Point2d
    Private dpP1 As CADLibrary.modStructures.Point2d
    Private FChest As Double
    Private Depth As Double
    Private FWaist As Double
    Private FSideWaist As CADLibrary.modStructures.Point2d
    Private LegLength As Double
    Private P0 As CADLibrary.modStructures.Point2d
    Private P1 As CADLibrary.modStructures.Point2d
    Private P2 As CADLibrary.modStructures.Point2d
    Private FrontFinLength As Double
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private SideBottomLength As Double
    Private SideTopLength As Double
    Private BustAdj As Double
    Private BWaist As Double
    Private HemAllowance As Double
    Private BWDart As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double

#End Region

#Region " Strapped Sheath Front "

    ''' <summary>
    ''' Drafts the strapped front on layer 100. udtStyle.FDarts chooses the side bust dart, then
    ''' come waist darts, skirt, seams and label. Errors are caught and reported with this method's
    ''' name, and anything already drawn stays drawn.
    ''' </summary>
    Friend Sub StrappedSheathFront()

        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' modify front bitmap using bust measurement 05/17/2011
            BustCupAdjustment(BustAdj)

            ' Get girth lines from the form
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            '' get a point locating the side bust dart
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' This front keeps the bust dart at the side and rotates nothing, so the neckline
            ' gets no dart angle.
            SideDartAngle = 0

            'Modify the front depth point by adding in the bust cup adjustment
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' point half way between armscye top and beneck
            Depth = udtMeas.Cb / 2
            ' draw the neck
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' The active layer and colour are set again after the neckline call, so everything
            ' drawn next lands on layer 100 in the front colour.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' locate neck point NeckPt as beginning of shoulder
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' locate shoulder point
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' locate a midpoint UarmMid on the shoulder line used when drawing armscye
            UarmMid.X = ShoulderPt.X + 1 / 8
            ' UarmMid is 1/8 right of and 3/4 below the shoulder point. ArmscyeTop.X adds another
            ' 1/4 and subtracts FChestWidth, so a shoulder at X 5 gives 5.375 minus FChestWidth.
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            ' locate top of the armscye ArmScyeTop upper armscye point
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ' FArmDepth.Y already includes twice BustAdj from above. So ArmscyeTop sits halfway
            ' between the shoulder and the raised arm depth, shifted by FChestLevel. With shoulder
            ' Y 10, arm depth Y 6 and level 0, this gives 8.
            ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' locate a midpoint on the front arm PoLArmMid used when drawing armscye
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            DrawBustPt()

            '11-23-2019.  Need to move the previously raised UarmMid to avoid putting the dart in the wrong wrong place
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 3 / 4


            ' The strapped top of the armhole is a straight line to gdpFArmscyeInt, followed by a
            ' horizontal strap edge StrapWidth to the right.
            AddLineBP(ArmscyeTop, gdpFArmscyeInt)

            ' compute the length from the shoulder to the arm scye
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            ' set the intersection to the next point
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y

            ' connect the arm scye intersection point to the next point
            AddLineBP(gdpFArmscyeInt, dpP0)

            'add small arc to create a dart exit point
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            ' compute the length of the arm scye from top to arm depth
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            ' FDarts 1 draws the dart legs with DrawDartLeg and trues the dart end, 2 draws plain
            ' lines, and any other value leaves no side dart, so the seam runs straight from
            ' FArmDepth. In every case gdFSideseamLength covers only the seam, not the dart legs.
            Select Case udtStyle.FDarts
                Case 1 ' back at sidebottom
                    ' WaistFit 3 puts the side waist directly below the lower dart leg, so the
                    ' seam below the dart is vertical.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(FArmDepth, SideTop) ' from armdepth to side top
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)


                    DrawDartLeg(SideDartPt, SideTop)
                    DrawDartLeg(SideDartPt, SideBottom)
                    TrueSideDartEnd(SideDartCenter, SideDartPt, SideTop, SideBottom)
                    AddLineBP(SideBottom, FSideWaist)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    ' For example, 2.5 above the dart plus 5.5 below gives a side seam length of
                    ' 8.
                    gdFSideseamLength = SideTopLength + SideBottomLength

                Case 2 ' straight down
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = SideBottom.X
                    AddLineBP(FArmDepth, SideTop) ' from armdepth to side top
                    SideTopLength = LINELENGTH(FArmDepth, SideTop)


                    AddLineBP(SideDartPt, SideTop)
                    AddLineBP(SideDartPt, SideBottom)
                    AddLineBP(SideBottom, FSideWaist)
                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                    gdFSideseamLength = SideTopLength + SideBottomLength

                Case Else ' no darts on front
                    ' With no dart, WaistFit 3 puts the side waist directly below FArmDepth.
                    If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            ' add waist darst to front torso pattern piece
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' add shealth skirt to front torso pattern piece
            ' 1 -- skirt
            ' 2 -- drop
            ' 4 -- short walking skirt
            ' 5 -- sarong skirt
            ' 6 -- undefinded skirt
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            ' add seams to pattern piece if seaming is all around
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As System.Exception

            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)

        End Try

    End Sub

#End Region

#Region " Strapped Sheath Front Darts "

    ''' <summary>
    ''' Front with the side bust dart moved into the armhole. The lower armhole is rotated about
    ''' FUDartPoint by SideDartAngle. The gap between ArmscyeTop and its rotated copy ArmscyeBottom
    ''' becomes the dart.
    ''' </summary>
    Friend Sub StrappedSheathFrontDarts()

        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' modify front bitmap using bust measurement 05/17/2011
            BustCupAdjustment(BustAdj)

            ' Get girth lines from the form
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            '' get a point locating the side bust dart
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            ' This needs SideTop and SideBottom from the call above, so it must follow
            ' CalcSheathSideBustDart. The angle feeds both the neckline and the rotations below.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Modify the front depth point by adding in the bust cup adjustment
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            ' point half way between armscye top and beneck
            Depth = udtMeas.Cb / 2
            ' draw the neck
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' Same layer reset as in the plain front.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' locate neck point NeckPt as beginning of shoulder
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' locate shoulder point
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' locate a midpoint UarmMid on the shoulder line used when drawing armscye
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            ' locate top of the armscye ArmScyeTop upper armscye point
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' locate a midpoint on the front arm PoLArmMid used when drawing armscye
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)

            ' The shoulder dart position is measured from NeckPt as half the shoulder length plus
            ' ShoulderDartPos. A 5 inch shoulder with ShoulderDartPos 0.25 puts ShoulderRight 2.75
            ' in from the neck.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos

            ' locate a midpoint on the front arm PoShoulderRight used when computing shoulder seam
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            ' Each length is measured from the point before it is rotated, and LinePt keeps that
            ' distance from FUDartPoint while turning by SideDartAngle. LArmMid and FArmDepth are
            ' overwritten in place, so LegLength must be taken before each call.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)

            ' use legth and side diarts angle to find armscye intersection point, PoArscyeBottom
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)

            ' use legth and side diarts angle to find side mid armscye point, LArmMid
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)

            ' use legth and side diarts angle to find armscye bottom point, PoArmDepth
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            DrawBustPt()

            '11-23-2019.  Need to move the previously raised UarmMid to avoid putting the dart in the wrong wrong place
            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 3 / 4


            AddLineBP(ArmscyeTop, gdpFArmscyeInt)

            ' compute the length from the shoulder to the arm scye
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            ' set the intersection to the next point
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y

            ' connect the arm scye intersection point to the next point
            AddLineBP(gdpFArmscyeInt, dpP0)

            'add small arc to create a dart exit point
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)

            ' compute the length of the arm scye from top to arm depth
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            ' The lower armhole starts at ArmscyeBottom, the rotated copy of ArmscyeTop, so the
            ' armhole opens around the dart. The total length adds the top and lower arc lengths.
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            ' check to see if arm scye needs a notch
            TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, FUDartPoint, DartPt)

            ' draw arms scye dart
            DrawDartLeg(ArmscyeTop, DartPt)
            ' Both legs run to DartPt, which TrueDartEnd sets, so TrueDartEnd must stay before
            ' these calls.
            DrawDartLeg(ArmscyeBottom, DartPt)

            ' draw side seam
            ' if using semi-fit sheath style, folk suggest to draw side seam straight down.  640
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            ' draw a line from the arm scye depth point to the side waist point
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' add waist darst to front torso pattern piece
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' add shealth skirt to front torso pattern piece
            ' 1 -- skirt
            ' 2 -- drop
            ' 4 -- short walking skirt
            ' 5 -- sarong skirt
            ' 6 -- undefinded skirt
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            ' add seams to pattern piece if seaming is all around
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' add text describing pattern piece contents
            dpP0.X = FArmDepth.X + 2 : dpP0.Y = FUDartPoint.Y : gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As System.Exception

            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)

        End Try

    End Sub

#End Region

#Region " Strapped Sheath Back "

    ''' <summary>
    ''' Drafts the plain back on layer 104. There is no Try block here, so any exception goes to the
    ''' caller. It reads gdFSideseamLength, which the front routines in this module set. The back
    ''' uses the current front's side seam only if a front routine has run first.
    ''' </summary>
    Friend Sub StrappedSheathBack()

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        ' Get girth lines from the form
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' get two point positions BSideWaist on the back torso which will be
        ' used to draw armscye, the waist, and hip lines
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' get side back waist darts width and their angle from back torso
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' point half way between armscye top and beneck
        Depth = udtMeas.Cb / 2

        ' set the arm scye x depth location to the back width less back chest measurement
        BArmDepth.X = -(gdBodyWidth - BChest)

        ' set the arm scye y depth location to the center of back depth
        BArmDepth.Y = Depth

        ' locate back arm depth point which is needed to start drawing armscye.
        ' the x locatio of back arm depth is non standard as back width must bias
        ' to the left.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' draw back neck
        StrappedBackNecklines(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' locate back shoulder line point right based on last back neck line
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        ' locate a mid poin on the shoulder line to be used in draiwng armscye
        UarmMid.X = ShoulderPt.X - (1 / 8)
        UarmMid.Y = ShoulderPt.Y - (3 / 4)

        ' locate top of the armscye  upper armscye point
        ArmscyeTop.X = UarmMid.X - (1 / 4) + udtSetting.BChestWidth
        ' The back is drafted at negative X, so the offsets mirror the front. UarmMid is 1/8 left
        ' of the shoulder and ArmscyeTop 1/4 further left before BChestWidth is added. BArmDepth.Y
        ' used here starts from Depth, half of udtMeas.Cb, before CalcBackArmDepth adjusts it.
        ' With Cb 16 that start is 8.
        ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        AddLineBP(gdpBArmscyeInt, ArmscyeTop)

        ' compute the length from the shoulder to the arm scye
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)

        ' Locate midpoint on the back arm
        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        ' The strap edge runs StrapWidth to the left, the mirror of the front.
        dpP0.Y = gdpBArmscyeInt.Y

        'draw a line to to the second armscye point
        AddLineBP(gdpBArmscyeInt, dpP0)

        ' set back width using armscye depth measurement
        BArmDepth.X = -(gdBodyWidth - BChest)

        ' set the second point for the arm scye
        dpP1.X = ArmscyeTop.X
        ' BArmDepth.X was set again just above, after CalcBackArmDepth, so the arc ends at
        ' -(gdBodyWidth - BChest) whatever X that call produced. Y keeps the value
        ' CalcBackArmDepth left.
        dpP1.Y = ArmscyeTop.Y - 1 / 4

        ' draw lower arm scye from top of arm scye to arm scye depth point
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)

        ' compute the length of the back arm scye
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        ' compute length of the back arm scye yop length plus bottom length
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        ' locate the side waist point of side seam
        ' if using semi-fit sheath style, folk suggest to draw side seam straight down.  640
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

        ' draw side seam from arm scye depth to side waist
        AddLineBP(BArmDepth, BSideWaist)

        ' add waist darst to front torso pattern piece
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' add shealth skirt to front torso pattern piece
        ' 1 -- skirt
        ' 2 -- drop
        ' 4 -- short walking skirt
        ' 5 -- sarong skirt
        ' 6 -- undefinded skirt
        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        ' add text describing pattern piece contents
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = BArmDepth.Y - 2 : gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' add seams to pattern piece if seaming is all around
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' move back to the far left
        GetSeparatePiecesBackOffset(dpP0)
        ' Seams are added before the move. The offset returned in dpP0 is kept in gdBackXOffset.
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

#End Region

#Region " Strapped Sheath Princess Armscye Front "

    ''' <summary>
    ''' Princess front: layer 100 gets the centre front panel and layer 102 the side front panel.
    ''' They meet along a seam from the armhole through FUDartPoint to the waist. The armhole dart
    ''' is rotated out the same way as in the armhole-dart front.
    ''' </summary>
    Friend Sub StrappedSheathArmscyePrincessFront()

        Try

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)

            ' modify front bitmap using bust measurement 05/17/2011
            BustCupAdjustment(BustAdj)

            ' Get girth lines from the form
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' get width of front dart width and angle from front torso
            FWDart = GetFrontDartWidth(FWaist, FHip)

            '' get a point locating the side bust dart
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The waist dart is centred under FUDartPoint on the waistline at Y 0. FWDart 1 puts
            ' WaistLeftDart 0.5 left of it and WaistRightDart 0.5 right of it.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Modify the front depth point by adding in the bust cup adjustment
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)

            'point half way between armscye top and beneck
            Depth = udtMeas.Cb / 2

            ' set right waist point for wainline dart
            WaistRightDart.X = FUDartPoint.X + FWDart / 2 : WaistRightDart.Y = 0

            ' set left waist point for wainline dart
            WaistLeftDart.X = FUDartPoint.X - FWDart / 2 : WaistLeftDart.Y = 0

            ' draw the neck
            StrappedFrontNecklines(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            ' Same layer reset as in the plain front.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' locate neck point NeckPt as beginning of shoulder
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' locate shoulder point
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' locate a midpoint UarmMid on the shoulder line used when drawing armscye
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4

            ' locate top of the armscye ArmScyeTop upper armscye point
            ArmscyeTop.X = UarmMid.X + 1 / 4 - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' locate a midpoint on the front arm PoLArmMid used when drawing armscye
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 1 / 4

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos

            ' locate a midpoint on the front arm PoShoulderRight used when computing shoulder seam
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)

            ' use legth and side diarts angle to find armscye intersection point, PoArscyeBottom
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)

            LegLength = LINELENGTH(FUDartPoint, LArmMid)

            ' use legth and side diarts angle to find side mid armscye point, LArmMid
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            LegLength = LINELENGTH(FUDartPoint, FArmDepth)

            ' use legth and side diarts angle to find armscye bottom point, PoArmDepth
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            UarmMid.X = gdpFShldPt.X + 1 / 8
            UarmMid.Y = gdpFShldPt.Y - 3 / 4

            AddLineBP(ArmscyeTop, gdpFArmscyeInt)

            ' compute the length from the shoulder to the arm scye
            gdFArmTop = LENGTHOFARC(gdpFShldPt, UarmMid, ArmscyeTop)

            ' set the intersection to the next point
            dpP0.X = gdpFArmscyeInt.X + udtSetting.StrapWidth
            dpP0.Y = gdpFArmscyeInt.Y

            ' connect the arm scye intersection point to the next point
            AddLineBP(gdpFArmscyeInt, dpP0)

            'to establish a principle seam point so that the pattern pieces can be pegged
            FilledRectangleMarking(ArmscyeTop)

            ' cannot use a pivotfrom armscyetop as it does not exist and at least one time it jumped to the front neck pont (0,0)
            ' add primary seam and metric reference pt pf from arms scye top to wiasline right side of dart
            AddLineBP(ArmscyeTop, FUDartPoint)

            ' cannot use a pivotfrom armscyetop as it does not exist and at least one time it jumped to the front neck pont (0,0)
            ' add primary seam and metric reference pt from at the right side of the dart to the the wiasline right side of dart
            AddLineBP(WaistRightDart, FUDartPoint)

            ' locate a notch on wasline at PoWaistLeft + .25
            dpP1.X = WaistRightDart.X + 1 / 4
            dpP1.Y = WaistRightDart.Y

            ' draw wainline notch
            DrawNotch(WaistRightDart, dpP1)

            ' lay out two construction points which will be used to draw
            ' side waist dart short seams.  the short seams are essential
            ' when describing the side dart legs.
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' P0 and P1 sit 2 in from FUDartPoint along the centre panel seam, toward ArmscyeTop
            ' and WaistRightDart, and are marked there. Both names are reused for the side panel
            ' below.
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            ' locate a filled sqare marking in P0,P1
            FilledRectangleMarking(P0) : FilledRectangleMarking(P1)

            ' From here on, lines go to the side front panel on layer 102: the lower armhole, the
            ' side seam and the side edge of the panel seam.
            gActiveCAD.SetLayer(-1, 102)
            ' The side panel's seam edge is drawn separately from the centre panel's. It runs from
            ' ArmscyeBottom to P0, curves through P2, which is 1.75 in along toward WaistLeftDart,
            ' to P1, then goes straight to WaistLeftDart.
            gActiveCAD.SetColor(-1, colUSFront)

            ' add primary seam
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)

            ' compute the length of the arm scye from top to arm depth
            gdFArmBot = LENGTHOFARC(ArmscyeBottom, LArmMid, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot

            ' draw side seam
            ' if using semi-fit sheath style, folk suggest to draw side seam straight down.  640
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            ' draw a line from the arm scye depth point to the side waist point
            AddLineBP(FArmDepth, FSideWaist)

            ' Locate lines to create a waistline sym dart on side piece
            ' locate the first side waist dart point P0 2 inches below regular dart point
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)

            ' locate the second side waist dart point P1 2 inches below wasit point PoWaistLeft
            Locate(FUDartPoint, WaistLeftDart, 2, P1)

            ' locate the reference point P2 length along waist equal to twice dart width from wasit point
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            ' locate a filled sqare marking in P0,P1
            FilledRectangleMarking(P0) : FilledRectangleMarking(P1)

            ' draw a line from the arm scye bottom point to P0 which is two inches below the
            ' reguloar dart point and two inches from the bust point on the armscye
            AddLineBP(ArmscyeBottom, P0)

            ' draw a line from first reference point P2 at the waistline
            AddLineBP(WaistLeftDart, P1)

            ' locate a notch on wasline at PoWaistLeft + .25
            dpP1.X = WaistLeftDart.X - 1 / 4
            ' The notch sits 1/4 left of WaistLeftDart, mirroring the notch 1/4 right of
            ' WaistRightDart on the centre panel.
            dpP1.Y = WaistLeftDart.Y

            ' draw wainline notch
            DrawNotch(WaistLeftDart, dpP1)

            ' add an arc to create the leg of the dart from P0 to P1 with p2 being the locater of the arc.
            AddArcBP(P0, P2, P1)

            ' locate a filled sqare marking in P0,P1
            FilledRectangleMarking(P0) : FilledRectangleMarking(P1)

            ' compute the length from the arm scye depth to the side waist
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Locate points to draw grainline.
            dpP0.X = FArmDepth.X + 3 : dpP0.Y = FArmDepth.Y
            ' The grainline runs 3 in inside FArmDepth, from arm depth level to 3 past
            ' FrontFinLength.
            dpP1.X = FArmDepth.X + 3 : dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)

            ' add waist darst to front torso pattern piece from sheath waiste dart library
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            ' add shealth skirt to front torso pattern piece from sheath skirt library
            ' 1 -- skirt
            ' 2 -- drop
            ' 4 -- short walking skirt
            ' 5 -- sarong skirt
            ' 6 -- undefinded skirt
            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            ' add text describing pattern piece contents
            dpP0.X = FUDartPoint.X + 1 / 2 : dpP0.Y = FUDartPoint.Y : gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' add text describing pattern piece contents
            dpP0.X = FArmDepth.X + 4 : dpP0.Y = FArmDepth.Y - 1 : gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            ' add seams to pattern piece if seaming is all around
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' Seams go on each panel's own layer and are added before layer 102 is moved.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' move back to the far left
            GetSeparatePiecesFrontOffset(dpP0)
            ' Only the side front layer 102 is moved, and the centre front on layer 100 stays
            ' where it was drafted. dpP0 now holds the offset, not a label position.
            SeparatePieces(102, dpP0)


        Catch ex As System.Exception

            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)

        End Try

    End Sub

#End Region

#Region " Strapped Sheath Princess Armscye Back "

    ''' <summary>
    ''' Drafts the princess back: layer 104 gets the centre back panel and layer 105 the side back
    ''' panel. There is no Try block here, so exceptions go to the caller. Like the plain back, it
    ''' reads gdFSideseamLength as the front routines last left it.
    ''' </summary>
    Friend Sub StrappedSheathArmscyePrincessBack()

        ' get length of adjusted hemlines from modStructures
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        ' Unlike the plain back, this routine needs the back dart point, which anchors both panel
        ' seams.
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' get max girth locations for both back and front
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' get two point positions B sidewaist on the back torso which will be
        ' used to draw armscye, the waist, and hip lines
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' point half way between armscye top and beneck
        Depth = udtMeas.Cb / 2

        ' get side back waist darts width and their angle from back torso
        BWDart = GetBackDartWidth(BWaist, BHip)

        ' set the arm scye x depth location to the back width less back chest measurement
        BArmDepth.X = -(gdBodyWidth - BChest)

        ' set the arm scye y depth location to the center of back depth
        BArmDepth.Y = Depth

        ' set left waist point for wainline dart
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        ' The back waist dart straddles BUDartPoint on the waistline at Y 0. BWDart 1.5 puts the
        ' dart edges 0.75 on each side.
        WaistLeftDart.Y = 0

        ' set right waist point for wainline dart
        WaistRightDart.X = BUDartPoint.X + BWDart / 2
        WaistRightDart.Y = 0

        ' locate back arm depth point which is needed to start drawing armscye.
        ' the x location of back arm depth is non standard as back width must bias
        ' to the left.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' the x and y location of back arm depth is non standard as back width must bias
        ' to the left and down. 12/1/2012
        BArmDepth.X = -(gdBodyWidth - (BChest + 1 / 4))

        ' draw back neck
        StrappedBackNecklines(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' locate back shoulder line point right based on last back neck line
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y

        ' locate a mid point on the shoulder line to be used in drawing armscye
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4

        ' locate top of the armscye  upper armscye point
        ArmscyeTop.X = UarmMid.X - 1 / 4 + udtSetting.BChestWidth
        ' BArmDepth here takes its Y from CalcBackArmDepth and its X from the line just before the
        ' neckline call. With gdBodyWidth 20 and BChest 9, that X is -10.75, a quarter inch right
        ' of the plain back's -11.
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' locate a mid point on the back arm to be used in drawing armscye
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 1 / 4

        AddLineBP(gdpBArmscyeInt, ArmscyeTop)

        ' compute the length from the shoulder to the arm scye
        gdBArmTop = LENGTHOFARC(gdpBShldPt, UarmMid, ArmscyeTop)

        ' Locate midpoint on the back arm
        dpP0.X = gdpBArmscyeInt.X - udtSetting.StrapWidth
        dpP0.Y = gdpBArmscyeInt.Y

        'draw a line to to the second armscye point
        AddLineBP(gdpBArmscyeInt, dpP0)

        ' draw waistline dart from side of armscye to point left of dart
        AddLineBP(BUDartPoint, WaistLeftDart)

        ' locate armscye dart completion point 1/ inch below dart point
        dpP1.X = BUDartPoint.X + 1 / 10
        ' dpP1 is the arc's through point, 1/10 right of BUDartPoint with Y increased by 1/4.
        dpP1.Y = BUDartPoint.Y + 1 / 4

        ' add a small arc to define the arm scye dart leg
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        ' locate a notch on wasline at PoWaistLeft + .25
        dpP0.X = WaistLeftDart.X - 1 / 4
        dpP0.Y = WaistLeftDart.Y

        ' draw wainline notch
        DrawNotch(WaistLeftDart, dpP0)

        ' Lines from here belong to the side back panel on layer 105: the lower armhole, the right
        ' dart leg and the side seam.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' draw lower arm scye from top of arm scye to arm scye depth point
        DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        ' draw a line to locate the remaining side dart leg
        AddLineBP(BUDartPoint, WaistRightDart)

        ' locate armscye dart completion point 1/ inch below dart point
        dpP1.X = BUDartPoint.X + 1 / 10
        ' The same arc from ArmscyeTop through dpP1 to BUDartPoint is drawn again on layer 105, so
        ' each back panel carries its own copy of the shared seam.
        dpP1.Y = BUDartPoint.Y + 1 / 4

        ' draw arc from armscye to waistline and bustline reference point
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        FilledCircleMarking(BUDartPoint)

        ' locate a notch on wasline at PoWaistLeft + .25
        dpP0.X = WaistRightDart.X + 1 / 4
        dpP0.Y = WaistRightDart.Y

        ' draw wainline notch
        DrawNotch(WaistRightDart, dpP0)

        ' WaistFit 3 moves the side waist directly under BArmDepth, so the side seam is vertical.
        If udtStyle.WaistFit = 3 Then BSideWaist.X = BArmDepth.X

        ' draw a line from the arm scye depth point to the side waist point
        AddLineBP(BArmDepth, BSideWaist)

        ' Locate points to draw grainline
        dpP0.X = BArmDepth.X - 3 : dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3 : dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)

        ' add waist darst to front torso pattern piece from sheath waiste dart library
        If udtStyle.NumBTorsoDarts > 0 Then
            SheathBackWaistDarts()
        End If

        ' add shealth skirt to front torso pattern piece from sheath skirt library
        ' 1 -- skirt
        ' 2 -- drop
        ' 4 -- short walking skirt
        ' 5 -- sarong skirt
        ' 6 -- undefinded skirt
        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        ' add text describing pattern piece contents
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = Depth : gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' add text describing pattern piece contents
        dpP0.X = BUDartPoint.X + 2 : dpP0.Y = BUDartPoint.Y + 1 : gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        ' add seams to pattern piece if seaming is all around
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' Both back layers get seams before either is moved.
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        ' move back to the far left
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back is moved first and its offset kept in gdSideBackXOffset.
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' move back to the far left, after the first pattern piece so they do not overlap
        dpP0.X = dpP0.X - 3 : dpP0.Y = 0
        ' The back is then moved 3 further left, so an offset of -20 puts the side back at -20 and
        ' the back at -23.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
#End Region

End Module
