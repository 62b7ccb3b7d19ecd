''' <summary>
''' Puts the shared style, setting and accessory structures into a known default state when a
''' garment type is chosen, and then sets which accessory measurement fields are in use.
''' ResetStructures clears flags and settings, pairs each style option's numeric code with its
''' display label, and then adds defaults for the current giGarmentType; for type 9 it stores the
''' Bath Wrap label and hands off to AccessoriesFactorySettings. The three accessory methods all
''' branch on the label in udtStyleText.UStyle, so that label has to be set before any of them runs,
''' and their lists of styles and fields have to stay matched. EnableAccessories works on the form's
''' combo boxes and copies their enabled state into the udtAccess flags, while
''' EnableAccessoriesForSummary sets the same flags without touching any control. The gbLoadStyle
''' flag keeps the style name, views, notes, swatch, fabric and accessory sizes from being
''' overwritten.
''' </summary>
Module modEnableGarmentTypes
    '** ResetStructures also resets the style name and notes. It also resets layout swatch and fabric.
    '**> These are not reset when a style is being loaded.


    Friend Sub ResetStructures()
        '*****************************************************************************************************
        '* Purpose:  Default all of the structures
        '* Inputs:   Called when the user selects a new garment type
        '* Outputs:  Sets all the critical values to their proper defaults/lifts dependency on settings order
        '*****************************************************************************************************

        If gbLoadStyle = False Then
            ' Only when no style is being loaded are the style name, the three view strings, the
            ' notes and the layout swatch and fabric text cleared; with gbLoadStyle set they are
            ' left as they are, while everything below is reset in both cases.
            ResetStyleName(True)
            udtStyle.FrontView = ""
            udtStyle.SideView = ""
            udtStyle.BackView = ""
            udtStyle.Notes = ""
            udtLayout.Swatch = ""
            udtLayout.FabricDesc = ""
        End If

        ' These global flags and cap differences are cleared unconditionally so values left by a
        ' previously chosen garment type do not carry over; the comments beside two of them tie
        ' those flags to the flattening step.
        udtStyle.ShelfBra = False
        gbArmholeFlag = False 'global flag for calculating the assymetric underarm front and back darts in flattening
        gbCrotchToolFlag = False 'global flag for calculating the assymetric crotch front and back
        gbNeckFlag = False
        gbFlareCf = False
        gdCapDiff = 0
        gdBCapDiff = 0
        gdBicepArmDrop = 0
        gdCapIncrement = 0
        '*****SETTINGS
        udtSetting.SSMove = 0
        ' Drops, crotch heights, widths and extensions, ruffle width, stretch type and sleeve cap
        ' ease all return to zero; the garment-specific defaults are added further down, on top of
        ' this common base.
        udtSetting.CfDrop = 0
        udtSetting.CbDrop = 0
        udtSetting.SsDrop = 0
        udtSetting.PantHemMove = 0
        udtSetting.FCrotchHeight = 0
        udtSetting.BCrotchHeight = 0
        udtSetting.FCrotchWidth = 0
        udtSetting.BCrotchWidth = 0
        udtSetting.FCrotchExt = 0
        udtSetting.BCrotchExt = 0
        udtSetting.RuffleWidth = 0
        udtSetting.StretchType = 0
        udtSetting.SleeveCapEase = 0

        '*****STYLE
        udtStyle.CFBoxPleat = False
        ' Each option is stored twice, as a numeric code in udtStyle and as a display label in
        ' udtStyleText, and the two are set together so they agree, for example FNeckline code 1
        ' with the label Jewel. Code in this module chooses by the label, so changing a code
        ' without its label, or the reverse, puts the two out of step.
        udtStyle.CbBoxPleat = False
        udtStyle.FNeckline = 1
        udtStyleText.FNeckline = "Jewel"
        udtStyle.BNeckline = 1
        udtStyleText.BNeckline = "Jewel"
        udtStyle.KimonoStyle = 1
        udtStyleText.KimonoStyle = "Rounded"
        udtStyle.SleeveDetachable = False
        udtStyle.SleeveGusset = False
        udtStyle.PantGusset = False
        udtStyle.KneePleat = False
        udtStyle.ShoulderPlacket = False
        udtStyle.HemShape = 1
        udtStyleText.HemShape = "Straight"
        udtStyle.HemlineSweep = 1
        udtStyleText.HemlineSweep = "Straight"
        udtStyle.HemlineTreatment = 0
        udtStyleText.HemlineTreatment = "None"
        udtStyle.HemlineTreatment = 0
        udtStyleText.HemlineTreatment = "None"
        udtStyle.PantLegStyle = 1
        udtStyleText.PantLegStyle = "Slim Cut"
        udtStyle.CrotchCut = 1
        udtStyleText.CrotchCut = "Slack Cut"
        udtStyle.GodetStyle = 1
        udtStyleText.GodetStyle = "Triangle"
        udtStyle.CbBackStyle = 1
        udtStyleText.CbBackStyle = "Straight"
        udtStyle.SkirtWrapShape = 1
        udtStyleText.SkirtWrapShape = "Straight"
        udtStyle.CircleType = 1
        udtStyleText.CircleType = "Full"

        '*****STRETCH FACTOR
        udtSetting.StretchType = 0
        ' The overall stretch label and the five bra stretch reductions go back to zero with
        ' matching No Stretch labels, so no stretch reduction is carried into the new garment.
        udtStyleText.StretchFactor = "No Stretch"
        udtSetting.BraStretchReduction0 = 0
        udtSetting.BraStretchReduction1 = 0
        udtSetting.BraStretchReduction2 = 0
        udtSetting.BraStretchReduction3 = 0
        udtSetting.BraStretchReduction4 = 0
        udtStyleText.BraStretch0 = "No Stretch"
        udtStyleText.BraStretch1 = "No Stretch"
        udtStyleText.BraStretch2 = "No Stretch"
        udtStyleText.BraStretch3 = "No Stretch"
        udtStyleText.BraStretch4 = "No Stretch"

        '*****POCKETS
        udtStyle.LPocket = 0
        ' All nine pocket codes go to zero. The labels differ by group: LPocket and Pocket1 to
        ' Pocket4 read No Pocket, while Pocket5 to Pocket8 read No Flap, the same split
        ' AccessoriesFactorySettings uses for Pocket1 and Pocket5.
        udtStyle.Pocket1 = 0
        udtStyle.Pocket2 = 0
        udtStyle.Pocket3 = 0
        udtStyle.Pocket4 = 0
        udtStyle.Pocket5 = 0
        udtStyle.Pocket6 = 0
        udtStyle.Pocket7 = 0
        udtStyle.Pocket8 = 0
        udtStyleText.LPocket = "No Pocket"
        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket2 = "No Pocket"
        udtStyleText.Pocket3 = "No Pocket"
        udtStyleText.Pocket4 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"
        udtStyleText.Pocket6 = "No Flap"
        udtStyleText.Pocket7 = "No Flap"
        udtStyleText.Pocket8 = "No Flap"

        '*****************************************************************************************************
        'Underbust Cut-Out Bra
        '*****************************************************************************************************
        If giGarmentType = 1 Then
            ' Type 1 sets waist, closure, sleeve, leg and styleline codes besides the bra options,
            ' each with its label. LClosure code 3 and BClosure code 1 both carry the label Back
            ' Zipper, so the numbers differ between the two fields while the text is the same.
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Fitting Bra"
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Casing"
            udtStyle.BClosure = 1
            udtStyleText.BClosure = "Back Zipper"
            udtStyle.LClosure = 3
            udtStyleText.LClosure = "Back Zipper"
            udtStyle.SleeveStyle = 2
            udtStyleText.SleeveStyle = "Set In"
            udtStyle.WaistFit = 1
            udtStyleText.WaistFit = "Fitted"
            udtStyle.LeotardLegStyle = 1
            udtStyleText.LeotardLegStyle = "Hip Cut"
            udtStyle.Styleline = 1
            udtStyleText.Styleline = "Straight"

            udtStyle.BraLowerBand = 1
            udtStyleText.BraLowerBand = "Full Band"
            udtStyle.BraClosure = 1
            udtStyleText.BraClosure = "Back Hooks"
            udtStyle.BraCupSeam = 1
            udtStyleText.BraCupSeam = "Horizontal Cut"
            udtStyle.StrapStyle = 1
            udtStyleText.StrapStyle = "Straight"
            udtStyle.BraNumCupSeams = 1
            udtStyleText.BraNumCupSeams = "Two Piece Cup"
            udtStyle.BraUpperCupStyle = 1
            udtStyleText.BraUpperCupStyle = "Full Cup"
            udtStyle.BraBackStyle = 1
            udtStyleText.BraBackStyle = "Scoop"
        End If

        '*****************************************************************************************************
        '* Sports Bra *
        '*****************************************************************************************************
        If giGarmentType = 10 Then
            ' Type 10 repeats the bra option defaults of type 1 under a different UStyle label,
            ' turns off the upper closure and the mastectomy and nursing options, and forces a
            ' crotch panel on.
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Underwire Bra"
            udtStyle.Styleline = 1
            udtStyleText.Styleline = "Straight"
            udtStyle.BraLowerBand = 1
            udtStyleText.BraLowerBand = "Full Band"
            udtStyle.BraClosure = 1
            udtStyleText.BraClosure = "Back Hooks"
            udtStyle.BraCupSeam = 1
            udtStyleText.BraCupSeam = "Horizontal Cut"
            udtStyle.StrapStyle = 1
            udtStyleText.StrapStyle = "Straight"
            udtStyle.BraNumCupSeams = 1
            udtStyleText.BraNumCupSeams = "Two Piece Cup"
            udtStyle.BraUpperCupStyle = 1
            udtStyleText.BraUpperCupStyle = "Full Cup"
            udtStyle.BraBackStyle = 1
            udtStyleText.BraBackStyle = "Scoop"
            udtStyle.LeotardLegStyle = 1
            udtStyleText.LeotardLegStyle = "Hip Cut"
            udtStyle.UClosure = 0
            udtStyle.Mastectomy = False
            udtStyle.NursingStyle = False
            udtStyle.CrotchPanel = True
            ' The checkbox is synced only when InterfaceStyle is 0; with any other interface style
            ' only the structure value changes here.
            If udtGlobal.InterfaceStyle = 0 Then chkCrotchPanel.Checked = True
            ' Chest, waist, hip and crotch ease are zeroed only for this type; other garment types
            ' keep whatever ease values were already set.
            udtSetting.ChestEase = 0
            udtSetting.WaistEase = 0
            udtSetting.HipEase = 0
            udtSetting.CrotchEase = 0
        End If
        '*****************************************************************************************************
        '* Leotard Style *
        '*****************************************************************************************************
        If giGarmentType = 11 Then
            ' Type 11 switches off the sleeve, collar, skirt, waistline, closures and darts with
            ' code 0 and a matching No or None label, and picks pant length option 5 with a crotch
            ' panel. FNeckline and BNeckline are set again to the same values the common block
            ' gave them.
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Classic"
            udtStyle.FNeckline = 1
            udtStyleText.FNeckline = "Jewel"
            udtStyle.BNeckline = 1
            udtStyleText.BNeckline = "Jewel"
            udtStyle.ULength = 0
            udtStyleText.ULength = "No Waistline"
            udtStyle.CbBackStyle = 1
            udtStyleText.CbBackStyle = "Straight"
            udtStyle.UClosure = 0
            udtStyleText.UClosure = "No Closure"
            udtStyle.BClosure = 0
            udtStyleText.BClosure = "No Closure"
            udtStyle.LClosure = 0
            udtStyleText.LClosure = "No Closure"
            udtStyle.WaistFit = 1
            udtStyleText.WaistFit = "Fitted"
            udtStyle.LDarts = 0
            udtStyleText.LDarts = "None"
            udtStyle.BodiceStyle = 1
            udtStyleText.BodiceStyle = "Classic"
            udtStyle.LeotardLegStyle = 1
            udtStyleText.LeotardLegStyle = "Hip Cut"
            udtStyle.LStyle = 0
            udtStyleText.LStyle = "No Skirt"
            udtStyle.FDarts = 0
            udtStyleText.FDarts = "No Styleline"
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Styleline"
            udtStyle.SleeveStyle = 0
            udtStyleText.SleeveStyle = "No Sleeve"
            udtStyle.SleeveCuff = 0
            udtStyleText.SleeveCuff = "No Cuff"
            udtStyle.SleeveSeam = 1
            udtStyleText.SleeveSeam = "Tapered"
            udtStyle.SleeveHemShape = 1
            udtStyleText.SleeveHemShape = "Straight"
            udtStyle.SleeveGodetStyle = 1
            udtStyleText.SleeveGodetStyle = "Triangle"
            udtStyle.ArmholeType = 1
            udtStyle.CollarStyle = 0
            udtStyleText.CollarStyle = "No Collar"
            udtStyle.CollarStyleLine = 1
            udtStyleText.CollarStyleLine = "Straight"
            udtStyle.PantLenOption = 5
            udtStyleText.PantLenOption = "Pant"
            udtStyle.PantLegStyle = 1
            udtStyleText.PantLegStyle = "Slim Cut"
            udtStyle.CrotchPanel = True
            If udtGlobal.InterfaceStyle = 0 Then chkCrotchPanel.Checked = True
        End If

        '*****************************************************************************************************
        '* Pants
        '*****************************************************************************************************
        If giGarmentType = 6 Then
            ' A finished length shorter than HipDepth + 1 is replaced by the knee depth through
            ' CInt, which rounds halves to the even integer: with HipDepth 8 and FinLength 8, 8 <
            ' 9, so FinLength becomes CInt(22.5) = 22 for a KneeDepth of 22.5, or CInt(23.5) = 24.
            ' A FinLength of 9 or more is kept.
            If udtSetting.FinLength < udtSetting.HipDepth + 1 Then udtSetting.FinLength = CInt(udtSetting.KneeDepth)
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Classic"
            udtStyle.LStyle = 1
            udtStyleText.LStyle = "Classic"
            udtStyle.LClosure = 3
            udtStyleText.LClosure = "Back Zipper"
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Casing"
            udtStyle.PantLenOption = 5
            udtStyleText.PantLenOption = "Pant"
            ' WildCut is cleared, and with InterfaceStyle 0 the checkbox is set from the structure
            ' rather than the other way round.
            udtStyle.WildCut = False
            If udtGlobal.InterfaceStyle = 0 Then chkWildCut.Checked = udtStyle.WildCut
        End If
        '*****************************************************************************************************
        '* Skirt Style *
        '*****************************************************************************************************
        If giGarmentType = 8 Then
            ' Skirts use the same length guard as pants and then default to skirt length option 2,
            ' labelled Knee.
            If udtSetting.FinLength < udtSetting.HipDepth + 1 Then udtSetting.FinLength = CInt(udtSetting.KneeDepth)
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Classic"
            udtStyle.LStyle = 1
            udtStyleText.LStyle = "Classic"
            udtStyle.LClosure = 3
            udtStyleText.LClosure = "Back Zipper"
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Casing"
            udtStyle.WaistFit = 1
            udtStyleText.WaistFit = "Fitted"
            udtStyle.SkirtLenOption = 2
            udtStyleText.SkirtLenOption = "Knee"
        End If
        '*****************************************************************************************************
        '* Maillot *
        '*****************************************************************************************************
        If giGarmentType = 12 Then
            ' Type 12 sets armhole type 4, briefs and a crotch panel, with no skirt, darts,
            ' waistline or closures; UClosure and LClosure get codes without labels here, so their
            ' labels keep their earlier text.
            udtStyle.ArmholeType = 4
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Maillot"
            udtStyle.BodiceStyle = 1
            udtStyleText.BodiceStyle = "Tank"
            udtStyle.FDarts = 0
            udtStyleText.FDarts = "None"
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "None"
            udtStyle.LStyle = 0
            udtStyleText.LStyle = "No Skirt"
            udtStyle.PantyStyle = 1
            udtStyleText.PantyStyle = "Briefs"
            udtStyle.ULength = 0
            udtStyleText.ULength = "No Waistline"
            udtStyle.LDarts = 0
            udtStyleText.LDarts = "None"
            udtStyle.UClosure = 0
            udtStyle.LClosure = 0
            udtStyle.LeotardLegStyle = 1
            udtStyleText.LeotardLegStyle = "Hip Cut"
            udtStyle.FWaistStyle = 1
            udtStyle.BWaistStyle = 1
            udtSetting.StrapWidth = 1
            udtStyle.CrotchPanel = True
            If udtGlobal.InterfaceStyle = 0 Then chkCrotchPanel.Checked = True
            ' Shoulder length is set to a negative value. With InterfaceStyle 0 the combo box
            ' shows it after multiplying by udtGlobal.dUnits and passing the CInt result through
            ' RoundNum; with dUnits of 1 the value handed to RoundNum is -2.
            udtSetting.ShoulderLength = -2
            If udtGlobal.InterfaceStyle = 0 Then cmbShoulderLength.Text = RoundNum(CInt(udtSetting.ShoulderLength * udtGlobal.dUnits)).ToString
        End If
        '*****************************************************************************************************
        '* Bath Wrap *
        '*****************************************************************************************************
        If giGarmentType = 9 Then
            ' The Bath Wrap label must be stored before AccessoriesFactorySettings is called,
            ' because that method picks its sizes by this label; in the reverse order the previous
            ' UStyle label would choose them. This call runs whether or not a style is being
            ' loaded.
            udtStyle.UStyle = 1
            udtStyleText.UStyle = "Bath Wrap"
            AccessoriesFactorySettings()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the accessory combo boxes for the current UStyle label: defaults are applied unless
    ''' a style is being loaded, all seven boxes are disabled, the ones that style uses are enabled
    ''' and filled with the stored size times dUnits, and the result is copied into the udtAccess
    ''' flags. An unmatched label, or a style with no measurements, leaves all seven boxes and their
    ''' flags off.
    ''' </summary>
    Friend Sub EnableAccessories()
        '*****************************************************************************************************
        '* Enables access to the garment specific measurements
        '*****************************************************************************************************

        '**** Don't reset the description unless the user has chosen to change garment types
        If gbLoadStyle = False Then
            ' With gbLoadStyle false the name is reset and the factory sizes overwrite udtAccess;
            ' when loading, the sizes already in udtAccess are what the boxes show.
            ResetStyleName(True)
            AccessoriesFactorySettings()
        End If

        '***** Reset available boolean values and disable text boxes
        cmbALength.Enabled = False
        ' Disabling all boxes first means only the case below decides which are on, so no box
        ' stays enabled from the previous accessory.
        cmbAWidth.Enabled = False
        cmbADepth.Enabled = False
        cmbAHeight.Enabled = False
        cmbACircum.Enabled = False
        cmbOpenHeight.Enabled = False
        cmbOpenWidth.Enabled = False

        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                cmbALength.Enabled = True
                cmbAWidth.Enabled = True

                ' Sizes are converted for display by multiplying by dUnits and then rounding with
                ' CInt, so a Length of 30 with a dUnits of 2.5 shows as 75.
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Neck Roll"
                '***** No values to enter

            Case "Neck Pillow"

                cmbACircum.Enabled = True
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Eye Mask"
                '***** No values to enter

            Case "Bath Mitt"
                '***** No values to enter

            Case "Turban"
                '***** No values to enter

            Case "Thumbed Mitts"
                cmbALength.Enabled = True
                cmbACircum.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
            Case "Sun Hat"
                cmbAHeight.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            Case "Rain Hat"
                cmbALength.Enabled = True
                cmbALength.Text = CInt(udtAccess.Length * udtGlobal.dUnits).ToString
                cmbADepth.Enabled = True
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbAWidth.Enabled = True
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

            Case "Winter Hat"
                cmbACircum.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            Case "Wrist Wallet"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString

            Case "Garment Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString

            Case "Yoga Mat Bag"
                cmbAHeight.Enabled = True
                cmbACircum.Enabled = True
                ' Here CInt is applied to the stored size before the multiply, so the product
                ' itself is not rounded and reaches Text by implicit conversion: Height 20 with a
                ' dUnits of 0.75 shows 15, while Circum 25 with 0.5 shows 12.5.
                cmbAHeight.Text = CInt(udtAccess.Height) * udtGlobal.dUnits
                cmbACircum.Text = CInt(udtAccess.Circum) * udtGlobal.dUnits
            Case "Laundry Bag"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                ' Laundry Bag converts in the same order as Yoga Mat Bag, rounding the stored size
                ' rather than the converted one.
                cmbAHeight.Text = CInt(udtAccess.Height) * udtGlobal.dUnits
                cmbAWidth.Text = CInt(udtAccess.Width) * udtGlobal.dUnits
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
            Case "Armband Case"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True
                cmbADepth.Enabled = True
                cmbACircum.Enabled = True
                ' Armband Case is the only style that uses the opening width and height boxes.
                cmbOpenWidth.Enabled = True
                cmbOpenHeight.Enabled = True
                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString
                ' A Depth of 0.5 with dUnits 1 displays as 0, since CInt rounds the half to the
                ' even integer; with a dUnits of 3 it becomes CInt(1.5) = 2.
                cmbADepth.Text = CInt(udtAccess.Depth * udtGlobal.dUnits).ToString
                cmbACircum.Text = CInt(udtAccess.Circum * udtGlobal.dUnits).ToString
                cmbOpenWidth.Text = CInt(udtAccess.OpenWidth * udtGlobal.dUnits).ToString
                cmbOpenHeight.Text = CInt(udtAccess.OpenHeight * udtGlobal.dUnits).ToString
            Case "Hand Warmer"
                cmbAHeight.Enabled = True
                cmbAWidth.Enabled = True

                cmbAHeight.Text = CInt(udtAccess.Height * udtGlobal.dUnits).ToString
                cmbAWidth.Text = CInt(udtAccess.Width * udtGlobal.dUnits).ToString

        End Select

        ' The flags mirror the final Enabled state of each box, so they match whichever case ran
        ' above; bDiameter has no box here and is left unchanged.
        udtAccess.bCircum = cmbACircum.Enabled
        udtAccess.bDepth = cmbADepth.Enabled
        udtAccess.bHeight = cmbAHeight.Enabled
        udtAccess.bLength = cmbALength.Enabled
        udtAccess.bOpenHeight = cmbOpenHeight.Enabled
        udtAccess.bOpenWidth = cmbOpenWidth.Enabled
        udtAccess.bWidth = cmbAWidth.Enabled

    End Sub
    ''' <summary>
    ''' Resets two pocket options and the pocket and flap sizes, then writes the default sizes for
    ''' the current UStyle label into udtAccess. Only the fields listed under a style are written;
    ''' other sizes keep their previous values, and a label with no case or an empty case changes no
    ''' size.
    ''' </summary>
    Friend Sub AccessoriesFactorySettings()
        '*****************************************************************************************************
        '* Purpose: Sets the values for all the possible components of a garment
        '*****************************************************************************************************

        '***** Set off the pocket variables that are relevant
        udtStyle.Pocket1 = 0  '*** Used for Fanny Packs and some Yoga Mat Bags
        ' Pocket1 and Pocket5 are the only pocket codes reset here, with labels No Pocket and No
        ' Flap; the other pocket codes are left unchanged.
        udtStyle.Pocket5 = 0  '*** Used for just general mat bags
        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"

        ' The pocket and flap sizes are set before the Select, so they take these values for any
        ' UStyle label, whether or not that style uses pockets.
        udtSetting.UPocketHeight = 4 '* tote type pocket with a zipper
        udtSetting.UPocketWidth = 3
        udtSetting.UFLapHeight = 2 ' yoga mat pocket
        udtSetting.UFlapWidth = 3

        ' Each case sets the same fields that EnableAccessories turns on for the same label, so a
        ' size added here also needs its box enabled there and its flag set in
        ' EnableAccessoriesForSummary.
        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                udtAccess.Length = 30
                udtAccess.Width = 18

            Case "Neck Roll"
                '***** No values to enter

            Case "Neck Pillow"
                udtAccess.Circum = 12
                udtAccess.Height = 8
                udtAccess.Width = 15

            Case "Eye Mask"
                '***** No values to enter

            Case "Bath Mitt"
                '***** No values to enter


            Case "Turban"
                '***** No values to enter

            Case "Thumbed Mitts"
                udtAccess.Length = 12
                udtAccess.Circum = 8

            Case "Winter Hat"
                udtAccess.Circum = 10
                udtAccess.Depth = 4

            Case "Sun Hat"
                udtAccess.Height = 6
                udtAccess.Circum = 22
                udtAccess.Depth = 2

            Case "Rain Hat"
                udtAccess.Length = 25
                udtAccess.Depth = 12
                udtAccess.Width = 2

            Case "Garment Bag"
                udtAccess.Height = 30
                udtAccess.Width = 18
                udtAccess.Depth = 4

            Case "Yoga Mat Bag"
                udtAccess.Height = 20
                udtAccess.Circum = 25
            Case "Laundry Bag"
                udtAccess.Height = 18
                udtAccess.Width = 10
            Case "Bottle Carrier"
                udtAccess.Circum = 9
                udtAccess.Height = 8
            Case "Armband Case"
                udtAccess.Height = 5
                udtAccess.Width = 4
                ' Armband Case shares its height, width, depth and circumference defaults with
                ' Wrist Wallet and adds a 3 by 4 opening.
                udtAccess.Depth = 0.5
                udtAccess.Circum = 12
                udtAccess.OpenWidth = 3
                udtAccess.OpenHeight = 4
            Case "Hand Warmer"
                udtAccess.Height = 7
                udtAccess.Width = 12

            Case "Wrist Wallet"
                udtAccess.Height = 5
                udtAccess.Width = 4
                udtAccess.Depth = 0.5
                udtAccess.Circum = 12

            Case "Locker Caddy"
                udtAccess.Height = 36
                udtAccess.Width = 18

        End Select

    End Sub
    ''' <summary>
    ''' Sets the udtAccess flags for the current UStyle label without touching any control,
    ''' following the same per-style field lists as EnableAccessories, and also clears bDiameter,
    ''' which no case turns on.
    ''' </summary>
    Friend Sub EnableAccessoriesForSummary()
        '*****************************************************************************************************
        '* Purpose: Enables certain fields for the summary screen
        '*****************************************************************************************************

        udtAccess.bLength = False
        ' All eight flags start false so that only the case below turns any on; an unmatched label
        ' leaves them all false.
        udtAccess.bWidth = False
        udtAccess.bDepth = False
        udtAccess.bHeight = False
        udtAccess.bDiameter = False
        udtAccess.bCircum = False
        udtAccess.bOpenHeight = False
        udtAccess.bOpenWidth = False

        Select Case udtStyleText.UStyle
            Case "Bath Wrap"
                udtAccess.bLength = True
                udtAccess.bWidth = True
            Case "Neck Roll"
                '***** No values to enter
            Case "Neck Pillow"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            Case "Eye Mask"
                '***** No values to enter
            Case "Bath Mitt"
                '***** No values to enter
            Case "Turban"
                '***** No values to enter
            Case "Thumbed Mitts"
                udtAccess.bLength = True
                udtAccess.bCircum = True
            Case "Winter Hat"
                udtAccess.bCircum = True
                udtAccess.bDepth = True
            Case "Sun Hat"
                udtAccess.bHeight = True
                udtAccess.bDepth = True
                udtAccess.bCircum = True
            Case "Rain Hat"
                udtAccess.bLength = True
                udtAccess.bDepth = True
                udtAccess.bWidth = True
            Case "Wrist Wallet"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
                udtAccess.bCircum = True
            Case "Garment Bag"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
            Case "Yoga Mat Bag"
                udtAccess.bHeight = True
                udtAccess.bCircum = True
            Case "Laundry Bag"
                udtAccess.bHeight = True
                udtAccess.bWidth = True

            Case "Bottle Carrier"
                udtAccess.bCircum = True
                udtAccess.bHeight = True
            Case "Locker Caddy"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
            ' Armband Case is the only style that turns on the opening width and height flags,
            ' matching the two extra boxes it enables in EnableAccessories.
            Case "Armband Case"
                udtAccess.bHeight = True
                udtAccess.bWidth = True
                udtAccess.bDepth = True
                udtAccess.bCircum = True
                udtAccess.bOpenWidth = True
                udtAccess.bOpenHeight = True
            Case "Hand Warmer"
                udtAccess.bHeight = True
                udtAccess.bWidth = True

        End Select

    End Sub

End Module
