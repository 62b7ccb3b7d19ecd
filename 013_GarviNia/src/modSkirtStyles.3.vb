' Draws skirt pattern pieces onto the active CAD drawing. Each routine turns the shared
' measurement, setting and style records into points, then draws lines and arcs, a label, optional
' seam allowances, and finally moves the finished piece with SeparatePieces. The point variables
' (CbWaistPt, CfWaistPt, CbHem, CfHem, dpP0, dpP1) and FExtension/BExtension are shared
' module-level state. Every routine overwrites them, so values left by one routine must not be
' relied on in the next. CircleSkirt either draws the full circle piece itself or hands off to the
' half, three-quarter or quarter variant, all of which build piece 108; the gathered straight back
' builds piece 112.
Imports GarviNia.modLayerConstants
Imports GarviNia.modStructures

Partial Module modSkirtStyles

    ''' <summary>
    ''' Builds the straight gathered back skirt piece: a rectangle running from centre back at
    ''' -gdBodyWidth to a side seam, sized from a quarter of the gathered waist. It then hands the
    ''' waist, closure, hem and train details to the shared helpers. Any exception is reported
    ''' through GeneralError together with this routine's name.
    ''' </summary>
    Friend Sub StraightGatheredSkirtBack()

        Try

            GetLayer(iLayerNum, colLayerColor, 2)

            ' A quarter of the eased waist, multiplied by the gathering factor, gives the back
            ' piece's width at the waist. For example, waist 68, ease 2 and gathers 2 give 2 * 70
            ' / 4 = 35.
            Dim dGatheredWaist As Double = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            CbWaistPt.X = -gdBodyWidth
            ' ULength 3 lifts the whole waistline by RaiseWaist above the finished length.
            If udtStyle.ULength = 3 Then
                CbWaistPt.Y = udtSetting.FinLength + udtSetting.RaiseWaist
            Else
                CbWaistPt.Y = udtSetting.FinLength
            End If
            ' The side seam is dGatheredWaist in from centre back. With gdBodyWidth 50 and the 35
            ' above, CB sits at X -50 and the side at X -15.
            BSideWaist.X = -((gdBodyWidth) - dGatheredWaist)
            ' The side waist takes its height here, before the BWaistStyle adjustment below, so
            ' only the centre-back waist point is raised or lowered.
            BSideWaist.Y = CbWaistPt.Y
            BSideHip.X = BSideWaist.X
            ' Hip depth is measured from FinLength alone, so RaiseWaist does not move the hip
            ' point.
            BSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth

            'Locate back waist reference point
            Select Case udtStyle.BWaistStyle
                ' Style 2 lifts the CB waist point by CbWaistDepth and style 3 drops it by the
                ' same amount; any other value leaves it level with the side waist.
                Case 2
                    CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth
                Case 3
                    CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth
            End Select

            'Locate back hem reference point
            CbHem.X = CbWaistPt.X
            ' The hem baseline is Y 0, which makes the waist Y equal to the finished length.
            CbHem.Y = 0
            Select Case udtStyle.HemShape
                Case Is = 7
                    CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth
            End Select
            ' BSideHem is read after this call, so the hemline calculation must run before the
            ' seams and side lines are drawn.
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

            SkirtBackSeams(CbWaistPt, CbHem)

            ' The side hem is forced to the side waist X, keeping the side seam vertical whatever
            ' X the hemline step produced.
            BSideHem.X = BSideWaist.X

            ' With casing or elastic waist lines draw parallel to waist lines, else straight line to CB
            Select Case udtStyle.LWaist
                ' These waist styles get a casing unless the garment type is 3 or 16, in which
                ' case the waist is a plain line.
                Case 2, 3, 5, 12
                    If giGarmentType = 3 Or giGarmentType = 16 Then ' If closet pants or skirt type that does not require ruffle casing
                        AddLineBP(CbWaistPt, BSideWaist)
                    Else
                        DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
                    End If
                Case Else
                    AddLineBP(CbWaistPt, BSideWaist)
            End Select

            ' For closure 21 or waist 15, the side seam is split at the hip: markings from waist
            ' to hip, a plain line from hip to hem, and a button closure. Otherwise one line runs
            ' from waist to hem.
            If udtStyle.LClosure = 21 Or udtStyle.LWaist = 15 Then
                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)
                BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
            Else
                AddLineBP(BSideWaist, BSideHem)
            End If

            ' Train style 1 uses the cut-on train; every other value uses the ordinary hem shapes.
            Select Case udtStyle.TrainStyle
                Case 1
                    CutOnTrainStraightBack(CbHem, BSideHem)
                Case Else
                    SkirtBackHemShapes(CbHem, BSideHem)
            End Select

            ' Seam allowances are added to piece 112 only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If
            ' The label sits 4 right of the CB waist X, and 4 below the height currently held in
            ' the shared CfWaistPt.
            dpP0.X = CbWaistPt.X + 4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Back"
            DrawText(dpP0, 112)
            ' dpP0 is reused: after the label is drawn it receives the offset that SeparatePieces
            ' applies to piece 112.
            Call GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(112, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws one gathered circle-skirt piece as a half ring. The inner arc's full circle equals the
    ''' gathered waist length, and the outer arc lies a skirt length further out. Straight edges and
    ''' a placket depend on UClosure.
    ''' </summary>
    Friend Sub GatheredCircleSkirt()

        GetLayer(iLayerNum, colLayerColor, 1)
        Call GetExtensions(FExtension, BExtension)
        ' FinLength serves as the centre of the circle on both axes, as well as the base skirt
        ' length.
        Dim dWaistHip As Double = udtSetting.FinLength
        Dim dHemDepth As Double
        Dim dLength As Double = udtSetting.FinLength
        If udtStyle.ULength = 3 Then
            dLength = udtSetting.FinLength + udtSetting.RaiseWaist
        End If
        ' Here dHemDepth holds the gathered waist length, not a depth.
        dHemDepth = (udtMeas.WaistCir + udtSetting.WaistEase) * udtSetting.SkirtGathers
        ' Dividing by 2π gives the waist radius. For example, eased waist 70 and gathers 1.5 give
        ' 105 / 6.2832 ≈ 16.71.
        Dim dRadiusWaist As Double = dHemDepth / 6.28318530717958

        dpP0.X = dWaistHip - dRadiusWaist
        dpP0.Y = dWaistHip
        dpP1.X = dWaistHip
        dpP1.Y = dWaistHip - dRadiusWaist
        dpP2.X = dWaistHip + dRadiusWaist
        dpP2.Y = dWaistHip
        ' Three points from the left end through the lowest point to the right end form a
        ' semicircle, so this arc measures half the gathered waist.
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' UClosure 0 marks both straight edges with DrawCB/DrawCF. Values 1 and 2 draw CB as a
        ' plain line and add a front placket. Value 3 draws both edges plain. Any other value
        ' leaves the straight edges undrawn.
        Select Case udtStyle.UClosure
            Case 0
                dpP0.X = dWaistHip - dRadiusWaist
                dpP0.Y = dWaistHip
                dpP1.X = (dWaistHip - dRadiusWaist) - dLength
                dpP1.Y = dWaistHip
                DrawCB(dpP0, dpP1)
                dpP0.X = dWaistHip + dRadiusWaist
                dpP0.Y = dWaistHip
                dpP1.X = (dWaistHip + dRadiusWaist) + dLength
                dpP1.Y = dWaistHip
                DrawCF(dpP0, dpP1)

            Case 1, 2
                dpP0.X = dWaistHip - dRadiusWaist
                dpP0.Y = dWaistHip
                dpP1.X = (dWaistHip - dRadiusWaist) - dLength
                dpP1.Y = dWaistHip
                AddLineBP(dpP0, dpP1)
                dpP0.X = dWaistHip + dRadiusWaist
                dpP0.Y = dWaistHip
                dpP1.X = (dWaistHip + dRadiusWaist) + dLength
                dpP1.Y = dWaistHip
                DrawCF(dpP0, dpP1)

                'Add the placket
                dpP0.X = dWaistHip + dRadiusWaist
                ' The placket is a rectangle FExtension above the CF edge, closed at its waist and
                ' hem ends.
                dpP0.Y = dWaistHip + FExtension
                dpP1.X = (dWaistHip + dRadiusWaist) + dLength
                dpP1.Y = dWaistHip + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = dWaistHip + dRadiusWaist
                dpP0.Y = dWaistHip + FExtension
                dpP1.X = dWaistHip + dRadiusWaist
                dpP1.Y = dWaistHip
                AddLineBP(dpP0, dpP1)
                dpP0.X = (dWaistHip + dRadiusWaist) + dLength
                dpP0.Y = dWaistHip + FExtension
                dpP1.X = (dWaistHip + dRadiusWaist) + dLength
                dpP1.Y = dWaistHip
                AddLineBP(dpP0, dpP1)

            Case 3
                dpP0.X = dWaistHip - dRadiusWaist
                dpP0.Y = dWaistHip
                dpP1.X = (dWaistHip - dRadiusWaist) - dLength
                dpP1.Y = dWaistHip
                AddLineBP(dpP0, dpP1)
                dpP0.X = dWaistHip + dRadiusWaist
                dpP0.Y = dWaistHip
                dpP1.X = (dWaistHip + dRadiusWaist) + dLength
                dpP1.Y = dWaistHip
                AddLineBP(dpP0, dpP1)
        End Select

        ' The hem arc uses the waist radius plus dLength, so it ends exactly where the straight
        ' edges end.
        dpP0.X = (dWaistHip - dRadiusWaist) - dLength
        dpP0.Y = dWaistHip
        dpP1.X = dWaistHip
        dpP1.Y = (dWaistHip - dRadiusWaist) - dLength
        dpP2.X = (dWaistHip + dRadiusWaist) + dLength
        dpP2.Y = dWaistHip
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = dWaistHip + 5
        dpP0.Y = dWaistHip - 10
        gsPieceName = "Skirt Front/Back"
        ' giBodySideXData is set just before DrawStyleText writes the label.
        giBodySideXData = 209
        DrawStyleText(dpP0, 108)
        ' Unlike the other routines here, seams are added without checking SeamAll.
        AddSeams(108, colLFront, True)

    End Sub

    ''' <summary>
    ''' Chooses the circle-skirt variant from CircleType and draws the default variant itself. The
    ''' piece is a half ring centred at (0, iWaistHip) with waist radius hRadius; iWaistHip also
    ''' serves as the skirt length.
    ''' </summary>
    Friend Sub CircleSkirt()

        Dim dHemDepth As Double
        Dim iWaistHip As Integer
        Dim hRadius As Double
        Dim iLShape As Integer
        Dim iClosure As Integer

        ' Types 2, 3 and 4 go to the three-quarter, half and quarter routines; every other value,
        ' including 0 and 1, uses the code below.
        Select Case udtStyle.CircleType

            Case Is = 2
                ThreeQtrCircleSkirt()

            Case Is = 3
                HalfCircleSkirt()

            Case Is = 4
                QuarterCircleSkirt()

            Case Else
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                GetExtensions(FExtension, BExtension)
                ' GetCircleSkirtRadius supplies the radius, hem depth, skirt length, front shape
                ' and closure used by everything that follows.
                GetCircleSkirtRadius(hRadius, dHemDepth, iWaistHip, iLShape, iClosure)
                ' With hRadius 20 and iWaistHip 60, the waist ends are at (±20, 60) and the hem
                ' ends at (±80, 60), all on one horizontal line.
                CbWaistPt.X = -(hRadius)
                CbWaistPt.Y = iWaistHip
                CfWaistPt.X = hRadius
                CfWaistPt.Y = iWaistHip
                CbHem.X = -(hRadius + iWaistHip)
                CbHem.Y = iWaistHip
                CfHem.X = hRadius + iWaistHip
                CfHem.Y = iWaistHip
                dpP1.X = 0
                dpP1.Y = iWaistHip - hRadius
                ' The waist arc passes through (0, iWaistHip - hRadius), making a semicircle about
                ' the centre (0, iWaistHip).
                AddArcBP(CbWaistPt, dpP1, CfWaistPt)
                dpP1.X = 0
                dpP1.Y = -hRadius
                ' The hem radius is hRadius + iWaistHip, so the lowest hem point is at Y iWaistHip
                ' - (hRadius + iWaistHip) = -hRadius.
                AddArcBP(CbHem, dpP1, CfHem)
                ' Closure 3 marks CB and adds a BExtension box above the horizontal CB edge,
                ' closed at both ends.
                Select Case iClosure
                    Case 3
                        DrawCB(CbWaistPt, CbHem)
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbWaistPt.Y + BExtension
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y + BExtension
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CbWaistPt.X
                        dpP0.Y = CbWaistPt.Y + BExtension
                        AddLineBP(CbWaistPt, dpP0)
                        dpP1.X = CbHem.X
                        dpP1.Y = CbHem.Y + BExtension
                        AddLineBP(CbHem, dpP1)

                    Case Else
                        AddLineBP(CbWaistPt, CbHem)

                End Select

                ' Shapes 1, 2, 7 and 13 get a CF mark plus an FExtension box. Shape 8 gets a box 1
                ' wider with a second CF mark at FExtension.
                Select Case iLShape
                    Case 1, 2, 7, 13
                        'Front waistline and hem markings and draw extension dashed line
                        DrawCF(CfWaistPt, CfHem)
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y + FExtension
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y + FExtension
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y + FExtension
                        AddLineBP(CfWaistPt, dpP0)
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y + FExtension
                        AddLineBP(CfHem, dpP1)

                    Case 8
                        'Front waistline and hem markings and draw extension dashed line
                        'waistline is two markings 1 cm apart with extension
                        DrawCF(CfWaistPt, CfHem)
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y + FExtension + 1
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y + FExtension + 1
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y + FExtension + 1
                        AddLineBP(CfWaistPt, dpP0)
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y + FExtension + 1
                        AddLineBP(CfHem, dpP1)
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfWaistPt.Y + FExtension
                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y + FExtension
                        DrawCF(dpP0, dpP1)

                    Case Else
                        ' With waist style 15, CF is split at hip depth. hRadius + (hRadius +
                        ' dRSideHem) reduces to hRadius + HipDepth; with hRadius 20 and HipDepth
                        ' 18 that is X 38.
                        If udtStyle.LWaist = 15 Then    'Front waistline and hem markings and draw extension dashed line
                            Dim dRSideHem As Double = udtSetting.HipDepth - hRadius

                            dpP0.X = hRadius + (hRadius + dRSideHem)
                            dpP0.Y = iWaistHip
                            dpP1.X = hRadius + iWaistHip
                            dpP1.Y = iWaistHip
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = hRadius + (hRadius + dRSideHem)
                            dpP0.Y = iWaistHip
                            dpP1.X = hRadius
                            dpP1.Y = iWaistHip
                            DrawCF(dpP0, dpP1)
                            ' Add Filled Rectangle to end
                            FilledRectangleMarking(dpP0)

                            ' This extension box covers only the waist-to-hip part of the front
                            ' edge.
                            dpP0.X = hRadius
                            dpP0.Y = iWaistHip + FExtension + 1
                            dpP1.X = hRadius + (hRadius + dRSideHem)
                            dpP1.Y = iWaistHip + FExtension + 1
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = hRadius
                            dpP0.Y = iWaistHip
                            dpP1.X = hRadius
                            dpP1.Y = iWaistHip + FExtension + 1
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = hRadius + (hRadius + dRSideHem)
                            dpP0.Y = iWaistHip + FExtension + 1
                            dpP1.X = hRadius + (hRadius + dRSideHem)
                            dpP1.Y = iWaistHip
                            AddLineBP(dpP0, dpP1)
                        Else
                            AddLineBP(CfWaistPt, CfHem)
                        End If

                End Select

                dpP0.X = 5
                dpP0.Y = iWaistHip - 10
                gsPieceName = "Skirt Front/Back"
                DrawStyleText(dpP0, 108)
                ' Seam allowances are drawn only when SeamAll is positive.
                If udtSetting.SeamAll > 0 Then
                    AddSeams(108, colLFront, True)
                End If

                ' Type 16 moves the piece by (-2r, -2L), and type 20 with the Anarkali upper moves
                ' it by (-2r, -1.5L). Other garment types leave it in place here.
                Select Case giGarmentType
                    Case 16
                        dpP0.X = -(2 * hRadius)
                        dpP0.Y = -(2 * iWaistHip)
                        SeparatePieces(108, dpP0)
                    Case 20
                        If udtStyleText.UStyle = "Anarkali" Then
                            dpP0.X = -(2 * hRadius)
                            dpP0.Y = -(1.5 * iWaistHip)
                            SeparatePieces(108, dpP0)
                        End If
                End Select
                ' A yoked lower style separates the piece again using the shared front offset,
                ' even after a garment-type move above.
                If udtStyleText.LStyle = "Yoked" Then
                    Call GetSeparatePiecesFrontOffset(dpP0)
                    SeparatePieces(108, dpP0)
                End If

        End Select

    End Sub


    ''' <summary>
    ''' Builds the half-circle piece. The full-circle layout is kept, but the radius is doubled and
    ''' the waist is cut back to a quarter circle, so the waist length matches the full-circle case.
    ''' </summary>
    Friend Sub HalfCircleSkirt()


        Dim dHemDepth As Double
        Dim iWaistHip As Integer
        Dim hRadius As Double
        Dim iLShape As Integer
        Dim iClosure As Integer
        Dim dpHem As Point2d
        Dim dq As Double

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        GetExtensions(FExtension, BExtension)
        GetCircleSkirtRadius(hRadius, dHemDepth, iWaistHip, iLShape, iClosure)

        ' With double the radius, a quarter of the circle has the same length as the semicircle
        ' drawn in the full-circle case.
        hRadius = hRadius * 2
        CbWaistPt.X = -(hRadius)
        CbWaistPt.Y = iWaistHip
        CfWaistPt.X = hRadius
        CfWaistPt.Y = iWaistHip

        dpP1.X = 0
        dpP1.Y = iWaistHip - hRadius

        ' dq is the length of the doubled-radius semicircle.
        dq = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)

        ' If the arc length comes back NaN, the radius is shrunk by 0.01 and the length is
        ' measured once more.
        If Double.IsNaN(dq) Then
            hRadius = hRadius - 0.01
            dpP1.X = 0
            dpP1.Y = iWaistHip - hRadius
            dq = LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        End If

        ' dpHem lies a quarter of the semicircle from CF, which is halfway along the
        ' quarter-circle waist finally drawn.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, dq / 4, dpHem)
        ' CB is moved to the arc's midpoint, the lowest point, so the waist runs only from there
        ' to CF.
        LocateMidArc(CbWaistPt, dpP1, CfWaistPt, CbWaistPt)
        CfHem.X = CfWaistPt.X + iWaistHip
        CfHem.Y = iWaistHip
        CbHem.X = CbWaistPt.X
        ' CbHem sits straight below the new CB waist by the skirt length, making the CB edge
        ' vertical.
        CbHem.Y = CbWaistPt.Y - iWaistHip

        AddArcBP(CbWaistPt, dpHem, CfWaistPt)
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        AddArcBP(CbHem, dpP1, CfHem)

        Select Case iClosure
            Case 3
                DrawCB(CbWaistPt, CbHem)
                ' Because the CB edge is now vertical, the BExtension box is offset along -X
                ' rather than Y.
                dpP0.X = CbWaistPt.X - BExtension
                dpP0.Y = CbWaistPt.Y
                dpP1.X = CbHem.X - BExtension
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                AddLineBP(CbWaistPt, dpP0)
                AddLineBP(CbHem, dpP1)

            Case Else
                AddLineBP(CbWaistPt, CbHem)

        End Select

        Select Case iLShape
            Case 1, 2, 7, 13
                'Front waistline and hem markings and draw extension dashed line
                DrawCF(CfWaistPt, CfHem)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1)

            Case 8
                'Front waistline and hem markings and draw extension dashed line
                'waistline is two markings 1 cm apart with extension
                DrawCF(CfWaistPt, CfHem)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                DrawCF(dpP0, dpP1)

            Case Else
                If udtStyle.LWaist = 15 Then    'Front waistline and hem markings and draw extension dashed line
                    ' This is the same hip-split construction as in CircleSkirt, but it uses the
                    ' doubled radius.
                    Dim dRSideHem As Double = udtSetting.HipDepth - hRadius

                    dpP0.X = hRadius + (hRadius + dRSideHem)
                    dpP0.Y = iWaistHip
                    dpP1.X = hRadius + iWaistHip
                    dpP1.Y = iWaistHip
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = hRadius + (hRadius + dRSideHem)
                    dpP0.Y = iWaistHip
                    dpP1.X = hRadius
                    dpP1.Y = iWaistHip
                    DrawCF(dpP0, dpP1)
                    ' Add Filled Rectangle to end
                    FilledRectangleMarking(dpP0)

                    dpP0.X = hRadius
                    dpP0.Y = iWaistHip + FExtension + 1
                    dpP1.X = hRadius + (hRadius + dRSideHem)
                    dpP1.Y = iWaistHip + FExtension + 1
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = hRadius
                    dpP0.Y = iWaistHip
                    dpP1.X = hRadius
                    dpP1.Y = iWaistHip + FExtension + 1
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = hRadius + (hRadius + dRSideHem)
                    dpP0.Y = iWaistHip + FExtension + 1
                    dpP1.X = hRadius + (hRadius + dRSideHem)
                    dpP1.Y = iWaistHip
                    AddLineBP(dpP0, dpP1)
                Else
                    AddLineBP(CfWaistPt, CfHem)
                End If

        End Select

        dpP0.X = 5
        dpP0.Y = iWaistHip - 10
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, True)
        End If

        Select Case giGarmentType
            Case 16
                ' The separation offsets use the doubled radius, so the piece moves twice as far
                ' in X as the full-circle piece would.
                dpP0.X = -(2 * hRadius)
                dpP0.Y = -(2 * iWaistHip)
                SeparatePieces(108, dpP0)
            Case 20
                If udtStyleText.UStyle = "Anarkali" Then
                    dpP0.X = -(2 * hRadius)
                    dpP0.Y = -(1.5 * iWaistHip)
                    SeparatePieces(108, dpP0)
                End If
        End Select
        If udtStyleText.LStyle = "Yoked" Then
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(108, dpP0)
        End If


    End Sub


    ''' <summary>
    ''' Builds the three-quarter-circle piece. It starts from the full-circle layout with the radius
    ''' scaled by 4/3, then trims both arcs by measured distances along them so the CB edge ends up
    ''' slanted.
    ''' </summary>
    Friend Sub ThreeQtrCircleSkirt()

        Dim dHemDepth As Double
        Dim iWaistHip As Integer
        Dim hRadius As Double
        Dim iLShape As Integer
        Dim iClosure As Integer
        Dim d As Double
        Dim D1 As Point2d
        Dim D2 As Point2d

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Call GetExtensions(FExtension, BExtension)
        GetCircleSkirtRadius(hRadius, dHemDepth, iWaistHip, iLShape, iClosure)

        ' Scaling by 4/3 means three quarters of the new circle has the length of the original
        ' full circle.
        hRadius = hRadius * (4 / 3)
        CbWaistPt.X = -(hRadius)
        CbWaistPt.Y = iWaistHip
        CfWaistPt.X = hRadius
        CfWaistPt.Y = iWaistHip
        CbHem.X = -(hRadius + iWaistHip)
        CbHem.Y = iWaistHip
        CfHem.X = hRadius + iWaistHip
        CfHem.Y = iWaistHip
        dpP1.X = 0
        dpP1.Y = iWaistHip - hRadius
        ' D1 must be found while CbWaistPt is still the left end of the semicircle, because the
        ' next call overwrites CbWaistPt using that same arc.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, dHemDepth / 3, D1)
        ' The new CB waist lies dHemDepth / 2 along the arc from CF; D1, at dHemDepth / 3, serves
        ' as the arc's middle point.
        LocatePtArc(CfWaistPt, dpP1, CbWaistPt, dHemDepth / 2, CbWaistPt)
        dpP1.X = 0
        dpP1.Y = -hRadius

        ' d is the length of the scaled hem semicircle, measured through (0, -hRadius).
        d = LENGTHOFARC(CbHem, dpP1, CfHem)

        ' If the length is NaN, it is recomputed once with the radius 0.01 smaller.
        If Double.IsNaN(d) Then
            hRadius = hRadius - 0.01
            dpP1.X = 0
            dpP1.Y = -hRadius
            d = LENGTHOFARC(CbHem, dpP1, CfHem)
        End If

        ' LegLength is scratch here. d - d/2 places D2 halfway along the hem from CF, and d - d/4
        ' then moves CbHem three quarters of the way; with d = 300 these are 150 and 225. D2 must
        ' be found before CbHem is overwritten.
        LegLength = d - (d / 2)
        LocatePtArc(CfHem, dpP1, CbHem, LegLength, D2)
        LegLength = d - (d / 4)
        LocatePtArc(CfHem, dpP1, CbHem, LegLength, CbHem)
        AddArcBP(CbWaistPt, D1, CfWaistPt)
        AddArcBP(CbHem, D2, CfHem)

        Select Case iClosure
            Case 3
                DrawCB(CbWaistPt, CbHem)
                ' P0 and P1 are offset by BExtension from each end of the slanted CB edge. The
                ' turn signs are opposite because the two base directions run opposite ways, so
                ' both offsets land on the same side of the edge.
                Locate(CbWaistPt, CbHem, BExtension, P0)
                LinePt(CbWaistPt, P0, BExtension, -gdRAngle, P0)
                Locate(CbHem, CbWaistPt, BExtension, P1)
                LinePt(CbHem, P1, BExtension, gdRAngle, P1)
                AddLineBP(P0, P1)
                AddLineBP(CbWaistPt, P0)
                AddLineBP(CbHem, P1)

            Case Else
                AddLineBP(CbWaistPt, CbHem)

        End Select

        Select Case iLShape
            Case 1, 2, 7, 13
                'Front waistline and hem markings and draw extension dashed line
                DrawCF(CfWaistPt, CfHem)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                AddLineBP(CfWaistPt, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                AddLineBP(CfHem, dpP1)

            Case 8
                'Front waistline and hem markings and draw extension dashed line
                'waistline is two markings 1 cm apart with extension
                DrawCF(CfWaistPt, CfHem)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(dpP0, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                AddLineBP(CfWaistPt, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                AddLineBP(CfHem, dpP1)
                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                DrawCF(dpP0, dpP1)

            Case Else
                If udtStyle.LWaist = 15 Then    'Front waistline and hem markings and draw extension dashed line
                    ' This is the same hip split as the other variants, here using the 4/3-scaled
                    ' radius.
                    Dim dRSideHem As Double = udtSetting.HipDepth - hRadius

                    dpP0.X = hRadius + (hRadius + dRSideHem)
                    dpP0.Y = iWaistHip
                    dpP1.X = hRadius + iWaistHip
                    dpP1.Y = iWaistHip
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = hRadius + (hRadius + dRSideHem)
                    dpP0.Y = iWaistHip
                    dpP1.X = hRadius
                    dpP1.Y = iWaistHip
                    DrawCF(dpP0, dpP1)
                    ' Add Filled Rectangle to end
                    FilledRectangleMarking(dpP0)

                    dpP0.X = hRadius
                    dpP0.Y = iWaistHip + FExtension + 1
                    dpP1.X = hRadius + (hRadius + dRSideHem)
                    dpP1.Y = iWaistHip + FExtension + 1
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = hRadius
                    dpP0.Y = iWaistHip
                    dpP1.X = hRadius
                    dpP1.Y = iWaistHip + FExtension + 1
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = hRadius + (hRadius + dRSideHem)
                    dpP0.Y = iWaistHip + FExtension + 1
                    dpP1.X = hRadius + (hRadius + dRSideHem)
                    dpP1.Y = iWaistHip
                    AddLineBP(dpP0, dpP1)
                Else
                    AddLineBP(CfWaistPt, CfHem)
                End If

        End Select

        dpP0.X = 5
        dpP0.Y = iWaistHip - 10
        gsPieceName = "Skirt Front/Back"
        DrawStyleText(dpP0, 108)
        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, True)
        End If

        ' The garment-type and yoke separations follow the same rules as CircleSkirt, using the
        ' scaled radius.
        Select Case giGarmentType
            Case 16
                dpP0.X = -(2 * hRadius)
                dpP0.Y = -(2 * iWaistHip)
                SeparatePieces(108, dpP0)
            Case 20
                If udtStyleText.UStyle = "Anarkali" Then
                    dpP0.X = -(2 * hRadius)
                    dpP0.Y = -(1.5 * iWaistHip)
                    SeparatePieces(108, dpP0)
                End If
        End Select
        If udtStyleText.LStyle = "Yoked" Then
            Call GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(108, dpP0)
        End If

    End Sub

End Module
