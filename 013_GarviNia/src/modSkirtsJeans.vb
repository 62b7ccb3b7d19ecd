''' <summary>
''' Drafts a yoke jeans skirt as three pattern pieces: the skirt front (108), the skirt back (112)
''' and the back yoke (132). YokeJeansSkirt draws the front and then calls YokeJeansSkirtBack and
''' JeansSkirtYoke in that order. Each piece selects its own layer and recomputes the skirt
''' dimensions into the shared module fields. The back leaves BackYokePt, YokeSideWaist and
''' gdYokeLength in shared state, and the yoke reads them, so the yoke must be drawn after the back.
''' </summary>
Module modSkirtsJeans

    Dim CfHem As Point2d
    Dim CbHem As Point2d
    Dim FSideHem As Point2d
    Dim BSideHem As Point2d

    Dim dAngle As Double
    Dim RDart1 As Point2d
    Dim LDart1 As Point2d
    Dim DartPt1 As Point2d
    ''' <summary>
    ''' Set by the back piece as the centre back end of the yoke seam, then reused by the yoke.
    ''' </summary>
    Dim BackYokePt As Point2d

    ''' <summary>
    ''' Side end of the yoke seam: found on the back side curve, then rotated and re-measured by the
    ''' yoke.
    ''' </summary>
    Dim YokeSideWaist As Point2d

    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim BSideWaist As Point2d

    Dim FSideHip As Point2d
    Dim BSideHip As Point2d

    Dim FWaist As Double
    Dim BWaist As Double
    Dim FCwd As Double
    Dim BCwd As Double
    Dim BDart As Double
    Dim FDart As Double
    Dim LegLength As Double
    Dim FSideWaist As Point2d
    Dim CfWaistPt As Point2d
    Dim CbWaistPt As Point2d

    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color

    Friend Sub YokeJeansSkirt()
        Try

            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' Hem shape 8 takes the fish tail hem, and every other shape computes the hem from the
            ' side hip.
            Select Case udtStyle.HemShape


                Case 8
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)


            End Select
            SkirtFrontSeams(CfWaistPt, CfHem)
            dpP1.X = 0

            dpP1.Y = CfWaistPt.Y

            AddLineBP(FSideWaist, CfWaistPt)
            ' The front waist is recorded as a straight-line distance, while the back waist later
            ' uses an arc length.
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)
            ' The side curve's middle point sits 0.25 off the hip in Y, so a hip at Y = -8 gives a
            ' middle point at Y = -7.75.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)


            End If
            SkirtFrontHemShapes(CfHem, FSideHem)
            If udtMeas.SeatedFigure Then
                Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            End If
            ' Seam allowances are added only when the SeamAll setting is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            'Add the piece title and text
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            ' These calls run inside this Try, so errors in the back and yoke also reach
            ' GeneralError, reported under this method's name.
            YokeJeansSkirtBack()
            JeansSkirtYoke()

        Catch ex As Exception
            Dim Name As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(Name, ex)
        End Try
    End Sub

    Friend Sub YokeJeansSkirtBack()
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Select Case udtStyle.HemShape

            Case 8
                GetBackFishTailHem(CbHem, BSideHem)
            Case Else
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)


        End Select
        ' The back piece starts 3 below the centre back waist, so a waist at Y = 0 puts the yoke
        ' seam at Y = -3.
        BackYokePt.X = CbWaistPt.X
        BackYokePt.Y = CbWaistPt.Y - 3

        SkirtBackSeams(BackYokePt, CbHem)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        ' The back side curve is drawn only from the hip up to YokeSideWaist, leaving the part
        ' above it to the yoke.
        LocatePtArc(BSideWaist, dpP1, BSideHip, 1.5, YokeSideWaist)
        AddArcBP(BSideHip, dpP1, YokeSideWaist)

        AddLineBP(BackYokePt, YokeSideWaist)
        ' Saved so the yoke can restore this seam length after it closes the dart.
        gdYokeLength = LINELENGTH(BackYokePt, YokeSideWaist)
        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)


        End If
        FilledRectangleMarking(BSideHip)
        SkirtBackHemShapes(CbHem, BSideHem)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        'Add the piece title and text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 6
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(112, dpP0)
    End Sub

    Friend Sub JeansSkirtYoke()
        GetLayer(iLayerNum, colLayerColor, 10)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' The yoke closes the back dart by pivoting its side points about the dart tip by the
        ' dart's angle.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        SkirtYokeBackSeams(CbWaistPt, BackYokePt, iLayerNum, colLayerColor)
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(DartPt1, BSideWaist)
        ' Each side point keeps its own distance from DartPt1 while it is swung through dAngle.
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(DartPt1, YokeSideWaist)
        LinePt(DartPt1, YokeSideWaist, LegLength, dAngle, YokeSideWaist)
        'Change Length to gdYokeLength
        Locate(BackYokePt, YokeSideWaist, gdYokeLength, YokeSideWaist)
        dpP0.X = CbWaistPt.X + 0.25
        dpP0.Y = CbWaistPt.Y + 0.05
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        ' The back waist is measured along the curve through a point 0.25 across and 0.05 up from
        ' the centre back.
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
        AddLineBP(BSideWaist, YokeSideWaist)
        AddLineBP(BackYokePt, YokeSideWaist)
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If

        'Add the piece title and text
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbWaistPt.Y - 1
        gsPieceName = "Jeans Yoke"
        DrawText(dpP0, 132)

        GetSeparatePiecesBackOffset(dpP0)
        ' A fixed Y of 3 replaces the vertical part of the back offset for the yoke.
        dpP0.Y = 3
        SeparatePieces(132, dpP0)
    End Sub


End Module
