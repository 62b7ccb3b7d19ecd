' Draws skirt pattern pieces into the active CAD drawing: a ten-gored front and back, a front
' opened out for pleats, and a gathered front. Each routine fills the shared module-level points
' from GetSkirtDimensions or from the measurements, derives dart and hem points, and then draws
' lines, arcs and markings chosen by the udtStyle codes. It then labels each piece, adds
' grainlines and, when SeamAll is above zero, seam allowances. The routines pass geometry through
' shared variables such as CfWaistPt, DartPt1 and FSideHip, and they set gdFWaistLength or
' gdBWaistLength for use elsewhere.
Option Strict Off
Option Explicit On
Partial Module modSkirtStyles

    ''' <summary>
    ''' Turns the two front darts into seams, giving three pieces: center front up to the first
    ''' dart, a middle panel between the darts (layer 109), and a side front from the second dart to
    ''' the side seam (layer 110).
    ''' </summary>
    Friend Sub StraightTenGoredSkirtFront()
        '   PURPOSE:    To draw a Skirt Front Princess Seamed Panels (Deleted AKA Club Dirndl Style)
        ' Last Revision: 1/25/05
        Try
            GetLayer(iLayerNum, colLayerColor, 1) '   Skirt Front
            ' All later geometry reads the points filled here, so this must run before the dart
            ' and hemline calculations.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            gdFWaistLength = FWaist
            ' CfHem is reset to the origin after the first seam call, so the panel hem points
            ' below sit at Y 0 directly under each dart point.
            CfHem.X = 0
            CfHem.Y = 0
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y
            ' FMidHip sits 0.25 above the side hip point and serves as the middle point of the
            ' curved side seam between waist and hip.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' For detached or contoured waists (codes 3 and 12), the side waist moves straight
            ' above the hip and both legs of each dart collapse onto the dart point's X. For
            ' example, with DartPt1.X at -3, both LDart1.X and RDart1.X become -3, so the panel
            ' seams run vertically.
            Select Case udtStyle.LWaist
                Case 3, 12 '    Detach, Contoured
                    FSideWaist.X = FSideHip.X
                    LDart1.X = DartPt1.X
                    RDart1.X = DartPt1.X
                    LDart2.X = DartPt2.X
                    RDart2.X = DartPt2.X
                    If giGarmentType = 3 Then '    Drop Front Skirt
                        AddLineBP(CfWaistPt, RDart1)
                    Else
                        DrawSkirtTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2, FSideHip)
                    End If
                ' The remaining waist codes keep the shaped dart tops, and only the center front
                ' waist up to the first dart's right leg is drawn here.
                Case 1, 2, 4, 6, 7, 13, 15
                    AddLineBP(CfWaistPt, RDart1)
            End Select
            SkirtFrontSeams(CfWaistPt, CfHem)   '   Draw Center FrontLine
            AddLineBP(RDart1, DartPt1)
            ' Marks the dart length on the first dart line, LFDartLength below the center front
            ' waist height.
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0)
            If udtStyle.FKickPleat = True Then '    Draw Kick Pleats
                DrawFrontKickPleat(0)
            End If
            ' The label is placed 0.5 right of the first dart and 4 below the center front waist.
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)    '   Left Skirt Front
            ' Lines from here until the next SetLayer belong to the middle panel, layer 109.
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' A drop skirt (type 3) gets the panel waist unless ULength is 3. Other garments get
            ' it only for the listed waist codes, and codes 3 and 5 draw nothing.
            If giGarmentType = 3 Then
                If udtStyle.ULength <> 3 Then AddLineBP(LDart1, RDart2)
            Else
                Select Case udtStyle.LWaist
                    Case 1, 2, 4, 6, 7, 13, 15
                        AddLineBP(LDart1, RDart2)
                    Case 3
                    Case 5 '    Elastic Back Inch Back
                End Select
            End If
            ' The panel edges run from each dart's inner leg down to its dart point, and each dart
            ' point gets a marking.
            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Center Front" '  Right Side
            DrawText(dpP0, 109)   '   Right Skirt Front
            ' The grainline sits 1 right of the second dart, running from 1 below the side waist
            ' down to Y 1.
            dpP0.X = DartPt2.X + 1
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)
            ' Lines from here belong to the side front piece, layer 110.
            gActiveCAD.SetLayer(-1, 110)
            gActiveCAD.SetColor(-1, colLSSFront)
            ' On a drop skirt the side seam from waist to hip is straight when WaistFit is 2,
            ' otherwise an arc through FMidHip.
            If giGarmentType = 3 Then
                If udtStyle.ULength <> 3 Then AddLineBP(FSideWaist, LDart2)
                Select Case udtStyle.WaistFit
                    Case 2
                        AddLineBP(FSideWaist, FSideHip)
                    Case Else
                        AddArcBP(FSideWaist, FMidHip, FSideHip)
                End Select
            Else
                Select Case udtStyle.LWaist
                    Case 3, 12
                        AddLineBP(FSideWaist, FSideHip)
                    ' Waist code 15 draws the waist-to-hip side as an arc of markings and adds a
                    ' front side placket closure.
                    Case 15
                        AddLineBP(LDart2, FSideWaist)
                        FMidHip.X = FSideHip.X
                        FMidHip.Y = FSideHip.Y + 0.25
                        DrawArcMarkings(FSideWaist, FMidHip, FSideHip)
                        FrontSidePlacketClosure(FSideWaist, FSideHip)
                    Case 1, 2, 4, 6, 7, 13 '    Petershamed Waist or Inch Waist
                        AddLineBP(FSideWaist, LDart2)
                        Select Case udtStyle.WaistFit
                            Case 2
                                ' With closure 21 the straight side from waist to hip is drawn as
                                ' markings, and the button closure is added further down.
                                If udtStyle.LClosure = 21 Then
                                    DrawMarkings(FSideWaist, FSideHip)
                                Else
                                    AddLineBP(FSideWaist, FSideHip)
                                End If
                            Case Else
                                AddArcBP(FSideWaist, FMidHip, FSideHip)
                        End Select
                End Select
            End If
            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            ' HemlineSweep 3 shifts the front side hem point by +1 in X, so the side seam slants
            ' from hip to hem. The back routine shifts by -1.
            If udtStyle.HemlineSweep = 3 Then '   Concealed Patch Pocket
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0
            ' The lower side seam is drawn as a box pleat, as placket markings when LStyle is
            ' "Side Placket", or otherwise as a plain line.
            If udtStyle.SsBoxPleat = True Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(FSideHip, FSideHem)
                Else
                    'Standard Seams
                    AddLineBP(FSideHip, FSideHem)
                End If
            End If
            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            FilledRectangleMarking(FSideHip)
            ' The side grainline is 1.5 in X from the hip point, spanning the same heights as the
            ' panel grainline.
            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)  '    Left Skirt Front
            ' Shapes the hem of all three pieces from their hem points, all of which lie at Y 0.
            SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)
            If udtStyle.LClosure = 21 Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If
            ' Each of the three layers receives its own seam allowance before the pieces are
            ' separated.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)  ' Back Skirt Panel Seams
            End If
            ' SeparatePieces receives the middle panel layer with a point at X -6 and the side
            ' front layer with one at X -11, placing the pieces apart from the center front.
            dpP0.X = -6
            dpP0.Y = 0
            SeparatePieces(109, dpP0)
            dpP0.X = -11
            dpP0.Y = 0
            SeparatePieces(110, dpP0)
        Catch Ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of the ten-gored front, using layers 112, 113 and 114. Here the first
    ''' dart's left leg bounds the center back piece, and the side hem shifts -1 for HemlineSweep 3.
    ''' A seated figure also gets a back hip dart.
    ''' </summary>
    Friend Sub StraightTenGoredSkirtBack()
        '    PURPOSE:    To draw an Skirt Back Princess Seamed Panels (Delete: Club Dirndl Style)
        ' Last Revision: 1/25/05
        GetLayer(iLayerNum, colLayerColor, 2)
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = BWaist
        ' Unlike the front, the back hem keeps the center back X and resets only Y to 0.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 0.25
        Select Case udtStyle.LWaist '    Draw Side Back Piece
            ' Same collapse of dart legs onto the dart X as in the front for detached or contoured
            ' waists.
            Case 3, 12 '    Detach, Contoured
                BSideWaist.X = BSideHip.X
                LDart1.X = DartPt1.X
                RDart1.X = DartPt1.X
                LDart2.X = DartPt2.X
                RDart2.X = DartPt2.X
                If giGarmentType = 3 Then '    Drop Skirt Back
                    AddLineBP(CbWaistPt, LDart1)
                Else
                    DrawSkirtTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2, BSideHip)
                End If
            Case 1, 2, 4, 6, 7, 13, 15
                AddLineBP(CbWaistPt, LDart1)
        End Select '    Center Back Line
        SkirtBackSeams(CbWaistPt, CbHem) '  Top Seam Allowance
        AddLineBP(LDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        If udtStyle.BKickPleat = True Then '    Draw Kick Pleats
            DrawBackKickPleat(0)
        End If
        ' The center back label X is measured from gdBodyWidth, 0.5 inside it.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' Lines from here belong to the side back panel between the darts, layer 113.
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        If giGarmentType = 3 Then
            If udtStyle.ULength <> 3 Then AddLineBP(LDart2, RDart1)
        Else
            Select Case udtStyle.LWaist
                Case 1, 2, 4, 6, 7, 13, 15
                    AddLineBP(LDart2, RDart1)
                Case 3
                Case 5 '    Elastic Back Inch Back
            End Select
        End If
        AddLineBP(RDart1, DartPt1)
        AddLineBP(LDart2, DartPt2)
        FilledRectangleMarking(DartPt1)
        FilledRectangleMarking(DartPt2)
        ' The grainline is 1 past the first dart, from 1 below the side waist to Y 1.
        dpP0.X = DartPt1.X + 1
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)
        ' Lines from here belong to the outer side back piece, layer 114.
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        If giGarmentType = 3 Then
            If udtStyle.ULength <> 3 Then AddLineBP(BSideWaist, RDart2)
        Else
            Select Case udtStyle.LWaist
                Case 3, 12
                    AddLineBP(BSideWaist, BSideHip)
                Case 15
                    AddLineBP(BSideWaist, RDart2)
                    BMidHip.X = BSideHip.X
                    BMidHip.Y = BSideHip.Y + 0.25
                    DrawArcMarkings(BSideWaist, BMidHip, BSideHip)
                    BackSidePlacketClosure(BSideWaist, BSideHip)
                Case 1, 2, 4, 6, 7, 13 '    Petershamed Waist or Incch Waist
                    AddLineBP(BSideWaist, RDart2)
                    Select Case udtStyle.WaistFit
                        Case 2
                            If udtStyle.LClosure = 21 Then
                                DrawMarkings(BSideWaist, BSideHip)
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                        Case Else
                            AddArcBP(BSideWaist, BMidHip, BSideHip)
                    End Select
            End Select
        End If
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        AddLineBP(RDart2, DartPt2)
        FilledRectangleMarking(DartPt2)
        ' HemlineSweep 3 shifts the back side hem -1 in X, opposite to the +1 used on the front.
        If udtStyle.HemlineSweep = 3 Then '   Concealed Patch Pocket
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)
        dpP0.X = BSideHip.X - 2
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)
        ' The leg arguments are ordered LDart1, RDart1 here, the reverse of the front call.
        SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)
        If udtStyle.LClosure = 21 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If
        ' A seated figure gets an extra back hip dart along the side seam.
        If udtMeas.SeatedFigure = True Then DrawBackHipDart(BSideWaist, BSideHip)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If
        ' Separation points are measured from the front side hip X. For example, with FSideHip.X
        ' at -10, layers 113, 112 and 114 receive X -25, -32 and -19.
        dpP0.X = FSideHip.X - 15 '   Center of second set of pieces
        dpP0.Y = 0
        SeparatePieces(113, dpP0)
        dpP0.X = FSideHip.X - 22
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        dpP0.X = FSideHip.X - 9  '   Center of second set of pieces
        dpP0.Y = 0
        SeparatePieces(114, dpP0)
    End Sub
    ''' <summary>
    ''' Opens the front for pleats by swinging the pattern beyond each dart about a point at hem
    ''' level under that dart. Saved lengths then restore the side seam so that the side curve and
    ''' hip-to-hem length match the unopened pattern.
    ''' </summary>
    Friend Sub StraightPleatedSkirtFront()
        '   PURPOSE:   To draw a Princess Seamed Front Skirt to be pleated open
        Try
            Dim Pt0 As Point2d
            Dim Pt1 As Point2d
            Dim Pt2 As Point2d
            Dim Pt3 As Point2d
            Dim Pt4 As Point2d
            GetLayer(iLayerNum, colLayerColor, 1) '   Skirt Front
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' A fishtail skirt (type 8) takes its center-to-dart width from the dart position
            ' setting.
            If giGarmentType = 8 Then FCwd = udtSetting.FDartPosition '   Fishtail Skirt
            ' Pt0 keeps the unrotated side hip, so the side hem can later be placed straight below
            ' its original X.
            Pt0.X = FSideHip.X
            Pt0.Y = FSideHip.Y
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            ' The side curve length before rotation, used after rotation to put the side waist
            ' back at the same arc distance from the hip.
            Dim dWaistLength As Double = LENGTHOFARC(FSideWaist, dpP0, FSideHip)
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0
            ' The original hip-to-hem length, used to re-seat the rotated hip point.
            Dim dHemLength As Double = LINELENGTH(FSideHip, FSideHem)
            '   Center Front Line
            DartPoint.X = DartPt1.X
            DartPoint.Y = 0
            ' dAngle comes from INCHtoRAD using the first dart point, the hem-level point below it
            ' and SkirtPleatWidth. Each LinePt call then re-locates a point at its own original
            ' distance (LegLength) from DartPoint, turned by that angle.
            dAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.SkirtPleatWidth)
            LegLength = LINELENGTH(DartPoint, LDart1)
            LinePt(DartPoint, LDart1, LegLength, dAngle, LDart1)
            LegLength = LINELENGTH(DartPoint, DartPt1)
            LinePt(DartPoint, DartPt1, LegLength, dAngle, Pt2)
            ' With two darts the pivot moves under the second dart. Its right leg turns by dAngle,
            ' and its left leg and everything to the side turn by twice dAngle.
            If udtStyle.NumFWaistDarts = 2 Then
                DartPoint.X = DartPt2.X
                DartPoint.Y = 0
                LegLength = LINELENGTH(DartPoint, RDart2)
                LinePt(DartPoint, RDart2, LegLength, dAngle, RDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, dAngle, Pt3)
                LegLength = LINELENGTH(DartPoint, LDart2)
                LinePt(DartPoint, LDart2, LegLength, dAngle * 2, LDart2)
                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, dAngle * 2, Pt1)
            End If
            ' DartPoint is still the last pivot, so the side points turn by dAngle times the dart
            ' count. For example, with two darts and dAngle 0.05, they turn 0.1.
            LegLength = LINELENGTH(DartPoint, FSideWaist)
            LinePt(DartPoint, FSideWaist, LegLength, dAngle * udtStyle.NumFWaistDarts, FSideWaist)
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25
            LegLength = LINELENGTH(DartPoint, dpP0)
            LinePt(DartPoint, dpP0, LegLength, dAngle * udtStyle.NumFWaistDarts, Pt4)
            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip, LegLength, dAngle * udtStyle.NumFWaistDarts, FSideHip)
            ' Moves the rotated hip point so its distance from the side hem equals dHemLength.
            Locate(FSideHem, FSideHip, dHemLength, FSideHip)
            ' The arc's middle point is rebuilt 0.25 above the new hip and 0.03 in X from it.
            Pt4.X = FSideHip.X - 0.03
            Pt4.Y = FSideHip.Y + 0.25
            '   PURPOSE:   To locate a point on the arc a specified distance from one end point
            LocatePtArc(FSideHip, Pt4, FSideWaist, dWaistLength, FSideWaist)
            AddLineBP(CfWaistPt, RDart1) '  Left Waist Line
            ' gdFWaistLength sums only the waist segments between dart openings. For example, 3 +
            ' 2.5 + 2 gives 7.5.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1)
            FCwd = LINELENGTH(CfWaistPt, RDart1)
            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, Pt2)
            ' The dart top P0 is midway between the opened legs and raised 0.125. P1 is midway
            ' between the original and rotated dart points, and the line from P0 to P1 marks the
            ' dart center.
            P0 = LocateMid1(RDart1, LDart1)
            P0.Y = P0.Y + 0.125
            AddLineBP(RDart1, P0)  '   Right Dart Leg
            AddLineBP(LDart1, P0)  '   Right Dart Leg
            LocateMid(DartPt1, Pt2, P1)
            DrawDartLeg(P0, P1)
            If udtStyle.NumFWaistDarts = 2 Then
                DrawDartLeg(RDart2, Pt3)
                DrawDartLeg(LDart2, Pt1)
                LocateMid(RDart2, LDart2, P0)
                P0.Y = P0.Y + 0.125
                AddLineBP(RDart2, P0)  '   Right Dart Leg
                AddLineBP(LDart2, P0)  '   Right Dart Leg
                LocateMid(Pt3, Pt1, P1)
                DrawDartLeg(P0, P1)
                AddLineBP(LDart1, RDart2)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, RDart2)
            End If
            ' The side waist segment starts from the last dart's left leg, whichever dart count is
            ' used.
            If udtStyle.NumFWaistDarts = 2 Then
                AddLineBP(LDart2, FSideWaist)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart2, FSideWaist)
            Else
                AddLineBP(LDart1, FSideWaist)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, FSideWaist)
            End If
            AddArcBP(FSideWaist, Pt4, FSideHip)
            FilledRectangleMarking(FSideHip)
            ' The side hem returns to the original hip X at Y 0, so the side seam runs from the
            ' moved hip down to the unmoved hem.
            FSideHem.X = Pt0.X
            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)
            ' TrainStyle 1 shapes a cut-on train; every other value uses the standard front hem
            ' shape.
            Select Case udtStyle.TrainStyle
                Case 1 '    Cutover train
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select
            If udtMeas.SeatedFigure = True Then
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If
            If udtSetting.SeamAll > 0 Then '   Add Seam Allowances
                AddSeams(108, colLFront, True)
            End If
            ' Here the kick pleat is drawn after the seam allowances, whereas the ten-gored front
            ' draws it before.
            If udtStyle.FKickPleat = True Then '    Draw Kick Pleats
                DrawFrontKickPleat(0)
            End If
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108) '  Front Skirt
        Catch Ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' The front width is a quarter of waist plus ease, multiplied by SkirtGathers. For example,
    ''' waist 28, ease 1 and gathers 2 give 14.5, placing the side waist at X -14.5.
    ''' </summary>
    Friend Sub StraightGatheredSkirtFront()
        '   PURPOSE:   To draw Front Section of a gathered skirt styles having equal
        '   width front sections and a Child front skirt with flared towards the side seams
        Try
            GetLayer(iLayerNum, colLayerColor, 1) '   Skirt Front
            Dim dFrontSkirtGathers As Double
            dFrontSkirtGathers = udtSetting.SkirtGathers * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            CfWaistPt.X = 0
            ' ULength 3 raises the waist by RaiseWaist. The hip is still measured from FinLength,
            ' so raising the waist lengthens the hip-to-waist distance.
            If udtStyle.ULength = 3 Then
                CfWaistPt.Y = udtSetting.FinLength + udtSetting.RaiseWaist
            Else
                CfWaistPt.Y = udtSetting.FinLength
            End If
            FSideWaist.X = -dFrontSkirtGathers
            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X
            FSideHip.Y = udtSetting.FinLength - udtSetting.HipDepth
            '   CENTERLINE OF FRONT SKIRT
            Select Case udtStyle.FWaistStyle
                ' FWaistStyle 2 raises and 3 lowers only the center front waist by CfWaistDepth;
                ' the side waist keeps its height, so the waistline slopes.
                Case 2
                    CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth
                Case 3
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth
            End Select
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Both waist lengths are the ungathered quarter waist (29 / 4 = 7.25 in the example
            ' above), not the gathered width.
            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            '   Front Side Seam Line
            Select Case udtStyle.LWaist
                ' Elastic and contoured waist codes get a casing, except on drop skirts (types 3
                ' and 16), which get a plain waist line.
                Case 2, 3, 5, 12 '  Regular or Contoured Elastic Insert
                    If giGarmentType = 3 Or giGarmentType = 16 Then '   Drop Skirt Front
                        AddLineBP(CfWaistPt, FSideWaist)
                    Else
                        DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    End If
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            ' The side hem lies straight below the side waist at the full gathered width.
            FSideHem.X = -dFrontSkirtGathers
            ' Closure 21 or waist code 15 draws the waist-to-hip side as markings plus a button
            ' closure, leaving only the hip-to-hem part as a seam line.
            If udtStyle.LClosure = 21 Or udtStyle.LWaist = 15 Then
                DrawMarkings(FSideWaist, FSideHip)
                AddLineBP(FSideHip, FSideHem)
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            Else
                AddLineBP(FSideWaist, FSideHem)
            End If
            Select Case udtStyle.TrainStyle
                Case 1 '    Cutover train
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True) '   Front Skirt Panel
            End If
            ' The label sits at X -4, 4 below the center front waist.
            dpP0.X = -4 '   Center of second set of pieces
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108) '  Front Skirt
        Catch Ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, Ex)
        End Try
    End Sub
End Module
