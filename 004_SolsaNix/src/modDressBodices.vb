Option Strict Off
Option Explicit On

Imports SolsaNix.modCalculations
Imports SolsaNix.modConvertXData
Imports SolsaNix.modDartCalculations
Imports SolsaNix.modDrawShoulderlines
Imports SolsaNix.modEmpireWaistlines
Imports SolsaNix.modErrorCodes
Imports SolsaNix.modFunctionCalls
Imports SolsaNix.modLayerConstants
Imports SolsaNix.modLIBGlobals
Imports SolsaNix.modMarkings
Imports SolsaNix.modNecklineCalculations
Imports SolsaNix.modNecklines
Imports SolsaNix.modNecklineShapesFront
Imports SolsaNix.modNecklineClosuresBack
Imports SolsaNix.modSheathHemlineShapes
Imports SolsaNix.modStructures
Imports SolsaNix.modText
Imports SolsaNix.modArmholeCalculations
Imports SolsaNix.modNecklineClosuresFront

''' <summary>
''' Every point and measure below is a module-level field shared by all the drafting subs. A value
''' left by one sub stays in place for the next, so each sub must set a field before it reads it.
''' </summary>
Module modDressBodices
    ' Dress Variables
    Dim bReturnVal As Boolean

    '''''''''''''''''''''''''''''''''''''''''''''''
    ' FRONT FCenter
    '''''''''''''''''''''''''''''''''''''''''''''''
    Dim CfNeckPt As Point2d

    '''''''''''''''''''''''''''''''''''''''''''''''
    ' FRONT BCenter
    '''''''''''''''''''''''''''''''''''''''''''''''
    Dim CbNeckPt As Point2d     ' Back Neckpoint

    '''''''''''''''''''''''''''''''''''''''''''''''
    ' FRONT/BACK VARIABLES
    '''''''''''''''''''''''''''''''''''''''''''''''
    Dim BLDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim BNeckPt As Point2d
    Dim BUDartPoint As Point2d

    Dim FArmDepth As Point2d
    Dim ArmscyeTop As Point2d       ' Front Armscye
    Dim ArmscyeBottom As Point2d    ' Front Armscye
    Dim ShoulderLeft As Point2d     ' Front Shoulder Left
    Dim ShoulderRight As Point2d    ' Front Shoulder Right
    Dim NeckPt As Point2d           ' Neck Point
    Dim ShoulderPt As Point2d       ' Shoulder Point
    Dim LArmMid As Point2d          ' Left Arm Middle
    Dim UarmMid As Point2d          ' Upper Arm Middle
    Dim BChest As Double            ' Back Chest
    Dim BSideWaist As Point2d       ' Back Side Waist

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d

    Dim FChest As Double            ' Front Chest
    Dim Depth As Double
    Dim FWaist As Double            ' Front waist
    Dim FSideWaist As Point2d       ' Front Side Waist

    Dim FUDartPoint As Point2d

    Dim P0 As Point2d
    Dim P1 As Point2d

    ' Waist
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim FHip As Double
    Dim BHip As Double

    Dim BustAdj As Double
    Dim BWaist As Double

    Dim HemAllowance As Double
    Dim FExtension As Double
    Dim BExtension As Double

    '''''''''''''''''''''''''''''''''''''''''''''''
    ' NECKLINE VARIABLES
    '''''''''''''''''''''''''''''''''''''''''''''''

    ' Front Right

    Dim RFArmDepth As Point2d
    Dim RFSideWaist As Point2d
    ' Back Left 
    Dim LBArmDepth As Point2d
    Dim LBSideWaist As Point2d

    Dim RArmscyeTop As Point2d
    Dim RUArmMid As Point2d
    Dim RLArmMid As Point2d

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Front Bodice NECKLINE with One shoulder
    ' Darts originate at the side seam
    ' With RIGHT ARM Sleeve
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressFront()  ' Front Body piece
        ' Errors here go to GeneralError under this sub's name. The back subs have no Try, so
        ' their errors go to whoever called them.
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            GetFrontDartPoint(FUDartPoint, dpP0)
            ' Find front & back chest
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Find the sidewaist 
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            ' Depth is half the Cb measurement. For example, Cb = 16 gives Depth = 8.
            Depth = udtMeas.Cb / 2 ' Back Depth
            FArmDepth.X = -FChest
            ' Arm depth is half Cb, plus twice the bust adjustment, minus the arm drop. For
            ' example, Cb = 16, BustAdj = 0.25 and Armdrop = 1 give Y = 8 + 0.5 - 1 = 7.5.
            FArmDepth.Y = (udtMeas.Cb / 2) + (BustAdj * 2) - udtSetting.Armdrop

            CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' DRAW FRONT NECKLINE
            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            ' Assign the values to the variables
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The 0.25 nudge only applies when a shoulder length setting is in use. With a setting
            ' of zero, ShoulderPt keeps the Y of gdpFShldPt.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' GET OTHER FRONT POINTS and DRAW SHOULDERLINES 
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' SET A CIRCLE AND THEN CHANGE ARM DEPTH TO THE CIRCLE
            ' THIS MAKES IT EASY TO DRAW THE SLEEVE
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' Fit 3 puts the side waist straight under the arm depth. The darts above were already
            ' worked out from the shaped side waist, and gdpFSideWaist is only published after
            ' this override.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                ' Length 2 ends the drawn seam at the empire side waist point. gdFSideseamLength
                ' is still measured to FSideWaist.
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else ' All other lengths
                    AddLineBP(FArmDepth, FSideWaist)              ' Draw side Seam
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            ' DRAW WAISTLINE
            EmpireFrontWaistline()

            ' The label sits 2 units to the right of the shoulder point, at arm depth level.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y

            ' Print Pattern Piece Name 
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(methodName, ex)
        End Try

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' BACK - Dress Empire Back waist
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressBack() ' Back body piece
        ' This sub has no error handler, so any exception goes straight to the caller.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Find the sidewaist 
        GetBackSideWaist(BChest, BWaist, BSideWaist)
        ' Calculations
        Depth = udtMeas.Cb / 2 ' Back Depth
        ' The back piece is measured from the center back line at X = -gdBodyWidth. For example,
        ' gdBodyWidth = 20 and BChest = 8 put the arm depth at X = -12.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        Dim _BNeck As Point2d
        _BNeck.X = gdpBNeckPt.X
        _BNeck.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' _BNeck is a local copy, so gdpBNeckPt itself is not moved by this shoulder step.
        Locate(_BNeck, ShoulderPt, gdFShLth, ShoulderPt)

        Select Case udtStyle.BNeckline
            ' Neckline style 7 draws its own shoulder, armhole and neckline. The 70 and -87 degree
            ' angles set the directions of the offset points used as arc guides.
            Case 7
                ' DRAW SHOULDERLINE
                Locate(ShoulderPt, gdpBNeckPt, 0.25, P0)
                LinePt(ShoulderPt, P0, 0.25, DEG2RAD(70), P0)

                'calculate back width and cross reference point for arc
                Locate(BArmDepth, BSideWaist, Math.Abs(BArmDepth.X * 0.67), P1)
                ' The guide point is offset by two thirds of the arm depth width. For example, X =
                ' -12 gives a distance of 8.04, after which the chest width and level settings are
                ' added.
                LinePt(BArmDepth, P1, Math.Abs(BArmDepth.X * 0.67), DEG2RAD(-87), P1)

                P1.X = P1.X + udtSetting.BChestWidth
                P1.Y = P1.Y + udtSetting.BChestLevel

                dpP1.X = BArmDepth.X - 0.25
                dpP1.Y = BArmDepth.Y - 0.01

                AddArcBP(BArmDepth, dpP1, P1)

                ' CALCULATE AND DRAW WIDTH AND NECK LINE
                Call Locate(ShoulderPt, P0, (ShoulderPt.Y / 7), P0)
                P0.X = P0.X + udtSetting.BNeckWidth
                P0.Y = P0.Y + udtSetting.BNeckHeight
                AddLineBP(ShoulderPt, P0)

                ' CALCULATE AND DRAW NECKLINE
                dpP1.X = P1.X - 0.1
                dpP1.Y = P1.Y + 0.1
                AddArcBP(P0, dpP1, P1)
                AddLineBP(_BNeck, ShoulderPt)
            Case Else
                ' DRAW BACK SHOULDERLINE
                DrawBackShoulderLine(_BNeck, ShoulderPt)
                DrawBackArmhole(_BNeck, ShoulderPt, BArmDepth)
        End Select

        ' Length 2 ends the back side seam at the empire back side waist, the same way as the
        ' front.
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        ' Print Pattern Piece Name 
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The label is drawn before the layer is separated, so it moves with the piece.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        ' Both offsets take the shifted position, so pieces drawn later line up with the moved
        ' back.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    ''''' DESIGN Empire Bodice FRONT
    '''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressOneShoulderFront() ' Front body piece
        ' The right side of this piece is a mirror of the left. giFBodySide marks which side is
        ' being drawn and is returned to 0 at the end.
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0


            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            Depth = udtMeas.Cb / 2 ' Back Depth
            FArmDepth.X = -FChest
            ' The arm depth formula is the same as in DressFront. For example, Cb = 16, BustAdj =
            ' 0.25 and Armdrop = 1 give 7.5.
            FArmDepth.Y = (udtMeas.Cb / 2) + (BustAdj * 2) - udtSetting.Armdrop

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Assign the values to the variables
            ' Off shoulder neckpoint is based on the underarm strap
            '  ShoulderPt point at bustpoint - underarm strap width
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Set up so DrawFrontArmhole will draw an armhole
            ' that ends with a vertical tangent
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ' The top armscye point sits 0.25 past the upper arm middle, less the front chest
            ' width setting.
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' This is halfway between shoulder height and arm depth, plus the chest level setting.
            ' For example, a shoulder Y of 15 and an arm depth Y of 7.5 give 11.25.
            ArmscyeTop.Y = (ShoulderPt.Y) - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            DrawBustPt()

            ' GET OTHER FRONT POINTS and DRAW SHOULDERLINES 
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' SET A CIRCLE AND THEN CHANGE ARM DEPTH TO THE CIRCLE
            ' THIS MAKES IT EASY TO DRAW THE SLEEVE
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            ' TO GET STRAIGHT SIDESEAM
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else ' All other lengths
                    AddLineBP(FArmDepth, FSideWaist)              ' Draw side Seam
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            ' DRAW WAISTLINE
            EmpireFrontWaistline()

            ' From here on the drawing is for side 1, the mirrored right front.
            giFBodySide = 1

            ' Draw the bustpoint
            DrawBustPt()

            ' DRAW RIGHT FRONT SIDE
            FArmDepth.X = -FArmDepth.X

            ' Negating X mirrors the point across the center front line at X = 0. For length 2,
            ' the mirror is taken from the empire side waist instead.
            Select Case udtStyle.ULength
                Case 2
                    FSideWaist.X = -gdpEmpireFSideWaist.X
                    FSideWaist.Y = gdpEmpireFSideWaist.Y
                Case Else
                    FSideWaist.X = -FSideWaist.X
            End Select

            ' On the mirrored side, the guide point sits 0.25 left of and 0.05 above the arm
            ' depth.
            dpP0.X = FArmDepth.X - 0.25
            dpP0.Y = FArmDepth.Y + 0.05
            AddArcBP(NeckPt, dpP0, FArmDepth)

            ' Make arc so it can't be moved
            bReturnVal = gActiveCAD.Last(glEHandle0)
            ' If no last entity is returned, the arc stays drawn but is not marked.
            If bReturnVal Then
                SetDoNotCopyXData(glEHandle0)
            End If
            ' The neckline length is the arc from the left neck point across to the right arm
            ' depth.
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, FArmDepth)  ' Assign the length of the front neckline arc to gdFNeckLength

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' DRAW WAISTLINE
            EmpireFrontWaistline()

            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            ' Print Pattern Piece Name 
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' These dart X values are negated on every call, so their sign flips with each run of
            ' this sub.
            gdpEmpireFRDart.X = -gdpEmpireFRDart.X
            gdpEmpireFLDart.X = -gdpEmpireFLDart.X

            ' The side flag is only reset when no exception occurs above.
            giFBodySide = 0

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(methodName, ex)
        End Try

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' DESIGN Empire Bodice BACK ' back body piece HALTER
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressOneShoulderBack()

        ' This back piece also draws a right side and then a mirrored left side, using
        ' giBBodySide.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        ' Calculations
        Depth = udtMeas.Cb / 2 ' Back Depth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' Using gdFSideseamLength makes the back side seam the same length as the front one. In
        ' this module that value is only set by the front subs, so the front must be drafted
        ' first.
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BArmDepth)

        CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Blousing lowers the side waist only after the darts have been worked out.
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        ' WIDTH
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' SHOULDERLINE
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' For length 2, the seam is measured from the empire side waist, and BSideWaist takes over
        ' that point.
        If udtStyle.ULength = 2 Then
            Locate(gdpEmpireBSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
            BSideWaist.X = gdpEmpireBSideWaist.X
            BSideWaist.Y = gdpEmpireBSideWaist.Y
        Else
            Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        End If

        ' The neck point is placed gdFShLth from the shoulder point, so the back shoulder matches
        ' the front shoulder length.
        Locate(ShoulderPt, NeckPt, gdFShLth, NeckPt)

        ' To make sure back and front connect
        NeckPt.Y = NeckPt.Y - 0.25
        AddLineBP(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25 + udtSetting.BChestWidth)
        ArmscyeTop.Y = (ShoulderPt.Y) - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select

        EmpireBackWaistline()

        giBBodySide = 1

        ' The left side is a mirror about the center back line at -gdBodyWidth. For example,
        ' gdBodyWidth = 20 and BChest = 8 give -28, the mirror of -12.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y
        ' This mirrors the empire side waist about -gdBodyWidth. For example, W = 20 and an empire
        ' X of -13 give -27.
        LBSideWaist.X = -(gdBodyWidth - Math.Abs(gdpEmpireBSideWaist.X) + gdBodyWidth)

        LBSideWaist.Y = BSideWaist.Y
        ' The guide offset is +0.25 here, the opposite of the front's -0.25, because this side is
        ' mirrored.
        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(NeckPt, dpP0, LBArmDepth)

        ' Make the arc so it can't be moved
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then
            SetDoNotCopyXData(glEHandle0)
        End If
        ' The back neckline length is the arc from the neck point to the left arm depth.
        gdBNeckLength = LENGTHOFARC(NeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)
        EmpireBackWaistline()


        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        ' Print Pattern Piece Name 
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        ' The darts are worked out again, this time with BSideWaist as changed above by blousing
        ' and, for length 2, the empire point.
        CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        gdBackXOffset = dpP0.X
        ' The side flag is returned to 0 for the subs drawn after this one.
        giBBodySide = 0

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''''''''''''''''''''''''' DESIGN Empire Tank Top BACK''''''''''''''''
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressTankBack()
        ' This sub sets no layer before DrawNecklineBack. Layer 104 is set just after that call.
        Dim _DMidBack As Point2d
        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Find the sidewaist 
        GetBackSideWaist(BChest, BWaist, BSideWaist)
        ' Calculations
        Depth = udtMeas.Cb / 2 ' Back Depth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        ' Find Empire Back darts
        CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        ' The layer and color are set again so the armhole and side seam go on the back layer.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        ' Fit 3 gives a straight side seam, and the shared gdpBSideWaist takes the same X.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        ' DRAW BACK SHOULDERLINE
        DrawBackShoulderLine(_DMidBack, ShoulderPt)

        ' DRAW SHORT tank top armhole
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25 + udtSetting.BChestWidth)
        ArmscyeTop.Y = (ShoulderPt.Y) - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' P0 starts halfway down from the shoulder to arm depth level.
        dpP0.X = ShoulderPt.X
        dpP0.Y = BArmDepth.Y
        LocateMid(ShoulderPt, dpP0, P0)

        ' P0 takes the X halfway between center back and the arm depth. For example, W = 20 and an
        ' arm depth X of -12 give -16.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        LocateMid(dpP0, BArmDepth, P1)
        P0.X = P1.X

        dpP0.X = ShoulderPt.X - 0.5
        dpP0.Y = ShoulderPt.Y - 0.5
        AddArcBP(ShoulderPt, dpP0, P0)
        ' The tank armhole is two arcs, shoulder to P0 and P0 to arm depth. gdBArmLength is their
        ' sum.
        gdBArmTop = LENGTHOFARC(ShoulderPt, dpP0, P0)

        dpP0.X = BArmDepth.X - 0.25
        dpP0.Y = BArmDepth.Y
        AddArcBP(P0, dpP0, BArmDepth)
        gdBArmBot = LENGTHOFARC(P0, dpP0, BArmDepth)
        ' Calculate the armlength variable
        gdBArmLength = gdBArmTop + gdBArmBot

        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        ' Print Pattern Piece Name 
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub


    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' DESIGN Empire Bodice FRONT
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressBandeauFront() ' Front body piece
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetExtensions(FExtension, BExtension)
            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            ' Find front & back chest
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Find the sidewaist 
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            ' Calculations
            Depth = udtMeas.Cb / 2 ' Back Depth
            ' The bandeau side comes in 0.25 from the chest width and does not use the arm drop.
            FArmDepth.X = -(FChest - 0.25)
            ' For example, Depth = 8 and BustAdj = 0.25 give Y = 8 + 0.5 + 0.5 = 9.
            FArmDepth.Y = (Depth) + (BustAdj * 2) + 0.5
            ' ''''''''''''''''''''''''''''''''''''''''''''''''
            ' DRAW FRONT NECKLINE
            ' ''''''''''''''''''''''''''''''''''''''''''''''''
            CfNeckPt.X = 0
            ' The top edge runs 1 unit above the arm depth, from center front out to the side.
            CfNeckPt.Y = FArmDepth.Y + 1
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            DrawBustPt()

            ' DRAW  MARKINGS
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = FArmDepth.X
            dpP1.Y = FArmDepth.Y + 1
            AddLineBP(dpP0, dpP1)
            dpP0.X = FArmDepth.X
            dpP0.Y = FArmDepth.Y + 1
            ' The short upright line closes the top edge down to the arm depth.
            AddLineBP(dpP0, FArmDepth)

            ' DRAW MARKINGS
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            DrawMarkings(dpP0, FArmDepth)
            ' Both points share a Y, so this is just the width. For example, FChest = 9 gives
            ' 8.75.
            gdFNeckLength = LINELENGTH(dpP0, FArmDepth) ' Assign the length of the bodice neckline to gdFNeckLength
            ' TO GET STRAIGHT SIDESEAM
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else ' All other lengths
                    AddLineBP(FArmDepth, FSideWaist)              ' Draw side Seam
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End Select

            ' DRAW WAISTLINE
            EmpireFrontWaistline()

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 2

            ' Print Pattern Piece Name 
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(methodName, ex)
        End Try

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' BANDEAU BACK
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressBandeauBack() ' Back body piece

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Find the sidewaist 
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        ' Calculations
        Depth = udtMeas.Cb / 2 ' Back Depth
        ' The back side also comes in 0.25 from the chest width.
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.25))
        BArmDepth.Y = Depth
        ' The back arm depth is moved along the seam so it matches the front seam length. The
        ' front must be drafted first.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' ''''''''''''''''''''''''''''''''''''''''''''''''
        ' DRAW BACK NECKLINE
        ' ''''''''''''''''''''''''''''''''''''''''''''''''
        CbNeckPt.X = -gdBodyWidth
        ' The center back top edge sits 1 unit above the arm depth, like the front.
        CbNeckPt.Y = BArmDepth.Y + 1
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 104, colUBack)

        ' DRAW BACK MARKINGS
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y + 1
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        AddLineBP(dpP0, dpP1)
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        AddLineBP(BArmDepth, dpP1)
        ' DRAW MARKINGS
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y

        DrawMarkings(dpP0, BArmDepth)
        ' This is the straight width from center back to the arm depth.
        gdBNeckLength = LINELENGTH(dpP0, BArmDepth) ' Assign the length of the bodice neckline to gdBNeckLength

        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select

        EmpireBackWaistline()
        ' On this piece, seams are added before the label is drawn.
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2

        ' Print Pattern Piece Name 
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' DESIGN Empire Bodice with Right ARM
    ' Right Arm Sleeve
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressBallerinaFront() ' Front body piece
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            ' Find front & back chest
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Find the sidewaist 
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            ' Calculations
            Depth = udtMeas.Cb / 2 ' Back Depth
            FArmDepth.X = -FChest
            FArmDepth.Y = (udtMeas.Cb / 2) + (BustAdj * 2) - udtSetting.Armdrop

            ' DRAW THE NECKLINE and Shoulder line
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Assign the values to the variables
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Lower the ShoulderPt from the Neckpt ShoulderPt. needed to draw sholderline
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            ' gdFShLth, set just below, is later read by the back subs to match the shoulder
            ' length.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' Assigning the ShoulderLength 
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Set up so DrawFrontArmhole will draw an armhole
            ' that ends with a vertical tangent so the sleeve
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y) - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' GET OTHER FRONT POINTS and DRAW SHOULDERLINES 
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' SET A CIRCLE AND THEN CHANGE ARM DEPTH TO THE CIRCLE
            ' THIS MAKES IT EASY TO DRAW THE SLEEVE
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else ' All other lengths
                    AddLineBP(FArmDepth, FSideWaist)              ' Draw side Seam
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            ' Side 1 is the mirrored right front, which has no sleeve.
            giFBodySide = 1

            ' DRAW RIGHT FRONT SIDE
            RArmscyeTop.X = -ArmscyeTop.X
            RFArmDepth.X = -FArmDepth.X
            RFArmDepth.Y = FArmDepth.Y
            RFSideWaist.X = -FSideWaist.X
            RFSideWaist.Y = FSideWaist.Y
            RUArmMid.X = -UarmMid.X
            RLArmMid.X = -LArmMid.X

            ' The right arm depth goes a third of the way up the side seam plus blousing. For
            ' example, (9 + 0.6) / 3 = 3.2.
            Locate(RFSideWaist, RFArmDepth, (gdFSideseamLength + udtSetting.Blousing) / 3, RFArmDepth)

            dpP0.X = RFArmDepth.X - 0.25
            dpP0.Y = RFArmDepth.Y + 0.05
            ' The neckline runs from the left neck point across to the low right arm depth.
            AddArcBP(NeckPt, dpP0, RFArmDepth)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP0, RFArmDepth)  ' Assign the length of the front neckline arc to gdFNeckLength

            ' The second line joins the left and right side waist points to close the lower edge.
            AddLineBP(RFArmDepth, RFSideWaist)
            ' Draw side line of Lower bodice to Waist leg
            Call AddLineBP(FSideWaist, RFSideWaist)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            dpP0.X = -3
            dpP0.Y = FArmDepth.Y

            ' Print Pattern Piece Name 
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' The front waist length is kept in gdFStWaistLen before the back is drafted. The back
            ' is drawn from inside this Try, so its errors are reported under this sub's name.
            giFBodySide = 0

            ' Store FWaistLen variable and set waist varialbes 
            gdFStWaistLen = gdFWaistLength

            ' ''''''''''''''''''''''''''''''''''''''''''''''''''
            ' ''''''''''''''''' DESIGN BACK '''''''''''''''''''
            ' ''''''''''''''''''''''''''''''''''''''''''''''''''
            DressBallerinaBack()

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(methodName, ex)
        End Try

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' DRESS BACK BALLERINA --- Right ONLY
    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressBallerinaBack() ' Back body piece
        ' This is called from DressBallerinaFront after the front is drawn, because it needs
        ' gdFSideseamLength and gdFShLth.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' Find the sidewaist 
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        ' Calculations
        Depth = udtMeas.Cb / 2 ' Back Depth
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        ' The back seam is set to the front seam length so the two pieces join.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' WIDTH
        ShoulderPt.X = gdpBShldPt.X
        ' The shoulder is then placed gdFShLth from the back neck point to match the front.
        ShoulderPt.Y = gdpBShldPt.Y

        'SHOULDERLINE
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        ' To make sure back and front connect
        gdpBNeckPt.Y = gdpBNeckPt.Y - 0.25

        ' The line above changes gdpBNeckPt itself, so code run later sees the lowered point.
        AddLineBP(gdpBNeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = (UarmMid.X - 0.25 + udtSetting.BChestWidth)
        ArmscyeTop.Y = (ShoulderPt.Y) - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth)

        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select

        ' ''''''''''''''' BACK LEFT SIDE ''''''''''''''''''''
        giBBodySide = 1

        ' The left back is a mirror about -gdBodyWidth. For example, W = 20 and BChest = 8 give
        ' -28.
        LBArmDepth.X = -(gdBodyWidth + BChest)
        LBArmDepth.Y = BArmDepth.Y

        ' For example, W = 20 and BWaist = 7 give -27.
        LBSideWaist.X = -(gdBodyWidth + BWaist)
        LBSideWaist.Y = BSideWaist.Y

        ' This uses the same one-third placement as the right front arm depth.
        Locate(LBSideWaist, LBArmDepth, (gdFSideseamLength + udtSetting.Blousing) / 3, LBArmDepth)

        dpP0.X = LBArmDepth.X + 0.25
        dpP0.Y = LBArmDepth.Y + 0.05
        AddArcBP(gdpBNeckPt, dpP0, LBArmDepth)
        gdBNeckLength = LENGTHOFARC(gdpBNeckPt, dpP0, LBArmDepth)

        AddLineBP(LBArmDepth, LBSideWaist)
        ' Draw side line of Lower bodice to Waist leg
        Call AddLineBP(BSideWaist, LBSideWaist)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y

        ' Print Pattern Piece Name 
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        ' The back waist length is kept here, the same way as the front.
        gdBStWaistLen = gdBWaistLength
        giBBodySide = 0

    End Sub

    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Design Front Off shoulder
    ' R arm
    ' Empire Waist Front
    ''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressOffShoulderFront() ' Front body piece
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            ' Find front & back chest
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            ' Calculations
            Depth = udtMeas.Cb / 2 ' Back Depth

            FArmDepth.X = -FChest
            FArmDepth.Y = (udtMeas.Cb / 2) + (BustAdj * 2) - udtSetting.Armdrop

            ' Calculate Front darts for bodice
            GetFrontDartPoint(FUDartPoint, dpP0)
            CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' DRAW THE NECKLINE and Shoulder line
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            ' Assign the values to the variables
            ' Off shoulder neckpoint is based on the underarm strap
            '  ShoulderPt point at bustpoint - underarm strap width
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ' This is halfway from shoulder to arm depth plus the level setting and twice the bust
            ' adjustment. For example, 16 and 7.5 give 11.75 before the adjustments.
            ArmscyeTop.Y = (gdpFShldPt.Y) - (gdpFShldPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel + (BustAdj * 2)

            ' Draw Frt for Off shoulder
            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y
            OffShoulderFrontNeckline(dpP0, FrontFinLength, 100, colUFront)

            ' Draw Strap on Front Upper Bodice
            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y
            AddLineBP(dpP0, ArmscyeTop)

            ' ''''''''''''''''''''''''''''''''''''''''''''
            ' DRAW  ARMHOLE
            '''''''''''''''''''''''''''''''''''''''''''''
            ' SET A CIRCLE AND THEN CHANGE ARM DEPTH TO THE CIRCLE
            ' THIS MAKES IT EASY TO DRAW THE SLEEVE
            DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            ' TO GET STRAIGHT SIDE LINE
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else ' All other lengths
                    AddLineBP(FArmDepth, FSideWaist)              ' Draw side Seam
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            ' Draw Waistline
            EmpireFrontWaistline()

            dpP0.X = -4
            dpP0.Y = FArmDepth.Y - 3

            ' Print Pattern Piece Name 
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(methodName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' This draws a halter front with a 1.5 strap at the neck and a sleeveless armhole from the
    ''' side seam up to the strap.
    ''' </summary>
    Friend Sub DressHalterFront() ' Front body piece
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)

            ' Find front & back chest
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Find the sidewaist 
            GetFrontSideWaist(FChest, FWaist, FSideWaist)

            ' Calculations
            Depth = udtMeas.Cb / 2 ' Back Depth
            FArmDepth.X = -FChest
            ' The halter arm depth leaves out the arm drop.
            FArmDepth.Y = Depth + (BustAdj * 2)

            ' DRAW FRONT NECKLINE
            DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            ' Assign the values to the variables
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' RAISE SHOULDERPT TO RAISE THE TOP OF THE SLEEVE ON FRONT 
            ' OF LOWER BODICE
            ' ''''''''''''''''''''''''''''''''''''''''''''
            'DRAW  ARMHOLE Without Sleeve
            '''''''''''''''''''''''''''''''''''''''''''''
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = (ShoulderPt.Y) - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

            ' The strap end is 1.5 along the line from the neck point to the shoulder point.
            Call Locate(gdpFNeckPt, gdpFShldPt, 1.5, ShoulderPt)

            ' Drawing the Front Neck Strap
            AddLineBP(gdpFNeckPt, ShoulderPt)

            ' The arm depth is moved 0.5 down the side seam. It is then moved 0.5 toward center
            ' front, since X is negative on this piece.
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)
            ' Fit 3 below takes this moved X, so the straight seam starts from the lowered point.
            FArmDepth.X = FArmDepth.X + 0.5

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.1

            ' Drawing the Armhole arc of Halter front bodice
            AddArcBP(FArmDepth, dpP1, ShoulderPt)
            ' The armhole length is the arc from the moved arm depth to the strap end.
            gdFArmLength = LENGTHOFARC(FArmDepth, dpP1, ShoulderPt)

            ' TO GET STRAIGHT SIDESEAM
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                Case Else ' All other lengths
                    AddLineBP(FArmDepth, FSideWaist)              ' Draw side Seam
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)


            End Select

            ' DRAW WAISTLINE
            EmpireFrontWaistline()

            ' The label sits 2 units right of the strap end and 2 units below the arm depth.
            dpP0.X = ShoulderPt.X + 2
            dpP0.Y = FArmDepth.Y - 2

            ' Print Pattern Piece Name 
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(methodName, ex)
        End Try

    End Sub

    '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' DRAW Empire Waist Back
    ' Back body piece HALTER
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    Friend Sub DressHalterBack()

        GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)
        GetWaist(FWaist, BWaist)

        ' Find the sidewaist 
        GetBackSideWaist(BChest, BWaist, BSideWaist)

        ' Calculations
        Depth = udtMeas.Cb / 2 ' Back Depth

        ' Back Armhole Depth for Halter
        BArmDepth.X = -(gdBodyWidth - (BChest - 0.5))
        ' The halter back side comes in 0.5 from the chest width.
        BArmDepth.Y = Depth

        ' START HALTER BACK
        'NOTE: Waist lengths were retrieved earlier
        ' Waist lengths are needed here for skirtwidth
        ' ''''''''''''''''''''''''''''''''''''''''''''''''
        ' DRAW BACK NECKLINE
        ' ''''''''''''''''''''''''''''''''''''''''''''''''
        CbNeckPt.X = -gdBodyWidth
        ' The back neck sits 2 units below the arm depth at center back.
        CbNeckPt.Y = (BArmDepth.Y) - 2

        ' The fin lengths from GetDressWaistLength are replaced just below by the empire lengths,
        ' and the back neckline uses the new values.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Find skirt lengths needed for Dress
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' Get waist extensions for Cowlneck closure
        Dim dFExtension As Double = 0
        ' The front extension goes into a local, so the shared FExtension keeps its value.
        GetExtensions(dFExtension, BExtension)

        ' Draw back neckline for CowlNeck closure
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 104, colUBack)

        ' DRAW SIDE SEAM BACK NECK
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbNeckPt.Y
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = CbNeckPt.Y

        ' The neck curve runs from center back at neck level up to the arm depth. Its length
        ' becomes gdBNeckLength.
        AddArcBP(dpP0, dpP1, BArmDepth)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BArmDepth)

        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
        End Select

        EmpireBackWaistline()
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The label sits 1 unit in from center back and 1 unit below the neck.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbNeckPt.Y - 1

        ' Print Pattern Piece Name 
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub


End Module
