' Draws skirt and pants slopers on the active CAD drawing. Each routine picks layer 198 for a back
' or 197 for a front, sets the sloper colour and refills the shared shape points from a dimensions
' routine. It then draws lines and arcs through AddLineBP and AddArcBP, and calls SeparatePieces
' with that layer and an offset chosen by garment type and style. The points and scratch points
' (dpP0, dpP1, P0 to P2, Ss, Inseam) are module-wide, and every call overwrites them.
' PantsSloperBack reads dPantSsLength, which only PantsSloperFront sets, so the front must be
' drawn first; the front calls the back itself unless the upper style is one it excludes.
Partial Module modSloperStyles

#Region "Shared Variables and fields"

#End Region

#Region "Shared routines"

    ''' <summary>
    ''' Dress skirt and sundress types take their points from GetSkirtSloperDimensions, and every
    ''' other type takes them from GetDressSkirtSloperDimensions; both fill the same shared points.
    ''' </summary>
    Friend Sub SkirtSloperBack()
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)

        '*** Get sloper dimensions ***
        Select Case giGarmentType
            Case enumGarmentTypes.DressSkirt, enumGarmentTypes.SundressBohoDress
                GetSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Case Else
                GetDressSkirtSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        '*** Draw sloper back skirt ***
        Select Case udtShell.NumBWaistDarts
            ' Only one, two or three back darts are handled, so any other count draws no back
            ' waist line.
            Case 1
                Call DrawSloperBackSkirtOneDart()

            Case 2
                Call DrawSloperBackSkirtTwoDarts()

            Case 3
                Call DrawSloperBackSkirtThreeDarts()
        End Select

        '*** Draw side seams ***
        dpP1.X = CbWaistPt.X : dpP1.Y = 0 : Call AddLineBP(CbWaistPt, dpP1)
        ' Hip line runs across from the body-width edge to the side hip point.
        dpP0.X = -gdSloperBodyWidth : dpP0.Y = BSideHip.Y : Call AddLineBP(dpP0, BSideHip)
        ' Curved side seam from side waist to side hip, using a point 0.25 above the hip as its
        ' third point; below the hip the seam is straight to Y=0.
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25 : Call AddArcBP(BSideWaist, dpP1, BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = 0 : Call AddLineBP(BSideHip, dpP1)
        dpP0.X = BSideHip.X : dpP0.Y = 0 : dpP1.X = CbWaistPt.X : dpP1.Y = 0 : Call AddLineBP(dpP0, dpP1)
        '*** Turn markings on separate pieces: Need to turn layers on - Val() - GetXdataList - GetCondition ***
        Select Case giGarmentType
            ' For waist-length dresses and skirts, Calf and Ankle lengths offset the piece by the
            ' gap between the settings and shell finished lengths (e.g. 30 and 28 give Y=2); Mini
            ' and every other length use the negated centre back waist height.
            Case enumGarmentTypes.WaistLengthDress, enumGarmentTypes.Skirt
                Select Case udtStyle.ULength
                    Case enumLLengthsText.Mini
                        dpP0.X = gdSloperXOffset : dpP0.Y = -CbWaistPt.Y : Call SeparatePieces(198, dpP0)
                    Case enumLLengthsText.Calf, enumLLengthsText.Ankle
                        dpP0.X = gdSloperXOffset : dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                        Call SeparatePieces(198, dpP0)
                    Case Else
                        dpP0.X = gdSloperXOffset : dpP0.Y = -CbWaistPt.Y : Call SeparatePieces(198, dpP0)
                End Select

            Case enumGarmentTypes.LehengaSkirt
                Select Case udtStyleText.UStyle
                    ' The "Lehenga Skirt" upper style uses the finished-length gap; any other
                    ' lehenga style uses the negated waist height whatever its length.
                    Case "Lehenga Skirt"
                        dpP0.X = gdSloperXOffset : dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                        Call SeparatePieces(198, dpP0)
                    Case Else
                        Select Case udtStyle.ULength
                            Case enumLLengthsText.Mini
                                dpP0.X = gdSloperXOffset : dpP0.Y = -CbWaistPt.Y : Call SeparatePieces(198, dpP0)
                            Case Else
                                dpP0.X = gdSloperXOffset : dpP0.Y = -CbWaistPt.Y : Call SeparatePieces(198, dpP0)
                        End Select
                End Select
            Case enumGarmentTypes.DressSkirt, enumGarmentTypes.SundressBohoDress
                '*** Dress ***
                dpP0.X = gdSloperXOffset : dpP0.Y = udtSetting.FinLength - udtShell.FinLength
                Call SeparatePieces(198, dpP0)
            Case Else
                '*** Dress ***
                dpP0.X = gdSloperXOffset : dpP0.Y = -CbWaistPt.Y
                Call SeparatePieces(198, dpP0)
        End Select

    End Sub

    ''' <summary>
    ''' Any exception while drawing is caught and passed to GeneralError with this routine's name.
    ''' </summary>
    Friend Sub PantsSloperFront()
        'Layer 197 = sloper front
        Try
            gActiveCAD.SetLayer(-1, 197)
            gActiveCAD.SetColor(-1, colSloper)

            '*** Trap zeros in forms ***
            If udtShell.PantsFinLength = 0 Then udtShell.PantsFinLength = udtSetting.PantsFinLength
            If udtShell.PantsHemCir = 0 Then udtShell.PantsHemCir = udtSetting.PantHemCir


            '*** Get sloper dimensions ***
            Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            '*** Draw sloper front pants ***

            Select Case giGarmentType
                Case enumGarmentTypes.LehengaSkirt
                    Call AddLineBP(CfWaistPt, FSideWaist)

                Case enumGarmentTypes.Esquivel
                    ' For Esquivel, a front dart count other than 1, 2 or 3 draws no front waist
                    ' line.
                    If udtShell.NumFWaistDarts = 1 Then
                        Call DrawSloperOneFrontPantDart()
                    ElseIf udtShell.NumFWaistDarts = 2 Then
                        Call DrawSloperTwoFrontPantDarts()
                    ElseIf udtShell.NumFWaistDarts = 3 Then
                        Call DrawSloperThreeFrontPantDarts()
                    End If

                Case Else

                    '*** Just go out to side of waist with no darts ***

                    FSideWaist.X = FSideHip.X + 0.75
                    Call AddLineBP(CfWaistPt, FSideWaist)
            End Select

            ' Locate is given a start near the crotch, a direction point on the Y=0 line at the
            ' inseam edge of the hem, and a length of finished length less crotch extension; it
            ' returns the inseam hem point.
            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt
            dpP1.X = FSideHip.X + FGrain + FHem / 2
            dpP1.Y = 0
            Call Locate(dpP0, dpP1, udtShell.PantsFinLength - FCrotchExt, Inseam)

            '*** Ss point ***
            P2.X = Inseam.X - 20
            P2.Y = Inseam.Y
            P0.X = FSideHip.X
            P0.Y = (FSideWaist.Y - (udtShell.HipDepth + 1)) + udtShell.SsDrop
            P1.X = FSideHip.X + FGrain - FHem / 2
            P1.Y = 0

            Call FindInt(Inseam, P2, P0, P1, Ss)

            ' The side seam length is kept so the back can reuse it and its side seam matches the
            ' front.
            dPantSsLength = LINELENGTH(P0, Ss)

            '*** Move points into pant leg ***

            Inseam.X = FSideHip.X + FGrain + FHem / 2 - udtShell.PantHemMove
            Ss.X = FSideHip.X + FGrain - FHem / 2 - udtShell.PantHemMove
            FGrain = FGrain - udtShell.PantHemMove

            '*** Calculate crease line ***
            Dim KneeCrease As Double
            ' Knee line height is the side waist less knee depth, raised or lowered by the same
            ' SsDrop applied to the hip point.
            KneeCrease = (FSideWaist.Y - udtShell.KneeDepth) + udtShell.SsDrop

            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25 : Call AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP0.X = FMidHip.X : dpP0.Y = FSideHip.Y : Call AddLineBP(dpP0, FSideHip)
            ' Side seam drops straight 1 plus LowHipDepth below the side hip before angling out to
            ' the knee.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtShell.LowHipDepth) : Call AddLineBP(FSideHip, dpP1)
            Call AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            Call AddLineBP(CfWaistPt, FMidHip)
            dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtShell.LowHipDepth)
            ' Side-edge knee point sits KneeWidth beyond the hem edge, so the leg tapers from knee
            ' to hem.
            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth : dpP1.Y = KneeCrease
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth : dpP0.Y = KneeCrease
            Call AddLineBP(dpP0, Ss)

            ' Crotch curve runs from the crotch point to the inseam-edge knee point, with a point
            ' 0.25 above the knee as its third point.
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth : dpP1.Y = KneeCrease + 0.25
            dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth : dpP2.Y = KneeCrease
            Call AddArcBP(FCrotchPt, dpP1, dpP2)
            dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth : dpP0.Y = KneeCrease
            Call AddLineBP(dpP0, Inseam)

            ' Knee crease line across the full knee width, between the two knee points.
            dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtShell.KneeWidth : dpP0.Y = KneeCrease
            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtShell.KneeWidth : dpP1.Y = KneeCrease
            Call AddLineBP(dpP0, dpP1)

            Call AddLineBP(Inseam, Ss)
            '*** Turn markings on separate pieces: Need to turn layers on - Val() - GetXdataList - GetCondition ***

            Select Case giGarmentType
                Case enumGarmentTypes.Tunic
                    dpP0.X = 0 : dpP0.Y = gdSloperYOffset : Call SeparatePieces(197, dpP0)

                Case enumGarmentTypes.Esquivel, enumGarmentTypes.LehengaSkirt
                    Select Case udtStyleText.LStyle
                        Case "Afghan Pants", "Pegged Harem Pants", "Harem Pants"
                            ' Pieces are offset by the side length less CFront. E.g. finished 38,
                            ' crotch depth 10, ease 0.5, waistband 1.5 gives 51.5, and with CFront
                            ' 50 the offset is Y=1.5.
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.WaistbandWidth * 2)
                            dpP0.X = (udtMeas.HipCir + udtSetting.HipEase) / 4 : dpP0.Y = -(CFront - SideLength)
                            Call SeparatePieces(197, dpP0)

                        Case "Dhoti Pants"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.WaistbandWidth * 2)
                            ' Dhoti pants also subtract two waistband widths and the hip depth,
                            ' and keep X at 0.
                            dpP0.X = 0 : dpP0.Y = -(CFront - SideLength) - (udtSetting.WaistbandWidth * 2) - udtSetting.HipDepth
                            Call SeparatePieces(197, dpP0)

                        Case "Tulip Pants"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.WaistbandWidth * 2)
                            dpP0.X = -((udtMeas.HipCir + udtSetting.HipEase) / 4 / 2) : dpP0.Y = -(CFront - SideLength)
                            Call SeparatePieces(197, dpP0)

                        Case "Sweat Pants", "Work Out", "Slim Harem Pants", "Dojo Pants", "Side Panel"
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.WaistbandWidth * 2)
                            dpP0.X = 0 : dpP0.Y = -(CFront - SideLength)
                            Call SeparatePieces(197, dpP0)

                        Case "Tap Pants"
                            ' Tap pants leave out the waistband from the side length and offset
                            ' from the sloper Y offset instead of CFront.
                            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase
                            dpP0.X = 0 : dpP0.Y = -(SideLength - gdSloperYOffset)
                            Call SeparatePieces(197, dpP0)

                    End Select
            End Select

            '*** Draw back if unisex style ***
            Select Case udtStyleText.UStyle


                ' Matched on the upper style text, unlike the placement above, which uses the
                ' lower style; these styles get no back from this routine.
                Case "Patiyala Salwaar Pants", "Salwaar Pants", "Dhoti Pants",
                    "Afghan Pants", "Pegged Harem Pants", "Yoked Harem Pants", "Harem Pants", "Tulip Pants"
                    '*** These styles don't use this sloper back ***

                Case Else
                    Call PantsSloperBack()
            End Select

        Catch myException As Exception
            ' The routine name is found by reflection, so the error report follows the method if
            ' it is renamed.
            Dim SubName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(SubName, myException) 'Critical error

        End Try

    End Sub

    ''' <summary>
    ''' Has no error handler of its own; when called from PantsSloperFront, exceptions reach that
    ''' routine's handler.
    ''' </summary>
    Friend Sub PantsSloperBack()


        '*** Draw side pant back sloper ***
        gActiveCAD.SetLayer(-1, 198)
        gActiveCAD.SetColor(-1, colSloper)
        '** Get sloper dimensions ***
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' The back side seam starts at the same dropped hip depth as the front and uses the
        ' front's measured length, so both side seams are equal.
        dpP0.X = BSideHip.X : dpP0.Y = (BSideWaist.Y - (udtShell.HipDepth + 1)) + udtShell.SsDrop
        dpP1.X = BSideHip.X - BGrain + BHem / 2 : dpP1.Y = 0
        Call Locate(dpP0, dpP1, dPantSsLength, Ss)

        ' The inseam hem point is where a horizontal line through Ss meets the line from the back
        ' crotch extension to the inseam edge of the back hem.
        P2.X = Ss.X + 20 : P2.Y = Ss.Y
        P0.X = -(gdBodyWidth + BCrotchExt) : P0.Y = BCrotchPt.Y
        P1.X = BSideHip.X - BGrain - BHem / 2 : P1.Y = 0
        Call FindInt(Ss, P2, P0, P1, Inseam)

        '*** Draw back pant darts ***
        Select Case giGarmentType
            Case enumGarmentTypes.LehengaSkirt
                Call AddLineBP(CbWaistPt, BSideWaist)

            Case enumGarmentTypes.Esquivel
                Select Case udtShell.NumBWaistDarts
                    Case 1
                        ' WildCut selects an alternative set of back dart routines for each dart
                        ' count; a count outside 1 to 3 draws no back waist.
                        If udtShell.WildCut Then
                            Call DrawSloperWildCutOneBackPantDart()
                        Else
                            Call DrawSloperOneBackPantDart()
                        End If
                    Case 2
                        If udtShell.WildCut Then
                            Call DrawSloperWildCutTwoBackPantDarts()
                        Else
                            Call DrawSloperTwoBackPantDarts()
                        End If
                    Case 3
                        If udtShell.WildCut Then
                            Call DrawSloperWildCutThreeBackPantDarts()
                        Else
                            Call DrawSloperThreeBackPantDarts()
                        End If
                End Select
            Case Else

                ' With no darts the side waist is placed 0.75 left of the side hip, mirroring the
                ' front.
                BSideWaist.X = BSideHip.X - 0.75
                Call AddLineBP(CbWaistPt, BSideWaist)

        End Select


        '*** Move points into pant leg ***
        Inseam.X = BSideHip.X - BGrain - BHem / 2 + udtShell.PantHemMove
        Ss.X = BSideHip.X - BGrain + BHem / 2 + udtShell.PantHemMove
        ' Hem ends move the opposite way from the front (plus PantHemMove), since the back is
        ' drawn to the left.
        BGrain = BGrain - udtShell.PantHemMove


        Dim KneeCrease As Double
        KneeCrease = (BSideWaist.Y - udtShell.KneeDepth) + udtShell.SsDrop

        ' HipDepth of 4 or less becomes 5 (e.g. 3.5 or 4 becomes 5, 4.5 stays); the side seam
        ' start has already been placed, so only later users of udtShell see the change.
        If udtShell.HipDepth <= 4 Then udtShell.HipDepth = 4 + 1

        If giGarmentType = enumGarmentTypes.Esquivel Then
            ' An Esquivel WildCut back gets a straight waist-to-hip seam; all other backs get the
            ' curve through a point 0.25 above the hip.
            If udtShell.WildCut Then
                Call AddLineBP(BSideWaist, BSideHip)
            Else
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                Call AddArcBP(BSideWaist, dpP1, BSideHip)
            End If
        Else
            dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
        End If

        dpP0.X = BMidHip.X : dpP0.Y = BSideHip.Y : Call AddLineBP(dpP0, BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)
        Call AddLineBP(BSideHip, dpP1)

        dpP0.X = BSideHip.X
        dpP0.Y = BSideHip.Y - (1 + udtShell.LowHipDepth)

        ' Side-edge back knee point sits KneeWidth outside the hem's side edge, mirroring the
        ' front taper.
        dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
        dpP1.Y = KneeCrease
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
        dpP0.Y = KneeCrease
        Call AddLineBP(dpP0, Ss)

        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP0.Y = KneeCrease

        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP1.Y = KneeCrease + 0.25

        ' Back crotch curve is drawn from the inseam knee point, through a point 0.25 above it, to
        ' the back crotch point.
        Call AddArcBP(dpP0, dpP1, BCrotchPt)

        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP1.Y = KneeCrease
        Call AddLineBP(Inseam, dpP1)

        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtShell.KneeWidth
        dpP0.Y = KneeCrease

        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtShell.KneeWidth
        dpP1.Y = KneeCrease
        Call AddLineBP(dpP0, dpP1)
        Call AddLineBP(Ss, Inseam)
        ' The seat curve from mid hip to the crotch point and the line up to the centre back waist
        ' close the back outline.
        Call AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        Call AddLineBP(BMidHip, CbWaistPt)


        '*** Turn markings on separate pieces: Need to turn layers on - Val() - GetXdataList - GetCondition ***
        Select Case giGarmentType
            Case enumGarmentTypes.Tunic
                ' Tunic backs shift by both sloper offsets; other types fall through to the
                ' lower-style placements.
                dpP0.X = gdSloperXOffset : dpP0.Y = gdSloperYOffset : Call SeparatePieces(198, dpP0)

            Case Else
                Select Case udtStyleText.LStyle
                    Case "Slim Harem Pants"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.WaistbandWidth * 2)
                        dpP0.X = 0 : dpP0.Y = -(CFront - SideLength)
                        Call SeparatePieces(198, dpP0)

                    Case "Sweat Pants", "Work Out", "Dojo Pants", "Side Panel"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + (udtSetting.WaistbandWidth * 2)
                        dpP0.X = gdSloperXOffset : dpP0.Y = -(CFront - SideLength)
                        Call SeparatePieces(198, dpP0)

                    Case "Tap Pants"
                        SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase
                        dpP0.X = gdSloperXOffset : dpP0.Y = -(SideLength - gdSloperYOffset)
                        Call SeparatePieces(198, dpP0)

                    ' "No Sideseam" styles draw the back but do not separate it.
                    Case "No Sideseam"

                    Case Else
                        ' Any other lower style shifts only in X, by the sloper X offset.
                        dpP0.X = gdSloperXOffset : dpP0.Y = 0
                        Call SeparatePieces(198, dpP0)

                End Select


        End Select

    End Sub

    Friend Sub DrawSloperOneFrontPantDart()


        ' Refreshes the shared pant points, so any side waist change made earlier by the caller is
        ' replaced with the computed value.
        Call GetPantSloperDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' LegLength is a third of the waist distance from CenterWaist to the side waist.
        CenterWaist.X = -(udtShell.FDartPosition + FDart)
        CenterWaist.Y = CfWaistPt.Y
        LegLength = LINELENGTH(CenterWaist, FSideWaist) / 3

        ' Dart legs are measured left from centre front. E.g. CfWaistPt.X=0, FDartPosition 3,
        ' FDart 1 gives legs at -3 and -4 and the point at -3.5, LFDartLength below the waist.
        RDart1.X = CfWaistPt.X - (udtShell.FDartPosition) : RDart1.Y = CfWaistPt.Y
        DartPt1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart / 2) : DartPt1.Y = CfWaistPt.Y - udtShell.LFDartLength
        LDart1.X = CfWaistPt.X - (udtShell.FDartPosition + FDart) : LDart1.Y = CfWaistPt.Y

        Call AddLineBP(CfWaistPt, RDart1)
        '*** Add Xdata ***
        bReturnVal = gActiveCAD.Last(LastEntity)
        NtData = 1
        If bReturnVal = True Then gActiveCAD.SetXData(LastEntity, 5, NtData)
        Call AddLineBP(RDart1, DartPt1)
        Call AddLineBP(DartPt1, LDart1)
        ' The waist finishes with a straight line from the left dart leg to the side waist.
        dpP1.X = FSideWaist.X + 0.25 : dpP1.Y = FSideWaist.Y - 0.05 : Call AddLineBP(LDart1, FSideWaist)

    End Sub

#End Region

End Module
