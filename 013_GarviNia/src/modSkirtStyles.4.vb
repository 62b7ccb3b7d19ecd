' Draws skirt pattern pieces into layer 108 of the active CAD drawing: one quarter-circle skirt
' built from three-point arcs, and two knife-pleated rectangles, one whose fold lines slant in
' near the waist and one whose fold lines run straight. Each drawing routine reads the shared
' measurement, setting and style records and giGarmentType, works out its sizes, and then draws
' through modFunctionCalls and modMarkings. The module-level scratch points dpP0 and dpP1 are
' overwritten between calls, so each pair must be set just before the call that reads it.
' QuarterCircleSkirt depends on GetCircleSkirtRadius for its radius, length and closure codes.
' Each routine sets layer and colour first, then draws geometry, then adds the label and seams,
' and in some cases separates the piece.
Option Explicit On

Imports CADEngineCameo.NET
Imports GarviNia.modLayerConstants
Imports GarviNia.modLIBGlobals
Imports GarviNia.modConvertXData
Partial Module modSkirtStyles

#Region "===========================Knife Pleated Skirt==============================="

#End Region

#Region "=============================quarter circle skirt============================="
    '=========================================================================================================
    Friend Sub QuarterCircleSkirt()
        ' Draws one quarter-circle skirt piece. The waist and hem arcs are refined in stages from
        ' a semicircle centred at (0, FrontFinlength), and the closure extensions, label, seams
        ' and any separation are added afterwards.
        Dim ArcMid As modStructures.Point2d
        ' iClosure and iBClosure start at 0 and keep that value whenever GetCircleSkirtRadius
        ' takes a branch that does not assign them. For example, garment 20 never sets iBClosure,
        ' so its back falls to the plain centre-back line.
        Dim iClosure As Integer
        Dim iBClosure As Integer
        ' Layer and colour are set before any geometry so that every entity added below lands on
        ' layer 108, the layer that AddSeams and SeparatePieces later address.
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        Dim CRadius As Double
        Dim dWaistCir As Double
        ' Declared Integer and passed ByRef, so every length GetCircleSkirtRadius assigns is
        ' rounded to a whole unit. Under the default round-half-to-even conversion, 24.5 becomes
        ' 24.
        Dim FrontFinlength As Integer

        ' Fills the front and back extension widths that the closure branches below use to offset
        ' their boxes.
        Call GetExtensions(FExtension, BExtension)
        Call GetCircleSkirtRadius(CRadius, dWaistCir, FrontFinlength, iClosure, iBClosure)

        ' GetCircleSkirtRadius returns the radius of a full circle whose circumference equals the
        ' waist. Four times that radius gives a circle four waists round, so a quarter of it
        ' matches the waist. For example, a waist of 62.8 gives a radius of 10, which becomes 40,
        ' and 2π×40/4 ≈ 62.8.
        CRadius = CRadius * 4

        ' Back and front waist points sit CRadius left and right of the centre (0,
        ' FrontFinlength), and dpP1 sits straight below it, so the three points describe the
        ' starting semicircle.
        CbWaistPt.X = -CRadius
        CbWaistPt.Y = FrontFinlength

        CfWaistPt.X = CRadius
        CfWaistPt.Y = FrontFinlength

        dpP1.X = 0
        dpP1.Y = FrontFinlength - CRadius

        Dim ArcLen As Double = modCalc.LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        ' If the length comes back NaN for these points, the radius is reduced by 0.01 and the
        ' lower point moved to match, then the arc is measured once more. There is no further
        ' retry.
        If Double.IsNaN(ArcLen) Then
            CRadius = CRadius - 0.01
            dpP1.X = 0
            dpP1.Y = FrontFinlength - CRadius
            ArcLen = modCalc.LENGTHOFARC(CbWaistPt, dpP1, CfWaistPt)
        End If
        ' ArcMid is set nowhere else, so LocatePtArc supplies it: a point a quarter of the arc
        ' length along the arc. CbWaistPt is then passed as the last argument to LocateMidArc, so
        ' the back waist point can be replaced before the next measurement.
        modFunctionCalls.LocatePtArc(CfWaistPt, dpP1, CbWaistPt, ArcLen / 4.0, ArcMid)
        modCalc.LocateMidArc(CbWaistPt, dpP1, CfWaistPt, CbWaistPt)

        ' The hem points are computed only after the waist refinement because they read CfWaistPt
        ' and CbWaistPt. The front hem lies FrontFinlength further out along the horizontal front
        ' line, and the back hem lies FrontFinlength straight below the back waist point.
        CfHem.X = CfWaistPt.X + FrontFinlength
        CfHem.Y = FrontFinlength

        CbHem.X = CbWaistPt.X
        CbHem.Y = CbWaistPt.Y - FrontFinlength

        ' The second pass repeats the measure, quarter-point and midpoint steps on the arc through
        ' ArcMid. The quarter point lands in dpP0, which becomes the middle point of the drawn
        ' waist arc.
        ArcLen = modCalc.LENGTHOFARC(CbWaistPt, ArcMid, CfWaistPt)
        modFunctionCalls.LocatePtArc(CfWaistPt, ArcMid, CbWaistPt, ArcLen / 4.0, dpP0)
        modCalc.LocateMidArc(CbWaistPt, ArcMid, CfWaistPt, CbWaistPt)

        ' dpP1 is seeded 0.25 to the right of the back hem only as a provisional middle point.
        ' LocatePtArc then overwrites it, and LocateMidArc receives CbHem, before the hem arc is
        ' drawn.
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        ArcLen = modCalc.LENGTHOFARC(CbHem, dpP1, CfHem)
        modFunctionCalls.LocatePtArc(CfHem, dpP1, CbHem, ArcLen / 4.0, dpP1)
        modCalc.LocateMidArc(CbHem, dpP1, CfHem, CbHem)

        ' Both arcs are added only after all refinement, each running from the back point through
        ' its located middle point to the front point.
        Call modFunctionCalls.AddArcBP(CbWaistPt, dpP0, CfWaistPt)
        Call modFunctionCalls.AddArcBP(CbHem, dpP1, CfHem)

        'draw the CB zipper marking

        Select Case iBClosure
            ' Back closure 3 adds an extension box. P0 and P1 are first placed BExtension in from
            ' the waist and hem ends along the centre-back line, then turned by opposite angles
            ' because the two directions are reversed, so both land on the same side. Three lines
            ' then close the box.
            Case 3
                Call modMarkings.DrawCB(CbWaistPt, CbHem)
                Call modCalc.Locate(CbWaistPt, CbHem, BExtension, P0)
                Call modCalc.LinePt(CbWaistPt, P0, BExtension, -gdRAngle, P0)
                Call modCalc.Locate(CbHem, CbWaistPt, BExtension, P1)
                Call modCalc.LinePt(CbHem, P1, BExtension, gdRAngle, P1)
                Call modFunctionCalls.AddLineBP(P0, P1)
                Call modFunctionCalls.AddLineBP(CbWaistPt, P0)
                Call modFunctionCalls.AddLineBP(CbHem, P1)
            Case Else
                Call modFunctionCalls.AddLineBP(CbWaistPt, CbHem)
        End Select

        'draw the CF marking
        Select Case iClosure
            ' Front closures 1, 2, 7 and 13 copy the front line FExtension higher and join it to
            ' the waist and hem points. Because the front line runs horizontally at y =
            ' FrontFinlength, a pure Y shift offsets it squarely.
            Case 1, 2, 7, 13
                Call modMarkings.DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                Call modFunctionCalls.AddLineBP(CfWaistPt, dpP0)

                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension
                Call modFunctionCalls.AddLineBP(CfHem, dpP1)

            ' Closure 8 makes the box 1 unit deeper and draws a second centre-front marking at the
            ' plain FExtension offset inside it. With FExtension 2, the box edge sits 3 above the
            ' front line and the inner marking sits at 2.
            Case 8
                Call modMarkings.DrawCF(CfWaistPt, CfHem)

                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension + 1
                Call modFunctionCalls.AddLineBP(CfWaistPt, dpP0)

                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension + 1
                Call modFunctionCalls.AddLineBP(CfHem, dpP1)

                dpP0.X = CfWaistPt.X
                dpP0.Y = CfWaistPt.Y + FExtension
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y + FExtension

                Call modMarkings.DrawCF(dpP0, dpP1)

            Case Else
                ' With no listed front closure, LWaist 15 draws a hip-level front marking with its
                ' own box. Any other value closes the piece with one straight front line.
                Select Case udtStyle.LWaist
                    Case 15
                        'draw the Hip cf marking
                        Dim HipFront As Double
                        ' HipFront is HipDepth minus the radius, so CRadius + (CRadius + HipFront)
                        ' reduces to CRadius + HipDepth, placing the hip mark HipDepth beyond the
                        ' front waist. With CRadius 40 and HipDepth 20, HipFront is -20 and the
                        ' hip X is 60.
                        HipFront = udtSetting.HipDepth - CRadius

                        dpP0.X = CRadius + (CRadius + HipFront)
                        dpP0.Y = FrontFinlength

                        ' The hip-to-hem part is a plain line. The waist-to-hip part, drawn next,
                        ' is the centre-front marking with a filled rectangle at the hip.
                        dpP1.X = CRadius + FrontFinlength
                        dpP1.Y = FrontFinlength
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                        dpP0.X = CRadius + (CRadius + HipFront)
                        dpP0.Y = FrontFinlength

                        dpP1.X = CRadius
                        dpP1.Y = FrontFinlength
                        Call modMarkings.DrawCF(dpP0, dpP1)
                        Call modMarkings.FilledRectangleMarking(dpP0)

                        ' This box covers only waist to hip, with its outer edge FExtension + 1
                        ' above the front line and connectors at the waist and at the hip.
                        dpP0.X = CRadius
                        dpP0.Y = FrontFinlength + FExtension + 1

                        dpP1.X = CRadius + (CRadius + HipFront)
                        dpP1.Y = FrontFinlength + FExtension + 1
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                        dpP0.X = CRadius
                        dpP0.Y = FrontFinlength

                        dpP1.X = CRadius
                        dpP1.Y = FrontFinlength + FExtension + 1
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                        dpP0.X = CRadius + (CRadius + HipFront)
                        dpP0.Y = FrontFinlength + FExtension + 1

                        dpP1.X = CRadius + (CRadius + HipFront)
                        dpP1.Y = FrontFinlength

                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

                    Case Else
                        Call modFunctionCalls.AddLineBP(CfWaistPt, CfHem)
                End Select
        End Select

        ' The label sits 3 right of and 3 below the front waist point, with the piece name placed
        ' in the shared gsPieceName first.
        dpP0.X = CfWaistPt.X + 3
        dpP0.Y = CfWaistPt.Y - 3
        gsPieceName = "Skirt Front/Back"
        Call modText.DrawStyleText(dpP0, 108)

        ' Seam allowance is added only for a positive SeamAll. Zero or a negative value leaves the
        ' piece without seams.
        If udtSetting.SeamAll > 0 Then

            Call modMarkings.AddSeams(108, colLFront, True)

        End If

        ' Offsets scale with the radius and length. With CRadius 40 and FrontFinlength 24, garment
        ' 16 moves by (-80, -48) and the Anarkali style of garment 20 by (-80, -36). A Yoked
        ' LStyle separates again below, so a yoked garment-16 piece passes through SeparatePieces
        ' twice.
        Select Case giGarmentType
            Case 16
                dpP0.X = -(CRadius * 2)
                dpP0.Y = -(FrontFinlength * 2)
                Call modMarkings.SeparatePieces(108, dpP0)
            Case 20
                If udtStyleText.UStyle = "Anarkali" Then
                    dpP0.X = -(CRadius * 2)
                    dpP0.Y = -(FrontFinlength * 1.5)
                    Call modMarkings.SeparatePieces(108, dpP0)
                End If
        End Select

        If udtStyleText.LStyle = "Yoked" Then
            Call modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            Call modMarkings.SeparatePieces(108, dpP0)
        End If


    End Sub
    ''' <summary>
    ''' Fills the five ByRef outputs from the shared records according to the garment type. The
    ''' radius is always circumference over 2π, so 62.8 gives about 10. Any output a branch skips
    ''' keeps the caller's value, and garment types not listed assign nothing, leaving the radius at
    ''' 0 when called from QuarterCircleSkirt.
    ''' </summary>
    Private Sub GetCircleSkirtRadius(ByRef CRadius As Double, ByRef dWaistCir As Double, ByRef FrontFinLength As Integer, ByRef iClosure As Integer, ByRef iBClosure As Integer)

        Select Case giGarmentType
            Case 16, 3

                iClosure = udtStyle.UClosure
                iBClosure = udtStyle.BClosure
                ' Every branch here takes both closure codes from udtStyle. Waist length 1 halves
                ' and then doubles, so its radius still equals circumference over 2π. For example,
                ' stitched front and back lengths of 16 and 15.4 give (16 + 15.4) × 2 = 62.8. Only
                ' the Yoked and Circle styles set the length.
                Select Case udtStyle.ULength
                    Case 1 'Waist Length
                        dWaistCir = (gdFStWaistLen + gdBStWaistLen) * 2
                        CRadius = (dWaistCir / 2.0) / 6.28318530717958 * 2

                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                ' Yoked shortens by HipDepth less RaiseWaist. FinLength 30,
                                ' HipDepth 20 and RaiseWaist 2 give 12.
                                FrontFinLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case "Circle"
                                FrontFinLength = udtSetting.FinLength
                        End Select

                    Case 2
                        dWaistCir = udtMeas.WaistCir + udtSetting.WaistEase
                        CRadius = dWaistCir / 6.28318530717958


                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FrontFinLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                            Case "Circle"
                                FrontFinLength = udtSetting.FinLength
                        End Select

                    ' Empire doubles the sum of the empire waist lengths. Yoked subtracts the
                    ' whole HipDepth, and every other style lengthens by RaiseWaist.
                    Case 3 'Empire 
                        dWaistCir = (gdEmpireFWaistLength + gdEmpireBWaistLength) * 2
                        CRadius = dWaistCir / 6.28318530717958
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                FrontFinLength = udtSetting.FinLength - udtSetting.HipDepth
                            Case Else
                                FrontFinLength = udtSetting.FinLength + udtSetting.RaiseWaist
                        End Select
                    ' Hip line sizes a close fit from the stitched waist lengths and any other fit
                    ' from the hip measurement plus ease. Both use the same length formula.
                    Case 4 'Hip Line
                        Select Case udtStyle.WaistFit
                            Case 2 'Close Fitting
                                dWaistCir = (gdFStWaistLen + gdBStWaistLen) * 2
                                CRadius = dWaistCir / 6.28318530717958
                            Case Else
                                dWaistCir = udtMeas.HipCir + udtSetting.HipEase
                                CRadius = dWaistCir / 6.28318530717958
                        End Select

                        FrontFinLength = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)
                End Select
            ' Garment 20 sets only the front closure. Apart from Anarkali, it also rewrites the
            ' shared front and back waist lengths as a quarter of the circumference, so a hip of
            ' 92 gives 23 each.
            Case 20

                iClosure = udtStyle.UClosure

                Select Case udtStyleText.UStyle
                    Case "Anarkali"
                        dWaistCir = (gdFStWaistLen + gdBStWaistLen) * 2
                        CRadius = (dWaistCir / 2.0) / 6.28318530717958 * 2

                    Case Else
                        Select Case udtStyle.LWaist
                            Case 3, 12, 15
                                '  "Hip Circumference With Hipline"
                                dWaistCir = udtMeas.HipCir + udtSetting.HipEase
                                CRadius = dWaistCir / 6.28318530717958
                                gdFWaistLength = dWaistCir / 4
                                gdBWaistLength = gdFWaistLength
                            Case Else
                                dWaistCir = udtMeas.WaistCir + udtSetting.WaistEase
                                CRadius = dWaistCir / 6.28318530717958
                                gdFWaistLength = dWaistCir / 4
                                gdBWaistLength = gdFWaistLength
                        End Select
                End Select

                FrontFinLength = udtSetting.FinLength

            ' Garments 8 and 18 take the front closure from LClosure. Circle also rewrites the
            ' shared waist lengths. Yoked uses the hip and subtracts LYokeDepth without touching
            ' those lengths, and any other LStyle assigns nothing.
            Case 8, 18

                iClosure = udtStyle.LClosure
                Select Case udtStyleText.LStyle
                    Case "Circle"
                        Select Case udtStyle.LWaist
                            Case 3, 12 'Hip Circumference With Hipline
                                dWaistCir = udtMeas.HipCir + udtSetting.HipEase
                                CRadius = dWaistCir / 6.28318530717958
                                gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
                                gdBWaistLength = gdFWaistLength
                            Case Else '2 is waist with half gore
                                dWaistCir = udtMeas.WaistCir + udtSetting.WaistEase
                                CRadius = dWaistCir / 6.28318530717958
                                gdFWaistLength = dWaistCir / 4
                                gdBWaistLength = gdFWaistLength
                        End Select
                        FrontFinLength = udtSetting.FinLength
                    Case "Yoked"

                        dWaistCir = udtMeas.HipCir + udtSetting.HipEase
                        CRadius = dWaistCir / 6.28318530717958
                        FrontFinLength = udtSetting.FinLength - udtSetting.LYokeDepth
                End Select

        End Select

    End Sub
