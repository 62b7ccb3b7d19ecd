' modSkirtStyles routines of modSkirtStyles.vb that 007 also compile (linked).

Partial Module modSkirtStyles

    ''' <summary>
    ''' Both points are ByRef. CfHem is moved (X to 0, Y lowered by CfExtension) and the caller sees
    ''' that change, so calling this twice with the same variable lowers the hem twice.
    ''' </summary>
    Friend Sub SkirtFrontSeams(ByRef CfWaistPt As Point2d, ByRef CfHem As Point2d)
        Dim WbandOffset As Double
        Select Case udtStyle.LWaist
            Case 1 : WbandOffset = (udtSetting.WaistbandWidth * 2)
            Case 3 : WbandOffset = udtSetting.WaistbandWidth + 0.5
        End Select
        ' GetExtensions receives both module extension fields. The casing branch below (closures
        ' 1, 13, 14) reads FExtension after this call.
        GetExtensions(FExtension, BExtension)
        ' The hem allowance is HemWidth only for garment type 8 with no hemline treatment and a
        ' style other than "Flared". Every other case uses SeamAll. For example, type 8, treatment
        ' 0 and style "Straight" give HemWidth.
        Select Case giGarmentType
            Case 8
                If udtStyle.HemlineTreatment = 0 Then
                    If udtStyleText.LStyle = "Flared" Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If
                Else
                    HemAllowance = udtSetting.SeamAll
                End If
            Case Else
                HemAllowance = udtSetting.SeamAll
        End Select

        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)
        ' Example: CfHem.Y -24 with CfExtension 1 becomes -25, and every later hem point is
        ' measured from this lowered hem.
        CfHem.X = 0
        CfHem.Y = CfHem.Y - udtSetting.CfExtension

        ' The centre-front treatment depends on the closure. Codes 0, 3 and 4 get a fold or plain
        ' centre line, 1, 13 and 14 get an extension with casing, and 2 and 7 get a zipper seam.
        ' Other codes draw nothing here beyond the hem shift above.
        Select Case udtStyle.LClosure
            Case 0, 3, 4
                ' A gored front always gets a mirror (fold) line. A non-gored front gets one only
                ' when the centre-front drop equals the side-seam drop. Otherwise the centre front
                ' is a plain seam line without mirror data.
                If udtStyleText.LStyle = "Gored" Then
                    ' Draw the Gored CF
                    dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                    DrawCF(dpP0, CfHem) ' Mirror line gored
                    ' Last fetches the handle of the entity just drawn into glEHandle0. The
                    ' mirror-line tag is attached only if that succeeds.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

                    dpP0.X = 0 : dpP0.Y = 2
                    DrawPlaceOnFoldText(dpP0, gdRAngle)
                Else
                    ' CF to SS not Gored
                    dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                    If udtSetting.CfDrop = udtSetting.SsDrop Then
                        DrawCF(dpP0, CfHem) ' Mirror Line
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

                        dpP0.X = 0 : dpP0.Y = 2
                        DrawPlaceOnFoldText(dpP0, gdRAngle)
                    Else
                        AddLineBP(dpP0, CfHem) ' Regular line -
                    End If
                End If
                ' Seam and hem extensions are drawn only when a seam allowance is set. With
                ' SeamAll 0, only the centre line and fold text remain.
                If udtSetting.SeamAll > 0 Then
                    ' With no hemline treatment, the waist seam is drawn as a short centre-front
                    ' line of length SeamAll above the waist point. A non-gored front gets it only
                    ' when it lies on the fold.
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyleText.LStyle = "Gored" Then
                            ' waist seam
                            dpP1.X = 0 : dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            DrawCF(CfWaistPt, dpP1)
                        Else
                            ' waist seam
                            dpP1.X = CfWaistPt.X : dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                            If udtSetting.CfDrop = udtSetting.SsDrop Then DrawCF(CfWaistPt, dpP1)
                        End If
                    End If

                    ' A hemline treatment extends the centre line HemAllowance below the hem.
                    ' Garment type 1 without a treatment gets no hem extension here.
                    If udtStyle.HemlineTreatment > 0 Then

                        ''''''hem seam
                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                        DrawCF(CfHem, dpP1)
                    Else
                        If giGarmentType <> 1 Then
                            If udtStyleText.LStyle = "Gored" Then
                                'hem seam
                                dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                                DrawCF(CfHem, dpP1)
                            Else
                                'hem seam

                                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                                    ' vertical hem
                                    dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                                    dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                                    DrawCF(dpP0, dpP1)
                                    ' horizontal hem
                                    dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                                    DrawCF(dpP0, dpP1) ' horizontal hem
                                Else
                                    If udtSetting.CfDrop = udtSetting.SsDrop Then
                                        ' skirt back
                                        ' vertical hem
                                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                                        DrawCF(CfHem, dpP1)
                                    Else
                                        ' skirt back
                                        ' vertical hem
                                        dpP1.X = CfHem.X : dpP1.Y = CfHem.Y - HemAllowance
                                        DrawCF(CfHem, dpP1)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            ' Closures 1, 13 and 14 add a strip FExtension wide to the right of centre front. It
            ' has the fold line at X 0, a hemline across the strip, and an outer edge at X =
            ' FExtension from hem to waist.
            Case 1, 13, 14
                ' draw cf
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                DrawCF(dpP0, CfHem)
                ' add waistline casing
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                ' The waist edge across the strip depends on style. For "Gathered", waist type 1
                ' draws it as a centre-front line and other waist types as a plain line. Other
                ' styles with ULength 2 draw it only for HemlineSweep 2.
                Select Case udtStyleText.LStyle
                    Case "Gathered"
                        Select Case udtStyle.LWaist
                            Case 1
                                DrawCF(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1) 'FExtension line
                        End Select
                    Case Else
                        Select Case udtStyle.ULength
                            Case 2
                                If udtStyle.HemlineSweep = 2 Then AddLineBP(dpP0, dpP1)
                            Case Else
                                AddLineBP(dpP0, dpP1) 'FExtension line
                        End Select

                End Select
                ' add hemline
                dpP1.X = FExtension : dpP1.Y = CfHem.Y
                DrawHemline(CfHem, dpP1)
                ' add FExtension
                dpP0.X = FExtension : dpP0.Y = CfHem.Y
                dpP1.X = FExtension : dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
                If udtSetting.SeamAll > 0 Then
                    ' Add hem seam
                    'and waist seam
                    If udtStyle.HemlineTreatment > 0 And udtStyleText.HemlineTreatment <> "Godets" Then
                        dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.X
                        dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
                        DrawHemlineSeam(dpP0, dpP1) ' draw hem seam
                        dpP0.X = CfHem.X : dpP0.Y = -udtSetting.SeamAll
                        dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = -udtSetting.SeamAll
                        AddLineBP(dpP0, dpP1) ' draw waistline seam
                    Else
                        dpP0.X = FExtension + udtSetting.SeamAll : dpP0.Y = CfHem.X
                        dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1) ' draw hem seam
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = FExtension + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1) ' draw waistline seam
                    End If
                End If
            ' A front zipper keeps the centre front as an ordinary seam. With a seam allowance, it
            ' gets the same L-shaped hem corner, SeamAll wide and HemAllowance deep.
            Case 2, 7  ' Front zipper
                dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
                AddLineBP(dpP0, CfHem)
                If udtSetting.SeamAll > 0 Then
                    If udtStyleText.HemlineTreatment = "None" Then
                        dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    Else
                        dpP0.X = CfHem.X + udtSetting.SeamAll : dpP0.Y = CfHem.Y
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = CfHem.X : dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = CfHem.X + udtSetting.SeamAll : dpP1.Y = CfHem.Y - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
        End Select
        ' The front seam layer and colour are selected again on exit, so the caller continues
        ' drawing on them.
        gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
        gActiveCAD.SetColor(-1, colLFront)

    End Sub

    ''' <summary>
    ''' The back draft mirrors SkirtFrontSeams but sits on the left: CbHem.X becomes -gdBodyWidth.
    ''' BExtension is forced to 0, so the back never gets an extension whatever value was stored
    ''' before.
    ''' </summary>
    Friend Sub SkirtBackSeams(ByRef CbWaistPt As Point2d, ByRef CbHem As Point2d)
        BExtension = 0
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)
        CbHem.X = -gdBodyWidth
        ' CbHem is ByRef, so, as on the front, lowering it by CbExtension changes the caller's
        ' point and accumulates on repeated calls.
        CbHem.Y = CbHem.Y - udtSetting.CbExtension
        ' Same hem-allowance rule as the front. Garment type 8 without a treatment uses HemWidth
        ' unless the style is "Flared", and everything else uses SeamAll.
        Select Case giGarmentType
            Case 8
                If udtStyle.HemlineTreatment = 0 Then
                    If udtStyleText.LStyle = "Flared" Then
                        HemAllowance = udtSetting.SeamAll
                    Else
                        HemAllowance = udtSetting.HemWidth
                    End If
                Else
                    HemAllowance = udtSetting.SeamAll
                End If
            Case Else
                HemAllowance = udtSetting.SeamAll
        End Select
        ' Closure 3 is handled alone below as a back opening. Every other listed closure keeps a
        ' fold or plain centre back, and unlisted codes draw no centre-back line.
        Select Case udtStyle.LClosure
            Case 0, 1, 2, 4, 7, 9, 10, 13, 14
                ' A gored back always gets a mirror line. A non-gored back gets one only when the
                ' centre-back drop equals the side-seam drop, and otherwise it is a plain seam
                ' line.
                If udtStyleText.LStyle = "Gored" Then
                    ' draw back if Gored
                    DrawCB(CbWaistPt, CbHem)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        ' Back Center Seam
                        AddLineBP(CbWaistPt, CbHem)
                    Else
                        DrawCB(CbWaistPt, CbHem)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                    End If
                End If
                If udtSetting.SeamAll > 0 Then
                    If udtStyleText.LStyle = "Gored" Then
                        'waist seam
                        dpP1.X = CbHem.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawCB(CbWaistPt, dpP1)
                    Else
                        If udtSetting.CbDrop = udtSetting.SsDrop Then
                            'waist seam
                            dpP1.X = CbHem.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                            DrawCB(CbWaistPt, dpP1)
                        End If
                    End If
                    If udtStyleText.LStyle = "Gored" Then
                        '' waist seam
                        dpP1.X = CbWaistPt.X : dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
                        DrawCB(CbWaistPt, dpP1) '
                        ' hem seam
                        If udtStyle.HemlineTreatment > 0 Then
                            dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawCB(CbHem, dpP1)
                        Else
                            dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawCB(CbHem, dpP1)
                        End If
                    Else
                        If udtStyle.HemlineTreatment > 0 Then
                            ' hem seam
                            dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                            DrawCB(CbHem, dpP1)
                        Else
                            ' With no treatment and a centre-back seam, the hem corner extends to
                            ' the left (X minus SeamAll) because the back piece lies on negative
                            ' X. For example, with CbWaistPt.X -10, SeamAll 0.5 and HemAllowance
                            ' 2, the vertical line is at X -10.5 and runs down 2 below the hem.
                            If udtSetting.CbDrop <> udtSetting.SsDrop Then
                                ' back Center seam
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                DrawCB(dpP0, dpP1) ' vertical hem
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                                DrawCB(dpP0, dpP1) ' horizontal hem
                            Else
                                ' back
                                ' hem seam  '''''
                                dpP1.X = CbWaistPt.X : dpP1.Y = CbHem.Y - HemAllowance
                                DrawCB(CbHem, dpP1)
                            End If
                        End If
                    End If
                End If
            ' Closure 3 always draws the centre back as a plain line. A gored back with
            ' HemlineSweep 2 stops it at CfHem's Y instead of CbHem's.
            Case 3
                If udtStyleText.LStyle = "Gored" Then
                    If udtStyle.HemlineSweep = 2 Then
                        dpP1.X = CbWaistPt.X : dpP1.Y = CfHem.Y
                        AddLineBP(CbWaistPt, dpP1)
                    Else
                        AddLineBP(CbWaistPt, CbHem)
                    End If
                Else
                    AddLineBP(CbWaistPt, CbHem)
                End If
                If udtSetting.SeamAll > 0 Then
                    ' Garment type 1 gets no centre-back seam allowances for closure 3. A gored
                    ' back without HemlineSweep 2 gets none either when there is no treatment.
                    If giGarmentType <> 1 Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            If udtStyleText.LStyle = "Gored" Then
                                If udtStyle.HemlineSweep = 2 Then
                                    dpP0.X = CbWaistPt.X : dpP0.Y = CbHem.Y - HemAllowance
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                                    dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                            Else
                                dpP0.X = CbWaistPt.X : dpP0.Y = CbHem.Y - HemAllowance
                                dpP1.X = CbWaistPt.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                                dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                                dpP1.X = dpP0.X : dpP1.Y = CbHem.Y - HemAllowance
                                DrawHemlineSeam(dpP0, dpP1)
                            End If
                        Else
                            ' With a hemline treatment, a single hem-seam line is drawn from
                            ' SeamAll left of the centre back at hem level down to HemAllowance
                            ' below the hem.
                            dpP0.X = CbWaistPt.X - udtSetting.SeamAll : dpP0.Y = CbHem.Y
                            dpP1.X = CbHem.X - udtSetting.SeamAll : dpP1.Y = CbHem.Y - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                    End If
                End If
        End Select
        ' The back seam layer and colour are selected again on exit, matching the front routine.
        gActiveCAD.SetLayer(-1, SkirtBackSeamAllLayer)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub

    ''' <summary>
    ''' Any exception is reported through GeneralError under this method's name, so a failed draft
    ''' leaves whatever was drawn before the error.
    ''' </summary>
    Friend Sub HandkerchiefSkirt()
        ' a = the radius of the circle that you want to work with. It can be any length you want, 2" 3" 5" etc.
        Try
            gActiveCAD.SetLayer(-1, SkirtFrontSeamAllLayer)
            gActiveCAD.SetColor(-1, colLFront)
            Dim A As Double, Cir As Double, FinLength As Double
            Select Case udtStyle.ULength
                ' For ULength 1, the circumference is twice the sum of the stored front and back
                ' lengths, and A is that circumference over 2π, doubled. For example, lengths 7
                ' and 8 give Cir 30 and A ≈ 9.55.
                Case 1 : Cir = (gdFStWaistLen + gdBStWaistLen) * 2
                    A = (Cir / (Math.PI * 2)) * 2
                    FinLength = udtSetting.FinLength
                ' ULength 2 uses the front and back waist lengths the same way. It also adds
                ' RaiseWaist to the finished length, so the piece grows by that raise.
                Case 2 : A = (((gdFWaistLength + gdBWaistLength) * 2) / (Math.PI * 2)) * 2
                    FinLength = udtSetting.FinLength + udtSetting.RaiseWaist
                Case Else
                    ' For other lengths, A is the waist (LWaist 2) or hip circumference plus ease,
                    ' over 2π. Both global waist lengths are overwritten with a quarter of that
                    ' total. For example, waist 28 with ease 1 gives A ≈ 4.62 and quarters of
                    ' 7.25.
                    Select Case udtStyle.LWaist
                        Case 2
                            A = (udtMeas.WaistCir + udtSetting.WaistEase) / (Math.PI * 2)
                            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                            gdBWaistLength = gdFWaistLength
                        Case Else
                            A = (udtMeas.HipCir + udtSetting.HipEase) / (Math.PI * 2)
                            gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
                            gdBWaistLength = gdFWaistLength
                    End Select
                    FinLength = udtSetting.FinLength
            End Select

            ' Closure 1 adds a strip FExtension wide above the X axis, from A to A + FinLength,
            ' with the fold line on the axis. This routine does not set FExtension, so the strip
            ' uses whatever value is currently stored in the module field.
            Select Case udtStyle.LClosure
                Case 1
                    ' draw front CF
                    dpP0.X = A : dpP0.Y = 0
                    dpP1.X = A + FinLength : dpP1.Y = 0
                    DrawCF(dpP0, dpP1)
                    'outside line
                    dpP0.X = A : dpP0.Y = FExtension
                    dpP1.X = A + FinLength : dpP1.Y = FExtension
                    AddLineBP(dpP0, dpP1)
                    'right line
                    dpP0.X = A : dpP0.Y = FExtension
                    dpP1.X = A : dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    ' left line
                    dpP0.X = A + FinLength : dpP0.Y = FExtension
                    dpP1.X = A + FinLength : dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                Case Else
                    ' add closure
                    dpP0.X = A : dpP0.Y = 0
                    dpP1.X = A + FinLength : dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
            End Select

            ' add full circle to bottom right
            dpP0.X = 0 : dpP0.Y = 0
            dpP1.X = 0 : dpP1.Y = -A 'waistLine length
            dpP2.X = A : dpP2.Y = 0
            LinePt(dpP0, dpP1, A, DEG2RAD(45), P0)
            AddArcBP(dpP1, P0, dpP2)
            If udtStyleText.LStyle = "Yoked" Then
                ' LegLength is reused here as the arc's length, so the filled rectangle marking
                ' for a yoke lands at the arc's midpoint.
                LegLength = LENGTHOFARC(dpP1, P0, dpP2)
                LocatePtArc(dpP1, P0, dpP2, LegLength / 2, dpP0)
                FilledRectangleMarking(dpP0)
            End If

            ' The three remaining edges close a square of side A + FinLength whose inner corner is
            ' cut by the waist arc. For example, A 4.62 and FinLength 20 give an outer corner at
            ' (24.62,-24.62).
            dpP0.X = 0 : dpP0.Y = -A
            dpP1.X = 0 : dpP1.Y = -(A + FinLength)
            AddLineBP(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            ' Only the left edge line is tagged with a copy count of 3, and only when its handle
            ' could be fetched.
            If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)

            dpP0.X = 0 : dpP0.Y = -(A + FinLength)
            dpP1.X = A + FinLength : dpP1.Y = -(A + FinLength)
            AddLineBP(dpP0, dpP1)

            dpP0.X = A + FinLength : dpP0.Y = -(A + FinLength)
            dpP1.X = A + FinLength : dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then AddSeams(SkirtFrontSeamAllLayer, colLFront)

            ' draw text for pattern pieces on correct layer at end
            dpP0.X = A : dpP0.Y = -A
            gsPieceName = "Handkerchief Skirt"
            DrawStyleText(dpP0, SkirtFrontSeamAllLayer)

            ' SeparatePieces gets the front seam layer and a (5,0) offset after all lines and
            ' seams are drawn, so everything on that layer is included.
            dpP0.X = 5 : dpP0.Y = 0
            SeparatePieces(SkirtFrontSeamAllLayer, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
