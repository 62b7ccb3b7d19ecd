''' <summary>
''' All working points and sizes are module fields shared by every procedure here, so each call
''' overwrites the values the previous one left. The back procedures read gdFShLth, which only the
''' front procedures set, so a front must be drafted before its matching back.
''' </summary>
Module modSheathKimonoStyles
    Dim MidSidePt As Point2d, dSleeveCapHeight As Double
    Dim BLDartPoint As Point2d, FLDartPoint As Point2d, BUDartPoint As Point2d
    Dim BArmDepth As Point2d, BSideWaist As Point2d, FArmDepth As Point2d
    Dim ShoulderLeft As Point2d, ShoulderRight As Point2d, NeckPt As Point2d
    Dim ShoulderPt As Point2d, WaistLeftDart As Point2d, WaistRightDart As Point2d
    Dim TopWristPt As Point2d, BottomWristPt As Point2d
    Dim BHip As Double, BWDart As Double, BChest As Double
    Dim HemAllowance As Double
    Dim FrontFinLength As Double, BackFinLength As Double, SideFrontFinLength As Double, SideBackFinLength As Double
    Dim dpP0 As Point2d, dpP1 As Point2d
    Dim dAngle As Double
    Dim MidShlth As Point2d
    Dim FChest As Double, FWDart As Double, Depth As Double
    Dim FHip As Double, FWaist As Double, BWaist As Double
    Dim FSideWaist As Point2d
    Dim P0 As Point2d, P1 As Point2d
    Dim LegLength As Double
    Dim FUDartPoint As Point2d

    Friend Sub SheathKimonoFront()

        Try
            'layers
            gActiveCAD.SetLayer(-1, 100) 'front upper
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            ' Quarter of chest plus ease, e.g. (36 + 4) / 4 = 10 for each front or back half.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            'Get avg angle of front dart & where should the front and back dart points fall on the waist line
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'this amount the shoulderline will be lengthened beyond the shoulder point to allow for the sleeve cap
            'determine the length & position of the sleeves
            Select Case giGarmentType
                ' Garment types 13 and 14 get a cap allowance of 2 instead of 4.
                Case 13, 14
                    dSleeveCapHeight = 2

                Case Else
                    dSleeveCapHeight = 4
            End Select

            ' For example, Cb 16 gives Depth 7.04, and with Armdrop 1 the arm depth sits at Y
            ' 4.04.
            Depth = udtMeas.Cb * 0.44

            'find starting point for f side waist, and front underarm seam
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            'determine the length & position of the front neckline
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)

            'create the sleeve, after to make sure don't have wrong values for shoulder
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'lengthen shoulderline length to allow for sleeve cap
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            'drop the wrist
            dAngle = DEG2RAD(4)
            ' LinePt turns the wrist about NeckPt: it keeps the length the Locate gave it (SleeveLength
            ' + cap height + shoulder); the length passed here is not read.
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)


            'makes a straight line for pulling the wrist
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            AddLineBP(NeckPt, TopWristPt)
            'extend the shoulder
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)

            FilledRectangleMarking(ShoulderPt)

            'get side waist and armdepth points and draw underarm seam
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 100, colUFront)

            'join sleeve to body
            If udtStyle.SleeveCuff = 0 Then
                'add hem allowance
                DrawHemline(TopWristPt, BottomWristPt)

                'draw a sleeve hem allowance
                DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If

            'measurement to listbox
            gdFinWrist = 2 * LINELENGTH(TopWristPt, BottomWristPt)
            'arm length
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            'determine if any waist or bust darts are added
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            'draw skirt
            If giGarmentType <> 5 Then
                DrawSheathFrontSkirt(FSideWaist, FHip)
            End If

            'draw a casing?
            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            dpP0.X = gdpFShldPt.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'if the seams are going to be added
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
                AddSeams(100, colUFront)
            End If

            ' Only the front procedures draw the gusset, so it is produced once per garment.
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If
        Catch ex As Exception

            ' The method name is passed so the error report shows which piece failed.
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' There is no Try block here, so exceptions go straight to the caller.
    ''' </summary>
    Friend Sub SheathKimonoBack()

        'layers
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'so if there is a length other than 28 for a skirt then would add it to the finished body printout
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        'determine the chest, waistup & down and hip with value/size
        'drape width
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'get back side waistpt
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        'this amount the shoulderline will be lengthened beyond the shoulder point to allow for the sleeve cap
        'determine the length & position of the sleeves
        Select Case giGarmentType
            Case 13, 14
                dSleeveCapHeight = 2

            Case Else
                dSleeveCapHeight = 4
        End Select


        'C16 gives the position of the back underarm seam postion for dart, but all pattern the same
        Depth = udtMeas.Cb * 0.44 'bust point

        'find starting point for b side waist, and back underarm seam
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        'determine the length & position of the back neckline
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ' The layer is reset so the sleeve lines land on layer 104 whatever layer the neckline
        ' drawing leaves active.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'create the sleeve, after to make sure don't have wrong values for shoulder
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'lengthen shoulderline length to allow for sleeve cap
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
        'drop the wrist
        dAngle = DEG2RAD(3)
        ' The back drops by +3 degrees where the front uses -4 degrees. The +gdRAngle below
        ' follows the same sign so the wrist stays square.
        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(NeckPt, TopWristPt)
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)

        'makes a straight line for pulling the wrist at hem
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        'get back side waistpt, and draw back side seam
        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 104, colUBack)

        'join sleeve to body
        If udtStyle.SleeveCuff = 0 Then
            'add hem allowance
            DrawHemline(TopWristPt, BottomWristPt)

            'draw a sleeve hem allowance
            DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If
        gdFinWrist = 2 * LINELENGTH(TopWristPt, BottomWristPt)
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        'draw cuff for nondolman, not kimono
        If udtStyle.SleeveCuff > 0 Then
            DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
        End If
        'determine if any waist or bust darts are added
        If udtStyle.NumBTorsoDarts > 0 Then

            SheathBackWaistDarts()
        End If


        'draw skirt
        If giGarmentType <> 5 Then
            DrawSheathBackSkirt(BSideWaist, BHip)
        End If

        'draw a casing?
        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
            AddSeams(104, colUBack)
        End If

        'Separate the 1st & 2nd pattern pieces of the dress
        dpP0.X = -((udtSetting.SleeveLength + 6) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub SheathKimonoShoulderPrincessFront()

        Try
            'layers
            gActiveCAD.SetLayer(-1, 100) 'front upper
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            'Get avg angle of front dart & where should the front and back dart points fall on the waist line
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            'this amount the shoulderline will be lengthened beyond the shoulder point to allow for the sleeve cap
            'determine the length & position of the sleeves
            Select Case giGarmentType
                Case 13, 14
                    dSleeveCapHeight = 2

                Case Else
                    dSleeveCapHeight = 4
            End Select

            Depth = udtMeas.Cb * 0.44

            'find starting point for f side waist, and front underarm seam
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - 2 - udtSetting.Armdrop

            'Mark the center front positions
            FWDart = GetFrontDartWidth(FWaist, FHip)
            ' The front waist dart is centred under FUDartPoint. For example, X -4 and FWDart 1.5
            ' give -3.25 and -4.75.
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = 0

            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = 0

            'determine the length & position of the front neckline
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            'create the sleeve, after to make sure don't have wrong values for shoulder
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'lengthen shoulderline length to allow for sleeve cap
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)
            'drop the wrist
            dAngle = DEG2RAD(4)
            LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, -dAngle, TopWristPt)

            'makes a straight line for pulling the wrist
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            'find the shoulder dart position along the shoulder line
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            ' The cut point is half the shoulder length plus ShoulderDartPos from the neck, e.g. 5
            ' / 2 + 0.5 = 3.
            LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
            'where shoulder seam is cut apart
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Both the centre front and side front start from the same cut point, each with its
            ' own copy.
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            AddLineBP(NeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)


            'layers
            gActiveCAD.SetLayer(-1, 102) 'side front upper
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(ShoulderLeft, FUDartPoint)
            AddLineBP(FUDartPoint, WaistLeftDart)
            'extend the shoulder
            AddLineBP(ShoulderLeft, ShoulderPt)

            AddLineBP(ShoulderPt, TopWristPt)
            FilledRectangleMarking(ShoulderPt)

            'get side waist and armdepth points and draw underarm seam
            DolmanUnderarmSeamFront(FArmDepth, FSideWaist, BottomWristPt, MidSidePt, 102, colUSFront)
            'join sleeve to body
            If udtStyle.SleeveCuff = 0 Then
                'add hem allowance
                DrawHemline(TopWristPt, BottomWristPt)
                'draw a sleeve hem allowance
                DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
            Else
                AddLineBP(TopWristPt, BottomWristPt)
            End If
            'measurement to listbox
            gdFinWrist = 2 * LINELENGTH(TopWristPt, BottomWristPt)
            gdFArmLength = LINELENGTH(ShoulderPt, FArmDepth)

            'add grainline to the front piece too
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y

            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 2

            DrawGrainline(dpP0, dpP1)


            'front side seam
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            'determine if any waist or bust darts are added
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If

            'draw skirt
            If giGarmentType <> 5 Then
                DrawSheathPrincessFrontSkirt(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
            End If

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y + 2

            gsPieceName = "Side Front"
            DrawText(dpP0, 102)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
                AddSeams(100, colUFront)
            End If

            ' Seams are added per layer, so each of the two front pieces gets its own allowance.
            If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
                AddSeams(102, colUSFront)
            End If

            'Separate the 1st & 2nd pattern pieces of the dress
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(102, dpP0)
            If udtStyle.KimonoStyle = 2 Then
                DrawGusset()
            End If

        Catch ex As Exception

            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod.Name

            GeneralError(st, ex)

        End Try

    End Sub
    Friend Sub SheathKimonoShoulderPrincessBack()

        'layers
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        'so if there is a length other than 28 for a skirt then would add it to the finished body printout
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength, HemAllowance)

        'determine the chest, waistup & down and hip with value/size
        'drape width
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        'where should the back dart points fall on the waist line
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        'get back side waistpt
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        'this amount the shoulderline will be lengthened beyond the shoulder point to allow for the sleeve cap
        'determine the length & position of the sleeves
        Select Case giGarmentType
            Case 13, 14
                dSleeveCapHeight = 2

            Case Else
                dSleeveCapHeight = 4
        End Select

        'C16 gives the position of the back underarm seam postion for dart, but all pattern the same
        Depth = udtMeas.Cb * 0.44 'bust point

        'find starting point for b side waist, and back underarm seam
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - 2 - udtSetting.Armdrop

        BWDart = GetBackDartWidth(BWaist, BHip)

        'find the bottom of the back dart
        WaistLeftDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition + (BWDart / 2))
        WaistLeftDart.Y = 0
        WaistRightDart.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition - (BWDart / 2))
        WaistRightDart.Y = 0

        'determine the length & position of the neckline
        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'create the sleeve
        'lengthen shoulderline length to allow for sleeve cap
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + dSleeveCapHeight + gdFShLth, TopWristPt)

        'drop the wrist
        dAngle = DEG2RAD(3)
        LinePt(NeckPt, TopWristPt, udtSetting.SleeveLength + 6 + gdFShLth, dAngle, TopWristPt)
        ' The back shoulder is cut to the front shoulder length, so the dart position below also
        ' comes from gdFShLth.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'find the shoulder dart position along the shoulder line
        LegLength = LINELENGTH(NeckPt, ShoulderPt)
        LegLength = LegLength / 2 + udtSetting.ShoulderDartPos
        'where shoulder seam is cut apart
        Locate(NeckPt, ShoulderPt, LegLength, MidShlth)

        AddLineBP(NeckPt, MidShlth)

        AddLineBP(MidShlth, BUDartPoint)

        AddLineBP(BUDartPoint, WaistLeftDart)


        'layers
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(MidShlth, TopWristPt)

        ' The shoulder mark sits half the front shoulder length past the cut point along the
        ' sleeve line.
        Locate(MidShlth, TopWristPt, gdFShLth / 2, ShoulderPt)
        FilledRectangleMarking(ShoulderPt)

        'makes a straight line for pulling the wrist
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)

        'get back side waistpt, and draw back side seam
        DolmanUnderarmSeamBack(BArmDepth, BSideWaist, BottomWristPt, MidSidePt, 105, colUSBack)

        'join sleeve to body
        If udtStyle.SleeveCuff = 0 Then
            'add hem allowance
            DrawHemline(TopWristPt, BottomWristPt)

            'draw a sleeve hem allowance
            DrawKimonoSleeveHemAllowance(ShoulderPt, TopWristPt, BottomWristPt, MidSidePt)
        Else
            AddLineBP(TopWristPt, BottomWristPt)
        End If
        gdFinWrist = 2 * LINELENGTH(TopWristPt, BottomWristPt)
        gdBArmLength = LINELENGTH(ShoulderPt, BArmDepth)

        'draw cuff for nondolman, not kimono
        If udtStyle.SleeveCuff > 0 Then
            DolmanSleevePlacket(TopWristPt, BottomWristPt, 104, colUBack)
        End If

        AddLineBP(WaistRightDart, BUDartPoint)
        AddLineBP(MidShlth, BUDartPoint)

        'add grainline to the back piece too
        dpP0.X = BArmDepth.X - 4
        dpP0.Y = BArmDepth.Y + 2

        dpP1.X = BArmDepth.X - 4
        dpP1.Y = BackFinLength + 2
        DrawGrainline(dpP0, dpP1)

        'determine if any waist or bust darts are added
        If udtStyle.NumBTorsoDarts > 0 Then

            SheathBackWaistDarts()
        End If


        'draw skirt
        If giGarmentType <> 5 Then
            DrawSheathPrincessBackSkirt(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth + 2

        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = Depth + 2

        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
            AddSeams(104, colUBack)
        End If

        If giGarmentType <> 5 And udtSetting.SeamAll > 0.0 Then
            AddSeams(105, colUSBack)
        End If
        'Separate the 1st & 2nd pattern pieces of the dress
        dpP0.X = -(3 + (udtSetting.SleeveLength + 10) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

        dpP0.X = -((udtSetting.SleeveLength + 10) * 2)
        dpP0.Y = 0
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' The gusset is a diamond centred on the origin, 3 wide by 5 tall: half-widths of 1.5 across
    ''' and 2.5 up and down. It is drawn on its own layer 129.
    ''' </summary>
    Friend Sub DrawGusset()

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)

        Dim pt As Point2d, dWidth2 As Double, dWidth3 As Double
        pt.X = 0
        pt.Y = 0

        dWidth2 = 2.5
        dWidth3 = 1.5

        dpP0.X = pt.X
        dpP0.Y = pt.Y + dWidth2

        dpP1.X = pt.X - dWidth3
        dpP1.Y = pt.Y

        AddLineBP(dpP0, dpP1)
        ' The top point gets a diamond mark, the two sides circles and the bottom a square, so the
        ' corners can be told apart when sewing.
        DrawDiamondMarking(dpP0)
        CircleMarking(dpP1)

        dpP0.X = pt.X
        dpP0.Y = pt.Y + dWidth2

        dpP1.X = pt.X + dWidth3
        dpP1.Y = pt.Y

        AddLineBP(dpP0, dpP1)
        CircleMarking(dpP1)

        dpP0.X = pt.X
        dpP0.Y = pt.Y - dWidth2

        dpP1.X = pt.X - dWidth3
        dpP1.Y = pt.Y

        AddLineBP(dpP0, dpP1)

        dpP0.X = pt.X
        dpP0.Y = pt.Y - dWidth2

        dpP1.X = pt.X + dWidth3
        dpP1.Y = pt.Y

        AddLineBP(dpP0, dpP1)

        RectangleMarking(dpP0)
        If udtSetting.SeamAll > 0.0 Then
            AddSeams(129, colFacingFront, False)
        End If

        dpP0.X = 5
        dpP0.Y = 1
        ' The gusset is moved off the origin so it does not sit on top of the body pieces.
        SeparatePieces(129, dpP0)
    End Sub
    ''' <summary>
    ''' This draws the sleeve hem allowance as a band of SleeveHemWidth beyond the wrist line. It
    ''' writes into the module fields P0, P1 and dpP1.
    ''' </summary>
    Friend Sub DrawKimonoSleeveHemAllowance(ShoulderPt As Point2d, TopWristPt As Point2d, BottomWristPt As Point2d, MidSidePt As Point2d)
        Dim dAngle As Double

        'focus on the lefthand part first
        'get point 1 hematsleeve down from the hem
        Locate(BottomWristPt, MidSidePt, udtSetting.SleeveHemWidth, P0)

        Locate(BottomWristPt, TopWristPt, udtSetting.SleeveHemWidth, dpP1)

        ' This is the angle between the underarm seam and the wrist line at the bottom wrist
        ' corner.
        dAngle = CalcAngle(BottomWristPt, dpP1, P0)

        ' The underarm direction is turned through twice that angle, so the allowance edge lines
        ' up with the underarm seam once the hem is folded up along the wrist line.
        LinePt(BottomWristPt, P0, udtSetting.SleeveHemWidth, -dAngle * 2, P0)

        ' This sets P0 to exactly SleeveHemWidth from the corner along the turned direction.
        Locate(BottomWristPt, P0, udtSetting.SleeveHemWidth, P0)

        ' A negative distance extends the top sleeve line past the wrist, away from the shoulder,
        ' by the hem width.
        Locate(TopWristPt, ShoulderPt, -udtSetting.SleeveHemWidth, P1)

        'draw line inbetween each end of lines
        AddLineBP(TopWristPt, P1)
        AddLineBP(BottomWristPt, P0)
        AddLineBP(P0, P1)

    End Sub
End Module
