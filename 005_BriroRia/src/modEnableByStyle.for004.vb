' modEnableByStyle routines of modEnableByStyle.vb that 004 also compile (linked).
Imports System.Windows.Forms
Imports DevExpress.XtraEditors

Partial Module modEnableByStyle

    ''' <summary>
    ''' Only garment types 2 through 5 are handled; for any other type, the waist-fit controls and
    ''' cmbWaistEase keep whatever state they had. The first list of loose styles locks the fit to
    ''' Straight. The second list of vests and bodysuits locks it to ClosedDart. Every other style
    ''' re-enables the choice.
    ''' </summary>
    Friend Sub EnableWaistFitByStyle()
        Try
            Select Case giGarmentType
                Case 2 To 5
                    ' The match is on the style's display text, so a style is caught only if its
                    ' text equals one of the strings below.
                    Select Case udtStyleText.UStyle
                        Case "Casual Shirt", "Pinafore", "Dress Shirt", "Sweatshirt", "Side Placket", "Tie Front",
                                 "Oversized Shirt", "Bolero Vest", "Box", "Overalls", "Oversized", "Cropped", "Crop Top", "Cape",
                                 "Capelet", "Jeans", "Bolero", "Shrug", "Hoodie", "Hooded Wrap", "Poncho", "Layered Cape",
                                 "Pleated Shrug", "Petal Capelet", "Cloak", "Peasant", "Caftan"
                            AllFormSettings.EnableWaistFit(False, WaistFit.Straight)
                            cmbWaistEase.Enabled = False
                        Case "Ribbing Inset", "Bib Top", "Formal Vest", "Classic Vest", "Pinafore Vest", "Bodysuit",
                                "Leotard", "Skirted Leotard"
                            AllFormSettings.EnableWaistFit(False, WaistFit.ClosedDart)
                            cmbWaistEase.Enabled = False
                        Case Else
                            ' The stored udtStyle.WaistFit is passed back in, so re-enabling the
                            ' control keeps the earlier choice rather than a default.
                            AllFormSettings.EnableWaistFit(True, udtStyle.WaistFit)
                            cmbWaistEase.Enabled = True
                    End Select
            End Select

        Catch ex As Exception
            ' Any exception is handed to GeneralError with the current method's name as the
            ' message. The remaining enabling is skipped, but no error reaches the caller.
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets which hemline sweep choices are open and, for some styles, forces the sweep value. This
    ''' covers skirts and dresses (types 3 and 8) and tops and outerwear (types 2 and 4). Other
    ''' garment types meet only the V-neckline check at the end.
    ''' </summary>
    Friend Sub EnableHemSweepByStyle()
        Select Case giGarmentType
            Case 3, 8 'dress, skirt

                Select Case udtStyleText.LStyle
                    Case "Box Pleats", "Knife Pleats", "Gathered", "Circle", "Slinky", "Handkerchief", "Inset Hem", "Tiered",
                        "Paper Bag", "Flounced", "Asymmetrical", "Eight Panel", "Sarong", "Chevron", "Dirndl",
                        "Crinoline", "Petticoat", "Hoop Skirt", "Scarf Hem", "Draped", "Wrap", "Puzzle", "A-Line"
                        ' These full or shaped skirt styles switch off the sweep choice and also
                        ' both hip combo boxes. The stored sweep value is not changed at this
                        ' step.
                        AllFormSettings.EnableHemlineSweep(False)
                        cmbHipEase.Enabled = False
                        cmbHipDepth.Enabled = False
                    Case "Trouser Pleats", "Jeans"
                        AllFormSettings.EnableHemlineSweep(True)
                        ' Trouser-pleat and jeans skirts keep the sweep choice but not Flared. A
                        ' Flared value already set becomes Straight and the Straight button is
                        ' checked, so the stored value does not sit on a disabled button.
                        HemSweepBtns(eSweepType.Flared).Enabled = False
                        If udtStyle.HemlineSweep = eSweepType.Flared Then
                            udtStyle.HemlineSweep = eSweepType.Straight
                            udtStyleText.HemlineSweep = "Straight"
                            HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                        End If
                    Case Else
                        AllFormSettings.EnableHemlineSweep(True)
                End Select

                'Set the default value for all fitted skirt/dress styles
                Select Case udtStyleText.LStyle
                    ' Box Pleats and A-Line always end up Flared, even while a style is loading,
                    ' and the hip combos are disabled again. Every other skirt or dress resets to
                    ' Straight only when gbLoadStyle is False, so a loaded style keeps its saved
                    ' sweep. The matching button is checked in both branches.
                    Case "Box Pleats", "A-Line"
                        udtStyle.HemlineSweep = eSweepType.Flared
                        udtStyleText.HemlineSweep = "Flared"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                        cmbHipEase.Enabled = False
                        cmbHipDepth.Enabled = False

                    Case Else
                        If Not gbLoadStyle Then
                            udtStyle.HemlineSweep = eSweepType.Straight
                            udtStyleText.HemlineSweep = "Straight"
                        End If
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                End Select


            Case 2, 4 'tops and outerwear
                Select Case udtStyleText.UStyle
                    Case "Casual Shirt", "Sweatshirt", "Ballerina", "Classic Vest", "Pinafore Vest", "Bolero Vest",
                        "Tie Front", "Jeans", "Bolero", "Shrug", "Layered Cape", "Pleated Shrug",
                        "Petal Capelet", "Scarf Wrap", "Hooded Wrap", "Cloak", "Cape", "Capelet", "Poncho",
                        "Peplum", "Cropped", "Oversized", "Oversized Shirt", "Box", "Tail Coat", "Dress Shirt",
                        "Hoodie", "Puzzle", "Formal Vest", "Caftan", "Crop Top", "Ribbing Inset"
                        ' For these top styles, the sweep is forced to Straight regardless of
                        ' gbLoadStyle, so a loaded Flared sweep is overwritten.
                        AllFormSettings.EnableHemlineSweep(False)
                        udtStyle.HemlineSweep = eSweepType.Straight
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    Case Else
                        ' Enable hip fields for load style
                        cmbHipEase.Enabled = True
                        ' Within this method, only tops outside the list above turn the hip combos
                        ' on. The skirt and dress branch only ever turns them off.
                        cmbHipDepth.Enabled = True

                        AllFormSettings.EnableHemlineSweep(True)

                End Select

        End Select

        'Disable hemline sweep for V neckline
        Select Case udtStyle.FNeckline
            ' This runs after the garment-type blocks, so a V front neckline disables the sweep
            ' choice for every garment type, even one just enabled. The stored sweep value itself
            ' is left unchanged.
            Case eFNeckline.V
                AllFormSettings.EnableHemlineSweep(False)
        End Select

    End Sub

    ''' <summary>
    ''' Decides which hemline shape buttons are available. Where a shape becomes unavailable, it
    ''' moves udtStyle.HemShape and its text to Straight and checks that button. The blocks run in
    ''' order, and after the style blocks every later check only disables. A shape opened by the
    ''' style block can therefore still be closed by the garment-type, closure, neckline,
    ''' hemline-treatment or Peasant checks that follow.
    ''' </summary>
    Friend Sub EnableHemShapeByStyle()

        Select Case giGarmentType
            Case 3, 8 'dress, skirt

                Select Case udtStyleText.LStyle
                    Case "Knife Pleats", "Box Pleats", "Gathered", "Circle", "Slinky", "Handkerchief", "Inset Hem",
                      "Tiered", "Paper Bag", "Flounced", "Asymmetrical", "Eight Panel", "Sarong", "Chevron", "Dirndl",
                      "Crinoline", "Petticoat", "Hoop Skirt", "Scarf Hem", "Draped", "Wrap", "Puzzle", "A-Line"
                        ' Only the buttons are disabled here; the value is not touched, so a shape
                        ' saved with the style is kept behind the disabled buttons.
                        AllFormSettings.EnableHemShape(False)
                    ' When the sweep is Flared, EnableHemShape is not called at all. The buttons
                    ' then stay as they were before this method ran.
                    Case Else
                        ' This handles Waist Length and No Sideseam Sheath dresses set to STRAIGHT
                        If udtStyle.HemlineSweep <> eSweepType.Flared Then AllFormSettings.EnableHemShape(True)

                End Select
                Select Case udtStyleText.LStyle
                    ' Gored keeps the other shapes but loses StairHalf. A StairHalf value is reset
                    ' even while loading, since gbLoadStyle is not checked here. For example, a
                    ' Gored skirt saved with StairHalf opens with Straight checked.
                    Case "Gored" 'do not need to disable all bodices for "No Sideseam" style
                        HemShapeBtns(eHemShape.StairHalf).Enabled = False
                        Select Case udtStyle.HemShape
                            Case eHemShape.StairHalf
                                udtStyle.HemShape = eHemShape.Straight
                                udtStyleText.HemShape = "Straight"
                                HemShapeBtns(udtStyle.HemShape).Checked = True
                        End Select

                End Select
            Case Else 'tops, bodices, outerwear
                Select Case udtStyleText.UStyle
                    Case "Ballerina"
                        ' Ballerina drops StairHalf the same way, and the second style pass below
                        ' also removes Pointed for it.
                        HemShapeBtns(eHemShape.StairHalf).Enabled = False
                        Select Case udtStyle.HemShape
                            Case eHemShape.StairHalf
                                udtStyle.HemShape = eHemShape.Straight
                                udtStyleText.HemShape = "Straight"
                                HemShapeBtns(udtStyle.HemShape).Checked = True
                        End Select

                    Case "Sweatshirt", "Classic Vest", "Pinafore", "Pinafore Vest", "Bolero Vest",
                        "Tie Front", "Jeans", "Bolero", "Shrug", "Layered Cape", "Pleated Shrug"
                        AllFormSettings.EnableHemShape(False)

                    Case "Petal Capelet", "Scarf Wrap", "Hooded Wrap", "Cloak", "Cape", "Poncho", "Peplum",
                            "Cropped", "Oversized", "Oversized Shirt", "Box", "Tail Coat", "Dress Shirt", "Hoodie", "Puzzle",
                            "Formal Vest", "Peasant", "Caftan", "Crop Top", "Ribbing Inset"
                        'Disable Hemline Shape button
                        AllFormSettings.EnableHemShape(False)

                    ' Weskit disables the whole shape choice yet forces V-Center, so that shape is
                    ' fixed for this style rather than chosen.
                    Case "Weskit"
                        AllFormSettings.EnableHemShape(False)
                        udtStyle.HemShape = eHemShape.VCenter
                        udtStyleText.HemShape = "V-Center"
                        HemShapeBtns(udtStyle.HemShape).Checked = True

                    ' As with skirts, a Flared sweep skips the enable call and leaves the buttons
                    ' unchanged.
                    Case Else
                        '  This dims straight if HemlineSweep = Flared
                        If udtStyle.HemlineSweep <> eSweepType.Flared Then AllFormSettings.EnableHemShape(True)
                End Select

                ' A second pass over the top style removes single shapes after the general enable
                ' above. Deco loses both Pointed and StairHalf, and a value on either becomes
                ' Straight.
                Select Case udtStyleText.UStyle
                    Case "Side Placket", "Ballerina", "Casual Shirt"
                        HemShapeBtns(eHemShape.Pointed).Enabled = False
                        Select Case udtStyle.HemShape
                            Case eHemShape.Pointed
                                udtStyle.HemShape = eHemShape.Straight
                                udtStyleText.HemShape = "Straight"
                                HemShapeBtns(udtStyle.HemShape).Checked = True
                        End Select

                    Case "Deco"
                        HemShapeBtns(eHemShape.Pointed).Enabled = False
                        HemShapeBtns(eHemShape.StairHalf).Enabled = False
                        Select Case udtStyle.HemShape
                            Case eHemShape.Pointed, eHemShape.StairHalf
                                udtStyle.HemShape = eHemShape.Straight
                                udtStyleText.HemShape = "Straight"
                                HemShapeBtns(udtStyle.HemShape).Checked = True
                        End Select

                    Case "Capelet"

                        ' Capelet turns Straight and Flared back on individually. This is the only
                        ' place in this method that enables single shape buttons rather than the
                        ' whole group.
                        HemShapeBtns(eHemShape.Straight).Enabled = True
                        HemShapeBtns(eHemShape.Flared).Enabled = True

                End Select

        End Select

        'Disables Pointed selection for dresses and skirts
        Select Case giGarmentType
            Case 3, 8
                ' Pointed is never offered on dresses and skirts. However, an existing Pointed
                ' value is reset only when no style is being loaded.
                HemShapeBtns(eHemShape.Pointed).Enabled = False
                'Go to straight if pointed

                If Not gbLoadStyle And udtStyle.HemShape = eHemShape.Pointed Then
                    udtStyle.HemShape = eHemShape.Straight
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If
        End Select

        'Dims flared for some bodice closures
        Select Case giGarmentType
            Case 2, 4
                ' The front closures listed here remove the Flared shape, and the back closures
                ' below remove EightPoint. Both resets are skipped during loading.
                Select Case udtStyle.UClosure
                    Case eClosure.Zipper, eClosure.CfDrawstrings, eClosure.None, eClosure.CfButtons
                        HemShapeBtns(eHemShape.Flared).Enabled = False
                        'Go to straight if flared

                        If Not gbLoadStyle And udtStyle.HemShape = eHemShape.Flared Then
                            udtStyle.HemShape = eHemShape.Straight
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                        End If
                End Select
                Select Case udtStyle.BClosure
                    Case eClosure.CfFly, eClosure.CbDrawstring
                        HemShapeBtns(eHemShape.EightPoint).Enabled = False
                        'Go to straight if Eight Point
                        If Not gbLoadStyle And udtStyle.HemShape = eHemShape.EightPoint Then
                            udtStyle.HemShape = eHemShape.Straight
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                        End If

                End Select
        End Select

        'Disable some Hemline Shapes with Sweetheart Neckline
        Select Case udtStyle.FNeckline
            Case eFNeckline.Sweetheart
                ' Unlike the checks above, the Sweetheart reset does not look at gbLoadStyle. A
                ' loaded QuarterCircle, VCenter or Flared shape is therefore replaced with
                ' Straight.
                HemShapeBtns(eHemShape.VCenter).Enabled = False
                HemShapeBtns(eHemShape.Flared).Enabled = False
                HemShapeBtns(eHemShape.QuarterCircle).Enabled = False
                'Go to straight if Sweetheart
                Select Case udtStyle.HemShape
                    Case eHemShape.QuarterCircle, eHemShape.VCenter, eHemShape.Flared
                        udtStyle.HemShape = eHemShape.Straight
                        udtStyleText.HemShape = "Straight"
                        HemShapeBtns(udtStyle.HemShape).Checked = True
                End Select

            Case eFNeckline.V, eFNeckline.ShapedV
                ' V and ShapedV lock the whole shape choice. The reset to Straight is skipped
                ' while loading, which leaves the saved shape in place behind disabled buttons.
                AllFormSettings.EnableHemShape(False)
                If gbLoadStyle = False Then
                    udtStyle.HemShape = eHemShape.Straight
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If
        End Select

        'Dims hem shape if hemline treatment others than none selected
        'Updated based on PD Document 8/2010
        If udtStyle.HemlineTreatment > 0 Then
            ' Any hemline treatment above the zero value locks the shape choice.
            ' EnableHemlineTreatmentByStyle does the reverse and locks the treatment when the
            ' shape is above Straight, so each setting can lock the other.
            AllFormSettings.EnableHemShape(False)
            If gbLoadStyle = False Then
                udtStyle.HemShape = eHemShape.Straight
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If
        End If

        'Dims Hem Shape if Peasant
        Select Case udtStyleText.UStyle
            Case "Peasant"
                ' Peasant was already disabled by the top-style block, but that block left the
                ' value alone. This later check also resets it when not loading.
                AllFormSettings.EnableHemShape(False)
                If gbLoadStyle = False Then
                    udtStyle.HemShape = eHemShape.Straight
                    udtStyleText.HemShape = "Straight"
                    HemShapeBtns(udtStyle.HemShape).Checked = True
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Enables or locks the hemline treatment choice by garment type, resetting it to None where a
    ''' style cannot take one. Skirts and dresses use udtStyle.HemlineTreatment, and pants (types 5
    ''' and 6) use udtStyle.PantsHemline with the pants hemline controls. Any other type falls to
    ''' the top-style list. The V-neckline and hem-shape checks at the end then apply to every type.
    ''' </summary>
    Friend Sub EnableHemlineTreatmentByStyle()

        Select Case giGarmentType
            Case 3, 8 'dress, skirt

                Select Case udtStyleText.LStyle
                    Case "Box Pleats", "Knife Pleats", "Circle", "Slinky", "Handkerchief", "Inset Hem", "Tiered", "Paper Bag",
                     "Flounced", "Asymmetrical", "Eight Panel", "Sarong", "Chevron", "Dirndl", "Crinoline", "Petticoat",
                         "Hoop Skirt", "Scarf Hem", "Draped", "Wrap"
                        'Disable Hemline Treatment button and reset to none
                        AllFormSettings.EnableHemTreatment(False)
                        udtStyle.HemlineTreatment = eHemlineTreatment.None
                        udtStyleText.HemlineTreatment = "None"
                        ' The reset to None here happens even while a style is being loaded.
                        HemBtns(udtStyle.HemlineTreatment).Checked = True

                    Case "Gathered"
                        ' All treatment buttons are switched off, then None and Drawstring are
                        ' turned back on, leaving only those two selectable. A current Facing
                        ' value is left as it is; any other value, Drawstring included, becomes
                        ' None.
                        AllFormSettings.EnableHemTreatment(False)
                        HemBtns(eHemlineTreatment.None).Enabled = True
                        HemBtns(eHemlineTreatment.Drawstring).Enabled = True
                        If udtStyle.HemlineTreatment <> eHemlineTreatment.Facing Then
                            udtStyle.HemlineTreatment = eHemlineTreatment.None
                            udtStyleText.HemlineTreatment = "None"
                            HemBtns(udtStyle.HemlineTreatment).Checked = True
                        End If

                    Case "Yoked"
                        ' For a yoked skirt, the yoke's text decides, with the same two outcomes
                        ' as the skirt styles above. Circle, Pleated, Handkerchief and Draped
                        ' yokes get a full lock with None. A Gathered yoke gets the None and
                        ' Drawstring pair.
                        Select Case udtStyleText.LYoke
                            Case "Circle", "Pleated", "Handkerchief", "Draped"
                                AllFormSettings.EnableHemTreatment(False)
                                udtStyle.HemlineTreatment = eHemlineTreatment.None
                                udtStyleText.HemlineTreatment = "None"
                                HemBtns(udtStyle.HemlineTreatment).Checked = True
                            Case "Gathered"
                                AllFormSettings.EnableHemTreatment(False)
                                HemBtns(eHemlineTreatment.None).Enabled = True
                                HemBtns(eHemlineTreatment.Drawstring).Enabled = True
                                If udtStyle.HemlineTreatment <> eHemlineTreatment.Facing Then
                                    udtStyle.HemlineTreatment = eHemlineTreatment.None
                                    udtStyleText.HemlineTreatment = "None"
                                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                                End If
                            Case Else
                                AllFormSettings.EnableHemTreatment(True)
                        End Select
                    Case Else
                        AllFormSettings.EnableHemTreatment(True)
                End Select

                'If dress or skirt is closed by Elastic, turn off hem options
                If udtStyle.LClosure = eClosure.Elastic Then
                    ' An elastic lower closure overrides every style decision above it and forces
                    ' None.
                    AllFormSettings.EnableHemTreatment(False)
                    udtStyle.HemlineTreatment = eHemlineTreatment.None
                    udtStyleText.HemlineTreatment = "None"
                    HemBtns(udtStyle.HemlineTreatment).Checked = True
                End If

            Case 5, 6 'pants

                Select Case udtStyleText.LStyle
                    Case "Wrap Pants", "Briefs", "Contoured", "Dojo Pants", "Work Out", "Tap Shorts",
                        "Running Shorts", "Bloomers", "Boxers", "Tiered", "Puzzle", "Side Placket"
                        ' These pants styles lock the pants hemline and set it to None. Other
                        ' pants styles re-enable it.
                        modPantsNavigation.EnablePantsHemlines(False)
                        udtStyle.PantsHemline = ePantsHemline.None
                        udtStyleText.PantsHemline = "None"
                        HemBtns(udtStyle.PantsHemline).Checked = True
                    Case Else
                        modPantsNavigation.EnablePantsHemlines(True)
                End Select

                Select Case udtStyleText.LStyle
                    Case "Sweat Pants", "Convertible", "No Sideseam", "Pegged", "Sailor", "Panel"
                        ' Facing and Applique are removed for these pants styles, and a current
                        ' value on either becomes None.
                        PantHemBtns(ePantsHemline.Facing).Enabled = False
                        PantHemBtns(ePantsHemline.Applique).Enabled = False
                        Select Case udtStyle.PantsHemline
                            Case ePantsHemline.Facing, ePantsHemline.Applique
                                udtStyle.PantsHemline = ePantsHemline.None
                                udtStyleText.PantsHemline = "None"
                                HemBtns(udtStyle.PantsHemline).Checked = True
                        End Select

                End Select

            Case Else 'tops, bodices, outerwear
                Select Case udtStyleText.UStyle
                    Case "Pinafore", "Dress Shirt", "Caftan", "Classic Vest", "Pinafore Vest", "Bolero Vest",
                         "Jeans", "Bolero", "Shrug", "Hooded Wrap", "Poncho", "Side Placket", "Tail Coat", "Layered Cape",
                           "Petal Capelet", "Cloak", "Formal Vest", "Scarf Wrap", "Sweatshirt", "Tie Front", "Pleated Shrug"
                        'Disable Hemline Treatment button and reset to none
                        AllFormSettings.EnableHemTreatment(False)
                        ' Listed tops, vests and wraps get no hemline treatment, and the value is
                        ' reset regardless of gbLoadStyle.
                        udtStyle.HemlineTreatment = eHemlineTreatment.None
                        udtStyleText.HemlineTreatment = "None"
                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                    Case Else
                        AllFormSettings.EnableHemTreatment(True)
                End Select
        End Select

        'Dims hemline treatment for V neckline
        Select Case udtStyle.FNeckline
            Case eFNeckline.V
                'Go to Hemline Treatment None

                AllFormSettings.EnableHemTreatment(False)
                ' A V front neckline locks the treatment and sets it to None for every garment
                ' type. It runs after the type blocks and overrides them.
                udtStyle.HemlineTreatment = eHemlineTreatment.None
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
        End Select

        ' Ruffles do not work if hemline shape is changed
        'Disables hem treatment when a hemline shape other than Straight is selected
        If udtStyle.HemShape > eHemShape.Straight Then
            ' Only the controls are disabled here; the current treatment value is not reset when
            ' the hem shape is above Straight.
            AllFormSettings.EnableHemTreatment(False)
        End If

    End Sub

    ''' <summary>
    ''' Enables or clears the front and back box and kick pleats and the side-seam box pleat. Each
    ''' block either turns a check box on, or turns it off together with its Checked state and the
    ''' matching udtStyle flag. The blocks run in sequence, so a pleat enabled by the closure checks
    ''' can still be cleared by a later neckline, collar, garment-type, sweep, style or hem-shape
    ''' check.
    ''' </summary>
    Friend Sub EnablePleatsByStyle()

        Try

            'Turn on pleat based on then opening
            Select Case udtStyle.UClosure 'Changed from UType TFS 2095 11-10-11
                Case eClosure.CfFly
                    ' A front fly rules out a front box pleat but allows a front kick pleat.
                    ' Zipper and drawstring fronts below do the opposite. Closures not listed
                    ' leave both front controls untouched.
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkFKickPleat.Enabled = True
                Case eClosure.Separating, eClosure.Elastic, eClosure.None, eClosure.CfButtons, eClosure.ExcludeNeckline
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
                Case eClosure.Zipper, eClosure.CfDrawstrings 'dresses
                    chkCfBoxPleat.Enabled = True
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
            End Select

            ' The back works the same way: a zipper allows only the box pleat, a separating back
            ' allows only the kick pleat, and the listed closures allow neither.
            Select Case udtStyle.BClosure
                Case eClosure.Zipper
                    chkCbBoxPleat.Enabled = True
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
                Case eClosure.Separating
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    chkBKickPleat.Enabled = True
                Case eClosure.Elastic, eClosure.CfFly, eClosure.CbDrawstring
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
            End Select

            Select Case udtStyle.FNeckline
                Case eFNeckline.Jewel, eFNeckline.Oval, eFNeckline.Boat, eFNeckline.Cowl, eFNeckline.Scoop, eFNeckline.SquaredUShaped,
                    eFNeckline.Square, eFNeckline.WideSquared, eFNeckline.WideScoop, eFNeckline.UShaped, eFNeckline.Keyhole,
                      eFNeckline.SquaredKeyhole, eFNeckline.Halter, eFNeckline.OvalUShaped, eFNeckline.ScoopedV,
                       eFNeckline.WideScoopedV, eFNeckline.WideSquaredV, eFNeckline.MockTurtleneck
                    ' These necklines clear only the front box pleat; the next group clears the
                    ' front kick pleat as well.
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                Case eFNeckline.Sweetheart, eFNeckline.Off, eFNeckline.OffSquared, eFNeckline.Strapless,
                    eFNeckline.V, eFNeckline.ShapedV
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
            End Select

            Select Case udtStyle.BNeckline
                Case eBNeckline.Jewel, eBNeckline.Keyhole, eBNeckline.Halter, eBNeckline.Oval7, eBNeckline.HalterOval
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                ' Square backs clear the back kick pleat as well as the back box pleat.
                Case eBNeckline.Square, eBNeckline.SquareKeyhole
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
            End Select

            Select Case udtStyle.CollarStyle
                Case eCollarStyle.Chinese, eCollarStyle.OpenSplit, eCollarStyle.Sailor
                    ' These collars clear both front pleats, whatever the closure allowed.
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
            End Select

            Select Case giGarmentType
                Case 2, 5
                    ' Garment types 2 and 5 never keep kick pleats, even if the closures enabled
                    ' them.
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
            End Select

            'Side Seam Back Box Pleats
            Select Case udtStyle.HemlineSweep
                ' A Flared or StairWalk sweep clears the side-seam pleat. The style block that
                ' follows sets chkSfBoxPleat.Enabled in every branch, though, so only the cleared
                ' check and flag survive from this step.
                Case eSweepType.Flared, eSweepType.StairWalk
                    'Side seam pleats disabled when hemline sweep is not straight
                    'default to no pleats
                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SsBoxPleat = False

            End Select

            Select Case udtStyleText.UStyle

                'Box pleats only on full length dresses
                Case "Classic", "Sleeveless", "Jumper", "Raglan", "Dolman", "Kimono", "Tee Shirt", "Tank", "Sundress",
                        "Halter", "Peasant", "Scarf Wrap", "Bolero", "Bolero Vest", "Classic Vest", "Pinafore Vest", "Pinafore"
                    ' Side-seam box pleats need the finished length to reach the hip depth. For
                    ' example, FinLength 20 with HipDepth 22 clears the pleat. FinLength 40 with
                    ' HipDepth 22 enables the check box but leaves its Checked state as it was.
                    If udtSetting.FinLength < udtSetting.HipDepth Then
                        chkSfBoxPleat.Enabled = False
                        chkSfBoxPleat.Checked = False
                        udtStyle.SsBoxPleat = False
                    Else
                        chkSfBoxPleat.Enabled = True
                    End If
                Case Else
                    ' Every style not listed above has the side-seam pleat cleared.
                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SsBoxPleat = False
            End Select

            'Disable Back Box Pleat
            Select Case udtStyleText.UStyle
                Case "Ballerina", "Crop Top", "Cropped", "Ribbing Inset", "Sweatshirt", "Layered Cape", "Deco Cape",
                      "Pleated Shrug", "Petal Capelet", "Cloak", "Crossover Wrap", "Tie Front", "Pinafore Vest", "Pinafore",
                        "Bolero Vest", "Wrap", "Waistband", "Jeans", "Bolero", "Shrug", "Bib Top"
                    ' The back and front box pleat lists differ. For example, Twist is only in the
                    ' front list below, so it clears the front box pleat but not the back one.
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
            End Select

            'Disable Front Box Pleat
            Select Case udtStyleText.UStyle
                Case "Ballerina", "Crop Top", "Cropped", "Twist", "Sweatshirt", "Layered Cape", "Deco Cape", "Pleated Shrug",
                      "Petal Capelet", "Cloak", "Crossover Wrap", "Tie Front", "Pinafore Vest", "Pinafore", "Bolero Vest",
                        "Wrap", "Waistband", "Jeans", "Bolero", "Shrug", "Bib Top", "Ribbing Inset", "Scarf Wrap", "Deco",
                         "Puzzle", "Dress Shirt"
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
            End Select

            'Disable Front Kick Pleat
            Select Case udtStyleText.UStyle
                Case "Scarf Wrap", "Puzzle", "Pinafore", "Pinafore Vest", "Deco", "Ribbing Inset", "Ballerina", "Capelet",
                        "Box", "Sweatshirt", "Cropped", "Shrug", "Hoodie", "Hooded Wrap", "Kimono Robe", "Motorcyle",
                        "Layered Cape", "Poncho", "Petal Capelet", "Cloak", "Deco Cape", "Pleated Shrug", "Crossover Wrap"
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False
            End Select

            'Disable Back Kick Pleat
            Select Case udtStyleText.UStyle
                Case "Capelet", "Box", "Pinafore", "Pinafore Vest", "Sweatshirt", "Layered Cape", "Belted", "Cropped", "Peplum",
                    "Tail Coat", "Petal Capelet", "Deco Cape", "Pleated Shrug", "Crossover Wrap"
                    ' Styles in this list lose the back kick pleat even if a separating back
                    ' enabled it earlier.
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
            End Select

            'Disable Back Kick Pleat if hemshape is 2,5,7, or 8
            Select Case udtStyle.HemShape
                Case 2, 5, 7, 8
                    ' This runs last, so these hem shapes clear the back kick pleat even when a
                    ' closure enabled it.
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False

            End Select

        Catch ex As Exception
            Dim sMsg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Applies pleat rules by the lower body style. The tube, sheath, empire-waist and similar
    ''' styles listed first clear all five pleats. Other styles set the front and back pleats from
    ''' the closures, then allow the side-seam pleat unless the style is A_Line, Circle, DrapedTube,
    ''' GoreTube, StairHalf or Trumpet.
    ''' </summary>
    Friend Sub EnableDressSkirtPleatsByStyle()
        Try
            'Revised TFS 2095 11-07-2011

            'or dress goes straight through
            Select Case udtStyle.LStyle
                Case eBodyStyle.PullOn, eBodyStyle.Tight, eBodyStyle.Sheath,
                    eBodyStyle.Cummerbund, eBodyStyle.EmpireWaist, eBodyStyle.DecoTube,
                    eBodyStyle.NoSideSeam, eBodyStyle.BikerTube, eBodyStyle.MermaidGore

                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False

                    chkSfBoxPleat.Enabled = False
                    chkSfBoxPleat.Checked = False
                    udtStyle.SsBoxPleat = False
                    chkBKickPleat.Enabled = False
                    chkBKickPleat.Checked = False
                    udtStyle.BKickPleat = False
                    chkFKickPleat.Enabled = False
                    chkFKickPleat.Checked = False
                    udtStyle.FKickPleat = False

                Case Else 'Not Full Length Tube
                    'Only handle closing if not full length tube
                    'Front Opening
                    Select Case udtStyle.UClosure
                        ' Only zipper, drawstring and fly fronts are handled here. Any other front
                        ' closure leaves the front pleat controls as they were.
                        Case eClosure.Zipper, eClosure.CfDrawstrings
                            chkFKickPleat.Enabled = False
                            chkFKickPleat.Checked = False
                            udtStyle.FKickPleat = False
                            chkCfBoxPleat.Enabled = True
                        Case eClosure.CfFly
                            chkCfBoxPleat.Enabled = False
                            chkCfBoxPleat.Checked = False
                            udtStyle.CFBoxPleat = False
                            chkFKickPleat.Enabled = True
                    End Select

                    'Back Opening
                    Select Case udtStyle.BClosure
                        Case eClosure.Zipper
                            chkCbBoxPleat.Enabled = True
                            chkBKickPleat.Enabled = False
                            chkBKickPleat.Checked = False
                            udtStyle.BKickPleat = False
                        ' Here an elastic back allows the kick pleat, whereas EnablePleatsByStyle
                        ' clears both back pleats for an elastic back. Whichever method runs last
                        ' decides the final state.
                        Case eClosure.Separating, eClosure.Elastic
                            chkCbBoxPleat.Enabled = False
                            chkCbBoxPleat.Checked = False
                            udtStyle.CbBoxPleat = False
                            chkBKickPleat.Enabled = True
                    End Select

                    Select Case udtStyle.LStyle
                        Case eBodyStyle.A_Line, eBodyStyle.Circle, eBodyStyle.DrapedTube, eBodyStyle.GoreTube,
                                eBodyStyle.StairHalf, eBodyStyle.Trumpet
                            'No side placket pleats on circle, drape style, A-line,Stair, Gored, or Trumpet
                            chkSfBoxPleat.Enabled = False
                            chkSfBoxPleat.Checked = False
                            udtStyle.SsBoxPleat = False
                        Case Else
                            ' All other non-tube styles re-enable the side-seam pleat without
                            ' checking it.
                            chkSfBoxPleat.Enabled = True
                    End Select

            End Select

        Catch ex As Exception
            Dim sMsg As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMsg, ex)
        End Try

    End Sub

End Module