#End Region

#Region "=============================AnarKali & 3 quarter circle skirt============================="

    ''' <summary>
    ''' Draws one knife-pleated rectangle, with the hem at y = 0 and the waist at y =
    ''' FinlengthAdjustment. Its fold lines run straight up from the hem and slant within DartL of
    ''' the waist, and together the slants take in the hip-to-waist difference.
    ''' </summary>
    Friend Sub KnifePleatedSkirt()

        Dim FWaist As Double, FHip As Double
        Dim FinlengthAdjustment As Double
        Dim n As Double
        Dim FLength As Double
        Dim WHip As Double
        Dim Numpleats As Integer
        Dim PleatW As Double
        Dim OneHalfPleatW As Double
        Dim DartL As Double
        Dim FOneFourthHip As Double
        Dim HemlineWdith As Double
        Dim i As Integer
        Dim PCStart As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Select Case giGarmentType
            Case 3, 16
                Select Case udtStyle.ULength
                    Case 3
                        ' For empire length, FWaist is half the sum of the two empire waist
                        ' lengths, a quarter of the empire waist circumference.
                        FWaist = (gdEmpireFWaistLength + gdEmpireBWaistLength) / 2
                        FinlengthAdjustment = udtSetting.FinLength + udtSetting.RaiseWaist
                    Case Else
                        ' A quarter of waist plus ease, paired with the unadjusted finished
                        ' length.
                        FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                        FinlengthAdjustment = udtSetting.FinLength
                End Select

            Case Else
                FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
                FinlengthAdjustment = udtSetting.FinLength
        End Select

        ' FLength is the amount the quarter waist is smaller than the quarter hip. Waist 68 and
        ' hip 92 with no ease give 17, 23 and 6.
        FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        FLength = FHip - FWaist
        ' Assigning to Integer rounds. A NumPleats of 16 gives 3, and 18 gives 3.5, which rounds
        ' to 4. Numpleats counts the inner pleat centres, and there are Numpleats + 1 spacings.
        Numpleats = udtStyle.NumPleats / 4 - 1
        PleatW = udtSetting.SkirtPleatWidth
        OneHalfPleatW = WHip / Numpleats
        DartL = 4.5
        ' There are 2(Numpleats + 1) slanted legs, two at the edges and two per centre, and each
        ' shifts FOneFourthHip at the waist, so together they absorb FLength. With 6 and 3 pleats,
        ' each shifts 6/8 = 0.75, and 8 × 0.75 = 6.
        FOneFourthHip = FLength / ((Numpleats + 1) * 2)
        ' The hem width is the quarter hip plus one pleat width per spacing: 23 + 4 × 4 = 39 with
        ' a pleat width of 4.
        HemlineWdith = FHip + (Numpleats + 1) * PleatW

        ' The shared front and back waist lengths both receive the quarter waist.
        gdFWaistLength = FWaist
        gdBWaistLength = FWaist

        dpP0.X = 0
        dpP0.Y = FinlengthAdjustment

        dpP1.X = 0
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        ' Last returns the handle of the most recent entity, the left edge line just added, so the
        ' copy count must be tagged before anything else is drawn. It is written only when the
        ' lookup succeeds.
        bReturnVal = gActiveCAD.Last(glEHandle0)

        'add number of copies to the xdata structure 
        If bReturnVal = True Then
            Call modConvertXData.SetNumCopiesXData(glEHandle0, 3)
        End If


        ' The hip marker sits HipDepth below the waist on the left edge.
        FSideHip.X = 0
        FSideHip.Y = FinlengthAdjustment - udtSetting.HipDepth
        Call modMarkings.RectangleMarking(FSideHip)

        dpP0.X = 0
        dpP0.Y = FinlengthAdjustment

        dpP1.X = HemlineWdith
        dpP1.Y = FinlengthAdjustment
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = HemlineWdith
        dpP0.Y = FinlengthAdjustment

        dpP1.X = HemlineWdith
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)


        dpP0.X = HemlineWdith
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0
        Call modMarkings.DrawHemline(dpP0, dpP1)

        ' The edge fold lines sit half a pleat width in from each side. Each runs straight from
        ' the hem to DartL (4.5) below the waist, is circled there, and then slants inward by
        ' FOneFourthHip. With a pleat width of 4, the left line sits at 2 and meets the waist at
        ' 2.75.
        dpP0.X = udtSetting.SkirtPleatWidth / 2
        dpP0.Y = 0

        dpP1.X = udtSetting.SkirtPleatWidth / 2
        dpP1.Y = FinlengthAdjustment - DartL
        Call modMarkings.DrawDartLeg(dpP0, dpP1)
        Call modMarkings.CircleMarking(dpP1)

        dpP0.X = udtSetting.SkirtPleatWidth / 2
        dpP0.Y = FinlengthAdjustment - DartL

        dpP1.X = udtSetting.SkirtPleatWidth / 2 + FOneFourthHip
        dpP1.Y = FinlengthAdjustment
        Call modMarkings.DrawDartLeg(dpP0, dpP1)

        dpP0.X = HemlineWdith - udtSetting.SkirtPleatWidth / 2
        dpP0.Y = FinlengthAdjustment - DartL

        dpP1.X = HemlineWdith - udtSetting.SkirtPleatWidth / 2
        dpP1.Y = 0
        Call modMarkings.DrawDartLeg(dpP0, dpP1)

        dpP0.X = HemlineWdith - udtSetting.SkirtPleatWidth / 2 - FOneFourthHip
        dpP0.Y = FinlengthAdjustment

        dpP1.X = HemlineWdith - udtSetting.SkirtPleatWidth / 2
        dpP1.Y = FinlengthAdjustment - DartL
        Call modMarkings.DrawDartLeg(dpP0, dpP1)
        Call modMarkings.CircleMarking(dpP1)

        ' Centres are spaced HemlineWdith/(Numpleats + 1) apart. n starts at 0 and grows by one
        ' spacing per pass, so centre i lies at i spacings: 9.75, 19.5 and 29.25 for width 39 and
        ' 3 pleats. A Numpleats of 0 or less skips the loop.
        PCStart.X = HemlineWdith / (Numpleats + 1)
        PCStart.Y = FinlengthAdjustment

        For i = 1 To Numpleats

            dpP0.X = PCStart.X + n
            dpP0.Y = FinlengthAdjustment

            dpP1.X = PCStart.X + n
            dpP1.Y = 0

            Call modMarkings.DrawPleatCenter(dpP0, dpP1)

            ' The left leg of each centre sits half a pleat width to the left, is circled at its
            ' turn, and slants further left by FOneFourthHip. For the centre at 9.75 with pleat
            ' width 4, it sits at 7.75 and reaches the waist at 7.0.
            dpP0.X = PCStart.X - udtSetting.SkirtPleatWidth / 2 + n
            dpP0.Y = FinlengthAdjustment - DartL

            dpP1.X = PCStart.X - udtSetting.SkirtPleatWidth / 2 + n
            dpP1.Y = 0

            Call modMarkings.DrawDartLeg(dpP0, dpP1)
            Call modMarkings.CircleMarking(dpP0)

            dpP0.X = PCStart.X - udtSetting.SkirtPleatWidth / 2 + n
            dpP0.Y = FinlengthAdjustment - DartL

            dpP1.X = PCStart.X - udtSetting.SkirtPleatWidth / 2 + n - FOneFourthHip
            dpP1.Y = FinlengthAdjustment
            Call modMarkings.DrawDartLeg(dpP0, dpP1)

            ' The right leg mirrors it: 11.75 at the turn and 12.5 at the waist.
            dpP0.X = PCStart.X + udtSetting.SkirtPleatWidth / 2 + n
            dpP0.Y = FinlengthAdjustment - DartL

            dpP1.X = PCStart.X + udtSetting.SkirtPleatWidth / 2 + n
            dpP1.Y = 0
            Call modMarkings.DrawDartLeg(dpP0, dpP1)
            Call modMarkings.CircleMarking(dpP0)

            dpP0.X = PCStart.X + udtSetting.SkirtPleatWidth / 2 + n
            dpP0.Y = FinlengthAdjustment - DartL

            dpP1.X = PCStart.X + udtSetting.SkirtPleatWidth / 2 + n + FOneFourthHip
            dpP1.Y = FinlengthAdjustment
            Call modMarkings.DrawDartLeg(dpP0, dpP1)

            n = n + HemlineWdith / (Numpleats + 1)

        Next


        ' The seam outline lies SeamAll outside the sides and waist and HemWidth below the hem,
        ' with all four sides drawn by DrawHemlineSeam. With SeamAll 1, HemWidth 3 and width 39,
        ' it spans (-1, length + 1) to (40, -3).
        If udtSetting.SeamAll > 0 Then

            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = FinlengthAdjustment + udtSetting.SeamAll

            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = FinlengthAdjustment + udtSetting.SeamAll

            dpP1.X = HemlineWdith + udtSetting.SeamAll
            dpP1.Y = FinlengthAdjustment + udtSetting.SeamAll
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = HemlineWdith + udtSetting.SeamAll
            dpP0.Y = FinlengthAdjustment + udtSetting.SeamAll

            dpP1.X = HemlineWdith + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = HemlineWdith + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth

            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

        End If

        ' The label is centred across the width, 2 below the waist.
        dpP0.X = HemlineWdith / 2
        dpP0.Y = FinlengthAdjustment - 2
        gsPieceName = "Skirt Front/Back"
        Call modText.DrawStyleText(dpP0, 108)

    End Sub
    ''' <summary>
    ''' Draws a knife-pleated rectangle whose fold lines all run the full length with no waist
    ''' shaping. The width and length come from the garment type and style, and the piece is then
    ''' labelled, seamed and separated.
    ''' </summary>
    Friend Sub NoDartKnifePleatedSkirt()

        Dim WHip As Double
        Dim FinlengthAdjust As Double
        Dim PleatW As Double
        Dim Numpleats As Integer
        Dim i As Integer
        Dim n As Double
        Dim die1 As Double

        Dim PCStart As modStructures.Point2d
        Dim Hemlinewidth As Double

        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' Chooses the half-width WHip and the length. Garment types not listed leave both at 0.
        Select Case giGarmentType
            Case 2, 4
                Select Case udtStyleText.UStyle

                    ' Peplum uses half of waist plus ease and a length raised by RaiseWaist. Other
                    ' styles use half of hip plus ease.
                    Case "Peplum"
                        WHip = (udtMeas.WaistCir + udtSetting.WaistEase) / 2
                        FinlengthAdjust = udtSetting.FinLength + udtSetting.RaiseWaist
                    Case Else
                        WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                        FinlengthAdjust = udtSetting.FinLength
                End Select

            Case 3, 16
                Select Case udtStyle.ULength
                    Case 3
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                                FinlengthAdjust = udtSetting.FinLength - udtSetting.HipDepth

                            Case Else
                                ' A non-yoked empire piece takes the front empire waist length
                                ' alone as its width.
                                WHip = gdEmpireFWaistLength
                                FinlengthAdjust = udtSetting.FinLength + udtSetting.RaiseWaist
                        End Select


                    Case 4 'Hip Line
                        Select Case udtStyle.WaistFit
                            Case 2 'Close Fitting
                                WHip = gdFStWaistLen + gdBStWaistLen
                            Case Else
                                WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                        End Select

                        FinlengthAdjust = udtSetting.FinLength - (udtSetting.HipDepth - udtSetting.RaiseWaist)


                    Case 1
                        WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                        FinlengthAdjust = udtSetting.FinLength

                    Case Else
                        Select Case udtStyleText.LStyle
                            Case "Yoked"
                                WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                                FinlengthAdjust = udtSetting.FinLength - udtSetting.LYokeDepth
                            Case Else
                                WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                                FinlengthAdjust = udtSetting.FinLength
                        End Select


                End Select

            Case 8, 18
                WHip = (udtMeas.HipCir + udtSetting.HipEase) / 2
                FinlengthAdjust = udtSetting.FinLength - udtSetting.LYokeDepth

        End Select

        ' Half the pleat count less one, rounded to Integer, so 8 gives 3 centres and 4 spacings.
        Numpleats = udtStyle.NumPleats / 2 - 1
        PleatW = udtSetting.SkirtPleatWidth
        die1 = WHip / Numpleats

        ' WHip 46 with 3 centres and pleat width 4 gives 46 + 4 × 4 = 62.
        Hemlinewidth = WHip + (Numpleats + 1) * PleatW

        dpP0.X = 0
        dpP0.Y = FinlengthAdjust

        dpP1.X = 0
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FinlengthAdjust

        dpP1.X = Hemlinewidth
        dpP1.Y = FinlengthAdjust
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = Hemlinewidth
        dpP0.Y = FinlengthAdjust

        dpP1.X = Hemlinewidth
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = Hemlinewidth
        dpP0.Y = 0

        dpP1.X = 0
        dpP1.Y = 0
        Call modMarkings.DrawHemline(dpP0, dpP1)

        ' Unlike KnifePleatedSkirt, the edge fold lines run the full length without a slant.
        dpP0.X = udtSetting.SkirtPleatWidth / 2
        dpP0.Y = 0

        dpP1.X = udtSetting.SkirtPleatWidth / 2
        dpP1.Y = FinlengthAdjust
        Call modMarkings.DrawDartLeg(dpP0, dpP1)


        dpP0.X = Hemlinewidth - udtSetting.SkirtPleatWidth / 2
        dpP0.Y = FinlengthAdjust

        dpP1.X = Hemlinewidth - udtSetting.SkirtPleatWidth / 2
        dpP1.Y = 0
        Call modMarkings.DrawDartLeg(dpP0, dpP1)

        ' The centres fall at 15.5, 31 and 46.5 for width 62. The loop is skipped when Numpleats
        ' is 0 or less.
        PCStart.X = Hemlinewidth / (Numpleats + 1)
        PCStart.Y = FinlengthAdjust
        For i = 1 To Numpleats

            dpP0.X = PCStart.X + n
            dpP0.Y = FinlengthAdjust

            dpP1.X = PCStart.X + n
            dpP1.Y = 0

            Call modMarkings.DrawPleatCenter(dpP0, dpP1)

            ' Each centre gets two full-length legs half a pleat width either side, at 13.5 and
            ' 17.5 for the first centre.
            dpP0.X = PCStart.X - udtSetting.SkirtPleatWidth / 2 + n
            dpP0.Y = FinlengthAdjust

            dpP1.X = PCStart.X - udtSetting.SkirtPleatWidth / 2 + n
            dpP1.Y = 0
            Call modMarkings.DrawDartLeg(dpP0, dpP1)


            dpP0.X = PCStart.X + udtSetting.SkirtPleatWidth / 2 + n
            dpP0.Y = FinlengthAdjust

            dpP1.X = PCStart.X + udtSetting.SkirtPleatWidth / 2 + n
            dpP1.Y = 0

            Call modMarkings.DrawDartLeg(dpP0, dpP1)
            n = n + Hemlinewidth / (Numpleats + 1)

        Next


        ' Same seam outline as the darted version: SeamAll beyond the sides and waist, HemWidth
        ' below the hem.
        If udtSetting.SeamAll > 0 Then

            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = FinlengthAdjust + udtSetting.SeamAll

            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = -udtSetting.SeamAll
            dpP0.Y = FinlengthAdjust + udtSetting.SeamAll

            dpP1.X = Hemlinewidth + udtSetting.SeamAll
            dpP1.Y = FinlengthAdjust + udtSetting.SeamAll
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = Hemlinewidth + udtSetting.SeamAll
            dpP0.Y = FinlengthAdjust + udtSetting.SeamAll

            dpP1.X = Hemlinewidth + udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = Hemlinewidth + udtSetting.SeamAll
            dpP0.Y = -udtSetting.HemWidth

            dpP1.X = -udtSetting.SeamAll
            dpP1.Y = -udtSetting.HemWidth
            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

        End If

        ' The label sits 10 in and 2 below the waist, and the cut note goes 3 lower.
        dpP0.X = 10
        dpP0.Y = FinlengthAdjust - 2
        gsPieceName = "Skirt Front/Back"
        Call modText.DrawStyleText(dpP0, 108)
        dpP0.Y = dpP0.Y - 3
        gsPieceName = "Cut 2"
        Call modText.DrawTextToAngle(dpP0, 0)

        ' Garment 16 uses the unadjusted FinLength for its vertical offset, while garments 2 and 4
        ' use the adjusted length plus 5. Garment 3 moves down only when the numeric LStyle is 6.
        ' Other types are not separated.
        Select Case giGarmentType
            Case 16
                dpP0.X = -Hemlinewidth
                dpP0.Y = -(udtSetting.FinLength + 5)
                Call modMarkings.SeparatePieces(108, dpP0)

            Case 3
                Select Case udtStyle.LStyle
                    Case 6
                        dpP0.X = -(Hemlinewidth + 2)
                        dpP0.Y = -udtSetting.FinLength
                        Call modMarkings.SeparatePieces(108, dpP0)
                    Case Else
                        dpP0.X = -(Hemlinewidth + 2)
                        dpP0.Y = 0
                        Call modMarkings.SeparatePieces(108, dpP0)
                End Select

            Case 8, 18
                dpP0.X = -(Hemlinewidth + 2)
                dpP0.Y = 0
                Call modMarkings.SeparatePieces(108, dpP0)

            Case 2, 4
                dpP0.X = -Hemlinewidth
                dpP0.Y = -(FinlengthAdjust + 5)
                Call modMarkings.SeparatePieces(108, dpP0)

        End Select

    End Sub

#End Region


End Module
