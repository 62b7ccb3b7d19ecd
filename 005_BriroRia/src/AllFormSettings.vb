''' <summary>
''' Switches form controls on or off and brings the current style selection back into line whenever
''' the garment type, style name, yoke, hem, neckline or closure choice changes. The procedures take
''' almost nothing as parameters and work on shared state instead. giGarmentType and the style name
''' in udtStyleText.UStyle decide what is allowed. udtStyle holds the chosen enum values,
''' udtStyleText their display text and the button arrays their checked buttons, and these three are
''' updated together. The gbLoadStyle flag splits two cases: with it False, disabling an option also
''' resets its value to a default; with it True, most routines change only Enabled states, so a
''' loaded style keeps its stored values. Several procedures call one another, and the gbSet...
''' flags skip some by-style routines when they are True.
''' </summary>
Module AllFormSettings
    ''' <summary>
    ''' Puts the upper-garment controls into a base state. It resets style options for a fresh
    ''' garment, picks a zipper type by garment, enables a broad set of fit controls, and then
    ''' narrows them for belts, leotards and dress lengths. Because it re-enables many combo boxes
    ''' unconditionally, anything another routine disabled earlier is enabled again once this runs.
    ''' </summary>
    Friend Sub EnableUpperStyleSettings()

        'Purpose:  To enable or disable relevant style options and default style options for upper garments.
        'Called by:  When choosing a component

        Try
            'If changing garment type or style like a new garment or new project, reset style name to No Style
            If gbLoadStyle = False Then
                ' Runs only when a saved style is not being loaded. The style name and every
                ' neckline, dart, closure, collar and sleeve option go back to defaults, so a new
                ' garment or project does not inherit the previous choices.
                ResetStyleName(True)
                'Set Defaults
                ResetFrontNecklineOption()
                ResetBackNecklineOption()
                ResetFrontDartOption()
                ResetBackDartOption()
                ResetFrontClosureOption()
                ResetBackClosureOption()
                ResetCollarOption()
                ResetSleeveOption()
                If giGarmentType <> GarmentTypes.Leotard And giGarmentType <> GarmentTypes.Cloak Then
                    'Only Leotard and Cloak patterns don't have a defined hemline sweep depending on style
                    udtStyle.HemlineSweep = Fullness.Straight
                    ' Every garment except Leotard and Cloak gets a Straight sweep here; for those
                    ' two the existing sweep value and buttons are left exactly as they were.
                    udtStyleText.HemlineSweep = "Straight"
                    ' The enum value, its text and the checked button are set together;
                    ' HemSweepBtns is indexed by the Fullness value itself.
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                End If

            End If
            ' Zipper type follows the garment. Cloak leaves udtSetting.ZipperType and the combo
            ' text untouched, Jacket gets a separating zipper, and every other garment gets a
            ' regular one shown as Centered. This runs whether or not a style is loading, so a
            ' loaded zipper choice is replaced for non-Cloak garments.
            Select Case giGarmentType
                Case GarmentTypes.Cloak
                Case GarmentTypes.Jacket
                    udtSetting.ZipperType = ZipperTypes.SeparatingZipper
                    cmbZipperType.Text = "Separating"
                Case Else
                    udtSetting.ZipperType = ZipperTypes.RegularZipper
                    cmbZipperType.Text = "Centered"
            End Select

            'Enable chestease, hipease, necklines, armhole, torso darts first, then disable for that component name fitting
            cmbChestEase.Enabled = True
            cmbWaistEase.Enabled = True
            cmbHipEase.Enabled = True
            cmbFNeckDepth.Enabled = True
            cmbBNeckDepth.Enabled = True
            cmbNeckWidth.Enabled = True
            cmbNeckPoint.Enabled = True
            cmbSideArmPoint.Enabled = True
            cmbLength.Enabled = True
            ' Flare is the one control in this block switched off; EnableHemlineSweep turns it
            ' back on only when the sweep is Soft.
            cmbFlare.Enabled = False
            cmbHipDepth.Enabled = True
            cmbArmhole.Enabled = True
            cmbShoulderLength.Enabled = True
            cmbShoulderDartPos.Enabled = True
            cmbFTorsoDartPosition.Enabled = True
            cmbBTorsoDartPosition.Enabled = True
            cmbFLDartLength.Enabled = True
            cmbBLDartLength.Enabled = True
            cmbFUDartLength.Enabled = True
            cmbBUDartLength.Enabled = True
            cmbLPocketHeight.Enabled = True
            cmbLPocketHeight.Enabled = True

            ' The button combo is usable only for right-lapped, left-lapped or double-breasted
            ' upper closures; any other UClosure value, Pullover included, disables it.
            Select Case (udtStyle.UClosure)
                Case LeftClosures.RightLap, LeftClosures.LeftLap, LeftClosures.DoubleBreasted
                    cmbButton.Enabled = True
                Case Else
                    cmbButton.Enabled = False
            End Select


            ' For Bodice and Jacket, both belt flags are cleared on the form and in udtStyle, and
            ' the waist casing checkbox is turned off. This happens regardless of gbLoadStyle, so
            ' a loaded belted setting for these garments does not survive.
            Select Case giGarmentType
                Case GarmentTypes.Bodice, GarmentTypes.Jacket

                    cmbBeltWidth.Enabled = False
                    chkBeltBack.Checked = False
                    udtStyle.BeltedBack = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False
                    chkWaistCasing.Enabled = False
                    chkWaistCasing.Checked = False
            End Select

            ' Leotards get the crotch and leg-shaping controls, except crotch width. Every other
            ' garment turns flare depth off and enables the Cf and Cb extension combos instead.
            If giGarmentType = GarmentTypes.Leotard Then
                chkPantGusset.Enabled = True
                cmbCrotchEase.Enabled = True
                cmbCrotchWidth.Enabled = False
                cmbFCrotchExt.Enabled = True
                cmbBCrotchExt.Enabled = True

                cmbHipDepth.Enabled = True
                cmbHipShape.Enabled = True
                cmbKneeDepth.Enabled = True

                cmbKneeWidth.Enabled = True
                cmbHemCir.Enabled = True

            Else
                cmbFlareDepth.Enabled = False
                cmbCfExtension.Enabled = True
                cmbCbExtension.Enabled = True

            End If

            ' For dresses only one length control stays usable. A Long upper length uses cmbLength
            ' and disables cmbSkirtLength; any other upper length does the reverse. This overrides
            ' the cmbLength enable set earlier in the method.
            If giGarmentType = GarmentTypes.Dress Then
                Select Case udtStyle.ULength
                    Case DressLengths.Long
                        cmbLength.Enabled = True
                        cmbSkirtLength.Enabled = False
                    Case Else
                        cmbLength.Enabled = False
                        cmbSkirtLength.Enabled = True
                End Select
            End If

        Catch ex As Exception
            ' Reflection supplies this method's name, which is handed with the exception to the
            ' error routine; the method then ends without rethrowing.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Applies style-name rules on top of the base state: belts and peplums for Bodice and Jacket,
    ''' forced finished lengths, length and ease combos turned off for listed styles, and a few
    ''' style-specific controls. Style names are compared as exact strings from udtStyleText.UStyle,
    ''' so a name spelled or cased differently matches no Case.
    ''' </summary>
    Friend Sub EnableInitialStyleSettings()
        'Purpose:  Enable or disable options on upper garments depending on style when programs starts
        '           as well as navigation code
        'Called by:  btnApply_Click, rgStyle_EditValueChanging

        Try
            Dim sStyleName As String

            ' Bodice and Jacket start with peplum buttons and belt controls off and both belt
            ' flags cleared. A Jacket also starts with length options on; then the listed jacket
            ' styles turn them off again.
            Select Case giGarmentType
                Case GarmentTypes.Bodice
                    EnablePeplumStyles(False)
                    chkBeltBack.Checked = False
                    udtStyle.BeltedBack = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False
                Case GarmentTypes.Jacket
                    EnablePeplumStyles(False)
                    EnableLengthOptions(True)
                    chkBeltBack.Checked = False
                    udtStyle.BeltedBack = False
                    chkBeltFront.Checked = False
                    udtStyle.BeltedFront = False
                    Select Case udtStyleText.UStyle
                        Case "Box", "Cropped", "Jeans", "Bolero", "Shrug", "Capelet"
                            EnableLengthOptions(False)
                    End Select
            End Select

            'Change main settings that still call original code when changing style THAT WERE NOT CHANGED in naviagation procedures.
            'These are from general dialogs that call directly.
            'Specifically for finished length
            'Typically when the style is selected in rgStyle_EditValuePressed, the finished length is also changed.

            Select Case udtStyleText.UStyle
                ' These styles are moved to a waist finished length only when not loading a style,
                ' but gbLengthChanged is set either way.
                Case "Formal Vest", "Classic Vest", "Bolero Vest", "Pinafore Vest", "Box", "Jeans", "Motorcycle"
                    gbLengthChanged = True 'Should call since changed by button
                    If gbLoadStyle = False Then ChangeFinishedLength(FinishedLengths.Waist)

                ' Tail Coat forces knee length even while a style is loading, unlike the waist
                ' case above.
                Case "Tail Coat"
                    gbLengthChanged = True 'Should call since changed by button
                    ChangeFinishedLength(FinishedLengths.KneeLength)
            End Select

            'Change main settings that still call original code when changing style THAT WERE NOT CHANGED in naviagation procedures.
            'These are from general dialogs that call directly.
            'Specifically for finished length


            Select Case udtStyleText.UStyle
                Case "Tie Front", "Bolero Vest", "Shrug", "Bolero", "Crop Top"
                    ' For these styles the length combo is switched off after any finished length
                    ' change above, so it stays off for them.
                    cmbLength.Enabled = False
            End Select

            sStyleName = udtStyleText.UStyle

            Select Case sStyleName
                Case "Layered Cape", "Petal Capelet", "Cloak", "Cape", "Capelet", "Pleated Shrug", "Hoodie", "Hooded Wrap", "Shrug", "Poncho", "Peasant", "Casual Shirt", "Oversized Shirt", "Oversized", "Caftan", "Casual", "Dress Shirt", "Tie Front", "Coveralls", "Formal Vest", "Classic Vest", "Bolero Vest", "Pinafore Vest", "Warm Up", "Box", "Jeans", "Motorcycle", "Crop Top", "Cropped", "Side Placket", "Sweatshirt", "Bolero"
                    ' Every listed style disables hip depth, waist ease and hip ease, overriding
                    ' the enables made in EnableUpperStyleSettings.
                    cmbHipDepth.Enabled = False
                    cmbWaistEase.Enabled = False
                    cmbHipEase.Enabled = False
            End Select

            Select Case udtStyleText.UStyle
                ' Style-specific exceptions. Ballerina reopens neck width and Sweatshirt reopens
                ' ruffle width. Dress Shirt allows only a back yoke depth and resets the back
                ' closure option.
                Case "Ballerina"
                    cmbNeckWidth.Enabled = True
                Case "Sweatshirt"
                    cmbRuffleWidth.Enabled = True
                Case "Dress Shirt"
                    'Can be called twice if changing from a float bodice to something else
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = True
                    ResetBackClosureOption()
                Case "Peplum"
                    ' Peplum enables the peplum buttons together with the belt controls, and sets
                    ' raise-waist to zero in both udtSetting and the combo text.
                    EnablePeplumStyles(True)
                    udtSetting.RaiseWaist = 0
                    cmbRaiseWaist.Text = "0"
                Case "Tail Coat"
                    ' EnablePeplumStyles(False) also disables both belt checkboxes, so they are
                    ' re-enabled after it. Swapping these lines would leave belts unavailable for
                    ' Tail Coat.
                    EnablePeplumStyles(False)
                    cmbRaiseWaist.Enabled = True
                    chkBeltFront.Enabled = True
                    chkBeltBack.Enabled = True
                    udtSetting.RaiseWaist = 0
                    cmbRaiseWaist.Text = "0"
            End Select

            Select Case udtStyleText.UStyle

                Case "Box", "Jeans", "Shrug", "Motorcycle", "Capelet", "Layered Cape", "Poncho", "Petal Capelet", "Cloak", "Deco Cape", "Pleated Shrug", "Wench Cape", "Crossover Wrap", "Hoodie", "Hooded Wrap"
                    ' Kick pleat depth is turned off for the listed styles; for other styles the
                    ' combo keeps whatever state it already had.
                    cmbKickPleat.Enabled = False
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Turns the four main upper-length buttons on or off. When disabling outside a load, it also
    ''' moves the garment to its default length. Dresses fall back to Medium, shown as Waist Length;
    ''' Bra, Bustier and Leotard fall back to the Long value, shown as No Waistline. Only the Bra
    ''' case also toggles the NoWaistline button itself.
    ''' </summary>
    Friend Sub EnableDressWaistLengths(ByVal bEnabled As Boolean)
        'Enable waist lengths/no waistline routines by style
        'Called by:  EnableBodiceWaistLengthsByStyle, EnableDressWaistLengthsByStyle, btnApply_Click

        Try
            ULengthBtns(DressLengths.Long).Enabled = bEnabled
            ULengthBtns(DressLengths.Medium).Enabled = bEnabled
            ULengthBtns(DressLengths.CropTop).Enabled = bEnabled
            ULengthBtns(DressLengths.HipLength).Enabled = bEnabled

            Select Case giGarmentType
                Case GarmentTypes.Dress
                    If bEnabled = False And gbLoadStyle = False Then
                        ' The value changes only if it differs. For example, a dress at CropTop
                        ' with bEnabled False becomes Medium, its text becomes Waist Length and
                        ' the Medium button is checked; a dress already at Medium is left alone.
                        If udtStyle.ULength <> DressLengths.Medium Then
                            udtStyle.ULength = DressLengths.Medium
                            udtStyleText.ULength = "Waist Length"
                            ULengthBtns(udtStyle.ULength).Checked = True
                        End If
                    End If
                Case GarmentTypes.Bra
                    ULengthBtns(DressLengths.NoWaistline).Enabled = bEnabled
                    If bEnabled = False And gbLoadStyle = False Then
                        If udtStyle.ULength <> DressLengths.Long Then
                            udtStyle.ULength = DressLengths.Long
                            udtStyleText.ULength = "No Waistline"
                            ULengthBtns(udtStyle.ULength).Checked = True
                        End If
                    End If
                Case GarmentTypes.Bustier
                    If bEnabled = False And gbLoadStyle = False Then
                        If udtStyle.ULength <> DressLengths.Long Then
                            udtStyle.ULength = DressLengths.Long
                            udtStyleText.ULength = "No Waistline"
                            ULengthBtns(udtStyle.ULength).Checked = True
                        End If
                    End If
                Case GarmentTypes.Leotard
                    If bEnabled = False And gbLoadStyle = False Then
                        If udtStyle.ULength <> DressLengths.Long Then
                            udtStyle.ULength = DressLengths.Long
                            udtStyleText.ULength = "No Waistline"
                            ULengthBtns(udtStyle.ULength).Checked = True
                        End If
                    End If
            End Select


            ' Long and Medium lengths disable both front and back dress waist styles, whatever
            ' bEnabled was; other lengths leave those styles as they are.
            Select Case udtStyle.ULength
                Case DressLengths.Long, DressLengths.Medium
                    EnableFrontDressWaistStyles(False)
                    EnableBackDressWaistStyles(False)
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' The Straight and Shaped Cb buttons follow bEnabled. When disabling outside a load, a Shaped
    ''' choice becomes Straight. The check reads the text field, so it relies on
    ''' udtStyleText.CbBackStyle holding exactly "Shaped".
    ''' </summary>
    Friend Sub EnableCbShape(ByVal bEnabled As Boolean)

        CbStyleBtns(CbBackStyles.Straight).Enabled = bEnabled
        CbStyleBtns(CbBackStyles.Shaped).Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            If udtStyleText.CbBackStyle = "Shaped" Then
                udtStyle.CbBackStyle = CbBackStyles.Straight
                udtStyleText.CbBackStyle = "Straight"
                CbStyleBtns(udtStyle.CbBackStyle).Checked = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Toggles every listed peplum style button, both belt checkboxes and the belt width combo in
    ''' one call. No udtStyle value is changed, so a chosen peplum stays selected even when its
    ''' buttons are disabled.
    ''' </summary>
    Friend Sub EnablePeplumStyles(ByVal bEnabled As Boolean)
        Try
            PeplumBtns(PeplumStyles.HalfCircle).Enabled = bEnabled
            PeplumBtns(PeplumStyles.Circular).Enabled = bEnabled
            PeplumBtns(PeplumStyles.Basque).Enabled = bEnabled
            PeplumBtns(PeplumStyles.BubblePeplum).Enabled = bEnabled

            PeplumBtns(PeplumStyles.HighLow).Enabled = bEnabled
            PeplumBtns(PeplumStyles.Bell).Enabled = bEnabled
            PeplumBtns(PeplumStyles.BellHigh).Enabled = bEnabled
            PeplumBtns(PeplumStyles.Flare).Enabled = bEnabled
            PeplumBtns(PeplumStyles.FlareHigh).Enabled = bEnabled
            PeplumBtns(PeplumStyles.PleatBack).Enabled = bEnabled
            chkBeltBack.Enabled = bEnabled
            chkBeltFront.Enabled = bEnabled
            cmbBeltWidth.Enabled = bEnabled

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    Friend Sub EnableShoulderPlacketByStyle()
        'Purpose:  To enable or disable shoulder placket depending on style and necklines
        'Called by rgFNecklines_EditValueChanging, btnApply_Click
        Dim bEnable As Boolean

        Try
            ' Shoulder placket is allowed only for the listed style names; for any other style
            ' bEnable keeps its default of False.
            Select Case udtStyleText.UStyle
                Case "Classic", "Sleeveless", "Tee Shirt", "Swing", "Tank", "Crop Top", "Criss Cross", "Dolman", "Waistband", "Peplum", "Side Placket", "Jumper"
                    bEnable = True
            End Select

            ' The neckline check runs second, so it can veto the style check. For example, Tank
            ' with a Henley neckline first gets True and then False, so the checkbox is disabled
            ' and, outside a load, cleared.
            Select Case udtStyle.FNeckline
                Case FrontNecklineStyles.WindsorNeckline_Raised, FrontNecklineStyles.Henley, FrontNecklineStyles.WindsorNeckline, FrontNecklineStyles.ChinookNeckline, FrontNecklineStyles.RounceauNeckline, FrontNecklineStyles.EurekaNeckline, FrontNecklineStyles.ChevronNeckline, FrontNecklineStyles.GranbyNeckline_Raised, FrontNecklineStyles.GranbyNeckline, FrontNecklineStyles.CobaltNeckline
                    bEnable = False
            End Select

            chkShoulderPlacket.Enabled = bEnable
            ' The placket is unticked and its flag cleared only when disabling outside a load;
            ' enabling never ticks it.
            If bEnable = False And gbLoadStyle = False Then
                chkShoulderPlacket.Checked = False
                udtStyle.ShoulderPlacket = False
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Enables or disables the hem shape buttons and resets the shape when disabling outside a
    ''' load. It then removes shapes that clash with darts or raised necklines, and finally decides
    ''' whether front hem depth applies.
    ''' </summary>
    Friend Sub EnableHemShape(ByVal bEnabled As Boolean)

        Try
            Dim l As Integer

            ' The loop starts at index 1, so the button at index 0 is never touched; empty slots
            ' in the array are skipped.
            For l = 1 To HemShapeBtns.Count - 1
                If (HemShapeBtns(l) IsNot Nothing) Then HemShapeBtns(l).Enabled = bEnabled
            Next l

            If gbLoadStyle = False And bEnabled = False Then
                udtStyle.HemShape = Fullness.Straight
                udtStyleText.HemShape = "Straight"
                HemShapeBtns(udtStyle.HemShape).Checked = True
            End If


            ' An FDarts value of 1 or 2 makes LeftClip unavailable, and a current LeftClip is
            ' replaced by Straight. These resets run even while loading a style, unlike the reset
            ' above.
            Select Case udtStyle.FDarts
                Case 1, 2
                    HemShapeBtns(HemShapeStyles.LeftClip).Enabled = False
                    Select Case udtStyle.HemShape
                        Case HemShapeStyles.LeftClip
                            udtStyle.HemShape = Fullness.Straight
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select

            ' The same rule is applied for back darts, so LeftClip stays off if either side has a
            ' dart value of 1 or 2.
            Select Case udtStyle.BDarts
                Case 1, 2
                    HemShapeBtns(HemShapeStyles.LeftClip).Enabled = False
                    Select Case udtStyle.HemShape
                        Case HemShapeStyles.LeftClip
                            udtStyle.HemShape = Fullness.Straight
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select

            ' The two raised necklines listed remove the VeeFrontSlit shape and reset it to
            ' Straight if it was chosen.
            Select Case udtStyle.FNeckline
                Case FrontNecklineStyles.ChevronNeckline_Raised, FrontNecklineStyles.GranbyNeckline_Raised
                    HemShapeBtns(HemShapeStyles.VeeFrontSlit).Enabled = False
                    Select Case udtStyle.HemShape
                        Case HemShapeStyles.VeeFrontSlit
                            udtStyle.HemShape = Fullness.Straight
                            udtStyleText.HemShape = "Straight"
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                    End Select
            End Select


            ' This check runs after every reset above, so front hem depth reflects the final
            ' shape. For example, LeftClip with FDarts 1 has just become Straight, which falls
            ' into Case Else and disables cmbFHemDepth.
            Select Case udtStyle.HemShape
                Case HemShapeStyles.TShaped, HemShapeStyles.WaistlineStyle, HemShapeStyles.ElbowShape, HemShapeStyles.LeftClip, HemShapeStyles.VeeBackSlit, HemShapeStyles.SplitTear
                    cmbFHemDepth.Enabled = True
                Case Else
                    cmbFHemDepth.Enabled = False
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Enables the hem treatment buttons and resets the treatment to None when disabling outside a
    ''' load. It then opens only the controls that the current treatment uses.
    ''' </summary>
    Friend Sub EnableHemTreatment(ByVal bEnabled As Boolean)
        'Enables or disables hemline treatment buttons.
        'Called by:  btnApply_Click

        Try
            Dim l As Integer

            ' Unlike EnableHemShape, this loop starts at index 0, so every non-empty treatment
            ' button is toggled.
            For l = 0 To HemBtns.Count - 1
                If (HemBtns(l) IsNot Nothing) Then HemBtns(l).Enabled = bEnabled
            Next l
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineTreatment = HemLineTreatments.None
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            End If

            'Disable and reset hemline treatments by default
            GodetStyleBtns(GodetStyles.Half).Enabled = False
            GodetStyleBtns(GodetStyles.Whole).Enabled = False
            GodetStyleBtns(GodetStyles.Circular).Enabled = False
            cmbGodetHeight.Enabled = False
            cmbGodetWidth.Enabled = False
            cmbRuffleWidth.Enabled = False

            cmbRuffleGathers.Enabled = False
            ' All godet and ruffle controls were switched off just above, so only the current
            ' treatment's controls end up on. Godet opens its three style buttons plus height and
            ' width; Ruffle opens width and gathers; the other listed treatments open width only.
            ' For example, switching from Ruffle to PinTuck leaves cmbRuffleGathers disabled.
            Select Case udtStyle.HemlineTreatment
                Case HemLineTreatments.Godet
                    GodetStyleBtns(GodetStyles.Half).Enabled = True
                    GodetStyleBtns(GodetStyles.Whole).Enabled = True
                    GodetStyleBtns(GodetStyles.Circular).Enabled = True
                    cmbGodetHeight.Enabled = True
                    cmbGodetWidth.Enabled = True
                Case HemLineTreatments.Ruffle
                    cmbRuffleWidth.Enabled = True
                    cmbRuffleGathers.Enabled = True
                Case HemLineTreatments.RuffleDart, HemLineTreatments.PinTuck, HemLineTreatments.RuffleDouble, HemLineTreatments.RuffleSingle, HemLineTreatments.BiasSingle, HemLineTreatments.BiasDouble
                    cmbRuffleWidth.Enabled = True
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Toggles the three waist fit buttons, then, outside a load, applies iSelect as the new fit.
    ''' Only Fitted and Semi-Fitted keep waist ease enabled. An iSelect outside the three fits
    ''' changes nothing.
    ''' </summary>
    Friend Sub EnableWaistFit(ByVal bEnabled As Boolean, ByVal iSelect As Integer)
        'Purpose:  To enable or disable waist fit options.  The enable parameter is used to show disabled from variable
        'Called by: rgWaistFit_EditValuePressed, btnApply_Click

        WaistFitBtns(WaistFits.Fitted).Enabled = bEnabled
        WaistFitBtns(WaistFits.Unfitted).Enabled = bEnabled
        WaistFitBtns(WaistFits.SemiFitted).Enabled = bEnabled

        If gbLoadStyle = False Then
            Select Case iSelect
                Case WaistFits.Fitted
                    udtStyle.WaistFit = WaistFits.Fitted
                    udtStyleText.WaistFit = "Fitted"
                    cmbWaistEase.Enabled = True
                Case WaistFits.SemiFitted
                    udtStyle.WaistFit = WaistFits.SemiFitted
                    udtStyleText.WaistFit = "Semi-Fitted"
                    cmbWaistEase.Enabled = True
                Case WaistFits.Unfitted
                    udtStyle.WaistFit = WaistFits.Unfitted
                    udtStyleText.WaistFit = "Unfitted"
                    cmbWaistEase.Enabled = False
            End Select
        End If

        'Don't need due to looping, but can keep
        If bEnabled = False And gbLoadStyle = False Then

            'Only change when disabling
            Select Case giGarmentType
                ' When disabling outside a load, Petticoat and BallGown are forced back to Fitted
                ' after iSelect was applied, so for them the iSelect choice is overridden.
                Case GarmentTypes.Petticoat, GarmentTypes.BallGown
                    udtStyle.WaistFit = WaistFits.Fitted
                    udtStyleText.WaistFit = "Fitted"
                Case Else
            End Select

        End If


        ' This runs even while loading, so the checked button matches udtStyle.WaistFit.
        ' WaistFitBtns needs a slot for every WaistFit value.
        WaistFitBtns(udtStyle.WaistFit).Checked = True

    End Sub
    Friend Sub EnableHemlineSweep(ByVal bEnabled As Boolean)
        'Purpose:  Enable or disable hemline sweep options depending on style
        'Called by:  btnApply_Click, rgFInseams_EditValueChanging

        Try
            ' Toggles the three sweep buttons. Disabling outside a load forces Straight and turns
            ' off flare and flare depth.
            HemSweepBtns(Fullness.Straight).Enabled = bEnabled
            HemSweepBtns(Fullness.Soft).Enabled = bEnabled
            HemSweepBtns(Fullness.Full).Enabled = bEnabled


            'Resets defaults
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.HemlineSweep = Fullness.Straight
                udtStyleText.HemlineSweep = "Straight"
                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                cmbFlare.Enabled = False
                cmbFlareDepth.Enabled = False
            End If

            ' The Soft check comes after the reset, so a Soft sweep kept during a load still
            ' enables both flare combos.
            If udtStyle.HemlineSweep = Fullness.Soft Then
                cmbFlare.Enabled = True
                cmbFlareDepth.Enabled = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub EnableSkirtYokeStyles(ByVal bEnabled As Boolean)

        ' Toggles every skirt yoke style button, and resets the lower yoke to Straight when
        ' disabling outside a load.
        Try

            'Enable skirt yoke styles. different from upper yoke styles
            SkirtYokeBtns(SkirtYokeStyles.Straight).Enabled = bEnabled
            SkirtYokeBtns(SkirtYokeStyles.Godets).Enabled = bEnabled
            SkirtYokeBtns(SkirtYokeStyles.Sloped).Enabled = bEnabled
            SkirtYokeBtns(SkirtYokeStyles.HighLow).Enabled = bEnabled
            SkirtYokeBtns(SkirtYokeStyles.Circular).Enabled = bEnabled
            SkirtYokeBtns(SkirtYokeStyles.Curved).Enabled = bEnabled
            SkirtYokeBtns(SkirtYokeStyles.AngledStraight).Enabled = bEnabled
            If gbLoadStyle = False And bEnabled = False Then
                udtStyle.LYoke = SkirtYokeStyles.Straight
                udtStyleText.LYoke = "Straight"
                SkirtYokeBtns(udtStyle.LYoke).Checked = True
            End If

            ' Lower yoke depth is decided from the lower style name, independently of bEnabled. A
            ' Tiered style therefore keeps cmbLYokeDepth enabled even when the yoke buttons were
            ' just disabled.
            Select Case udtStyleText.LStyle
                Case "Yoked", "Tiered", "Chevron", "Stretch Yoke"
                    cmbLYokeDepth.Enabled = True
                Case Else
                    cmbLYokeDepth.Enabled = False
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    Friend Sub EnableSkirtWrapShape(ByVal bEnabled As Boolean)

        ' Toggles the six wrap shape buttons and, when disabling outside a load, resets the skirt
        ' wrap shape to Straight in value, text and checked button.
        Try
            'Enable skirt wrap styles
            WrapShapeBtns(WrapShapeStyles.Straight).Enabled = bEnabled
            WrapShapeBtns(WrapShapeStyles.Shaped).Enabled = bEnabled
            WrapShapeBtns(WrapShapeStyles.Shaped1).Enabled = bEnabled
            WrapShapeBtns(WrapShapeStyles.Shaped2).Enabled = bEnabled
            WrapShapeBtns(WrapShapeStyles.Shaped3).Enabled = bEnabled
            WrapShapeBtns(WrapShapeStyles.Shaped4).Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.SkirtWrapShape = WrapShapeStyles.Straight
                udtStyleText.SkirtWrapShape = "Straight"
                WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Refreshes the neckline list and limits lengths when any yoke exists. It then toggles front
    ''' darts by the front yoke, sets which yoke styles and seams may be picked, and repairs
    ''' combinations the seam forbids. Finally it re-runs the closure and neckline rules by style,
    ''' unless gbSetFrontClosure or gbSetFrontNeck is True.
    ''' </summary>
    Friend Sub EnableFrontYokes()
        'Purpose: To enable or disable darting and some style options depending on a yoking selection
        'Called by:  rgYokeBtn_EditValueChanging

        Dim bEnableYokeDepth As Boolean
        Try

            'Or if settings changed by the style algorithm
            LoadFrontNecklinesListBox()

            ' bEnableYokeDepth is True if either yoke is on, so yoke style, seam and gathers stay
            ' usable for a back-only yoke too.
            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                bEnableYokeDepth = True
            End If

            ' With a yoke, Dress and Leotard lose the CropTop length, and a CropTop choice becomes
            ' Medium even while loading. Without a yoke, the length buttons are rebuilt by
            ' EnableDressWaistLengthsByStyle instead.
            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                Select Case giGarmentType
                    Case GarmentTypes.Dress, GarmentTypes.Leotard
                        ULengthBtns(DressLengths.CropTop).Enabled = False

                        'Any option changes when changing garment type so defaults buttons after changing garment type
                        If udtStyle.ULength = DressLengths.CropTop Then
                            udtStyle.ULength = DressLengths.Medium
                            udtStyleText.ULength = "Waist Length"
                            ULengthBtns(udtStyle.ULength).Checked = True
                        End If
                End Select
            Else
                If giGarmentType = GarmentTypes.Dress Or giGarmentType = GarmentTypes.Leotard Then
                    EnableDressWaistLengthsByStyle()

                End If
            End If

            ' Front darts are available only when there is no front yoke.
            If udtStyle.FYoke = True Then
                EnableFrontDarts(False)
            Else
                EnableFrontDarts(True)
            End If

            YokeStyleBtns(YokeStyles.Straight).Enabled = bEnableYokeDepth
            YokeStyleBtns(YokeStyles.Sloped).Enabled = bEnableYokeDepth
            YokeStyleBtns(YokeStyles.Curved).Enabled = bEnableYokeDepth
            ' AngledStraight starts disabled. It is re-enabled below only for a front yoke on the
            ' Armscye seam, or for Dolman with a front yoke.
            YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False

            YokeSeamBtns(YokeTypes.Chest).Enabled = bEnableYokeDepth
            YokeSeamBtns(YokeTypes.Waistline).Enabled = bEnableYokeDepth
            YokeSeamBtns(YokeTypes.Armscye).Enabled = bEnableYokeDepth
            YokeSeamBtns(YokeTypes.Princess).Enabled = bEnableYokeDepth
            ' The Free seam is offered only with a front yoke, even when a back yoke turns the
            ' other seams on.
            YokeSeamBtns(YokeTypes.Free).Enabled = udtStyle.FYoke


            ' Without a front yoke, a Free seam is moved to Armscye, so the stored seam stays one
            ' whose button is enabled.
            If Not udtStyle.FYoke And udtStyle.YokeSeam = YokeTypes.Free Then
                udtStyle.YokeSeam = YokeTypes.Armscye
                udtStyleText.YokeSeam = "Armscye"
                YokeSeamBtns(udtStyle.YokeSeam).Checked = True
            End If


            cmbYokeGathers.Enabled = bEnableYokeDepth

            ' Armscye seams take no front yoke depth; every other seam follows bEnableYokeDepth.
            If udtStyle.YokeSeam = YokeTypes.Armscye Then
                cmbFYokeDepth.Enabled = False
            Else
                cmbFYokeDepth.Enabled = bEnableYokeDepth
            End If

            If udtStyle.FYoke Then
                Select Case udtStyle.YokeSeam

                    Case YokeTypes.Armscye

                        YokeStyleBtns(YokeStyles.AngledStraight).Enabled = True
                        cmbFYokeDepth.Enabled = False 'Disable only if clicking button
                    ' A front chest seam clears the front torso dart count. An AngledStraight yoke
                    ' style, disabled for this seam, falls back to the straight style.
                    Case YokeTypes.Chest

                        'Reset front darts to none
                        udtStyle.NumFTorsoDarts = LeftDressDartOptions.NoDarts
                        FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                        If udtStyle.YokeStyle = YokeStyles.AngledStraight Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If

                    Case Else

                        If udtStyle.YokeStyle = YokeStyles.AngledStraight Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                End Select

            End If

            ' Front closures are re-derived by style only when the yoke style is not
            ' AngledStraight and gbSetFrontClosure is False.
            If udtStyle.YokeStyle <> YokeStyles.AngledStraight Then
                If gbSetFrontClosure = False Then EnableFrontClosuresByStyle()
            End If
            Select Case udtStyleText.UStyle
                ' Sundress locks the seam to Chest with every seam button off. With a front yoke,
                ' all front necklines are loaded and the chosen one is reset; without one,
                ' necklines go back to the by-style rules.
                Case "Sundress"
                    'Can be called twice if changing from a float bodice to something else
                    YokeSeamBtns(YokeTypes.Chest).Enabled = False
                    YokeSeamBtns(YokeTypes.Waistline).Enabled = False
                    YokeSeamBtns(YokeTypes.Armscye).Enabled = False
                    YokeSeamBtns(YokeTypes.Princess).Enabled = False
                    YokeSeamBtns(YokeTypes.Free).Enabled = False
                    YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                    udtStyle.YokeSeam = YokeTypes.Chest
                    udtStyleText.YokeSeam = "Chest"
                    YokeSeamBtns(udtStyle.YokeSeam).Checked = True

                    'Also disable necklines that are lowered/raised if float bodice is active
                    If udtStyle.FYoke = True Then
                        EnableFrontNecklines()
                        ResetFrontNecklineOption()
                    Else
                        If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    End If
                ' Dolman also locks the seam to Chest. With a front yoke it keeps AngledStraight
                ' available and uses the yoke neckline rules.
                Case "Dolman"
                    YokeSeamBtns(YokeTypes.Chest).Enabled = False
                    YokeSeamBtns(YokeTypes.Waistline).Enabled = False
                    YokeSeamBtns(YokeTypes.Armscye).Enabled = False
                    YokeSeamBtns(YokeTypes.Princess).Enabled = False
                    YokeSeamBtns(YokeTypes.Free).Enabled = False
                    udtStyle.YokeSeam = YokeTypes.Chest
                    udtStyleText.YokeSeam = "Chest"
                    YokeSeamBtns(udtStyle.YokeSeam).Checked = True
                    If udtStyle.FYoke = True Then
                        YokeStyleBtns(YokeStyles.AngledStraight).Enabled = True
                        EnableNecklinesForYokes()
                    Else

                        If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    End If
                ' All other styles re-apply the seam enables, with Free again tied to the front
                ' yoke. This restores buttons that an earlier Sundress or Dolman pass disabled.
                Case Else
                    If udtStyle.FYoke = True Or udtStyle.BYoke = True Then bEnableYokeDepth = True
                    YokeSeamBtns(YokeTypes.Chest).Enabled = bEnableYokeDepth
                    YokeSeamBtns(YokeTypes.Waistline).Enabled = bEnableYokeDepth
                    YokeSeamBtns(YokeTypes.Armscye).Enabled = bEnableYokeDepth
                    YokeSeamBtns(YokeTypes.Princess).Enabled = bEnableYokeDepth
                    'As above.  don't set free option for the back yoke
                    YokeSeamBtns(YokeTypes.Free).Enabled = udtStyle.FYoke
                    If udtStyle.FYoke = True Then
                        EnableNecklinesForYokes()
                    Else
                        If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()
                    End If
            End Select

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Back counterpart of EnableFrontYokes. It toggles back darts by the back yoke, sets yoke
    ''' style and seam availability, repairs the yoke style for the seam, and then adjusts the back
    ''' closure and back necklines.
    ''' </summary>
    Friend Sub EnableBackYokes()
        'Purpose: To enable or disable darting and some style options depending on a yoking selection
        'Called by:  rgYokeBtn_EditValueChanging

        Dim bEnableYokeDepth As Boolean

        Try

            If udtStyle.FYoke = True Or udtStyle.BYoke = True Then
                bEnableYokeDepth = True
            End If
            If udtStyle.BYoke = True Then
                EnableBackDarts(False)
            Else
                EnableBackDarts(True)
            End If

            YokeStyleBtns(YokeStyles.Straight).Enabled = bEnableYokeDepth
            YokeStyleBtns(YokeStyles.Sloped).Enabled = bEnableYokeDepth
            YokeStyleBtns(YokeStyles.Curved).Enabled = bEnableYokeDepth
            YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
            cmbYokeGathers.Enabled = bEnableYokeDepth

            If udtStyle.BYoke = True Then
                Select Case udtStyle.YokeSeam
                    Case YokeTypes.Armscye

                        ' On an Armscye seam, AngledStraight depends on the front yoke, so a back
                        ' yoke alone cannot choose it.
                        YokeStyleBtns(YokeStyles.AngledStraight).Enabled = udtStyle.FYoke
                    ' A Chest seam drops AngledStraight to the straight style and clears the back
                    ' torso dart count.
                    Case YokeTypes.Chest

                        YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                        If udtStyle.YokeStyle = YokeStyles.AngledStraight Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                        'Reset back darts to none
                        udtStyle.NumBTorsoDarts = RightDartOptions.NoDarts
                        BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                    Case Else
                        YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                        If udtStyle.YokeStyle = YokeStyles.AngledStraight Then
                            udtStyle.YokeStyle = 1
                            udtStyleText.YokeStyle = "Straight"
                            YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                        End If
                End Select
            End If

            ' Dolman keeps the four shared seam buttons off; the Free button is not touched here.
            Select Case udtStyleText.UStyle
                Case "Dolman"
                    YokeSeamBtns(YokeTypes.Chest).Enabled = False
                    YokeSeamBtns(YokeTypes.Waistline).Enabled = False
                    YokeSeamBtns(YokeTypes.Armscye).Enabled = False
                    YokeSeamBtns(YokeTypes.Princess).Enabled = False
                Case Else
                    YokeSeamBtns(YokeTypes.Chest).Enabled = bEnableYokeDepth
                    YokeSeamBtns(YokeTypes.Waistline).Enabled = bEnableYokeDepth
                    YokeSeamBtns(YokeTypes.Armscye).Enabled = bEnableYokeDepth
                    YokeSeamBtns(YokeTypes.Princess).Enabled = bEnableYokeDepth
            End Select

            If gbSetBackClosure = False Then EnableBackClosuresByStyle()
            ' Pullover is set after the by-style closure rules, so a back yoke ends with Pullover
            ' disabled whatever those rules did, and a Pullover already chosen is reset.
            BClosureBtns(LeftClosures.Pullover).Enabled = Not udtStyle.BYoke
            ' Pullover is cleared when it is the current back closure and a back yoke is set.
            If udtStyle.BYoke = True And udtStyle.BClosure = LeftClosures.Pullover Then ResetBackClosureOption()

            If udtStyle.BYoke = True Then
                ' With a back yoke, Armscye seams take no back depth; the other seams follow
                ' bEnableYokeDepth.
                If udtStyle.YokeSeam = YokeTypes.Armscye Then
                    cmbBYokeDepth.Enabled = False
                Else
                    cmbBYokeDepth.Enabled = bEnableYokeDepth
                End If

                ' A Straight back yoke disables the back necklines. Any other yoke style applies
                ' the by-style necklines, then removes Windsor and Newport and resets either one
                ' if it was chosen.
                Select Case udtStyle.YokeStyle
                    Case YokeStyles.Straight
                        EnableBackNecklines(False)
                        'Disable angled back anyway
                    Case Else
                        If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
                        BNeckBtns(BackNecklineStyles.WindsorNeckline).Enabled = False
                        BNeckBtns(BackNecklineStyles.NewportNeckline).Enabled = False


                        Select Case udtStyle.BNeckline
                            Case BackNecklineStyles.WindsorNeckline, BackNecklineStyles.NewportNeckline
                                ResetBackNecklineOption()
                        End Select
                End Select
            Else
                If gbSetBackNeck = False Then EnableBackNecklinesByStyle()
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Applies the chosen yoke seam. It refreshes necklines and by-style darts and updates the
    ''' front yoke depth. Then, for each seam, it sets depth, gathers and yoke style availability
    ''' and resets dart and length choices the seam rules out. bEnable is set False only for
    ''' Princess, so only that seam disables lstFNeckStyles.
    ''' </summary>
    Friend Sub EnableYokeSeams()
        Dim bEnable As Boolean = True
        'To enable or disable yoke seams
        'Called by rgFNecklines_EditValuePressed(), btnApply_Click()

        Try
            LoadFrontNecklinesListBox()
            If gbSetFrontDarts = False Then EnableFrontDartsByStyle()
            If gbSetBackDarts = False Then EnableBackDartsByStyle()
            ChangeFrontYokeDepth()
            Select Case udtStyle.YokeSeam
                Case YokeTypes.Free
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    cmbYokeGathers.Enabled = False

                    YokeStyleBtns(YokeStyles.Straight).Enabled = True
                    YokeStyleBtns(YokeStyles.Sloped).Enabled = True
                    YokeStyleBtns(YokeStyles.Curved).Enabled = True
                    YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                    If udtStyle.FYoke = True Then
                        ResetFrontDartOption()
                    End If

                    If udtStyle.YokeStyle = YokeStyles.AngledStraight Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    ' Free seams start the front depth at half of udtMeas.Cf, rounded by CInt to
                    ' the nearest even integer on ties (7 gives 4, 5 gives 2). The value is then
                    ' shown scaled by udtGlobal.dUnits and rounded to RoundUnits places. Gathers
                    ' are zeroed.
                    udtSetting.FYokeDepth = CInt(udtMeas.Cf / 2)
                    cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    udtSetting.YokeGathers = 0
                    cmbYokeGathers.Text = "0"

                    cmbShoulderDartPos.Enabled = True

                    Select Case giGarmentType
                        Case GarmentTypes.Dress, GarmentTypes.Leotard
                            ' Dress and Leotard lose midriff styles and the Short and CropTop
                            ' lengths; a current Short or CropTop length becomes Medium.
                            EnableMidriffStyles(False)
                            ULengthBtns(DressLengths.CropTop).Enabled = False
                            ULengthBtns(DressLengths.Short).Enabled = False
                            Select Case udtStyle.ULength
                                Case DressLengths.Short, DressLengths.CropTop
                                    udtStyle.ULength = DressLengths.Medium
                                    udtStyleText.ULength = "Waist Length"
                                    ULengthBtns(udtStyle.ULength).Checked = True
                            End Select
                    End Select

                ' Princess seams disable all depth, gathers and yoke style buttons and force the
                ' yoke style back to the straight value.
                Case YokeTypes.Princess
                    bEnable = False
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False
                    cmbYokeGathers.Enabled = False
                    YokeStyleBtns(YokeStyles.Straight).Enabled = False
                    YokeStyleBtns(YokeStyles.Curved).Enabled = False
                    YokeStyleBtns(YokeStyles.Sloped).Enabled = False
                    YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                    udtStyle.YokeStyle = 1
                    udtStyleText.YokeStyle = "Straight"
                    YokeStyleBtns(udtStyle.YokeStyle).Checked = True

                Case YokeTypes.Armscye 'Yoke Depth at armhole
                    YokeStyleBtns(YokeStyles.Straight).Enabled = True
                    YokeStyleBtns(YokeStyles.Curved).Enabled = True
                    YokeStyleBtns(YokeStyles.Sloped).Enabled = True
                    YokeStyleBtns(YokeStyles.AngledStraight).Enabled = True
                    cmbFYokeDepth.Enabled = False
                    cmbBYokeDepth.Enabled = False
                    ' Armscye gathers are allowed only when FDarts is 0.
                    If udtStyle.FDarts = 0 Then
                        cmbYokeGathers.Enabled = True
                    Else
                        cmbYokeGathers.Enabled = False
                    End If
                Case YokeTypes.Chest
                    YokeStyleBtns(YokeStyles.Straight).Enabled = True
                    YokeStyleBtns(YokeStyles.Curved).Enabled = True
                    YokeStyleBtns(YokeStyles.Sloped).Enabled = True
                    YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    cmbYokeGathers.Enabled = True
                    If udtStyle.YokeStyle = YokeStyles.AngledStraight Then
                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    ' Depths outside 3 to 5 are replaced by 3 (8 or 2 become 3, while 4 is kept),
                    ' and each is shown in display units.
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then udtSetting.FYokeDepth = 3
                    cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then udtSetting.BYokeDepth = 3
                    cmbBYokeDepth.Text = Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    ' A front chest yoke removes front torso darts. A back chest yoke removes back
                    ' torso darts and sets BDarts to No Darts in value, text and button.
                    If udtStyle.FYoke = True Then
                        EnableFrontTorsoDarts(False)
                        ResetFrontDartOption()
                    End If
                    If udtStyle.BYoke = True Then
                        EnableBackTorsoDarts(False)
                        udtStyle.BDarts = LeftDressDartOptions.NoDarts
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns(udtStyle.BDarts).Checked = True
                    End If


                    Select Case giGarmentType
                        ' The same length limits as for the Free seam apply to Dress and Leotard.
                        Case GarmentTypes.Dress, GarmentTypes.Leotard
                            EnableMidriffStyles(False)
                            ULengthBtns(DressLengths.Short).Enabled = False
                            ULengthBtns(DressLengths.CropTop).Enabled = False
                            Select Case udtStyle.ULength
                                Case DressLengths.Short, DressLengths.CropTop
                                    udtStyle.ULength = DressLengths.Medium
                                    udtStyleText.ULength = "Waist Length"
                                    ULengthBtns(udtStyle.ULength).Checked = True
                            End Select
                    End Select

                ' Waistline seams allow only Straight and Sloped; a Curved or AngledStraight
                ' choice falls back to the straight value. Depths use the same 3 to 5 rule as
                ' Chest.
                Case YokeTypes.Waistline
                    cmbFYokeDepth.Enabled = udtStyle.FYoke
                    cmbBYokeDepth.Enabled = udtStyle.BYoke
                    cmbYokeGathers.Enabled = True
                    YokeStyleBtns(YokeStyles.Straight).Enabled = True
                    YokeStyleBtns(YokeStyles.Sloped).Enabled = True
                    YokeStyleBtns(YokeStyles.Curved).Enabled = False
                    YokeStyleBtns(YokeStyles.AngledStraight).Enabled = False
                    If udtStyle.YokeStyle = YokeStyles.Curved Or udtStyle.YokeStyle = YokeStyles.AngledStraight Then

                        udtStyle.YokeStyle = 1
                        udtStyleText.YokeStyle = "Straight"
                        YokeStyleBtns(udtStyle.YokeStyle).Checked = True
                    End If
                    If udtSetting.FYokeDepth < 3 Or udtSetting.FYokeDepth > 5 Then udtSetting.FYokeDepth = 3
                    cmbFYokeDepth.Text = Math.Round(udtSetting.FYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()
                    If udtSetting.BYokeDepth < 3 Or udtSetting.BYokeDepth > 5 Then udtSetting.BYokeDepth = 3
                    cmbBYokeDepth.Text = Math.Round(udtSetting.BYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString()

                    If udtStyle.FYoke = True Then
                        ResetFrontDartOption()
                    End If
                    If udtStyle.BYoke = True Then
                        udtStyle.BDarts = LeftDressDartOptions.NoDarts
                        udtStyleText.BDarts = "No Darts"
                        UBDartBtns(udtStyle.BDarts).Checked = True
                    End If
            End Select

            lstFNeckStyles.Enabled = bEnable

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Sloped and Curved yoke styles reset the darts on whichever side carries a yoke; any other
    ''' yoke style leaves darts unchanged.
    ''' </summary>
    Friend Sub EnableYokeSeamStyles()
        'Purpose:  To enable or disable yoke styles depending on seam selected
        'Called by:  rgYokeStyles_EditValuePressed, btnApply_Click

        Select Case udtStyle.YokeStyle
            Case YokeStyles.Sloped, YokeStyles.Curved
                If udtStyle.FYoke = True Then
                    ResetFrontDartOption()
                End If
                If udtStyle.BYoke = True Then ResetBackDartOption()
        End Select

    End Sub
    ''' <summary>
    ''' Kick pleat depth follows the two kick pleat flags. Pleat width is decided by the second
    ''' Select, which runs last, so width is enabled only when a box pleat flag is set. For example,
    ''' FKickPleat True with no box pleats leaves cmbKickPleat enabled and cmbPleatWidth disabled.
    ''' </summary>
    Friend Sub EnablePleatSettings()
        Select Case udtStyle.FKickPleat Or udtStyle.BKickPleat
            Case True
                cmbKickPleat.Enabled = True
                cmbPleatWidth.Enabled = True
            Case False
                cmbKickPleat.Enabled = False
                cmbPleatWidth.Enabled = False
        End Select

        Select Case udtStyle.CbBoxPleat Or udtStyle.CFBoxPleat Or udtStyle.SsBoxPleat
            Case True
                cmbPleatWidth.Enabled = True
            Case False
                cmbPleatWidth.Enabled = False
        End Select

    End Sub
    ''' <summary>
    ''' Toggles the arm shape reset buttons and spin edits together, and calls ResetArmShape when
    ''' disabling outside a load.
    ''' </summary>
    Friend Sub EnableArmShape(ByVal bEnabled As Boolean)

        btnFArmReset.Enabled = bEnabled
        btnBArmReset.Enabled = bEnabled
        seFArmLeftRight.Enabled = bEnabled
        seBArmLeftRight.Enabled = bEnabled
        seFArmUpDown.Enabled = bEnabled
        seBArmUpDown.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then ResetArmShape()

    End Sub
    ''' <summary>
    ''' Same pattern for the crotch shape controls, resetting through ResetCrotchShape when
    ''' disabling outside a load.
    ''' </summary>
    Friend Sub EnableCrotchShape(ByVal bEnabled As Boolean)

        btnFPantReset.Enabled = bEnabled
        btnBPantReset.Enabled = bEnabled
        seFPantLeftRight.Enabled = bEnabled
        seBPantLeftRight.Enabled = bEnabled
        seFPantUpDown.Enabled = bEnabled
        seBPantUpDown.Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then ResetCrotchShape()

    End Sub
    Friend Sub EnableNeckShape()
        'Purpose:  Enable or disable neck shape spin buttons
        'Called by:  rgFNecklines_EditValuePressed, btnApply_Click

        Dim bEnableNeckShape As Boolean

        ' Neck shape editing is allowed only for the listed front necklines. For any other
        ' neckline bEnableNeckShape stays False, every control goes off and, outside a load,
        ' ResetNeckShape runs.
        Select Case udtStyle.FNeckline
            Case FrontNecklineStyles.BoatNeckline, FrontNecklineStyles.ScoopedNeckline, FrontNecklineStyles.SquaredNeckline, FrontNecklineStyles.CrewNeckline, FrontNecklineStyles.VeeNeckline_Holster, FrontNecklineStyles.CustomNeckline, FrontNecklineStyles.StraightSquaredNeckline, FrontNecklineStyles.CobaltNeckline
                bEnableNeckShape = True
        End Select

        btnFNeckReset.Enabled = bEnableNeckShape
        btnBNeckReset.Enabled = bEnableNeckShape
        seFNeckLeftRight.Enabled = bEnableNeckShape
        ' VeeNeckline_Holster allows front shaping only: the back reset and both back spin edits
        ' are forced off even though bEnableNeckShape is True.
        Select Case udtStyle.FNeckline
            Case FrontNecklineStyles.VeeNeckline_Holster
                seFNeckUpDown.Enabled = bEnableNeckShape
                btnBNeckReset.Enabled = False
                seBNeckLeftRight.Enabled = False
                seBNeckUpDown.Enabled = False
            Case Else
                seBNeckLeftRight.Enabled = bEnableNeckShape
                seFNeckUpDown.Enabled = bEnableNeckShape
                seBNeckUpDown.Enabled = bEnableNeckShape
        End Select

        If bEnableNeckShape = False And gbLoadStyle = False Then ResetNeckShape()

    End Sub
End Module
