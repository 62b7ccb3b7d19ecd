' Draws flat pattern pieces for several panty cuts into the active CAD drawing, putting each piece
' on its own numbered layer. Each routine first sizes quarter-body hip and waist widths from
' udtMeas and udtSetting, scaled by a stretch factor. It then builds waist, side, leg and crotch
' outlines from Point2d values and records waist and leg lengths in globals such as gdFWaistLength
' and gdBLegLength. Finally it labels the pieces, adds seam allowance when SeamAll is positive,
' and passes each layer to SeparatePieces with an offset. Front pieces hang from a centre-front
' line at x = 0 and extend left, while back pieces are laid out from a centre-back line at x =
' -gdBodyWidth. The module-level fields are shared scratch state, so a back routine can read
' values such as FHip that the front routine calling it left behind.
Imports System.Reflection
Imports SolsaNix.modLayerConstants
Imports SolsaNix.modLIBGlobals

Module modPanties
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last. The routines tag the line they have just drawn with
    ''' SetMirrorLineXData only when this is True.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Module-wide scratch points and lengths. Each routine overwrites only the ones it uses, and
    ''' the rest keep their last values between calls. The Bikinis branches of PantiesBack and
    ''' PrincessPantiesBack read FHip, which is set only by a front or other routine run earlier.
    ''' </summary>
    Private CfWaistPt As Point2d, CbWaistPt As Point2d, FSideWaist As Point2d, FSideHip As Point2d
    Private BSideWaist As Point2d, BSideHip As Point2d, dAngle As Double, BCrotch As Double, CBack As Double
    Private RDart1 As Point2d, LDart1 As Point2d, P0 As Point2d, P1 As Point2d, LegLength As Double
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are reused throughout as throwaway arc and line points, and are
    ''' reassigned immediately before every use.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, FHip As Double, BHip As Double, FWaist As Double
    Private BWaist As Double, Crotch As Double, CFront As Double, dHipDepth As Double, FInseam As Double
    Private dHipHeight As Double, SideAtHip As Point2d

    '   This subroutine creates the Front Panties
    Friend Sub PantiesFront()
        ' Builds the front on layer 131 and then calls PantiesBack, so one call produces both
        ' pieces. PantiesBack has no handler of its own, so a failure in either piece ends up in
        ' the Catch below.
        Try
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' (HipCir + ease) / 4 gives a quarter-body width, which is then shrunk by a stretch
            ' factor. For example, HipCir 36 with HipEase 0 and a factor of 0.9 gives FHip = 9 ×
            ' 0.9 = 8.1. Type 11 uses StretchReduction, type 12 uses PantyStretchReduction only
            ' for Bikini and Tankini, and every other type uses PantyStretchReduction.
            Select Case giGarmentType
                Case 11
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                Case 12
                    Select Case udtStyleText.UStyle
                        Case "Bikini", "Tankini"
                            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                            FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                        Case Else
                            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                            FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                    End Select
                Case Else
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
            End Select

            FInseam = udtSetting.CrotchWidth / 2
            ' The side curves work 2 units above HipDepth: a HipDepth of 8 gives dHipDepth = 6.
            dHipDepth = udtSetting.HipDepth - 2

            ' Preset to the computed quarter waist. The LINELENGTH branches below replace it with
            ' the drawn waistline length. The casing branches do not, and neither do the type 11
            ' and Maillot cases whose ULength is neither 1 nor 2.
            gdFWaistLength = FWaist

            ' PantyStyle decides where the side waist point sits. For Hip Huggers with dHipDepth
            ' 6, dHipHeight is 2, and the curve runs through (-FWaist, 0), (-FHip, -5.75) and
            ' (-FHip, -6). LocatePtArc is given that curve and the distance 2, and its result
            ' becomes FSideWaist.
            Select Case udtStyleText.PantyStyle
                Case "Hip Huggers"
                    dHipHeight = dHipDepth / 3
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 0.25)
                    dpP2.X = -FHip
                    dpP2.Y = -dHipDepth
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case "Bikinis"
                    ' Bikinis uses half of dHipDepth (3 for dHipDepth 6), and its curve ends at
                    ' -(dHipDepth - 0.125) rather than -dHipDepth.
                    dHipHeight = dHipDepth / 2
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 0.5)
                    dpP2.X = -FHip
                    dpP2.Y = -(dHipDepth - 0.125)
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case Else
                    ' Any other style keeps the side waist on the natural waist line at y = 0, one
                    ' quarter-waist left of centre front.
                    FSideWaist.X = -FWaist
                    FSideWaist.Y = 0

                    FSideHip.X = -FHip
                    FSideHip.Y = udtSetting.HipDepth - 2
            End Select

            ' The centre-front waist sits CfDrop below the side waist. A side waist at y = -2 with
            ' CfDrop 0.5 puts it at y = -2.5.
            CfWaistPt.X = 0
            CfWaistPt.Y = FSideWaist.Y - udtSetting.CfDrop

            ' Type 11, and the Maillot style of type 12, draw a straight waistline for ULength 1
            ' and a casing through DrawSkirtFrontCasing for ULength 2. Any other ULength draws no
            ' waistline here. All other styles and types always get the straight line, and its
            ' length goes into gdFWaistLength.
            Select Case giGarmentType
                Case 11
                    Select Case udtStyle.ULength
                        Case 1
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        Case 2
                            DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 131, colYFront)
                    End Select
                Case 12
                    Select Case udtStyleText.UStyle
                        Case "Maillot"
                            Select Case udtStyle.ULength
                                Case 1
                                    AddLineBP(CfWaistPt, FSideWaist)
                                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                                Case 2
                                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, 131, colYFront)
                            End Select
                        Case Else
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End Select
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select


            ' The outline below the waist is left to FrontPanelLegCut, which receives both waist
            ' ends plus the layer and colour.
            modLeotardLegStyles.FrontPanelLegCut(FSideWaist, CfWaistPt, 131, colYFront)

            ' The label goes 4 units left of centre front and half a unit below the centre-front
            ' waist, so it stays inside the piece whatever the drop is.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 0.5
            gsPieceName = "Panties Front"

            DrawStyleText(dpP0, 131)

            ' Seam allowance is added only when SeamAll is positive, and only after the outline
            ' and label have been drawn on the layer.
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            ' Chooses the offset for SeparatePieces. With a lower style, Flounced, Handkerchief
            ' and Slash Waist move a fixed 6 down, and the others drop by FinLength + 5 +
            ' RaiseWaist (FinLength 10 and RaiseWaist 1 give y = -16). Without one, only a Tankini
            ' with ULength 0 drops by FinLength + 4, and everything else drops by 4.
            If udtStyle.LStyle > 0 Then
                Select Case udtStyleText.LStyle
                    Case "Flounced", "Handkerchief", "Slash Waist"
                        dpP0.X = 0
                        dpP0.Y = -6
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 5 + udtSetting.RaiseWaist)
                End Select
            Else
                Select Case udtStyleText.UStyle
                    Case "Tankini"
                        Select Case udtStyle.ULength
                            Case 0
                                dpP0.X = 0
                                dpP0.Y = -(udtSetting.FinLength + 4)
                            Case Else
                                dpP0.X = 0
                                dpP0.Y = -4
                        End Select
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -4
                End Select
            End If
            ' Passes layer 131 and the chosen offset to SeparatePieces before any back layer is
            ' drawn.
            SeparatePieces(131, dpP0)

            ' The back must follow the front here. In its Bikinis branch it reads FHip, which this
            ' routine has just set.
            PantiesBack()

        Catch ex As Exception
            ' Errors are reported and not rethrown. The reflected name is PantiesFront even when
            ' the failure happened inside PantiesBack.
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   This subroutine constructs the back of the panties
    Friend Sub PantiesBack()

        ' Builds the back on layer 132 as a mirror of the front. Widths are measured from the
        ' centre-back line at -gdBodyWidth, so a width w lands at x = -(gdBodyWidth - w). For
        ' example, gdBodyWidth 20 and BWaist 6.5 put the side waist at x = -13.5.
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' Uses the same type and style rules as the front, so for a given garment BWaist equals
        ' FWaist and BHip equals FHip.
        Select Case giGarmentType
            Case 12
                Select Case udtStyleText.UStyle
                    Case "Bikini", "Tankini"
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                    Case Else
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                End Select
            Case 11
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
            Case Else
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
        End Select
        dHipDepth = udtSetting.HipDepth - 2

        ' As on the front, this preset survives only where no straight waistline is measured
        ' below.
        gdBWaistLength = BWaist

        Select Case udtStyleText.PantyStyle
            Case "Hip Huggers"
                dHipHeight = dHipDepth / 3
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -dHipDepth
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            ' The hip points of this curve are placed with FHip, the front hip value, so the
            ' result depends on FHip being set before this call.
            Case "Bikinis"
                dHipHeight = dHipDepth / 2
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            ' Any other style puts the back side waist at y = 0, one quarter-waist in from centre
            ' back.
            Case Else
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = 0

                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = udtSetting.HipDepth - 2
        End Select

        ' The centre-back waist is set gdCbIndent in from the centre-back line and level with the
        ' side waist. Unlike the front, it has no drop.
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BSideWaist.Y

        ' Same waistline rules as the front: type 11 and Maillot split on ULength 1 or 2, and
        ' everything else draws a straight line and measures it.
        Select Case giGarmentType
            Case 11
                Select Case udtStyle.ULength
                    Case 1
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    Case 2
                        DrawSkirtBackCasing(CbWaistPt, BSideWaist, 132, colYBack)
                End Select
            Case 12
                Select Case udtStyleText.UStyle
                    Case "Maillot"
                        Select Case udtStyle.ULength
                            Case 1
                                AddLineBP(CbWaistPt, BSideWaist)
                                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                            Case 2
                                DrawSkirtBackCasing(CbWaistPt, BSideWaist, 132, colYBack)
                        End Select
                    Case Else
                        AddLineBP(CbWaistPt, BSideWaist)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                End Select
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        ' The outline below the waist is left to BackPanelLegCut, which is given both back waist
        ' ends.
        BackPanelLegCut(BSideWaist, CbWaistPt, 132, colYBack)

        ' The label goes 1 unit in from the centre-back waist and 2 units below the side waist.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = BSideWaist.Y - 2
        gsPieceName = "Panties Back"

        DrawText(dpP0, 132)

        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        ' -3 is only a fallback. gdBackXOffset is global, so any non-zero value set earlier is
        ' kept, including the -4 that PrincessPantiesFront sets before it calls PantiesBack.
        If gdBackXOffset = 0 Then gdBackXOffset = -3

        ' Uses the same vertical offsets as the front, but shifts X by gdBackXOffset so the back
        ' lands beside the front.
        If udtStyle.LStyle > 0 Then
            Select Case udtStyleText.LStyle
                Case "Flounced", "Handkerchief", "Slash Waist"
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -6
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 5 + udtSetting.RaiseWaist)
            End Select
        Else
            Select Case udtStyleText.UStyle
                Case "Tankini"
                    Select Case udtStyle.ULength
                        Case 0
                            dpP0.X = gdBackXOffset
                            dpP0.Y = -(udtSetting.FinLength + 4)
                        Case Else
                            dpP0.X = gdBackXOffset
                            dpP0.Y = -4
                    End Select
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -4
            End Select
        End If

        SeparatePieces(132, dpP0)

    End Sub

    '   This subroutine creates the Front Panties
    Friend Sub PrincessPantiesFront()
        ' dDartHt starts at 0 and is set only when LDarts is 2. Otherwise the centre-front waist
        ' stays level with the side waist.
        Dim dDartHt As Double, dpBOHip As Point2d
        ' Splits the front into a centre panel on layer 131 and a side front on layer 133. The
        ' back routine it calls is chosen from LDarts at the end.
        Try

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' GetFrontDartPoint supplies RDart1 and dpBOHip. Only their X values survive, because
            ' both Y values are replaced once the waist height is known.
            GetFrontDartPoint(RDart1, dpBOHip)

            ' Width selection matches PantiesFront, so princess and plain fronts get the same
            ' quarter widths for a given type and style.
            Select Case giGarmentType
                Case 11
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                Case 12
                    Select Case udtStyleText.UStyle
                        Case "Bikini", "Tankini"
                            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                            FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                        Case Else
                            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                            FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                    End Select
                Case Else
                    FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                    FWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
            End Select
            FInseam = udtSetting.CrotchWidth / 2
            dHipDepth = udtSetting.HipDepth - 2

            gdFWaistLength = FWaist

            Select Case udtStyleText.PantyStyle
                Case "Hip Huggers"
                    dHipHeight = dHipDepth / 3
                    ' The dart height grows with the style. With dHipDepth 6, Hip Huggers gives 2
                    ' × 2 = 4, Bikinis gives 3 × 1.5 = 4.5, and any other style gives 6 × 0.6 =
                    ' 3.6.
                    If udtStyle.LDarts = 2 Then dDartHt = dHipHeight * 2
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 0.25)
                    dpP2.X = -FHip
                    dpP2.Y = -dHipDepth
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case "Bikinis"
                    dHipHeight = dHipDepth / 2
                    If udtStyle.LDarts = 2 Then dDartHt = dHipHeight * 1.5
                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(dHipDepth - 0.5)
                    dpP2.X = -FHip
                    dpP2.Y = -(dHipDepth - 0.125)
                    LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, FSideWaist)
                Case Else
                    If udtStyle.LDarts = 2 Then dDartHt = dHipDepth * 0.6
                    FSideWaist.X = -FWaist
                    FSideWaist.Y = 0

                    FSideHip.X = -FHip
                    FSideHip.Y = udtSetting.HipDepth - 2
            End Select

            CfWaistPt.X = 0
            ' The centre front rises dDartHt above the side waist, where PantiesFront drops it by
            ' CfDrop. RDart1 is moved to that height, and dpBOHip stays at the side-waist height
            ' with the same X, so the two panels split along one vertical at the dart X.
            CfWaistPt.Y = FSideWaist.Y + dDartHt
            RDart1.Y = CfWaistPt.Y
            dpBOHip.X = RDart1.X
            dpBOHip.Y = FSideWaist.Y

            ' Stores both dart ends in the gdpEmpire front globals for use outside this routine.
            gdpEmpireFRDart.X = RDart1.X
            gdpEmpireFRDart.Y = RDart1.Y
            gdpEmpireFLDart.X = dpBOHip.X
            gdpEmpireFLDart.Y = dpBOHip.Y
            ' For types 11 and 12 with ULength 2, one gored casing covers both front layers.
            ' Otherwise the waist is drawn as two segments, centre front to RDart1 on 131 and
            ' dpBOHip to the side on 133. gdFWaistLength measures straight from centre front to
            ' side waist, across both panels.
            Select Case giGarmentType
                Case 11, 12
                    Select Case udtStyle.ULength
                        Case 2
                            DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, 131, colYFront, 133, colYSFront)
                        Case Else
                            gActiveCAD.SetLayer(-1, 131)
                            gActiveCAD.SetColor(-1, colYFront)
                            AddLineBP(CfWaistPt, RDart1)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            gActiveCAD.SetLayer(-1, 133)
                            gActiveCAD.SetColor(-1, colYSFront)
                            AddLineBP(dpBOHip, FSideWaist)
                    End Select
                Case Else
                    gActiveCAD.SetLayer(-1, 131)
                    gActiveCAD.SetColor(-1, colYFront)
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    gActiveCAD.SetLayer(-1, 133)
                    gActiveCAD.SetColor(-1, colYSFront)
                    AddLineBP(dpBOHip, FSideWaist)
            End Select
            ' Restores layer 131 because the branch above can leave 133 current.
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 0.5
            gsPieceName = "Panties Front"

            DrawStyleText(dpP0, 131)

            ' The side front label goes 1 unit inside the side waist and half a unit below it.
            dpP0.X = FSideWaist.X + 1
            dpP0.Y = FSideWaist.Y - 0.5
            gsPieceName = "Panties Side Front"

            DrawText(dpP0, 133)

            ' The princess leg cut receives the same two waist ends as the plain cut.
            modLeotardLegStyles.FrontPanelPrincessLegCut(FSideWaist, CfWaistPt, 131, colYFront)

            ' Each front layer gets its own seam pass.
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(133, colYSFront, True)

            ' Seeds gdBackXOffset only if it is still zero. PantiesBack then keeps this -4 instead
            ' of its own -3.
            If gdBackXOffset = 0 Then gdBackXOffset = -4

            ' Without a lower style, both princess fronts move a fixed 6 down. A lower style other
            ' than the three listed drops by FinLength + 10 + RaiseWaist.
            If udtStyle.LStyle > 0 Then
                Select Case udtStyleText.LStyle
                    Case "Flounced", "Handkerchief", "Slash Waist"
                        dpP0.X = 0
                        dpP0.Y = -6
                    Case Else
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 10 + udtSetting.RaiseWaist)
                End Select
            Else
                dpP0.X = 0
                dpP0.Y = -6
            End If
            SeparatePieces(131, dpP0)
            ' The side front shares the centre front's Y offset but moves 3 further left so the
            ' two panels do not overlap.
            dpP0.X = -3
            SeparatePieces(133, dpP0)

            ' The back follows LDarts: Princess draws the princess back, and Shirred draws the
            ' plain back. Any other value draws no back.
            Select Case udtStyleText.LDarts
                Case "Princess"
                    PrincessPantiesBack()
                Case "Shirred"
                    PantiesBack()
            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    '   This subroutine constructs the back of the princess panties
    Friend Sub PrincessPantiesBack()

        ' Builds the back as a centre back on layer 132 and a side back on layer 134, with its
        ' widths chosen as in PantiesBack.
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        ' GetBackDartPoint supplies LDart1. Only its X is kept, because its Y is set to the
        ' side-waist height below.
        GetBackDartPoint(LDart1, LDart1)

        Select Case giGarmentType
            Case 12
                Select Case udtStyleText.UStyle
                    Case "Bikini", "Tankini"
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                    Case Else
                        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
                        BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                End Select
            Case 11
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.StretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.StretchReduction
            Case Else
                BWaist = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 * udtSetting.PantyStretchReduction
                BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4 * udtSetting.PantyStretchReduction
        End Select
        dHipDepth = udtSetting.HipDepth - 2

        gdBWaistLength = BWaist

        Select Case udtStyleText.PantyStyle
            Case "Hip Huggers"
                dHipHeight = dHipDepth / 3
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -dHipDepth
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            Case "Bikinis"
                dHipHeight = dHipDepth / 2
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                ' As in PantiesBack, the Bikinis hip points use FHip from the front routine.
                dpP1.X = -(gdBodyWidth - FHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - FHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, BSideWaist)
            Case Else
                BSideWaist.X = -(gdBodyWidth - BWaist)
                BSideWaist.Y = 0

                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = udtSetting.HipDepth - 2
        End Select

        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BSideWaist.Y
        ' Both gdpEmpire back dart globals receive the same point, since the back split is a
        ' single point on the waistline.
        LDart1.Y = BSideWaist.Y
        gdpEmpireBRDart.X = LDart1.X
        gdpEmpireBRDart.Y = LDart1.Y
        gdpEmpireBLDart.X = LDart1.X
        gdpEmpireBLDart.Y = LDart1.Y
        ' Either one gored casing covers both back layers, or the waist is drawn as two segments,
        ' centre back to LDart1 on 132 and LDart1 to side on 134. gdBWaistLength measures from
        ' centre back to side waist across both panels.
        Select Case giGarmentType
            Case 11, 12
                Select Case udtStyle.ULength
                    Case 2
                        DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, 132, colYBack, 134, colYSBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, 132)
                        gActiveCAD.SetColor(-1, colYBack)

                        AddLineBP(CbWaistPt, LDart1)
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                        gActiveCAD.SetLayer(-1, 134)
                        gActiveCAD.SetColor(-1, colYSBack)

                        AddLineBP(LDart1, BSideWaist)
                End Select
            Case Else
                gActiveCAD.SetLayer(-1, 132)
                gActiveCAD.SetColor(-1, colYBack)

                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                gActiveCAD.SetLayer(-1, 134)
                gActiveCAD.SetColor(-1, colYSBack)

                AddLineBP(LDart1, BSideWaist)
        End Select

        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = BSideWaist.Y - 2
        gsPieceName = "Panties Back"

        DrawText(dpP0, 132)

        ' The side back label goes 1 unit right of the split and 2 units below the waist.
        dpP0.X = LDart1.X + 1
        dpP0.Y = BSideWaist.Y - 2
        gsPieceName = "Panties Side Back"

        DrawText(dpP0, 134)

        ' The leg cut is drawn after both labels and before seams are added.
        BackPanelPrincessLegCut(BSideWaist, CbWaistPt, 132, colYBack)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(134, colYSBack, True)
        ' Offsets default only when zero: -5 for the side back and -7 for the centre back.
        If gdSideBackXOffset = 0 Then gdSideBackXOffset = -5
        If gdBackXOffset = 0 Then gdBackXOffset = -7

        ' Without a lower style, the back pieces move a fixed 6 down. A lower style other than the
        ' three listed drops by FinLength + 10 + RaiseWaist.
        If udtStyle.LStyle > 0 Then
            Select Case udtStyleText.LStyle
                Case "Flounced", "Handkerchief", "Slash Waist"
                    dpP0.X = gdSideBackXOffset
                    dpP0.Y = -6
                Case Else
                    dpP0.X = gdSideBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 10 + udtSetting.RaiseWaist)
            End Select
        Else
            dpP0.X = gdSideBackXOffset
            dpP0.Y = -6
        End If
        ' The side back is placed at gdSideBackXOffset, and the centre back goes 6 further left at
        ' the same Y. With the default of -5, that puts the centre back at x = -11.
        SeparatePieces(134, dpP0)
        dpP0.X = dpP0.X - 6
        SeparatePieces(132, dpP0)

    End Sub
    Friend Sub Bloomers()
        Dim p3Start As Point2d
        Try

            ' Bloomers use hip width with no ease at both front and back, and the waist is drawn
            ' out to that hip width.
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction

            ' The crotch depths are stretched by the four-way factor. For example, gdCrotchDepth
            ' 10 with a factor of 0.9 gives Crotch 10.35 and BCrotch 11.475, so the front crotch
            ' curve starts at y = -(Crotch - 2.5) = -7.85.
            Crotch = (gdCrotchDepth + 1.5) * udtSetting.FourWayStretchReduction
            BCrotch = (gdCrotchDepth + 2.75) * udtSetting.FourWayStretchReduction

            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5)

            ' dAngle comes from INCHtoRAD over the centre-front span with the value 2. The front
            ' side is built with -dAngle and the back with +dAngle, so the two sides mirror each
            ' other.
            dAngle = INCHtoRAD(dpP0, dpP1, 2)
            ' Layer 108 holds the front, 112 the back and 132 the separate crotch panel.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The centre-front line is extended by SeamAll past both the waist and the crotch
            ' start, so it still reaches the edges once seams are added.
            dpP0.X = 0
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            ' The fold text sits just inside centre front, 4 units down.
            dpP0.X = -0.125
            dpP0.Y = -4
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = 0
            ' LegLength is first the distance from the origin to the side waist, which equals
            ' FHip. P0 and P1 are placed at one third and 0.67 of that distance (about 2.7 and
            ' 5.43 for FHip 8.1).
            LegLength = LINELENGTH(FSideWaist, dpP0)

            Locate(dpP0, FSideWaist, LegLength / 3, P0)
            Locate(dpP0, FSideWaist, LegLength * 0.67, P1)

            LegLength = LINELENGTH(FSideWaist, P0)
            ' LinePt is given P0, the side point, the remaining length and -dAngle, and its result
            ' dpP1 feeds the next call. That call's result replaces FSideWaist, so the waist arc
            ' below ends at the angled side point.
            LinePt(P0, FSideWaist, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FSideWaist, P1)
            LinePt(P1, dpP1, LegLength, -dAngle, FSideWaist)

            AddArcBP(dpP0, P0, FSideWaist)

            ' The side seam uses HipDepth + 0.75 as its length in both LinePt calls. The second
            ' result, p3Start, is the lower end of the straight side line.
            dpP0.X = -FHip
            dpP0.Y = -(udtSetting.HipDepth + 0.75)

            LegLength = LINELENGTH(dpP0, P0)
            LinePt(P0, dpP0, udtSetting.HipDepth + 0.75, -dAngle, dpP0)

            LegLength = LINELENGTH(dpP0, P1)
            LinePt(P1, dpP0, udtSetting.HipDepth + 0.75, -dAngle, p3Start)

            AddLineBP(FSideWaist, p3Start)

            ' The front crotch curve runs from centre front at -(Crotch - 2.5) to a point
            ' CrotchWidth + 0.5 left and 0.25 higher. The leg arc ends at that same point, so the
            ' two curves meet.
            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = p3Start.X + 0.25
            dpP1.Y = p3Start.Y - 0.05
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)

            AddArcBP(p3Start, dpP1, dpP2)
            ' gdFLegLength starts with the front leg arc, and the crotch panel edge is added to it
            ' later.
            gdFLegLength = LENGTHOFARC(p3Start, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            ' The back repeats the front construction from centre back with +dAngle. Its crotch
            ' starts 4 below the BCrotch depth and ends CrotchWidth + 2.5 in from centre back.
            BSideWaist.X = -(gdBodyWidth - BHip)
            BSideWaist.Y = 0

            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -(BCrotch - 4) - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = -4
            DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            LegLength = LINELENGTH(BSideWaist, dpP0)

            Locate(dpP0, BSideWaist, LegLength / 3, P0)
            Locate(dpP0, BSideWaist, LegLength * 0.67, P1)

            LegLength = LINELENGTH(BSideWaist, P0)
            LinePt(P0, BSideWaist, LegLength, dAngle, dpP1)

            LegLength = LINELENGTH(BSideWaist, P1)
            LinePt(P1, dpP1, LegLength, dAngle, BSideWaist)

            AddArcBP(dpP0, P0, BSideWaist)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = -(udtSetting.HipDepth + 0.75)

            LegLength = LINELENGTH(dpP0, P0)
            LinePt(P0, dpP0, udtSetting.HipDepth + 0.75, dAngle, dpP0)

            LegLength = LINELENGTH(dpP0, P1)
            LinePt(P1, dpP0, udtSetting.HipDepth + 0.75, dAngle, p3Start)

            AddLineBP(BSideWaist, p3Start)

            dpP0.X = -gdBodyWidth
            dpP0.Y = -(BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = -(BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2.5))
            dpP2.Y = -(BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            dpP1.X = p3Start.X - 0.25
            dpP1.Y = p3Start.Y - 0.05
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2.5))
            dpP2.Y = -(BCrotch - 3.625)
            AddArcBP(p3Start, dpP1, dpP2)

            ' gdBLegLength starts with the back leg arc, and the panel's lower edge is added to it
            ' later.
            gdBLegLength = LENGTHOFARC(p3Start, dpP1, dpP2)

            ' The crotch panel on layer 132 folds along centre front from -(Crotch - 2.5) down to
            ' -(Crotch + 4), plus SeamAll at each end.
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = -(Crotch + 3)
            DrawFoldlineText(dpP0)


            ' The top arc repeats the front crotch curve point for point, so the panel's upper
            ' edge matches the front piece.
            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)

            AddArcBP(dpP0, dpP1, dpP2)

            ' The upper side arc runs from the panel corner at (-CrotchWidth, -Crotch) to the
            ' front curve's end. Its length is added to gdFLegLength.
            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = -Crotch
            dpP1.X = -udtSetting.CrotchWidth
            dpP1.Y = -Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            gdFLegLength = gdFLegLength + LENGTHOFARC(dpP0, dpP1, dpP2)

            ' The bottom arc is the back-facing edge of the panel, 4 below the crotch depth. The
            ' lower side arc from the same corner adds its length to gdBLegLength.
            dpP0.X = 0
            dpP0.Y = -(Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth + 2.5)
            dpP2.Y = -(Crotch + 3.625)

            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = -Crotch
            dpP1.X = -(udtSetting.CrotchWidth + 0.125)
            dpP1.Y = -(Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth + 2.5)
            dpP2.Y = -(Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            gdBLegLength = gdBLegLength + LENGTHOFARC(dpP0, dpP1, dpP2)

            '  MATCH PANTIES PIECES
            dpP0.X = -6
            ' Labels go on each of the three layers. Only the front label uses the style-text
            ' routine.
            dpP0.Y = -2
            gsPieceName = "Panties Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = -2
            gsPieceName = "Panties Back"
            DrawText(dpP0, 112)
            dpP0.X = -1.5
            dpP0.Y = -(Crotch + 1)
            gsPieceName = "Panties Crotch Panel"
            DrawText(dpP0, 132)

            ' Seams are added per layer, and only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

            ' The front stays where it was drawn. The back moves 8 left and the crotch panel 2
            ' down.
            dpP0.X = -8
            dpP0.Y = 0

            SeparatePieces(112, dpP0)

            dpP0.X = 0
            dpP0.Y = -2
            SeparatePieces(132, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Uses the same three-layer layout as Bloomers but with straight lines: a waist line out to
    ''' hip width, a vertical side seam HipDepth long, no angle, and crotch widths of half
    ''' CrotchWidth.
    ''' </summary>
    Friend Sub WaistHeightPanties()

        Try
            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            ' The back hip is taken equal to the front hip, so the two halves are the same width.
            BHip = FHip
            Crotch = (gdCrotchDepth + 1.5) * udtSetting.FourWayStretchReduction
            BCrotch = (gdCrotchDepth + 2.75) * udtSetting.FourWayStretchReduction

            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            dpP0.X = 0
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = -4
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = 0

            AddLineBP(dpP0, FSideWaist)
            ' The front waist is straight, so gdFWaistLength equals FHip.
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth

            AddLineBP(FSideWaist, dpP0)

            ' The front crotch curve ends CrotchWidth / 2 + 0.5 left of centre front. For
            ' CrotchWidth 3, that is 2 units.
            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            ' The leg arc runs from the foot of the side seam to the crotch curve's end, with its
            ' middle point 0.15 inside the side.
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP1.X = FSideWaist.X + 0.15
            dpP1.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            ' The back mirrors the front from centre back, with its crotch curve ending
            ' CrotchWidth / 2 + 2.5 in.
            BSideWaist.X = -(gdBodyWidth - BHip)
            BSideWaist.Y = 0
            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -(BCrotch - 4) - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = -4
            DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            AddLineBP(dpP0, BSideWaist)

            ' As on the front, the straight back waist makes gdBWaistLength equal BHip.
            gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

            dpP0.X = BSideWaist.X
            dpP0.Y = BSideWaist.Y - udtSetting.HipDepth

            AddLineBP(BSideWaist, dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = -(BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = -(BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 2.5))
            dpP2.Y = -(BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            ' The back leg arc bulges 0.25 outward from the side seam foot, where the front bulges
            ' 0.15 inward.
            dpP0.X = BSideWaist.X
            dpP0.Y = BSideWaist.Y - udtSetting.HipDepth
            dpP1.X = BSideWaist.X - 0.25
            dpP1.Y = BSideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 2.5))
            dpP2.Y = -(BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' The crotch panel matches Bloomers but at half CrotchWidth. Its upper and lower side
            ' arcs add to the front and back leg lengths.
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = -(Crotch + 3)
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2)
            dpP0.Y = -Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2)
            dpP1.Y = -Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = -(Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            gdFLegLength = gdFLegLength + LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = -(Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 2.5)
            dpP2.Y = -(Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2)
            dpP0.Y = -Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
            dpP1.Y = -(Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 2.5)
            dpP2.Y = -(Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            gdBLegLength = gdBLegLength + LENGTHOFARC(dpP0, dpP1, dpP2)
            '  MATCH PANTIES PIECES
            dpP0.X = -6
            ' Labels go on the front, back and crotch panel layers.
            dpP0.Y = -2
            gsPieceName = "Panties Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = -2
            gsPieceName = "Panties Back"
            DrawText(dpP0, 112)
            dpP0.X = -1.5
            dpP0.Y = -(Crotch + 1)
            gsPieceName = "Panties Crotch Panel"
            DrawText(dpP0, 132)

            ' Seams are added per layer when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)
            ' The back moves left by the hip width, and the crotch panel moves 2 down.
            dpP0.X = -FHip
            dpP0.Y = 0

            SeparatePieces(112, dpP0)

            dpP0.X = 0
            dpP0.Y = -2
            SeparatePieces(132, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a thong front on layer 131 and back on layer 132 in one call. No ease is added to any
    ''' width.
    ''' </summary>
    Friend Sub ThongFront()
        Try
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            FHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            FWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
            BWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction

            ' Crotch is half the crotch length less 1.25, stretched. For example, CrotchLength 26
            ' with a factor of 1 gives 11.75, and dHipDepth is 11.75 / 2 - 1 = 4.875.
            Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.FourWayStretchReduction
            dHipDepth = (Crotch / 2) - 1
            ' The crotch strip is fixed at 0.375 wide on each half.
            FInseam = 0.375
            CFront = udtMeas.Cf

            ' The waist sits 2.5 down the side curve whatever the measurements are.
            dHipHeight = 2.5

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(dHipDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(dHipDepth - 0.125)

            ' SideAtHip is the point at dHipHeight on the curve. LegLength is then the arc from
            ' SideAtHip through the same two points. P0 lies at half that arc and P1 0.25 short of
            ' half, and the arc through them forms the upper side.
            LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, SideAtHip)

            LegLength = LENGTHOFARC(SideAtHip, dpP1, dpP2)

            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2, P0)
            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2 - 0.25, P1)
            AddArcBP(SideAtHip, P1, P0)

            ' The leg arc runs from P0 to the crotch corner at (-FInseam, -Crotch), and its length
            ' starts gdFLegLength.
            dpP1.X = P0.X + 0.25
            dpP1.Y = P0.Y - 0.1
            dpP2.X = -FInseam
            dpP2.Y = -Crotch
            AddArcBP(P0, dpP1, dpP2)
            gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

            ' The centre-front line runs from the crotch to half a unit below SideAtHip, extended
            ' by SeamAll at each end.
            dpP0.X = 0
            dpP0.Y = -Crotch - udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = SideAtHip.Y - 0.5 + udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = 0
            dpP0.Y = -Crotch
            dpP1.X = -FInseam
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)

            ' The waist arc leaves centre front 0.5 below SideAtHip and curves up to it. Its
            ' length goes into gdFWaistLength.
            dpP0.X = 0
            dpP0.Y = SideAtHip.Y - 0.5
            dpP1.X = -0.25
            dpP1.Y = SideAtHip.Y - 0.5
            AddArcBP(dpP0, dpP1, SideAtHip)
            gdFWaistLength = LENGTHOFARC(dpP0, dpP1, SideAtHip)

            '  DRAW IN THE DO-ZERO LINES
            dpP0.X = -1
            ' The DrawDOGS line runs 1 unit below SideAtHip, from 1 unit in from centre front to 1
            ' unit inside the quarter waist.
            dpP0.Y = SideAtHip.Y - 1
            dpP1.X = -FWaist + 1
            dpP1.Y = SideAtHip.Y - 1
            DrawDOGS(dpP0, dpP1)

            ' The front label and fold text go 3 and 5 units below SideAtHip.
            dpP0.X = -4
            dpP0.Y = SideAtHip.Y - 3
            gsPieceName = "Thong Front"

            DrawStyleText(dpP0, 131)

            dpP0.X = -0.125
            dpP0.Y = SideAtHip.Y - 5
            DrawFoldlineText(dpP0)

            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            ' The back rebuilds the same side curve mirrored from centre back, using BWaist and
            ' FHip. SideAtHip, P0 and P1 are overwritten with the back positions.
            dpP0.X = -(gdBodyWidth - BWaist)
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth - FHip)
            dpP1.Y = -(dHipDepth - 0.5)
            dpP2.X = -(gdBodyWidth - FHip)
            dpP2.Y = -(dHipDepth - 0.125)

            LocatePtArc(dpP0, dpP1, dpP2, dHipHeight, SideAtHip)

            LegLength = LENGTHOFARC(SideAtHip, dpP1, dpP2)

            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2, P0)
            LocatePtArc(SideAtHip, dpP1, dpP2, LegLength / 2 - 0.25, P1)
            AddArcBP(SideAtHip, P1, P0)

            dpP0.X = -(gdBodyWidth - FInseam)
            dpP0.Y = -Crotch
            LocateMid(dpP0, P0, P1)
            ' The back leg is a straight line from the crotch corner to a point 0.75 further in
            ' and 2 above P1, then an arc to P0. gdBLegLength adds the line and arc lengths.
            dpP0.X = -(gdBodyWidth - FInseam)
            dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - FInseam - 0.75)
            dpP1.Y = P1.Y + 2
            AddLineBP(dpP0, dpP1)
            LegLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - FInseam - 0.75)
            dpP0.Y = P1.Y + 2
            dpP1.X = P0.X - 0.25
            dpP1.Y = P0.Y + 0.05
            AddArcBP(dpP0, dpP1, P0)
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, P0) + LegLength

            ' The back crotch strip runs FInseam wide from centre back.
            dpP0.X = -gdBodyWidth
            dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - FInseam)
            dpP1.Y = -Crotch
            AddLineBP(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = SideAtHip.Y - 0.5 + udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -Crotch - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            ' The back waist arc mirrors the front one, and its length goes into gdBWaistLength.
            dpP0.X = -gdBodyWidth
            dpP0.Y = SideAtHip.Y - 0.5
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = SideAtHip.Y - 0.5
            AddArcBP(dpP0, dpP1, SideAtHip)
            gdBWaistLength = LENGTHOFARC(dpP0, dpP1, SideAtHip)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = SideAtHip.Y - 1
            dpP1.X = SideAtHip.X - 1
            dpP1.Y = SideAtHip.Y - 1
            DrawDOGS(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = SideAtHip.Y - 1
            gsPieceName = "Thong Back"
            DrawText(dpP0, 132)

            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

            ' For the front offset, Tankini always drops by FinLength + 4, while Maillot and
            ' Bikini drop that far only with a lower style. Everything else drops by 4.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If

                Case "Tankini"
                    dpP0.X = 0
                    dpP0.Y = -(udtSetting.FinLength + 4)

                Case "Bikini"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = 0
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -4
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -4
            End Select
            SeparatePieces(131, dpP0)

            ' -4 applies only when gdBackXOffset is still zero. The back then uses the same
            ' vertical rules as the front.
            If gdBackXOffset = 0 Then gdBackXOffset = -4
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -4
                    End If

                Case "Tankini"
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(udtSetting.FinLength + 4)

                Case "Bikini"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(udtSetting.FinLength + 4)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -4
                    End If
                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -4
            End Select
            SeparatePieces(132, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws string bikini front and back on layers 131 and 132, placed vertically from gdCfl and
    ''' gdCbl rather than from y = 0.
    ''' </summary>
    Friend Sub StringBikiniPanties()
        Try
            ' The hip is cut to two thirds of a quarter: HipCir 36 with a factor of 1 gives 9 ×
            ' 0.67 = 6.03.
            FHip = udtMeas.HipCir / 4 * 0.67 * udtSetting.PantyStretchReduction
            CFront = gdCfl
            CBack = gdCbl

            ' The front and back crotch depths are 2.375 and 1.125 less than gdCrotchDepth, each
            ' then stretched.
            Crotch = (gdCrotchDepth - 2.375) * udtSetting.FourWayStretchReduction
            BCrotch = (gdCrotchDepth - 1.125) * udtSetting.FourWayStretchReduction

            ' The facing is seven hip widths long (42.21 for FHip 6.03) and 1 wide.
            gdFacingLength = FHip * 7
            gdFacingWidth = 1

            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' The front waist sits at CFront - 0.75. The centre-front fold runs from there to
            ' CFront - (Crotch + 4), with SeamAll added at each end.
            dpP0.X = 0
            dpP0.Y = CFront - 0.75 + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch + 4) - udtSetting.SeamAll
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = CFront - 0.75 - 4
            DrawFoldlineText(dpP0)

            ' The front waist is a straight line, so gdFWaistLength equals FHip.
            dpP0.X = 0
            dpP0.Y = CFront - 0.75
            dpP1.X = -FHip
            dpP1.Y = CFront - 0.75

            AddLineBP(dpP0, dpP1)
            gdFWaistLength = LINELENGTH(dpP0, dpP1)

            ' The leg arc runs from the side waist corner to a point half a crotch width from
            ' centre front.
            dpP0.X = -FHip
            dpP0.Y = CFront - 0.75
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = CFront - (Crotch - 2.25)

            AddArcBP(dpP0, dpP1, dpP2)
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' The short arc down to the crotch point at CrotchWidth / 2 - 0.125 adds to
            ' gdFLegLength.
            dpP0.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP1.Y = CFront - Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            gdFLegLength = gdFLegLength + LENGTHOFARC(dpP0, dpP1, dpP2)

            ' Below the crotch point, the front piece continues into a lower extension. Its side
            ' arc starts gdBLegLength here, before any back edge is measured.
            dpP0.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP1.Y = CFront - (Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' The extension's bottom edge runs from centre front 4 below the crotch depth out to
            ' the side arc's end.
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            ' The back's centre-back line runs from CFront + 0.75 down to CBack - (BCrotch - 4),
            ' with SeamAll added at each end.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CFront + 0.75 + udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack - (BCrotch - 4) - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CBack - 2
            DrawFoldlineText(dpP0)

            ' The back waist is straight and FHip wide, so gdBWaistLength equals FHip.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CFront + 0.75
            dpP1.X = -(gdBodyWidth - FHip)
            dpP1.Y = CFront + 0.75

            AddLineBP(dpP0, dpP1)
            gdBWaistLength = LINELENGTH(dpP0, dpP1)

            ' The back crotch arc ends CrotchWidth / 2 + 1.5 in from centre back, and the leg arc
            ' from the side waist ends at the same point.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(gdBodyWidth - FHip)
            dpP0.Y = CFront + 0.75
            dpP1.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.625))
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            ' The back leg arc is added to the front extension's edge already in gdBLegLength.
            gdBLegLength = gdBLegLength + LENGTHOFARC(dpP0, dpP1, dpP2)
            '  MATCH PANTY PIECES
            dpP0.X = -2
            ' The front label sits 1.5 below CFront and the back label at CFront.
            dpP0.Y = CFront - 1.5
            gsPieceName = "Panties Front"
            DrawText(dpP0, 131)
            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = CFront
            gsPieceName = "Panties Back"
            DrawText(dpP0, 132)

            ' Seams are added per layer when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

            ' Offsets start from -CFront. Tankini drops a further FinLength + 6, and Maillot and
            ' Bikini drop FinLength + 4 or FinLength + 6 only with a lower style.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = 0
                        dpP0.Y = -(CFront + udtSetting.FinLength + 4)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -CFront
                    End If
                Case "Tankini"
                    dpP0.X = 0
                    dpP0.Y = -(CFront + udtSetting.FinLength + 6)
                Case "Bikini"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = 0
                        dpP0.Y = -(CFront + udtSetting.FinLength + 6)
                    Else
                        dpP0.X = 0
                        dpP0.Y = -CFront
                    End If
                Case Else
                    dpP0.X = 0
                    dpP0.Y = -CFront
            End Select
            SeparatePieces(131, dpP0)

            ' The back uses gdBackXOffset as it stands, since this routine gives it no default.
            ' Its drops are FinLength + 6 for Maillot and FinLength + 7 for Tankini and Bikini,
            ' larger than the front's.
            Select Case udtStyleText.UStyle
                Case "Maillot"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CFront + udtSetting.FinLength + 6)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -CFront
                    End If
                Case "Tankini"
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -(CFront + udtSetting.FinLength + 7)
                Case "Bikini"
                    If udtStyle.LStyle > 0 Then
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -(CFront + udtSetting.FinLength + 7)
                    Else
                        dpP0.X = gdBackXOffset
                        dpP0.Y = -CFront
                    End If

                Case Else
                    dpP0.X = gdBackXOffset
                    dpP0.Y = -CFront
            End Select

            SeparatePieces(132, dpP0)

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
