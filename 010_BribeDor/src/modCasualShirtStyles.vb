''' <summary>
''' Drafts the front and back pattern pieces of three loose shirt styles on the active CAD drawing:
''' a casual shirt, a caftan and an oversized shirt. Each front routine works out widths from the
''' measurements and settings, draws on layer 100, then calls its matching back routine, which draws
''' on layer 104, moves that layer aside and stores the shift in gdBackXOffset. The casual and
''' oversized backs reuse values their front leaves in globals, gdFShLth and gdpFShldPt, so they
''' must run after it. Module fields carry points and widths between steps and between the paired
''' routines.
''' </summary>
Module modCasualShirtStyles
    Dim FArmDepth, BArmDepth, NeckPt, ShoulderPt, ArmscyeTop As Point2d
    Dim dBackExtension As Double
    Dim FSideHem, BSideHem, FSideWaist, BSideWaist As Point2d
    Dim FExtension, BExtension As Double
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim Depth, FChest, BChest, FWaist, BWaist, FHip, BHip As Double
    Dim FinLength, HemAllowance As Double
    Dim P0 As Point2d

    ''' <summary>
    ''' Exceptions from this routine and from the back it calls at the end both reach the Catch
    ''' here, which reports them under this method's name.
    ''' </summary>
    Friend Sub CasualShirtFront()
        Try

            ' the casual style shirt front pattern is drawn first with the rest translated to the graph
            ' the back requires the information derived from the front pattern

            ' get shirt length
            ' grading is done after all points are defined

            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)

            ' The front's centre is at x = 0 and its side at -FChest on the waist line y = 0, so
            ' the waist width equals FChest, also kept in gdFrontWaist.
            FSideWaist.X = -FChest
            FSideWaist.Y = 0
            gdFrontWaist = FChest
            OversizedShirtFrontNeckline(FinLength, HemAllowance)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Moves the neckline's shoulder point 5 further out and levels it with the neck point,
            ' giving a horizontal shoulder whose length, in gdFShLth, the back reuses.
            gdpFShldPt.X = gdpFShldPt.X - 5
            gdpFShldPt.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, gdpFShldPt)
            gdFShLth = LINELENGTH(gdpFNeckPt, gdpFShldPt)

            ' Drops 10 straight down from the shoulder end; only Y differs, so gdFArmLength comes
            ' out as 10.
            dpP0.X = gdpFShldPt.X
            dpP0.Y = gdpFShldPt.Y - 10
            AddLineBP(gdpFShldPt, dpP0)

            gdFArmLength = LINELENGTH(gdpFShldPt, dpP0)

            FilledRectangleMarking(dpP0)

            dpP0.X = gdpFShldPt.X
            dpP0.Y = gdpFShldPt.Y - 10

            ' The arc runs from the bottom of that drop through a point 0.25 above the side waist,
            ' at the side's X, and ends at the side waist.
            dpP1.X = FSideWaist.X
            dpP1.Y = 0.25

            AddArcBP(dpP0, dpP1, FSideWaist)

            DrawTorsoFront(FSideWaist, ArmscyeTop)

            'Draw Casing only if necessary
            If udtStyle.Casing Then
                DrawFrontWaistCasing(FChest)
            End If

            ' Label sits 3 in from the side and 4 below the shoulder.
            dpP0.X = -(FChest - 3)
            dpP0.Y = gdpFShldPt.Y - 4
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Seams are added only when the garment type is not 5 and a positive seam allowance is
            ' set.
            If giGarmentType <> 5 Then
                If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            End If


            CasualShirtBack()

        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)
        End Try
    End Sub

    Friend Sub CasualShirtBack()

        ' the casual style shirt back pattern is based on the front pattern

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetShirtFinLength(FinLength, HemAllowance)

        ' get width of chest from front
        GetChest(FChest, BChest)

        ' Back X values are measured from the back centre at x = -gdBodyWidth; for example
        ' gdBodyWidth 60 and BChest 25 put the side at -35.
        BSideWaist.X = -(gdBodyWidth - BChest)
        BSideWaist.Y = 0
        gdBackWaist = BChest

        OversizedShirtBackNeckline(FinLength, HemAllowance)
        ' Levels the back shoulder with the back neck and gives it the front's length gdFShLth, so
        ' both shoulder seams match.
        gdpBShldPt.Y = gdpBNeckPt.Y
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, gdpBShldPt)
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        ' Same drop of 10 as the front, marked with a circle instead of a rectangle.
        dpP1.X = gdpBShldPt.X
        dpP1.Y = gdpBShldPt.Y - 10
        AddLineBP(gdpBShldPt, dpP1)

        gdBArmLength = LINELENGTH(gdpBShldPt, dpP1)

        FilledCircleMarking(dpP1)
        dpP0.X = gdpBShldPt.X
        dpP0.Y = gdpBShldPt.Y - 10

        dpP1.X = BSideWaist.X
        dpP1.Y = 0.25

        AddArcBP(dpP0, dpP1, BSideWaist)
        DrawTorsoBack(BSideWaist)

        'Draw Casing only if necessary
        If udtStyle.Casing Then
            DrawBackWaistCasing(BChest)
        End If

        ' Uses the front shoulder's Y so both labels sit at the same height.
        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = gdpFShldPt.Y - 4
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If giGarmentType <> 5 Then
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        End If

        ' Moves the back layer by the offset found and records its X in gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub CaftanFront()
        Try
            ' Quarter of circumference plus ease, plus 3; chest 100 with ease 8 gives 108 / 4 + 3
            ' = 30. FinLength is negated because the piece is drawn downward from y = 0.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
            FChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3
            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            Dim FShLth, FExtension As Double
            FExtension = 12
            ' Shoulder length is the chest width less 2.5 and the neck width; for example 30 - 2.5
            ' - 7 = 20.5.
            FShLth = FChest - 2.5 - udtSetting.NeckWidth

            OversizedShirtFrontNeckline(FinLength, HemAllowance)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            gdpFShldPt.X = gdpFNeckPt.X - FShLth
            gdpFShldPt.Y = gdpFNeckPt.Y
            AddLineBP(gdpFNeckPt, gdpFShldPt)

            ' From the shoulder end the side drops 12 for the sleeve opening, then slants 0.5
            ' outward to 6 above the hem.
            dpP1.X = gdpFNeckPt.X - FShLth
            dpP1.Y = gdpFNeckPt.Y - FExtension
            AddLineBP(gdpFShldPt, dpP1)

            dpP0.X = gdpFNeckPt.X - FShLth
            dpP0.Y = gdpFNeckPt.Y - FExtension

            dpP1.X = gdpFNeckPt.X - FShLth - 0.5
            dpP1.Y = FinLength + 6
            AddLineBP(dpP0, dpP1)

            dpP0.X = gdpFNeckPt.X - FShLth - 0.5
            dpP0.Y = FinLength + 6

            ' The curve starts 6 above the hem, passes a point 0.25 lower at the same X, and ends
            ' on the hem 6 inside the hip width.
            dpP1.X = gdpFNeckPt.X - FShLth - 0.5
            dpP1.Y = FinLength + 5.75
            dpP2.X = -(FHip - 6)
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            ' Hem runs from the curve's end to the centre at x = 0.
            dpP0.X = -(FHip - 6)
            dpP0.Y = FinLength
            dpP1.X = 0
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)

            ' Notch 0.25 wide marks the bottom of the sleeve opening.
            dpP0.X = gdpFNeckPt.X - FShLth + 0.25
            dpP0.Y = gdpFNeckPt.Y - FExtension
            dpP1.X = gdpFNeckPt.X - FShLth
            dpP1.Y = gdpFNeckPt.Y - FExtension
            DrawNotch(dpP0, dpP1)

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If giGarmentType <> 5 Then
                If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            End If

            CaftanBack()
        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors CaftanFront, with the shoulder running toward +X from the back neck and the centre
    ''' at x = -gdBodyWidth; it recomputes its own widths rather than reading the front's.
    ''' </summary>
    Friend Sub CaftanBack()

        Dim FShLth, FExtension As Double

        FExtension = 12

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 + 3
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 3
        FinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll
        FShLth = BChest - 2.5 - udtSetting.NeckWidth

        OversizedShirtBackNeckline(FinLength, HemAllowance)

        gdpBShldPt.X = gdpBNeckPt.X + FShLth
        gdpBShldPt.Y = gdpBNeckPt.Y
        AddLineBP(gdpBNeckPt, gdpBShldPt)

        dpP1.X = gdpBNeckPt.X + FShLth
        dpP1.Y = gdpBNeckPt.Y - FExtension
        AddLineBP(gdpBShldPt, dpP1)

        dpP0.X = gdpBNeckPt.X + FShLth
        dpP0.Y = gdpBNeckPt.Y - FExtension

        dpP1.X = gdpBNeckPt.X + FShLth + 0.5
        dpP1.Y = FinLength + 6
        AddLineBP(dpP0, dpP1)

        dpP0.X = gdpBNeckPt.X + FShLth + 0.5
        dpP0.Y = FinLength + 6

        ' Unlike the front, this arc's middle point lies on the hem itself, 0.25 short of the
        ' curve's end at BHip - 6 from the back centre.
        dpP1.X = -(gdBodyWidth - (BHip - 5.75))
        dpP1.Y = FinLength

        dpP2.X = -(gdBodyWidth - (BHip - 6))
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        ' Hem from the back centre to the curve's end.
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth - (BHip - 6))
        dpP1.Y = FinLength

        AddLineBP(dpP0, dpP1)

        ' Notch reaches 0.25 toward the centre, mirroring the front's.
        dpP0.X = gdpBNeckPt.X + FShLth - 0.25
        dpP0.Y = gdpBNeckPt.Y - FExtension

        dpP1.X = gdpBNeckPt.X + FShLth
        dpP1.Y = gdpBNeckPt.Y - FExtension

        DrawNotch(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If giGarmentType <> 5 Then
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    Friend Sub OversizedShirtFront()
        Try
            ' No +3 here: hip 100 with ease 20 gives FHip 30, so the side hem sits at (-30,
            ' FinLength).
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4

            FinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.SeamAll

            FSideHem.X = -FHip
            FSideHem.Y = FinLength

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' ShoulderPt is placed at an offset of -6 on the line between the neckline's shoulder
            ' and neck points, then raised 3; P0, offset -0.5 from it toward the neck point, ends
            ' the shoulder line.
            Locate(gdpFShldPt, gdpFNeckPt, -6, ShoulderPt)

            ShoulderPt.Y = ShoulderPt.Y + 3
            Locate(ShoulderPt, gdpFNeckPt, -0.5, P0)

            AddLineBP(gdpFNeckPt, P0)
            gdFShLth = LINELENGTH(gdpFNeckPt, P0)

            ' Intersects the waist line y = 0 with the line from ShoulderPt to the side hem, then
            ' moves that point 5 along the side; the side seam runs from there to the hem and the
            ' armhole line from P0 down to it.
            dpP0.X = 0
            dpP0.Y = 0

            dpP1.X = -20
            dpP1.Y = 0
            FindInt(dpP0, dpP1, ShoulderPt, FSideHem, FSideWaist)

            Locate(FSideWaist, FSideHem, -5, FSideWaist)
            AddLineBP(FSideWaist, FSideHem)

            AddLineBP(P0, FSideWaist)

            gdFArmLength = LINELENGTH(P0, FSideWaist)
            ' Hem shape 4 stops the hem 3 short of the centre; other shapes run it to x = 0.
            Select Case udtStyle.HemShape
                Case 4
                    dpP1.X = -3
                    dpP1.Y = FinLength

                    AddLineBP(FSideHem, dpP1)

                Case Else
                    dpP1.X = 0
                    dpP1.Y = FinLength

                    AddLineBP(FSideHem, dpP1)

            End Select

            FilledRectangleMarking(FSideWaist)

            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If giGarmentType <> 5 Then
                If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            End If

            OversizedShirtBack()
        Catch ex As Exception
            Dim ProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(ProcName, ex)
        End Try
    End Sub

    Friend Sub OversizedShirtBack()

        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        FinLength = -udtSetting.FinLength
        HemAllowance = udtSetting.SeamAll

        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = FinLength

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Places the back shoulder at the front's length, sets it to the front shoulder's height,
        ' then relocates P0 at that length toward it, so both shoulders match in length and
        ' height.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
        ShoulderPt.Y = gdpFShldPt.Y
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth, P0)
        AddLineBP(gdpBNeckPt, P0)

        ' The waist line spans from the back centre to 0, and the side line is traced from
        ' ShoulderPt, not P0.
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        FindInt(dpP0, dpP1, ShoulderPt, BSideHem, BSideWaist)

        Locate(BSideWaist, BSideHem, -5, BSideWaist)

        AddLineBP(BSideWaist, BSideHem)
        AddLineBP(P0, BSideWaist)

        gdBArmLength = LINELENGTH(P0, BSideWaist)

        ' The back hem is a straight line from the centre to the side; HemShape is not checked
        ' here.
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength

        AddLineBP(dpP0, BSideHem)

        FilledRectangleMarking(BSideWaist)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If giGarmentType <> 5 Then
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        End If

        ' As in the other backs, the layer is moved aside and its X offset kept.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub

End Module
