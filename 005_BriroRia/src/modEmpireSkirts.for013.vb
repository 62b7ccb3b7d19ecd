' modEmpireSkirts routines of modEmpireSkirts.vb that 013 also compile (linked).
Option Strict Off
Option Explicit On

Partial Module modEmpireSkirts

    'EMPIRE WRAP SKIRT FRONT SEAM DARTS
    'AND FRONT OPENING
    Friend Sub EmpireFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d, ByVal LayerNum As Long, ByVal LayerColor As System.Drawing.Color)
        ' dToLine is a quarter inch for buttons narrower than 0.75 and half an inch otherwise. The
        ' two tests below set it for widths on either side of 0.75.
        Dim dToLine As Double

        ' Draws the centre-front edge, closure and hem seam marks of the empire skirt on the given
        ' layer. CfWaistPt is ByRef and gets rewritten here (Y from GetEmpireFinLength, X set to
        ' 0), so the caller sees the new waist point.
        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' LClosure is re-derived from UClosure on every call: codes 11 and 12 become 4, and any
        ' other code is copied. The Case Else branch below selects on this value.
        Select Case udtStyle.UClosure
            Case 11, 12
                udtStyle.LClosure = 4 'Add lines for petal closure
            Case Else
                udtStyle.LClosure = udtStyle.UClosure
        End Select

        'Test for button radius
        If udtSetting.ButtonWidth < 0.75 Then
            dToLine = 1 / 4
        End If

        If udtSetting.ButtonWidth >= 0.75 Then
            dToLine = 1 / 2
        End If

        GetExtensions(FExtension, BExtension)

        'get empire front wrap length
        GetEmpireFinLength(CfWaistPt.Y, BackFinLength)
        'this measurement will be auto calculated according to bust and waist measurements
        CfWaistPt.X = 0
        dPleatWidth = udtSetting.PleatWidth

        'Calculate the hem allowance
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyle.LStyle = 6 Then
            HemAllowance = udtSetting.SeamAll
        Else
            Select Case udtStyle.HemShape
                Case 1
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll 'flounces
                    Else
                        Select Case udtStyle.LStyle
                            Case 20
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
        End If

        ' A cut-on train overrides whichever allowance was chosen above.
        If udtStyleText.TrainStyle = "Cut On" Then
            HemAllowance = udtSetting.SeamAll
        End If

        ' LStyle 18 builds a wrap front with an extension past centre front; every other style
        ' falls to the closure-based branch.
        Select Case udtStyle.LStyle
            Case 18
                ' The base is BustPoint - 1 plus half the button width plus dToLine. Shape 6
                ' doubles the button part, and shape 1 doubles it and adds 2. For BustPoint 4 and
                ' ButtonWidth 0.5 (dToLine 0.25), shapes 2 to 5 give 3.5, shape 6 gives 4 and
                ' shape 1 gives 6. Other codes keep the value from GetExtensions.
                Select Case udtStyle.SkirtWrapShape
                    Case 1
                        FExtension = udtMeas.BustPoint - 1 + ((udtSetting.ButtonWidth / 2) + dToLine) * 2 + 2
                    Case 2, 3, 4, 5
                        FExtension = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2) + dToLine
                    Case 6
                        FExtension = udtMeas.BustPoint - 1 + ((udtSetting.ButtonWidth / 2) + dToLine) * 2
                End Select

                BExtension = 0
                ' The hemline extension always uses the undoubled amount (3.5 in that example),
                ' and the back gets no extension.
                gdFHemlineExt = udtMeas.BustPoint - 1 + (udtSetting.ButtonWidth / 2) + dToLine
                gdBHemlineExt = 0

                'draw front cf
                dpP0.X = CfHem.X
                dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension
                dpP1.Y = CfWaistPt.Y

                AddLineBP(dpP0, dpP1)
                ' A petal wrap has no centre-front line.
                If udtStyleText.SkirtWrapShape <> "Petal" Then
                    dpP0.X = CfHem.X
                    dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem)
                End If

                ' This selects on the text form of the wrap shape. Each case closes the edge
                ' between the waist corner at FExtension and the hem, and an unmatched text draws
                ' no edge.
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        Select Case udtStyle.HemShape
                            ' Hem shapes 3 and 5 get a plain line; the others use DrawHemline.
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
                    Case "Diagonal"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = 0
                        dpP1.Y = CfHem.Y
                        AddLineBP(dpP0, dpP1)
                    ' The edge runs straight down to 3 above the hem, then curves through a point
                    ' 2.75 above the hem to the hem at X = 0.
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
                        AddArcBP(dpP0, dpP1, dpP2)
                    ' The arc starts at the waist corner with a guide point a quarter inch lower
                    ' and ends at the centre-front hem.
                    Case "Curved"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 1 / 4
                        dpP2.X = 0
                        dpP2.Y = CfHem.Y
                        AddArcBP(dpP0, dpP1, dpP2)
                    Case "Petal"
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y - 1 / 4
                        ' The petal arc ends at FSideHem instead of the centre front.
                        AddArcBP(dpP0, dpP1, FSideHem)
                    Case "Scalloped"
                        'shape to waistline edge
                        LegLength = LINELENGTH(CfWaistPt, CfHem)
                        Dim dToScallop As Double
                        dToScallop = LegLength / 10
                        dpP0.X = FExtension
                        dpP0.Y = CfWaistPt.Y
                        For i As Integer = 1 To 10
                            dpP1.X = FExtension + 1 / 2
                            dpP1.Y = dpP0.Y - (dToScallop / 2)
                            dpP2.X = FExtension
                            dpP2.Y = dpP0.Y - dToScallop
                            AddArcBP(dpP0, dpP1, dpP2)
                            dpP0.Y = dpP0.Y - dToScallop
                        Next i
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        AddLineBP(CfHem, dpP0)
                End Select

                'hemline
                If udtStyleText.HemShape = "Straight" Then
                    ' Only a straight hem and a straight wrap with no treatment and a positive
                    ' SeamAll get this seam. It is a vertical line SeamAll past the extension and
                    ' a line HemAllowance below the hem back to centre front.
                    If udtStyle.HemlineTreatment = 0 Then
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                'Add the hem seam line along front wrap edge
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

                'marking for front facings
                If udtStyleText.SkirtWrapShape <> "Straight" Then

                    ' Every wrap shape except "Straight" gets facing markings.
                    SkirtFrontFacing(CfWaistPt, CfHem, FSideHem, FExtension)

                End If

            Case Else
                'For other styles
                Select Case udtStyle.LClosure
                    Case 0, 5      'Open with box pleat
                        'Add the pleat line only if a pleat
                        If udtStyle.CFBoxPleat Then
                            ' The pleat is outlined by a vertical line at dPleatWidth and a waist
                            ' line to it. Its hem line ends CfExtension below the hem.
                            dpP0.X = dPleatWidth
                            dpP0.Y = CfWaistPt.Y
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfHem.Y
                            AddLineBP(dpP0, dpP1)
                            'Draw the pleat width
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfWaistPt.Y
                            AddLineBP(CfWaistPt, dpP1)
                            dpP1.X = dPleatWidth
                            dpP1.Y = CfHem.Y - udtSetting.CfExtension
                            'back of pleat
                            'Is there a train extension?
                            If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                AddLineBP(CfHem, dpP1)
                            Else
                                DrawHemline(CfHem, dpP1)
                            End If
                        End If

                        'center front
                        DrawCF(CfWaistPt, CfHem)
                        ' Without a pleat, the centre-front line just drawn is tagged with mirror
                        ' XData. The tag is set only when gActiveCAD.Last returns True for
                        ' glEHandle0.
                        If udtStyle.CFBoxPleat = False Then
                            'Add xdata to mirror centre lines
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal Then SetMirrorLineXData(glEHandle0)
                        End If
                        dpP0.X = CfWaistPt.X
                        dpP0.Y = CfHem.Y + 2
                        ' The fold text goes on centre front, 2 above the hem.
                        DrawPlaceOnFoldText(dpP0, gdRAngle)

                        'add the lower seam allowance(s)
                        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
                            dpP1.X = 0
                            dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            DrawHemlineSeam(CfWaistPt, dpP1)
                            dpP1.X = 0
                            dpP1.Y = CfHem.Y - udtSetting.SeamAll
                            DrawHemlineSeam(CfHem, dpP1)
                        Else
                            If udtSetting.SeamAll > 0 Then
                                If udtStyle.CFBoxPleat = False Then
                                    dpP1.X = 0
                                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                                    DrawHemlineSeam(CfWaistPt, dpP1)
                                End If

                                If udtStyle.CFBoxPleat Then
                                    ' With a pleat and no hemline treatment, the hem seam box sits
                                    ' SeamAll past the pleat and CfExtension plus HemAllowance
                                    ' below the hem. For example, a hem Y of 0, CfExtension 1 and
                                    ' HemAllowance 1.5 give -2.5.
                                    If udtStyleText.HemlineTreatment = "None" Then
                                        'Add the hem seam
                                        dpP0.X = dPleatWidth + udtSetting.SeamAll
                                        dpP0.Y = CfHem.Y
                                        dpP1.X = dPleatWidth + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - udtSetting.CfExtension - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                        dpP0.X = CfHem.X
                                        dpP0.Y = CfHem.Y - udtSetting.CfExtension - HemAllowance
                                        dpP1.X = dPleatWidth + udtSetting.SeamAll
                                        dpP1.Y = CfHem.Y - udtSetting.CfExtension - HemAllowance
                                        DrawHemlineSeam(dpP0, dpP1)
                                    End If
                                Else
                                    ' With a non-godet treatment the seam ends at CfHem.Y -
                                    ' CfExtension + SeamAll; otherwise it ends HemAllowance below
                                    ' the hem.
                                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                                        dpP1.X = 0
                                        dpP1.Y = CfHem.Y - udtSetting.CfExtension + udtSetting.SeamAll
                                        DrawHemlineSeam(CfHem, dpP1)
                                    Else
                                        dpP1.X = 0
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        DrawHemlineSeam(CfHem, dpP1)
                                    End If
                                End If
                            End If
                        End If
                    ' These closures draw the centre front plus a rectangle out to FExtension.
                    Case 1, 2, 7, 8, 13, 14 'no seam allowance
                        DrawCF(CfWaistPt, CfHem)
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(CfWaistPt, dpP1)
                        dpP1.X = FExtension
                        dpP1.Y = CfHem.Y
                        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
                            AddLineBP(CfHem, dpP1)
                        Else
                            DrawHemlineSeam(CfHem, dpP1)
                        End If
                        dpP0.X = FExtension
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)
                        'add the seam all to front finline
                        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
                            Exit Select
                        End If

                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    ' The seam box uses FExtension even though only the plain centre-front line is
                    ' drawn.
                    Case 3  'separate side zips
                        AddLineBP(CfWaistPt, CfHem)
                        'Draw the lower seam allowance(s)

                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = FExtension + udtSetting.SeamAll
                            dpP0.Y = CfHem.Y
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfHem.Y - HemAllowance
                            dpP1.X = FExtension + udtSetting.SeamAll
                            dpP1.Y = CfHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select

        End Select


    End Sub

    'EMPIRE WRAP SKIRT BACK
    'AND BACK OPENING
    Friend Sub EmpireBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d, ByVal LayerNum As Long, ByVal LayerColor As System.Drawing.Color)

        ' The back mirrors the front about X = -gdBodyWidth, so pleats and extensions grow toward
        ' more negative X. CbWaistPt is rewritten like the front waist point.
        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetExtensions(FExtension, BExtension)
        'this measurement will be auto calculated according to bust and waist measurements
        GetEmpireFinLength(FrontFinLength, CbWaistPt.Y)
        CbWaistPt.X = -gdBodyWidth

        dPleatWidth = udtSetting.PleatWidth

        'Calculate the hem allowance
        If giGarmentType = 3 And udtStyle.ULength = 3 And udtStyleText.LStyle = "Yoked" Then
            HemAllowance = udtSetting.SeamAll
        Else
            Select Case udtStyle.HemShape
                Case 1
                    If udtStyle.HemlineTreatment > 0 Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        Select Case udtStyle.LStyle
                            Case 20
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                    End If
                Case Else
                    HemAllowance = udtSetting.SeamAll
            End Select
        End If

        ' For a cut-on train, only the waist edge is drawn, down to three quarters of an inch
        ' below gdpMidFSideWaist.Y, and the routine returns without any closure lines.
        If udtStyleText.TrainStyle = "Cut On" Then
            'draw the waist edge
            dpP0.X = -gdBodyWidth
            dpP0.Y = CbWaistPt.Y
            dpP1.X = -gdBodyWidth
            dpP1.Y = gdpMidFSideWaist.Y - 3 / 4
            AddLineBP(dpP0, dpP1)
            Exit Sub
        End If

        Select Case udtStyle.BClosure
            Case 0  'Open with box pleat
                'Add the pleat line only if a pleat
                If udtStyle.CbBoxPleat Then
                    ' The pleat mirrors the front pleat, dPleatWidth past centre back toward
                    ' negative X.
                    dpP0.X = -(gdBodyWidth + dPleatWidth)
                    dpP0.Y = CbWaistPt.Y
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbHem.Y
                    AddLineBP(dpP0, dpP1)
                    'Draw the pleat width
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbWaistPt.Y
                    AddLineBP(CbWaistPt, dpP1)
                    dpP1.X = -(gdBodyWidth + dPleatWidth)
                    dpP1.Y = CbHem.Y - udtSetting.CbExtension
                    'back of pleat
                    'Is there a train extension?
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        AddLineBP(CbHem, dpP1)
                    Else
                        DrawHemlineSeam(CbHem, dpP1)
                    End If
                End If
                'center back
                DrawCB(CbWaistPt, CbHem)
                ' As on the front, the unpleated centre-back line is tagged for mirroring only
                ' when Last succeeds.
                If udtStyle.CbBoxPleat = False Then
                    'Add xdata to mirror centre lines
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)
                End If
                'Draw the upper seam allowance(s)
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.CbBoxPleat = False Then
                        dpP1.X = CbHem.X
                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawHemlineSeam(CbWaistPt, dpP1)
                    End If

                    If udtStyle.CbBoxPleat Then
                        ' The box for a pleated hem sits SeamAll past the pleat and CbExtension
                        ' plus HemAllowance below the hem.
                        If udtStyleText.HemlineTreatment = "None" Then
                            'Add the hem seam
                            dpP0.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP0.Y = CbHem.Y
                            dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = CbHem.X
                            dpP0.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            dpP1.X = -(gdBodyWidth + dPleatWidth + udtSetting.SeamAll)
                            dpP1.Y = CbHem.Y - udtSetting.CbExtension - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    Else
                        'Draw a seam allowance line along the waist edge
                        dpP1.X = CbWaistPt.X
                        dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawHemlineSeam(CbWaistPt, dpP1)
                        If udtStyle.HemlineTreatment > 0 Then
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = -udtSetting.SeamAll
                            DrawHemlineSeam(dpP0, dpP1)
                        Else
                            ' With no hemline treatment, the hem seam drops HemAllowance from the
                            ' hem at centre back.
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbHem.Y
                            dpP1.X = CbWaistPt.X
                            dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If

            ' The seam box lies SeamAll past centre back: with CbWaistPt.X at -30 and SeamAll
            ' 0.625, it sits at X -30.625.
            Case 1, 2 'No seam allowance
                AddLineBP(CbWaistPt, CbHem)
                'Draw the lower seam allowance(s)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbWaistPt.X - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            ' Zip closures draw the centre back plus an extension rectangle BExtension wide. Its
            ' seam box lies at -(gdBodyWidth + BExtension + SeamAll), which is -31.5 for 30, 1 and
            ' 0.5.
            Case 3, 4   'separate zips
                DrawCB(CbWaistPt, CbHem)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = CbHem.Y
                AddLineBP(dpP0, dpP1)
                DrawHemlineSeam(CbHem, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbWaistPt.Y
                'For M8526 (hidden line)
                AddLineBP(dpP0, CbWaistPt)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = CbHem.Y
                'Draw the lower seam allowance(s)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbWaistPt.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

        End Select

    End Sub

End Module
