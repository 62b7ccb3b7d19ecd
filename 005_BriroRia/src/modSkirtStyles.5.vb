' Draws skirt pattern pieces into the active CAD drawing: a gathered circle skirt, the
' elastic-waist straight skirt front and back, and full circle skirts, handing the other circle
' types to their own routines. Each drawing path first selects a layer (108 for front pieces, 112
' for the back) and colour, and then builds its outline from shared scratch points (dpP0, dpP1,
' dpP2) and shared named points that it overwrites as it goes. The straight skirt routines take
' their waist and hip points from a dimension routine picked by garment type, then draw waist,
' side, hem and hem shapes. Those paths, and the full circle path, add seams only when SeamAll is
' above zero, while the gathered circle skirt always adds them. Each path sets the global piece
' name before it draws the label.
Partial Module modSkirtStyles

    '----- Straight Skirt Front variables -----


    Friend Sub GatheredCircleSkirt()

        '***************************************************************************
        ' SUB:              GatheredCircleSkirt
        '
        ' Description:      Draws the front panel of a gathered circle skirt.
        '                   Draws the back panel of a gathered HALF skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' FExtension is used below as the height of the centre front extension rectangle in
        ' closures 1 and 2.
        GetExtensions(FExtension, BExtension)
        'CB extension

        Dim waistline As Integer = udtSetting.SkirtFinLength   'Changing variable name was required to test entire skirt
        ' waistline is used as both the X and Y of the circle centre, so the centre sits at (L,
        ' L); because it is an Integer, a fractional finished length is rounded there but kept
        ' exactly in MeasWast.
        Dim MeasWast As Double = udtSetting.SkirtFinLength

        ' Only ULength 1 lengthens the skirt by RaiseWaist; the centre point does not move.
        Select Case udtStyle.ULength

            Case 1
                MeasWast = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
        End Select

        'Lengths and radii
        Dim wasteOFcircle As Double = ((udtMeas.WaistCir + udtSetting.WaistEase) * udtSetting.SkirtGathers)
        ' Radius from circumference over two pi, e.g. waist 28 plus ease 2 gives 30, times gathers
        ' 1.5 gives 45, so the radius is about 7.16.
        Dim radCirgatherRoundSkirt As Double = (wasteOFcircle) / 6.28318530717958   'Just the gathers

        'Construct quadrant in 1st quadrant for waist
        'id arcs as 056 to 057 to 058
        dpP0.X = waistline - radCirgatherRoundSkirt
        dpP0.Y = waistline
        dpP1.X = waistline
        dpP1.Y = waistline - radCirgatherRoundSkirt
        dpP2.X = waistline + radCirgatherRoundSkirt
        dpP2.Y = waistline
        ' The three points lie on a circle of this radius about (waistline, waistline) and run
        ' from its left end through its lowest point to its right end, so the waist is drawn as a
        ' half circle.
        AddArcBP(dpP0, dpP1, dpP2) 'Upper arc

        ' UClosure 0 marks both ends as CB and CF, 1 and 2 add an extension rectangle on the CF
        ' end, 3 draws both ends as plain lines, and any other value draws no end lines.
        Select Case udtStyle.UClosure

            Case 0
                dpP0.X = waistline - radCirgatherRoundSkirt
                dpP0.Y = waistline
                ' The CB end runs left from the waist arc by the skirt length, so it ends on the
                ' hem arc drawn below.
                dpP1.X = waistline - radCirgatherRoundSkirt - MeasWast
                dpP1.Y = waistline
                DrawCB(dpP0, dpP1)

                dpP0.X = waistline + radCirgatherRoundSkirt
                dpP0.Y = waistline
                dpP1.X = waistline + radCirgatherRoundSkirt + MeasWast
                dpP1.Y = waistline
                DrawCF(dpP0, dpP1)

            Case 1, 2

                'CB line
                dpP0.X = waistline - radCirgatherRoundSkirt
                dpP0.Y = waistline
                dpP1.X = waistline - radCirgatherRoundSkirt - MeasWast
                dpP1.Y = waistline
                AddLineBP(dpP0, dpP1)

                'CF line
                dpP0.X = waistline + radCirgatherRoundSkirt
                dpP0.Y = waistline
                dpP1.X = waistline + radCirgatherRoundSkirt + MeasWast
                dpP1.Y = waistline
                DrawCF(dpP0, dpP1)

                'CF line extension
                dpP0.X = waistline + radCirgatherRoundSkirt
                ' The extension sits FExtension above the CF line and is closed at both ends by
                ' the two short vertical lines that follow.
                dpP0.Y = waistline + FExtension
                dpP1.X = waistline + radCirgatherRoundSkirt + MeasWast
                dpP1.Y = waistline + FExtension
                AddLineBP(dpP0, dpP1)

                'end side of extension
                dpP0.X = waistline + radCirgatherRoundSkirt
                dpP0.Y = waistline + FExtension
                dpP1.X = waistline + radCirgatherRoundSkirt
                dpP1.Y = waistline
                AddLineBP(dpP0, dpP1)

                'end side of extension
                dpP0.X = waistline + radCirgatherRoundSkirt + MeasWast
                dpP0.Y = waistline + FExtension
                dpP1.X = waistline + radCirgatherRoundSkirt + MeasWast
                dpP1.Y = waistline
                AddLineBP(dpP0, dpP1)

            Case 3

                'CB line
                dpP0.X = waistline - radCirgatherRoundSkirt
                dpP0.Y = waistline
                dpP1.X = waistline - radCirgatherRoundSkirt - MeasWast
                dpP1.Y = waistline
                AddLineBP(dpP0, dpP1)

                'CF line
                dpP0.X = waistline + radCirgatherRoundSkirt
                dpP0.Y = waistline
                dpP1.X = waistline + radCirgatherRoundSkirt + MeasWast
                dpP1.Y = waistline
                AddLineBP(dpP0, dpP1)

        End Select

        dpP0.X = waistline - radCirgatherRoundSkirt - MeasWast
        dpP0.Y = waistline
        dpP1.X = waistline
        dpP1.Y = waistline - radCirgatherRoundSkirt - MeasWast
        dpP2.X = waistline + radCirgatherRoundSkirt + MeasWast
        dpP2.Y = waistline
        ' The hem arc shares the waist centre with radius plus length, e.g. 7.16 + 24 gives a hem
        ' radius of 31.16.
        AddArcBP(dpP0, dpP1, dpP2) 'This draws hem line

        ' Label anchor, 5 right of and 10 below the circle centre.
        dpP0.X = waistline + 5
        dpP0.Y = waistline - 10

        'Name Piece
        gsPieceName = "Skirt Front/Back"
        giBodySideXData = modStringConstants.BodySidePatternPiece.SkirtFrontBack

        Call DrawStyleText(dpP0,
                           108)
        ' Seams are added here without checking SeamAll.
        AddSeams(108, colLFront, True)

    End Sub

    Friend Sub StraightSkirtElasticFront()

        '***************************************************************************
        ' SUB:              StraightSkirtElasticFront
        '
        ' Description:      Draws the front panel of a straight skirt, when LWaist is
        '                       then elastic.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The two dimension routines take their points in different argument orders; for any
            ' other garment type no routine is called and the points keep whatever values they
            ' last held.
            Select Case giGarmentType

                Case ModelTypes.Dress
                    GetDressSkirtDimensions(FSideWaist,
                                            BSideWaist,
                                            CfWaistPt,
                                            CbWaistPt,
                                            FSideHip,
                                            BSideHip,
                                            FWaist,
                                            BWaist,
                                            FCwd,
                                            BCwd,
                                            FDart,
                                            BDart)

                Case ModelTypes.Skirt
                    GetSkirtDimensions(CfWaistPt,
                                       CbWaistPt,
                                       FSideWaist,
                                       BSideWaist,
                                       FSideHip,
                                       BSideHip,
                                       FCwd,
                                       BCwd,
                                       FWaist,
                                       BWaist,
                                       FDart,
                                       BDart)

            End Select

            'CfHem - center front hemline point
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Uses CfHem, so it must come after the hemline calculation above.
            SkirtFrontSeams(CfWaistPt, CfHem)

            'Element
            dpP0.X = -0.25
            ' A control point 0.25 left of X = 0 and 0.01 below the waist gives a shallow waist
            ' curve, and the same three points give the waist length stored for other code.
            dpP0.Y = CfWaistPt.Y - 0.01

            AddArcBP(CfWaistPt, dpP0, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)

            dpP1.X = FSideHip.X
            ' A control point 0.25 above the hip bows the side seam between side waist and hip.
            dpP1.Y = FSideHip.Y + 0.25

            AddArcBP(FSideWaist, dpP1, FSideHip)

            FilledRectangleMarking(FSideHip)

            ' Sweep 3 flares the side hem 1 unit beyond the hip X; the back routine flares it by
            ' -1, so the two sides mirror.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            ' The hem side point is placed on the Y = 0 baseline.
            FSideHem.Y = 0

            'Hemline
            If udtStyle.SsBoxPleat Then
                ' The box pleat routine draws the side from hip to hem in place of the straight
                ' line.
                DrawSkirtFrontSsBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            'hack to make skirt trains work
            If udtStyle.TrainStyle <> 1 Then
                'trains done in module: modFrontSkirtHem
                If udtStyle.HemlineTreatment > 0 Then
                    ' With TrainStyle 1 no hemline is drawn here; otherwise any hemline treatment
                    ' gets a plain line and none gets DrawHemline.
                    AddLineBP(FSideHem, CfHem)
                Else
                    DrawHemline(FSideHem, CfHem)
                End If
            End If

            ' The stored front hem length is the straight side-to-centre distance plus the
            ' extension total, and it is computed even when the train path skipped drawing the
            ' hem.
            gdFHemline = (LINELENGTH(FSideHem, CfHem) + gdFHemlineExt)

            SkirtFrontHemShapes(CfHem, FSideHem)

            'Part 1.1
            If udtMeas.SeatedFigure = True Then 'CODE CHANGE
                ' A seated figure gets both the crotch tuck and the front hip dart, in this order.
                Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            'Part 1.1
            If udtMeas.SeatedFigure = True Then 'CODE CHANGE
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            'kick pleat
            If udtStyle.FKickPleat = True Then 'CODE CHANGE
                Call DrawFrontKickPleat(0)
            End If

            If udtSetting.SeamAll > 0 Then
                ' Seams are added only when SeamAll is above zero.
                AddSeams(108, colLFront, True)
            End If

            ' Label anchor, 6 left and 4 below the centre front waist.
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            DrawStyleText(dpP0,
                          108)

        Catch ex As Exception
            ' Any exception is reported under this method's name and the piece may be left partly
            ' drawn.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    Friend Sub StraightSkirtElasticBack()

        '***************************************************************************
        ' SUB:              StraightSkirtElasticBack
        '
        ' Description:      Draws the back panel of a straight skirt, when LWaist is
        '                   elastic.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Same dimension choice as the front, with the same argument order difference for dress
        ' and skirt.
        Select Case giGarmentType

            Case ModelTypes.Dress
                GetDressSkirtDimensions(FSideWaist,
                                        BSideWaist,
                                        CfWaistPt,
                                        CbWaistPt,
                                        FSideHip,
                                        BSideHip,
                                        FWaist,
                                        BWaist,
                                        FCwd,
                                        BCwd,
                                        FDart,
                                        BDart)

            Case ModelTypes.Skirt
                GetSkirtDimensions(CfWaistPt,
                                   CbWaistPt,
                                   FSideWaist,
                                   BSideWaist,
                                   FSideHip,
                                   BSideHip,
                                   FCwd,
                                   BCwd,
                                   FWaist,
                                   BWaist,
                                   FDart,
                                   BDart)

        End Select

        Dim CDartUptake As Double
        CalcSkirtDartUptake(FDart, BDart, CDartUptake)

        'CbHem - center back hemline point
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        ' Needs CbHem, so it follows the back hemline calculation.
        SkirtBackSeams(CbWaistPt, CbHem)

        ' WaistFit 3 gives a straight waist and straight side to the hip; every other value uses
        ' curves whose control points mirror the front, 0.25 to the right of CB and 0.25 above the
        ' hip.
        Select Case udtStyle.WaistFit

            Case 3
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

                AddLineBP(BSideWaist, BSideHip)

            Case Else

                dpP0.X = CbWaistPt.X + 0.25
                dpP0.Y = CbWaistPt.Y - 0.01
                AddArcBP(CbWaistPt, dpP0, BSideWaist)
                gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)

                'now draw hips to sides
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)

        End Select

        '*Part 1    Hemline

        If udtStyle.HemlineSweep = 3 Then
            ' Flare for sweep 3 runs 1 unit in the negative X direction, opposite to the front.
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X  '50 and 51.2
        End If

        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSsBoxPleat(BSideHip, BSideHem)

        Else
            AddLineBP(BSideHip, BSideHem)
        End If

        'Quick close side
        FilledRectangleMarking(BSideHip)

        'Afects all elasticed skirts but seperating the back seam may throw some off.......eleminte it to only focus on front seam
        If udtStyle.HemlineTreatment > 0 Then
            ' Hem is a plain line when any hemline treatment is set, otherwise DrawHemline; unlike
            ' the front there is no train check here.
            AddLineBP(BSideHem, CbHem)
        Else
            DrawHemline(BSideHem, CbHem)
        End If

        ' Stored back hem length, straight side-to-centre distance plus the back extension total.
        gdBHemline = (LINELENGTH(BSideHem, CbHem) + gdBHemlineExt)  '14.2

        SkirtBackHemShapes(CbHem, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The back kick pleat is drawn only when the lower closure is 4 and BKickPleat is set.
        Select Case udtStyle.LClosure

            Case 4
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If

        End Select

        ' Label X depends on the body width, 4 below the centre back waist.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"

        DrawText(dpP0,
                 112)

        dpP0.X = FSideHip.X
        dpP0.Y = 0

        ' Separates layer 112 using a reference point at the front side hip X on the Y = 0
        ' baseline.
        SeparatePieces(112, dpP0)

    End Sub

    '============================================================
    '@@@ Updated 11.23.20 for Cameo 8.5

    Friend Sub CircleSkirt()

        '***************************************************************************
        ' SUB:              CircleSkirt
        '
        ' Description:      Draws the front panel of a Full Circle Skirt
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************


        'Draw the circle skirt

        Dim d As Integer

        ' Types 2, 3 and 4 hand off to their own routines; every other value, including 1, draws
        ' the full circle here, and d is set only on this path.
        Select Case udtStyle.CircleType

            Case 2
                ThreeQtrCircleSkirt()

            Case 3
                HalfCircleSkirt()

            Case 4
                QuarterCircleSkirt()

            Case Else
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)

                GetExtensions(FExtension, BExtension)

                Dim waistline As Integer, ir As Double
                Dim iFrontClosure As Integer
                Dim lFrontSkirtLength As Double
                ' Supplies the waist radius, the centre line Y, the front closure code and the
                ' back closure code d used by the selects below.
                Call GetCircleSkirtRadius(ir,
                                          lFrontSkirtLength,
                                          waistline,
                                          iFrontClosure,
                                          d)

                ' The centre is (0, waistline) and waistline doubles as the skirt length, e.g. ir
                ' 5 and waistline 25 give CB waist (-5, 25) and CB hem (-30, 25).
                CbWaistPt.X = -ir
                CbWaistPt.Y = waistline
                CfWaistPt.X = ir
                CfWaistPt.Y = waistline
                CbHem.X = -(ir + waistline)
                CbHem.Y = waistline
                CfHem.X = ir + waistline
                CfHem.Y = waistline

                'waist
                dpP1.X = 0
                dpP1.Y = waistline - ir
                ' The middle point is ir below the centre, so the waist is a half circle of radius
                ' ir.
                AddArcBP(CbWaistPt, dpP1, CfWaistPt)

                'hem
                'Lines were changed from meeting at P1 to running tangent to P1 -> this changed the original distances of both
                dpP1.X = 0
                dpP1.Y = 0 - ir
                ' Point (0, -ir) is waistline + ir from the centre, the same as the hem ends (25 +
                ' 5 = 30 in the example), so the hem arc is concentric with the waist.
                AddArcBP(CbHem, dpP1, CfHem)

                ' d = 3 draws a CB line with an extension rectangle BExtension above it; any other
                ' value draws a plain CB line.
                Select Case d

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

                ' Closures 1, 2, 7 and 13 get an FExtension rectangle; closure 8 makes it 1 unit
                ' taller and draws a second CF line at FExtension; others draw a plain line.
                Select Case iFrontClosure

                    Case 1, 2, 7, 13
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
                        AddLineBP(CfWaistPt, CfHem)
                End Select

                ' Label anchor, 5 right of and 10 below the circle centre line.
                dpP0.X = 5
                dpP0.Y = waistline - 10

                'Name Piece
                gsPieceName = "Full Circle Skirt Front/Back"

                Call DrawStyleText(dpP0,
                                   108)

                If udtSetting.SeamAll > 0 Then
                    AddSeams(108, colLFront, True)
                End If

                ' Only an exact "Yoked" match separates the piece, using an offset that replaces
                ' the label anchor in dpP0.
                If udtStyleText.LStyle = "Yoked" Then

                    GetSeparatePiecesFrontOffset(dpP0)

                    SeparatePieces(108, dpP0)
                End If

        End Select

    End Sub

End Module
