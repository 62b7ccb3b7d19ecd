' Resets and enables pattern-style state and form controls according to the garment type in
' giGarmentType and the style name in udtStyleText.UStyle. Every routine works on shared global
' structures: udtStyle holds enum choices, udtStyleText holds matching display names kept in step
' by hand, and udtSetting, udtDefault and udtAccess hold numeric settings, defaults and accessory
' dimensions. ResetStructures sets a baseline, and the other routines then enable controls or
' overwrite fields per style. The gbLoadStyle flag decides whether ResetStyleName and accessory
' factory values run, so a style being loaded keeps its own names and dimensions. For accessories,
' AccessoriesFactorySettings fills udtAccess, EnableAccessories shows those values and records
' which dimensions apply in the udtAccess.b* flags, and EnableAccessoriesForSummary sets the same
' flags without touching any control.
#Region " Imports "

#End Region
Module modEnableGarmentTypes

    ''' <summary>
    ''' Re-runs the style-dependent enabling routines for the current garment type, then sets the
    ''' hemline treatment from the style name and clears some lower pockets. Because these last two
    ''' steps come after every EnableXByStyle call, their values win over anything those routines
    ''' set.
    ''' </summary>
    Friend Sub ResetStyles()

        ' Runs before the length adjustment below, so ChangeFinishedLength sees the upper style
        ' settings as just reset.
        EnableUpperStyleSettings()       'reset upper styles

        'lengthen sleeve if LS length is set & the style changed
        If Not gbLoadStyle And gbLengthChanged And giGarmentType = enumGarmentTypes.Dress Then
            ' Runs only when no style is loading and gbLengthChanged is set. The Dress test here
            ' and the Coat test below exclude each other, so ChangeFinishedLength(1) runs at most
            ' once per call.
            ChangeFinishedLength(1)
        End If

        'lengthen sleeve if PL length & Long Jacket length is set & the style changed
        If Not gbLoadStyle And gbLengthChanged And giGarmentType = enumGarmentTypes.Coat Then
            ChangeFinishedLength(1)
        End If

        Call EnableUpperStyleSettings()

        ' Shoulder length choices, front necklines and the yoke off state are set up first, so the
        ' style-specific routines below start from them.
        Call SetComboShoulderLength()
        Call LoadFrontNecklinesListBox()
        Call EnableYokes(False)

        'pants and leotards dont have darts
        If Not gbSetFrontDarts Then EnableFrontDartsByStyle()
        If Not gbSetBackDarts Then EnableBackDartsByStyle()

        'leotards do not have necklines
        If Not gbSetFrontNeck Then EnableFrontNecklinesByStyle()
        If Not gbSetBackNeck Then EnableBackNecklinesByStyle()

        'apply closure settings
        If Not gbSetFrontClosure Then EnableFrontClosuresByStyle()
        If Not gbSetBackClosure Then EnableBackClosuresByStyle()

        ' Runs for every garment type, before the arm shape and yoke steps.
        Call EnableShoulderPlacket()

        'must be called before enableyokes
        Call EnableArmShapeByStyle()

        ' Only a Dress turns yoke options back on here, after the EnableYokes(False) call earlier.
        ' It also comes after EnableArmShapeByStyle, as the ordering note above requires.
        If giGarmentType = enumGarmentTypes.Dress Then Call EnableYokesByStyle()       'bring back the ShoulderYokeStyle option if a dress is set
        ' Sportswear skips waist fit, hem sweep, hem shape, hemline treatment, center extension
        ' and pleats. It gets EnablePantsLegStyle(True) instead, further down.
        If giGarmentType <> enumGarmentTypes.Sportswear Then EnableWaistFitByStyle()
        If giGarmentType <> enumGarmentTypes.Sportswear Then EnableHemSweepByStyle()

        ' Hem shape and hem treatment also need their gbSet flag clear. AndAlso stops at the
        ' garment test, so the flag is read only for non-Sportswear types.
        If giGarmentType <> enumGarmentTypes.Sportswear _
            AndAlso Not gbSetHemShape Then EnableHemShapeByStyle()

        If giGarmentType <> enumGarmentTypes.Sportswear _
            AndAlso Not gbSetHemTreatment Then EnableHemlineTreatmentByStyle()

        If giGarmentType <> enumGarmentTypes.Sportswear Then EnableCenterExtensionByStyle()
        If giGarmentType <> enumGarmentTypes.Sportswear Then EnablePleatsByStyle()

        ' Casing is handled only for a Dress and center back shape only for a Coat. Other types
        ' leave these controls as they were.
        If giGarmentType = enumGarmentTypes.Dress Then EnableCasingByStyle()
        If giGarmentType = enumGarmentTypes.Coat Then EnableCenterBackShapeByStyle()

        'call this again to enable the pant type crotch length options
        If giGarmentType = enumGarmentTypes.Sportswear Then EnablePantsLegStyle(True)

        ' Basic attributes are enabled last, after all the feature routines above.
        Call EnableInitialStyleSettings()               'enable basic attributes

        'reset peplum hem settings
        Select Case giGarmentType
            ' Only a Coat has its peplum styles turned off, and only when its style name is not
            ' "Peplum". Every other garment type leaves peplum settings alone.
            Case enumGarmentTypes.Coat
                If udtStyleText.UStyle <> "Peplum" Then Call EnablePeplumStyles(False)
        End Select

        'reset sweatshirt hem ribbing
        Select Case udtStyleText.UStyle
            ' Hem treatment is overwritten whether or not a style is loading. "Sweatshirt" gets
            ' Ribbing and every other style name gets None, so any value set by
            ' EnableHemlineTreatmentByStyle above is replaced.
            Case "Sweatshirt"
                udtStyle.HemlineTreatment = enumHemOptions.Ribbing
                udtStyleText.HemlineTreatment = "Ribbing"
            Case Else
                udtStyle.HemlineTreatment = enumHemOptions.None
                udtStyleText.HemlineTreatment = "None"
        End Select

        'remove slit pockets for calssic styles
        Select Case udtStyle.LPocket
            ' Matches CBFlap or any enum value whose number lies from SSFlap through FlapPocket4In
            ' inclusive. The match depends on the declared order of enumPkts, so inserting new
            ' members inside that span changes which pockets get cleared.
            Case enumPkts.CBFlap, enumPkts.SSFlap To enumPkts.FlapPocket4In

                udtStyle.LPocket = enumPkts.NoPocket
                udtStyleText.LPocket = "No Pocket"
                ' Checks the lpockets radio button at the index equal to NoPocket's enum value.
                ' The array must have an entry at that index.
                lpockets(udtStyle.LPocket).Checked = True


        End Select

    End Sub

    ''' <summary>
    ''' Sets the Enabled state of sloper controls for the three fitting styles. Any other style name
    ''' only gets the two extensions zeroed, and its controls keep whatever state they had.
    ''' </summary>
    Friend Sub EnableSloperControls()

        'blanket set all sloper controls here
        udtSetting.CfExtension = 0.0#
        udtSetting.CbExtension = 0.0#

        Select Case udtStyleText.UStyle

            ' The shirt sloper enables the neck, shoulder, armhole, torso dart and chest ease
            ' controls. It disables the waist ease, crotch, hip and pant drop controls.
            Case "Fitting Shirt"

                'disable pant crotch settings
                EnableArmShape(True)
                EnableNeckShape()

                EnableCrotchShape(False)
                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)

                ' Indexes 0 through 4 cover every UBDartBtns entry that this routine touches. All
                ' three cases set all five together.
                UBDartBtns(0).Enabled = True
                UBDartBtns(1).Enabled = True
                UBDartBtns(2).Enabled = True
                UBDartBtns(3).Enabled = True
                UBDartBtns(4).Enabled = True

                cmbChestEase.Enabled = True
                cmbWaistEase.Enabled = False
                cmbCrotchEase.Enabled = False

                ' Hip shape, crotch width and hip depth are pant measurements, so they are turned
                ' off for the shirt.
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False 'not used on sloper
                cmbCrotchWidth.Enabled = False
                cmbHipDepth.Enabled = False

                cmbTummyAdj.Enabled = True
                cmbCfExtension.Enabled = True


                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbNeckSplit.Enabled = True

                cmbFTorsoDartPosition.Enabled = True
                cmbBTorsoDartPosition.Enabled = True
                cmbBShoulderDartLen.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
                cmbFUDartLength.Enabled = True
                cmbBUDartLength.Enabled = True
                cmbBShoulderDartLen.Enabled = True
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                cmbShoulderHeight.Enabled = True
                cmbShoulderLength.Enabled = True
                cmbShoulderPoint.Enabled = True
                cmbSideArmPoint.Enabled = True
                cmbArmhole.Enabled = True
                cmbDartWidth.Enabled = True

                'enable waistline Darts
                FWaistDartBtns(udtStyle.NumFTorsoDarts).Checked = True

                'disable pant crotch styles
                chkWildCut.Enabled = False
                ' The pant crotch move and drop combos are disabled here and in the leotard case,
                ' and enabled only for Fitting Pants.
                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbPantHemMove.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False

            ' The pants sloper turns on crotch shape and turns off arm shape. Waist darts are
            ' offered only when the waist is smaller than the hip.
            Case "Fitting Pants"

                EnableCrotchShape(True)
                EnableArmShape(False)

                ' Ease is added to both sides before comparing. For example, waist 30 + ease 1 =
                ' 31 and hip 40 + ease 2 = 42, so 31 < 42 and darts are enabled with the default
                ' counts. With 42 on both sides the test fails and the dart counts go to zero.
                If udtMeas.WaistCir + udtSetting.WaistEase < udtMeas.HipCir + udtSetting.HipEase Then

                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                    ' The radio buttons are picked by indexing with the default dart counts, so
                    ' udtDefault.NumFWaistDarts and NumBWaistDarts must be valid indexes into
                    ' FWaistDartBtns and BWaistDartBtns.
                    FWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True
                    BWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True
                    Call EnableFrontWaistDarts(True)
                    Call EnableBackWaistDarts(True)

                Else

                    ' Both counts are zeroed, but only the front button array is set here. Its
                    ' index-0 button is checked.
                    udtStyle.NumFWaistDarts = 0
                    udtStyle.NumBWaistDarts = 0
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                End If

                'disable pw darts & pw length
                cmbFLDartLength.Enabled = True
                ' Only the lower dart lengths stay available for pants. The upper dart, torso dart
                ' and shoulder controls are all disabled.
                cmbBLDartLength.Enabled = True
                cmbFUDartLength.Enabled = False
                cmbBUDartLength.Enabled = False
                cmbTummyAdj.Enabled = False
                cmbFTorsoDartPosition.Enabled = False
                cmbBTorsoDartPosition.Enabled = False
                cmbBShoulderDartLen.Enabled = False
                cmbShoulderLength.Enabled = False
                cmbShoulderHeight.Enabled = False
                cmbShoulderPoint.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbDartWidth.Enabled = False
                ' Crotch ease, hip depth, the pant drop and move combos, and the crotch extensions
                ' are enabled only in this case. Crotch width stays off.
                cmbCrotchEase.Enabled = True
                chkWildCut.Enabled = True
                cmbHipDepth.Enabled = True
                cmbCrotchWidth.Enabled = False


                cmbSsMove.Enabled = True
                cmbPantHemMove.Enabled = True
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                cmbFCrotchExt.Enabled = True
                cmbBCrotchExt.Enabled = True
                cmbHipShape.Enabled = True
                cmbLowWaist.Enabled = True

                'disable neck and placket
                cmbFNeckDepth.Enabled = False
                ' Pants have no neckline, so every neck combo and the front extension are
                ' disabled. Chest ease is swapped for waist ease.
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckSplit.Enabled = False
                cmbCfExtension.Enabled = False
                cmbSideArmPoint.Enabled = False
                cmbArmhole.Enabled = False
                cmbChestEase.Enabled = False
                cmbWaistEase.Enabled = True

                'disable the Shoulder & torso darts buttons
                UBDartBtns(0).Enabled = False
                ' All five UBDartBtns are disabled, so no upper dart choice can be made for pants.
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False

                'disable neck and placket
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckSplit.Enabled = False
                cmbNeckPoint.Enabled = False

            ' The leotard sloper keeps the neck and shoulder controls. It disables dart, waist
            ' ease and pant crotch controls.
            Case "Fitting Leotard"

                EnableFrontWaistDarts(False)
                EnableBackWaistDarts(False)
                Call EnableCrotchShape(False)
                Call EnableArmShape(False)              'disable arm shape settings

                'enable neck and placket
                cmbFNeckDepth.Enabled = True
                cmbBNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckSplit.Enabled = True
                cmbNeckPoint.Enabled = True
                cmbChestEase.Enabled = True
                ' This is the only case that sets cmbHipEase, so in the other two cases that combo
                ' keeps its previous state.
                cmbWaistEase.Enabled = False
                cmbHipEase.Enabled = False
                cmbCrotchEase.Enabled = False
                cmbTummyAdj.Enabled = False
                cmbCfExtension.Enabled = False

                'disable dart replacement controls
                cmbFTorsoDartPosition.Enabled = False
                cmbBTorsoDartPosition.Enabled = False
                cmbBShoulderDartLen.Enabled = False
                cmbShoulderLength.Enabled = True
                cmbShoulderHeight.Enabled = True
                cmbShoulderPoint.Enabled = True
                cmbSideArmPoint.Enabled = True
                cmbArmhole.Enabled = True
                cmbDartWidth.Enabled = False

                cmbFLDartLength.Enabled = False
                cmbBLDartLength.Enabled = False
                cmbFUDartLength.Enabled = False
                cmbBUDartLength.Enabled = False
                cmbFDartPosition.Enabled = False
                cmbBDartPosition.Enabled = False
                ' Only the front waist dart count is zeroed, and the index-0 front button is
                ' checked. The back count keeps its value.
                udtStyle.NumFWaistDarts = 0
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True

                'disable pant crotch styles
                chkWildCut.Enabled = False
                ' Crotch width is enabled and hip depth disabled, which is the reverse of the
                ' Fitting Pants case.
                cmbCrotchWidth.Enabled = True
                cmbHipDepth.Enabled = False

                'disable the Shoulder & torso darts buttons
                UBDartBtns(0).Enabled = False
                UBDartBtns(1).Enabled = False
                UBDartBtns(2).Enabled = False
                UBDartBtns(3).Enabled = False
                UBDartBtns(4).Enabled = False

                'disable pant crotch styles
                cmbSsMove.Enabled = False
                cmbPantHemMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                cmbFCrotchExt.Enabled = False
                cmbBCrotchExt.Enabled = False
                cmbHipShape.Enabled = False
                cmbLowWaist.Enabled = False

        End Select

    End Sub

    ''' <summary>
    ''' Writes fixed enum values and matching display names for the three fitting styles. Unless a
    ''' style is loading, it first resets the style name. Other style names only get that reset.
    ''' </summary>
    Friend Sub ResetSloperStyles()

        If Not gbLoadStyle Then Call ResetStyleName(True)

        Select Case udtStyleText.UStyle

            Case "Fitting Shirt"

                ' Each enum assignment is paired with its display name so udtStyleText stays in
                ' step with udtStyle.
                udtStyle.UClosure = enumClosures.FrontZipper
                udtStyleText.UClosure = "Front Zipper"
                udtStyle.LClosure = enumClosures.FrontZipper
                udtStyleText.LClosure = "Front Zipper"
                udtStyle.FNeckline = enumCollars.Jewel
                udtStyleText.FNeckline = "Jewel"
                udtStyle.BNeckline = enumCollars.Jewel
                udtStyleText.BNeckline = "Jewel"
                udtStyle.HemlineSweep = enumWaistStyles.Straight
                udtStyleText.HemlineSweep = "Straight"
                ' The back dart comes from the defaults, and its name comes from
                ' GetDefaultBackShoulderDartName. The UBDartBtns entry at that enum index is then
                ' checked, so udtDefault.BDarts must be a valid index.
                udtStyle.BDarts = udtDefault.BDarts
                udtStyleText.BDarts = GetDefaultBackShoulderDartName()
                UBDartBtns(udtStyle.BDarts).Checked = True
                udtStyle.NumFTorsoDarts = 1
                udtStyle.NumBTorsoDarts = 1
                ' Finished length is copied from hip depth, so the shirt sloper ends at the hip
                ' depth setting in effect at this call.
                udtSetting.FinLength = udtSetting.HipDepth
                udtStyle.ArmholeType = enumArmhole.Classic
                udtStyle.SleeveStyle = enumSleeves.SetIn
                udtStyleText.SleeveStyle = "Set In"
                udtStyle.SleeveSeam = enumSeams.Tapered
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = enumHemShape.Straight
                udtStyleText.SleeveHemShape = "Straight"

            Case "Fitting Pants"

                'base sloper type
                udtStyle.LStyle = enumLStyles.Classic
                ' The enum is set to Classic while the display name is "Fitting Pants". The text
                ' field holds the style name that the other routines test.
                udtStyleText.LStyle = "Fitting Pants"

                udtStyle.PantLegStyle = enumPantsLegs.SlimCut
                udtStyleText.PantLegStyle = "Slim Cut"
                ' Hem circumference and finished length come from udtDefault, and waistband width
                ' is fixed at 1.5.
                udtSetting.PantHemCir = udtDefault.PantHemCir
                udtSetting.PantsFinLength = udtDefault.PantsFinLength
                udtSetting.WaistbandWidth = 1.5

            Case "Fitting Leotard"

                udtStyle.UClosure = enumClosures.FrontZipper
                udtStyleText.UClosure = "Front Zipper"
                udtStyle.LClosure = enumClosures.NoClosure
                udtStyle.FNeckline = enumCollars.Jewel
                udtStyleText.FNeckline = "Jewel Neck"
                udtStyle.BNeckline = enumCollars.Jewel
                udtStyleText.BNeckline = "Jewel Neck"
                ' The leotard gets no back darts. UBDartBtns at the NoDarts index is checked to
                ' match.
                udtStyle.BDarts = enumBDarts.NoDarts
                udtStyleText.BDarts = "No Darts"
                UBDartBtns(udtStyle.BDarts).Checked = True
                udtStyle.ArmholeType = enumArmhole.SleeveLess
                udtStyle.SleeveStyle = enumSleeves.SetIn
                udtStyleText.SleeveStyle = "Set In"
                udtStyle.SleeveSeam = enumSeams.Tapered
                udtStyleText.SleeveSeam = "Tapered"
                udtStyle.SleeveHemShape = enumHemShape.Straight
                udtStyleText.SleeveHemShape = "Straight"

        End Select

    End Sub

    ''' <summary>
    ''' Sets up the accessory dimension combos for the current accessory name. It disables all of
    ''' them, enables only the ones that style uses and fills them from udtAccess. Finally it
    ''' records the enabled state in the udtAccess.b* flags.
    ''' </summary>
    Friend Sub EnableAccessories()

        'make sure accessory factory settings are used each time a different accessory is set
        If Not gbLoadStyle Then
            Call ResetStyleName(True)
            AccessoriesFactorySettings()
        End If

        'disable all impacted controls
        cmbALength.Enabled = False
        ' Starting with every dimension combo disabled means only those enabled by the matching
        ' Case stay on. No Case enables cmbADiameter, so bDiameter always ends False here.
        cmbAWidth.Enabled = False
        cmbADepth.Enabled = False
        cmbAHeight.Enabled = False
        cmbADiameter.Enabled = False
        cmbACircum.Enabled = False
        cmbOpenHeight.Enabled = False
        cmbOpenWidth.Enabled = False

        ' Seams stay available for every accessory, matched or not.
        cmbSeams.Enabled = True

        ' Names with factory values but no Case here, such as "Winter Hat", "Sun Hat", "Rain Hat"
        ' and "Hand Warmer", leave every dimension combo disabled, and their b* flags all end
        ' False.
        Select Case udtStyleText.UStyle
            Case "Neck Tie"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                ' Stored dimensions are multiplied by udtGlobal.dUnits, and CInt rounds to a whole
                ' number, with halves going to the even neighbour. For example, 3.0 × 2.54 = 7.62
                ' shows as "8", and a depth of 0.5 × 1 shows as "0".
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            ' Both bow tie names share one branch, and only width applies to them.
            Case "Bow Tie", "Tied Bow Tie"
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Cummerbund"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString

            Case "Garment Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            Case "Laundry Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Bottle Carrier"
                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True

                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString

            Case "Locker Caddy"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Chair Caddy"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            ' Uses all six dimensions that any case here enables, including the opening width and
            ' height.
            Case "Armband Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Enabled = True
                cmbOpenWidth.Enabled = True
                cmbOpenHeight.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbOpenWidth.Text = CInt(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
                cmbOpenHeight.Text = CInt(udtAccess.OpenHeight * udtGlobal.dUnits).ToString

            Case "Laptop Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            Case "Laptop Sleeve"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            ' Same as the laptop shapes plus opening width and height, but without circumference.
            Case "Phone/MP3 Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbOpenWidth.Enabled = True
                cmbOpenHeight.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbOpenWidth.Text = CInt(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
                cmbOpenHeight.Text = CInt(udtAccess.OpenHeight * udtGlobal.dUnits).ToString

            Case "Gadget Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

        End Select

        ' The flags copy the final Enabled state of each combo. EnableAccessoriesForSummary sets
        ' the same flags from the style name alone, giving identical results for every name
        ' handled here.
        udtAccess.bCircum = cmbACircum.Enabled
        udtAccess.bDepth = cmbADepth.Enabled
        udtAccess.bDiameter = cmbADiameter.Enabled
        udtAccess.bHeight = cmbAHeight.Enabled
        udtAccess.bLength = cmbALength.Enabled
        udtAccess.bOpenHeight = cmbOpenHeight.Enabled
        udtAccess.bOpenWidth = cmbOpenWidth.Enabled
        udtAccess.bWidth = cmbAWidth.Enabled

    End Sub

    ''' <summary>
    ''' Clears pocket slots 1 and 5, fixes the upper pocket and flap sizes, then writes dimension
    ''' defaults for the current accessory name. Only the fields listed in a Case are written, so
    ''' others keep earlier values.
    ''' </summary>
    Friend Sub AccessoriesFactorySettings()

        'apply factory settings to accessories
        udtStyle.Pocket1 = enumPkts.NoPocket
        udtStyle.Pocket5 = enumPkts.NoFlap
        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"

        'set factory settings for sliders
        udtSetting.UPocketHeight = 4.0#
        udtSetting.UPocketWidth = 3.0#
        udtSetting.UFLapHeight = 2.0#
        udtSetting.UFlapWidth = 3.0#

        Select Case udtStyleText.UStyle

            ' Fields a case leaves out keep their old values. After "Garment Bag" sets Depth 4,
            ' switching to "Laundry Bag" leaves Depth at 4, though that combo is then disabled.
            Case "Neck Tie"
                udtAccess.Width = 3.0#
                udtAccess.Length = 60.0#

            Case "Bow Tie", "Tied Bow Tie"

                udtAccess.Width = 3.0#
            Case "Cummerbund"

                udtAccess.Width = 5.0#
                udtAccess.Length = 30.0#
            ' Winter Hat, Sun Hat, Rain Hat and Hand Warmer get dimensions here, but
            ' EnableAccessories and EnableAccessoriesForSummary have no Case for them.
            Case "Winter Hat"

                udtAccess.Circum = 10.0#
                udtAccess.Depth = 4.0#

            Case "Sun Hat"
                udtAccess.Height = 6.0#
                udtAccess.Circum = 22.0#
                udtAccess.Depth = 2.0#

            Case "Rain Hat"
                udtAccess.Length = 25.0#
                udtAccess.Depth = 12.0#
                udtAccess.Width = 2.0#

            Case "Garment Bag"
                udtAccess.Height = 30.0#
                udtAccess.Width = 18.0#
                udtAccess.Depth = 4.0#

            Case "Bottle Carrier"

                udtAccess.Circum = 9
                udtAccess.Height = 8

            Case "Hand Warmer"

                udtAccess.Height = 7.0#
                udtAccess.Width = 12.0#


            Case "Laundry Bag"

                udtAccess.Height = 30.0#
                udtAccess.Width = 18.0#

            Case "Locker Caddy"

                udtAccess.Height = 36.0#
                udtAccess.Width = 18.0#

            Case "Chair Caddy"

                udtAccess.Height = 12.0#
                udtAccess.Width = 18.0#

            Case "Armband Case"

                udtAccess.Height = 5.0#
                udtAccess.Width = 4.0#
                ' A depth of 0.5 is below one whole unit, so with dUnits of 1 the CInt display in
                ' EnableAccessories shows it as "0".
                udtAccess.Depth = 0.5
                udtAccess.Circum = 12.0#
                udtAccess.OpenWidth = 3.0#
                udtAccess.OpenHeight = 4.0#

            Case "Laptop Case"

                udtAccess.Height = 12.0#
                udtAccess.Width = 15.0#
                udtAccess.Depth = 3.0#

            Case "Laptop Sleeve"

                udtAccess.Height = 7.0#
                udtAccess.Width = 11.0#
                udtAccess.Depth = 1.0#

            Case "Phone/MP3 Case"

                udtAccess.Height = 5.0#
                udtAccess.Width = 4.0#
                udtAccess.Depth = 0.5
                udtAccess.OpenWidth = 3.0#
                udtAccess.OpenHeight = 4.0#

            Case "Gadget Case"

                udtAccess.Height = 5.0#
                udtAccess.Width = 4.0#
                udtAccess.Depth = 2.0#

        End Select

    End Sub

    ''' <summary>
    ''' Sets only the udtAccess.b* dimension flags from the accessory name, with no control or
    ''' dimension value touched. For each name it gives the same result that EnableAccessories
    ''' records from its combos.
    ''' </summary>
    Friend Sub EnableAccessoriesForSummary()

        'set dimension switches
        udtAccess.bLength = False
        udtAccess.bWidth = False
        udtAccess.bDepth = False
        udtAccess.bHeight = False
        udtAccess.bDiameter = False
        udtAccess.bCircum = False
        udtAccess.bOpenHeight = False
        udtAccess.bOpenWidth = False

        Select Case udtStyleText.UStyle

            Case "Neck Tie"

                udtAccess.bLength = True
                udtAccess.bWidth = True

            Case "Bow Tie", "Tied Bow Tie"

                udtAccess.bWidth = True

            Case "Cummerbund"

                udtAccess.bLength = True
                udtAccess.bWidth = True

            Case "Garment Bag"

                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True


            Case "Laundry Bag"

                udtAccess.bHeight = True
                udtAccess.bWidth = True

            ' Bottle Carrier uses circumference and height only, as in EnableAccessories.
            Case "Bottle Carrier"

                'slider controls
                udtAccess.bCircum = True
                udtAccess.bHeight = True

            Case "Locker Caddy"

                udtAccess.bHeight = True
                udtAccess.bWidth = True

            Case "Chair Caddy"

                udtAccess.bHeight = True
                udtAccess.bWidth = True

            ' Armband Case is the only name that sets both bCircum and the opening flags.
            Case "Armband Case"

                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
                udtAccess.bCircum = True
                udtAccess.bOpenWidth = True
                udtAccess.bOpenHeight = True

            Case "Laptop Case"

                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True

            Case "Laptop Sleeve"

                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True

            Case "Phone/MP3 Case"

                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
                udtAccess.bOpenWidth = True
                udtAccess.bOpenHeight = True

            Case "Gadget Case"

                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True

        End Select

    End Sub

    ''' <summary>
    ''' Returns the shared style state to a baseline. It clears tool flags and sleeve cap values,
    ''' zeroes the pant offsets, sets every style enum and display name to a default, then applies
    ''' overrides by garment type. Loaded notes and view strings survive only when gbLoadStyle is
    ''' set.
    ''' </summary>
    Friend Sub ResetStructures()

        'reset flare flag
        gbFlareCf = False
        gbArmholeFlag = False
        gbNeckFlag = False
        gbCrotchToolFlag = False
        gdCapDiff = 0.0#
        gdBCapDiff = 0.0#
        udtSetting.SleeveCapEase = 0.0#
        gdBicepArmDrop = 0.0#
        gdCapIncrement = 0.0#

        'reset length settings---not sure why culottes and pants are triggered here
        udtSetting.SSMove = 0.0#
        udtSetting.PantHemMove = 0.0#
        udtSetting.CfDrop = 0.0#
        udtSetting.CbDrop = 0.0#
        udtSetting.SsDrop = 0.0#
        udtSetting.FCrotchHeight = 0.0#
        udtSetting.BCrotchHeight = 0.0#
        udtSetting.FCrotchWidth = 0.0#
        udtSetting.BCrotchWidth = 0.0#
        udtSetting.FCrotchExt = 0.0#
        udtSetting.BCrotchExt = 0.0#

        'setting Default piece type Options
        giArmPieceType = enumPieceType.SinglePiece
        giNeckPieceType = enumPieceType.SinglePiece
        giPantPieceType = enumPieceType.SinglePiece
        ' UStyle and LStyle enums point to Classic. The garment-type cases below may change only
        ' the display names, such as "Fitting Shirt" or "Neck Tie".
        udtStyle.UStyle = enumUStyles.Classic
        udtStyle.LStyle = enumLStyles.Classic           'point to Classic(Fitting) Styles

        udtStyle.ULength = enumULength.WaistLength
        udtStyle.LWaist = enumWaistStyles.Straight

        'setting Default neckline Options
        udtStyle.FNeckline = enumCollars.Jewel
        udtStyle.BNeckline = enumCollars.Jewel

        'setting Default Dart Options
        udtStyle.FDarts = enumFDarts.NoDarts
        udtStyle.BDarts = enumBDarts.NoDarts
        udtStyle.LDarts = enumFDarts.DartsToWaist
        udtStyle.FWaistStyle = enumWaistStyles.Straight
        udtStyle.BWaistStyle = enumWaistStyles.Straight

        'set Default torso darts
        udtStyle.NumFTorsoDarts = enumNumDarts.NoDarts
        udtStyle.NumBTorsoDarts = enumNumDarts.NoDarts
        ' Waist darts default to one each, while torso darts default to none.
        udtStyle.NumFWaistDarts = enumNumDarts.WDart1
        udtStyle.NumBWaistDarts = enumNumDarts.WDart1
        udtStyle.LeotardLegStyle = enumLeotardLeg.Regular

        'initiate Yoke settings
        udtStyle.UYoke = enumUYokes.NoYoke
        udtStyle.LYoke = enumLYokes.Straight
        udtStyle.YokeSeam = enumYokeSeams.Armhole
        udtStyle.YokeStyle = enumBustShape.Straight
        udtStyle.FYoke = False
        udtStyle.BYoke = False

        'set collar and lapel options
        udtStyle.CollarStyleLine = enumCollarLine.Straight
        udtStyle.CollarStyle = enumCollars.NoCollar
        udtStyle.CollarRollType = enumRollType.Roll
        udtStyle.ShawlType = enumShawlTypes.Standard
        udtStyle.NotchShape = enumLapels.Straight
        udtStyle.LapelStyle = enumRevers.Traditional
        udtStyle.LapelShape = enumLapels.Straight
        udtStyle.Lining = enumFacings.CollarFacing
        udtStyle.CollarBand = False

        'set sleeve options then set the textnames
        udtStyle.SleeveStyle = enumSleeves.NoSleeve
        udtStyle.SleeveCuff = enumCuffs.NoCuff
        udtStyle.SleevePlacket = enumPlackets.NoPlacket
        udtStyle.SleeveHemShape = enumHemShape.Straight
        udtStyle.SleeveGodetStyle = enumGodets.Triangle
        udtStyle.SleevePleat = enumSleeveBoxPleat.Vertical
        udtStyle.SleeveSeam = enumSeams.Tapered
        udtStyle.RaglanStyle = enumRaglans.OnePiece
        udtStyle.ArmholeType = enumArmhole.Classic      'set armhole type for both raglan styles
        udtStyle.PeplumStyle = enumPeplumStyles.Straight
        udtStyle.KimonoStyle = enumKimono.Rounded

        'set bodice parts
        udtStyle.MidriffStyle = enumWaistStyles.Straight
        udtStyle.CbBackStyle = enumWaistStyles.Straight

        'set Line design
        udtStyle.Styleline = enumStylelines.Princess

        'set strap style
        udtStyle.StrapStyle = enumStrapTypes.Regular

        'set hem options
        udtStyle.Casing = False
        udtStyle.HemlineSweep = enumWaistStyles.Straight
        udtStyle.HemlineTreatment = enumHemOptions.None
        udtStyle.HemShape = enumHemShape.Straight
        udtStyle.GodetStyle = enumGodets.Triangle

        'set pant features
        udtStyle.FWaistPleats = False
        udtStyle.BWaistPleats = False
        udtStyle.BeltedFront = False
        udtStyle.BeltedBack = False
        udtStyle.CFBoxPleat = False
        udtStyle.CbBoxPleat = False
        udtStyle.SsBoxPleat = False
        udtStyle.FKickPleat = False
        udtStyle.BKickPleat = False
        udtStyle.BeltLoops = False

        'Default textname lists for pockets
        udtStyle.LPocket = enumPkts.NoPocket
        udtStyle.Pocket1 = enumPkts.NoPocket
        udtStyle.Pocket2 = enumPkts.NoPocket
        udtStyle.Pocket3 = enumPkts.NoPocket
        udtStyle.Pocket4 = enumPkts.NoPocket
        udtStyle.Pocket5 = enumPkts.NoFlap
        udtStyle.Pocket6 = enumPkts.NoFlap
        udtStyle.Pocket7 = enumPkts.NoFlap
        udtStyle.Pocket8 = enumPkts.NoFlap

        'set panty legs
        udtStyle.PantLegStyle = enumPantsLegs.SlimCut
        udtStyle.PantsHemline = enumHemOptions.None

        'assign trouser options
        udtStyle.CrotchCut = enumCrotchCut.Slack
        udtStyle.WildCut = False

        'set armhole options
        udtStyle.SleeveDetachable = False
        udtStyle.SleeveGusset = False
        udtStyle.PantGusset = False
        udtStyle.KneePleat = False

        'shoulder placket
        udtStyle.ShoulderPlacket = False

        'seams
        udtSetting.StretchType = enumStretch.None

        ' Only a fresh style has its name reset and its view strings, notes, swatch and fabric
        ' description cleared. A style being loaded keeps them.
        If Not gbLoadStyle Then
            Call ResetStyleName(True)
            udtStyle.FrontView = String.Empty
            udtStyle.SideView = String.Empty
            udtStyle.BackView = String.Empty
            udtStyle.Notes = String.Empty
            udtLayout.Swatch = String.Empty
            udtLayout.FabricDesc = String.Empty
        End If

        'textname default assignments
        udtStyleText.UStyle = "Classic"
        udtStyleText.LStyle = "Classic"
        udtStyleText.FNeckline = "Jewel"
        udtStyleText.BNeckline = "Jewel"
        udtStyleText.FDarts = "No Darts"
        udtStyleText.BDarts = "No Darts"
        udtStyleText.LDarts = "Darts"
        udtStyleText.LWaistline = "Waistband"

        'textname default assignments for Garment Formation
        udtStyleText.CollarStyle = "No Collar"
        udtStyleText.CollarRollType = "Roll"
        udtStyleText.CollarStyleLine = "Straight"
        udtStyleText.ShawlType = "Standard"
        udtStyleText.NotchShape = "Straight"
        udtStyleText.LapelStyle = "Traditional"
        udtStyleText.LapelShape = "Straight"
        udtStyleText.Lining = "Facings Only"

        'mapping for the list boxes
        udtStyleText.SleeveStyle = "No Sleeve"
        udtStyleText.SleeveLenOption = "Wrist"
        udtStyleText.SleeveCuff = "No Cuff"
        udtStyleText.SleeveGodetStyle = "Triangle"
        udtStyleText.SleevePlacket = "No Placket"
        udtStyleText.SleeveHemShape = "Straight"
        udtStyleText.SleeveSeam = "Tapered"
        udtStyleText.SleevePleat = "Vertical"
        udtStyleText.RaglanStyle = "One Piece"
        udtStyleText.LPocket = "No Pocket"
        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket2 = "No Pocket"
        udtStyleText.Pocket3 = "No Pocket"
        udtStyleText.Pocket4 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"
        udtStyleText.Pocket6 = "No Flap"
        udtStyleText.Pocket7 = "No Flap"
        udtStyleText.Pocket8 = "No Flap"
        udtStyleText.ULength = "Waist Length"

        'set bodice Waist
        udtStyleText.MidriffStyle = "Straight"
        udtStyleText.GodetStyle = "Triangle"
        udtStyleText.HemShape = "Straight"
        udtStyleText.FWaistStyle = "Straight"
        udtStyleText.BWaistStyle = "Straight"
        udtStyleText.HemlineSweep = "Straight"
        udtStyleText.HemlineTreatment = "None"
        udtStyleText.PeplumStyle = "Straight"
        udtStyleText.KimonoStyle = "Rounded"
        udtStyleText.CbBackStyle = "Straight"

        udtStyleText.UYoke = "No Yoke"
        udtStyleText.LYoke = "Straight"
        udtStyleText.YokeSeam = "Armhole"
        udtStyleText.YokeStyle = "Straight"

        'set textnames for the skirt Options
        udtStyleText.SkirtWrapShape = "Straight"
        udtStyleText.InsetPleats = "Side Panel"
        udtStyleText.NumGores = "6 Gore"
        udtStyleText.NumTiers = "3 Tiers"
        udtStyleText.SkirtFlounce = "Circular"

        'pants
        udtStyleText.PantLegStyle = "Slim Cut"
        udtStyleText.PantsHemline = "None"
        udtStyleText.CrotchCut = "Slack Cut"
        udtStyleText.StretchFactor = "No Stretch"

        'waist fit
        Select Case giGarmentType
            Case enumGarmentTypes.Leotard
                udtStyle.WaistFit = enumFitted.Fitted
                udtStyleText.WaistFit = "Fitted"
                udtDefault.WaistFit = enumFitted.Fitted
            Case Else
                udtStyle.WaistFit = enumFitted.UnFitted
                udtStyleText.WaistFit = "UnFitted"
                udtDefault.WaistFit = enumFitted.UnFitted
        End Select

        'assign Default settings for top inputs/outputs
        Select Case giGarmentType

            ' A custom top starts as the shirt sloper. It has shoulder back darts, one torso dart
            ' on each side, set-in sleeves, front zipper closures and shoulder length 0.
            Case enumGarmentTypes.CustomTop

                'set waistline darts if none since this is the style at creation
                'allow user to add darts in the wizard
                udtStyle.FDarts = enumFDarts.NoDarts
                udtStyle.BDarts = enumBDarts.Shoulder
                udtSetting.DartWidth = 0.5
                udtSetting.ShoulderLength = 0#
                udtStyle.NumFTorsoDarts = 1
                udtStyle.NumBTorsoDarts = 1
                udtStyle.SleeveStyle = enumSleeves.SetIn
                udtStyle.ArmholeType = enumArmhole.Classic

                udtStyleText.UStyle = "Fitting Shirt"
                udtStyle.UClosure = enumClosures.FrontZipper
                udtStyleText.UClosure = "Front Zipper"
                udtStyle.BClosure = enumClosures.NoClosure
                udtStyleText.BClosure = "No Closure"
                udtStyle.LClosure = enumClosures.FrontZipper
                udtStyleText.LClosure = "Front Zipper"

                udtStyleText.BDarts = "Shoulder"
                udtStyleText.FDarts = "Waist Darts"

            ' Accessories start as "Neck Tie". AccessoriesFactorySettings reads
            ' udtStyleText.UStyle, so the name must be assigned first, giving width 3 and length
            ' 60.
            Case enumGarmentTypes.Accessories

                'support old style names for neckties
                udtStyle.UStyle = enumUStyles.Classic
                udtStyleText.UStyle = "Neck Tie"

                'apply accessory factory settings
                Call AccessoriesFactorySettings()

            ' Only the lower closure changes for a Leotard. UClosure and BClosure are not set
            ' anywhere in this routine for this type, so they keep whatever values they held
            ' before.
            Case enumGarmentTypes.Leotard

                'set Default Closure for custom leotard
                udtStyle.LClosure = enumClosures.BackZipper
                udtStyleText.LClosure = "Back Zipper"

            ' Every remaining garment type gets single-breasted upper and lower closures, no back
            ' closure, and pant length with slim-cut legs.
            Case Else

                'set Default Closure for basic fitting jacket
                udtStyle.UClosure = enumClosures.SingleBreasted
                udtStyleText.UClosure = "Single Breasted"
                udtStyle.BClosure = enumClosures.NoClosure
                udtStyleText.BClosure = "No Closure"
                udtStyle.LClosure = enumClosures.SingleBreasted
                udtStyleText.LClosure = "Single Breasted"

                udtStyle.PantLenOption = enumPantsLenOptions.Pant
                udtStyleText.PantLenOption = "Pant"
                udtStyle.PantLegStyle = enumPantsLegs.SlimCut
                udtStyleText.PantLegStyle = "Slim Cut"

        End Select

    End Sub

End Module
