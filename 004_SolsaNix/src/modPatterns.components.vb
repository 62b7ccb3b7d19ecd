' modPatterns component dispatchers (collar, sleeve, cuff, pocket) and the accessories dispatcher of
' modPatterns.vb (with YogaBag, which it calls, from modPatterns.BLB.vb); 013
' (women's daywear) links them for its own screens.

Partial Module modPatterns
    ''' <summary>
    ''' Two-level dispatch. Back necklines in the listed set accept only five open-back collar
    ''' variants, so pairing one of them with any other collar style draws nothing. For example,
    ''' BNeckline 5 with CollarStyle 1 leaves the canvas empty. Every other neckline uses the full
    ''' collar table below. Unlisted collar codes, and code 0, also leave the canvas empty.
    ''' </summary>
    Friend Sub DrawCollar()
        ' Both body-side globals are reset to 0 on every call, so a value left by an earlier draw
        ' does not carry into the collar pieces.
        giFBodySide = 0
        giBBodySide = 0

        ' The canvas is hidden and emptied, so only the collar pieces end up on it. It is shown
        ' again at the end of this routine only under the interface/release rule.
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Select Case udtStyle.BNeckline
            Case 2, 3, 5, 6, 23, 26, 28, 29, 32, 33, 34, 36, 37, 38, 44
                Select Case udtStyle.CollarStyle
                    Case 5 : Call BandCollarOpenBack()
                    Case 48 : Call CutOnBandCollarOpenBack()
                    Case 4 : Call MandarinCollarOpenBack()
                    Case 6 : Call NehruCollarOpenBack()
                    Case 63 : Call TieCollarOpenBack()
                End Select
            Case Else
                Select Case udtStyle.CollarStyle
                    Case 1
                        Call ConvertibleCollar()
                        ' Convertible, shirt and tab collars (1, 2, 11) add a separate stand only
                        ' when CollarBand is True, and the stand is drawn after the collar.
                        If udtStyle.CollarBand = True Then Call CollarStand()
                    Case 2
                        Call ShirtCollar()
                        If udtStyle.CollarBand = True Then Call CollarStand()
                    Case 3 : Call CrossOverCollar()
                    Case 4 : Call MandarinCollar()
                    Case 7 : Call WingCollar()
                    Case 5
                        ' Band collar 5 has two outcomes. With UClosure 0 it drafts a band made
                        ' for no opening. With any other closure code it draws the generic
                        ' CollarStand instead.
                        If udtStyle.UClosure = 0 Then
                            Call BandCollarForNoClosure()
                        Else
                            Call CollarStand()
                        End If
                    Case 6 : Call NehruCollar()
                    Case 23 : Call VeeRibbingCollar()
                    Case 8 : Call KnitBand()
                    Case 9 : Call TurtleNeckCollar()
                    Case 41 : Call MockTurtleNeckCollar()
                    Case 37 : Call SportCollar()
                    ' Tab collars are built from two pieces. Code 11 is a tab plus a shirt collar
                    ' (plus an optional stand), and code 40 is a tab plus a binding collar.
                    Case 11
                        Call TabCollar()
                        Call ShirtCollar()
                        If udtStyle.CollarBand = True Then Call CollarStand()
                    Case 40
                        Call TabCollar()
                        Call BindingCollar()
                    Case 12 : Call RuffleCollar()
                    Case 13 : Call FlatCollar()
                    Case 14 : Call PeterPanCollar()
                    Case 49 : Call SquareCollar()
                    Case 15 : Call OffShoulderCollar()
                    Case 16 : Call FittedHood()
                    Case 17 : Call DrapedHood()
                    Case 39 : Call SportHood()
                    Case 18 : Call VNeckCollar()
                    Case 19 : Call SailorCollar()
                    Case 20 : Call SailorInsetCollar()
                    Case 21 : Call ItalianCollar()
                    Case 22 : Call FlounceCollar()
                    Case 38 : Call BindingCollar()
                    Case 24 : Call CowlCollar()
                    Case 25 : Call SquareNeckCollar()
                    Case 30 : Call DartedCollar()
                    Case 43 : Call PleatedCollar()
                    Case 10
                        ' For the tie collar the optional stand is drawn before the collar, the
                        ' reverse of the order used for codes 1, 2 and 11.
                        If udtStyle.CollarBand = True Then Call CollarStand()
                        Call TieCollar()
                    Case 32 : Call WrappedTieCollar()
                    Case 33 : Call TriangleDrapeCollar()
                    Case 31 : Call InsetCowlCollar()
                    Case 34 : Call MockFlatCollar()
                    Case 29 : Call RibbingCollar()
                    Case 35 : Call GatheredCollar()
                    Case 36 : Call StandFallCollar()
                    Case 48 : Call CutOnBandCollar()
                    Case 44 : Call VeeNotchedCollar()
                    Case 45 : Call VeeStarCollar()
                    Case 46 : Call VeeWingCollar()
                    Case 47 : Call VeeCloverCollar()
                    Case 0
                End Select
        End Select
        ' The canvas is made visible only for interface style 0 or outside release mode. In
        ' release mode with any other interface style it stays hidden after drawing.
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' bCutOn is taken from the sleeve's display name, not its number. It steers codes 22, 23 and
    ''' 24 to the activewear draft when the name is Dolman, Kimono or Peasant, and it also keeps the
    ''' sloper off for those codes below.
    ''' </summary>
    Friend Sub DrawSleeve()
        ' 013 gives its Raglan, Dolman, Kimono and Peasant sleeves 21-24 under those names (013's modLoadListBoxes.2):
        ' the raglan sleeve of the Raglan choice; the others are cut on with the bodice, as 16, 20, 33 and 34.
        Dim bCutOn As Boolean = udtStyleText.SleeveStyle = "Dolman" Or udtStyleText.SleeveStyle = "Kimono" Or udtStyleText.SleeveStyle = "Peasant"
        ' The body-side globals are reset and the canvas is hidden and cleared here, so the sleeve
        ' drafts start from the same state as the collar dispatcher.
        giFBodySide = 0
        giBBodySide = 0
        gActiveCAD.Visible = False

        gActiveCAD.ClearDrawing()
        ' Codes 16, 20, 33 and 34 always hand over to DrawActivewear, as do 22 to 24 when cut on.
        ' Code 37 and any unlisted code draw no sleeve, but the gusset, sloper and cuff steps
        ' after this block still run.
        Select Case udtStyle.SleeveStyle
            Case 1 : Call BoundArmholeFacing()
            Case 2 : Call FittedSleeve()
            Case 41 : Call ShapedTwoPieceSleeve()
            Case 4 : Call PetalSleeve()
            Case 5 : Call BellSleeve()
            Case 12 : Call BishopSleeve()
            Case 6 : Call SplitSleeve()
            Case 3 : Call DartedCapSleeve()
            Case 7 : Call CapSleeve()
            Case 16 : Call DrawActivewear()
            Case 20 : Call DrawActivewear()
            ' Code 21 checks only for the name "Raglan", not bCutOn. So code 21 named Dolman,
            ' Kimono or Peasant still gets ShortCapSleeve.
            Case 21 : If udtStyleText.SleeveStyle = "Raglan" Then Call RaglanSleeve() Else Call ShortCapSleeve()
            Case 9 : Call DartedSplitSleeve()
            Case 28 : Call HalfCircleSleeve()
            Case 15 : Call FlangeSleeve()
            ' Example: code 24 named "Kimono" gives bCutOn True and goes to DrawActivewear; code
            ' 24 with any other name drafts FitFlareSleeve.
            Case 24 : If bCutOn Then Call DrawActivewear() Else Call FitFlareSleeve()
            Case 30 : Call TwoPcCurvedSeamSleeve()
            Case 31 : Call ThreePcCurvedSleeve()
            Case 26 : Call FlaredGoredSleeve()
            Case 42 : Call PuffedCapSleeve()
            Case 8 : Call PuffSleeve()
            Case 10 : Call CowlSleeve()
            Case 11 : Call PleatedSleeve()
            Case 13 : Call OffsetCircleSleeve()
            Case 35 : Call OffsetCircleSleeve()
            Case 14, 38 : Call JulietSleeve()
            Case 37

            Case 23 : If bCutOn Then Call DrawActivewear() Else Call RuchedSleeve()
            Case 18 : Call LegOMuttonSleeve()
            Case 17 : Call OffShoulderSleeve()
            Case 29 : Call OversizedSleeve()
            Case 19 : Call LanternSleeve()

            ' Raglan code 32 depends on the garment's upper style text. "Warm Up" routes to the
            ' activewear draft and every other style draws RaglanSleeve.
            Case 32
                Select Case udtStyleText.UStyle
                    Case "Warm Up" : Call DrawActivewear()
                    Case Else : Call RaglanSleeve()
                End Select

            Case 33 : Call DrawActivewear()
            Case 34 : Call DrawActivewear()
            Case 25 : Call RuffleSleeve()
            Case 27 : Call ShortFlangeSleeve()
            Case 22 : If bCutOn Then Call DrawActivewear() Else Call SlitSleeve()
            Case 40 : Call CenterPlacketSleeve()
        End Select
        ' The gusset is added after whichever sleeve was drawn, including when no sleeve was
        ' drawn.
        If udtStyle.SleeveGusset = True Then Call SleeveGusset()

        ' The sloper overlay is drawn only for codes above 1, so 0 and bound armhole facing 1
        ' never get it. Codes that routed to DrawActivewear above are skipped here as well,
        ' keeping the sloper off cut-on drafts.
        If udtGlobal.ShowSloper = True Then
            If udtStyle.SleeveStyle > 1 Then
                Select Case udtStyle.SleeveStyle
                    Case 16, 20, 33, 34
                    ' The skip for 22 to 24 depends on bCutOn, matching the dispatch above. For
                    ' example, code 23 named "Ruched" gets a sloper, but code 23 named "Dolman"
                    ' does not.
                    Case 22, 23, 24 : If Not bCutOn Then Call SleeveSloper()
                    Case 32
                        If udtStyleText.UStyle <> "Warm Up" And udtStyleText.UStyle <> "Warm Up" Then
                            Call SleeveSloper()
                        End If
                    Case Else
                        Call SleeveSloper()
                End Select
            End If

        End If

        ' Visibility is restored before the cuff step. DrawSleeveCuff hides the canvas again, but
        ' it does not clear it, so the cuff pieces are added beside the sleeve pieces.
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If

        If udtStyle.SleeveCuff > 0 Then
            Call DrawSleeveCuff()
        End If


    End Sub
    ''' <summary>
    ''' This routine never clears the canvas, so its pieces are added to whatever is already drawn.
    ''' When DrawSleeve calls it, that is the sleeve.
    ''' </summary>
    Friend Sub DrawSleeveCuff()
        gActiveCAD.Visible = False

        Select Case udtStyle.SleeveCuff
            Case 23
                ' The faced-zipper cuff (23) is drawn for any sleeve code except 100.
                If udtStyle.SleeveStyle <> 100 Then
                    Call DrawSleeveFacedZipperFacing(0)
                End If
            Case 21 : Call SleeveHemBinding()
            Case 20 : Call DrawSleeveHemFacing(udtSetting.SleeveLength, 0)
            Case 22 : Call FoldBackCuff()
            Case 1 : Call BarrelCuff()
            ' The French cuff draws its own FacingPlacket, which is why the placket choice below
            ' is skipped for cuff 2.
            Case 2
                Call FrenchCuff()
                Call FacingPlacket()
            Case 3 : Call KnitCuff()
            Case 4 : Call WesternCuff()
            Case 5 : Call FlounceCuff()
            Case 6 : Call OffsetFlounceCuff()
            ' Cuff code 7, like any unlisted code, draws no cuff, but the placket step below still
            ' runs for it.
            Case 7
            Case 8 : Call RibbingCuff()
            Case 9 : Call WingCuff()
            Case 10 : Call HandkerchiefCuff()
            Case 11 : Call StandOutCuff()
            Case 12 : Call AngledCuff()
            Case 13 : Call TabbedCuff()
            Case 14 : Call MockFrenchCuff()
            Case 15 : Call PetalCuff()
            Case 16 : Call RuffleCuff()
            Case 17 : Call TieCuff()
            Case 18 : Call PleatedCuff()
            Case 19 : Call ShirtCuff()
        End Select

        ' The placket comes from SleevePlacket for every cuff but 2. For example, cuff 2 with
        ' placket 1 yields only the French cuff's FacingPlacket and no TailoredPlacket.
        If udtStyle.SleeveCuff <> 2 Then
            Select Case udtStyle.SleevePlacket
                Case 1 : Call TailoredPlacket()
                Case 2 : Call BiasPlacket()
                Case 3 : Call FacingPlacket()
            End Select
        End If

        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Slots 1 to 4 hold pockets and slots 5 to 8 hold flaps. Each slot passes its index to the
    ''' piece routine and uses the size combos at the same index. After the slots, the lower pocket
    ''' is drawn from its numeric code, and then all pieces are made into blocks and laid out.
    ''' </summary>
    Friend Sub DrawPocket()
        Dim i As Integer
        Dim sPocket As String = ""

        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        For i = 1 To 4
            Select Case i
                Case 1 : sPocket = udtStyleText.Pocket1
                Case 2 : sPocket = udtStyleText.Pocket2
                Case 3 : sPocket = udtStyleText.Pocket3
                Case 4 : sPocket = udtStyleText.Pocket4

            End Select
            ' Any slot text other than "No Pocket" reads the size combos, even text that matches
            ' no case below, which then draws nothing.
            If sPocket <> "No Pocket" Then
                ' The shared UPocketHeight and UPocketWidth settings are overwritten for every
                ' slot, just before that slot's routine runs. Dividing by udtGlobal.dUnits
                ' converts the combo text into drawing units, so text "5" with dUnits 2 gives 2.5.
                ' CDbl raises on non-numeric text, and nothing here catches it.
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(i).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(i).Text) / udtGlobal.dUnits
                Select Case sPocket
                    Case "Accordion" : Call AccordionPocket(i)
                    Case "Angled" : Call AngledPocket(i)
                    Case "Banded" : Call BandedPocket(i)
                    Case "Baseball" : Call BaseballPocket(i)
                    Case "Bellows" : Call BellowsPocket(i)
                    Case "Box" : Call BoxPocket(i)
                    Case "Cargo" : Call UpperCargoPocket(i)
                    Case "Chevron" : Call ChevronPocket(i)
                    Case "Diamond" : Call DiamondPocket(i)
                    Case "Gathered" : Call GatheredBandPocket(i)
                    Case "Gusset" : Call GussetPatchPocket(i)
                    Case "Hoodie" : Call HoodiePocket(i)
                    Case "Jeans" : Call JeansPatchPocket(i)
                    Case "Patch" : Call PatchPocket(i)
                    Case "Pleated Horizontal" : Call PleatedHorizontalPocket(i)
                    Case "Pleated Vertical" : Call PleatedVerticalPocket(i)
                    Case "Pointed" : Call PointedPocket(i)
                    Case "Round" : Call RoundPocket(i)
                    Case "Scalloped" : Call ScallopedPocket(i)
                    Case "Tab" : Call TabPocket(i)
                    Case "Tulip" : Call TulipPocket(i)
                    Case "Tucked" : Call BandedTuckedPocket(i)
                    Case "Vee Patch" : Call VeePatchPocket(i)
                    Case "Welt" : Call UpperWeltPocket(i)
                    Case "Zip Patch" : Call ZipPatchPocket(i)
                End Select
            End If
        Next i
        ' Flap slots use the same pattern as the pocket slots. The index i (5 to 8) goes to the
        ' flap routine and selects the size combos.
        For i = 5 To 8
            Select Case i
                Case 5 : sPocket = udtStyleText.Pocket5
                Case 6 : sPocket = udtStyleText.Pocket6
                Case 7 : sPocket = udtStyleText.Pocket7
                Case 8 : sPocket = udtStyleText.Pocket8

            End Select
            If sPocket <> "No Flap" Then
                udtSetting.UPocketHeight = CDbl(cmbPocketHeight(i).Text) / udtGlobal.dUnits
                udtSetting.UPocketWidth = CDbl(cmbPocketWidth(i).Text) / udtGlobal.dUnits
                Select Case sPocket
                    Case "Rectangle" : Call RectangleFlap(i)
                    Case "Triangle" : Call TriangleFlap(i)
                    Case "Chevron" : Call ChevronFlap(i)
                    Case "Pleated" : Call PleatedFlap(i)
                    Case "Angled" : Call SlantFlap(i)
                    Case "Tucked" : Call TuckedFlap(i)
                    Case "Bellows" : Call BellowsFlap(i)
                    Case "Round" : Call RoundFlap(i)
                    Case "Tulip" : Call TulipFlap(i)
                    Case "Scalloped" : Call ScallopedFlap(i)
                    Case "Pointed" : Call PointedFlap(i)
                    Case "Diamond" : Call DiamondFlap(i)
                    Case "Tab" : Call TabFlap(i)
                End Select


            End If


        Next i
        ' Only interface style 1 passes the lower-pocket style name and both lower-pocket size
        ' settings to GetDefaultPocketSizes before the lower pocket is drafted.
        If udtGlobal.InterfaceStyle = 1 Then
            Call GetDefaultPocketSizes(udtStyleText.LPocket, udtSetting.LPocketHeight, udtSetting.LPocketWidth)
        End If
        Select Case udtStyle.LPocket
            Case 1 : Call ZipPouchPocket()
            Case 2 : Call WeltPocket()
            Case 8 : Call SlashPocket()
            Case 3
                Select Case giGarmentType
                    Case 2
                        ' For garment type 2, a finished length no more than 1 past the hip depth
                        ' gets the upper inseam pocket. For example, with HipDepth 8, FinLength 9
                        ' gives UpperInseamPocket and 9.5 gives InseamPocket.
                        If udtSetting.FinLength <= udtSetting.HipDepth + 1 Then
                            Call UpperInseamPocket()
                        Else
                            Call InseamPocket()
                        End If
                    Case Else
                        Call InseamPocket()
                End Select
            Case 10 : Call FrontHipPocket()
            Case 4 : Call ControlPocketBag()
            Case 5, 6, 7, 9 : Call PocketBag()
        End Select

        ' This local dUnits of 1 is separate from udtGlobal.dUnits. Only this 1 is passed to
        ' NonOverlapSymbols.
        Dim dUnits As Double = 1

        ' Blocks are created from everything on the canvas. The non-overlap layout runs only when
        ' something was drawn, for example not when every slot says "No Pocket"/"No Flap" and
        ' LPocket is 0.
        Call modConvertPatterns.CreateBlocks(gActiveCAD)

        If gActiveCAD.IsDrawingEmpty() = False Then gActiveCAD.NonOverlapSymbols(dUnits)

        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If
    End Sub
    Friend Sub DrawAccessories()
        gActiveCAD.Visible = False
        gActiveCAD.ClearDrawing()
        Dim sDraw As String
        ' The choice is made by the style name. Four styles (Neck Roll, Eye Mask, Bath Mitt,
        ' Turban) load a prepared .las drawing from the Drawings\Accessories folder under
        ' gsSystemPath, the other listed names are drafted in code, and unlisted names leave the
        ' canvas empty.
        Select Case udtStyleText.UStyle
            Case "Bath Wrap" : Call SpaWrap()
            Case "Neck Roll" : sDraw = gsSystemPath & "\Drawings\Accessories\NeckRoll.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Neck Pillow" : Call NeckPillow()
            Case "Eye Mask" : sDraw = gsSystemPath & "\Drawings\Accessories\EyeMask.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Bath Mitt" : sDraw = gsSystemPath & "\Drawings\Accessories\BathMitt.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Turban" : sDraw = gsSystemPath & "\Drawings\Accessories\Turban.las" : gActiveCAD.LoadLAS(sDraw)
            Case "Thumbed Mitts" : Call ThumbedMitts()
            Case "Sun Hat" : Call SunHat()
            Case "Rain Hat" : Call RainHat()
            Case "Winter Hat" : Call WinterHat()
            Case "Armband Case" : Call ArmbandCase()
            Case "Garment Bag" : Call GarmentBag()
            Case "Bottle Carrier" : Call BottleCarrier()
            Case "Locker Caddy" : Call LockerCaddy()
            Case "Yoga Mat Bag" : Call YogaBag()
            Case "Laundry Bag" : Call DrawstringBag()
            Case "Hand Warmer" : Call MuffReticule()
        End Select
        If udtGlobal.InterfaceStyle = 0 Or gbReleaseMode = False Then
            gActiveCAD.Visible = True
        End If


    End Sub
    ''' <summary>
    ''' Yoga mat bag: a tube udtAccess.Circum around and udtAccess.Height long with a drawstring casing
    ''' 1 to 1.5 below the top (as DrawstringBag), and a round base of the same circumference.
    ''' </summary>
    Friend Sub YogaBag()
        Dim P0, P1 As Point2d
        Dim dW As Double = udtAccess.Circum
        Dim dH As Double = udtAccess.Height
        ' The base radius comes from the bag's circumference: r = C / (2π). For example, Circum 20
        ' gives r ≈ 3.18.
        Dim dR As Double = udtAccess.Circum / (2 * Math.PI)

        ' The tube piece goes on layer 100 in the front colour. It is a rectangle from (0,0) to
        ' (Circum, Height), drawn as four separate lines starting with the top edge.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        P0.X = 0 : P0.Y = dH : P1.X = dW : P1.Y = dH
        AddLineBP(P0, P1)
        P0.X = 0 : P0.Y = 0 : P1.X = 0 : P1.Y = dH
        AddLineBP(P0, P1)
        P0.X = dW : P0.Y = dH : P1.X = dW : P1.Y = 0
        AddLineBP(P0, P1)
        P0.X = dW : P0.Y = 0 : P1.X = 0 : P1.Y = 0
        AddLineBP(P0, P1)
        ' Two marking lines at 1 and 1.5 below the top edge mark the drawstring casing.
        P0.X = 0 : P0.Y = dH - 1 : P1.X = dW : P1.Y = dH - 1
        DrawMarkings(P0, P1)
        P0.X = 0 : P0.Y = dH - 1.5 : P1.X = dW : P1.Y = dH - 1.5
        DrawMarkings(P0, P1)
        P0.X = dW / 2 : P0.Y = dH / 2 : gsPieceName = "Yoga Mat Bag" : DrawText(P0, 100)

        ' The base goes on its own layer (104) in the back colour, so it is kept apart from the
        ' tube piece.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        ' The base centre sits half-way across and dR + 2 below the tube's bottom edge, so the
        ' circle clears it by 2. For example, r ≈ 3.18 puts the centre at y ≈ -5.18 and the
        ' circle's top at -2.
        P0.X = dW / 2 : P0.Y = -(dR + 2)
        ' P1 lies dR to the right of the centre, so the two points passed to AddCircleBP fix both
        ' the centre and the radius.
        P1.X = P0.X + dR : P1.Y = P0.Y
        AddCircleBP(P0, P1)
        gsPieceName = "Yoga Mat Bag Base" : DrawText(P0, 104)
    End Sub
End Module
