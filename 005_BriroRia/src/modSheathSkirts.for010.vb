' modSheathSkirts routines of modSheathSkirts.vb that 010 also compile (linked).

Partial Module modSheathSkirts

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Front Princess Style1 Sheath Skirt
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub DrawSheathPrincessFrontSkirt(ByVal FUDartPoint As Point2d, ByVal WaistRightDart As Point2d, _
                                            ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)

        ' A shirt-tail hem (HemShape 2) overrides length and sweep, and hands the whole front
        ' skirt to SheathPrincessShirtTailHemShapeFront.
        Select Case udtStyle.HemShape
            Case 2 '//Shirt Tail
                SheathPrincessShirtTailHemShapeFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip) : Exit Sub
        End Select

        ' For type 3, ULength 4 always gives the straight skirt. Otherwise, and for every other
        ' type, a HemlineSweep of 1 or 3 gives straight and any other value gives flared. Argument
        ' order follows each callee's parameter list, which differs between the straight and
        ' flared routines.
        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength   '//Skirt Length
                    Case 4 '//Shorts
                        SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                            Case Else
                                SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
                    Case Else
                        SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
                End Select
        End Select

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Back Princess Sheath Skirt
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub DrawSheathPrincessBackSkirt(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)

        ' Back counterpart of the front dispatch. The flared routine takes the left dart before
        ' the right, which is why the two dart arguments swap in its calls.
        Select Case udtStyle.HemShape
            Case 2 '//Shirt Tail
                SheathPrincessShirtTailHemShapeBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip) : Exit Sub
        End Select

        Select Case giGarmentType
            Case 3
                Select Case udtStyle.ULength   '//Skirt Length
                    Case 4 '//Shorts
                        SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case 1, 3
                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                            Case Else
                                SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemlineSweep
                    Case 1, 3
                        SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
                    Case Else
                        SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                End Select
        End Select

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw  Princess Straight Sheath Front Skirt Pattern (ulength at 876543210 for Skirt and Pants)
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathPrincessStraightSkirtFront(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef DartPoint As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)

        ' Draws the front straight skirt: side seam, centre hem point, optional seated tuck, hem
        ' shape and kick pleat. On the way it sets the shared FSideHip, FSideHem, FLDartPoint and
        ' FCenterHem. FLDartInt starts at its default and is filled by CalcFrontSkirtHemline, and
        ' a "Side Placket" style hands off entirely.
        Dim FLDartInt As Point2d
        Select Case udtStyleText.UStyle
            Case "Side Placket"
                SheathStraightSkirtFrontForSidePlacket(FSideWaist) : Exit Sub
        End Select

        ''//Set Princess Style1 Sheath Skirt Front side body point
        If udtStyle.WaistFit = 3 Then   '//Sheath
            ' WaistFit 3 puts the hip point straight under the side waist and pins the hem X there
            ' too. Other fits place the hip at -FHip and leave the hem X to the hemline
            ' calculation.
            FSideHip.X = FSideWaist.X : FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
        Else
            FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
        End If

        ' Every path calls CalcFrontSkirtHemline except type 3 with a component flag outside 1, 2,
        ' 3 and 5. In that case FLDartInt keeps its default and FSideHem its prior value.
        Select Case giGarmentType
            Case 3  '//Dress/Skirt/Pants
                Select Case giComponentFlag
                    Case 1, 2, 3 '//Dress/Skirt/Bodice
                        CalcFrontSkirtHemline(FLDartInt, FSideHip, FSideHem)
                    Case 5 '//Lining
                        CalcFrontSkirtHemline(FLDartInt, FSideHip, FSideHem)
                End Select
            Case Else '//Sportswear
                CalcFrontSkirtHemline(FLDartInt, FSideHip, FSideHem)
        End Select

        ''//Draw Skirt Center Front Line
        FLDartPoint.X = DartPoint.X : FLDartPoint.Y = -udtSetting.LFDartLength
        ' The dart tip starts LFDartLength below the waist; if the hem comes up past it, the tip
        ' moves 0.5 above the hem. With LFDartLength 5 and the hem at Y = -4, the tip ends at
        ' -3.5. Type 3 shorts instead follow FWaistStyle: a V or curve takes the hem point from
        ' GetFrontDartPointHemInt and lets gbFDartHemInt decide the move. An FWaistStyle outside 1
        ' to 3 leaves FCenterHem as it was.
        If giGarmentType = 3 And udtStyle.ULength = 4 Then '874
            Select Case udtStyle.FWaistStyle
                Case 1   '//Straight
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = FLDartInt.Y
                    If FLDartInt.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = FLDartInt.Y + 0.5
                Case 2, 3   '//V-Shape or Curve
                    GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, FLDartInt, FSideHem, FDartPt)
                    FCenterHem.X = FLDartPoint.X
                    FCenterHem.Y = FDartPt.Y
                    If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 0.5
            End Select
        Else
            FCenterHem.X = FLDartPoint.X
            FCenterHem.Y = FLDartInt.Y
            If FLDartInt.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = FLDartInt.Y + 0.5
        End If

        ''//Draw Front Skirt Hemline
        Select Case giGarmentType
            ' Type 3 draws ULength 0 and 4 on layer 102 and other lengths on layer 109. Other
            ' types use 102, except component 2, which goes to layer 177.
            Case 3
                Select Case udtStyle.ULength
                    Case 0, 4
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 109)
                        gActiveCAD.SetColor(-1, colLSFront)
                End Select
            Case Else
                Select Case giComponentFlag
                    Case 2  '//Lining
                        gActiveCAD.SetLayer(-1, 177)
                        gActiveCAD.SetColor(-1, colFacingSideFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, 102)
                        gActiveCAD.SetColor(-1, colUSFront)
                End Select
        End Select

        ' The side seam case is chosen by where the hem Y falls, tested in this order: at or above
        ' the dart tip, exactly at hip depth, above hip depth, otherwise below the hip. The first
        ' and third cases recompute FSideHem with CalcFrontSideHemInt before drawing.
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                ' For waist fits 1 and 2, the seam is straight when the waist lies left of the hem
                ' or within 0.1 of it in X. Otherwise it is an arc bent through a point 0.25 above
                ' the hem, so a hem at (-10, -6) uses (-10, -5.75). A straight seam whose two ends
                ' share a Y is not drawn.
                If FSideWaist.X < FSideHem.X Then
                    ''//Left Side
                    If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If FSideWaist.Y <> FSideHem.Y Then
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    Else
                        dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                ' Other waist fits take a straight seam, again skipped when it has no height.
                If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                    AddLineBP(FSideWaist, FSideHem)
                End If
            End If

        ElseIf FSideHem.Y = -udtSetting.HipDepth Then

            ' The hip-depth case draws the same way, but without recomputing the hem point, since
            ' the hem already lies on the hip line.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    ''//Left Side
                    If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If FSideWaist.Y <> FSideHem.Y Then
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    Else
                        dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                    AddLineBP(FSideWaist, FSideHem)
                End If
            End If

        ElseIf FSideHem.Y > -udtSetting.HipDepth Then

            ' The hem lies between the hip and the waist here, so FSideHem is recomputed before
            ' the seam is drawn.
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    ''//Left Side
                    If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                        AddLineBP(FSideWaist, FSideHem)
                    End If
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        If FSideWaist.Y <> FSideHem.Y Then
                            AddLineBP(FSideWaist, FSideHem)
                        End If
                    Else
                        dpP1.X = FSideHem.X : dpP1.Y = FSideHem.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHem)
                    End If
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then '//If below hip
                    AddLineBP(FSideWaist, FSideHem)
                End If
            End If

        Else
            ' With the hem below the hip, the seam runs from waist to hip first, straight or as an
            ' arc through this point 0.25 above the hip. It then continues from hip to hem.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If FSideWaist.X < FSideHem.X Then
                    ''//Left Side
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                    End If
                End If
            Else
                AddLineBP(FSideWaist, FSideHip)
            End If
            ''//Draw Sheath Skirt Begin Pleat
            If udtStyle.SsBoxPleat = True Then '//Left Pleat
                ' A side box pleat adds a strip PleatWidth to the left of the hip-to-hem seam,
                ' closed at the hip and hemmed at the bottom. With seam allowance on, guides go a
                ' further SeamAll out and HemWidth off the hem. With PleatWidth 2, SeamAll 0.5 and
                ' the hem at X = -10, the pleat edge is at -12 and the guide at -12.5.
                DrawMarkings(FSideHip, FSideHem)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X - udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)
                dpP0.X = FSideHem.X - udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y
                DrawHemline(dpP0, FSideHem)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                    dpP1.X = FSideHem.X - udtSetting.PleatWidth - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Else '//Draw Straight Side line
                ' Without the pleat, the side seam continues straight from hip to hem.
                AddLineBP(FSideHip, FSideHem)
            End If
        End If

        ' A seated-figure tuck needs a length other than shorts and a FinLength above HipDepth +
        ' 4, so HipDepth 8 needs FinLength above 12. It draws a dart centre at hip level from X =
        ' 0 to the dart X on the body layer, with markings 0.5 either side.
        If udtMeas.SeatedFigure And udtStyle.ULength <> 4 And udtSetting.FinLength > udtSetting.HipDepth + 4 Then
            '//Count if Crotch Depth line has enough len to add tuck
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.ULength
                        Case 0, 4
                            gActiveCAD.SetLayer(-1, 100)
                            gActiveCAD.SetColor(-1, colUFront)
                        Case Else
                            gActiveCAD.SetLayer(-1, 108)
                            gActiveCAD.SetColor(-1, colLFront)
                    End Select
                Case Else
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
            End Select
            dpP0.X = 0 : dpP0.Y = FSideHip.Y
            dpP1.X = FLDartPoint.X : dpP1.Y = FSideHip.Y
            DrawDartCenter(dpP0, dpP1)
            dpP0.X = FLDartPoint.X : dpP0.Y = FSideHip.Y + 0.5
            dpP1.X = 0 : dpP1.Y = FSideHip.Y + 0.5
            DrawMarkings(dpP0, dpP1)
            dpP0.X = FLDartPoint.X : dpP0.Y = FSideHip.Y - 0.5
            dpP1.X = 0 : dpP1.Y = FSideHip.Y - 0.5
            DrawMarkings(dpP0, dpP1)
            '//Draw Front Skirt/Pants Crotch Tuck
            Select Case giGarmentType
                Case 3
                    Select Case udtStyle.ULength
                        Case 0, 4
                            gActiveCAD.SetLayer(-1, 102)
                            gActiveCAD.SetColor(-1, colUSFront)
                        Case Else
                            gActiveCAD.SetLayer(-1, 109)
                            gActiveCAD.SetColor(-1, colLSFront)
                    End Select
                Case Else
                    gActiveCAD.SetLayer(-1, 102)
                    gActiveCAD.SetColor(-1, colUSFront)
            End Select

            dpP0.X = FLDartPoint.X : dpP0.Y = FSideHip.Y
            ' The crotch tuck itself is drawn from the dart X to the hip point, on the skirt layer
            ' chosen just above.
            DrawSkirtCrotchTuck(dpP0, FSideHip)
        End If

        ' The hem shape uses the centre hem, dart and side points set above, so it must follow
        ' those steps. A front kick pleat is then placed at FLDartInt.Y.
        SkirtFrontPrincessHemShapes(FLDartInt, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, _
             FSideHip, FSideHem)

        ''//Draw Kick Pleat
        If udtStyle.FKickPleat = True Then
            DrawFrontKickPleat(FLDartInt.Y)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw  Princess Straight Sheath Back Skirt Pattern (ulength at 876543210 for Skirt and Pants)
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathPrincessStraightSkirtBack(ByRef BLDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

        ' The straight back skirt mirrors the front: X tests and the pleat direction are reversed,
        ' and a side notch is added below the hip. The kick pleat is drawn both inside the hemline
        ' step and after the hem shape. BLDartPoint is ByRef, so its Y change reaches the caller's
        ' variable.
        Dim BLDartInt As Point2d
        Select Case udtStyleText.UStyle
            Case "Side Placket"
                SheathStraightSkirtBackForSidePlacket(BSideWaist) : Exit Sub
        End Select

        ''//Set Princess Style1 Sheath Skirt Back side body point
        If udtStyle.WaistFit = 3 Then
            ' WaistFit 3 keeps the hip and hem X under the side waist. Other fits put the hip BHip
            ' in from the centre back, at -(gdBodyWidth - BHip).
            BSideHip.X = BSideWaist.X : BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
        Else
            BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
        End If

        '//Determine Skirt finished length
        Select Case giGarmentType
            Case 3
                Select Case giComponentFlag
                    Case 1, 2, 3
                        ' A lining (component 5) draws a back kick pleat at 0 unless LStyle is 6.
                        ' Garments other than type 3 draw it at the side hem Y on layer 104. Type
                        ' 3 with a component flag outside 1, 2, 3 and 5 gets no hemline
                        ' calculation.
                        CalcBackSkirtHemline(BLDartInt, BSideHip, BSideHem)
                    Case 5 '//Lining Skirt
                        CalcBackSkirtHemline(BLDartInt, BSideHip, BSideHem)
                        If udtStyle.LStyle <> 6 Then
                            If udtStyle.BKickPleat Then
                                DrawBackKickPleat(0)
                            End If
                        End If
                End Select
            Case Else
                CalcBackSkirtHemline(BLDartInt, BSideHip, BSideHem)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                If udtStyle.BKickPleat Then
                    DrawBackKickPleat(BSideHem.Y)
                End If
        End Select

        '//Draw Centre Back Line
        BLDartPoint.X = BLDartPoint.X : BLDartPoint.Y = -udtSetting.LBDartLength
        ' As on the front, the dart tip moves 0.5 above a hem that rises past LBDartLength. Type 3
        ' shorts follow BWaistStyle and GetBackDartPointHemInt instead.
        If giGarmentType = 3 And udtStyle.ULength = 4 Then '874
            Select Case udtStyle.BWaistStyle
                Case 1     '//Straight
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = BLDartInt.Y
                    If BLDartInt.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = BLDartInt.Y + 0.5
                Case 2, 3                    '//V-Shape or Curve
                    GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, BLDartInt, BSideHem, BDartPt)
                    BCenterHem.X = BLDartPoint.X
                    BCenterHem.Y = BDartPt.Y
                    If gbBDartHemInt Then BLDartPoint.Y = BDartPt.Y + 0.5
            End Select
        Else
            BCenterHem.X = BLDartPoint.X
            BCenterHem.Y = BLDartInt.Y
            If BLDartInt.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = BLDartInt.Y + 0.5
        End If

        '//Draw Back Skirt Hemline
        Select Case giGarmentType
            ' Type 3 draws ULength 0 and 4 on back layer 105 and other lengths on 113. Other types
            ' use 105.
            Case 3
                Select Case udtStyle.ULength
                    Case 0, 4
                        gActiveCAD.SetLayer(-1, 105)
                        gActiveCAD.SetColor(-1, colUSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 113)
                        gActiveCAD.SetColor(-1, colLSBack)
                End Select
            Case Else
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
        End Select

        ' These are the same four cases as on the front. For waist fits 1 and 2, a waist right of
        ' the hem, or within 0.1 of it, takes a straight seam with no check for equal Y.
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)

            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    ''//Right Side
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                    AddLineBP(BSideWaist, BSideHem)
                End If
            End If

        ElseIf BSideHem.Y = -udtSetting.HipDepth Then
            ' At exactly hip depth, the straight cases end at BSideHip while the arc ends at
            ' BSideHem.
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    ''//Right Side
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        AddLineBP(BSideWaist, BSideHip)
                    Else
                        dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                    AddLineBP(BSideWaist, BSideHem)
                End If
            End If

        ElseIf BSideHem.Y > -udtSetting.HipDepth Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 2 Then
                If BSideWaist.X > BSideHem.X Then
                    ''//Right Side
                    AddLineBP(BSideWaist, BSideHem)
                Else
                    ''//Check for very small interval of hemline and waist
                    If Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                        AddLineBP(BSideWaist, BSideHem)
                    Else
                        dpP1.X = BSideHem.X : dpP1.Y = BSideHem.Y + 0.25
                        AddArcBP(BSideWaist, dpP1, BSideHem)
                    End If
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then '//If below hip
                    AddLineBP(BSideWaist, BSideHem)
                End If
            End If

        Else '//If hemline is less than skirt finished length then make one line
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            ' Below the hip, a waist to the right of the point 0.25 above the hip, or WaistFit 3,
            ' gives a straight waist-to-hip line. Otherwise the seam is an arc through that point.
            If BSideWaist.X > dpP1.X Then
                ''//Right Side
                AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = 3 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If
            ''//Draw Back Side Notch
            dpP1.X = BSideHip.X - 0.25 : dpP1.Y = BSideHip.Y
            ' The notch runs 0.25 left of the hip point.
            DrawNotch(BSideHip, dpP1)
            '//Draw Back Side Box Pleat
            If udtStyle.SsBoxPleat = True Then
                ' The back box pleat grows to the right. With PleatWidth 2, SeamAll 0.5 and the
                ' hem at X = -20, the pleat edge is at -18 and the guide at -17.5.
                DrawMarkings(BSideHip, BSideHem)
                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                dpP1.X = BSideHem.X + udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = BSideHip.X + udtSetting.PleatWidth
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)
                dpP0.X = BSideHem.X + udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y
                DrawHemline(dpP0, BSideHem)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BSideHem.X
                    dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                    dpP1.X = BSideHem.X + udtSetting.PleatWidth + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Else '//Draw Straight Side line
                AddLineBP(BSideHip, BSideHem)
            End If
        End If

        '//Draw Back Skirt Hemline Shape

        SkirtBackPrincessHemShapes(BLDartInt, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, _
                 BSideHip, BSideHem)
        ''//Draw Kick Pleat
        If udtStyle.BKickPleat Then
            ' A second kick pleat call, this time at BLDartInt.Y once the hem shape is drawn.
            DrawBackKickPleat(BLDartInt.Y)
        End If

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Princess Flared Sheath Style1 Front Skirt Pattern
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathPrincessFlaredSkirtFront(ByRef DartPoint As Point2d, ByRef WaistRightDart As Point2d, _
                                            ByRef WaistLeftDart As Point2d, ByRef FSideWaist As Point2d, ByVal FHip As Double)
        ' Draws a flared front in three parts: the side seam turned out from a flare start point,
        ' and two dart legs each turned toward the hem. dAngle, FrontFinLength, FLDartPoint,
        ' FSideHip, FSideHem, SideFrontHem, FCenterHem and gdFHemline are shared module state. An
        ' exception stops the drawing and goes to GeneralErrorNoDialog.
        Dim FLDartFndPt, FCenterHemP As Point2d

        Try

            ''//Set Flared Skirt Front side body point
            FrontFinLength = -udtSetting.SkirtFinLength
            ' FrontFinLength, set just above from SkirtFinLength, replaces any value left by
            ' GetSkirtFinLength. The dart tip starts LFDartLength below the waist, and the hip
            ' sits at -FHip, HipDepth down.
            FLDartPoint.X = DartPoint.X : FLDartPoint.Y = -udtSetting.LFDartLength
            FSideHip.X = -FHip : FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = -FHip

            ' The upper front skirt goes on layer 102, or on lining layer 109 for types 3 and 8
            ' with component 5. Types 5, 6 and 7, and unlisted types, keep whatever layer is
            ' current.
            Select Case giGarmentType
                Case 1, 2, 4, 14
                    gActiveCAD.SetLayer(-1, 102)
                    gActiveCAD.SetColor(-1, colUSFront)
                Case 3, 8
                    Select Case giComponentFlag
                        Case 1, 2, 3
                            gActiveCAD.SetLayer(-1, 102)
                            gActiveCAD.SetColor(-1, colUSFront)
                        Case 5
                            gActiveCAD.SetLayer(-1, 109)
                            gActiveCAD.SetColor(-1, colLSFront)
                    End Select
                Case 5 '//Sleeves
                Case 6 '//Collar
                Case 7 '//Necktie
            End Select
            ''//Set and Draw Front Hemline
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ''//Set Front Center Hemline
            FrontFinLength = FrontFinLength - udtSetting.CfExtension

            ' After CfExtension is taken off, SkirtFinLength 22 with CfExtension 1 gives -23.
            ' SideFrontHem starts straight below the dart at that level and is later turned to
            ' become the hem end of the left dart leg.
            SideFrontHem.X = FLDartPoint.X : SideFrontHem.Y = FrontFinLength  ''But made a Center Hem Pt
            ' If that hem level is at or above the dart tip, the tip rises 0.5.
            If SideFrontHem.Y >= FLDartPoint.Y Then FLDartPoint.Y = FLDartPoint.Y + 0.5  '//Fix for very short darts

            ' FlareDepth 0 starts the flare at the waist. dAngle comes from INCHtoRAD with
            ' HemFlare/3 and a vertical line from the side waist to hem level. The side seam turns
            ' by -dAngle, the left dart leg by +dAngle, and the right dart leg, later, by -dAngle.
            If udtSetting.FlareDepth = 0 Then
                FLDartFndPt.X = FLDartPoint.X : FLDartFndPt.Y = FLDartPoint.Y
                FCenterHemP.X = FSideWaist.X : FCenterHemP.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X : dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                ''//Draw Front Dart
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                ''//Calc Front Side Hemline
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                ' The turned side hem point is given the same length as the waist-to-hem line, so
                ' only its direction changes.
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ''//Calc Center Hemline Points
                LegLength = LINELENGTH(FLDartFndPt, SideFrontHem)
                LinePt(FLDartFndPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(FLDartFndPt, SideFrontHem)  ''But made a Center Hem Pt

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then '180 measurement system
                FLDartFndPt.X = FLDartPoint.X : FLDartFndPt.Y = FLDartPoint.Y
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FCenterHemP)
                dpP1.X = FCenterHemP.X : dpP1.Y = FCenterHemP.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FCenterHemP)
                dpP1.X = FCenterHemP.X : dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FCenterHemP, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(FCenterHemP, dpP1)
                LinePt(FCenterHemP, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(FCenterHemP, FSideHem)

                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    '//Draw Front Dart Setion
                    FLDartFndPt.X = FLDartPoint.X : FLDartFndPt.Y = FLDartPoint.Y
                    ' Here the left dart leg turns from the dart tip itself, by +dAngle.
                    LegLength = LINELENGTH(FLDartFndPt, SideFrontHem)
                    LinePt(FLDartFndPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    AddLineBP(FLDartFndPt, SideFrontHem) ''But made a Center Hem Pt
                    FilledRectangleMarking(FLDartPoint)
                Else
                    '//Draw Front Dart Setion
                    FLDartFndPt.X = FLDartPoint.X : FLDartFndPt.Y = FLDartPoint.Y
                    LegLength = LINELENGTH(FLDartFndPt, SideFrontHem)
                    LinePt(FLDartFndPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    AddLineBP(FLDartFndPt, SideFrontHem) ''But made a Center Hem Pt
                    FilledRectangleMarking(FLDartPoint)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                FLDartFndPt.X = FLDartPoint.X : FLDartFndPt.Y = -udtSetting.LFDartLength
                FCenterHemP.X = FSideHip.X : FCenterHemP.Y = FSideHip.Y
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.X = FCenterHemP.X : dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FCenterHemP, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(FCenterHemP, dpP1)
                LinePt(FCenterHemP, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(FCenterHemP, FSideHem)

                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    '//Draw Front Dart Setion
                    FLDartFndPt.Y = FSideHip.Y
                    LegLength = LINELENGTH(FLDartFndPt, SideFrontHem)
                    LinePt(FLDartFndPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    AddLineBP(FLDartPoint, FLDartFndPt)
                    AddLineBP(FLDartFndPt, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                Else
                    '//Draw Front Dart Setion
                    FLDartFndPt.Y = FLDartPoint.Y
                    LegLength = LINELENGTH(FLDartFndPt, SideFrontHem)
                    LinePt(FLDartFndPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    AddLineBP(WaistLeftDart, FLDartPoint)
                    AddLineBP(FLDartFndPt, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                '//Side Central Gore Dart (Set Hem Point for flared skirt)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FCenterHemP)
                AddLineBP(FSideHip, FCenterHemP)
                dpP1.X = FCenterHemP.X : dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FCenterHemP, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(FCenterHemP, dpP1)
                LinePt(FCenterHemP, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(FCenterHemP, FSideHem)
                ''//Draw Front Dart Setion
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FLDartFndPt.X = FLDartPoint.X : FLDartFndPt.Y = FCenterHemP.Y
                AddLineBP(FLDartPoint, FLDartFndPt)
                LegLength = LINELENGTH(FLDartFndPt, SideFrontHem)
                LinePt(FLDartFndPt, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(FLDartFndPt, SideFrontHem) ''But made a Center Hem Pt
            End If

            ''//Draw Hemline Curve
            dpP1.X = SideFrontHem.X - 3 : dpP1.Y = FrontFinLength
            ' The hem curve runs from the side hem to SideFrontHem through a point 3 left of
            ' SideFrontHem at hem level. gdFHemline is its length plus the shared gdFHemlineExt.
            DrawHemlineCurve(FSideHem, dpP1, SideFrontHem)
            gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem) + gdFHemlineExt
            ' Switches to the body layer (100), or lining layer 108, before the right dart leg is
            ' drawn.
            Select Case giGarmentType
                Case 1, 2, 4, 14  '//Bodice/Blouse/Jacket/Vest
                    gActiveCAD.SetLayer(-1, 100)
                    gActiveCAD.SetColor(-1, colUFront)
                Case 3, 8
                    Select Case giComponentFlag
                        Case 1, 2, 3
                            gActiveCAD.SetLayer(-1, 100)
                            gActiveCAD.SetColor(-1, colUFront)
                        Case 5
                            gActiveCAD.SetLayer(-1, 108)
                            gActiveCAD.SetColor(-1, colLFront)
                    End Select
                Case 5 '//Sleeves
                Case 6 '//Collar
                Case 7 '//Necktie
            End Select
            ''//Draw Front Waist Darts
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.X = FLDartPoint.X : FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartPoint, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then '180 measurement system
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.X = FLDartPoint.X : FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartPoint, FCenterHem)
            Else
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                AddLineBP(FLDartPoint, FLDartFndPt)
                FCenterHem.X = FLDartFndPt.X : FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartFndPt, FCenterHem)
                LinePt(FLDartFndPt, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(FLDartFndPt, FCenterHem)
            End If

            ''//Draw Sheath Kick Pleat
            dpP1.X = CfHem.X - 0.25 : dpP1.Y = CfHem.Y
            ' The centre hem curve joins CfHem, from CalcFrontSkirtHemline, to FCenterHem through
            ' a point 0.25 left of CfHem. Its length is added to gdFHemline.
            DrawHemlineCurve(CfHem, dpP1, FCenterHem)
            gdFHemline = gdFHemline + LENGTHOFARC(CfHem, dpP1, FCenterHem)

            If udtSetting.SeamAll > 0 Then
                ' The seam-allowance hemline is drawn only when SeamAll is above zero, from the
                ' flare start, dart leg ends and hem points found above.
                DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, FCenterHemP, FCenterHem, SideFrontHem, FSideHem)
            End If

        Catch ex As Exception
            ' Any exception ends the method where it occurred and is reported without a dialog,
            ' under this method's name.
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(MethodName, ex)
        End Try

    End Sub

    ''//////////////////////////////////////////////////////////////////////////////////
    ''// Draw Princess Flared Sheath Style1 Back Skirt Pattern
    ''//////////////////////////////////////////////////////////////////////////////////
    Friend Sub SheathPrincessFlaredSkirtBack(ByRef BUDartPoint As Point2d, ByRef WaistLeftDart As Point2d, _
                                           ByRef WaistRightDart As Point2d, ByRef BSideWaist As Point2d, ByVal BHip As Double)

        ' The flared back mirrors the front. The side seam turns by +dAngle, the leg from
        ' WaistRightDart to SideBackHem by -dAngle, and the WaistLeftDart leg by +dAngle. The hem
        ' curve controls sit 3 and 0.25 to the right, and the dart tips get filled circles.
        ' BSideHem.X is not preset here, so its X comes from CalcBackSkirtHemline or its prior
        ' value.
        Dim BLDartFndPt, CenterHemP As Point2d
        Try

            ''//Set Flared Skirt Back side body point
            BackFinLength = -udtSetting.SkirtFinLength
            BLDartPoint.X = BUDartPoint.X : BLDartPoint.Y = -udtSetting.LBDartLength
            BSideHip.X = -(gdBodyWidth - BHip) : BSideHip.Y = -udtSetting.HipDepth
            Select Case giGarmentType
                Case 1, 2, 4, 14
                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                Case 3, 8
                    Select Case giComponentFlag
                        Case 1, 2, 3
                            gActiveCAD.SetLayer(-1, 105)
                            gActiveCAD.SetColor(-1, colUSBack)
                        Case 5
                            gActiveCAD.SetLayer(-1, 113)
                            gActiveCAD.SetColor(-1, colLSBack)
                    End Select
                Case 5 '//Sleeves
                Case 6 '//Collar
                Case 7 '//Necktie
            End Select
            ''//Set Back Hemline
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

            ''//Set Back Center Hemline at Y = FinLen
            BackFinLength = BackFinLength - udtSetting.CbExtension
            ' With SkirtFinLength 22 and CbExtension 1, SideBackHem starts below the dart at Y =
            ' -23.
            SideBackHem.X = BLDartPoint.X : SideBackHem.Y = BackFinLength
            If SideBackHem.Y >= BLDartPoint.Y Then BLDartPoint.Y = BLDartPoint.Y + 0.5

            ' FlareDepth 0 starts the back flare at the waist, with the angle from HemFlare/3 over
            ' the waist-to-hem drop.
            If udtSetting.FlareDepth = 0 Then
                BLDartFndPt.X = BLDartPoint.X : BLDartFndPt.Y = BLDartPoint.Y
                CenterHemP.X = BSideWaist.X : CenterHemP.Y = BSideWaist.Y
                ''//Draw Back Dart
                dpP1.X = BSideWaist.X : dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
                AddLineBP(WaistRightDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                ''//Calc Back Side
                LegLength = LINELENGTH(BSideHem, BSideWaist)
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                ''//Calc Center Hemline Points
                LegLength = LINELENGTH(BLDartFndPt, SideBackHem)
                LinePt(BLDartFndPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(BLDartFndPt, SideBackHem)  ''But made a Center Hem Pt

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then '180 measurement system
                BLDartFndPt.X = BLDartPoint.X : BLDartFndPt.Y = BLDartPoint.Y
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                ' The flare starts FlareDepth along the back waist-to-hip curve, and the curve is
                ' drawn only that far.
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, CenterHemP)
                dpP1.X = CenterHemP.X : dpP1.Y = CenterHemP.Y + 0.25
                AddArcBP(BSideWaist, dpP1, CenterHemP)
                dpP1.X = CenterHemP.X : dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(CenterHemP, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(CenterHemP, dpP1)
                LinePt(CenterHemP, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(CenterHemP, BSideHem)

                AddLineBP(WaistRightDart, BLDartPoint)

                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                    '//Draw Back Dart Setion
                    BLDartFndPt.X = BLDartPoint.X : BLDartFndPt.Y = BLDartPoint.Y
                    LegLength = LINELENGTH(BLDartFndPt, SideBackHem)
                    LinePt(BLDartFndPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(BLDartFndPt, SideBackHem) ''But made a Center Hem Pt
                    FilledCircleMarking(BLDartPoint)
                Else
                    '//Draw Back Dart Setion
                    BLDartFndPt.X = BLDartPoint.X : BLDartFndPt.Y = BLDartPoint.Y
                    LegLength = LINELENGTH(BLDartFndPt, SideBackHem)
                    LinePt(BLDartFndPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(BLDartFndPt, SideBackHem) ''But made a Center Hem Pt
                    FilledCircleMarking(BLDartPoint)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                CenterHemP.X = BSideHip.X : CenterHemP.Y = BSideHip.Y
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                dpP1.X = BSideHip.X : dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(BSideHip, dpP1)
                LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(BSideHip, BSideHem)

                ' When LBDartLength is no more than the hip depth, the dart is carried straight
                ' down to hip level before the leg turns.
                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                    BLDartFndPt.X = BLDartPoint.X : BLDartFndPt.Y = BSideHip.Y
                    LegLength = LINELENGTH(BLDartFndPt, SideBackHem)
                    LinePt(BLDartFndPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(BLDartPoint, BLDartFndPt)
                    AddLineBP(BLDartFndPt, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                Else
                    BLDartFndPt.Y = BLDartPoint.Y
                    LegLength = LINELENGTH(BLDartFndPt, SideBackHem)
                    LinePt(BLDartFndPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint)
                    AddLineBP(BLDartFndPt, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                End If

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                ' FlareDepth 10 with HipDepth 8 puts CenterHemP 2 down the hip-to-hem line.
                Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, CenterHemP)
                AddLineBP(BSideHip, CenterHemP)
                dpP1.X = CenterHemP.X : dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(CenterHemP, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(CenterHemP, dpP1)
                LinePt(CenterHemP, dpP1, LegLength, dAngle, BSideHem)
                AddLineBP(CenterHemP, BSideHem)

                AddLineBP(WaistRightDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BLDartFndPt.X = BLDartPoint.X : BLDartFndPt.Y = CenterHemP.Y
                AddLineBP(BLDartPoint, BLDartFndPt)
                LegLength = LINELENGTH(BLDartFndPt, SideBackHem)
                LinePt(BLDartFndPt, SideBackHem, LegLength, -dAngle, SideBackHem)
                AddLineBP(BLDartFndPt, SideBackHem)

            End If

            ''//Draw Hemline Curve
            dpP1.X = SideBackHem.X + 3 : dpP1.Y = BackFinLength
            ' The back hem curve's control point sits 3 right of SideBackHem at hem level.
            ' gdBHemline is the curve's length plus gdBHemlineExt.
            DrawHemlineCurve(BSideHem, dpP1, SideBackHem)
            gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem) + gdBHemlineExt
            ' Switches to back body layer 104, or lining layer 112, before the WaistLeftDart leg
            ' is drawn.
            Select Case giGarmentType
                Case 1, 2, 4, 14  '//Bodice/Blouse/Jacket/Vest
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                Case 3, 8
                    Select Case giComponentFlag
                        Case 1, 2, 3
                            gActiveCAD.SetLayer(-1, 104)
                            gActiveCAD.SetColor(-1, colUBack)
                        Case 5
                            gActiveCAD.SetLayer(-1, 112)
                            gActiveCAD.SetColor(-1, colLBack)
                    End Select
                Case 5 '//Sleeves
                Case 6 '//Collar
                Case 7 '//Necktie
            End Select

            ''//Draw Back Waist Darts

            If udtSetting.FlareDepth = 0 Then
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X : BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartPoint, BCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X : BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartPoint, BCenterHem)
            Else
                ' Deeper flares reuse BLDartFndPt's Y from the flare branch above and reset only
                ' its X to the dart tip.
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BLDartFndPt.X = BLDartPoint.X
                AddLineBP(BLDartPoint, BLDartFndPt)
                BCenterHem.X = BLDartFndPt.X : BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartFndPt, BCenterHem)
                LinePt(BLDartFndPt, BCenterHem, LegLength, dAngle, BCenterHem)
                AddLineBP(BLDartFndPt, BCenterHem)
            End If

            ''//Draw Back Kick Pleat
            dpP1.X = CbHem.X + 0.25 : dpP1.Y = CbHem.Y
            DrawHemlineCurve(CbHem, dpP1, BCenterHem)
            ' gdHemLength holds the centre back hem arc on its own before it is added into
            ' gdBHemline.
            gdHemLength = LENGTHOFARC(CbHem, dpP1, BCenterHem)
            gdBHemline = gdBHemline + gdHemLength
            If udtSetting.SeamAll > 0 Then
                DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, CenterHemP, BCenterHem, SideBackHem, BSideHem)
            End If

        Catch ex As Exception
            Dim MethodName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(MethodName, ex)
        End Try

    End Sub

End Module
