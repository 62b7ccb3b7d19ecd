' modSkirtStyles routines of modSkirtStyles.2.vb that 013 also compile (linked).

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws the centre-front edge of the skirt front with any front extension, and sets the
    ''' extension widths other code reads. It first sets FExtension, BExtension, gdFHemlineExt and
    ''' gdBHemlineExt by garment type and closure, then picks HemAllowance from the style and hem
    ''' shape. A "Wrap" lower style rebuilds the extension from the bust point and draws its own
    ''' overlap. Every other style is drawn by its lower closure: CF line, pleat, strap, placket and
    ''' hem allowance boxes. CfWaistPt and CfHem are ByRef, so the waistband raise and straight-hem
    ''' drop reach the caller; a bodice also has udtStyle.LClosure overwritten.
    ''' </summary>
    Friend Sub SkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
        Dim dButtonWidth As Double

        ' Below a 0.75 button width the step past half the button is 0.25, otherwise 0.5. With
        ' ButtonWidth 1, half button plus step is 1, so a strap extension is (0.5 + 0.5) × 2 + 2 =
        ' 4.
        If udtSetting.ButtonWidth < 0.75 Then dButtonWidth = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dButtonWidth = 0.5

        If udtStyle.LWaist = 5 Then
            ' Because CfWaistPt is ByRef, this raise also moves the caller's waist point, and
            ' every waist line and CF line below starts from the raised height.
            CfWaistPt.Y += 2.5  ' Shift up for 2.5" High Hip-Hugging Waistband
        ElseIf udtStyle.LWaist = 11 Then
            CfWaistPt.Y += udtSetting.WaistbandWidth  ' Shift up for Decorative Waistband
        End If

        Select Case giGarmentType
            Case GarmentEnum.gtBodice
                ' For a bodice the lower closure copies the upper one, except strap options A and
                ' B, which map to closure 4. This overwrites the shared style record and decides
                ' the closure branch taken below for non-wrap styles.
                Select Case udtStyle.UClosure
                    Case ClosureEnum.ucStrapOptionA, ClosureEnum.ucStrapOptionB
                        udtStyle.LClosure = 4
                    Case Else
                        udtStyle.LClosure = udtStyle.UClosure
                End Select

                ' GetExtensions supplies the starting widths. In this step only the wrap skirt
                ' style replaces them and clears the hemline extensions; any other lower style
                ' keeps both as they were.
                GetExtensions(FExtension, BExtension)

                Select Case udtStyle.LStyle
                    Case StyleEnum.lsSkirt                      'Wrap
                        ' The numeric shape picks the width. With FCwd 3, Curved gives 8;
                        ' Straight, Rounded, Scalloped and Diagonal give 3; Petal gives 6.
                        Select Case udtStyle.SkirtWrapShape
                            Case LineEnum.Curved
                                FExtension = FCwd * 2 + 2.0#
                            Case LineEnum.Straight, LineEnum.Rounded, LineEnum.Scalloped, LineEnum.Diagonal
                                FExtension = FCwd
                            Case LineEnum.Petal
                                FExtension = FCwd * 2
                        End Select
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                End Select

            Case GarmentEnum.gtWrapSkirt
                ' Only the strap closure gives a wrap skirt a front extension, and it widens the
                ' front hemline by the same amount, e.g. 4 with a 1-inch button.
                Select Case udtStyle.UClosure
                    Case ClosureEnum.ucStrap
                        FExtension = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        BExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select

            Case GarmentEnum.gtSkirt, GarmentEnum.gtCoatDress
                Select Case udtStyle.LClosure
                    Case ClosureEnum.lcStrap                    'Strap
                        FExtension = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        BExtension = 0
                        gdFHemlineExt = (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                        gdBHemlineExt = 0
                    Case ClosureEnum.lcSkirt
                        ' This lookup uses the shape's text name and groups the shapes differently
                        ' from the bodice one. "Straight" gets FCwd × 2 + 2, e.g. 8 for FCwd 3,
                        ' while "Curved" joins the group that gets FCwd. A name outside these
                        ' leaves FExtension at its previous value.
                        Select Case udtStyleText.SkirtWrapShape
                            Case "Straight"
                                FExtension = FCwd * 2 + 2.0#
                            Case "Diagonal", "Rounded", "Scalloped", "Curved"
                                FExtension = FCwd
                            Case "Petal"
                                FExtension = FCwd * 2
                        End Select
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                    Case ClosureEnum.lcXXXtra                   'Exposed Zipper
                        ' For the exposed zipper, the extension is half a button plus the step,
                        ' e.g. 0.25 + 0.25 = 0.5 for a 0.5-inch button. The fold drawing further
                        ' down puts the outer edge at three times this width.
                        FExtension = udtSetting.ButtonWidth / 2 + dButtonWidth
                        BExtension = 0.0#
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + dButtonWidth
                        gdBHemlineExt = 0.0#
                    ' These closures and any unlisted one zero all four widths, so no value from
                    ' an earlier piece carries into the drawing below.
                    Case ClosureEnum.lcReinforcement0, ClosureEnum.lcEncasedZipper, ClosureEnum.lcFauxPlacket          'Reinforcement or no closure at all
                        FExtension = 0.0#
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                    Case Else
                        FExtension = 0.0#
                        BExtension = 0.0#
                        gdFHemlineExt = 0.0#
                        gdBHemlineExt = 0.0#
                End Select
        End Select

        '    ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        '    ::: Garment Front Lengthwise Seam Allowance                  :::
        '    ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

        Select Case udtStyleText.LStyle
            ' HemAllowance is the depth of the hem boxes and CF extensions drawn later at the hem:
            ' either the plain seam allowance or the fuller hem width.
            Case "Scarf Hem"
                ' A scarf hem with zero flare depth gets only the seam allowance; any flare depth
                ' uses the hem width.
                If udtSetting.FlareDepth = 0 Then   'Fan Hem
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth  'Flare Hem
                End If

            Case "Petticoat"
                HemAllowance = udtSetting.SeamAll

            Case Else
                ' A curved hem gets the seam allowance when a hemline treatment is set and the hem
                ' width when not; every other hem shape gets the seam allowance.
                Select Case udtStyle.HemShape
                    Case ShapeEnum.shpCurved
                        If udtStyle.HemlineTreatment > 0 And Not udtStyle.HemShape = ShapeEnum.shpSteps Then
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                    Case Else
                        HemAllowance = udtSetting.SeamAll
                End Select
        End Select

        ' The front layer and colour are set before drawing, since every entity below belongs on
        ' layer 108.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
        ' ::: Skirt Front Lengthwise Seam Allowance                    :::
        ' ::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

        Select Case udtStyle.HemShape  'Straight Hem
            ' A straight hem pins the CF hem to X 0 and lowers it by FrontHemDepth, e.g. from Y 3
            ' to Y 2 with a depth of 1. Because CfHem is ByRef, the caller then draws the hem at
            ' the lowered point.
            Case ShapeEnum.shpStraight
                CfHem.X = 0.0#
                CfHem.Y -= udtSetting.FrontHemDepth
        End Select

        Select Case udtStyleText.LStyle
            Case "Wrap"
                Select Case udtStyle.SkirtWrapShape
                    'Curved
                    Case LineEnum.Curved
                        ' For a wrap, the extension is rebuilt from the bust point and replaces
                        ' the earlier value. With BustPoint 4 and a 1-inch button, Curved gives 3
                        ' + 4 = 7, the straight group 3 + 1 = 4 and Petal 3 + 2 = 5. The hemline
                        ' extension is 4 for every shape.
                        FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2 + 2
                    'Straight
                    Case LineEnum.Straight, LineEnum.Rounded, LineEnum.Scalloped, LineEnum.Diagonal
                        FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth)
                    Case LineEnum.Petal
                        FExtension = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth) * 2
                End Select

                BExtension = 0.0#
                gdFHemlineExt = (udtMeas.BustPoint - 1) + (udtSetting.ButtonWidth / 2 + dButtonWidth)
                gdBHemlineExt = 0.0#

                'Get Waistline
                dpP0.X = CfHem.X
                ' The waistline runs from the CF hem's X out to the extension edge, at waist
                ' height.
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)

                'NOTE: Careful! Don't let a Petal skirt draw over the CF
                If udtStyleText.SkirtWrapShape <> "Petal" Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                End If

                ' Each wrap shape draws its outer edge from the waist corner at X = FExtension.
                ' Diagonal, Rounded and Curved end at X 0 on the hem line, cutting the corner back
                ' to the CF.
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        ' Hem shapes 3 and 5 get a plain line along the hem; other shapes get the
                        ' styled hemline.
                        If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemline(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                    Case "Diagonal"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)

                    Case "Rounded"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 3
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y + 3
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y + 2.75
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        ' Rounded draws a straight edge down to 3 above the hem, then an arc
                        ' through a point 2.75 above the hem, ending at X 0 on the hem line.
                        AddArcBP(dpP0, dpP1, dpP2)

                    Case "Curved"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)

                    Case "Petal"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 0.25
                        ' Petal arcs from the extension's waist corner to the front side hem point
                        ' rather than to the CF hem.
                        AddArcBP(dpP0, dpP1, FSideHem)

                    Case "Scalloped"
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        ' Scallops are ten arcs stepping down the extension edge, each a tenth of
                        ' the waist-to-hem length and bowing 0.5 outward at its middle. A 20-inch
                        ' length gives 2-inch scallops bulging at 1, 3, 5 and so on below the
                        ' waist. The shared LegLength is overwritten here.
                        Dim ScallopRadius As Double = LegLength / 10
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        For Index As Integer = 1 To 10
                            dpP1.X = FExtension + 0.5
                            dpP1.Y = dpP0.Y - ScallopRadius / 2
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - ScallopRadius
                            AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y -= ScallopRadius
                        Next Index
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        AddLineBP(CfHem, dpP0)
                End Select

                ' A hem box is added only for a straight hem by name, with no hemline treatment,
                ' seams on and a straight wrap. It is a vertical SeamAll beyond the extension edge
                ' running HemAllowance below the hem, plus a line along its lower end back to the
                ' CF hem's X.
                If udtStyleText.HemShape = "Straight" Then
                    If udtStyle.HemlineTreatment = 0 Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                    End If
                End If

            Case Else
                ' Closures 0, 4, 5, 6, 15 and 16 get no extension here: only the CF line, an
                ' optional inverted pleat and the seam and hem allowances.
                Select Case udtStyle.LClosure
                    Case 0, 4, 5, 6, 15, 16
                        If udtStyle.CFBoxPleat Then  'Add Inverted Pleat
                            ' For the inverted pleat, the waist is carried out to PleatWidth and
                            ' the pleat edge drops to the hem. The hem runs from the CF hem to a
                            ' point CfExtension below it at PleatWidth, as a plain line under a
                            ' treatment other than Godets and as a styled hemline otherwise.
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP1)
                            dpP0.X = udtSetting.PleatWidth
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfHem.Y
                            AddLineBP(dpP0, dpP1)
                            dpP1.X = udtSetting.PleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If
                        If udtStyleText.LStyle = "Gored" Then
                            dpP0.X = 0
                            dpP0.Y = CfWaistPt.Y
                            DrawCF(dpP0, CfHem)

                            ' Last is called straight after DrawCF, so the handle it fills belongs
                            ' to the CF line, which is then tagged as the mirror line.
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)   'Center Front line(need when mirror line)
                            dpP0.X = 0
                            dpP0.Y = 2
                            ' The place-on-fold text goes at X 0, Y 2, at the angle held in
                            ' gdRAngle.
                            DrawPlaceOnFoldText(dpP0, gdRAngle)
                        Else
                            dpP0.X = 0.0#
                            dpP0.Y = CfWaistPt.Y
                            DrawCF(dpP0, CfHem)

                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)   'Center Front line(need when mirror line)
                            dpP0.X = 0
                            dpP0.Y = 2
                            DrawPlaceOnFoldText(dpP0, gdRAngle)
                        End If
                        ' A CF-style stub SeamAll long is drawn up from the waist. It is left out
                        ' with a box pleat, and a gored front gets it only with 1 or 2 gores. When
                        ' the treatment is anything but "None", it is always drawn.
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                If udtStyleText.LStyle = "Gored" Then
                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                        If udtStyle.CFBoxPleat Then 'NO SEAM ALLOWANCE ADDED!
                                        Else
                                            dpP1.X = 0.0#
                                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                            DrawCF(CfWaistPt, dpP1)
                                        End If
                                    End If
                                Else
                                    If udtStyle.CFBoxPleat Then 'NO SEAM ALLOWANCE ADDED!
                                    Else
                                        dpP1.X = CfWaistPt.X
                                        dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                        DrawCF(CfWaistPt, dpP1)
                                    End If
                                End If
                            Else
                                dpP1.X = CfWaistPt.X
                                dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                DrawCF(CfWaistPt, dpP1)
                            End If
                            ' With a box pleat and no treatment, the hem box sits SeamAll beyond
                            ' the pleat edge and is HemAllowance deep. PleatWidth 2 and SeamAll
                            ' 0.5 put its vertical at X 2.5.
                            If udtStyle.CFBoxPleat Then
                                If udtStyleText.HemlineTreatment = "None" Then
                                    dpP0.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = udtSetting.PleatWidth + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            Else
                                ' Without a pleat, the CF is extended below the hem instead. A
                                ' treatment gives SeamAll and gored fronts get HemAllowance. Other
                                ' styles get SeamAll on hem shapes 3, 5, 7 and 9 and HemAllowance
                                ' otherwise. Pants get no extension when untreated.
                                If udtStyle.HemlineTreatment > 0 Then
                                    dpP1.X = CfHem.X
                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                    DrawCF(CfHem, dpP1)
                                Else
                                    If giGarmentType <> gtPants Then
                                        If udtStyleText.LStyle = "Gored" Then
                                            dpP1.X = CfHem.X
                                            dpP1.Y = CfHem.Y - HemAllowance

                                            DrawCF(CfHem, dpP1)
                                        Else
                                            Select Case udtStyle.HemShape
                                                Case 3, 5, 7, 9
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                                    DrawCF(CfHem, dpP1)
                                                Case Else
                                                    dpP1.X = CfHem.X
                                                    dpP1.Y = CfHem.Y - HemAllowance
                                                    DrawCF(CfHem, dpP1)
                                            End Select
                                        End If
                                    End If
                                End If
                            End If
                        End If

                    ' For the wrap closure the CF line runs to the hem, except on a petal wrap,
                    ' where it stops half the knee depth below the waist.
                    Case ClosureEnum.lcSkirt
                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        If udtStyleText.SkirtWrapShape = "Petal" Then
                            dpP1.X = CfHem.X
                            dpP1.Y = CfWaistPt.Y - (udtSetting.KneeDepth / 2)
                            DrawCF(dpP0, dpP1)
                        Else
                            DrawCF(dpP0, CfHem)
                        End If

                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y

                        ' Waist style 3 draws the waistline across the extension in the CF line
                        ' style; other styles draw a plain line.
                        Select Case udtStyle.LWaist
                            Case 3  '        Draw Front Waistline
                                DrawCF(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select

                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
                        '    ::: Side Seam Hemline Corner Shape "Diagonal or Rounded"     :::
                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

                        Select Case udtStyleText.SkirtWrapShape
                            Case "Straight"
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y
                                Select Case udtStyle.HemShape
                                    Case 3, 5
                                        AddLineBP(CfHem, dpP1)
                                    Case Else
                                        DrawHemline(CfHem, dpP1)
                                End Select
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y
                                AddLineBP(dpP0, dpP1)

                            Case "Curved"
                                ' Draw the Curved Hemline
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y - 0.25
                                dpP2.X = 0.0#
                                dpP2.Y = CfHem.Y
                                AddArcBP(dpP0, dpP1, dpP2)

                            Case "Petal"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfWaistPt.Y - 0.25
                                AddArcBP(dpP0, dpP1, FSideHem)

                            Case "Scalloped"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                ' Unlike the wrap style, the spacing here is a tenth of the
                                ' waist's Y value, so the ten arcs end at Y 0; a waist at Y 25
                                ' gives 2.5-inch scallops.
                                Dim ScallopRadius As Double = CfWaistPt.Y / 10
                                For Index As Integer = 1 To 10
                                    dpP1.X = FExtension + 0.5
                                    dpP1.Y = dpP0.Y - ScallopRadius / 2
                                    dpP2.X = FExtension
                                    dpP2.Y = dpP0.Y - ScallopRadius
                                    AddArcBP(dpP0, dpP1, dpP2)
                                    dpP0.Y -= ScallopRadius
                                Next Index
                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y
                                AddLineBP(CfHem, dpP0)

                            Case "Diagonal"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = 0
                                dpP1.Y = CfHem.Y
                                AddLineBP(dpP0, dpP1)

                            Case "Rounded"
                                dpP0.X = FExtension
                                dpP0.Y = CfWaistPt.Y
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y + 3
                                AddLineBP(dpP0, dpP1)

                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y + 3
                                dpP1.X = FExtension
                                dpP1.Y = CfHem.Y + 2.75
                                ' This Rounded version ends the arc halfway across the extension
                                ' and finishes the hem with a straight line to the CF hem; with
                                ' FExtension 3 the arc ends at X 1.5.
                                dpP2.X = FExtension / 2
                                dpP2.Y = CfHem.Y
                                AddArcBP(dpP0, dpP1, dpP2)
                                AddLineBP(CfHem, dpP2)
                        End Select

                        ' On a coat dress with a straight wrap, a CF-style line is drawn at FCwd ×
                        ' 2, two inches inside the FCwd × 2 + 2 edge set in the first block. FCwd
                        ' 3 puts the line at 6 and the edge at 8.
                        If giGarmentType = GarmentEnum.gtCoatDress Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                dpP0.X = FCwd * 2
                                dpP0.Y = CfHem.Y
                                dpP1.X = FCwd * 2
                                dpP1.Y = CfWaistPt.Y
                                DrawCF(dpP0, dpP1)
                            End If
                        End If

                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
                        '    ::: Draw the Seam Allowance Outsides of Side Seams           :::
                        '    :::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::

                        If udtSetting.SeamAll > 0 Then
                            ' With a treatment other than Godets, the box beyond the extension
                            ' edge is placed at the fixed level −SeamAll rather than relative to
                            ' CfHem.Y, and its bottom is a plain line.
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.X
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = -udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = -udtSetting.SeamAll
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = -udtSetting.SeamAll
                                AddLineBP(dpP0, dpP1)
                            Else
                                ' Without such a treatment, the box is drawn only for a straight
                                ' wrap whose hem shape is not 3 or 5 and whose train style is not
                                ' 1.
                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyleText.SkirtWrapShape = "Straight" Then
                                    If udtStyle.TrainStyle <> 1 Then
                                        dpP0.X = FExtension + udtSetting.SeamAll
                                        dpP0.Y = CfHem.X
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CfHem.X
                                        dpP0.Y = CfHem.Y - HemAllowance
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                            End If
                        End If

                    ' Closure 7 and the exposed zipper draw a cut-on facing. This is the CF line
                    ' with its label, fold markings and label at FExtension, and an outer edge at
                    ' three times FExtension, closed by lines at waist and hem. With FExtension
                    ' 0.5 the fold is at 0.5 and the edge at 1.5.
                    Case 7, ClosureEnum.lcXXXtra
                        dpP0.X = 0
                        dpP0.Y = CfWaistPt.Y - 2
                        DrawCFText(dpP0)
                        DrawCF(CfWaistPt, CfHem)
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y - 2
                        DrawFoldlineText(dpP0)
                        dpP0.X = FExtension * 3
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension * 3
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP1.X = FExtension * 3
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(CfWaistPt, dpP1)
                        dpP0.X = FExtension * 3
                        dpP0.Y = CfHem.Y
                        AddLineBP(dpP0, CfHem)

                    ' Strap and closures 13, 14 and 17 draw a rectangle FExtension wide beside the
                    ' CF. A cut-on train, or hem shape 3, 5 or 9, gets a plain hem line.
                    Case ClosureEnum.lcStrap, 13, 14, 17
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        If udtStyleText.TrainStyle = "Cut On" Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            If udtStyle.HemShape = 3 Or udtStyle.HemShape = 5 Or udtStyle.HemShape = 9 Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        DrawCF(dpP0, CfHem)

                        dpP0.X = 0.0#
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y

                        Select Case udtStyle.LWaist
                            Case 3  '        Draw Front Waistline
                                DrawCF(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select

                        ' A coat-dress strap adds a CF-style line at half a button plus the step,
                        ' e.g. at 1 for a 1-inch button inside a 4-inch extension.
                        If giGarmentType = GarmentEnum.gtCoatDress Then
                            If udtStyle.LClosure = ClosureEnum.lcStrap Then
                                dpP0.X = udtSetting.ButtonWidth / 2 + dButtonWidth
                                dpP0.Y = CfHem.Y
                                dpP1.X = udtSetting.ButtonWidth / 2 + dButtonWidth
                                dpP1.Y = CfWaistPt.Y
                                DrawCF(dpP0, dpP1)
                            End If
                        End If

                        ' Hem shape 6 gets no boxes. A treatment other than 6 puts the box at the
                        ' fixed level −SeamAll. Otherwise the box is HemAllowance deep and skipped
                        ' for hem shapes 3, 5 and 9. Both cases skip train style 1.
                        If udtSetting.SeamAll > 0 And udtStyle.HemShape <> 6 Then
                            If udtStyle.HemlineTreatment > 0 And udtStyle.HemlineTreatment <> 6 Then
                                If udtStyle.TrainStyle <> 1 Then
                                    dpP0.X = FExtension + udtSetting.SeamAll
                                    dpP0.Y = CfHem.X
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = -udtSetting.SeamAll
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CfHem.X
                                    dpP0.Y = -udtSetting.SeamAll
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = -udtSetting.SeamAll
                                    AddLineBP(dpP0, dpP1)
                                End If
                            Else
                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                    If udtStyle.TrainStyle <> 1 Then
                                        dpP0.X = FExtension + udtSetting.SeamAll
                                        dpP0.Y = CfHem.X
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CfHem.X
                                        dpP0.Y = CfHem.Y - HemAllowance
                                        dpP1.X = FExtension + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                End If
                            End If
                        End If

                    ' These closures draw only the CF line, with no extension. On a bodice or coat
                    ' dress, closure 9 draws the top 7 inches in CF style, adds the fly from
                    ' SkirtCutOnFlyFront and draws the rest as a plain line. A gored front with
                    ' hemline sweep 2 draws the line only with 1 or 2 gores.
                    Case ClosureEnum.lcReinforcement0, ClosureEnum.lcEncasedZipper, ClosureEnum.lcFauxPlacket
                        Select Case giGarmentType
                            Case GarmentEnum.gtBodice, GarmentEnum.gtCoatDress
                                Select Case udtStyleText.LStyle
                                    Case "Gored"
                                        If udtStyle.HemlineSweep = 2 Then
                                            If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                If udtStyle.LClosure = 9 Then
                                                    dpP1.X = 0
                                                    dpP1.Y = CfWaistPt.Y - 7
                                                    AddLineBP(dpP1, CfHem)
                                                    DrawCF(CfWaistPt, dpP1)
                                                    SkirtCutOnFlyFront(CfWaistPt)
                                                Else
                                                    dpP0.X = 0
                                                    dpP0.Y = CfWaistPt.Y
                                                    AddLineBP(dpP0, CfHem)
                                                End If
                                            End If
                                        Else
                                            If udtStyle.LClosure = 9 Then
                                                dpP1.X = 0
                                                dpP1.Y = CfWaistPt.Y - 7
                                                AddLineBP(dpP1, CfHem)
                                                DrawCF(CfWaistPt, dpP1)
                                                SkirtCutOnFlyFront(CfWaistPt)
                                            Else
                                                dpP0.X = 0
                                                dpP0.Y = CfWaistPt.Y
                                                AddLineBP(dpP0, CfHem)
                                            End If
                                        End If
                                    Case Else
                                        If udtStyle.LClosure = 9 Then
                                            dpP1.X = 0
                                            dpP1.Y = CfWaistPt.Y - 7
                                            AddLineBP(dpP1, CfHem)
                                            DrawCF(CfWaistPt, dpP1)
                                            SkirtCutOnFlyFront(CfWaistPt)
                                        Else
                                            dpP0.X = 0
                                            dpP0.Y = CfWaistPt.Y
                                            AddLineBP(dpP0, CfHem)
                                        End If
                                End Select
                            Case Else
                                dpP0.X = 0
                                dpP0.Y = CfWaistPt.Y
                                AddLineBP(dpP0, CfHem)
                        End Select

                        ' Hem boxes here sit SeamAll right of the CF hem. Untreated hems use
                        ' HemAllowance depth and are skipped for hem shapes 3, 5 and 9 and train
                        ' style 1. The exception is gored fronts with hemline sweep 2, which need
                        ' 1 or 2 gores instead. Any treatment other than "None" gives a box only
                        ' SeamAll deep.
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                Select Case giGarmentType
                                    Case GarmentEnum.gtBodice, GarmentEnum.gtCoatDress
                                        Select Case udtStyleText.LStyle
                                            Case "Gored"
                                                If udtStyle.HemlineSweep = 2 Then
                                                    If udtStyle.NumGores = 1 Or udtStyle.NumGores = 2 Then
                                                        dpP0.X = CfHem.X + udtSetting.SeamAll
                                                        dpP0.Y = CfHem.Y
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                        dpP0.X = CfHem.X
                                                        dpP0.Y = CfHem.Y - HemAllowance
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                    End If
                                                Else
                                                    If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                        If udtStyle.TrainStyle <> 1 Then
                                                            dpP0.X = CfHem.X + udtSetting.SeamAll
                                                            dpP0.Y = CfHem.Y
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            DrawHemlineSeam(dpP0, dpP1)
                                                            dpP0.X = CfHem.X
                                                            dpP0.Y = CfHem.Y - HemAllowance
                                                            dpP1.X = CfHem.X + udtSetting.SeamAll
                                                            dpP1.Y = CfHem.Y - HemAllowance
                                                            DrawHemlineSeam(dpP0, dpP1)
                                                        End If
                                                    End If
                                                End If
                                            Case Else
                                                If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                                    If udtStyle.TrainStyle <> 1 Then
                                                        dpP0.X = CfHem.X + udtSetting.SeamAll
                                                        dpP0.Y = CfHem.Y
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                        dpP0.X = CfHem.X
                                                        dpP0.Y = CfHem.Y - HemAllowance
                                                        dpP1.X = CfHem.X + udtSetting.SeamAll
                                                        dpP1.Y = CfHem.Y - HemAllowance
                                                        DrawHemlineSeam(dpP0, dpP1)
                                                    End If
                                                End If
                                        End Select
                                    Case Else
                                        If udtStyle.HemShape <> 3 And udtStyle.HemShape <> 5 And udtStyle.HemShape <> 9 Then
                                            If udtStyle.TrainStyle <> 1 Then
                                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                                dpP0.Y = CfHem.Y
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - HemAllowance
                                                DrawHemlineSeam(dpP0, dpP1)
                                                dpP0.X = CfHem.X
                                                dpP0.Y = CfHem.Y - HemAllowance
                                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                                dpP1.Y = CfHem.Y - HemAllowance
                                                DrawHemlineSeam(dpP0, dpP1)
                                            End If
                                        End If
                                End Select
                            Else
                                dpP0.X = CfHem.X + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CfHem.X
                                dpP0.Y = CfHem.Y - udtSetting.SeamAll
                                dpP1.X = CfHem.X + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - udtSetting.SeamAll
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                End Select
        End Select

        '        if the wrap skirt has a peplum, don't draw the fold line
        '        the sidehem is on the fold line.
        '        if straight, don't draw top horizontal because coat is on fold.

        Select Case giGarmentType
            ' The facing is drawn only for a non-straight wrap: chosen by lower style on a bodice
            ' and by wrap closure on a coat dress.
            Case GarmentEnum.gtBodice
                If udtStyleText.LStyle = "Wrap" And udtStyleText.SkirtWrapShape <> "Straight" Then SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
            Case GarmentEnum.gtCoatDress 'Coat dress closure
                If udtStyle.LClosure = ClosureEnum.lcSkirt And udtStyleText.SkirtWrapShape <> "Straight" Then SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)
        End Select

        ' Layer and colour are set again at the end, so the caller's next drawing lands on the
        ' front layer whatever the facing call left set.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub

End Module
