' modEnableGarmentTypes routines of modEnableGarmentTypes.vb that 006 also compile (linked).
Option Explicit On

Partial Module modEnableGarmentTypes

    ''' <summary>
    ''' Writes default accessory dimensions into udtAccess for the accessory named by
    ''' udtStyleText.UStyle. Only the fields a case lists are written; every other udtAccess field
    ''' keeps its earlier value. For example, "Bow Tie" sets Width 3 and leaves Height as an earlier
    ''' accessory left it. A name that matches no case changes no udtAccess field.
    ''' </summary>
    Friend Sub AccessoriesFactorySettings()
        'One-size fits all factory defaults for each accessory (also adjust in segment arrays)
        udtStyle.Pocket1 = 0
        ' The pairs match ResetStructures: pocket slots 1 to 4 use the text "No Pocket" and slots
        ' 5 to 8 use "No Flap".
        udtStyle.Pocket5 = 0
        udtStyleText.Pocket1 = "No Pocket"
        udtStyleText.Pocket5 = "No Flap"
        ' Pocket and flap sizes live in udtSetting and are set for every accessory, including
        ' names the switch below does not match.
        udtSetting.UPocketHeight = 4
        udtSetting.UPocketWidth = 3
        udtSetting.UFLapHeight = 2
        udtSetting.UFlapWidth = 3
        ' Cases match the exact style text, so the text must be set before this method is called;
        ' ResetStructures sets "Sun Hat" first for that reason.
        Select Case udtStyleText.UStyle
            Case "Sun Hat"
                udtAccess.Circum = 22
                udtAccess.Height = 6
                udtAccess.Depth = 2
            Case "Bonnet"
                udtAccess.Height = 6
                udtAccess.Width = 4
                udtAccess.Depth = 4
            Case "Winter Hat"
                udtAccess.Circum = 10
                udtAccess.Depth = 4
            Case "Rain Hat"
                udtAccess.Length = 25
                udtAccess.Depth = 12
                udtAccess.Width = 2

            ' "Bow Tie" and "Tied Bow Tie" are separate cases with the same width of 3.
            Case "Bow Tie"
                udtAccess.Width = 3
            Case "Tied Bow Tie"
                udtAccess.Width = 3
            Case "Cummerbund"
                udtAccess.Width = 5
                udtAccess.Length = 30
            Case "Booties"
                udtAccess.Length = 6
            ' One case can list several names that share the same sizes.
            Case "Scalloped Purse", "Tiered Scallops Purse"
                udtAccess.Height = 10
                udtAccess.Width = 12
            Case "Bow Top Bag"
                udtAccess.Height = 9
                udtAccess.Width = 16
            Case "Gathered Clutch"
                udtAccess.Height = 6
                udtAccess.Width = 10
                udtAccess.Depth = 2
            Case "Reticule", "Barrel Purse"
                udtAccess.Height = 8
                udtAccess.Circum = 15
            Case "Clam Shell Purse"
                udtAccess.Height = 7
                udtAccess.Width = 3
            Case "Ruffle Tie"
                udtAccess.Width = 3
                udtAccess.Circum = 15
            Case "Garment Bag"
                udtAccess.Height = 30
                udtAccess.Width = 18
                udtAccess.Depth = 4
            Case "Bottle Carrier"
                udtAccess.Circum = 9
                udtAccess.Height = 8
            Case "Gadget Case"
                udtAccess.Height = 5
                udtAccess.Width = 4
                udtAccess.Depth = 2
            ' Armband Case is the only entry that sets OpenWidth and OpenHeight, so every other
            ' accessory leaves them at their earlier values.
            Case "Armband Case"
                udtAccess.Height = 5
                udtAccess.Width = 4
                udtAccess.Depth = 0.5
                udtAccess.Circum = 12
                udtAccess.OpenWidth = 3
                udtAccess.OpenHeight = 4
            Case "Hand Warmer", "Muff Reticule"
                udtAccess.Height = 7
                udtAccess.Width = 12
            Case "Thumbed Mitts"
                udtAccess.Length = 12
                udtAccess.Circum = 8
            Case "Locker Caddy"
                udtAccess.Height = 36
                udtAccess.Width = 18
            Case "Bib"
                udtAccess.Circum = 6
                udtAccess.Length = 6
                udtAccess.Width = 5
            Case "Diaper Stacker"
                udtAccess.Height = 30
                udtAccess.Depth = 12
                udtAccess.Width = 15
            ' Disposal Cover and Car Seat Cover are the only entries that set Diameter.
            Case "Disposal Cover"
                udtAccess.Height = 25
                udtAccess.Diameter = 15
            Case "Changing Pad"
                udtAccess.Length = 25
                udtAccess.Width = 15
            Case "Car Seat Cover"
                udtAccess.Length = 25
                udtAccess.Width = 15
                udtAccess.Depth = 4
                udtAccess.Diameter = 6
            Case "Portable High Chair"
                udtAccess.Length = 38
                udtAccess.Width = 16
            Case "Diaper/Diaper Cover"
                udtAccess.Length = 20
                udtAccess.Width = 18
            Case "Diaper Bag"
                udtAccess.Height = 8
                udtAccess.Depth = 4
                udtAccess.Width = 12
            ' The knit library's (007) Scalloped Clutch, with the size of 013's of that name; its bag base takes the Gathered Clutch's depth
            Case "Scalloped Clutch"
                udtAccess.Height = 10
                udtAccess.Width = 12
                udtAccess.Depth = 2
        End Select
    End Sub

    ''' <summary>
    ''' Restores global flags, settings and style codes to defaults, then sets the matching texts,
    ''' then applies overrides chosen by giGarmentType. Codes and texts are set in separate blocks,
    ''' so changing a default in one block needs the matching change in the other to keep them in
    ''' step. An exception goes to GeneralError with the method name, and assignments made before it
    ''' stay in place.
    ''' </summary>
    Friend Sub ResetStructures()
        ' ******************************************************************************************
        ' Sub ResetStructures - Resets most structures prior to using a group or loading a style
        ' ******************************************************************************************
        '   Generates: None
        '   Modules required:   None
        Try
            ' Global tool flags and the sleeve-cap and armhole values are cleared first, so a new
            ' group or style starts without leftover adjustments.
            gbFlareCf = False
            gbArmholeFlag = False
            gbNeckFlag = False
            gbCrotchToolFlag = False
            gdCapDiff = 0 'RESET
            gdBCapDiff = 0 'RESET
            udtSetting.SleeveCapEase = 0 'RESET
            gdBicepArmDrop = 0 'RESET
            gdCapIncrement = 0 'RESET
            ' All drop, move and crotch settings go back to 0 before the garment-type switch,
            ' which may set some of them again.
            udtSetting.SSMove = 0 'RESET SETTINGS
            udtSetting.CfDrop = 0 'RESET SETTINGS
            udtSetting.CbDrop = 0 'RESET SETTINGS
            udtSetting.SsDrop = 0 'RESET SETTINGS
            udtSetting.FCrotchHeight = 0 'RESET SETTINGS
            udtSetting.BCrotchHeight = 0 'RESET SETTINGS
            udtSetting.FCrotchWidth = 0 'RESET SETTINGS
            udtSetting.BCrotchWidth = 0 'RESET SETTINGS
            udtSetting.FCrotchExt = 0 'RESET SETTINGS
            udtSetting.BCrotchExt = 0 'RESET SETTINGS
            ' The arm, neck and pant piece selectors all return to the front piece.
            giArmPieceType = PieceType.FRONT
            giNeckPieceType = PieceType.FRONT
            giPantPieceType = PieceType.FRONT
            ' Code 1 is the default for most choice fields and code 0 means none (collar, sleeve,
            ' cuff, yoke, pockets). The trailing comments give the text each code pairs with.
            udtStyle.UStyle = 1 '"Classic"
            udtStyle.LStyle = 1 '"Classic"
            udtStyle.LWaist = 1 '"Waistband"
            udtStyle.FNeckline = 1 '"Jewel"
            udtStyle.BNeckline = 1 '"Jewel"
            udtStyle.FDarts = 0 '"No Darts"
            udtStyle.BDarts = 0 '"No Darts"
            udtStyle.LDarts = 1 '"Darts"
            udtStyle.FWaistStyle = 1 '"Straight"
            udtStyle.BWaistStyle = 1 '"Straight"
            udtStyle.NumFTorsoDarts = 0 '"No Darts"
            udtStyle.NumBTorsoDarts = 0 '"No Darts"
            ' Waist dart counts default to 1 while torso dart counts default to 0. At low hip,
            ' EnableDressSkirtStyles copies the torso counts into the waist counts.
            udtStyle.NumFWaistDarts = 1
            udtStyle.NumBWaistDarts = 1
            udtStyle.UYoke = 0 '"No Yoke"
            udtStyle.LYoke = 0 '"Straight"
            udtStyle.YokeSeam = 1 '"Armhole"
            udtStyle.YokeStyle = 1 '"Straight"
            udtStyle.FYoke = False
            udtStyle.BYoke = False
            udtStyle.CollarStyleLine = 1 '"Straight"
            udtStyle.CollarStyle = 0 '"No Collar"
            udtStyle.CollarRollType = 3 '"Roll"
            udtStyle.ShawlType = 1 '"Standard"
            udtStyle.NotchShape = 1 '"Straight"
            udtStyle.LapelStyle = 1 '"Traditional"
            udtStyle.LapelShape = 1 '"Straight"
            udtStyle.Lining = 1 '"Facings Only"
            udtStyle.CollarBand = False
            udtStyle.SleeveStyle = 0 '"No Sleeve"
            udtStyle.SleeveCuff = 0 '"No Cuff"
            udtStyle.SleevePlacket = 0 '"No Placket"
            udtStyle.SleeveHemShape = 1 '"Straight"
            udtStyle.SleeveGodetStyle = 1 '"Triangle"
            udtStyle.SleevePleat = 1 '"Vertical"
            udtStyle.SleeveSeam = 1 '"Tapered"
            udtStyle.RaglanStyle = 1 '"One Piece"
            udtStyle.ArmholeType = 1 '"1/4 Width"
            udtStyle.PeplumStyle = 1 '"Straight"
            udtStyle.KimonoStyle = 1 '"Rounded"
            udtStyle.DartStyle = 1 '"Tapered"
            udtStyle.SkirtWrapShape = 1 '"Straight"
            udtStyle.MidriffStyle = 1 '"Straight"
            udtStyle.CbBackStyle = 1 '"Straight"
            udtStyle.Styleline = 1 '"None"
            udtStyle.InsetPleats = 1 '"Side Panel"
            udtStyle.NumGores = 1 '"6 Gore"
            udtStyle.NumTiers = 1 '"3 Tiers"
            udtStyle.SkirtFlounce = 1 '"Circular"
            udtStyle.StrapStyle = 1
            udtStyle.CircleType = 1
            udtStyle.HemlineSweep = 1
            udtStyle.HemlineTreatment = 0
            udtStyle.HemShape = 1
            udtStyle.GodetStyle = 1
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
            udtStyle.SkortPanel = False
            ' All eight pocket slots are cleared. Their texts are set further down: slots 1 to 4
            ' to "No Pocket" and slots 5 to 8 to "No Flap".
            udtStyle.LPocket = 0
            udtStyle.Pocket1 = 0
            udtStyle.Pocket2 = 0
            udtStyle.Pocket3 = 0
            udtStyle.Pocket4 = 0
            udtStyle.Pocket5 = 0
            udtStyle.Pocket6 = 0
            udtStyle.Pocket7 = 0
            udtStyle.Pocket8 = 0
            udtStyle.TrainStyle = 0
            udtStyle.TrainHemline = 1
            udtStyle.TrainWaist = 1
            udtStyle.LeotardLegStyle = 1
            udtStyle.PantLegStyle = 1
            udtStyle.PantsHemline = 0
            udtStyle.CrotchCut = 1
            udtStyle.WildCut = False
            udtStyle.SleeveDetachable = False
            udtStyle.SleeveGusset = False
            udtStyle.PantGusset = False
            udtStyle.KneePleat = False
            udtStyle.ShoulderPlacket = False
            ' StretchType 0 pairs with the text "No Stretch" set further down.
            udtSetting.StretchType = 0 'No stretch
            ' The style name, view image names, notes, swatch and fabric description are cleared
            ' only when no style is being loaded. This is the same gbLoadStyle check
            ' EnableSwimwearStyles uses, so a style being loaded keeps its own.
            If Not gbLoadStyle Then
                ResetStyleName(True)
                udtStyle.FrontView = ""     'Erase graphic file names and notes
                udtStyle.SideView = ""      'Erase graphic file names and notes
                udtStyle.BackView = ""      'Erase graphic file names and notes
                udtStyle.Notes = ""         'Erase graphic file names and notes
                udtLayout.Swatch = ""       'Erase graphic file names and notes
                udtLayout.FabricDesc = ""   'Erase graphic file names and notes

            End If
            ' These texts mirror the codes above. The closure, length and waist-fit codes are not
            ' set in this block; the garment-type switch below sets them, each time alongside its
            ' text.
            udtStyleText.UStyle = "Classic"
            udtStyleText.LStyle = "Classic"
            udtStyleText.UClosure = "Single Breasted"
            udtStyleText.FNeckline = "Jewel"
            udtStyleText.BNeckline = "Jewel"
            udtStyleText.FDarts = "No Darts"
            udtStyleText.BDarts = "No Darts"
            udtStyleText.LDarts = "Darts"
            udtStyleText.LWaistline = "Waistband"
            udtStyleText.CollarStyle = "No Collar"
            udtStyleText.CollarRollType = "Roll"
            udtStyleText.CollarStyleLine = "Straight"
            udtStyleText.ShawlType = "Standard"
            udtStyleText.NotchShape = "Straight"
            udtStyleText.LapelStyle = "Traditional"
            udtStyleText.LapelShape = "Straight"
            udtStyleText.Lining = "Facings Only"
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
            udtStyleText.MidriffStyle = "Straight"
            udtStyleText.GodetStyle = "Triangle"
            udtStyleText.HemShape = "Straight"
            udtStyleText.BHemShape = "Straight"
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
            udtStyleText.TrainStyle = "No Train"
            udtStyleText.TrainWaist = "Fitted"
            udtStyleText.TrainHemline = "Straight"
            udtStyleText.SkirtWrapShape = "Straight"
            udtStyleText.InsetPleats = "Side Panel"
            udtStyleText.NumGores = "6 Gore"
            udtStyleText.NumTiers = "3 Tiers"
            udtStyleText.SkirtFlounce = "Circular"
            ' CircleType code 1 pairs with "Full", while other code-1 defaults pair with
            ' "Straight" or "Classic". A text therefore cannot be worked out from its code in a
            ' general way.
            udtStyleText.CircleType = "Full"
            udtStyleText.PantLegStyle = "Slim Cut"
            udtStyleText.PantsHemline = "None"
            udtStyleText.CrotchCut = "Slack Cut"
            udtStyleText.LeotardLegStyle = "Hip Cut"
            udtStyleText.StretchFactor = "No Stretch"
            ' Garment types not listed here fall to Case Else, which sets single-breasted upper
            ' and lower closures, no back closure, no waistline and an unfitted waist.
            Select Case giGarmentType
                ' Type 1 is a waist-length, unfitted fitting top with no front closure and a back
                ' zipper, with its finished length taken from udtDefault.SheathShortLen. Its style
                ' text becomes "Fitting Top" while the code stays 1.
                Case 1
                    udtSetting.FinLength = udtDefault.SheathShortLen
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                    udtStyleText.UStyle = "Fitting Top"
                    udtStyleText.BDarts = "None"
                    udtStyle.ULength = 1
                    udtStyleText.ULength = "Waist Length"
                    udtStyle.UClosure = 0                            ' Fitting top has no closure,
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.BClosure = 1  ' but is not sewn together at the center back, therefore has a back zipper.
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyle.LClosure = 4
                    udtStyleText.LClosure = "Back Zipper"
                    udtStyle.SleeveStyle = 2
                    udtStyle.ArmholeType = 1
                ' The skirt sloper keeps only a back zipper, with no upper or lower closure.
                Case 3  '   Sloper - Skirt
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
                    udtStyle.LClosure = 0
                    udtStyleText.LClosure = "No Closure"
                    udtStyle.ULength = 1
                    udtStyleText.ULength = "Waist Length"
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                ' This is the only branch that sets WaistFit 1 "Fitted".
                Case 6, 8  ' Sloper - Leotard, Playsuit
                    udtStyle.LClosure = 4                            ' Leotard has two pieces sewn together at the CB.
                    udtStyleText.LClosure = "Back Zipper"    ' The CF and CB are cut as one style line.
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                    udtStyle.WaistFit = 1
                    udtStyleText.WaistFit = "Fitted"
                Case 5 ' Sloper - Pants
                    udtStyle.UClosure = 1                             ' Single Breasted Closure
                    udtStyleText.UClosure = "Single Breasted"     ' Single Breasted Closure
                    udtStyle.BClosure = 0                             ' No Back Closure, but back fly is cut
                    udtStyleText.BClosure = "No Closure"    ' as part of the pants, so back closure is set to NO_CLOS and zipper set to BACK_ZIP
                    udtStyle.LClosure = 1                             ' L Closure is used for Fly
                    udtStyleText.LClosure = "Single Breasted"     ' Fly is at CF, so the closure is set to S_B
                    udtStyle.ULength = 0                              ' Pants have no upper garment, so the length
                    udtStyleText.ULength = "No Waistline"    ' is set to NO_LEN.
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
                    ' Only the pants branch sets the pant length option, so other garment types
                    ' keep its earlier value.
                    udtStyle.PantLenOption = 5
                    udtStyleText.PantLenOption = "Pant"
                    udtStyle.PantLegStyle = 1
                    udtStyleText.PantLegStyle = "Slim Cut"
                ' Pant Leg Style and Pant Length Option
                Case 13, 14
                    ' Codes are set first and their texts follow. CInt rounds half to even, so a
                    ' hip depth of 8.5 gives a FinLength of 8 and 9.5 gives 10.
                    udtStyle.UClosure = 0                               ' No Opening, no Closure
                    udtStyle.LClosure = 0                               '
                    udtStyle.ULength = 0                                ' No Waistline
                    udtStyle.WaistFit = 3                               ' Unfitted
                    udtStyle.ArmholeType = 1                            ' Armhole
                    udtSetting.CollarPoint = 2                          ' Collar Point
                    udtSetting.CollarSpread = 2                         ' Collar Spread
                    udtSetting.FinLength = CInt(udtSetting.HipDepth)
                    udtSetting.SkirtFinLength = CInt(udtSetting.KneeDepth)      '   Used for Waist Length on skirt
                    udtStyle.LappedShoulder = False                     ' Armhole Shoulder Type
                    udtSetting.PantPanelWidth = 2                       ' Ease for InseamToSS slope
                    udtStyleText.UStyle = "Shirt"                       ' Default Style Name
                    udtStyleText.UClosure = "No Closure"            ' Default Upper Closure
                    udtStyleText.LClosure = "No Closure"            ' Default Lower Closure
                    udtStyleText.FDarts = "No Style Line"           ' Default Dart Option
                    udtStyleText.WaistFit = "Unfitted"              ' Default Waist Fit
                    udtStyleText.ULength = "Waist Length"           ' Default Length
                    udtStyleText.LStyle = "Gathered"                ' Default Lower Pant Style
                    udtStyleText.InsetPleats = "Sideseam"           ' Default Pleats
                    ' Caps HipDepth at crotch depth minus 2; for example, crotch depth 10 and hip
                    ' depth 9 gives 8. The cap runs after FinLength was taken from HipDepth, so it
                    ' does not change FinLength.
                    If udtSetting.HipDepth > (gdCrotchDepth - 2) Then udtSetting.HipDepth = gdCrotchDepth - 2 ' Sets a Minimum funnel length
                    ' Caps the pant finished length at sideseam minus crotch depth; for example,
                    ' sideseam 40 and crotch depth 10 caps it at 30.
                    If udtSetting.PantsFinLength > (gdSideseam - gdCrotchDepth) Then udtSetting.PantsFinLength = CInt(gdSideseam - gdCrotchDepth)
                    'UPDATE DISPLAYED VALUES
                    If Not cmbPantLength Is Nothing Then
                        ' The shown length is PantsFinLength times udtGlobal.dUnits, rounded with
                        ' CInt. The Nothing check lets this run when the combo box has not been
                        ' created.
                        cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
                    End If
                ' Sloper - Maillot
                Case 12
                    ' The maillot sets a scoop neckline (code 2), strap width 1, neck width 2 and
                    ' no closures. Its lower style text is "Briefs" while the code is 1, so the
                    ' same code pairs with different texts for different garment types.
                    udtStyle.UStyle = 1
                    udtStyle.LStyle = 1
                    udtStyle.BodiceStyle = 1
                    udtStyle.Styleline = 1
                    udtStyle.UClosure = 0
                    udtStyle.BClosure = 0
                    udtStyle.LClosure = 0
                    udtStyle.FNeckline = 2
                    udtStyle.BNeckline = 2
                    udtSetting.StrapWidth = 1
                    udtSetting.NeckWidth = 2
                    udtStyleText.UStyle = "Maillot"
                    udtStyleText.LStyle = "Briefs"
                    udtStyleText.Styleline = "None"
                    udtStyleText.BodiceStyle = "Tank"
                    udtStyleText.UClosure = "No Closure"
                    udtStyleText.BClosure = "No Closure"
                    udtStyleText.LClosure = "No Closure"
                    udtStyleText.FNeckline = "Scoop"
                    udtStyleText.BNeckline = "Scoop"
                Case 9
                    ' AccessoriesFactorySettings reads udtStyleText.UStyle, so "Sun Hat" must be
                    ' set before the call. In the other order it would see "Classic", which
                    ' matches no case, and no accessory sizes would be set.
                    udtStyle.UStyle = 1
                    udtStyleText.UStyle = "Sun Hat" ' Default Style Name
                    AccessoriesFactorySettings()
                Case Else       ' Initialize structures that are used globally for most garment types
                    udtStyle.UClosure = 1                             ' Single Breasted Closure
                    udtStyleText.UClosure = "Single Breasted"     ' Single Breasted Closure
                    udtStyle.BClosure = 0                             ' No Back Closure
                    udtStyleText.BClosure = "No Closure"
                    udtStyle.LClosure = 1
                    udtStyleText.LClosure = "Single Breasted"
                    udtStyle.ULength = 0
                    udtStyleText.ULength = "No Waistline"
                    udtStyle.WaistFit = 3
                    udtStyleText.WaistFit = "Unfitted"
            End Select
        Catch Ex As Exception
            Dim s As String = Reflection.MethodBase.GetCurrentMethod().Name
            ' Unlike EnableSwimwearStyles, this method reports errors through GeneralError, and
            ' the error is not rethrown.
            GeneralError(s, Ex)
        End Try
    End Sub

End Module
