Module modPeplumGoredStyles
    'Private Variables
    Private BUDartPoint As Point2d
    Private ArmscyeTop As Point2d
    Private FArmDepth As Point2d
    Private BArmDepth As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private BSideWaist As Point2d
    Private FWDart As Double
    Private FHip As Double
    Private BHip As Double
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    Private FSideWaist As Point2d
    Private FUDartPoint As Point2d
    Private LegLength As Double
    Private P0 As Point2d
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private BWDart As Double
    Private BWaist As Double

    ''' <summary>
    ''' Front is drawn toward negative X from center front at X = 0, with the waist at Y =
    ''' FrontFinLength. The shared module fields are overwritten here and later read by the back
    ''' procedures.
    ''' </summary>
    Friend Sub PeplumArmscyePrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'Find Out How Much Material to Add to the Length of the Waist
            Select Case udtStyle.BeltedFront
                ' The belt width is added only when the front is belted. The waist line then sits
                ' at this Y, not at 0.
                Case True : FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else : FrontFinLength = udtSetting.RaiseWaist
            End Select
            Select Case udtStyle.BeltedBack
                Case True : BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else : BackFinLength = udtSetting.RaiseWaist
            End Select

            'Get the Chest, Waist, Hip Measurments
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Get the Upper Dart Postion
            FUDartPoint.X = -(udtSetting.FTorsoDartPosition)
            FUDartPoint.Y = udtSetting.UFDartLength

            ' Only Cb is divided, because division binds tighter than subtraction. For example, Cf
            ' 16 and Cb 15 give 16 - 5 - 1 = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            'Locate Point at Waist
            If udtStyle.WaistFit = 1 Then
                FSideWaist.X = -FWaist
            ElseIf udtStyle.WaistFit = 2 Then
                ' Fit 2 places the side waist halfway between the waist and the hip. Math.Abs
                ' keeps it moving outward even when the hip is smaller than the waist. For
                ' example, FWaist 7 and FHip 9 give X = -8.
                FSideWaist.X = -(FWaist + Math.Abs(((FHip - FWaist) / 2)))
            Else
                'Straight
                FSideWaist.X = FArmDepth.X
            End If
            FSideWaist.Y = FrontFinLength
            '***************************************************************************
            'Establish the FRONT WAIST DART
            'Get the Dart Width
            FWDart = GetFrontDartWidth()

            'Establish the Left FRONT DART POINT
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y

            'Establish the Right FRONT DART POINT
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y

            'Establish the NECK POINT
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Establish the SHOULDER POINT
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            ' ShoulderPt is both input and output, so the shoulder is placed from the already
            ' raised point. The length is passed negated.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'Get the measurement to the Underarm PT to the Center (ARMSCYE)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' The armscye top sits midway between the shoulder and the armhole depth, then shifts
            ' by FChestLevel. For example, shoulder Y 16 and depth Y 9 give 12.5 plus the level.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            'Get the Left MidArmPt
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            'Get the Leg Length of the Right Dart
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The shoulder split point is half the shoulder plus ShoulderDartPos from the neck.
            ' For example, shoulder 5 and pos 0.5 put it 3 from the neck.
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            '***************************************************************************************
            'Add the Front Neckline
            PeplumFrontNeckline(FrontFinLength, 100, colUFront)
            '***************************************************************************************
            'Add the Shoulder Line
            AddLineBP(NeckPt, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawUpperFrontArmhole(ShoulderPt, UarmMid, ArmscyeTop)
            '*****************************************************************************
            'Establish the Chest Dart
            'Get the Inseam Pt
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth
            'Locate Point
            Locate(ArmscyeTop, dpP0, 2, P0)
            AddArcBP(ArmscyeTop, P0, WaistRightDart)

            'Add the 1/4 Body Width
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            'Put the Layer and Color into Use
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Draw the Chest Dart
            AddArcBP(ArmscyeTop, P0, WaistLeftDart)
            '*****************************************************************************
            'Draw the Lower Front Armhole
            DrawLowerFrontArmhole(ArmscyeTop, LArmMid, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' The stored side seam length includes the belt, because the belt width is part of
            ' FrontFinLength. The back subtracts it again before matching.
            If udtStyle.BeltedFront Then
                gdFSideseamLength += udtSetting.BeltWidth
            End If
            AddLineBP(WaistLeftDart, FSideWaist)
            'Add a Grainline to the Piece
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            'Calculate the Waist Length
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            ' The waist length runs from center front to the side waist, less the dart width only
            ' when darts are drawn. For example, side waist X -8 and dart 1 give 7.
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength -= FWDart
            End If

            'Write the Piece Name for the Front

            dpP0.X = WaistRightDart.X
            ' Labels go 1 below armhole depth, inside each piece.
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            'Write the Piece Name for the Side Front
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            'Add the Seams if Any
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            'Get the Offset Point for the Separation of the Pieces for Marker
            GetSeparatePiecesFrontOffset(dpP0)
            'Seperate the Pieces for the Marker
            SeparatePieces(102, dpP0)

            If udtStyle.BeltedFront Then BeltFront()

            'Add the Peplum and its Various Styles
            If udtStyleText.UStyle <> "Tail Coat" Then
                Select Case udtStyleText.PeplumStyle
                    Case "Straight" : StraightPeplumFront(FSideWaist, FHip)
                    Case "Split" : StraightPeplumFront(FSideWaist, FHip)
                    ' Only the armscye princess and gored fronts offer a separate waistband. The
                    ' neckline princess front does not.
                    Case "Waistband" : PeplumWaistband()
                End Select
            End If

        Catch ex As Exception
            ' Any failure ends the front draft early. The back then reads whatever globals were
            ' already set.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
    '***************************************************************************************
    'Main Procedure for Drawing the Back for the PeplumArmscyePrincess Bodice
    Friend Sub PeplumArmscyePrincessBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Find Out How Much Material to Add to the Length of the Waist
        Select Case udtStyle.BeltedBack
            Case True : BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Case Else : BackFinLength = udtSetting.RaiseWaist
        End Select

        'Get the Chest, Waist, Hip Measurments
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        '*********************************************************************************
        'Get the Upper Dart Postion
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength

        ' Only Cb is divided. Cf 16 and Cb 15 give Depth 10, the same formula the front procedures
        ' use, so both armholes sit at the same level.
        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        'Locate Point at Waist
        If udtStyle.WaistFit = 1 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        ElseIf udtStyle.WaistFit = 2 Then
            ' Back coordinates are measured from center back at X = -gdBodyWidth. With gdBodyWidth
            ' 20, BWaist 7 and BHip 9, X = -(20 - 8) = -12.
            BSideWaist.X = -(gdBodyWidth - (BWaist + Math.Abs(((BHip - BWaist) / 2))))
        Else
            'Straight
            BSideWaist.X = BArmDepth.X
        End If
        BSideWaist.Y = BackFinLength
        '********************************************************************
        'Establish the BACK WAIST DART
        'Get the Dart Width
        BWDart = GetBackDartWidth()

        'Establish the Left BACK DART POINT
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = BSideWaist.Y

        'Establish the Right BACK DART POINT
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = BSideWaist.Y
        '****************************************************************************
        'Add the Back Neckline

        PeplumBackNeckline(BackFinLength, 104, colUBack)
        '****************************************************************************
        'Establish the SHOULDER POINT
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'Establish the NECK POINT
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        '****************************************************************************
        'Add the Back Shoulder Line
        DrawBackShoulderLine(NeckPt, ShoulderPt)
        '****************************************************************************
        'Get the measurement to the UarmMid
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        '*************************************************************************************************************'
        'Add the Upper Back Armhole and get the Armscye Top Point
        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        '**************************************************************************************************************'
        'Establish the Chest Dart
        'Get the Inseam Pt
        dpP0.X = -(gdBodyWidth - BChest / 2)
        dpP0.Y = Depth
        'Locate Point
        Locate(ArmscyeTop, dpP0, 2, P0)
        AddArcBP(ArmscyeTop, P0, WaistLeftDart)

        'Add the 1/4 Body Width
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)
        '**************************************************************************************************************'
        'LOWER BACK PIECE
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        'Locate Points for establishing the BACK
        Select Case udtStyle.BeltedBack
            ' The back side seam is made as long as the front one: BArmDepth is moved along the
            ' line from BSideWaist so the back seam matches gdFSideseamLength, which only a front
            ' procedure sets. The front must be drafted before the back, or this uses a stale or
            ' zero length.
            Case False : Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            ' gdFSideseamLength includes the belt width when the front is belted, so that width is
            ' taken off again before the back seam is matched to it.
            Case True : Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select

        'Draw the Chest Dart
        'Get the Inseam Pt
        dpP0.X = -(gdBodyWidth - BChest / 2)
        dpP0.Y = Depth
        AddArcBP(ArmscyeTop, P0, WaistRightDart)
        '**************************************************************************************************************'
        'Draw the Lower Back Armhole
        DrawLowerBackArmhole(ArmscyeTop, LArmMid, BArmDepth)
        'Add the Side Waist and then Add the Waist Line
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)
        '************************************************************************************************************'
        'Draw the GrainLine
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)
        '**************************************************************************************************************'
        'Calculate the Waist Length
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        ' The back waist is measured from center back. For example, gdBodyWidth 20 and
        ' BSideWaist.X -12 give 8, less the dart width if there are darts.
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            gdBWaistLength -= BWDart
        End If
        '**************************************************************************************************************'
        'Write the Piece Name for the Back
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        'Write the Piece Name for the Side Back
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        '*********************************************************************************************************'
        'Add the Seams if Any
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        '*********************************************************************************************************'
        'Get the Offset Point for the Separation of the Pieces for Marker
        GetSeparatePiecesBackOffset(dpP0)
        'Seperate the Pieces for the Marker
        SeparatePieces(105, dpP0)
        'Store the x offset for the Back Waistband
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        'Store the x offset for the Back Waistband
        gdBackXOffset = dpP0.X
        '*********************************************************************************************************'
        'Add the Back Belt
        If udtStyle.BeltedBack Then BeltBack()

        'Add the Peplum and its Various Styles
        If udtStyleText.UStyle <> "Tail Coat" Then
            Select Case udtStyleText.PeplumStyle
                Case "Straight" : StraightPeplumBack(BSideWaist, BHip)
                Case "Split" : StraightPeplumBack(BSideWaist, BHip)
            End Select
        Else
            TailCoatPeplum()
        End If
    End Sub

    Friend Sub PeplumGoredFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'Find Out How Much Material to Add to the Length of the Waist
            Select Case udtStyle.BeltedFront
                Case True : FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else : FrontFinLength = udtSetting.RaiseWaist
            End Select
            Select Case udtStyle.BeltedBack
                Case True : BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else : BackFinLength = udtSetting.RaiseWaist
            End Select

            'Get the Chest, Waist, Hip Measurments
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Get the Upper Dart Postion
            FUDartPoint.X = -(udtSetting.FTorsoDartPosition)
            FUDartPoint.Y = udtSetting.UFDartLength

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            'Locate Point at Waist
            If udtStyle.WaistFit = 1 Then
                FSideWaist.X = -FWaist
            ElseIf udtStyle.WaistFit = 2 Then
                FSideWaist.X = -(FWaist + Math.Abs(((FHip - FWaist) / 2)))
            Else
                'Straight
                FSideWaist.X = FArmDepth.X
            End If
            FSideWaist.Y = FrontFinLength
            '***************************************************************************
            'Establish the FRONT WAIST DART
            'Get the Dart Width
            FWDart = GetFrontDartWidth()

            'Establish the Left FRONT DART POINT
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y

            'Establish the Right FRONT DART POINT
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y
            '***************************************************************************************
            'Add the Front Neckline
            PeplumFrontNeckline(FrontFinLength, 100, colUFront)
            '***************************************************************************************

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Establish the SHOULDER POINT
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            'Get the measurement to the Underarm PT to the Center (ARMSCYE)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            'Get the Left MidArmPt
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'Get the Leg Length of the Right Dart
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            ' ShoulderRight splits the shoulder into the front and side front parts. The front
            ' keeps NeckPt to ShoulderRight, and layer 102 takes ShoulderRight to ShoulderPt.
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            '***************************************************************************************
            'Add the Shoulder Line and Form the Shoulder Dart
            AddLineBP(NeckPt, ShoulderRight)
            ' P0 sits 0.25 above the waist dart leg, so the arc from the shoulder passes just
            ' above the waist before ending at the leg.
            P0.X = WaistRightDart.X
            P0.Y = WaistRightDart.Y + 0.25
            AddArcBP(ShoulderRight, P0, WaistRightDart)
            'Add the 1/4 Body Width
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)
            '*********************************************************************************************************
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderRight, ShoulderPt)
            ' This uses the left leg with the same 0.25 lift, so the side front seam mirrors the
            ' front seam.
            P0.X = WaistLeftDart.X
            P0.Y = WaistLeftDart.Y + 0.25
            AddArcBP(ShoulderRight, P0, WaistLeftDart)
            '*********************************************************************************************************
            'Draw the Lower Front Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)
            If udtStyle.BeltedFront Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist) + udtSetting.BeltWidth
            Else
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(FSideWaist, WaistLeftDart)
            If udtStyle.BeltedFront Then gdFSideseamLength += udtSetting.BeltWidth
            'Add a Grainline to the Piece
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            'Calculate the Waist Length
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength -= FWDart
            End If
            '*********************************************************************************************************************
            'Write the Piece Name for the Front

            dpP0.X = WaistRightDart.X
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            'Write the Piece Name for the Side Front
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            'Add the Seams if Any
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            'Get the Offset Point for the Separation of the Pieces for Marker
            GetSeparatePiecesFrontOffset(dpP0)
            'Seperate the Pieces for the Marker
            SeparatePieces(102, dpP0)

            If udtStyle.BeltedFront Then BeltFront()

            'Add the Peplum and its Various Styles
            If udtStyleText.UStyle <> "Tail Coat" Then
                Select Case udtStyleText.PeplumStyle
                    Case "Straight" : StraightPeplumFront(FSideWaist, FHip)
                    Case "Split" : StraightPeplumFront(FSideWaist, FHip)
                    Case "Waistband" : PeplumWaistband()
                End Select
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reads gdFShLth and gdFSideseamLength left by the gored front. Errors are not caught here.
    ''' </summary>
    Friend Sub PeplumGoredBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'Find Out How Much Material to Add to the Length of the Waist
        Select Case udtStyle.BeltedBack
            Case True : BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Case Else : BackFinLength = udtSetting.RaiseWaist
        End Select

        'Get the Chest, Waist, Hip Measurments
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        '*********************************************************************************
        'Get the Upper Dart Postion
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1.0#

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        'Locate Point at Waist
        If udtStyle.WaistFit = 1 Then
            BSideWaist.X = -(gdBodyWidth - BWaist)
        ElseIf udtStyle.WaistFit = 2 Then
            BSideWaist.X = -(gdBodyWidth - (BWaist + Math.Abs(((BHip - BWaist) / 2))))
        Else
            'Straight
            BSideWaist.X = BArmDepth.X
        End If
        BSideWaist.Y = BackFinLength
        '********************************************************************
        'Establish the BACK WAIST DART
        'Get the Dart Width
        BWDart = GetBackDartWidth()

        'Establish the Left BACK DART POINT
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = BSideWaist.Y

        'Establish the Right BACK DART POINT
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = BSideWaist.Y
        '****************************************************************************
        'Add the Back Neckline

        PeplumBackNeckline(BackFinLength, 104, colUBack)
        '****************************************************************************	
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        'Establish the SHOULDER POINT
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        If udtSetting.ShoulderLength <> 0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25
        End If
        ' The back shoulder is made as long as the front shoulder, using gdFShLth from the front
        ' procedure. If the back is drafted first, the value is stale or zero.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'Get the Leg Length of the Right Dart
        LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos
        ' The dart leg is measured along the back neck to shoulder line toward the adjusted
        ' ShoulderPt. For example, with gdFShLth 5 and ShoulderDartPos 0.5, the
        ' point lies 3 from the neck.
        Locate(NeckPt, ShoulderPt, LegLength, ShoulderLeft)
        '****************************************************************************
        'Add the Back Shoulder Line and Form the Shoulder Dart
        AddLineBP(NeckPt, ShoulderLeft)
        ' The back and side back seams each run from ShoulderLeft to their own dart leg, through a
        ' point 0.25 above it.
        P0.X = WaistLeftDart.X
        P0.Y = WaistLeftDart.Y + 0.25
        AddArcBP(ShoulderLeft, P0, WaistLeftDart)
        'Add the 1/4 Body Width
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, WaistLeftDart)
        '****************************************************************************	
        'Put Layer and Color in use
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        'Draw Lines Across the Back Shoulder
        AddLineBP(ShoulderLeft, ShoulderPt)
        P0.X = WaistRightDart.X
        P0.Y = WaistRightDart.Y + 0.25
        AddArcBP(ShoulderLeft, P0, WaistRightDart)
        '**************************************************************************************************** 

        'Draw the Lower Back Armhole
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        'Locate Points for establishing the BACK
        Select Case udtStyle.BeltedBack
            ' The back side seam takes its length from gdFSideseamLength, which the gored front
            ' sets, so the front must run first. When the front is belted, that value includes
            ' BeltWidth.
            Case False : Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            Case True : Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
        End Select
        'Add the Side Waist and then Add the Waist Line
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)

        'Draw the GrainLine
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = FrontFinLength + 3
        DrawGrainline(dpP0, dpP1)
        '**************************************************************************************************************'
        'Calculate the Waist Length
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            gdBWaistLength -= BWDart
        End If
        '**************************************************************************************************************'
        'Write the Piece Name for the Back
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        'Write the Piece Name for the Side Back
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        '###############################################################################################
        'Add the Seams if Any
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If
        If udtSetting.SeamAll > 0 Then
            AddSeams(105, colUSBack, True)
        End If
        '****************************************************************************************************
        dpP0.X = -8
        dpP0.Y = 0
        'Seperate the Pieces for the Marker
        SeparatePieces(105, dpP0)
        'Store the x offset for the Back Waistband
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 5
        SeparatePieces(104, dpP0)
        'Store the x offset for the Back Waistband
        gdBackXOffset = dpP0.X
        '*********************************************************************************************************'
        'Add the Back Belt
        If udtStyle.BeltedBack Then BeltBack()

        'Add the Peplum and its Various Styles
        If udtStyleText.UStyle <> "Tail Coat" Then
            Select Case udtStyleText.PeplumStyle
                Case "Straight" : StraightPeplumBack(BSideWaist, BHip)
                Case "Split" : StraightPeplumBack(BSideWaist, BHip)
            End Select
        Else
            TailCoatPeplum()
        End If
    End Sub
    '***************************************************************************************
    'Main Procedure for Drawing the Front for the PeplumNecklinePrincess Bodice
    Friend Sub PeplumNecklinePrincessFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            'Find Out How Much Material to Add to the Length of the Waist
            Select Case udtStyle.BeltedFront
                Case True : FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else : FrontFinLength = udtSetting.RaiseWaist
            End Select
            Select Case udtStyle.BeltedBack
                Case True : BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else : BackFinLength = udtSetting.RaiseWaist
            End Select

            'Get the Chest, Waist, Hip Measurments
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            'Get the Upper Dart Postion
            FUDartPoint.X = -(udtSetting.FTorsoDartPosition)
            FUDartPoint.Y = udtSetting.UFDartLength

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            'Locate Point at Waist
            If udtStyle.WaistFit = 1 Then
                FSideWaist.X = -FWaist
            ElseIf udtStyle.WaistFit = 2 Then
                FSideWaist.X = -(FWaist + Math.Abs(((FHip - FWaist) / 2)))
            Else
                'Straight
                FSideWaist.X = FArmDepth.X
            End If
            FSideWaist.Y = FrontFinLength
            '***************************************************************************
            'Establish the FRONT WAIST DART
            'Get the Dart Width
            FWDart = GetFrontDartWidth()

            'Establish the Left FRONT DART POINT
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y

            'Establish the Right FRONT DART POINT
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y
            '***************************************************************************************
            'Add the Front Neckline
            PeplumFrontNeckline(FrontFinLength, 100, colUFront)
            '***************************************************************************************
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Establish the SHOULDER POINT
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'Get the measurement to the Underarm PT to the Center (ARMSCYE)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            'Get the Left MidArmPt
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            'Get the LegLength for the Upper Dart
            dpP0.X = WaistRightDart.X
            dpP0.Y = udtSetting.UFDartLength
            ' P0 is 3 from the mid neck point toward the upper dart level at the right leg's X.
            ' Both princess seams curve through it.
            Locate(gdpMidFNeckPt, dpP0, 3, P0)
            ' Without torso darts, the princess seam is a straight line from the mid neck to the
            ' waist.
            Select Case udtStyle.NumFTorsoDarts
                Case 0 : AddLineBP(gdpMidFNeckPt, WaistRightDart)
                Case Else : AddArcBP(gdpMidFNeckPt, P0, WaistRightDart)
            End Select

            'Add the 1/4 Body Width
            dpP0.X = 0
            dpP0.Y = WaistRightDart.Y
            AddLineBP(dpP0, WaistRightDart)
            '***************************************************************************************
            'Add the Shoulder Line
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            'Establish the NECK POINT
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            'Establish the SHOULDER POINT
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'Get the LegLength for the Left Upper Dart
            Select Case udtStyle.NumFTorsoDarts
                Case 0 : AddLineBP(gdpMidFNeckPt, WaistLeftDart)
                Case Else : AddArcBP(gdpMidFNeckPt, P0, WaistLeftDart)
            End Select

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)

            'Draw the Lower Front Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            AddLineBP(WaistLeftDart, FSideWaist)
            If udtStyle.BeltedFront Then gdFSideseamLength += udtSetting.BeltWidth

            'Add a Grainline to the Piece
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            'Calculate the Waist Length
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength -= FWDart
            End If
            '*********************************************************************************************************************
            'Write the Piece Name for the Front
            dpP0.X = WaistRightDart.X
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            'Write the Piece Name for the Side Front
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            'Add the Seams if Any
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If
            'Get the Offset Point for the Separation of the Pieces for Marker
            GetSeparatePiecesFrontOffset(dpP0)
            'Seperate the Pieces for the Marker
            SeparatePieces(102, dpP0)
            '*********************************************************************************************************'
            'Add the Front Belt
            If udtStyle.BeltedFront Then BeltFront()

            'Add the Peplum and its Various Styles
            If udtStyleText.UStyle <> "Tail Coat" Then
                Select Case udtStyleText.PeplumStyle
                    Case "Straight" : StraightPeplumFront(FSideWaist, FHip)
                    Case "Split" : StraightPeplumFront(FSideWaist, FHip)
                End Select
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
