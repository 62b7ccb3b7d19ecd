' Draws the center back edge of a back bodice pattern in the active CAD drawing, choosing its
' shape from the style, garment type, component flag and seam settings held in shared globals.
' DrawCenterBack and DrawAlternateCenterBack work out the neck and hem ends, then hand off to
' DrawBackNoClosure, DrawBackZipperClosure, DrawBackPlacketClosure or DrawBackOverlapClosure
' according to udtStyle.BClosure. Most routes end with FinishBackHemAllowances when
' udtSetting.SeamAll is above zero. All routines share module-level scratch points, so each one
' sets the coordinates it needs just before using them. Some paths also write globals such as
' gdCBLength, gdpCbHem, gdFinCBLength, gdBStartButton, gdpBShoulderDtPt and gdpCbPleatAtNeck.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic

Module modNecklineClosuresBack
    ' This file draws the CB and CB closures
    ' This file was revised on 9/18/02
    ' This file was revised on 5/24/05

    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    ''' <summary>
    ''' Midpoint of the two back dart ends, filled by LocateMid in DrawBackNoClosure and
    ''' DrawBackZipperClosure. DrawCenterBack declares its own local of the same name.
    ''' </summary>
    Dim dpMidDart As modStructures.Point2d
    ''' <summary>
    ''' Extra scratch points for the Curved Yokes split, the overlap-closure geometry and the
    ''' BClosure 2 marking.
    ''' </summary>
    Dim P1 As modStructures.Point2d
    Dim P0 As modStructures.Point2d
    Dim P2 As modStructures.Point2d
    ''' <summary>
    ''' Filled through GetExtensions only in DrawAlternateBackClosure. Every other routine takes a
    ''' BExtension parameter that hides this field.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' DrawCenterBack and DrawAlternateCenterBack have parameters that hide these fields. The
    ''' GetLayer calls in DrawBackNoClosure and DrawBackZipperClosure are passed the module fields
    ''' themselves.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim LayerColor As Color

    ''' <summary>
    ''' Holds the Boolean returned by gActiveCAD.Last before mirror-line data is attached.
    ''' </summary>
    Dim bReturnVal As Boolean

    '-----------------------------------------------------------
    ' Subs in this module:
    '     DrawCenterBack
    '     DrawBackNoClosure
    '     DrawBackZipperClosure
    '     DrawBackPlacketClosure
    '     DrawBackOverlapClosure
    '-----------------------------------------------------------
    Friend Sub DrawCenterBack(ByVal BackFinLength As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dpMidDart As modStructures.Point2d
        Dim dpCbHemAtWaist As modStructures.Point2d
        Dim dpCbNeckPt As modStructures.Point2d

        ' Layer and color are set before GetCbNeckPoint and before any drawing, so every line this
        ' sub adds or hands off starts on the caller's layer.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCbNeckPoint(dpCbNeckPt)

        ' Some back necklines override the neck point from GetCbNeckPoint. Code 30 moves it to
        ' (-gdBodyWidth, 0), and the listed codes move it onto gdpCbWaistPt. Other codes keep
        ' GetCbNeckPoint's result.
        Select Case udtStyle.BNeckline
            Case 30
                dpCbNeckPt.X = -gdBodyWidth
                dpCbNeckPt.Y = 0
            Case 7, 14, 20, 21, 22, 23, 24, 25, 26, 27, 28, 29, 31, 32, 33, 34, 37, 41, 42, 44, 45
                dpCbNeckPt.X = gdpCbWaistPt.X
                dpCbNeckPt.Y = gdpCbWaistPt.Y
        End Select

        ' The hem end always sits on X = -gdBodyWidth, with the finished back length as its Y.
        ' Both gdCBLength and gdpCbHem are stored before any branch runs, so even the early Exit
        ' Sub paths below leave them set.
        dpCbHemAtWaist.X = -gdBodyWidth
        dpCbHemAtWaist.Y = BackFinLength
        gdCBLength = LINELENGTH(dpCbNeckPt, dpCbHemAtWaist)

        gdpCbHem.X = dpCbHemAtWaist.X
        gdpCbHem.Y = dpCbHemAtWaist.Y

        ' With TrainStyle 1 only a single line is drawn: to the hem for garment type 3, otherwise
        ' down to Y = 0 on the same X. No closure, darts or seam allowances follow.
        If udtStyle.TrainStyle = 1 Then
            If giGarmentType = 3 Then
                AddLineBP(dpCbNeckPt, dpCbHemAtWaist)
            Else
                dpP1.X = dpCbHemAtWaist.X
                dpP1.Y = 0
                AddLineBP(dpCbNeckPt, dpP1)
            End If
        Else
            ' CbBackStyle 2 draws a shaped back and never calls the closure routines.
            If udtStyle.CbBackStyle = 2 Then
                ' Back fitted, give shaping
                Select Case udtStyle.BDarts
                    Case 8
                        AddLineBP(gdpCbNeck, gdpRightBackDt)

                        dpP0.X = dpCbNeckPt.X
                        ' Shaped start point on the back edge. Worked example: gdpBShldPt.Y 16,
                        ' udtMeas.Cb 16 and Armdrop 1 give 16 - (16 - 8) * 0.55 - 1 = 10.6.
                        dpP0.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - (udtMeas.Cb / 2)) * 0.55)) - udtSetting.Armdrop
                        AddLineBP(dpP0, gdpLeftBackDt)
                        ' The dart apex is located from the midpoint of the two dart ends and
                        ' written back into gdpBShoulderDtPt. That point is also the direction
                        ' input, so the legs drawn next, and any later reader, use the moved
                        ' point.
                        LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                        Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)

                        dpP0.X = dpCbNeckPt.X
                        dpP0.Y = (gdpBShldPt.Y - ((gdpBShldPt.Y - (udtMeas.Cb / 2)) * 0.55)) - udtSetting.Armdrop
                        ' The upper line and the hem line meet at Y = 0, half a unit in from X =
                        ' -gdBodyWidth. With gdBodyWidth 8 they meet at (-7.5, 0), which narrows
                        ' the back at that level.
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)
                        AddLineBP(dpCbHemAtWaist, dpP1)
                    Case Else
                        'Center back cut on fold (conventional fitting)
                        dpP1.X = -(gdBodyWidth - 0.5)
                        dpP1.Y = 0
                        AddLineBP(dpCbNeckPt, dpP1)
                        AddLineBP(dpCbHemAtWaist, dpP1)
                        dpP0.X = dpCbNeckPt.X + 0.125
                        dpP0.Y = dpCbNeckPt.Y - 1
                        DrawCBText(dpP0)
                End Select

                ' Draw hem seam allowance
                If udtSetting.SeamAll > 0 Then
                    FinishBackHemAllowances(dpCbNeckPt, dpCbHemAtWaist, BExtension)
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                End If
            Else
                ' Seated-figure darts are drawn before any closure, so they appear whichever
                ' closure routine runs.
                If udtMeas.SeatedFigure Then DrawCenterBackDarts(dpCbNeckPt) ' Standard fit; extra length for sitting

                ' CollarStyle 52 returns here before the UStyle and closure choices, so it also
                ' skips the box pleat check below.
                Select Case udtStyle.CollarStyle
                    Case 52
                        DrawBackClosureByStyle(BExtension, dpCbNeckPt, dpCbHemAtWaist)
                        Exit Sub
                End Select

                Select Case udtStyleText.UStyle
                    ' These styles get no center back line from this sub. The earlier steps
                    ' (layer, gdCBLength, gdpCbHem, seated darts) have still run.
                    Case "Asymmetry 1", "Diamond Chemise"
                        Exit Sub
                    Case "Sari Blouse Overlapped", "Sari Blouse Pinafore"
                        ' GetBackDartPoint supplies dpP0. Forcing its X to the neck X keeps the CB
                        ' line vertical while ending it at the dart point's height.
                        GetBackDartPoint(dpP0, dpP1)
                        dpP0.X = dpCbNeckPt.X
                        DrawCB(dpCbNeckPt, dpP0)
                        Exit Sub
                    Case Else
                        ' BClosure chooses the closure routine. Code 0 with one of the listed
                        ' necklines still draws the zipper version, and a BClosure value not
                        ' listed here draws no center back line.
                        Select Case udtStyle.BClosure
                            Case 0
                                Select Case udtStyle.BNeckline
                                    Case 7, 14, 19, 24, 25, 26, 27, 30, 31, 32, 33, 35, 37, 41, 42
                                        DrawBackZipperClosure(BExtension, dpCbNeckPt, dpCbHemAtWaist)
                                    Case Else
                                        DrawBackNoClosure(BExtension, dpCbNeckPt, dpCbHemAtWaist)
                                End Select

                            Case 1, 2, 5, 6, 100
                                DrawBackZipperClosure(BExtension, dpCbNeckPt, dpCbHemAtWaist)

                            Case 3
                                DrawBackPlacketClosure(BExtension, dpCbNeckPt, dpCbHemAtWaist)

                            Case 4
                                DrawBackOverlapClosure(BExtension, dpCbNeckPt, dpCbHemAtWaist)
                        End Select

                        ' Check for center back box pleat
                        If udtStyle.CbBoxPleat And giComponentFlag <> 2 Then DrawCenterBackBoxPleat(dpCbNeckPt, dpCbHemAtWaist)

                End Select
            End If

        End If
    End Sub

    ''' <summary>
    ''' For collar style 52, draws one CB line with short seam marks at both ends. For any other
    ''' collar style it only adds hem allowances, and skips them for HemShape 2 and for the two
    ''' named styles.
    ''' </summary>
    Friend Sub DrawBackClosureByStyle(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d)
        Dim s As String

        Select Case udtStyle.CollarStyle
            Case 52
                DrawCB(CbNeckPt, CbHem)

                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbNeckPt.X
                    ' The seam marks reach SeamAll beyond each end. With neck Y 16, hem Y -20 and
                    ' SeamAll 0.5 they run to 16.5 and -20.5.
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawHemlineSeam(CbNeckPt, dpP1)

                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawHemlineSeam(CbHem, dpP1)
                End If
                Exit Sub

            Case Else
                ' Check for modification of CB BuildBack because of style
                If udtSetting.SeamAll > 0 And Not udtStyle.HemShape = 2 Then
                    s = udtStyleText.UStyle

                    Select Case s
                        Case "Stepped Inset Panel", "Belissima Cape"
                        Case Else
                            FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                    End Select
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Draws the center back between two given points. BClosure 1 gives a plain line. BClosure 3
    ''' gives a CB line with a parallel extension edge, closed at top and bottom. Any other value
    ''' gives a CB line with vertical seam marks at the ends flagged by TopVertSeam and BotVertSeam.
    ''' </summary>
    Friend Sub DrawAlternateBackClosure(ByVal CbTopPt As modStructures.Point2d, ByVal CbBotPt As modStructures.Point2d, ByVal TopVertSeam As Boolean, ByVal BotVertSeam As Boolean)
        ' GetExtensions is handed the module fields, so the BExtension used below is the module
        ' field and not a parameter, unlike in the other closure routines.
        GetExtensions(FExtension, BExtension)

        Select Case udtStyle.BClosure
            Case 1
                AddLineBP(CbTopPt, CbBotPt)

            Case 3
                ' Draw CB and markings
                DrawCB(CbTopPt, CbBotPt)

                ' The extension edge sits BExtension toward smaller X from the CB line and spans
                ' the same height.
                dpP0.X = CbTopPt.X - BExtension
                dpP0.Y = CbTopPt.Y
                dpP1.X = dpP0.X
                dpP1.Y = CbBotPt.Y
                AddLineBP(dpP0, dpP1)

                dpP1.X = CbTopPt.X - BExtension
                dpP1.Y = CbTopPt.Y

                ' For the Zig Zag Yoke lower style the top crossbar is left out. The bottom one is
                ' always drawn.
                Select Case udtStyleText.LStyle
                    Case "Zig Zag Yoke"
                    Case Else
                        AddLineBP(CbTopPt, dpP1)
                End Select

                dpP1.X = CbTopPt.X - BExtension
                dpP1.Y = CbBotPt.Y
                AddLineBP(CbBotPt, dpP1)

            Case Else
                ' Draw CB and markings
                DrawCB(CbTopPt, CbBotPt)

                If udtSetting.SeamAll > 0 And TopVertSeam Then DrawVerticalCenterSeams(CbTopPt, udtSetting.SeamAll, True, 1)
                If udtSetting.SeamAll > 0 And BotVertSeam Then DrawVerticalCenterSeams(CbBotPt, udtSetting.SeamAll, False, 1)
        End Select
    End Sub

    ''' <summary>
    ''' Draws a center back with no opening. Cut-on-fold components (flags 2 and 3) get only the
    ''' fold line and CB text. Otherwise it draws a plain line for garment type 5, back shoulder
    ''' darts for BDarts 8, a deep-neck line, or the standard CB with fold note and seam allowances.
    ''' </summary>
    Friend Sub DrawBackNoClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d)
        Dim bDraw As Boolean

        bDraw = True

        Select Case giComponentFlag
            Case 2, 3
                ' Draw cut on fold pattern
                ' Back neck alteration adjustments
                Select Case udtStyle.BNeckline
                    Case 7, 14, 24, 27, 32, 33, 35, 37, 41, 42
                        AddLineBP(CbHem, CbNeckPt)
                    Case Else
                        ' For other necklines the fold line runs SeamAll past both ends, the same
                        ' extension DrawBackClosureByStyle gives its seam marks.
                        dpP0.X = CbHem.X
                        dpP0.Y = CbHem.Y - udtSetting.SeamAll
                        dpP1.X = CbNeckPt.X
                        dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                        DrawCB(dpP0, dpP1)
                End Select

                dpP0.X = CbNeckPt.X + 0.125
                dpP0.Y = CbNeckPt.Y - 1

                DrawCBText(dpP0)

                Exit Sub
        End Select

        If giGarmentType = 5 Then
            AddLineBP(CbNeckPt, CbHem)
        Else
            ' BDarts 8 replaces the CB line with a neck-to-dart line and a hem-to-dart line, plus
            ' dart legs to the apex moved in gdpBShoulderDtPt.
            If udtStyle.BDarts = 8 Then
                AddLineBP(gdpCbNeck, gdpRightBackDt)
                AddLineBP(CbHem, gdpLeftBackDt)
                LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

                DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)

                ' Garment type 1 gets no allowances on this dart path.
                If udtSetting.SeamAll > 0 And Not giGarmentType = 1 Then
                    FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                End If

            Else
                Select Case udtStyle.BNeckline
                    Case 7, 14, 20, 21, 23, 24, 25, 26, 27, 28, 31, 32, 35, 37, 41, 42
                        ' Check for large neck depth.  If it extends beneath the waist, lower the neck reference point if possible.
                        If (udtMeas.Cb - udtSetting.BNeckDepth) < CbHem.Y Then
                            CbNeckPt.Y = CbHem.Y + 1
                        ElseIf udtSetting.BNeckDepth < 3 Then
                            CbNeckPt.Y = udtMeas.Cb - 3
                        End If

                        ' Check for side closures.
                        AddLineBP(CbNeckPt, CbHem)

                        If udtSetting.SeamAll > 0 Then
                            FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                        End If
                        Exit Sub

                    Case 33
                        AddLineBP(CbNeckPt, CbHem)
                        Exit Sub
                End Select

                ' Without a kick pleat the edge is drawn as CB, CF or a plain line, by closure and
                ' style. With a kick pleat it is a plain line.
                Select Case udtStyle.BKickPleat
                    Case False
                        Select Case udtStyle.UClosure
                            Case 10, 11
                                If giGarmentType = 3 Then
                                    AddLineBP(CbNeckPt, CbHem)
                                Else
                                    DrawCB(CbNeckPt, CbHem)
                                End If
                            Case Else
                                Select Case udtStyleText.UStyle
                                    Case "Curved Yokes"
                                        ' Curved Yokes splits the edge at Y = -2: CB above and CF
                                        ' below, after GetLayer fills the module layer fields.
                                        P1.X = CbNeckPt.X
                                        P1.Y = -2
                                        DrawCB(CbNeckPt, P1)
                                        GetLayer(iLayerNum, LayerColor, 4)
                                        DrawCF(P1, CbHem)
                                    Case Else
                                        DrawCB(CbNeckPt, CbHem)

                                        If Not udtStyle.CbBoxPleat Then ' If no center back box pleat
                                            ' The CB line just drawn, fetched with
                                            ' gActiveCAD.Last, gets mirror-line data only when
                                            ' there is no box pleat and the lookup returns True.
                                            bReturnVal = gActiveCAD.Last(glEHandle0)
                                            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                                        End If
                                End Select
                        End Select

                    Case True
                        AddLineBP(CbNeckPt, CbHem)
                End Select

                ' Necklines in this list put the CB label 0.1 below the neck point instead of 1,
                ' at 0.125 in from X = -gdBodyWidth.
                Select Case udtStyle.BNeckline
                    Case 20, 21, 23, 25, 27, 31, 32, 37, 40, 41, 42, 44, 45
                        dpP0.X = -(gdBodyWidth - 0.125)
                        dpP0.Y = CbNeckPt.Y - 0.1
                        DrawCBText(dpP0)
                    Case Else
                        dpP0.X = -(gdBodyWidth - 0.125)
                        dpP0.Y = CbNeckPt.Y - 1
                        DrawCBText(dpP0)
                End Select

                ' The place-on-fold note sits 1 above the hem and 0.25 in from the edge. It is
                ' left off with a kick pleat, with a box pleat in the general case, and on garment
                ' type 3 with UClosure 10 or 11.
                If Not udtStyle.BKickPleat Then
                    Select Case udtStyle.UClosure
                        Case 10, 11
                            If giGarmentType <> 3 Then
                                dpP0.X = -(gdBodyWidth - 0.25)
                                dpP0.Y = CbHem.Y + 1
                                DrawPlaceOnFoldText(dpP0, gdRAngle)
                            End If

                        Case Else
                            If Not udtStyle.CbBoxPleat Then
                                dpP0.X = -(gdBodyWidth - 0.25)
                                dpP0.Y = CbHem.Y + 1
                                DrawPlaceOnFoldText(dpP0, gdRAngle)
                            End If
                    End Select
                End If

                ' Check seam allowances
                If udtSetting.SeamAll > 0 Then
                    FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                End If

                ' Global set only on this standard path: half the pleat width beyond the CB edge,
                ' at neck height. For example, gdBodyWidth 8 and PleatWidth 2 give X = -9.
                gdpCbPleatAtNeck.X = -(gdBodyWidth + (udtSetting.PleatWidth / 2))
                gdpCbPleatAtNeck.Y = CbNeckPt.Y
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a placket closure: the CB line plus an extension edge BExtension away, joined at the
    ''' neck and at the hem. It also records gdFinCBLength and gdBStartButton from the neck point.
    ''' </summary>
    Friend Sub DrawBackPlacketClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d)

        ' BExtension is ByVal, so the sign flip is local. For giBBodySide 1 the extension edge
        ' lands on the other side: CB X -8 with extension 1 gives -7 instead of -9.
        If giBBodySide = 1 Then BExtension = -BExtension

        DrawCB(CbNeckPt, CbHem) ' No Extension

        gdFinCBLength = LINELENGTH(CbNeckPt, CbHem)
        gdBStartButton = CbNeckPt.Y

        ' Draw CB and markings
        dpP0.X = CbNeckPt.X - BExtension
        dpP0.Y = CbNeckPt.Y
        dpP1.X = dpP0.X
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)

        dpP1.X = CbNeckPt.X - BExtension
        dpP1.Y = CbNeckPt.Y
        AddLineBP(CbNeckPt, dpP1)

        dpP1.X = CbNeckPt.X - BExtension
        dpP1.Y = CbHem.Y

        ' The hem join is a plain line when there is a hemline treatment, for flag 2, or for
        ' garment types 3, 5 and 14. Otherwise it is drawn as a hemline, except for the Zig Zag
        ' Yoke style, which gets no hem join.
        If udtStyle.HemlineTreatment > 0 Or giComponentFlag = 2 Then
            AddLineBP(CbHem, dpP1)
        Else
            Select Case giGarmentType
                Case 3, 5, 14
                    AddLineBP(CbHem, dpP1)
                Case Else
                    Select Case udtStyleText.LStyle
                        Case "Zig Zag Yoke"
                        Case Else
                            DrawHemline(CbHem, dpP1)
                    End Select
            End Select
        End If

        Select Case udtStyle.BNeckline
            Case 20, 21, 23, 25, 27, 31, 32, 37, 40, 41, 42, 44, 45
                dpP0.X = -(gdBodyWidth - 0.125)
                dpP0.Y = CbNeckPt.Y - 0.1
                DrawCBText(dpP0)
            Case Else
                dpP0.X = -(gdBodyWidth - 0.125)
                dpP0.Y = CbNeckPt.Y - 1
                DrawCBText(dpP0)
        End Select

        ' Flag 2 pieces get no allowances from this routine.
        If udtSetting.SeamAll > 0 And Not giComponentFlag = 2 Then
            FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
        End If
    End Sub

    ''' <summary>
    ''' Draws the center back for zipper-type closures. Garment type 1 draws only for the Fitting
    ''' Top style, and flag 2 gives a plain line. Otherwise the checks run in this order: BDarts 8,
    ''' deep necklines 7 and 14, the Curved Yokes split, the BClosure 2 marking, the CB label, then
    ''' allowances.
    ''' </summary>
    Friend Sub DrawBackZipperClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d)

        If giGarmentType = 1 Then
            Select Case udtStyleText.UStyle
                Case "Fitting Top"
                    DrawMarkings(CbNeckPt, CbHem)

                    If udtSetting.SeamAll > 0 Then
                        ' For Fitting Top the CB is drawn as three lines: across from the hem to
                        ' SeamAll beyond it, up to neck height, and back across to the neck point.
                        dpP0.X = CbHem.X - udtSetting.SeamAll
                        dpP0.Y = CbHem.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = CbNeckPt.Y
                        DrawCB(dpP0, dpP1)

                        DrawCB(dpP1, CbNeckPt)

                        DrawCB(CbHem, dpP0)
                    End If
            End Select
        Else
            ' If cutting on fold
            If giComponentFlag = 2 Then
                ' Cut on fold: one plain line, with no label, marking or allowances.
                AddLineBP(CbNeckPt, CbHem)
            Else
                ' check for shaping darts at upper back
                Select Case udtStyle.BDarts
                    Case 8
                        AddLineBP(gdpCbNeck, gdpRightBackDt)
                        AddLineBP(CbHem, gdpLeftBackDt)
                        LocateMid(gdpRightBackDt, gdpLeftBackDt, dpMidDart)
                        Locate(dpMidDart, gdpBShoulderDtPt, udtSetting.BShoulderDartLength, gdpBShoulderDtPt)

                        DrawDartLeg(gdpRightBackDt, gdpBShoulderDtPt)
                        DrawDartLeg(gdpLeftBackDt, gdpBShoulderDtPt)

                        If udtSetting.SeamAll > 0 Then
                            FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                        End If
                        Exit Sub
                End Select

                Select Case udtStyle.BNeckline
                    Case 7, 14
                        ' Check for large neck depth.  If it extends beneath the waist, lower the neck reference point if possible.
                        If (udtMeas.Cb - udtSetting.BNeckDepth) < CbHem.Y Then
                            CbNeckPt.Y = CbHem.Y + 1
                        ElseIf udtSetting.BNeckDepth < 3 Then
                            CbNeckPt.Y = udtMeas.Cb - 3
                        End If

                        ' Check for side closures.
                        AddLineBP(CbNeckPt, CbHem)

                        If udtSetting.SeamAll > 0 Then
                            FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                        End If
                        Exit Sub
                End Select

                Select Case udtStyleText.UStyle
                    Case "Curved Yokes"
                        P1.X = CbNeckPt.X
                        P1.Y = -2
                        ' Unlike in DrawBackNoClosure, both halves of the Curved Yokes split are
                        ' plain lines.
                        AddLineBP(CbNeckPt, P1)
                        GetLayer(iLayerNum, LayerColor, 4)
                        AddLineBP(P1, CbHem)

                    Case Else
                        AddLineBP(CbNeckPt, CbHem)

                End Select

                If udtStyle.BClosure = 2 Then
                    ' Locate, given the neck point, hem point and udtMeas.Cb / 2, returns P0,
                    ' which CircleMarking marks. Only BClosure 2 gets this mark.
                    Locate(CbNeckPt, CbHem, (udtMeas.Cb / 2), P0)
                    CircleMarking(P0)
                End If

                Select Case udtStyle.BNeckline
                    ' Neckline 19 joins the short-offset list here, and the label sits 0.25 in
                    ' from X = -gdBodyWidth rather than 0.125.
                    Case 19, 20, 21, 23, 25, 27, 31, 32, 37, 40, 41, 42, 44, 45
                        dpP0.X = -(gdBodyWidth - 0.25)
                        dpP0.Y = CbNeckPt.Y - 0.1
                        DrawCBText(dpP0)
                    Case Else
                        dpP0.X = -(gdBodyWidth - 0.25)
                        dpP0.Y = CbNeckPt.Y - 1
                        DrawCBText(dpP0)
                End Select

                If udtSetting.SeamAll > 0 Then
                    FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws an overlapping back closure: CB line and label, a small neck arc, an extension edge
    ''' derived from a mirrored neck and shoulder, a curved hem corner, then the hem join and
    ''' allowances.
    ''' </summary>
    Friend Sub DrawBackOverlapClosure(ByVal BExtension As Double, ByVal CbNeckPt As modStructures.Point2d, ByVal CbHem As modStructures.Point2d)
        Dim BCfNeck As modStructures.Point2d
        Dim BCfShoulder As modStructures.Point2d

        ' Reflects the neck and shoulder points across X = -gdBodyWidth using their absolute X.
        ' With gdBodyWidth 8, a neck X of -5 (3 inside the line) gives -11 (3 outside).
        BCfNeck.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(gdpBNeckPt.X)))
        BCfNeck.Y = gdpBNeckPt.Y

        BCfShoulder.X = -(gdBodyWidth + (gdBodyWidth - Math.Abs(gdpBShldPt.X)))
        BCfShoulder.Y = gdpBShldPt.Y

        ' Draw CB and markings
        DrawCB(CbNeckPt, CbHem)

        dpP0.X = CbNeckPt.X + 0.125
        ' The CB label goes at half the neck Y, 0.125 right of the CB line.
        dpP0.Y = CbNeckPt.Y / 2
        DrawCBText(dpP0)

        dpP1.X = CbNeckPt.X - 0.25
        dpP1.Y = CbNeckPt.Y
        ' Order matters: P0 from LocatePtArc becomes both the end of the neck arc and the start of
        ' the extension edge.
        LocatePtArc(BCfNeck, dpP1, CbNeckPt, 0.5, P0)
        AddArcBP(CbNeckPt, dpP1, P0)
        LocatePtArc(CbNeckPt, dpP1, BCfNeck, (0.5 + udtSetting.SeamAll), P2)
        Locate(BCfShoulder, BCfNeck, 0.5, P1) ' Locate pt along shoulder at 1/2 from neck edge

        ' P1 is overwritten twice. LinePt first offsets it at 0.5 and gdRAngle from the shoulder
        ' line. Locate then moves it from P0 by gdFShLth, giving the far end of the extension
        ' edge.
        LinePt(P1, BCfShoulder, 0.5, gdRAngle, P1)

        'Locate P0 at P1 then draw line for CB edge
        Locate(P0, P1, gdFShLth, P1)
        AddLineBP(P0, P1)

        ' Additional move to make room for the button
        If BExtension < (P1.X + 1) Then
            BExtension = P1.X - 1
        End If

        ' Both branches round the lower corner with an arc from P1, through a point 0.25 above the
        ' hem, to the hem at X -(gdBodyWidth + BExtension). ULength 1 and 3 then join the hem with
        ' a plain line; other lengths choose between a hemline and a plain line.
        Select Case udtStyle.ULength
            Case 1, 3
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)
                ' This equals dpP0's X when CbHem.X is -gdBodyWidth, as DrawCenterBack and
                ' DrawAlternateCenterBack pass it.
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(CbHem, dpP1)
            Case Else
                ' Draw center from neckline to hemline.
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y + 0.25
                AddArcBP(P1, dpP1, dpP0)

                ' A drawn hemline is used only when the hemline treatment text is None and
                ' CbExtension is 0; otherwise the join is a plain line.
                If udtStyleText.HemlineTreatment = "None" And udtSetting.CbExtension = 0 Then
                    DrawHemline(CbHem, dpP0)
                Else
                    AddLineBP(CbHem, dpP0)
                End If
        End Select

        ' Check seam allowances
        If udtSetting.SeamAll > 0 And Not giComponentFlag = 2 Then
            FinishBackHemAllowances(CbNeckPt, CbHem, BExtension)
        End If
    End Sub

    ''' <summary>
    ''' Draws the center back from a given neck point with the hem raised by udtSetting.CbExtension.
    ''' Like DrawCenterBack it handles trains first and then dispatches on BClosure. Here, though,
    ''' BClosure 0 always goes to DrawBackNoClosure, and the box pleat does not check
    ''' giComponentFlag.
    ''' </summary>
    Friend Sub DrawAlternateCenterBack(ByVal CbNeckPt As modStructures.Point2d, ByVal BackFinLength As Double, ByVal BExtension As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim CbBaseHemPos2 As modStructures.Point2d

        ' Center back hemline
        ' Check for style adjustments
        CbBaseHemPos2.X = -gdBodyWidth
        ' Hem Y is the finished length less CbExtension, so 20 and 1 give 19. X stays at
        ' -gdBodyWidth.
        CbBaseHemPos2.Y = BackFinLength - udtSetting.CbExtension

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' If dress has a train
        If udtStyle.TrainStyle = 1 Then
            ' A train uses the full BackFinLength, not the reduced hem, for garment type 3, and Y
            ' = 0 otherwise. The layer is then set to 100 and colUFront.
            If giGarmentType = 3 Then
                dpP1.X = -gdBodyWidth
                dpP1.Y = BackFinLength

            Else
                dpP1.X = -gdBodyWidth
                dpP1.Y = 0

            End If

            AddLineBP(CbNeckPt, dpP1)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

        Else
            ' Seated-figure darts here need a back yoke with YokeSeam 2, 3 or 4.
            If udtStyle.BYoke Then
                Select Case udtStyle.YokeSeam
                    Case 2, 3, 4
                        If udtMeas.SeatedFigure Then DrawCenterBackDarts(CbNeckPt)
                End Select
            End If

            Select Case udtStyle.BClosure
                Case 0
                    DrawBackNoClosure(BExtension, CbNeckPt, CbBaseHemPos2)

                Case 1, 2, 5, 6, 100
                    DrawBackZipperClosure(BExtension, CbNeckPt, CbBaseHemPos2)

                Case 3
                    DrawBackPlacketClosure(BExtension, CbNeckPt, CbBaseHemPos2)

                Case 4
                    DrawBackOverlapClosure(BExtension, CbNeckPt, CbBaseHemPos2)

            End Select

            If udtStyle.CbBoxPleat Then DrawCenterBackBoxPleat(CbNeckPt, CbBaseHemPos2)

        End If

    End Sub

End Module
