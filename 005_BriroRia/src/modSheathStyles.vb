' Drafts sheath-style dress pieces and a chemise as CAD lines, arcs and markings on numbered
' layers, working from body measurements and style settings. Each procedure reads measurements
' into the module-level fields, builds the left half of the construction, derives the other half
' by negating X, then adds seams and, for some procedures, moves each layer apart with
' SeparatePieces. The puzzle front splits the bodice into five layers. The ballerina front draws
' an asymmetric neckline and then calls the back, which reuses the shoulder length and side seam
' length the front stored in globals. The cowl front mirrors its own fields in place, and the
' chemise draws a combined front and back, a strap, a binding and a sleeve.
Option Strict Off
Option Explicit On

Friend Module modSheathStyles
    ''' <summary>
    ''' These module-level points and measurements are shared by every procedure here and
    ''' overwritten on each call. Values one procedure leaves behind, such as the cowl front's
    ''' negated X coordinates, stay in place until another procedure assigns them again.
    ''' </summary>
    Private bReturnVal As Boolean
    Dim SideFrontFinLength As Double, SideBackFinLength As Double
    Dim BArmDepth As Point2d
    Dim BNeckPt As Point2d
    Dim FSideHem As Point2d
    Dim FSideHip As Point2d
    Dim FArmDepth As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim ShoulderLeft As Point2d
    Dim ShoulderRight As Point2d
    Dim NeckPt As Point2d
    Dim ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim WaistDartPt As Point2d
    Dim WaistDartCenter As Point2d
    Dim WaistLeftDart As Point2d
    Dim WaistRightDart As Point2d
    Dim BChest As Double
    Dim BSideWaist As Point2d 'BackSideWaist
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim FChest As Double
    Dim Depth As Double
    Dim FWaist As Double
    Dim FSideWaist As Point2d 'FrontSideWaist
    Dim FUDartPoint As Point2d
    Dim LegLength As Double
    Dim P0 As Point2d
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim FHip As Double, BHip As Double
    Dim dAngle As Double
    Dim BWaist As Double
    Dim HemAllowance As Double
    Dim FLDartPoint As Point2d
    Dim RFArmDepth As Point2d
    Dim RFSideWaist As Point2d
    Dim LBArmDepth As Point2d
    Dim LBSideWaist As Point2d
    Dim RArmscyeTop As Point2d
    Dim RUArmMid As Point2d
    Dim RLArmMid As Point2d
    Dim RFUDartPoint As Point2d

    '___________________________________________SHEATHES_______________________________________


    Sub SheathPuzzleFront()
        ' Builds the front as five separate pieces: top on layer 100, middle left on 102, middle
        ' right on 103, lower left on 101 and lower right on 108. Edges shared between pieces are
        ' drawn again on each layer, so every layer carries its own full outline before seams are
        ' added and the layers are pulled apart.
        Try
            '--------------------------------Set the Front Left Construction------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' giFBodySide is 0 while the left half is drawn. The ballerina and cowl fronts set it
            ' to 1 before drawing their mirrored half.
            giFBodySide = 0
            ' The Get* calls fill the module fields passed to them, and everything below is placed
            ' from these results, so they must run first.
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)


            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'Set Object Variables
            Depth = udtMeas.Cb * 0.44

            ' Example: with Cb = 16, Depth = 7.04; with Cf = 17 and Armdrop = 1, the underarm
            ' point sits at Y = 17 - 7.04 - 1 = 8.96.
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' The upper dart point is mirrored to the positive-X side, and the vertical dart line
            ' between the middle pieces runs through this mirrored X.
            RFUDartPoint.X = -FUDartPoint.X
            RFUDartPoint.Y = FUDartPoint.Y

            FSideHip.X = -FHip
            FSideHem.X = FSideHip.X
            ' Keeps the hip at least one unit above the hem. Example: with FinLength 20 and
            ' HipDepth 22, the hip goes to Y = -19 and the hem to Y = -20. With HipDepth 8, the
            ' hip goes to Y = -8.
            If udtSetting.HipDepth >= udtSetting.FinLength Then
                FSideHip.Y = -(udtSetting.FinLength - 1)
                FSideHem.Y = -(udtSetting.FinLength)
            Else
                FSideHip.Y = -(udtSetting.HipDepth)
                FSideHem.Y = -(udtSetting.FinLength)
            End If

            ' In VB.NET all five names in this Dim are Point2d. dp1 and dp3 are control points
            ' 0.25 above the hip on each side for the waist-to-hip arcs, dp2 and dp4 are the right
            ' hip and hem, and dp5 and RGRQCDartPoint sit one unit either side of the dart line at
            ' the hem.
            Dim dp1, dp2, dp3, dp4, dp5 As Point2d
            dp1.X = -FHip : dp1.Y = FSideHip.Y + 0.25
            dp2.X = FHip : dp2.Y = FSideHip.Y
            dp3.X = dp2.X : dp3.Y = dp1.Y
            dp4.X = dp2.X : dp4.Y = FSideHem.Y
            dp5.X = RFUDartPoint.X - 1 : dp5.Y = FSideHem.Y
            Dim RGRQCDartPoint As Point2d
            RGRQCDartPoint.X = RFUDartPoint.X + 1 : RGRQCDartPoint.Y = FSideHem.Y

            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)


            'NECKLINE SHAPES
            DrawRightFrontNeckline()
            ' The neck and shoulder points are read back from the globals the neckline routines
            ' just set, so those calls must come before this.
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            Dim ShoulderPt2, NeckPt2 As Point2d

            NeckPt2.X = -NeckPt.X : NeckPt2.Y = NeckPt.Y
            ShoulderPt2.X = -ShoulderPt.X : ShoulderPt2.Y = ShoulderPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            ' ShoulderPt is both the start point and the result argument, so the shoulder is moved
            ' in place along the neck-to-shoulder line. gdFShLth is measured after this, so it
            ' reflects the adjusted shoulder.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Only X is mirrored again here, so the right shoulder follows the adjusted left
            ' shoulder's horizontal position.
            ShoulderPt2.X = -ShoulderPt.X

            UarmMid.X = ShoulderPt.X + (0.125)
            UarmMid.Y = ShoulderPt.Y - (0.75)

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ' Puts the armscye top halfway between the shoulder and the underarm, then applies the
            ' chest level and the arm drop. Example: with shoulder Y 16, underarm Y 8, FChestLevel
            ' 0 and Armdrop 1, the result is 16 - 4 + 0 - 1 = 11.
            ArmscyeTop.Y = ((ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel) - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

            RArmscyeTop.X = -ArmscyeTop.X : RArmscyeTop.Y = ArmscyeTop.Y
            RFArmDepth.X = -FArmDepth.X : RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X : RFSideWaist.Y = FSideWaist.Y
            RUArmMid.X = -UarmMid.X : RUArmMid.Y = UarmMid.Y
            RLArmMid.X = -LArmMid.X : RLArmMid.Y = LArmMid.Y

            ' Example: with ArmscyeTop.Y = 11 and FUDartPoint.Y = 5, LegLength is 6, so the lower
            ' dart point goes to Y = -6 on the mirrored dart X.
            LegLength = ArmscyeTop.Y - FUDartPoint.Y

            FLDartPoint.X = RFUDartPoint.X
            FLDartPoint.Y = -LegLength

            'SHOULDER LINE FRONT
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontShoulderLine(NeckPt2, ShoulderPt2, ShoulderRight, ShoulderLeft)

            'FRONT CHEST ARC - TOP SECTION
            Call AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            Call AddArcBP(ShoulderPt2, RUArmMid, RArmscyeTop)
            ' Last returns the handle of the most recently added entity, which here is the right
            ' upper arc, and that entity alone is passed to SetDoNotCopyXData.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)

            ' These two lines close the top piece along the V from each armscye top down to the
            ' dart point. Layers 102 and 103 draw the same lines again as their own top edges.
            Call AddLineBP(ArmscyeTop, RFUDartPoint)
            Call AddLineBP(RFUDartPoint, RArmscyeTop)

            dpP0.X = ArmscyeTop.X + 6
            dpP0.Y = ArmscyeTop.Y + 1.0
            gsPieceName = "Top Section"
            DrawStyleText(dpP0, 100)

            'FRONT CHEST ARC - MIDDLE LEFT SECTION
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            Call AddLineBP(ArmscyeTop, RFUDartPoint)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            Call AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            Call AddLineBP(FSideWaist, FLDartPoint)
            ' The dart line from the upper to the lower dart point forms the inner edge of the
            ' middle left piece. Layer 103 repeats it as the inner edge of the middle right piece.
            Call AddLineBP(RFUDartPoint, FLDartPoint)

            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = ArmscyeTop.Y - 4
            gsPieceName = "Middle Left Section"
            DrawText(dpP0, 102)

            'FRONT CHEST ARC - MIDDLE RIGHT SECTION
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)

            Call AddLineBP(RFUDartPoint, RArmscyeTop)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            Call AddArcBP(RArmscyeTop, RLArmMid, RFArmDepth)
            Call AddLineBP(RFArmDepth, RFSideWaist)
            Call AddLineBP(FLDartPoint, RFSideWaist)
            Call AddLineBP(RFUDartPoint, FLDartPoint)

            dpP0.X = RArmscyeTop.X - 2
            dpP0.Y = RArmscyeTop.Y - 4
            gsPieceName = "Middle Right Section"
            DrawText(dpP0, 103)

            'FRONT CHEST ARC - BOTTOM LEFT SECTION
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            ' WaistFit 1 or 2 curves the side from waist to hip through dp1, 3 draws a straight
            ' line, and 0 draws no waist-to-hip segment. With 0, the following Last call picks up
            ' whatever entity was added before it.
            Select Case udtStyle.WaistFit
                Case 1, 2 ' Tight or Fitted
                    Call AddArcBP(FSideWaist, dp1, FSideHip)
                Case 0 ' Basic
                    ' Nothing changes
                Case 3 ' Sheath
                    Call AddLineBP(FSideWaist, FSideHip)
            End Select
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            Call AddLineBP(FSideHip, FSideHem)
            ' The lower left piece ends one unit left of the dart line at the hem. The lower right
            ' piece starts one unit right of it, so each lower panel widens from the lower dart
            ' point down to the hem.
            Call AddLineBP(dp5, FSideHem)
            Call AddLineBP(FSideWaist, FLDartPoint)
            Call AddLineBP(FLDartPoint, dp5)

            dpP0.X = FSideHip.X + 3
            dpP0.Y = FSideWaist.Y - 4
            gsPieceName = "Lower Left Section"
            DrawText(dpP0, 101)

            'FRONT CHEST ARC - BOTTOM RIGHT SECTION
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' This mirrors the lower left side shaping, using dp3 as the arc control point and dp2
            ' as the hip.
            Select Case udtStyle.WaistFit
                Case 1, 2 ' Tight or Fitted
                    Call AddArcBP(RFSideWaist, dp3, dp2)
                Case 0 ' Basic
                    ' Nothing changes
                Case 3 ' Sheath
                    Call AddLineBP(RFSideWaist, dp2)
            End Select
            Call AddLineBP(dp2, dp4)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            Call AddLineBP(RGRQCDartPoint, dp4)
            Call AddLineBP(FLDartPoint, RFSideWaist)
            Call AddLineBP(FLDartPoint, RGRQCDartPoint)

            dpP0.X = dp2.X - 3
            dpP0.Y = FSideWaist.Y - 4
            gsPieceName = "Lower Right Section"
            DrawText(dpP0, 108)

            'SEAMS
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' Seam allowances are added layer by layer, and only when a seam width is set and the
            ' garment type is not 5.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = 0 : dpP0.Y = 8
            ' Each layer is moved by its own offset so the pieces no longer overlap: the top moves
            ' up 8, the middle pieces move up 4 and out 3, and the lower pieces move down 1 and
            ' out 3.
            SeparatePieces(100, dpP0)

            dpP0.X = -3 : dpP0.Y = 4
            SeparatePieces(102, dpP0)

            dpP0.X = 3 : dpP0.Y = 4
            SeparatePieces(103, dpP0)

            dpP0.X = -3 : dpP0.Y = -1
            SeparatePieces(101, dpP0)

            dpP0.X = 3 : dpP0.Y = -1
            SeparatePieces(108, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a one-shoulder front. The left half gets a normal shoulder and armhole; the right
    ''' half gets a single arc from the left neck point down to a lowered right underarm.
    ''' SheathBallerinaBack then runs inside this Try, so an error in the back is also reported
    ''' under this procedure's name.
    ''' </summary>
    Sub SheathBallerinaFront()
        Try
            '--------------------------------Set the Front Left Construction------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'Set Object Variables
            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            'NECKSHAPES
            CalcNeckline()
            ' Unlike the other fronts, this one calculates the neckline and shoulder points
            ' without drawing a neckline. The globals they produce are then copied into NeckPt and
            ' ShoulderPt.
            CalcNeckShoulderPoints()
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + (0.125)
            UarmMid.Y = ShoulderPt.Y - (0.75)

            'FRONT CHEST ARC

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ((ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel) - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

            ' gdFShLth is stored before the shoulder is drawn. SheathBallerinaBack later uses it
            ' to place the back neck point so the back shoulder matches the front.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'SHOULDER LINE FRONT
            ' This must overwrite the ShoulderPt for the rest of the construction
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'FRONT CHEST ARC
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeTop)

            'SIDE SHAPE
            Select Case udtStyle.HemlineSweep
                ' For HemlineSweep 2 with a fit other than 1 or 2, the side waist collapses onto
                ' the underarm point. No side line is drawn, the skirt starts from the underarm,
                ' and the two points used for the side seam length are then the same point.
                Case 1 ' All Flared
                    Call AddLineBP(FArmDepth, FSideWaist)
                Case 2 ' Slightly Flared
                    If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                        Call AddLineBP(FArmDepth, FSideWaist)
                    Else
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = FArmDepth.Y
                    End If
                Case Else
            End Select
            ' gdFSideseamLength is kept globally. The right half here and the back's left half
            ' both use a third of it to lower their underarm points.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = -3 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'Draw other seams
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)

            'Drawing the Right Shapes (FRONT)
            giFBodySide = 1
            ' For the top and mid points only X is mirrored; their Y values are left as the fields
            ' already held them.
            RArmscyeTop.X = -ArmscyeTop.X
            RFArmDepth.X = -FArmDepth.X : RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X : RFSideWaist.Y = FSideWaist.Y
            RUArmMid.X = -UarmMid.X
            RLArmMid.X = -LArmMid.X

            'NECKSHAPES - FRONT RIGHT
            Locate(RFSideWaist, RFArmDepth, gdFSideseamLength / 3, RFArmDepth)
            ' RFArmDepth has just been moved a third of the side seam length from the mirrored
            ' side waist toward the underarm. The arc then runs from the left neck point through a
            ' control point 0.25 outward and 0.05 up to that lowered point, and its length is
            ' stored in gdFNeckLength.
            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            Call AddArcBP(NeckPt, dpP0, RFArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)
            Call AddLineBP(RFArmDepth, RFSideWaist)

            'FRIGHT SKIRT
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(RFSideWaist, FHip)

            'SEAMS
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The back is drawn after the front has set gdFShLth and gdFSideseamLength, which it
            ' reads.
            SheathBallerinaBack()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            GeneralError(sProcName, ex)
        End Try
    End Sub

    Sub SheathBallerinaBack()
        'BACK
        gActiveCAD.SetLayer(-1, 104)
        ' The back is drafted offset to the left by gdBodyWidth, with its two halves mirrored
        ' about X = -gdBodyWidth rather than about 0.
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

        ' The back neck point is moved so it lies gdFShLth from the back shoulder point along
        ' their line, matching the front shoulder length, and is then lowered 0.25 before the
        ' shoulder line is drawn.
        Locate(gdpBShldPt, gdpBNeckPt, gdFShLth, gdpBNeckPt)
        gdpBNeckPt.Y = gdpBNeckPt.Y - (0.25)
        Call AddLineBP(gdpBNeckPt, gdpBShldPt)

        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - (0.125)
        UarmMid.Y = ShoulderPt.Y - (0.75)

        ' Unlike the front, the back steps 0.125 and 0.25 in the opposite X direction and adds
        ' BChestWidth, because this half faces the other way.
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ((ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel) - udtSetting.Armdrop

        BNeckPt.X = gdpBNeckPt.X : BNeckPt.Y = gdpBNeckPt.Y
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        'SIDE SHAPE
        Select Case udtStyle.HemlineSweep
            ' The side shaping follows the same HemlineSweep and WaistFit rules as the front,
            ' collapsing the side waist onto the underarm in the same case.
            Case 1 ' All Flared
                Call AddLineBP(BArmDepth, BSideWaist)
            Case 2 ' Slightly Flared
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                    Call AddLineBP(BArmDepth, BSideWaist)
                Else
                    BSideWaist.X = BArmDepth.X
                    BSideWaist.Y = BArmDepth.Y
                End If
            Case Else
        End Select

        'SKIRT
        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, BHip)

        'Drawing the second side (BACK)
        giBBodySide = 1
        ' Example: with gdBodyWidth 20 and BChest 9, the right underarm is at X = -11 and this one
        ' is at X = -29, both 9 from the centre line at -20.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y
        ' WaistFit 3 gives a vertical side. Otherwise, with back torso darts the waist takes the
        ' hip width less 0.75, and without darts it takes the back waist width.
        If udtStyle.WaistFit = 3 Then
            LBSideWaist.X = LBArmDepth.X
        Else
            If udtStyle.NumBTorsoDarts > 0 Then
                LBSideWaist.X = -(gdBodyWidth + (BHip - 0.75))
            Else
                LBSideWaist.X = -(gdBodyWidth + BWaist)
            End If
        End If
        LBSideWaist.Y = BSideWaist.Y

        'NECKSHAPES
        Locate(LBSideWaist, LBArmDepth, gdFSideseamLength / 3, LBArmDepth)
        ' This is the same neckline treatment as the front right half, but the underarm is lowered
        ' by a third of the front's side seam length. The arc length is stored in gdBNeckLength.
        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        Call AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)
        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)
        Call AddLineBP(LBArmDepth, LBSideWaist)

        'SKIRT
        If giGarmentType <> 5 Then DrawSheathBackSkirt(LBSideWaist, BHip)

        ' Depth is still Cb * 0.44 from above, so the label sits two units above that height
        ' inside the back outline.
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        'SEAMS
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        ' The offset comes from GetSeparatePiecesBackOffset. Its X is kept in gdBackXOffset after
        ' the back layer has been moved.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws a full cowl front. The left half is built first, then the module fields themselves are
    ''' negated in X so the same points draw the right half; after this procedure those fields hold
    ''' right-side coordinates.
    ''' </summary>
    Sub SheathCowlFront()
        Dim NeckPt2 As Point2d
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            giFBodySide = 0
            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'Set Object Variables
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            Depth = udtMeas.Cb * 0.44

            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            'NECKSHAPES
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            'NECKSHAPES
            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ' The neck and shoulder points come from the globals DrawNecklineFront sets, so that
            ' call must run before these copies.
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + (0.125)
            UarmMid.Y = ShoulderPt.Y - (0.75)

            ArmscyeTop.X = UarmMid.X + (0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ((ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel) - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25

            ' ArmscyeBottom starts as a copy of the armscye top. It splits the armhole into an
            ' upper arc ending at it and a lower arc starting from it.
            ArmscyeBottom.X = ArmscyeTop.X : ArmscyeBottom.Y = ArmscyeTop.Y

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'SHOULDER LINE FRONT
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            'FRONT CHEST ARC
            DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeBottom) '08/05/2018
            DrawLowerFrontArmhole(ArmscyeBottom, LArmMid, FArmDepth)
            Call AddLineBP(FArmDepth, FSideWaist)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetDoNotCopyXData(glEHandle0)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 6 : dpP0.Y = ArmscyeTop.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            'Draw Waist Darts
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()

            ' Only ShoulderPt2 is declared locally; the other mirrored points reuse the module
            ' fields.
            Dim ShoulderPt2 As Point2d

            'FRIGHT SKIRT
            Select Case (giGarmentType) ' gsGarmentType A-Line Skirt = 3, Pencil Skirt = 2, Overskirt= 4, Shorts = 5
                ' Garment type 3 draws the full skirt only for ULength 4, and otherwise closes the
                ' bodice with a waist line from centre X = 0. Type 5 draws that waist line only
                ' for ULength 1. Every other type draws the skirt.
                Case 3 ' A-Line Skirt
                    Select Case (udtStyle.ULength)
                        Case 4
                            DrawSheathFrontSkirt(FSideWaist, FHip)
                        Case Else
                            dpP0.X = 0 : dpP0.Y = FSideWaist.Y
                            Call AddLineBP(dpP0, FSideWaist)
                    End Select
                Case 5 ' short-gartment
                    If (udtStyle.ULength = 1) Then
                        dpP0.X = 0 : dpP0.Y = FSideWaist.Y
                        Call AddLineBP(dpP0, FSideWaist)
                    End If
                Case Else
                    DrawSheathFrontSkirt(FSideWaist, FHip)
            End Select

            ' SHAPES
            giFBodySide = 1 ' Right Shapes
            ' mirror the neckline point
            Select Case (udtStyle.FNeckline)
                ' Both branches mirror the neck point the same way.
                Case 20
                    NeckPt2.X = -NeckPt.X : NeckPt2.Y = NeckPt.Y
                Case Else
                    NeckPt2.X = -NeckPt.X : NeckPt2.Y = NeckPt.Y
            End Select
            ShoulderPt2.X = -ShoulderPt.X : ShoulderPt2.Y = ShoulderPt.Y
            ' Negating in place turns each left-side point into its right-side twin. The dart
            ' fields are negated with the others, so a second SheathFrontWaistDarts call sees the
            ' flipped positions.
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

            'SHOULDER LINE FRONT
            DrawFrontShoulderLine(NeckPt2, ShoulderPt2, ShoulderRight, ShoulderLeft)
            ' The right armhole is drawn directly with two arcs split at ArmscyeBottom, and a
            ' filled rectangle marks the split point.
            AddArcBP(ShoulderPt2, UarmMid, ArmscyeBottom)
            AddArcBP(ArmscyeBottom, LArmMid, FArmDepth)
            FilledRectangleMarking(ArmscyeBottom)
            Call AddLineBP(FArmDepth, FSideWaist)

            'FRIGHT WAIST DART
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()
            'FRIGHT SKIRT
            If giGarmentType = 3 And udtStyle.ULength <> 4 Then
                ' Here garment type 5 draws nothing below the waist, whatever its ULength.
                dpP0.X = 0 : dpP0.Y = FSideWaist.Y
                Call AddLineBP(dpP0, FSideWaist)
            ElseIf giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If
            'FRCASING
            If udtStyle.Casing Then DrawFrontWaistCasing(FChest)
            'SEPARATING MARKINGS
            DrawMarkings(NeckPt, NeckPt2)

            'FACINGS
            LegLength = gdFShLth : dpP1.X = NeckPt.X - LegLength : dpP1.Y = NeckPt.Y
            ' LegLength is reused to hold the shoulder length. P0 is set shoulder-length from
            ' NeckPt at the angle CalcAngle measures between a horizontal reference of that length
            ' and the shoulder line.
            dAngle = CalcAngle(NeckPt, dpP1, ShoulderPt)
            LinePt(NeckPt, dpP1, LegLength, -dAngle, P0)

            Call AddLineBP(P0, NeckPt)

            ' The facing edge runs from the neck point to P0. An arc then closes it at centre X =
            ' 0, twice FacingWidth above the neck, through a control point 0.25 toward the left.
            dpP0.X = -0.25 : dpP0.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
            dpP1.X = 0 : dpP1.Y = NeckPt.Y + (udtSetting.FacingWidth * 2)
            Call AddArcBP(P0, dpP0, dpP1)

            ' The right facing repeats the left with the reference extended in +X and the arc
            ' control point at +0.25.
            dpP1.X = NeckPt2.X + LegLength : dpP1.Y = NeckPt2.Y
            dAngle = CalcAngle(NeckPt2, dpP1, ShoulderPt2)
            LinePt(NeckPt2, dpP1, LegLength, -dAngle, P0)
            Call AddLineBP(P0, NeckPt2)

            dpP0.X = 0.25 : dpP0.Y = NeckPt2.Y + (udtSetting.FacingWidth * 2)
            dpP1.X = 0 : dpP1.Y = NeckPt2.Y + (udtSetting.FacingWidth * 2)
            Call AddArcBP(P0, dpP0, dpP1)

            'GRAIN MARKING
            dpP0.X = -(FChest - 2) : dpP0.Y = 1
            ' dpP1 is replaced by a point 2 * FChest from dpP0 at a 45-degree angle, giving a bias
            ' grainline. Both ends are then shifted one unit right before drawing.
            dpP1.X = FChest + 2 : dpP1.Y = 1

            LinePt(dpP0, dpP1, -(FChest * 2), -DEG2RAD(-45), dpP1)

            dpP0.X = dpP0.X + 1
            dpP1.X = dpP1.X + 1

            DrawGrainline(dpP0, dpP1)

            'SEAMS
            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name

            GeneralError(sProcName, ex)
        End Try
    End Sub

    '----------------------------------------------------------------------------------------------

    '                                    CHEMISE REINE
    '
    '----------------------------------------------------------------------------------------------

    Sub ChemiseReine()
        'Construction Variables
        Dim BArmscyeTop As Point2d
        ' Drafts the chemise front and back as one layer-100 piece, plus a shoulder strap on layer
        ' 101. It then calls GeneralFacing for a back binding and ChemiseSleeve. Layers 129 and
        ' 119 are not drawn here, but are moved after those calls.
        Dim BStrapLenTC As Point2d
        Dim FStrapLenTC As Point2d
        Dim BStrapLenQC As Point2d
        Dim FStrapLenQC As Point2d
        Dim AlignPt1 As Point2d
        Dim AlignPt2 As Point2d
        ' ConstScale multiplies a quarter of gdBodyWidth to set how far each strap-length line
        ' sits from the body. Example: with gdBodyWidth 20, the offset is 5 * 6 = 30.
        Dim ConstScale As Double = 6

        'Set Active Layers
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        'Get the needed measurements.
        GetChest(FChest, BChest)
        ' Depth here is two thirds of Cf, not the Cb-based depth used by the sheath procedures.
        Depth = udtMeas.Cf / 3 * 2

        FrontFinLength = -udtSetting.FinLength
        FArmDepth.X = -FChest
        FArmDepth.Y = Depth - udtSetting.Armdrop

        'TC
        BStrapLenTC.X = ((gdBodyWidth * 0.25) * ConstScale)
        BStrapLenTC.Y = udtMeas.Cf - udtSetting.FNeckDepth

        FStrapLenTC.X = BStrapLenTC.X
        FStrapLenTC.Y = FrontFinLength

        'QC
        BStrapLenQC.X = FArmDepth.X - ((gdBodyWidth * 0.25) * ConstScale)
        BStrapLenQC.Y = udtMeas.Cb - udtSetting.BNeckDepth

        FStrapLenQC.X = BStrapLenQC.X
        ' The QC line reaches TrainLength further down than the TC line, which ends at the
        ' finished length.
        FStrapLenQC.Y = FrontFinLength - udtSetting.TrainLength

        FSideHem.X = FArmDepth.X
        FSideHem.Y = FStrapLenTC.Y

        'NECKSHAPES
        Call CalcNeckline()
        Call CalcNeckShoulderPoints()

        'FRONT CHEST ARC
        Call CalcFrontArmhole(FArmDepth, ArmscyeTop)
        ' The back armscye top is raised or lowered to the front armscye top's height so both arcs
        ' start level.
        Call CalcBackArmhole(FArmDepth, BArmscyeTop)
        BArmscyeTop.Y = ArmscyeTop.Y

        ' The final heights of the strap-length lines are set here from the armhole: QC is level
        ' with the armscye tops, and TC is three units below them.
        BStrapLenQC.Y = BArmscyeTop.Y
        BStrapLenTC.Y = ArmscyeTop.Y - (3)

        'Draw the Front and Back Strap Lengths
        Call AddLineBP(BStrapLenTC, FStrapLenTC)
        DrawMarkings(BStrapLenQC, FStrapLenQC)

        'Draw the fold lines for strap and facing
        If udtSetting.SeamAll > 0 Then
            ' When seams are on, short marks extend SeamAll beyond each end of the QC line, above
            ' the back end and below the front end.
            dpP0.X = BStrapLenQC.X : dpP0.Y = BStrapLenQC.Y + udtSetting.SeamAll
            DrawMarkings(BStrapLenQC, dpP0)
            dpP0.X = FStrapLenQC.X : dpP0.Y = FStrapLenQC.Y - udtSetting.SeamAll
            DrawMarkings(FStrapLenQC, dpP0)
        End If

        'Draw the center front neckline.
        dpP0.X = BStrapLenTC.X - (0.25) : dpP0.Y = BStrapLenTC.Y
        Call AddArcBP(BStrapLenTC, dpP0, ArmscyeTop)

        'Draw center back neckine.
        LocatePtArc(ArmscyeTop, dpP0, BStrapLenTC, udtSetting.StrapWidth, dpP0)
        ' This point lies StrapWidth along the neckline arc from the armscye top, and the filled
        ' rectangle marks where the strap edge meets the neckline.
        FilledRectangleMarking(dpP0)

        ' The filled circle sits StrapWidth inward from the back armscye top, the counterpart on
        ' the back edge.
        Call AddLineBP(BStrapLenQC, BArmscyeTop)
        dpP0.X = BArmscyeTop.X - udtSetting.StrapWidth : dpP0.Y = BArmscyeTop.Y
        FilledCircleMarking(dpP0)

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        Call AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        RectangleMarking(ArmscyeTop)

        LArmMid.X = BArmscyeTop.X
        LArmMid.Y = BArmscyeTop.Y - 0.25
        Call AddArcBP(BArmscyeTop, LArmMid, FArmDepth)
        CircleMarking(BArmscyeTop)

        'Draw the side seam for facing
        Call AddLineBP(FStrapLenTC, FSideHem)

        'Draw strap length pleat
        Call LocateMid(FSideHem, FStrapLenQC, P0)
        ' The pleat is two arcs meeting at the midpoint of the hem line: one from the QC end
        ' bowing 0.25 right, and one from the side hem bowing 0.25 left.
        dpP0.X = FStrapLenQC.X + (0.25)
        dpP0.Y = FStrapLenQC.Y
        Call AddArcBP(FStrapLenQC, dpP0, P0)
        dpP0.X = FSideHem.X - (0.25)
        dpP0.Y = FSideHem.Y
        Call AddArcBP(FSideHem, dpP0, P0)

        'Draw the alignment points for the back alignment
        AlignPt1.X = BStrapLenTC.X : AlignPt1.Y = 0
        ' Two horizontal guide lines span the TC and QC positions, one at Y = 0 and one at
        ' RaiseWaist, with a rectangle mark two units below zero.
        AlignPt2.X = BStrapLenQC.X : AlignPt2.Y = 0
        DrawMarkings(AlignPt1, AlignPt2)
        AlignPt1.X = BStrapLenTC.X : AlignPt1.Y = udtSetting.RaiseWaist
        AlignPt2.X = BStrapLenQC.X : AlignPt2.Y = udtSetting.RaiseWaist
        DrawMarkings(AlignPt1, AlignPt2)

        dpP0.X = AlignPt1.X : dpP0.Y = -(2)
        RectangleMarking(dpP0)

        dpP0.X = FArmDepth.X + 2 : dpP0.Y = FArmDepth.Y
        gsPieceName = "Front/Back"
        DrawStyleText(dpP0, 100)

        'FRONT GATHERING STRAP Right DRAWN HERE
        gActiveCAD.SetLayer(-1, 101)
        gActiveCAD.SetColor(-1, colUCFront)

        dpP0.X = 0 : dpP0.Y = 0
        ' Example: with gdFArmTop 7 and gdBArmTop 8, the strap is 7 + 8 + 3 = 18 long, and its top
        ' edge arc dips 0.375 at X = 9.
        dpP1.X = gdFArmTop + gdBArmTop + (3) : dpP1.Y = 0

        Call AddLineBP(dpP0, dpP1)

        FilledCircleMarking(dpP0)
        FilledRectangleMarking(dpP1)

        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = 0 : dpP1.Y = udtSetting.StrapWidth

        Call AddLineBP(dpP0, dpP1)

        dpP0.X = gdFArmTop + gdBArmTop + (3) : dpP0.Y = 0
        dpP1.X = gdFArmTop + gdBArmTop + (3) : dpP1.Y = udtSetting.StrapWidth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.StrapWidth
        dpP1.X = (gdFArmTop + gdBArmTop + (3)) / 2 : dpP1.Y = udtSetting.StrapWidth - (0.375)
        dpP2.X = gdFArmTop + gdBArmTop + (3) : dpP2.Y = udtSetting.StrapWidth

        AddArcBP(dpP0, dpP1, dpP2)

        ' The end and middle marks use the same filled circle, filled rectangle and outline shapes
        ' placed on the front/back piece.
        FilledRectangleMarking(dpP1)
        CircleMarking(dpP0)
        RectangleMarking(dpP2)

        dpP0.X = dpP1.X : dpP0.Y = udtSetting.StrapWidth / 2
        gsPieceName = "Shoulder Strap"
        DrawText(dpP0, 101)

        'SEAMS
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

        ' The binding is sized by setting the global facing width to twice BChest and its length
        ' to 1 before GeneralFacing reads them.
        gdFacingWidth = BChest * 2
        gdFacingLength = 1
        gsPieceName = "Back Binding"
        GeneralFacing(True, False)

        ChemiseSleeve()

        ' The strap moves up 20, layer 129 moves left by 2.5 back chest widths, and layer 119
        ' moves right of the TC line by 10.
        dpP0.X = 0 : dpP0.Y = 20
        SeparatePieces(101, dpP0)
        dpP0.X = -((BChest * 2.5)) : dpP0.Y = 20
        SeparatePieces(129, dpP0)
        dpP0.X = BStrapLenTC.X + 10 : dpP0.Y = 0
        SeparatePieces(119, dpP0)
    End Sub


End Module
