Imports CADEngineCameo.NET
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames
Imports DevExpress.DocumentView
Imports System.Configuration.ConfigurationSettings
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraNavBar


Module modDressHalters


    ' This Module calculates and draws dress patternpieces.
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    Private BackFinLength As Double
    Private BArmDepth As Point2d
    Private BUDartPoint As Point2d
    Private BLDartPoint As Point2d
    Private FLDartPoint As Point2d
    Private FExtension As Double
    Private BExtension As Double
    Private lReturnVal As Long
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private CbNeckPt As Point2d
    Private SideDartAngle As Double
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private WaistLeftDart As Point2d
    Private WaistRightDart As Point2d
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
    Private dAngle As Double
    Private FArmDepth As Point2d
    Private BWaist As Double
    Private BustAdj As Double


    ' Draws Dress Front Bodice with Side Bust Dart
    Friend Sub DressHalterFront()

        Try


            ' Layer 100 holds the front piece. AddSeams and DrawStyleText below are given the same
            ' number, so a change must be made in all of them.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            GetDressWaistLength(FrontFinLength, BackFinLength)


            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            ' FArmDepth is raised by twice BustAdj only after this call. For example, BustAdj 0.25
            ' lifts it 0.5, so the adjustment must stay below this call.
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)


            ' Increase Front ArmDepth
            ' for Bust Adjustment
            ' for Cup size
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            ' Two thirds of Cf. For example, Cf 15 gives Depth 10. It is used as the back arm
            ' depth height and for placing the label.
            Depth = udtMeas.Cf / 3 * 2

            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            GetEmpireFinLength(FrontFinLength, BackFinLength)

            ' This Draws a Horizontal side Bust Neckline
            ' with the Style "Cleavage Darts" and Bodice Style "Side Bust Darts"
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' These copy the points that DrawNecklineFront leaves in gdpFNeckPt and gdpFShldPt, so
            ' they must follow that call.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Draws the Bust Point
            DrawBustPt()


            ' Locates the Shoulder Point horizontally at the shoulderline from CF
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            ' Calculates the Armscye to data from the shoulder and side bust dart center
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Locates the Armscye Top Point on the Armscye 1.5"
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            ' ShoulderPt has just been moved 1.5 along the shoulder line from NeckPt, so this line
            ' is always 1.5 long whatever the full shoulder length.
            AddLineBP(NeckPt, ShoulderPt)

            'Locates the Armdepth Point 1/2 in. in from the sidewaist
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            ' After moving 0.5 along the side seam, the point is also shifted another 0.5 in X;
            ' both moves apply.
            FArmDepth.X = FArmDepth.X + 0.5


            ' FDarts 1 and 2 start the armhole arc at FArmDepth and 3 starts it at SideTop; any
            ' other value draws no armhole arc here.
            Select Case udtStyle.FDarts

                Case 1, 2
                    ' dpP1 is the middle point of the arc, 0.25 in X and 0.1 in Y from its start.
                    dpP1.X = FArmDepth.X + 0.25
                    dpP1.Y = FArmDepth.Y + 0.1
                    ' Draws the Armscye Line
                    AddArcBP(FArmDepth, dpP1, ShoulderPt)

                Case 3
                    dpP1.X = SideTop.X + 0.25
                    dpP1.Y = SideTop.Y + 0.1
                    AddArcBP(SideTop, dpP1, ShoulderPt)

            End Select

            ' Draws the Side Bust Dart
            DrawFrontUpperDarts(NeckPt, FUDartPoint, SideTop, SideBottom, ShoulderLeft, ShoulderRight, ArmscyeTop, ArmscyeBottom,
                                SideDartCenter, SideDartPt, FArmDepth, FSideWaist)

            ' Draws the Princess Front Sideseam with an angled Waistband
            ' for the Empire Waistline calculate and draw the sideseam from the ArmPt to SideTop
            ' This is based on the existing sideseam length. Rather than calculating a set of
            ' new points with new lengths for the sides shorter than the CF and CB,
            ' the same lengths will be used. This will simply draw the waistline angled
            ' with slightly shorter front and back sides. The angle of the waistline changes
            ' with each garment length.
            DrawDressFrontSideseam(FArmDepth, SideTop, SideBottom, FSideWaist)

            ' Draws the Empire Waistline with an Extension and a Belt
            EmpireFrontWaistline()

            ' Set Text Insertion Point
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Seam allowances are drawn only when SeamAll is greater than zero.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The belt is drawn only for ULength 2.
            If udtStyle.ULength = 2 Then
                BeltFront()
            End If


            ' BDarts 5 draws the armscye princess back; every other value draws the plain halter
            ' back.
            Select Case udtStyle.BDarts

                Case 5
                    DressHalterArmscyePrincessBack()

                Case Else
                    DressHalterBack()

            End Select

        Catch ex As Exception
            ' Any failure is reported with this procedure's name, and the remaining steps,
            ' including the back, are skipped.
            Dim strProc As String = System.
                Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)

        End Try

    End Sub


    ' Draws Dress Front Bodice with Side Bust Dart
    Friend Sub DressHalterWaistFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' This angle is used both for the neckline and to swing the side seam end below.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' This Draws a Horizontal side Bust Neckline
            ' with the Style "Cleavage Darts" and Bodice Style "Side Bust Darts"
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Draws the Bust Point
            DrawBustPt()


            ' Locates the Shoulder Point horizontally at the shoulderline from CF
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)


            'Locates the Armdepth Point 1/2 in. in from the sidewaist
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5


            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            ' Draws the Armscye Line
            AddArcBP(FArmDepth, dpP1, ShoulderPt)


            ' The hem corner sits 0.75 inside the front hip; for example, FHip 10 gives X = -9.25
            ' at FrontFinLength.
            dpP1.X = -(FHip - 0.75)
            dpP1.Y = FrontFinLength


            ' Draws the Front Sheath Side Bust Dart using the SideDartAngle
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            ' Draws a line from the Cf to the FinLength Corner
            ' LinePt is used to find the correct angle 0r UdartPt from the corner
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, FSideWaist)

            AddLineBP(FArmDepth, FSideWaist)

            ' Draw the Front Straight sideseam from the FArmdepth to the FSideWaist
            ' Keep the Strait Front Sideseam, so the Waistline can be rounded, CURVED and suitable
            ' for a waist narrower than the hips. The Sheath style calls for practically horizontal
            ' Waistline.
            ' The amount the waistline rounds out to accomodate the hips is a function
            ' of the fullness desired at the hips.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            SheathFrontDartsForWaistDresses(SideDartAngle, FSideWaist)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


            ' The back is drawn before the label and belt here. It must stay after
            ' gdFSideseamLength is set above, because the back sizes its side seam from it.
            Select Case udtStyle.BDarts

                Case 5
                    DressHalterArmscyePrincessBack()

                Case Else
                    DressHalterBack()

            End Select

            ' Set Text Insertion Point
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtStyle.ULength = 2 Then
                BeltFront()
            End If


        Catch ex As Exception

            Dim strProc As String = System.
                Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Has no error handler of its own. When called from the front procedures in this module, its
    ''' errors reach their Catch.
    ''' </summary>
    Friend Sub DressHalterBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)

        ' Get the Raw Back dart Putpoints left and right of CenterBack
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        ' Get the shoulder extension for dropped or off the shoulder dresses
        GetExtensions(FExtension, BExtension)

        'Get the Actual Chest Measurement
        GetChest(FChest, BChest)

        'Get the Actual Waist Measurement
        GetWaist(FWaist, BWaist)

        'Get the Actual Hip Measurement
        GetHip(FHip, BHip)

        ' This procedure only draws the Empire waistline back piece.
        ' Do not allow the waistband Draw method to allow a sidebackpiece
        ' to be drawn if the Nightgown or Robe is Dress Front Sheath Side Bust Darts

        ' Draw the Back Sheath Darts for the FitB = 3
        Depth = udtMeas.Cf / 3 * 2

        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Back ArmDepth Point from the far left
        ' of the Pattern (farthest left point)
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        BArmDepth.Y = Depth
        ' The Key Point that should be calculated first
        ' Base the Sheath Back Sideseam Length upon the Front Sideseam Length
        ' Use the Endpoints to calculate the CBNeckPt
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)


        ' locate the Center Back Neck Point
        CbNeckPt.X = -gdBodyWidth
        ' Must follow CalcBackArmDepth so the centre back line starts at whatever arm depth that
        ' call leaves.
        CbNeckPt.Y = BArmDepth.Y

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Redefine the FrontFinLength and BackFinLength back to normal
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Draws the Center Back Line
        ' The shoulder pads were omitted in the V4 manual but no need to
        ' as they are not used.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)

        'Draw the CB to the Armdepthpoint
        ' Draw the Back ArmDepth from the Center Back
        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y
        AddLineBP(BArmDepth, dpP1)


        ' draw the sheath waistline
        If udtStyle.WaistFit = 2 Then

            ' Straight
            ' For a sheath dress Do not CAPTURE the Dart intake for a sidepanel
            ' Simplified Procedure. Use the Side Waist point
            BSideWaist.X = BArmDepth.X
            ' The global copy is kept equal to the straightened local point.
            gdpBSideWaist.X = BSideWaist.X

        End If

        ' Draw the sheath Back waistline from the Side Waist to the Back ArmDepth
        AddLineBP(BArmDepth, BSideWaist)


        EmpireBackWaistline()

        gdBWaistLength = BWaist

        ' Draw the Pattern Piece Identification
        ' Patternpiece Identification
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = BArmDepth.Y - 1
        ' Set Identification
        gsPieceName = "Back"

        ' Draw the Pattern Piece Identification
        DrawText(dpP0, 104)

        ' Draws the Seamline
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The offset returned here moves layer 104 apart. Its X is kept in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

        If udtStyle.ULength = 2 Then
            BeltBack()
        End If


    End Sub


    Friend Sub DressHalterGathersFront()

        Try


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Gathered styles take skirt lengths rather than dress waist lengths.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)


            Depth = udtMeas.Cf / 3 * 2

            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' This Draws a Horizontal side Bust Neckline
            ' with the Style "Cleavage Darts" and Bodice Style "Side Bust Darts"
            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Draws the Bust Point
            DrawBustPt()

            ' Locates the Shoulder Point horizontally at the shoulderline from CF
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)


            'Locates the Armdepth Point 1/2 in. in from the sidewaist
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5


            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1
            ' Draws the Armscye Line
            AddArcBP(FArmDepth, dpP1, ShoulderPt)


            ' For Straight Sheath Waistline Skirts the Raw Dart intake is done away with
            ' and replaced with minor intakes at the side.
            ' Gathers will be required to gather up and create suitable fullness
            Select Case giGarmentType

                ' Type 3 flares by the side dart angle. Other types turn the HemFlare amount,
                ' measured against a line of length Cf, into an angle.
                Case 3
                    ' Gathers with Flare
                    dAngle = SideDartAngle


                Case Else
                    ' Calculate the Barrel Rotation Angle for the Hem Flare
                    dpP0.X = 0
                    dpP0.Y = 0
                    dpP1.X = 0
                    dpP1.Y = udtMeas.Cf

                    dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

            End Select


            ' Locate a Dartpoint
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            ' Locate a Point a certain distance from the the Start Point
            LegLength = LINELENGTH(dpP1, FUDartPoint)
            ' Draws a line from the CB to the FinLength Corner
            ' LinePt is used to find the correct angle 0r UdartPt from the corner
            LinePt(FUDartPoint, dpP1, LegLength, -SideDartAngle, P0)
            ' find the position of the hip curve point
            gdFSideseamLength = LINELENGTH(FArmDepth, P0)

            ' For the convenience of Gathers use a RotatedLine for the hem flare
            LinePt(FUDartPoint, dpP1, LegLength, -dAngle, FSideWaist)

            ' Drop the Line until the Length = gdFSideseamLength - frontfinlength
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideWaist)

            ' FSideWaist has been dropped along the flared line from FArmDepth to the length
            ' gdFSideseamLength - FrontFinLength.
            AddLineBP(FArmDepth, FSideWaist)


            ' Draws a FinLength Arc to the left to the the Side Waist to
            ' align the curve outlines of the front and back.
            dpP0.X = 0
            dpP0.Y = FrontFinLength

            dpP1.X = -0.25
            dpP1.Y = FrontFinLength

            AddArcBP(dpP0, dpP1, FSideWaist)

            ' Set Text Insertion Point
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)


            ' Draws the Seamline
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' The back is drawn here and reads gdFSideseamLength, which is set above.
            DressHalterSheathGathersBack()


            If udtStyle.ULength = 2 Then
                BeltFront()
            End If


        Catch ex As Exception
            Dim strProc As String = System.
                Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)

        End Try

    End Sub


    Friend Sub DressHalterSheathGathersBack()


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)

        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2


        ' Unlike DressHalterBack, no 0.5 is taken off BChest. For example, gdBodyWidth 20 and
        ' BChest 9 give X = -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Locate the Back SideWaist the Front SideWaist Length from the right
        ' And the Depth from 0,0 for the Point Relationship for the BHW
        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        dpP0.X = 0
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = udtMeas.Cf

        ' Type 3 uses a fixed flare of 6; other types use HemFlare.
        Select Case giGarmentType

            Case 3
                ' Gathers with Flare
                dAngle = INCHtoRAD(dpP0, dpP1, 6)


            Case Else
                dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)

        End Select


        ' locate the Center Back Neck Point
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y


        GetExtensions(FExtension, BExtension)

        ' Draws the Center Back Line
        ' The shoulder pads were omitted in the V4 manual but no need to
        ' as they are not used.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)

        'Draw the CB to the Armdepthpoint
        ' ArmDepth from the far left
        ' of the Pattern (farthest left point)
        ' Draw the Back ArmDepth from the Center Back
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y

        AddLineBP(dpP0, BArmDepth)



        ' Straight
        ' For a sheath dress Do not CAPTURE the Dart intake for a sidepanel
        ' Simplified Procedure. Use the Side Waist point
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0

        LegLength = LINELENGTH(BArmDepth, BSideWaist)

        ' Rotates by +dAngle where the front uses -dAngle, so the back side seam swings the
        ' opposite way to mirror the front, which lies at positive X.
        LinePt(BArmDepth, BSideWaist, LegLength, dAngle, BSideWaist)


        ' Drop the Line until the Length = gdFSideseamLength - frontfinlength
        Locate(BArmDepth, BSideWaist, gdFSideseamLength - FrontFinLength, BSideWaist)


        ' Draw the sheath Back waistline from the Side Waist to the Back ArmDepth
        AddLineBP(BArmDepth, BSideWaist)


        ' Draws a FinLength Arc to the left to the the Side Waist to
        ' align the curve outlines of the front and back.
        dpP0.X = -gdBodyWidth
        ' The arc ends at FrontFinLength, not BackFinLength, so the back hem meets the side seam
        ' at the same height as the front hem.
        dpP0.Y = FrontFinLength

        dpP1.X = -gdBodyWidth + 0.25
        dpP1.Y = FrontFinLength

        AddArcBP(dpP0, dpP1, BSideWaist)

        ' Draws the Seamline
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If


        ' Draw the Pattern Piece Identification
        ' Patternpiece Identification
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2
        ' Set Identification
        gsPieceName = "Back"

        ' Draw the Pattern Piece Identification
        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

        If udtStyle.ULength = 2 Then
            BeltBack()
        End If


    End Sub


    ' Draws Dress Front Bodice with Side Bust Dart
    Friend Sub DressHalterArmscyePrincessFront()

        Try


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)


            GetDressWaistLength(FrontFinLength, BackFinLength)

            BustCupAdjustment(BustAdj)

            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            GetHip(FHip, BHip)

            Depth = udtMeas.Cf / 3 * 2
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Increase Front ArmDepth
            ' for Bust Adjustment
            ' for Cup size
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            ' Calculates the Armscye Top data from the shoulder and side bust dart center
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            ' Locates the Shoulder Point Right of the Shoulderdartpt horizontally
            ' The Shoulderdartpoint is based on the ShoulderRight point
            LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos

            ' ShoulderRight is half the shoulder length plus ShoulderDartPos from NeckPt. For
            ' example, gdFShLth 5 and ShoulderDartPos 0.5 give 3.
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)


            ' Draws Line from Upper Dart point to Armscye Top
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' rotating a point
            LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)


            ' Adjusting the LArmMid for both the addition of a dart at the Armscye
            ' and adjusting the position of the Side Bust Dart
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            ' Rotated about FUDartPoint by the same SideDartAngle as ArmscyeBottom, so the lower
            ' armhole keeps its shape relative to the moved dart edge.
            LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)

            ' Adjusting the ARmDepth Point for both the addition of a dart at the Armscye
            ' and adjusting the position of the Side Bust Dart
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            ' FArmDepth turns by the same angle as well; the later 0.5 shift and the side seam
            ' start from this rotated point.
            LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)


            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' The empire dart points are copied right after CalcEmpireFrontDarts; the pintuck
            ' marks below are placed toward them.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y

            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y


            GetEmpireFinLength(FrontFinLength, BackFinLength)

            ' This Draws a Horizontal side Bust Neckline
            ' with the Style "Cleavage Darts" and Bodice Style "Side Bust Darts"
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)


            ' Locates the Armscye Top Point on the Armscye 1.5"
            Locate(NeckPt, ShoulderPt, 1.5, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)

            'Locates the Armdepth Point 1/2 in. in from the sidewaist
            Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 0.5

            ' An armscye curve line will be drawn from the ArmscyeBottom
            ' Do not need an Armscye Top arc drawn, as the sideseam of the FinLength Line
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15

            ' Locate the ArmscyeTop Point on the armscye curve halfway between
            ' the ArmscyeTop and the Shoulder from the Center of the Side Bust Dart
            ' from the the Raw side Bust Dart
            FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, ShoulderPt, ArmscyeTop, P0, lReturnVal)

            ' The Armscye top point will need to be located farther from the
            ' Front side Bust Dart because the Side Bust Dart is omitted
            Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)

            ' Transpose that same distance down to the front dart to locate
            ' the side bust dart point
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            ' ArmscyeBottom is set at the same distance from FUDartPoint as the moved ArmscyeTop,
            ' so the two edges that meet at the dart point are the same length.
            Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)

            ' The ArmscyeBottom should already be Locationed for the side bust dart


            AddLineBP(ArmscyeTop, FUDartPoint)


            dpP1.X = ShoulderPt.X - 0.125
            dpP1.Y = ShoulderPt.Y - 0.75

            AddArcBP(ShoulderPt, dpP1, ArmscyeTop)


            ' Draws the Front Waist PinTucks
            Locate(FUDartPoint, ArmscyeTop, 2, P0)
            ' Both marks sit 2 from FUDartPoint, one toward ArmscyeTop and one toward the right
            ' waist dart.
            Locate(FUDartPoint, WaistRightDart, 2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)


            ' Draws the Front Princess Sideseam Line
            ' Draws the Side Front
            gActiveCAD.SetLayer(-1, 102)
            ' From here the drawing goes to layer 102, the side front, which SeparatePieces later
            ' moves apart.
            gActiveCAD.SetColor(-1, colUSFront)

            ' From the side Bust dart to Armdepth draw an arc
            ' and a line from the arcs end to the sidewaistline
            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15
            ' Draw the Princess Style Side Front armscye arc
            AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
            AddLineBP(FArmDepth, FSideWaist)


            ' Draws the Front Waist PinTucks in the sideseam
            Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Locate(FUDartPoint, WaistLeftDart, 1.75, P2)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)

            ' Draws an Arc that spans from one pintuck to another
            ' Draws a line from the armscye to a Mark point

            ' Draws a line from the ArmscyeBottom to the P0
            AddLineBP(ArmscyeBottom, P0)

            ' P2 lies 0.25 short of P1 on the same line toward the left dart and gives the arc its
            ' middle point.
            AddArcBP(P0, P2, P1)

            FilledRectangleMarking(P0)
            FilledRectangleMarking(P1)


            ' Set after FArmDepth's last move and before the back is drawn, because the back
            ' matches its side seam to this length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)


            ' The grainline runs 3 to the right of FArmDepth, from arm depth to 1 past the side
            ' waist height.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FSideWaist.Y + 1

            ' Put the Grainline on the piece
            DrawGrainline(dpP0, dpP1)


            ' Draws the Empire Waistline with an Extension and a Belt
            EmpirePrincessFrontWaistline(P1, FUDartPoint)

            ' Set Text Insertion Point
            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)


            ' Set Text Insertion Point
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1

            gsPieceName = "Side Front"

            DrawText(dpP0, 102)


            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            If udtStyle.ULength = 2 Then
                BeltFront()
            End If

            ' Separate out the Side Front Piece
            GetSeparatePiecesFrontOffset(dpP0)

            ' Only layer 102 is moved; the front piece stays where it was drawn.
            SeparatePieces(102, dpP0)

            Select Case udtStyle.BDarts

                Case 5
                    DressHalterArmscyePrincessBack()

                Case Else
                    DressHalterBack()

            End Select


        Catch ex As Exception

            Dim strProc As String = System.
                Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(strProc, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Has no error handler of its own. It relies on gdFSideseamLength set by the front before it
    ''' is called.
    ''' </summary>
    Friend Sub DressHalterArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength)

        GetBackDartPoint(BUDartPoint, BLDartPoint)


        ' Determine the Front Chest, Sidewaist, and hip
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf / 3 * 2

        ' Arm depth is BChest from centre back, and the side waist is BHip less 0.75.
        BArmDepth.X = -(gdBodyWidth - (BChest))
        BArmDepth.Y = Depth

        BSideWaist.X = -(gdBodyWidth - (BHip - 0.75))
        BSideWaist.Y = 0

        ' This Function also increases the Front Sideseam Length
        ' from the FSideWaist to the FArmdepth
        ' To increase the Front Sideseam Length See the proc labeled "EmpirePrincessBackWaistline"
        CalcEmpireBackDarts(BArmDepth, BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        GetEmpireFinLength(FrontFinLength, BackFinLength)


        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y


        GetExtensions(FExtension, BExtension)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Draws the Center Back Line
        ' The shoulder pads were omitted in the V4 manual but no need to
        ' as they are not used.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, BExtension, 104, colUBack)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y

        dpP1.X = -gdBodyWidth
        dpP1.Y = BArmDepth.Y

        ' Draws the top half of the CB dart
        AddLineBP(dpP0, dpP1)

        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BUDartPoint)


        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Draws the top half of the SideUDart
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y

        ' Draws the top half of the SideUDart
        AddLineBP(BArmDepth, dpP0)


        ' The same dart edge is drawn again on layer 105, so both the back and the side back carry
        ' it.
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y
        AddLineBP(dpP0, BUDartPoint)


        AddLineBP(BArmDepth, BSideWaist)


        ' Drawgrainline
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2

        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BSideWaist.Y + 1

        ' Put the Grainline on the piece
        DrawGrainline(dpP0, dpP1)


        ' Draws the Waistline Alternative for Empire Princess
        EmpirePrincessBackWaistline()

        ' Draw the Pattern Piece Identification
        '***********************************************
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If


        GetSeparatePiecesBackOffset(dpP0)

        ' The side back is separated first and its X is kept in gdSideBackXOffset. The back then
        ' goes 3 further in negative X. For example, -40 becomes -43.
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X

        ' Separate out the back piece
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X


        If udtStyle.ULength = 2 Then
            BeltBack()
        End If


    End Sub


End Module
