' Drives the enabled state and default values of the sleeve controls in modGlobalControls for the
' collection garment styles, by reading and rewriting the shared udtStyle, udtStyleText,
' udtSetting and udtDefault records. Each routine responds to one choice. Armhole and neckline
' settle the sleeve style list, and the sleeve style picks which length, hem, cap and elbow inputs
' are live. Treatment, length option, underarm seam and hem shape each narrow the seam, cuff and
' length buttons further. Where a style code is forced to a new value, its display string in
' udtStyleText is set beside it, so list selections made from that text stay in step. Several
' steps are skipped while gbLoadStyle is set, so a loaded style keeps its saved values.
Option Strict Off
Option Explicit On

Module modCollectionsSleevesNavigation

    ''' <summary>
    ''' Sets up the sleeve style list when the sleeve tab is entered. Three Select blocks run in
    ''' sequence (armhole, front neckline, UStyle), and each may replace udtStyle.SleeveStyle or
    ''' clear the list-enable flag. The garment type then chooses which list to load, and the list
    ''' is enabled and its selection set from udtStyleText.SleeveStyle. Because the blocks run in
    ''' order, a later block wins when two of them write the style; armhole 4 sets style 1 "Facing",
    ''' but neckline 22 then resets it to 0 "No Sleeve".
    ''' </summary>
    Friend Sub EnableCollectionsSleevesTab()
        ' Starts True so the list stays usable unless some branch below locks it; the flag is
        ' applied only at the end, after the list is reloaded.
        Dim EnableSleeveStyles As Boolean = True
        Try
            '***********************ARMHOLE***************************************************************************************************************************************
            '
            'set defaults and change sleeve style if needed
            '
            Select Case udtStyle.ArmholeType
                ' Armhole 1 only enables the gusset checkbox and leaves the chosen style as it is.
                ' SetCollectionsSleeveStyles can later, outside a load, disable and clear the
                ' gusset again when the style is not one of its gusset styles.
                Case 1
                    '*******************************
                    '*** UNSHAPED *** Gusset
                    modGlobalControls.chkSleeveGusset.Enabled = True
                Case 2
                    '*******************************
                    '*** SHAPED - RAGLAN
                    Select Case udtStyle.SleeveStyle
                        ' Under armhole 2 these five style codes drop back to 0 with the text "No
                        ' Sleeve", and any other code passes through; for example style 8 becomes
                        ' 0 while style 2 is kept.
                        Case 3, 4, 8, 10, 43
                            udtStyle.SleeveStyle = 0
                            udtStyleText.SleeveStyle = "No Sleeve"
                    End Select
                Case 3
                    '*******************************
                    '*** SHAPED - SET IN
                    Select Case udtStyle.SleeveStyle
                        ' Armhole 3 rejects a longer set of codes than armhole 2 (5, 28, 37 and 51
                        ' are added); a rejected style becomes 0 "No Sleeve" so the list selection
                        ' at the end matches it.
                        Case 3, 4, 5, 8, 10, 28, 37, 43, 51
                            udtStyle.SleeveStyle = 0
                            udtStyleText.SleeveStyle = "No Sleeve"
                    End Select
                ' These armholes ignore the current style and force code 1 with text "Facing". The
                ' list stays enabled unless a later block disables it.
                Case 4, 10, 11
                    '*******************************
                    '*** UNSHAPED - ARMSCYE SPLIT Raglan, ARMSCYE SPLIT Sleeveless -> Facing
                    udtStyle.SleeveStyle = 1
                    udtStyleText.SleeveStyle = "Facing"
                ' Armhole 7 pins the style to 22 "Dolman" and locks the list, so no other style
                ' can be picked. For the two UStyles below, the length input (and, for one, hem
                ' circumference) is enabled here. SetCollectionsSleeveStyles resets those inputs
                ' to disabled and decides them again in its own case 22.
                Case 7
                    '*******************************
                    '*** FIXED - FROM SLMD
                    EnableSleeveStyles = False
                    udtStyle.SleeveStyle = 22
                    udtStyleText.SleeveStyle = "Dolman"
                    Select Case udtStyleText.UStyle
                        Case "Kimono Yoke with Pleats"
                            '*******************************
                            '*** UNSHAPED - Yoke Kimono
                            modGlobalControls.cmbSleeveLength.Enabled = True
                            modGlobalControls.cmbSleeveHemCir.Enabled = True
                        ' This UStyle gets only the length combo; its hem circumference combo
                        ' keeps whatever state it already had.
                        Case "Oversized Kimono"
                            '*******************************
                            '*** UNSHAPED - Oversize Kimono
                            modGlobalControls.cmbSleeveLength.Enabled = True
                    End Select
            End Select
            '
            '***********************NECKLINE***************************************************************************************************************************************
            '
            'set defaults and change if needed
            '
            Select Case udtStyle.FNeckline
                ' Runs after the armhole block, so neckline 22 overrides any style the armhole
                ' set, including the forced Facing or Dolman, and locks the list.
                Case 22
                    '*******************************
                    '*** One Shoulder Lifestyle
                    EnableSleeveStyles = False
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
            End Select
            '
            '***********************USTYLE***************************************************************************************************************************************
            '
            Select Case udtStyleText.UStyle
                ' The UStyle cases only lock the list. Unlike the armhole and neckline cases they
                ' leave udtStyle.SleeveStyle as it was, so the current style stays selected but
                ' cannot be changed.
                Case "Square Hemline Top", "Deep Plunge"
                    '*********************************
                    '*** Square Hemline, Deep Plunge
                    EnableSleeveStyles = False
                Case "Sari Blouse Pinafore", "Sari Blouse Sundress", "Sari Blouse Halter", "Sari Blouse Strapless"
                    '*********************************
                    '*** Sari Blouses
                    EnableSleeveStyles = False
                Case "Lehenga Skirt"
                    '*********************************
                    '*** Lehenga Skirt
                    EnableSleeveStyles = False
                Case "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", "Kameez Tunic"
                    '*********************************
                    '*** Kaftans and Kameez Tunic
                    EnableSleeveStyles = False
                ' Matched by exact string, so a UStyle spelled any other way falls through and
                ' leaves the list enabled.
                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", _
                     "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    '*********************************
                    '*** Salwaar Kameez Pants
                    EnableSleeveStyles = False
            End Select
            '
            '***********************CHANGE SLEEVE STYLES***************************************************************************************************************************************
            '
            Select Case giGarmentType
                ' Only garment types 16, 19 and 20 reload the list; for any other type the list
                ' keeps the items it already had. The reload comes before the SelectedItem
                ' assignment below, which picks among the loaded items.
                Case 16
                    LoadPMB05SleeveStylesListBox()
                Case 19
                    LoadPMB07SleeveStylesListBox()
                Case 20
                    LoadPMB08SleeveStylesListBox()
            End Select
            ' Enable state and selection are applied after the reload so they act on the freshly
            ' loaded items.
            modGlobalControls.lstSleeveStyles.Enabled = EnableSleeveStyles
            'select sleeve style in list
            modGlobalControls.lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
        Catch ex As Exception
            ' A failure is reported under this method's name and then swallowed, so any style
            ' changes made before the failing line stay in place.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables and disables the sleeve length, hem, cap, gather, flare and elbow inputs for the
    ''' current udtStyle.SleeveStyle. It also forces dependent values such as shoulder length,
    ''' sleeve seam, cuff and sleeve length where a style needs them. It works in three passes: a
    ''' baseline disables the inputs, one case per style re-enables what that style uses and sets
    ''' local flags, and a closing pass zeroes a disabled cap height, resets a disallowed treatment
    ''' and hands the flags to the shared enable routines. Two UStyle checks at the end override the
    ''' flags for kaftan and kameez styles.
    ''' </summary>
    Friend Sub SetCollectionsSleeveStyles()

        ' These flags start False. A style that sets none of them (0, 1, 39, the empty case list
        ' at the end of the Select, or any code not listed) therefore ends with treatments,
        ' lengths, hem shape, underarm seam and cuffs all disabled by the calls after the Select.
        Dim EnableSleeveTreatments As Boolean
        Dim EnableSleeveLengths As Boolean
        Dim EnableSleeveUnderarmSeam As Boolean
        Dim EnableSleeveHemShape As Boolean
        Dim EnableSleeveCuffs As Boolean
        ' EnableCapHeight is a shorthand used only inside the cases for switching a group of
        ' inputs together; it is not passed on. Some cases set it False yet still enable
        ' cmbSleeveCapHeight directly.
        Dim EnableCapHeight As Boolean

        Try
            '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
            '
            'set defaults and change if needed
            '
            modGlobalControls.cmbSleeveLength.Enabled = False
            ' Baseline: the length, hem, cap, gather, flare and elbow inputs start disabled, and
            ' each style case re-enables only what that style uses, so an input a case does not
            ' mention stays off. The elbow fields are switched on only in cases 9, 30 and 34.
            modGlobalControls.cmbSleeveHemCir.Enabled = False
            modGlobalControls.cmbSleeveHemWidth.Enabled = False
            modGlobalControls.cmbSleeveCapHeight.Enabled = False
            modGlobalControls.cmbSleeveGathers.Enabled = False
            modGlobalControls.cmbSleeveFlare.Enabled = False
            'elbow circumference
            modGlobalControls.cmbSleeveElbowCir.Enabled = False
            'elbow depth location
            modGlobalControls.cmbSleeveElbowDepth.Enabled = False

            ' The cap buttons also start disabled; a style case that wants them enables them
            ' explicitly.
            modGlobalControls.cmdCapUp.Enabled = False
            modGlobalControls.cmdCapDown.Enabled = False
            modGlobalControls.cmdCapReset.Enabled = False
            '
            If Not gbLoadStyle Then
                '
                '***********************SLEEVE GUSSET***************************************************************************************************************************************
                '
                'set defaults and change if needed
                '
                Select Case udtStyle.SleeveStyle
                    ' Skipped while gbLoadStyle is set, so a loaded style keeps its gusset
                    ' setting. Otherwise the gusset checkbox is offered only for the listed codes.
                    ' Any other style unticks it and clears udtStyle.SleeveGusset, so the stored
                    ' value matches the disabled box.
                    Case 2, 3, 5, 6, 8, 9, 10, 11, 14, 15, 16, 17, 18, 19, 20, 21, 24, 26, _
                         30, 32, 33, 34, 35, 36, 38, 41, 44, 46, 47
                        modGlobalControls.chkSleeveGusset.Enabled = True
                    Case Else
                        modGlobalControls.chkSleeveGusset.Enabled = False
                        modGlobalControls.chkSleeveGusset.Checked = False
                        udtStyle.SleeveGusset = False
                End Select
            End If
            '
            '***********************ENABLE SLEEVE LENGTHS***************************************************************************************************************************************
            '
            'set defaults and change as needed
            '
            Call PMB05ChangeSleeveLength()
            '
            Select Case udtStyle.SleeveStyle
                ' No-sleeve codes: nothing is enabled and every flag stays False, so the common
                ' code after the Select zeroes the cap height, resets the treatment and disables
                ' the cuffs.
                Case 0, 1, 39
                    '
                    '***********************NO SLEEVE***************************************************************************************************************************************
                    '
                Case 2
                    '
                    'set defaults and change if needed
                    '
                    EnableSleeveCuffs = True
                    ' Style 2 turns on all five shared sections plus the length, cap height and
                    ' cap buttons. Hem circumference and hem width stay disabled unless the two
                    ' conditions below hold.
                    EnableSleeveLengths = True
                    EnableSleeveTreatments = True
                    EnableSleeveHemShape = True
                    EnableSleeveUnderarmSeam = True
                    '
                    '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
                    '
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    ' The hem circumference is editable only with no cuff (SleeveCuff 0); with a
                    ' cuff it stays disabled from the baseline.
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    ' Hem width needs a positive SeamAll; with SeamAll at 0 or below it stays
                    ' disabled.
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    '
                    modGlobalControls.cmdCapUp.Enabled = True
                    modGlobalControls.cmdCapDown.Enabled = True
                    modGlobalControls.cmdCapReset.Enabled = True
                ' Style 3 gives the same result as style 2; its cap buttons read EnableCapHeight,
                ' which is True here.
                Case 3
                    '
                    'set defaults and change if needed
                    '
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = True
                    EnableSleeveTreatments = True
                    EnableSleeveHemShape = True
                    EnableSleeveUnderarmSeam = True
                    EnableCapHeight = True
                    '
                    '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
                    '
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    '
                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                ' Style 4 leaves only the cap height combo enabled. Because that combo is enabled,
                ' the cap height value survives the zeroing check after the Select, even though
                ' the cap buttons are off and every section flag stays False.
                Case 4
                    '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
                    '
                    EnableCapHeight = False
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                ' Style 5 enables the length, cap height and cap buttons and sets only the length
                ' section flag; hem circumference, hem width, gathers and flare stay off.
                Case 5
                    EnableSleeveLengths = True
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    modGlobalControls.cmbSleeveHemCir.Enabled = False
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False

                    modGlobalControls.cmdCapUp.Enabled = True
                    modGlobalControls.cmdCapDown.Enabled = True
                    modGlobalControls.cmdCapReset.Enabled = True
                ' Style 7 behaves like style 4 but with the cap buttons on. No section flag is
                ' set, so lengths and cuffs are disabled later.
                Case 7
                    EnableCapHeight = False
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight

                    modGlobalControls.cmdCapUp.Enabled = True
                    modGlobalControls.cmdCapDown.Enabled = True
                    modGlobalControls.cmdCapReset.Enabled = True
                ' Style 43 enables only gathers. Its cap height combo is disabled, so the check
                ' after the Select sets the cap height to 0.
                Case 43
                    modGlobalControls.cmbSleeveGathers.Enabled = True
                    EnableCapHeight = False
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemWidth.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                    ' Shoulder length is forced to -0.5 in stored units and locked, as in styles
                    ' 8, 14, 18 and 35.
                    udtSetting.ShoulderLength = -0.5

                    ' The combo shows the stored value times udtGlobal.dUnits without rounding;
                    ' for example, with a dUnits of 2 it shows -1.
                    modGlobalControls.cmbShoulderLength.Text = CStr((udtSetting.ShoulderLength * udtGlobal.dUnits))
                    modGlobalControls.cmbShoulderLength.Enabled = False
                ' Style 8 enables cuffs, lengths, hem shape and underarm seam; treatments are
                ' enabled only for garment types 16 and 20.
                Case 8
                    '
                    'set defaults and change if needed
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = True
                    EnableSleeveHemShape = True
                    EnableSleeveUnderarmSeam = True
                    Select Case giGarmentType
                        Case 16, 20
                            EnableSleeveTreatments = True
                    End Select
                    '
                    '*** SET UP SET IN SLEEVE SEAM BUTTONS ***
                    '
                    modGlobalControls.SleeveSeamBtns(5).Enabled = False

                    ' Seam button 5 is disabled for this style, so a stored seam 5 is moved to 1
                    ' "Tapered" and button 1 is checked; other seam codes are left alone.
                    Select Case udtStyle.SleeveSeam
                        Case 5
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            modGlobalControls.SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                    '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
                    '
                    EnableCapHeight = False
                    ' Cap height, cap buttons and flare go off through EnableCapHeight = False, so
                    ' the cap height is zeroed after the Select. Length, hem circumference (with
                    ' or without a cuff) and gathers stay on.
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    modGlobalControls.cmbSleeveHemCir.Enabled = True
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = True
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                    ' take out shoulder length on 1 pc sleeve bodice.
                    udtSetting.ShoulderLength = -0.5
                    ' As in style 43, the forced -0.5 is shown unrounded in current units and the
                    ' combo is locked.
                    modGlobalControls.cmbShoulderLength.Text = CStr((udtSetting.ShoulderLength * udtGlobal.dUnits))
                    modGlobalControls.cmbShoulderLength.Enabled = False
                ' Style 10 leaves the length section flag False and the length combo disabled.
                ' Instead, the length is forced to the default wrist length further down this
                ' case.
                Case 10
                    '
                    'set defaults and change if needed
                    EnableSleeveCuffs = True
                    EnableSleeveTreatments = True
                    EnableSleeveHemShape = True
                    EnableSleeveUnderarmSeam = True
                    EnableCapHeight = True
                    '
                    '*** SET UP SLEEVE SEAM BUTTONS ***
                    '
                    modGlobalControls.SleeveSeamBtns(4).Enabled = False
                    modGlobalControls.SleeveSeamBtns(5).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            modGlobalControls.SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                    '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
                    '
                    modGlobalControls.cmbSleeveLength.Enabled = False
                    ' EnableCapHeight is True here, so this enables the hem circumference exactly
                    ' when there is no cuff.
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True

                    modGlobalControls.cmbSleeveCapHeight.Enabled = False
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False

                    ' Overwrites any entered length with udtDefault.SleeveWristLen. The display is
                    ' unrounded, unlike the RoundNum used by the elbow-depth checks in styles 9,
                    ' 30, 34, 32 and 33.
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    modGlobalControls.cmbSleeveLength.Text = CStr(udtSetting.SleeveLength * udtGlobal.dUnits)

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                ' Style 28 keeps only the length input and the length section; its cap height
                ' combo is disabled, so the cap height is reset to 0 after the Select.
                Case 28
                    EnableSleeveLengths = True
                    EnableCapHeight = False
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                ' The cuff is forced to 0 first, so the If that follows always enables the hem
                ' circumference. The seam is forced to 5 "Elbow Dart" with its button checked. The
                ' cap height combo stays enabled but its buttons are off. With no flags set,
                ' lengths and cuffs are disabled after the Select, and the shoulder length is
                ' forced to -0.5 and locked.
                Case 14, 35
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    udtStyle.SleeveSeam = 5
                    udtStyleText.SleeveSeam = "Elbow Dart"
                    modGlobalControls.SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    modGlobalControls.cmbSleeveLength.Enabled = False
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = False
                    modGlobalControls.cmdCapDown.Enabled = False
                    modGlobalControls.cmdCapReset.Enabled = False
                    udtSetting.ShoulderLength = -0.5
                    modGlobalControls.cmbShoulderLength.Text = CStr((udtSetting.ShoulderLength * udtGlobal.dUnits))
                    modGlobalControls.cmbShoulderLength.Enabled = False
                ' Same settings as styles 14 and 35.
                Case 18
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    udtStyle.SleeveSeam = 5
                    udtStyleText.SleeveSeam = "Elbow Dart"
                    modGlobalControls.SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    modGlobalControls.cmbSleeveLength.Enabled = False
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = False
                    modGlobalControls.cmdCapDown.Enabled = False
                    modGlobalControls.cmdCapReset.Enabled = False
                    udtSetting.ShoulderLength = -0.5
                    modGlobalControls.cmbShoulderLength.Text = CStr((udtSetting.ShoulderLength * udtGlobal.dUnits))
                    modGlobalControls.cmbShoulderLength.Enabled = False
                ' Style 22 enables cuffs except for the two kimono UStyles that
                ' EnableCollectionsSleevesTab also singles out. Cap height, gathers and flare are
                ' disabled, so the cap height is zeroed after the Select.
                Case 22
                    Select Case udtStyleText.UStyle
                        Case "Kimono Yoke with Pleats", "Oversized Kimono"
                            EnableSleeveCuffs = False
                        Case Else
                            EnableSleeveCuffs = True
                    End Select
                    EnableSleeveLengths = True
                    EnableCapHeight = False
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                ' Styles 25 and 37 disable every input here and set no flag, so after the Select
                ' their cap height is zeroed and every section is disabled.
                Case 25, 37
                    EnableCapHeight = False
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = EnableCapHeight

                    modGlobalControls.cmdCapUp.Enabled = False
                    modGlobalControls.cmdCapDown.Enabled = False
                    modGlobalControls.cmdCapReset.Enabled = False
                ' Style 9 enables cuffs, cap height and the elbow fields; treatments are enabled
                ' only for garment type 16. The length section flag stays False, but length
                ' buttons 3 and 4 are enabled directly below.
                Case 9
                    '
                    'set defaults and change if needed
                    EnableSleeveCuffs = True
                    EnableCapHeight = True
                    Select Case giGarmentType
                        Case 16
                            EnableSleeveTreatments = True
                    End Select

                    '***********************INSERTS -> SLEEVE LENGTH***************************************************************************************************************************************
                    '
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True

                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmbSleeveElbowCir.Enabled = True
                    modGlobalControls.cmbSleeveElbowDepth.Enabled = True
                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight

                    modGlobalControls.SleeveLengthBtns(3).Enabled = True
                    modGlobalControls.SleeveLengthBtns(4).Enabled = True

                    '
                    'check for sleeve length
                    '
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        ' A length not longer than the elbow depth (SleeveLength <=
                        ' SleeveElbowDepth) is replaced by the default wrist length, and the
                        ' option is switched to 4 "Wrist". For example, a length of 8 with an
                        ' elbow depth of 12 becomes udtDefault.SleeveWristLen, while 14 is kept;
                        ' equal values are also replaced. Both values are compared in stored
                        ' units, before dUnits conversion.
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        modGlobalControls.cmbSleeveLength.Text = CStr(RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits))
                        'change to wrist eventhough its a show/hide option
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If
                ' Style 30 enables hem shape buttons 1 and 3, flare and the elbow fields. The hem
                ' circumference ends up disabled whether or not a cuff is set, since the If below
                ' only ever writes False and the baseline was already False.
                Case 30
                    '
                    'set defaults and change if needed
                    EnableCapHeight = True
                    modGlobalControls.SleeveHemShapeBtns(1).Enabled = True
                    modGlobalControls.SleeveHemShapeBtns(3).Enabled = True
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = False
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveFlare.Enabled = True

                    ' Gathers are editable only when the hem shape text is exactly "Gathered".
                    Select Case udtStyleText.SleeveHemShape
                        Case "Gathered"
                            modGlobalControls.cmbSleeveGathers.Enabled = True
                        Case Else
                            modGlobalControls.cmbSleeveGathers.Enabled = False
                    End Select

                    '*** ADDED elbow fields
                    modGlobalControls.cmbSleeveElbowCir.Enabled = True
                    modGlobalControls.cmbSleeveElbowDepth.Enabled = True

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight

                    '
                    modGlobalControls.SleeveLengthBtns(3).Enabled = True
                    modGlobalControls.SleeveLengthBtns(4).Enabled = True
                    ' Same elbow-depth check as style 9, with the same switch to the Wrist option.
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        modGlobalControls.cmbSleeveLength.Text = CStr(RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits))
                        'change to wrist eventhough its a show/hide option
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If
                ' Style 34 matches style 30 without the hem shape buttons and with gathers always
                ' off. Here the hem circumference follows the usual no-cuff rule.
                Case 34
                    '
                    'set defaults and change if needed
                    EnableCapHeight = True
                    modGlobalControls.cmbSleeveLength.Enabled = EnableCapHeight
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = True

                    '*** ADDED elbow fields
                    modGlobalControls.cmbSleeveElbowDepth.Enabled = True
                    modGlobalControls.cmbSleeveElbowCir.Enabled = True

                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                    '
                    modGlobalControls.SleeveLengthBtns(3).Enabled = True
                    modGlobalControls.SleeveLengthBtns(4).Enabled = True
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        modGlobalControls.cmbSleeveLength.Text = CStr(RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits))
                        'change to wrist eventhough its a show/hide option
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If
                ' Style 36 explicitly sets treatments, hem shape and underarm seam to False, as
                ' they already default. It enables cuffs and lengths with the length, hem, cap
                ' height and cap button inputs, but not gathers or flare.
                Case 36
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = True
                    EnableSleeveTreatments = False
                    EnableSleeveHemShape = False
                    EnableSleeveUnderarmSeam = False
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = True
                    modGlobalControls.cmdCapDown.Enabled = True
                    modGlobalControls.cmdCapReset.Enabled = True
                ' Style 32 forces cuff 0 and reselects "No Cuff" in the cuff list, so the hem
                ' circumference below is always enabled. The length combo and length section are
                ' off, yet the elbow-depth check can still replace the length with the wrist
                ' default.
                Case 32
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = False
                    EnableSleeveTreatments = False
                    EnableSleeveHemShape = False
                    EnableSleeveUnderarmSeam = False
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    modGlobalControls.lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                    EnableCapHeight = True
                    modGlobalControls.cmbSleeveLength.Enabled = False
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        modGlobalControls.cmbSleeveLength.Text = CStr(RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits))
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If
                ' Identical to style 32.
                Case 33
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = False
                    EnableSleeveTreatments = False
                    EnableSleeveHemShape = False
                    EnableSleeveUnderarmSeam = False
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    modGlobalControls.lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                    EnableCapHeight = True
                    modGlobalControls.cmbSleeveLength.Enabled = False
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = EnableCapHeight
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = EnableCapHeight
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapDown.Enabled = EnableCapHeight
                    modGlobalControls.cmdCapReset.Enabled = EnableCapHeight
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        modGlobalControls.cmbSleeveLength.Text = CStr(RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits))
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If
                ' Style 46 disables the cap height combo, so its value is zeroed after the Select,
                ' while the cap buttons are enabled. Only the cuffs section flag is True, even
                ' though the length combo is enabled.
                Case 46
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = False
                    EnableSleeveTreatments = False
                    EnableSleeveHemShape = False
                    EnableSleeveUnderarmSeam = False
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    If udtSetting.SeamAll > 0 Then modGlobalControls.cmbSleeveHemWidth.Enabled = True
                    modGlobalControls.cmbSleeveCapHeight.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = True
                    modGlobalControls.cmdCapDown.Enabled = True
                    modGlobalControls.cmdCapReset.Enabled = True
                ' Style 52 enables cuffs and lengths with the length, cap height and cap button
                ' inputs; hem width stays off regardless of SeamAll.
                Case 52
                    EnableSleeveCuffs = True
                    EnableSleeveLengths = True
                    modGlobalControls.cmbSleeveLength.Enabled = True
                    If udtStyle.SleeveCuff = 0 Then modGlobalControls.cmbSleeveHemCir.Enabled = True
                    modGlobalControls.cmbSleeveHemWidth.Enabled = False
                    modGlobalControls.cmbSleeveCapHeight.Enabled = True
                    modGlobalControls.cmbSleeveGathers.Enabled = False
                    modGlobalControls.cmbSleeveFlare.Enabled = False
                    modGlobalControls.cmdCapUp.Enabled = True
                    modGlobalControls.cmdCapDown.Enabled = True
                    modGlobalControls.cmdCapReset.Enabled = True
                ' These styles take the baseline unchanged: every input listed there is disabled,
                ' the cap height is zeroed below, and every section is disabled.
                Case 6, 11, 12, 13, 15, 16, 17, 19, 20, 21, 23, 24, 26, 27, 29, 31, 38, 40, 41, 42, 44, 45, 53

            End Select
            '
            'if sleeve cap height is disallowed set zero 0
            '
            If Not modGlobalControls.cmbSleeveCapHeight.Enabled Then
                udtSetting.SleeveCapHeight = 0
                modGlobalControls.cmbSleeveCapHeight.Text = "0"
            End If
            '
            '***********************SLEEVE TREATMENTS***************************************************************************************************************************************
            '
            'disable sleeve treatment if no fit
            modGlobalControls.lstSleeveTreatments.Enabled = EnableSleeveTreatments
            ' When treatments are not allowed, the code is reset to 0 "No Treatment" and the list
            ' selection is updated; unlike the cuff reset, this runs even while a style is
            ' loading.
            If Not EnableSleeveTreatments Then
                udtStyle.SleeveTreatment = 0
                udtStyleText.SleeveTreatment = "No Treatment"
                modGlobalControls.lstSleeveTreatments.SelectedItem = udtStyleText.SleeveTreatment
            End If
            '
            Call modSleevesNavigation.EnableSleeveLengths(EnableSleeveLengths)
            ' The sections receive their flags one by one, with cuffs last.
            ' EnableCollectionsSleeveCuffs(False) also resets the cuff code and disables the
            ' placket unless a style is loading.
            Call modSleevesNavigation.EnableSleeveHemShape(EnableSleeveHemShape)
            Call modSleevesNavigation.EnableSleeveUnderarmSeam(EnableSleeveUnderarmSeam)
            Call EnableCollectionsSleeveCuffs(EnableSleeveCuffs)

            ' These overrides come after the flag calls, so they win: for "Kaftan 2" and "Kameez
            ' Tunic" lengths are enabled whatever the style case decided.
            Select Case udtStyleText.UStyle
                Case "Kaftan 2", "Kameez Tunic"
                    Call modSleevesNavigation.EnableSleeveLengths(True)
            End Select

            Select Case udtStyleText.UStyle
                Case "Kameez Tunic"
                    ' Re-enables only the cuff controls; a cuff code already reset to 0 by the
                    ' call above stays 0.
                    Call EnableCollectionsSleeveCuffs(True)
            End Select
        Catch ex As Exception
            ' Failures are reported under this method's name; inputs switched before the failing
            ' line keep their new state.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables the cuff list together with its width and length combos, and reselects
    ''' udtStyleText.SleeveCuff in the list on every call. Disabling outside a load also clears the
    ''' cuff to 0 "No Cuff" and turns off the placket. While gbLoadStyle is set, disabling only
    ''' greys the controls, so loaded values survive.
    ''' </summary>
    Friend Sub EnableCollectionsSleeveCuffs(ByVal bEnabled As Boolean)
        Try
            '***********************EDRESS SLEEVE CUFFS***************************************************************************************************************************************
            '
            'enable or disable sleeve cuffs lstSleeveCuffs
            'enable cmbSleeveCuffWidth
            'enable cmbSleeveCuffLength
            '
            modGlobalControls.lstSleeveCuffStyles.Enabled = bEnabled
            modGlobalControls.cmbSleeveCuffWidth.Enabled = bEnabled
            modGlobalControls.cmbSleeveCuffLength.Enabled = bEnabled

            '*** disable sleeve cuff style
            If Not bEnabled And Not gbLoadStyle Then
                ' The cuff is reset before the selection line below, so the list shows "No Cuff"
                ' after a disable.
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
            End If
            'select sleeve cuff style in list
            modGlobalControls.lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

            '*** placket disabled
            If Not bEnabled And Not gbLoadStyle Then
                ' The placket is turned off after the cuff reset and list update, under the same
                ' condition.
                EnableSleevePlacket(False)
            End If
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adjusts cuffs, lengths, hem shape and underarm seam for the chosen sleeve treatment,
    ''' matching udtStyleText.SleeveTreatment by exact string. Each section starts disabled, because
    ''' the four local flags default to False, and a treatment turns on only what it allows. It has
    ''' no exception handler, so a failure propagates to the caller.
    ''' </summary>
    Friend Sub SetCollectionsSleeveTreatments()
        '***********************SLEEVETRIMTOPS***************************************************************************************************************************************
        '
        'enable sleeve trim tops to enable trims
        'if not available then set no cuff
        '
        Dim EnableSleeveCuffs As Boolean
        Dim EnableSleeveHemShape As Boolean
        Dim EnableSleeveUnderarmSeam As Boolean
        Dim EnableSleeveLengths As Boolean

        Select Case udtStyleText.SleeveTreatment
            ' Only these treatments keep cuffs available. Any other treatment clears the cuff code
            ' to 0 "No Cuff" here, even while a style is loading, before
            ' EnableCollectionsSleeveCuffs(False) applies its own load-guarded reset.
            Case "No Treatment", "Dart Seam Flounce", "Dart Seam Ruffle", "Chevron", "Diamond Inset", "Pointed", "Rounded", "Stepped", "Teardrop Inset"
                EnableSleeveCuffs = True
            Case Else
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
        End Select

        '***********************SLEEVE LENGTHS***************************************************************************************************************************************
        '
        Select Case udtStyleText.SleeveTreatment
            ' Lengths stay available only for these treatments. Besides "No Treatment", "Stepped"
            ' is the one treatment that allows both cuffs and lengths.
            Case "No Treatment", "Inset Gathers", "Inset Pleats", "Low Puff", "Stepped", "Tie Opening"
                'enable length
                EnableSleeveLengths = True
        End Select

        ' Only "No Treatment" keeps the hem shape section.
        Select Case udtStyleText.SleeveTreatment
            Case "No Treatment"
                EnableSleeveHemShape = True
        End Select

        ' Every branch calls EnableSleeveUnderarmSeam, passing True only for "No Treatment". The
        ' inset branches re-enable chosen seam buttons after that call, so those buttons end
        ' enabled whatever the call did to them.
        Select Case udtStyleText.SleeveTreatment
            Case "No Treatment"
                EnableSleeveUnderarmSeam = True
                modSleevesNavigation.EnableSleeveUnderarmSeam(EnableSleeveUnderarmSeam)
            Case "Inset Gathers", "Inset Pleats"
                modSleevesNavigation.EnableSleeveUnderarmSeam(EnableSleeveUnderarmSeam)
                modGlobalControls.SleeveSeamBtns(1).Enabled = True
                modGlobalControls.SleeveSeamBtns(2).Enabled = True
                modGlobalControls.SleeveSeamBtns(3).Enabled = True
            ' Non-wrapping treatments get seam buttons 1 and 2 back but not 3, which only the
            ' inset gathers and pleats case restores.
            Case "Diamond Inset", "Teardrop Inset", "Stepped", "Tie Opening", "Pointed", "Rounded"
                'these insets don't wrap
                modSleevesNavigation.EnableSleeveUnderarmSeam(EnableSleeveUnderarmSeam)
                modGlobalControls.SleeveSeamBtns(1).Enabled = True
                modGlobalControls.SleeveSeamBtns(2).Enabled = True
            Case Else
                modSleevesNavigation.EnableSleeveUnderarmSeam(EnableSleeveUnderarmSeam)
        End Select

        ' The cuff call also resyncs the cuff list with the text that may have been cleared above.
        EnableCollectionsSleeveCuffs(EnableSleeveCuffs)
        modSleevesNavigation.EnableSleeveLengths(EnableSleeveLengths)
        modSleevesNavigation.EnableSleeveHemShape(EnableSleeveHemShape)
    End Sub
    ''' <summary>
    ''' Runs when a length option is clicked. GetSleeveLength recalculates the stored length, and
    ''' the combos show it unless a style is loading. The seam buttons are then limited by the
    ''' option, the treatment and the style.
    ''' </summary>
    Friend Sub SetCollectionsSleeveLengthOptions()

        'sets the length options when the length button is clicked

        Try
            '***********************SLEEVE LENGTH OPTIONS***************************************************************************************************************************************
            '
            'getlength gets the length for the existing style
            '
            GetSleeveLength()
            'display the length in the input box
            If Not gbLoadStyle Then
                ' Length and hem circumference are shown unrounded in current units; during a load
                ' the existing combo text is left untouched.
                modGlobalControls.cmbSleeveLength.Text = CStr(udtSetting.SleeveLength * udtGlobal.dUnits)
                modGlobalControls.cmbSleeveHemCir.Text = CStr(udtSetting.SleeveHemCir * udtGlobal.dUnits)
            End If
            '******************
            Select Case udtStyle.SleeveLenOption
                ' Length options 1 to 3 rule out seams 4, 5 and 6: their buttons are disabled, and
                ' a stored seam among them falls back to 1 "Tapered". For example, option 2 with
                ' seam 6 ends with seam 1 and button 1 checked, while seam 2 is kept.
                Case 1, 2, 3
                    modGlobalControls.SleeveSeamBtns(6).Enabled = False
                    modGlobalControls.SleeveSeamBtns(4).Enabled = False
                    modGlobalControls.SleeveSeamBtns(5).Enabled = False

                    'change sleeve seam to tapered if on something!
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5, 6
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            modGlobalControls.SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                ' For other options the treatment decides first, and only with no special
                ' treatment do styles 2, 3 and 10 get seam buttons 3 to 6 back. Other styles leave
                ' these buttons in the state earlier routines set, and no stored seam is changed
                ' in this branch.
                Case Else
                    Select Case udtStyleText.SleeveTreatment
                        ' Multi-piece trims also lose seam button 3; the stored seam code is left
                        ' unchanged here.
                        Case "Stepped", "Tie Opening"
                            '
                            'multi piece trims
                            '
                            modGlobalControls.SleeveSeamBtns(3).Enabled = False
                            modGlobalControls.SleeveSeamBtns(6).Enabled = False
                            modGlobalControls.SleeveSeamBtns(4).Enabled = False
                            modGlobalControls.SleeveSeamBtns(5).Enabled = False

                        ' Inset gathers and pleats keep seam button 3 but lose 4 to 6.
                        Case "Inset Gathers", "Inset Pleats"
                            '
                            'sleeve trim tops
                            '
                            modGlobalControls.SleeveSeamBtns(6).Enabled = False
                            modGlobalControls.SleeveSeamBtns(4).Enabled = False
                            modGlobalControls.SleeveSeamBtns(5).Enabled = False
                        Case Else
                            Select Case udtStyle.SleeveStyle
                                Case 2, 3, 10
                                    '
                                    'show and enable seam options
                                    '
                                    modGlobalControls.SleeveSeamBtns(3).Enabled = True
                                    modGlobalControls.SleeveSeamBtns(6).Enabled = True
                                    modGlobalControls.SleeveSeamBtns(4).Enabled = True
                                    modGlobalControls.SleeveSeamBtns(5).Enabled = True
                            End Select
                    End Select
            End Select
        Catch ex As Exception
            ' Failures are reported under this method's name; buttons already switched keep their
            ' new state.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies the underarm seam choice for styles 2, 3, 8, 10 and 11. It clears the bicep drop and
    ''' cap increment, resets the elbow and flare fields to disabled and the four length buttons to
    ''' enabled, then lets the seam code lock or free the length, hem and elbow inputs. The cuff
    ''' list is reloaded afterwards and enabled unless seam 6 turned it off.
    ''' </summary>
    Friend Sub SetCollectionsSleeveUnderarmStyles()
        'set the sleeve underarm styles

        Dim EnableSleeveCuffs As Boolean

        ' Cuffs default to enabled and only seam 6 disables the list, so styles outside the seam
        ' block keep the list enabled.
        EnableSleeveCuffs = True
        Try
            ' Both fullness adjustments are zeroed on every call, before any branch runs.
            gdBicepArmDrop = 0
            gdCapIncrement = 0
            modGlobalControls.cmbSleeveElbowDepth.Enabled = False
            modGlobalControls.cmbSleeveFlare.Enabled = False
            modGlobalControls.cmbSleeveElbowCir.Enabled = False
            '*** SET SLEEVE LENGTH OPTION BUTTONS
            modGlobalControls.SleeveLengthBtns(1).Enabled = True
            modGlobalControls.SleeveLengthBtns(2).Enabled = True
            modGlobalControls.SleeveLengthBtns(3).Enabled = True
            modGlobalControls.SleeveLengthBtns(4).Enabled = True

            Select Case udtStyle.SleeveStyle
                ' Seam handling applies only to these sleeve styles; for any other style, only the
                ' resets above and the cuff list reload take effect.
                Case 2, 3, 8, 10, 11
                    Select Case udtStyle.SleeveSeam
                        ' Seams 1 and 2 free hem shape, length and hem circumference.
                        Case 1, 2
                            EnableSleeveHemShape(True)
                            modGlobalControls.cmbSleeveLength.Enabled = True
                            '2 piece sleeve - taper or side, show and enable sleeve hem
                            modGlobalControls.cmbSleeveHemCir.Enabled = True
                        ' Seam 3 frees the same inputs, but hem shapes 3 and 8 are not kept:
                        ' either becomes 1 "Straight" with its button checked.
                        Case 3
                            EnableSleeveHemShape(True)
                            '*** hem shape choices
                            Select Case udtStyle.SleeveHemShape
                                Case 3, 8 '*** change to STRAIGHT
                                    udtStyle.SleeveHemShape = 1
                                    udtStyleText.SleeveHemShape = "Straight"
                                    modGlobalControls.SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            End Select
                            modGlobalControls.cmbSleeveLength.Enabled = True
                            modGlobalControls.cmbSleeveHemCir.Enabled = True
                        ' Seams 4 and 5 share identical steps. The cuff is cleared and hem shape
                        ' turned off. Option 4 "Wrist" is checked, and the length is set to the
                        ' wrist default and locked with every length button disabled. Hem
                        ' circumference and the elbow fields are enabled.
                        Case 4
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveCuff = 0
                            udtStyleText.SleeveCuff = "No Cuff"
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            ' The Wrist button is checked before the length buttons are disabled,
                            ' so it shows as chosen but cannot be changed.
                            modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            ' The display is rounded to udtGlobal.RoundUnits places after unit
                            ' conversion; for example, a wrist length of 23.456 with dUnits 1 and
                            ' RoundUnits 2 shows 23.46.
                            modGlobalControls.cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            modGlobalControls.SleeveLengthBtns(1).Enabled = False
                            modGlobalControls.SleeveLengthBtns(2).Enabled = False
                            modGlobalControls.SleeveLengthBtns(3).Enabled = False
                            modGlobalControls.SleeveLengthBtns(4).Enabled = False
                            modGlobalControls.cmbSleeveLength.Enabled = False
                            modGlobalControls.cmbSleeveHemCir.Enabled = True
                            modGlobalControls.cmbSleeveElbowDepth.Enabled = True
                            modGlobalControls.cmbSleeveElbowCir.Enabled = True
                        ' Same steps as seam 4.
                        Case 5
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveCuff = 0
                            udtStyleText.SleeveCuff = "No Cuff"
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            modGlobalControls.cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            modGlobalControls.SleeveLengthBtns(1).Enabled = False
                            modGlobalControls.SleeveLengthBtns(2).Enabled = False
                            modGlobalControls.SleeveLengthBtns(3).Enabled = False
                            modGlobalControls.SleeveLengthBtns(4).Enabled = False
                            modGlobalControls.cmbSleeveLength.Enabled = False
                            modGlobalControls.cmbSleeveHemCir.Enabled = True
                            modGlobalControls.cmbSleeveElbowDepth.Enabled = True
                            modGlobalControls.cmbSleeveElbowCir.Enabled = True
                        ' Seam 6 disables cuffs and hem shape, turns length and hem circumference
                        ' off, and enables flare and the elbow fields; the length is forced to the
                        ' wrist default. Unlike seams 4 and 5, the cuff code is not cleared here;
                        ' only the list is disabled.
                        Case 6
                            EnableSleeveCuffs = False
                            EnableSleeveHemShape(False)
                            modGlobalControls.cmbSleeveLength.Enabled = False
                            modGlobalControls.cmbSleeveHemCir.Enabled = False
                            modGlobalControls.cmbSleeveFlare.Enabled = True
                            modGlobalControls.cmbSleeveElbowDepth.Enabled = True
                            modGlobalControls.cmbSleeveElbowCir.Enabled = True
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            modGlobalControls.cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                            modGlobalControls.SleeveLengthBtns(1).Enabled = False
                            modGlobalControls.SleeveLengthBtns(2).Enabled = False
                            modGlobalControls.SleeveLengthBtns(3).Enabled = False
                            modGlobalControls.SleeveLengthBtns(4).Enabled = False
                    End Select
            End Select

            '*** SETS CUFF STYLES
            LoadEDressSleeveCuffStylesListBox()
            ' The cuff list is reloaded before it is enabled and reselected. Only the list is
            ' touched, not the cuff width and length combos that EnableCollectionsSleeveCuffs also
            ' switches.
            modGlobalControls.lstSleeveCuffStyles.Enabled = EnableSleeveCuffs
            'select sleeve cuff style in list
            modGlobalControls.lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
        Catch ex As Exception
            ' Failures are reported under this method's name; the values forced before the failing
            ' line remain.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Applies a hem shape choice. The fullness adjustments are zeroed, and a baseline enables hem
    ''' circumference and the length buttons while disabling gathers and godets. The hem shape code
    ''' then takes back what it excludes. The cuff list is reloaded and enabled unless the shape
    ''' ruled cuffs out.
    ''' </summary>
    Friend Sub SetCollectionsSleeveHemShape()
        '**********MAIN SLEEVE HEM SHAPE BUTTON

        Dim EnableSleeveCuffs As Boolean = True

        Try
            '***********************TURN ON OR OFF SLEEVE CUFFS - SLEEVE LENGTHS***************************************************************************************************************************************
            '
            'deactivate changes in fullness
            gdBicepArmDrop = 0
            ' Cleared on every hem shape change, as in SetCollectionsSleeveUnderarmStyles.
            gdCapIncrement = 0
            '*** INCREASE SLEEVE CIRCUMFERENCES ***
            modGlobalControls.cmbSleeveHemCir.Enabled = True
            ' Gathers are disabled on every hem shape change, and nothing in this routine
            ' re-enables them.
            modGlobalControls.cmbSleeveGathers.Enabled = False
            ' The godet buttons stay off unless hem shape 7 turns them back on.
            modGlobalControls.SleeveGodetBtns(1).Enabled = False
            modGlobalControls.SleeveGodetBtns(2).Enabled = False
            modGlobalControls.SleeveGodetBtns(3).Enabled = False
            '*** SET SLEEVE LENGTH OPTION BUTTONS
            modGlobalControls.SleeveLengthBtns(1).Enabled = True
            modGlobalControls.SleeveLengthBtns(2).Enabled = True
            modGlobalControls.SleeveLengthBtns(3).Enabled = True
            modGlobalControls.SleeveLengthBtns(4).Enabled = True
            Select Case udtStyle.SleeveHemShape
                ' Hem shape 8 locks the length at the wrist default with option 4 checked, and
                ' disables cuffs, placket and hem circumference. The cuff code itself is not
                ' cleared here, unlike shapes 5 and 6.
                Case 8
                    EnableSleeveCuffs = False
                    EnableSleevePlacket(False)
                    modGlobalControls.cmbSleeveHemCir.Enabled = False
                    modGlobalControls.SleeveLengthBtns(1).Enabled = False
                    modGlobalControls.SleeveLengthBtns(2).Enabled = False
                    modGlobalControls.SleeveLengthBtns(3).Enabled = False
                    modGlobalControls.SleeveLengthBtns(4).Enabled = False
                    udtStyle.SleeveLenOption = 4
                    udtStyleText.SleeveLenOption = "Wrist"
                    modGlobalControls.SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    modGlobalControls.cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                ' Shapes 5 and 6 disable the cuff list, placket and hem circumference, and also
                ' clear the cuff and placket codes to 0 so the stored style matches.
                Case 5, 6
                    EnableSleeveCuffs = False
                    EnableSleevePlacket(False)
                    modGlobalControls.cmbSleeveHemCir.Enabled = False

                    'turn off cuff
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    'turn off placket
                    udtStyle.SleevePlacket = 0
                    udtStyleText.SleevePlacket = "No Placket"
                    ' Placket 0 "No Placket" is checked by index, so the placket button array must
                    ' include index 0.
                    modGlobalControls.SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
                ' Shape 3 only locks the hem circumference; cuffs and lengths stay available.
                Case 3
                    modGlobalControls.cmbSleeveHemCir.Enabled = False

                ' Shape 7 enables the three godet buttons and disables the cuff list, but leaves
                ' the cuff code and placket as they were.
                Case 7
                    EnableSleeveCuffs = False
                    modGlobalControls.SleeveGodetBtns(1).Enabled = True
                    modGlobalControls.SleeveGodetBtns(2).Enabled = True
                    modGlobalControls.SleeveGodetBtns(3).Enabled = True

            End Select

            ' Reloaded after the shape branches, so the enable flag and selection apply to the
            ' fresh items.
            LoadEDressSleeveCuffStylesListBox()
            modGlobalControls.lstSleeveCuffStyles.Enabled = EnableSleeveCuffs
            'select sleeve cuff style in list
            modGlobalControls.lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the sleeve length drop-down for the current UStyle and unit setting, then shows the
    ''' stored length. The two named UStyles get fixed ranges. Every other style gets a range from a
    ''' fixed start up to the shoulder-to-wrist measure plus 5.
    ''' </summary>
    Friend Sub PMB05ChangeSleeveLength()
        'change the sleeve length list for the current style
        Dim dStartSize As Double

        Try

            '   empty the sleeve length box
            modGlobalControls.cmbSleeveLength.Properties.Items.Clear()

            ' The items were cleared just before, so repeated calls do not stack old entries.
            Select Case udtStyleText.UStyle
                Case "Kimono Yoke with Pleats"
                    ' Only iUnits 0 and 1 fill the list; any other value leaves it empty, though
                    ' the text is still set at the end.
                    Select Case udtGlobal.iUnits
                        Case 0
                            ' Do...Loop While adds an item before testing, so 6 through 20 in 0.5
                            ' steps gives 29 items ending at 20. The step is exact in binary, so
                            ' the end value is reached without drift.
                            dStartSize = 6
                            'start at 6", end at 20" at 1/2" increments
                            Do
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add((dStartSize))
                                dStartSize += 0.5
                            Loop While dStartSize <= 20
                        Case 1
                            ' Starting at 15 with 1.5 steps while at most 50 gives 24 items, the
                            ' last being 49.5, so 50 itself is not listed.
                            dStartSize = 15
                            'start at 15 cm, end at 50 cm at 1.5 cm increments
                            Do
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add((dStartSize))
                                dStartSize += 1.5
                            Loop While dStartSize <= 50
                    End Select
                ' The square hemline top is offered only a short range of lengths.
                Case "Square Hemline Top"
                    '   only show the 12" to 18" sleeve lengths for short sleeved square hemline top
                    Select Case udtGlobal.iUnits
                        Case 0
                            ' 12 to 18 in 0.5 steps gives 13 items, including 18.
                            dStartSize = 12
                            'start at 12", end at 18" at 1/2" increments
                            Do
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add((dStartSize))
                                dStartSize += 0.5
                            Loop While dStartSize <= 18
                        Case 1
                            ' 30 to 45 in 1.5 steps gives 11 items, including 45.
                            dStartSize = 30
                            'start at 30 cm, end at 45 cm at 1.5 cm increments
                            Do
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add((dStartSize))
                                dStartSize += 1.5
                            Loop While dStartSize <= 45

                    End Select
                Case Else
                    Select Case udtGlobal.iUnits
                        ' The For bound CInt(gdShWrist + 5) is worked out once, rounding to the
                        ' nearest whole number with ties to even. For gdShWrist 23.3 the bound is
                        ' 28, and the list runs 2, 2.5 … 28, which is 53 items. A bound below 2
                        ' adds nothing.
                        Case 0
                            'start at 2" increase by 1/2" steps until shoulder to wrist length +5
                            For dStartSize = 2 To CInt(gdShWrist + 5) Step 0.5
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add((dStartSize))
                            Next
                        ' Here the bound is gdShWrist + 5 converted by dUnits and rounded to
                        ' RoundUnits places, while the iUnits 0 bound is not converted. For
                        ' example, a converted bound of 72.4 gives 5, 6.5 … 71, which is 45 items.
                        Case 1
                            'start at 5 cm increase by 1.5 cm steps until shoulder to wrist length +5
                            For dStartSize = 5 To Math.Round((gdShWrist + 5) * udtGlobal.dUnits, udtGlobal.RoundUnits) Step 1.5
                                modGlobalControls.cmbSleeveLength.Properties.Items.Add((dStartSize))
                            Next
                    End Select
            End Select
            ' Set after the rebuild, so the shown value reflects the current
            ' udtSetting.SleeveLength converted by dUnits and rounded by RoundNum.
            modGlobalControls.cmbSleeveLength.Text = CStr(RoundNum((udtSetting.SleeveLength * udtGlobal.dUnits)))
        Catch ex As Exception
            ' Failures are reported under this method's name; items added before the failure stay
            ' in the list.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

End Module
