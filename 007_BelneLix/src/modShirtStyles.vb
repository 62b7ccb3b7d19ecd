' Draws the front and back pattern pieces for several loose shirt and top styles into the active
' CAD drawing, putting fronts on layer 100 and backs on layer 104. Each front routine reads
' measurements and settings from the udtMeas and udtSetting globals and lays out the neckline
' through a helper. It then draws the outline, markings and label, and adds seams when SeamAll is
' positive. All but the three twist-top routines then call their matching back routine. That
' routine draws its piece with its far edge at x = -gdBodyWidth and finishes by moving it apart
' with SeparatePieces. The back routines read values the front leaves in module fields and
' globals, chiefly gdFShLth and, for the yoga shirt, FArmDepth, so they must run after their
' front. Only the front routines catch exceptions, so an error in a back routine reaches the
' calling front's handler and is reported under the front's name.
Option Strict Off
Option Explicit On

Module modShirtStyles

    ''' <summary>
    ''' Receives the result of gActiveCAD.Last in YogaShirtBack; the mirror-line tag is written only
    ''' when it is True.
    ''' </summary>
    Dim bReturnVal As Boolean
    'Sleeveless Shell Variables
    Private FLDartPoint As Point2d
    Private NeckPt As Point2d
    Private Depth As Double
    Private ArmscyeBottom As Point2d
    Private ShoulderRight, ShoulderLeft, ShoulderPt, FUDartPoint As Point2d
    Private SideTop, SideBottom As Point2d
    Private SideDartCenter, SideDartPt As Point2d
    Private SideDartAngle, BustAdj, FExtension As Double
    Private ArmscyeTop As Point2d
    Private UarmMid, LArmMid, BArmDepth, BSideWaist, FSideWaist, FArmDepth As Point2d
    Private dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' FrontFinLength and BackFinLength hold the hem Y of each piece. LegLength is always assigned
    ''' the distance from the front neck point to the front shoulder point.
    ''' </summary>
    Private FChest, BChest, Chest, Cb, FWaist, BWaist, FrontFinLength, BackFinLength, FHip, LegLength As Double
    Private P0, P1, P2, P3, P4, BustPt As Point2d
    Private HemAllowance, BHip As Double

    ''' <summary>
    ''' Draws a drop-sleeve front whose shoulder runs level from the neck past the original shoulder
    ''' by the sleeve length. It then draws OversizedShirtBack inside the same Try.
    ''' </summary>
    Friend Sub OversizedShirtFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            ' Example: Cb 16 and DartPtVert 6 give Depth = 16 + 1 - 6 + 2 = 13. Here it only
            ' places the label, two units above that.
            Depth = udtMeas.Cb + 1 - udtSetting.DartPtVert + 2

            ' The front side waist sits FChest to the left of centre front at x = 0, on the y = 0
            ' waist line.
            FSideWaist.X = -FChest
            FSideWaist.Y = 0

            ' Runs before any shoulder work; the steps below read gdpFNeckPt and gdpFShldPt as
            ' they stand after this call.
            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Draw Shoulder Pts
            ShoulderPt.X = gdpFShldPt.X - udtSetting.SleeveLength
            ' The shoulder is levelled with the neck and moved left of the original shoulder X by
            ' SleeveLength. Example: shoulder X -7 and SleeveLength 10 give X -17.
            ShoulderPt.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, ShoulderPt)
            ' Stored globally so OversizedShirtBack can place its shoulder at the same distance
            ' from the back neck.
            gdFShLth = LINELENGTH(gdpFNeckPt, ShoulderPt)
            'LegLength is the neck to shirt CB length
            LegLength = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            'Shirt CB to shirt Armscye Bottom
            Locate(gdpFNeckPt, ShoulderPt, LegLength, P0)
            FilledCircleMarking(P0)
            'Shirt CB to Shirt SleeveLength CB
            Locate(gdpFNeckPt, ShoulderPt, udtSetting.SleeveLength - 2, P1)
            FilledCircleMarking(P1)

            ' The sleeve edge drops straight from the shoulder end to y = 5.
            dpP0.X = ShoulderPt.X
            dpP0.Y = 5
            AddLineBP(ShoulderPt, dpP0)

            ' dpP1 sits a quarter unit right of the sleeve bottom and is passed with it to
            ' AddArcBP to shape the curve into the side waist; the back uses a quarter unit to the
            ' left.
            dpP0.X = ShoulderPt.X
            dpP0.Y = 5
            dpP1.X = ShoulderPt.X + 0.25
            dpP1.Y = 5
            If dpP0.X = FSideWaist.X Then
                'Draw a line to the FSide
                AddLineBP(dpP0, FSideWaist)
            Else
                'Draw an arc to the FSide
                AddArcBP(dpP0, dpP1, FSideWaist)
            End If

            ' Two waist markings: one on y = 0 from centre front to the side, and one a unit lower
            ' across the same width.
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            DrawMarkings(dpP0, FSideWaist)
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideWaist.X
            dpP1.Y = FSideWaist.Y - 1
            DrawMarkings(dpP0, dpP1)

            ' Skirt and seam allowances are skipped when giGarmentType is 5. The skirt width
            ' passed is the magnitude of the side-waist X, which equals FChest's magnitude here.
            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, Math.Abs(FSideWaist.X))

            ' The label sits half the chest width in from centre front.
            dpP0.X = -(FChest / 2)
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' The back is drawn only after this routine has stored gdFShLth.
            OversizedShirtBack()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Recomputes the lengths and chest values itself but takes its shoulder length from gdFShLth.
    ''' Called on its own, it uses whatever value that global already holds.
    ''' </summary>
    Friend Sub OversizedShirtBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cb + 1 - udtSetting.DartPtVert + 2

        ' The back side waist is FChest to the right of the far edge at -gdBodyWidth. Example:
        ' gdBodyWidth 24 and FChest 10 give X = -14, while the front side is at -10.
        BSideWaist.X = -(gdBodyWidth - FChest)
        BSideWaist.Y = 0

        '_________________________________________________________________________________________
        gdpBShldPt.Y = gdpBNeckPt.Y
        'Draw Neck to Shoulder Length
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        ' The shared global gdpBShldPt has just had its Y set to the back neck Y, so the Locate
        ' runs level; any later reader of gdpBShldPt sees the changed Y.
        AddLineBP(gdpBNeckPt, ShoulderPt)

        '_________________________________________________________________________________________

        'LegLength is the neck to shirt CB length
        LegLength = LINELENGTH(gdpFNeckPt, gdpFShldPt)
        ' Measured on the front points, so the back's P0 and P1 land at the same distances as the
        ' front's.
        Locate(gdpBNeckPt, ShoulderPt, LegLength, P0)
        FilledCircleMarking(P0)
        Locate(gdpBNeckPt, ShoulderPt, udtSetting.SleeveLength - 2, P1)
        FilledCircleMarking(P1)

        dpP1.X = ShoulderPt.X
        dpP1.Y = 5
        AddLineBP(ShoulderPt, dpP1)

        dpP0.X = ShoulderPt.X
        dpP0.Y = 5
        dpP1.X = ShoulderPt.X - 0.25
        dpP1.Y = 5

        If dpP0.X = BSideWaist.X Then
            'Draw a line to the BSide
            AddLineBP(dpP0, BSideWaist)
        Else
            'Draw an arc to the BSide
            AddArcBP(dpP0, dpP1, BSideWaist)
        End If

        ' The waist markings run from the back's far edge at -gdBodyWidth to the side, on y = 0
        ' and one unit lower.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        DrawMarkings(dpP0, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideWaist.X
        dpP1.Y = BSideWaist.Y - 1
        DrawMarkings(dpP0, dpP1)

        If giGarmentType <> 5 Then DrawSheathBackSkirt(BSideWaist, Math.Abs(BSideWaist.X))

        ' Back labels in this module go through DrawText, front labels through DrawStyleText.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' dpP0 is handed to GetSeparatePiecesBackOffset and then to SeparatePieces for layer 104;
        ' the label above has already used its previous value.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a boxy front: a level shoulder line, a straight side down to the hem, a side guide
    ''' starting 12 below the neck, and a hem line back to centre front.
    ''' </summary>
    Friend Sub CaftanFront()
        Dim TipToBelly As Double
        Dim ToArmscyeBottom As Double

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)

            ' A quarter of the eased chest, computed here rather than by GetChest. Example:
            ' ChestCir 36 and ChestEase 4 give FChest 10 and ToArmscyeBottom 10 + 10/3 ≈ 13.33.
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            ToArmscyeBottom = FChest + (FChest / 3)
            TipToBelly = 12

            ' Replaces the hem allowance that GetSkirtFinLength returned.
            HemAllowance = udtSetting.SeamAll

            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Draw Shoulder Pts
            gdpFShldPt.X = gdpFNeckPt.X - (ToArmscyeBottom)
            ' Both coordinates of the global front shoulder point are replaced here, levelling it
            ' with the neck; anything reading gdpFShldPt afterwards sees this point.
            gdpFShldPt.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, gdpFShldPt)

            dpP1.X = gdpFShldPt.X
            dpP1.Y = FrontFinLength
            AddLineBP(gdpFShldPt, dpP1)

            ' The side guide runs at x = -FChest from 12 below the neck down to the hem; a filled
            ' rectangle is drawn at its top end further down.
            dpP0.X = -FChest
            dpP0.Y = gdpFNeckPt.Y - TipToBelly
            dpP1.X = -FChest
            dpP1.Y = FrontFinLength
            DrawMarkings(dpP0, dpP1)


            ' A short two-unit marking runs leftward from the origin on the waist line.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = gdpFShldPt.X
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP1.X = -FChest
            dpP1.Y = gdpFNeckPt.Y - TipToBelly
            FilledRectangleMarking(dpP1)


            ' Depth is not assigned in this routine, so the label height comes from the last
            ' routine that set it.
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            CaftanBack()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Mirrors the caftan front: the shoulder runs right of the back neck by the same 4/3 of the
    ''' quarter chest, and the hem runs from -gdBodyWidth to the shoulder X.
    ''' </summary>
    Friend Sub CaftanBack()
        Dim TipToBelly As Double
        Dim ToArmscyeBottom As Double

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        TipToBelly = 12
        ' The hem Y is the negative of FinLength, set here regardless of what the front obtained
        ' from GetSkirtFinLength.
        BackFinLength = -1 * udtSetting.FinLength
        ToArmscyeBottom = BChest + (BChest / 3)

        'Draw Shoulder Pts
        gdpBShldPt.X = gdpBNeckPt.X + ToArmscyeBottom
        gdpBShldPt.Y = gdpBNeckPt.Y
        AddLineBP(gdpBNeckPt, gdpBShldPt)


        dpP1.X = gdpBShldPt.X
        dpP1.Y = BackFinLength
        AddLineBP(gdpBShldPt, dpP1)

        ' The side guide is BChest right of the far edge, matching the front's FChest inset from
        ' centre front.
        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = gdpBNeckPt.Y - TipToBelly
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = BackFinLength
        DrawMarkings(dpP0, dpP1)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = gdpBNeckPt.X + ToArmscyeBottom
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = gdpBNeckPt.Y - TipToBelly
        FilledRectangleMarking(dpP1)


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a front whose shoulder runs level for the original shoulder length, then angles out
    ''' along the original shoulder direction and cuts straight to the centre-front hem.
    ''' </summary>
    Friend Sub HandkerchiefShirtFront()

        Try
            Dim dpHem As Point2d

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetExtensions(FExtension, 0)

            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)

            HemAllowance = udtSetting.SeamAll

            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Draw Shoulder Pts
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            ' The level shoulder keeps the original shoulder length, measured just above and
            ' stored in gdFShLth for the back.
            ShoulderPt.X = gdpFNeckPt.X - gdFShLth
            ShoulderPt.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, ShoulderPt)
            ' P0 lies 14 units past the original shoulder length along the neck-to-shoulder
            ' direction. Example: a shoulder length of 5 puts P0 19 from the neck.
            Locate(gdpFNeckPt, gdpFShldPt, gdFShLth + 14, P0)
            AddLineBP(ShoulderPt, P0)

            ' A diagonal from P0 to centre front at the hem closes the piece.
            dpHem.X = 0
            dpHem.Y = FrontFinLength
            AddLineBP(P0, dpHem)

            ' P1 is 5 along the diagonal from P0. LinePt builds P2 from P1 and P0 with length 5
            ' and angle -gdRAngle, and the back passes +gdRAngle so its marking mirrors this one.
            Locate(P0, dpHem, 5, P1)
            LinePt(P1, P0, 5, -gdRAngle, P2)
            DrawMarkings(P1, P2)

            dpP0.X = -4
            ' Depth is not assigned in this routine, so the label height comes from the last
            ' routine that set it.
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            HandkerchiefShirtBack()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Uses gdFShLth from HandkerchiefShirtFront for its level shoulder, so it has to run after
    ''' that routine. Its slope reaches 14 units past gdFShLth along the back neck-to-shoulder
    ''' direction.
    ''' </summary>
    Friend Sub HandkerchiefShirtBack()


        Dim dpHem As Point2d

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        BackFinLength = -1 * udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        'Draw Shoulder Pts
        ShoulderPt.X = gdpBNeckPt.X + gdFShLth
        ShoulderPt.Y = gdpBNeckPt.Y
        AddLineBP(gdpBNeckPt, ShoulderPt)
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + 14, P0)
        AddLineBP(ShoulderPt, P0)

        ' The back diagonal runs from the hem corner at the far edge up to P0.
        dpHem.X = -gdBodyWidth
        dpHem.Y = BackFinLength
        AddLineBP(dpHem, P0)

        Locate(P0, dpHem, 5, P1)
        LinePt(P1, P0, 5, gdRAngle, P2)
        DrawMarkings(P1, P2)


        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    '    ========PLEATED TUNIC==========================================================
    Friend Sub PleatedTunicFront()

        ' Draws a level shoulder out to 4/3 of FChest and a row of pleat markings stepped back
        ' toward the neck from an armband point. It then adds a straight side and hem.
        Try

            Dim PleatWidth, ShoulderToArmbandBottom As Double

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            ' Example: FChest 9 gives ShoulderToArmbandBottom 12 and PleatWidth 9 / 3 / 3 = 1.
            ShoulderToArmbandBottom = FChest + (FChest / 3)

            HemAllowance = udtSetting.SeamAll

            OversizedShirtNecklines(FrontFinLength, BackFinLength)

            'Draw Shoulder Pts
            ShoulderPt.X = gdpFNeckPt.X - ShoulderToArmbandBottom
            ShoulderPt.Y = gdpFNeckPt.Y
            PleatWidth = FChest / 3 / 3

            AddLineBP(gdpFNeckPt, ShoulderPt)

            'LegLength is the neck to shirt CB length
            LegLength = LINELENGTH(gdpFNeckPt, gdpFShldPt)
            'Front Shoulder Point down to ArmbandBottom
            Locate(gdpFNeckPt, ShoulderPt, LegLength + FChest / 3, P4)
            ' P4 sits a third of FChest past the original shoulder length along the level
            ' shoulder.
            FilledRectangleMarking(P4)
            ' Pleat marks step from P4 back toward the neck, alternating open and filled circles,
            ' each with a one-unit tick straight down. With PleatWidth 1 they fall 1, 2, 2.5, 3.5,
            ' 4 and 5 from P4.
            Locate(P4, gdpFNeckPt, 1, P0)
            CircleMarking(P0)

            dpP0.X = P0.X
            dpP0.Y = P0.Y - 1
            DrawMarkings(dpP0, P0)

            Locate(P4, gdpFNeckPt, PleatWidth + 1, P1)
            FilledCircleMarking(P1)
            dpP0.X = P1.X
            dpP0.Y = P1.Y - 1
            DrawMarkings(dpP0, P1)

            ' P2 is used twice: first for the open mark half a unit past P1, then for the next
            ' filled mark, also measured from P1. The open mark must be drawn before P2 is
            ' reassigned.
            Locate(P1, gdpFNeckPt, 0.5, P2)
            CircleMarking(P2)
            dpP0.X = P2.X
            dpP0.Y = P2.Y - 1
            DrawMarkings(dpP0, P2)

            Locate(P1, gdpFNeckPt, PleatWidth + 0.5, P2)
            FilledCircleMarking(P2)
            dpP0.X = P2.X
            dpP0.Y = P2.Y - 1
            DrawMarkings(dpP0, P2)

            ' P3 repeats the P2 pattern, measured from the second filled mark.
            Locate(P2, gdpFNeckPt, 0.5, P3)
            CircleMarking(P3)
            dpP0.X = P3.X
            dpP0.Y = P3.Y - 1
            DrawMarkings(dpP0, P3)

            Locate(P2, gdpFNeckPt, PleatWidth + 0.5, P3)
            FilledCircleMarking(P3)
            dpP0.X = P3.X
            dpP0.Y = P3.Y - 1
            DrawMarkings(dpP0, P3)

            dpP1.X = ShoulderPt.X
            dpP1.Y = FrontFinLength
            AddLineBP(ShoulderPt, dpP1)

            '  ARMBAND
            dpP1.X = ShoulderPt.X
            ' The armband marker sits 10 below the shoulder end, the same figure stored in
            ' gdFArmLength.
            dpP1.Y = ShoulderPt.Y - 10
            FilledRectangleMarking(dpP1)

            gdFArmLength = 10

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            dpP0.X = ShoulderPt.X
            dpP0.Y = FrontFinLength
            dpP1.X = 0
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            ' Depth is not assigned in this routine, so the label height comes from the last
            ' routine that set it.
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            PleatedTunicBack()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The shoulder runs right of the back neck by BChest alone. P4 sits at the plain front
    ''' shoulder length with no pleat marks, and the armband marker is a filled circle.
    ''' </summary>
    Friend Sub PleatedTunicBack()

        Dim ShoulderToArmbandBottom As Double

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)


        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        BackFinLength = -1 * udtSetting.FinLength

        ShoulderToArmbandBottom = BChest

        'Draw Shoulder Pts
        ShoulderPt.X = gdpBNeckPt.X + ShoulderToArmbandBottom
        ShoulderPt.Y = gdpBNeckPt.Y
        AddLineBP(gdpBNeckPt, ShoulderPt)


        'LegLength is the neck to shirt CB length
        LegLength = LINELENGTH(gdpFNeckPt, gdpFShldPt)
        'BackShoulder Point down to ArmbandBottom
        Locate(gdpBNeckPt, ShoulderPt, LegLength, P4)
        FilledRectangleMarking(P4)

        dpP1.X = ShoulderPt.X
        dpP1.Y = BackFinLength
        AddLineBP(ShoulderPt, dpP1)

        ' Draw Armband
        dpP1.X = ShoulderPt.X
        dpP1.Y = ShoulderPt.Y - 10
        FilledCircleMarking(dpP1)

        ' Records the same 10 used for the armband marker above.
        gdBArmLength = 10

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = gdpBNeckPt.X + ShoulderToArmbandBottom
        dpP1.Y = BackFinLength
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)


    End Sub

    ''' <summary>
    ''' CalcNeckline and CalcNeckShoulderPoints run first, and this routine adjusts local copies of
    ''' the neck and shoulder points. It then builds the outline from arcs and lines around
    ''' FArmDepth, with a fixed hem at y = -4.
    ''' </summary>
    Friend Sub YogaShirtFront()

        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            CalcNeckline()

            ' BustAdj is passed as it stands in the module field; this routine does not assign it.
            CalcNeckShoulderPoints(BustAdj)


            ' A fixed hem four units below the waist line, not taken from FinLength.
            FrontFinLength = -4

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ' The shoulder is raised 1.5 and moved by Locate with a distance of -1, then the neck
            ' is moved half a unit toward it. Each Locate writes back into the point it reads
            ' from.
            ShoulderPt.Y = gdpFShldPt.Y + 1.5

            Locate(ShoulderPt, NeckPt, -1, ShoulderPt)
            Locate(NeckPt, ShoulderPt, 0.5, NeckPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Chest = ShoulderPt.X + .25 + udtSetting.FChestWidth

            ' Depth is half of Cb and sets the top of the line FArmDepth is found on. Example: Cb
            ' 16 gives 8.
            Depth = udtMeas.Cb / 2
            ArmscyeTop.Y = -Chest

            ArmscyeTop.Y = (Depth / 2) + Depth + udtSetting.FChestLevel

            BustPt.X = udtSetting.DartPtHorz / 2
            BustPt.Y = ShoulderPt.Y - udtSetting.DartPtVert
            ' FArmDepth is found Armdrop along the line from (-FChest, Depth) to (-FHip, -4), then
            ' lowered 2.25. YogaShirtBack reads its Y as the back arm depth.
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y - 2.25

            '================================================================================

            DrawBustPt()

            ' The centre-front line runs from arm-depth height to two units above the hem.
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            dpP1.X = 0
            dpP1.Y = FrontFinLength + 2
            DrawCF(dpP0, dpP1)

            dpP0.X = -.125
            dpP0.Y = FrontFinLength + 4
            DrawCFText(dpP0)

            ' The neckline arc ends at the mirror of FArmDepth across x = 0, with its middle point
            ' a quarter unit further out.
            dpP1.X = -FArmDepth.X - .25
            dpP1.Y = FArmDepth.Y
            dpP2.X = -FArmDepth.X
            dpP2.Y = FArmDepth.Y
            AddArcBP(NeckPt, dpP1, dpP2)

            ' P0 comes from Locate at -5 on the shoulder-neck line and then drops 0.75; the
            ' armhole curve starts there.
            Locate(ShoulderPt, NeckPt, -5, P0)
            P0.Y = P0.Y - .75
            AddLineBP(NeckPt, ShoulderPt)
            AddLineBP(ShoulderPt, P0)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' Two arcs meet at (FArmDepth.X - 1.5, FArmDepth.Y + 0.5). The first runs from there
            ' into FArmDepth and the second from P0 down to there, so together they curve from P0
            ' to the underarm.
            dpP0.X = FArmDepth.X - 1.5
            dpP0.Y = FArmDepth.Y + 0.5
            dpP1.X = FArmDepth.X - 0.1
            dpP1.Y = FArmDepth.Y + 0.1
            AddArcBP(dpP0, dpP1, FArmDepth)


            dpP1.X = FArmDepth.X - 1.5
            dpP1.Y = FArmDepth.Y + 0.75
            dpP2.X = FArmDepth.X - 1.5
            dpP2.Y = FArmDepth.Y + 0.5
            AddArcBP(P0, dpP1, dpP2)

            ' The side seam drops straight from FArmDepth to the waist at y = 0.
            dpP1.X = FArmDepth.X
            dpP1.Y = 0
            AddLineBP(FArmDepth, dpP1)

            ' The mirrored side drops to the hem, and the last arc joins the side-waist point at y
            ' = 0 to that mirrored hem corner.
            dpP0.X = -FArmDepth.X
            dpP0.Y = FArmDepth.Y
            dpP1.X = -FArmDepth.X
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = FArmDepth.X
            dpP0.Y = 0
            dpP1.X = -FArmDepth.X - .25
            dpP1.Y = FrontFinLength
            dpP2.X = -FArmDepth.X
            dpP2.Y = FrontFinLength
            AddArcBP(dpP0, dpP1, dpP2)

            ' A StretchType above 2 adds a DrawDOGS line at y = 3, inset one unit from centre
            ' front and one from the chest width.
            If udtSetting.StretchType > 2 Then
                dpP0.X = -1
                dpP0.Y = 3
                dpP1.X = -(FChest - 1)
                dpP1.Y = 3
                DrawDOGS(dpP0, dpP1)
            End If

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' Runs after this routine has set FArmDepth and gdFShLth, which the back reads.
            YogaShirtBack()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Takes its arm depth from the front's FArmDepth.Y and its shoulder length from gdFShLth, so
    ''' the pieces match only when YogaShirtFront ran first.
    ''' </summary>
    Friend Sub YogaShirtBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetHip(FHip, BHip)

        FrontFinLength = -4
        Depth = udtMeas.Cb / 2
        ' Cb becomes the Y where the back neckline starts: the Cb measurement minus BNeckDepth.
        ' Example: 16 - 1 = 15.
        Cb = udtMeas.Cb - udtSetting.BNeckDepth

        'Locate the Back ArmDepth point
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = FArmDepth.Y

        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y + 1.5

        ' Places the back shoulder at the front shoulder length from the back neck, toward the
        ' raised back shoulder point.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        '================================================================================
        dpP0.X = -gdBodyWidth
        ' The centre-back line extends SeamAll past both the neck and the hem.
        dpP0.Y = Cb + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = FrontFinLength - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        ' Runs only when CFBoxPleat is off and must stay directly after DrawCB. gActiveCAD.Last
        ' fills glEHandle0, and SetMirrorLineXData runs on that handle only if the call returned
        ' True.
        If Not udtStyle.CFBoxPleat Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)
        End If

        ' The CB and place-on-fold texts sit 4 and 6 above the hem, a quarter unit in from the
        ' edge.
        dpP0.X = -(gdBodyWidth - .25)
        dpP0.Y = FrontFinLength + 4
        DrawCBText(dpP0)

        dpP0.X = -(gdBodyWidth - .25)
        dpP0.Y = FrontFinLength + 6
        DrawPlaceOnFoldText(dpP0, gdRAngle)
        '================================================================================

        dpP0.X = -gdBodyWidth
        ' The back neckline arc runs from the centre-back neck point, through a point half a unit
        ' in, to NeckPt.
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb
        AddArcBP(dpP0, dpP1, NeckPt)

        Locate(ShoulderPt, NeckPt, -5, P0)
        ' The back P0 drops 1.5, where the front's drops 0.75.
        P0.Y = P0.Y - 1.5
        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(ShoulderPt, P0)

        ' The underarm arcs mirror the front's, with offsets of +1.5 instead of -1.5, and meet at
        ' (BArmDepth.X + 1.5, BArmDepth.Y + 0.5).
        dpP0.X = BArmDepth.X + 1.5
        dpP0.Y = BArmDepth.Y + 0.5
        dpP1.X = BArmDepth.X + 0.1
        dpP1.Y = BArmDepth.Y + 0.1
        AddArcBP(dpP0, dpP1, BArmDepth)

        dpP1.X = BArmDepth.X + 1.5
        dpP1.Y = BArmDepth.Y + 0.75
        dpP2.X = BArmDepth.X + 1.5
        dpP2.Y = BArmDepth.Y + 0.5
        AddArcBP(P0, dpP1, dpP2)

        ' The back side seam runs all the way to the hem at y = -4, whereas the front's stops at y
        ' = 0.
        dpP0.X = BArmDepth.X
        dpP0.Y = FrontFinLength
        AddLineBP(BArmDepth, dpP0)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FrontFinLength
        dpP1.X = BArmDepth.X
        dpP1.Y = FrontFinLength
        AddLineBP(dpP0, dpP1)

        ' The DOGS line is measured in from the far edge, matching the front's insets.
        If udtSetting.StretchType > 2 Then
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = 3
            dpP1.X = -(gdBodyWidth - (FChest - 1))
            dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
    End Sub

    ''' <summary>
    ''' Builds a twist-top front from the sheath bodice and empire waist helpers. No back routine is
    ''' called, and the belt front is added only when ULength is 2.
    ''' </summary>
    Friend Sub TwistTopFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            'Get the Front Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll


            ' Depth is two thirds of Cf here. Example: Cf 15 gives 10.
            Depth = udtMeas.Cf / 3 * 2


            'Get the SideDart Information
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' The side dart angle comes from the upper dart point and the side dart ends, and
            ' feeds both the neckline and the upper dart calculation.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' Arm depth gains twice the bust cup adjustment; BustAdj 0.5 adds 1 to Y. This is
            ' applied after the side dart is found, so the dart angle does not include it.
            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            'Locate the SideWaist point
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            ' CalcEmpireFrontDarts above used the dress waist length; GetEmpireFinLength replaces
            ' both lengths before the neckline is drawn.
            GetEmpireFinLength(FrontFinLength, BackFinLength)

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength raises the shoulder a quarter unit; Locate then shifts it
            ' by the negated length along the neck line.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ' ArmscyeTop's Y is halfway between the shoulder and arm depth, plus FChestLevel.
            ' Example: shoulder Y 16 and arm depth Y 8 give 12 + FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' LArmMid sits a quarter unit right of FArmDepth, at the same height.
            LArmMid.X = FArmDepth.X + 0.25
            LArmMid.Y = FArmDepth.Y

            ' The shoulder and armscye points from this call feed the shoulder-line and armhole
            ' drawing below.
            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'Waist and Side Seam

            ' For fit 3 the side waist is moved under the underarm before the seam is drawn and
            ' measured, so gdFSideseamLength uses the moved position.
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Or udtStyle.WaistFit = 3 Then
                ' The side seam is drawn only for waist fits 1, 2 and 3, but its length is stored
                ' below for every fit.
                AddLineBP(FArmDepth, FSideWaist)
            End If

            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)


            'slot waistline
            EmpireFrontWaistline()


            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            '  Waist Belt
            If udtStyle.ULength = 2 Then BeltFront()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Takes Depth as half Cb, widens the side dart angle and lowers the side waist by Blousing. It
    ''' always draws the side seam and copies the side waist into gdpFSideWaist before
    ''' EmpireFrontWaistline.
    ''' </summary>
    Friend Sub TwistTopFrontOLD()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetDressWaistLength(FrontFinLength, BackFinLength)
            BustCupAdjustment(BustAdj)

            'Get the Front Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            HemAllowance = udtSetting.SeamAll


            Depth = udtMeas.Cb / 2


            'Get the SideDart Information
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Add FUDartpoint Allowance for BustCup here
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf

            ' SideDartAngle grows by what INCHtoRAD returns for one unit against the vertical from
            ' the origin to (0, Cf).
            SideDartAngle = SideDartAngle + INCHtoRAD(dpP0, dpP1, 1)

            FArmDepth.Y = FArmDepth.Y + BustAdj * 2

            Depth = udtMeas.Cb / 2
            'Locate the SideWaist point
            CalcEmpireFrontDarts(SideBottom, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)

            GetEmpireFinLength(FrontFinLength, BackFinLength)

            'Only for Empire and Yoke 5
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            ' Here LArmMid hangs a quarter unit below ArmscyeTop rather than sitting at arm depth.
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'Waist and Side Seam

            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Copied into the global before EmpireFrontWaistline runs.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            'slot waistline
            EmpireFrontWaistline()


            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)


            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            '  Waist Belt
            If udtStyle.ULength = 2 Then BeltFront()

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the skirt hem length and the widened side dart, and takes the side waist straight from
    ''' CalcSheathSideBustDart. Optional torso darts take the place of the empire waistline, and the
    ''' sheath skirt is added unless giGarmentType is 5.
    ''' </summary>
    Friend Sub SheathTwistTopFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            giFBodySide = 0

            GetSkirtFinLength(FrontFinLength, BackFinLength, 0, 0, HemAllowance)
            BustCupAdjustment(BustAdj)

            'Get the Front Dart Points
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)


            Depth = udtMeas.Cb / 2


            'Get the SideDart Information
            CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            'Add FUDartpoint Allowance for BustCup here
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = udtMeas.Cf

            SideDartAngle = SideDartAngle + INCHtoRAD(dpP0, dpP1, 1)


            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75

            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle, ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            DrawBustPt()

            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            'Waist and Side Seam

            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' Torso darts are drawn only when NumFTorsoDarts is positive.
            If udtStyle.NumFTorsoDarts > 0 Then SheathFrontWaistDarts()


            If giGarmentType <> 5 Then DrawSheathFrontSkirt(FSideWaist, FHip)


            If giGarmentType <> 5 And udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' Here the label is placed after the skirt and seams have been added.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

        Catch ex As Exception
            Dim ErrorInfo As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(ErrorInfo, ex)
        End Try

    End Sub


End Module
