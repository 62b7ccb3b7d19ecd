' Drafts skirt pattern pieces as CAD geometry. Each routine picks a layer, gets the shared skirt
' dimensions and builds points with centre front at X = 0 and the side seams at negative X. It
' then emits outlines through AddLineBP and AddArcBP, followed by seams, labels and piece
' separation. The routines share module-level scratch points such as dpP0 and dpP1, which each
' step overwrites, so a scratch point must be used before the next helper call. The inset-pleat
' pair must run front first, because the back routine reads dPanelHeight and FInsetLength as the
' front leaves them. Routines wrapped in Try report the failing method's name to GeneralError,
' while the others let exceptions reach their caller.
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

#Region "Methods"


#Region "Private subs"

    ''' <summary>
    ''' Drafts the front with a rectangular notch cut from the side below dPanelHeight, which
    ''' receives an inset pleat panel. It records the notch width in FInsetLength and the remaining
    ''' hem length in gdHemLength.
    ''' </summary>
    Friend Sub DressInsetPleatsSkirtSideFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            SkirtFrontSeams(CfWaistPt, CfHem)

            DressFrontWaistDarts()

            ' The notch top is capped at hip level; for example, a kick pleat height of 10 with
            ' the side hip at Y 8 gives a panel height of 8.
            dPanelHeight = udtSetting.KickPleatHeight
            If dPanelHeight > FSideHip.Y Then
                dPanelHeight = FSideHip.Y
            End If

            ' The notch's inner edge sits the centre-front width plus the full dart width in from
            ' CF; for example, FCwd 3 and FDart 1 put it at X = -4.
            DartPt1.X = -(FCwd + FDart)
            AddLineBP(CfWaistPt, FSideWaist)
            ' The control point is 0.25 above the side hip at the same X and shapes the
            ' waist-to-hip curve.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            ' The side seam stops at panel height instead of running to the hem, forming the
            ' notch's outer edge.
            AddLineBP(FSideHip, dpP0)

            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = dPanelHeight
            AddLineBP(dpP0, dpP1)

            ' This is the notch's horizontal width; a side hip at X -10 and an inner edge at -4
            ' give 6. The back routine uses it later when offsetting its piece.
            FInsetLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = DartPt1.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' Moving the side hem in to the notch edge means the hemline and gdHemLength cover
            ' only the width left below the notch.
            FSideHem.X = DartPt1.X
            FSideHem.Y = 0
            DrawHemline(FSideHem, CfHem)
            gdHemLength = LINELENGTH(FSideHem, CfHem)

            'Draw the hemline
            If udtSetting.SeamAll > 0 Then
                DrawStraightFrontHemline(FSideHem)
                AddSeams(108, colLFront, True)
            End If

            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.FKickPleat Then
                DrawFrontKickPleat(0)
            End If

            ' Draw the text
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the inset-pleat front, with no Try, so errors reach the caller. It ends
    ''' by separating the back piece and calling SideseamInsetPanel once both inset widths exist.
    ''' </summary>
    Friend Sub DressInsetPleatsSkirtSideBack()


        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        DressBackWaistDarts()

        ' The back is measured from one body width and uses only half the back dart; for example,
        ' gdBodyWidth 20, BCwd 3 and BDart 1 give -(20 - 3.5) = -16.5.
        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))
        AddLineBP(CbWaistPt, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        dpP0.X = BSideHip.X
        ' dPanelHeight is not recomputed here, so it holds the value the front routine clamped
        ' against the front hip.
        dpP0.Y = dPanelHeight
        AddLineBP(BSideHip, dpP0)

        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)

        BInsetLength = LINELENGTH(dpP0, dpP1)

        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        BSideHem.X = BDartPt1.X
        BSideHem.Y = 0
        DrawHemline(CbHem, BSideHem)
        ' The stored back hem length adds gdBHemlineExt to the measured CB-to-side hem distance.
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

        'Draw the hemline

        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        'Kick pleat
        Select Case giGarmentType
            Case 3, 16
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 Then
                    If udtStyle.BKickPleat = True Then
                        DrawBackKickPleat(0)
                    End If
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 Then
                    If udtStyle.BKickPleat = True Then
                        DrawBackKickPleat(0)
                    End If
                End If
        End Select
        ' Draw the text
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The back piece is shifted left past the front notch plus seven pleat widths; for
        ' example, FInsetLength 6 and SkirtPleatWidth 1.5 give X = -16.5.
        dpP0.X = -(FInsetLength + (7 * udtSetting.SkirtPleatWidth))
        dpP0.Y = 0

        SeparatePieces(112, dpP0)

        ' This runs last, after FInsetLength and BInsetLength have both been set by the two
        ' routines.
        SideseamInsetPanel()

    End Sub

    ''' <summary>
    ''' Drafts a pull-on front as a hip yoke on layer 131 and a lower skirt on layer 108. The two
    ''' share the curve from YokeCf to YokeHem, so that curve is drawn once for each piece.
    ''' </summary>
    Friend Sub InsetPanelPullOnSkirtFront()

        Dim YokeHem As Point2d
        Dim YokeCf As Point2d

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' Keeps the yoke above hip depth: a yoke depth of 10 with hip depth 8 becomes 7, and a
            ' depth equal to hip depth is kept. The change is written back into udtSetting, so
            ' later routines see it too.
            If udtSetting.LYokeDepth > udtSetting.HipDepth Then udtSetting.LYokeDepth = udtSetting.HipDepth - 1

            ' Only HemShape 1 with no hemline treatment takes the full HemWidth; every other case
            ' uses SeamAll as the hem allowance.
            Select Case udtStyle.HemShape
                Case 1
                    ' flared
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select

            CfHem.X = 0
            ' The CF hem drops below Y 0 by CfExtension, while the side hem stays at Y 0 directly
            ' below the side waist.
            CfHem.Y = -udtSetting.CfExtension
            FSideHem.X = FSideWaist.X
            FSideHem.Y = 0

            YokeCf.X = 0
            YokeCf.Y = CfWaistPt.Y - udtSetting.LYokeDepth

            ' Locate is given the side line and the yoke depth less 2, and it writes the side end
            ' of the yoke curve into YokeHem.
            Call Locate(FSideWaist, FSideHem, udtSetting.LYokeDepth - 2, YokeHem)

            ' Draw the Centre Front Line
            GetLayer(iLayerNum, colLayerColor, 9)
            DrawCF(CfWaistPt, YokeCf)
            ' When Last returns the handle of the CF line just drawn, that line is tagged with
            ' mirror-line data.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetMirrorLineXData(glEHandle0)
            End If

            Select Case udtStyle.LWaist
                Case 3            ' elasticated
                    DrawMarkings(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                    ' The casing depth above the waist is two band widths plus a seam plus 1/8.
                    ' For example, WaistbandWidth 1.25 and SeamAll 0.625 give 2.5 + 0.625 + 0.125
                    ' = 3.25.
                    Casing = (udtSetting.WaistbandWidth * 2) + udtSetting.SeamAll + (1 / 8)

                    ' Draw the casing for the elastic waistline
                    dpP1.X = CfWaistPt.X
                    ' The CF line runs one more seam allowance past the casing top.
                    dpP1.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)

                    dpP0.X = CfWaistPt.X
                    dpP0.Y = CfWaistPt.Y + Casing
                    dpP1.X = FSideWaist.X
                    dpP1.Y = CfWaistPt.Y + Casing
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = FSideWaist.X
                    dpP0.Y = CfWaistPt.Y + Casing
                    AddLineBP(dpP0, FSideWaist)


                Case Else

                    ' A straight waistline
                    If CfWaistPt.Y = FSideWaist.Y Then
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Else
                        ' The waist has a slope to it
                        dpP1.X = CfWaistPt.X - 3
                        dpP1.Y = CfWaistPt.Y
                        AddArcBP(CfWaistPt, dpP1, FSideWaist)
                        gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
                    End If
            End Select

            ' Draw the yoke cutting line
            AddLineBP(FSideWaist, YokeHem)

            ' The yoke curve's control point sits 0.25 left of YokeCf at the same height.
            dpP0.X = YokeCf.X - 0.25
            dpP0.Y = YokeCf.Y
            AddArcBP(YokeCf, dpP0, YokeHem)

            dpP0.X = -2
            dpP0.Y = YokeCf.Y + 2
            gsPieceName = "Yoke Front"
            DrawText(dpP0, 131)

            'Draw the seamline
            If udtSetting.SeamAll > 0 Then
                ' Short CF extensions of SeamAll above the waist and below the yoke line carry the
                ' yoke's fold line into its allowances before AddSeams runs.
                dpP0.X = 0
                dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)
                dpP0.X = 0
                dpP0.Y = YokeCf.Y - udtSetting.SeamAll
                DrawCF(YokeCf, dpP0)
                AddSeams(131, colYFront, True)
            End If


            ' Draw the Centre Front line
            GetLayer(iLayerNum, colLayerColor, 1)
            DrawCF(CfHem, YokeCf)
            bReturnVal = gActiveCAD.Last(glEHandle0)

            If bReturnVal = True Then
                Call SetMirrorLineXData(glEHandle0)
            End If

            ' Draw the hemline cutting line
            If udtSetting.SeamAll > 0 Then

                ' For the lower skirt, the CF is extended by SeamAll above the yoke line and by
                ' HemAllowance below the CF hem.
                dpP0.X = YokeCf.X
                dpP0.Y = YokeCf.Y + udtSetting.SeamAll
                DrawCF(dpP0, YokeCf)

                dpP0.Y = CfHem.Y - HemAllowance
                DrawCF(dpP0, CfHem)

            End If

            ' Draw the hip yoke curve
            dpP0.X = YokeCf.X - 0.25
            ' This redraws the same yoke curve, now on the skirt layer, to form the lower piece's
            ' top edge.
            dpP0.Y = YokeCf.Y
            AddArcBP(YokeCf, dpP0, YokeHem)

            ' Draw the side to hemline
            AddLineBP(YokeHem, FSideHem)


            SkirtFrontHemShapes(CfHem, FSideHem)

            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If


            dpP0.X = -6
            dpP0.Y = YokeCf.Y - 2

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            dpP0.X = 0
            dpP0.Y = 3

            ' The yoke piece is moved 3 units up, clear of the skirt.
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Drafts one combined front/back piece whose width is half the hip with ease times the
    ''' gathering factor. The CB hem drops further than the CF hem by TrainLength.
    ''' </summary>
    Friend Sub NineteenEarlySkirt()

        GetLayer(iLayerNum, colLayerColor, 1)

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        '   Calculate HalfHip measurement
        Call GetExtensions(0, BExtension)

        ' For example, HipCir 38 and HipEase 2 give FHip 20, and SkirtGathers 1.5 then puts CB at
        ' X = -30.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 2

        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.RaiseWaist

        CbWaistPt.X = -(FHip * udtSetting.SkirtGathers)
        CbWaistPt.Y = udtSetting.RaiseWaist

        ' draw the CF Hemline
        CfHem.X = 0
        CfHem.Y = -udtSetting.SkirtFinLength

        ' draw the CB Hemline
        CbHem.X = CbWaistPt.X
        CbHem.Y = -(udtSetting.SkirtFinLength + udtSetting.TrainLength)

        ' draw the waist lines
        AddLineBP(CbWaistPt, CfWaistPt)

        ' draw the side line
        AddLineBP(CfWaistPt, CfHem)

        ' draw the CB line
        AddLineBP(CbWaistPt, CbHem)

        ' draw the rectangle for the hips
        Locate(CbWaistPt, CbHem, udtSetting.HipDepth, dpP0)
        ' The hip rectangle marking sits HipDepth down the CB line from the CB waist.
        RectangleMarking(dpP0)

        ' calculate the leg length
        LegLength = LINELENGTH(CfHem, CbHem)

        ' The hem is two arcs meeting at dpP2, halfway across and halfway down the train, each
        ' with a control point 1 unit inward at hem height. For example, SkirtFinLength 30 and
        ' TrainLength 10 put the CB hem at -40, the CF hem at -30 and dpP2 at Y -35.
        dpP1.X = CbHem.X + 1

        dpP1.Y = CbHem.Y
        dpP2.X = CbHem.X + (LegLength / 2)
        dpP2.Y = -(udtSetting.SkirtFinLength + (udtSetting.TrainLength / 2))
        AddArcBP(CbHem, dpP1, dpP2)

        dpP1.X = CfHem.X - 1
        dpP1.Y = CfHem.Y
        AddArcBP(CfHem, dpP1, dpP2)

        If udtSetting.SeamAll > 0 Then
            ' Draw the seam allowance
            AddSeams(108, colLFront, False)
        End If

        ' Front and back waist lengths are both a quarter of waist plus ease; for example, (28 +
        ' 2) / 4 = 7.5.
        gdFWaistLength = ((udtMeas.WaistCir + udtSetting.WaistEase) / 4)
        gdBWaistLength = gdFWaistLength

        ' Draw the text
        dpP0.X = -15
        dpP0.Y = -5

        gsPieceName = "Skirt Front/Back"
        DrawText(dpP0, 108)


        dpP0.X = 0
        dpP0.Y = -10

        SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a gathered rectangle whose CB corner is pushed out and down by TrainLength to form a
    ''' train.
    ''' </summary>
    Friend Sub GatheredSkirtWithTrain()

        Dim GatheredWidth As Double

        GetLayer(iLayerNum, colLayerColor, 1)
        '   Calculate HalfHip measurement
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        ' GetSkirtDimensions runs first, but both waist points are rebuilt from this width. For
        ' example, SkirtGathers 2 and WaistCir 28 give 28, with the waist at FinLength and the hem
        ' at Y 0.
        GatheredWidth = (udtSetting.SkirtGathers * udtMeas.WaistCir) / 2

        CfWaistPt.X = 0
        CfWaistPt.Y = udtSetting.FinLength

        CbWaistPt.X = -GatheredWidth
        CbWaistPt.Y = CfWaistPt.Y

        CfHem.X = 0
        CfHem.Y = 0

        ' For example, GatheredWidth 28 and TrainLength 12 give FSideHem (-14, 0) and CbHem (-40,
        ' -12).
        FSideHem.X = -GatheredWidth / 2
        FSideHem.Y = CfHem.Y

        CbHem.X = -(GatheredWidth + udtSetting.TrainLength)
        CbHem.Y = -udtSetting.TrainLength

        ' draw the waist lines
        AddLineBP(CfWaistPt, CbWaistPt)

        ' The CF is drawn with DrawMarkings rather than as outline, and seam stubs extend it when
        ' SeamAll is set.
        DrawMarkings(CfWaistPt, CfHem)

        'Draw the seamline
        If udtSetting.SeamAll > 0 Then

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
            DrawMarkings(CfWaistPt, dpP0)

            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y - udtSetting.SeamAll
            DrawMarkings(CfHem, dpP0)

        End If

        ' draw the CB line
        AddLineBP(CbWaistPt, CbHem)

        ' draw the Side line
        AddLineBP(CfHem, FSideHem)

        ' draw the bottom hemline
        If udtSetting.TrainLength > 0 Then
            ' With a train, two arcs with control points 0.25 inward meet at the FSideHem–CbHem
            ' midpoint. With no train, CbHem lies at Y 0 and a straight line suffices.
            LocateMid(FSideHem, CbHem, P0)

            dpP0.X = CbHem.X + 0.25
            dpP0.Y = CbHem.Y
            AddArcBP(CbHem, dpP0, P0)

            dpP0.X = FSideHem.X - 0.25
            dpP0.Y = FSideHem.Y
            AddArcBP(FSideHem, dpP0, P0)

        Else
            AddLineBP(FSideHem, CbHem)
        End If

        ' Draw the text
        dpP0.X = CfWaistPt.X - 4
        dpP0.Y = CfWaistPt.Y - 4

        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, True)
        End If


        dpP0.X = 0
        ' The piece is moved down by 1.25 times FinLength.
        dpP0.Y = -(udtSetting.FinLength * 1.25)

        SeparatePieces(108, dpP0)

    End Sub

    ''' <summary>
    ''' Drafts a front whose side seam is either straight or broken at a flare point. The waist
    ''' treatment is chosen by LWaist.
    ''' </summary>
    Friend Sub ScarfHemSkirtFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)


            SkirtFrontSeams(CfWaistPt, CfHem)

            ' This is a first guess: twice FWaist out and a third of FinLength up. Locate then
            ' rewrites FMidHip in place using the distance FinLength - FlareDepth from the side
            ' waist, and the side hem takes its X.
            FMidHip.X = -(FWaist * 2)
            FMidHip.Y = (udtSetting.FinLength * 0.33)

            Call Locate(FSideWaist, FMidHip, udtSetting.FinLength - udtSetting.FlareDepth, FMidHip)
            FSideHem.X = FMidHip.X

            Select Case udtStyle.LWaist

                Case 8

                    DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)

                Case 3

                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)

                Case 7

                    ' The dart width is folded into the waist line, so no dart is drawn.
                    FSideWaist.X = -(FWaist + FDart)
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

                Case Else

                    ' One to three darts dispatch to their routines. Any other count, including 0,
                    ' gives a plain waist of length FWaist.
                    If udtStyle.NumFWaistDarts = 1 Then
                        DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        DrawThreeFrontSkirtDarts()
                    Else
                        FSideWaist.X = -FWaist
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If

            End Select


            ' With FlareDepth 0, the side runs straight to the hem and the hem is a line. With a
            ' flare, the side breaks at FMidHip, gets a rectangle marking and uses a shaped hem.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(FSideWaist, FSideHem)
            Else
                AddLineBP(FSideWaist, FMidHip)
            End If

            If udtSetting.FlareDepth > 0 Then
                AddLineBP(FMidHip, FSideHem)
                RectangleMarking(FMidHip)
            End If

            If udtSetting.FlareDepth > 0 Then
                SkirtFrontHemShapes(CfHem, FSideHem)

            Else
                AddLineBP(CfHem, FSideHem)
            End If

            If udtSetting.SeamAll > 0 Then

                AddSeams(108, colLFront, True)

            End If

            ' kick pleat
            Select Case giGarmentType
                Case 3, 16
                    If udtStyle.UClosure = 3 And udtStyle.HemlineTreatment = 0 Then
                        If udtStyle.FKickPleat = True Then
                            DrawFrontKickPleat(0)
                        End If
                    End If
                Case Else
                    If udtStyle.LClosure = 3 And udtStyle.HemlineTreatment = 0 Then
                        If udtStyle.FKickPleat = True Then
                            DrawFrontKickPleat(0)
                        End If
                    End If
            End Select

            ' Draw the text
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(st, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the scarf-hem front, with no Try; its separation offset comes from
    ''' GetSeparatePiecesBackOffset.
    ''' </summary>
    Friend Sub ScarfHemSkirtBack()

        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        Select Case udtStyle.LWaist

            Case 8

                DrawElasticBackSkirtDarts(BSideWaist)

            Case 3

                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)

            Case 4

                ' For example, gdBodyWidth 20, BWaist 7 and BDart 1 put the side waist at X = -12.
                BSideWaist.X = -(gdBodyWidth - (BWaist + BDart))
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

            Case Else

                Select Case udtStyle.NumBWaistDarts

                    Case 1
                        DrawOneBackSkirtDart()

                    Case 2
                        DrawTwoBackSkirtDarts()

                    Case 3
                        DrawThreeBackSkirtDarts()

                    Case Else
                        BSideWaist.X = -(gdBodyWidth - BWaist)
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select


        End Select

        ' This mirrors the front flare point, measured from one body width; for example,
        ' gdBodyWidth 20 and BWaist 7 give -6 before Locate rewrites it.
        BMidHip.X = -(gdBodyWidth - (BWaist * 2))
        BMidHip.Y = (udtSetting.FinLength * 0.33)

        Call Locate(BSideWaist, BMidHip, udtSetting.FinLength - udtSetting.FlareDepth, BMidHip)
        BSideHem.X = BMidHip.X


        If udtSetting.FlareDepth = 0 Then
            AddLineBP(BSideWaist, BSideHem)
        Else
            AddLineBP(BSideWaist, BMidHip)
        End If

        If udtSetting.FlareDepth > 0 Then
            AddLineBP(BMidHip, BSideHem)
            RectangleMarking(BMidHip)
        End If

        If udtSetting.FlareDepth > 0 Then
            SkirtBackHemShapes(CbHem, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If


        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' kick pleat
        Select Case giGarmentType
            Case 3, 16
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 Then
                    If udtStyle.BKickPleat = True Then
                        DrawBackKickPleat(0)
                    End If
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 Then
                    If udtStyle.BKickPleat = True Then
                        DrawBackKickPleat(0)
                    End If
                End If
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)


        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a tuck at hip level: a centre line from CF to the side hip, plus arcs starting 0.5
    ''' above and 0.5 below at CF and meeting at FSideHip. The tuck is therefore 1 unit deep at CF
    ''' and tapers to nothing at the side. It overwrites dpP0 and dpP1, and its ByVal parameters
    ''' shadow the module points of the same names.
    ''' </summary>
    Friend Sub DrawSkirtCrotchTuck(ByVal CfWaistPt As Point2d, ByVal FSideHip As Point2d)

        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y
        DrawDartCenter(dpP0, FSideHip)

        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y + 0.5
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = FSideHip.Y + 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)

        dpP0.X = CfWaistPt.X
        dpP0.Y = FSideHip.Y - 0.5
        dpP1.X = CfWaistPt.X - 0.25
        dpP1.Y = FSideHip.Y - 0.5
        DrawArcMarkings(dpP0, dpP1, FSideHip)
    End Sub

    ''' <summary>
    ''' Drafts a front with one X dart, a marked side hip and optional box pleat, train, side
    ''' buttons and seated-figure shaping.
    ''' </summary>
    Friend Sub StraightXDartSkirtFront()

        Try
            GetLayer(iLayerNum, colLayerColor, 1)
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            ' HemShape 8 takes both hem points from the fish-tail routine instead of the standard
            ' hemline calculation.
            Select Case udtStyle.HemShape
                Case 8
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            SkirtFrontSeams(CfWaistPt, CfHem)

            DrawOneFrontSkirtXDart()

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, FMidHip, FSideHip)

            ' The labelled hip line is drawn only for garment type 1, with its text reference 2
            ' units left of CF.
            If giGarmentType = 1 Then

                dpP0.X = 0
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)

            End If

            FilledRectangleMarking(FSideHip)

            ' A side box pleat replaces the straight hip-to-hem side line.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If


            ' TrainStyle 1 uses a cut-on train, and every other style uses the shared hem shapes.
            Select Case udtStyle.TrainStyle

                Case 1
                    CutOnTrainStraightFront(CfHem, FSideHem)

                Case Else

                    SkirtFrontHemShapes(CfHem, FSideHem)

            End Select


            ' A seated figure gets both the crotch tuck and a front hip dart.
            If udtMeas.SeatedFigure = True Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            If (udtMeas.SeatedFigure = True) Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtSetting.SeamAll > 0 Then

                AddSeams(108, colLFront, True)

            End If

            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' Here the kick pleat is drawn after the label and seams and depends only on
            ' FKickPleat, with no closure check.
            If udtStyle.FKickPleat Then
                DrawFrontKickPleat(0)
            End If

        Catch ex As Exception
            Dim st As String
            st = System.Reflection.MethodBase.GetCurrentMethod().Name

            Call GeneralError(st, ex)

        End Try

    End Sub


#End Region


#End Region

End Module
