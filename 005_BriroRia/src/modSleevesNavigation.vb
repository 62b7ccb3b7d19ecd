' Keeps the sleeve part of the garment form consistent with the chosen style. The routines enable
' or disable combo boxes, check boxes and indexed radio-button arrays, and when an option becomes
' unavailable they rewrite the udtStyle code, its udtStyleText label and the checked button
' together. SetSleeveStyles is the broad pass keyed on udtStyle.SleeveStyle: it disables
' everything, calls the length, hem-shape and underarm-seam helpers, and ends with
' EnableSleeveCuffs. The other routines each react to one choice and reuse those helpers, which
' read udtStyle and udtStyleText, so those fields must hold the new values before a call. Most
' resets are skipped while gbLoadStyle is set.
Option Strict Off
Option Explicit On
Imports CADEngineCameo.CADEngine
Imports DevExpress.XtraEditors
Module modSleevesNavigation
    'This module contains all the code to enable or disable the various controls for use based upon other selections

    Friend Sub SetSleeveStyles()
        ' Sets every sleeve control for the current udtStyle.SleeveStyle in one pass. Everything
        ' is disabled first. Outside a load the detachable and gusset boxes are gated, then
        ' ChangeSleeveLength runs, and then the style's Case turns on only what that style uses. A
        ' style value that no Case matches keeps every combo and cap button disabled by the
        ' opening reset and leaves the radio arrays as they were. It still ends with cuffs
        ' enabled, because bCuffsEnabled stays True. An exception is handed to GeneralError with
        ' this method's name.
        Try
            Dim bEnabled As Boolean
            Dim bCuffsEnabled As Boolean

            ' Cuff controls start out available; only branches that set this False turn them off,
            ' and the value is applied once, by EnableSleeveCuffs after the switch. Branches such
            ' as 14, 44 and 18 zero the cuff code themselves yet leave this True, so the cuff
            ' combos stay enabled for those styles.
            bCuffsEnabled = True
            'set a Sleeve Variable to false
            gbShirtSleeve = False

            'disable sleeve zones
            SleeveGodetBtns(1).Enabled = False
            SleeveGodetBtns(2).Enabled = False
            SleeveGodetBtns(3).Enabled = False

            'disable Sleeve Length List
            cmbSleeveLength.Enabled = False

            'disable all Sleeve Hem and Seam Information
            cmbSleeveHemCir.Enabled = False
            cmbSleeveHemWidth.Enabled = False

            'disable all Sleeve Cap Information
            cmbSleeveCapHeight.Enabled = False
            cmbSleeveGathers.Enabled = False
            cmbSleeveFlare.Enabled = False
            cmbSleevePleatWidth.Enabled = False

            'disable all Sleeve Elbow information
            cmbSleeveElbowCir.Enabled = False
            cmbSleeveElbowDepth.Enabled = False

            'disable sleeve cap raise/lower/reset buttons
            cmdCapUp.Enabled = False
            cmdCapDown.Enabled = False
            cmdCapReset.Enabled = False

            'enable sleeve control for all garments except a few
            If Not gbLoadStyle Then
                ' Skipped while gbLoadStyle is set, so a loaded profile keeps its detachable and
                ' gusset choices. Otherwise only styles 2, 30, 31 and 41 may be detachable. For
                ' any other style the field, the check mark and the box's Enabled state are all
                ' cleared together, so the model and the form agree.
                Select Case udtStyle.SleeveStyle
                    Case 2, 30, 31, 41 'only allow detachable sleeves for certain styles
                        chkDetachableSleeve.Enabled = True
                    Case Else
                        udtStyle.SleeveDetachable = False
                        chkDetachableSleeve.Checked = False
                        chkDetachableSleeve.Enabled = False
                End Select

                ' The gusset option follows the same pattern: a style outside this list unchecks
                ' the box and also clears udtStyle.SleeveGusset, so the model does not keep a
                ' gusset the form cannot show.
                Select Case udtStyle.SleeveStyle
                    Case 2, 3, 5, 6, 8, 9, 10, 11, 12, 14, 17, 18, 19, 22, 23, 24, 26, 30, 33, 35, 40, 41, 42, 43, 44, 45, 48, 100 'for these styles allow sleeve gusset selection
                        chkSleeveGusset.Enabled = True
                    Case Else
                        chkSleeveGusset.Enabled = False
                        chkSleeveGusset.Checked = False
                        udtStyle.SleeveGusset = False
                End Select
            End If

            'set sleeve length control settings
            ChangeSleeveLength()

            'set each sleeve style variables for enable/disable of other controls
            Select Case udtStyle.SleeveStyle
                ' Styles 0, 1 and 15 turn cuffs off and call the three helpers with False. Outside
                ' a load, those helpers move the length option to wrist, the hem to Straight and
                ' the seam to Tapered. The combos stay disabled, as the opening reset left them.
                Case 0, 1, 15
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                ' The helpers run before the combo settings. Hem circumference opens only when
                ' SleeveCuff is 0, and hem width only when udtSetting.SeamAll is above zero; with
                ' SeamAll at 0 the width box stays disabled from the reset. This enable-if pattern
                ' recurs in most Cases below.
                Case 2
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)

                    'enable length list
                    cmbSleeveLength.Enabled = True

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False

                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Style 48 follows style 2, except that the hem-shape and underarm-seam groups are
                ' turned off, which outside a load resets them to Straight and Tapered.
                Case 48
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'enable length list
                    cmbSleeveLength.Enabled = True

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False

                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' The length buttons are disabled, and outside a load EnableSleeveLengths moves
                ' the option to wrist. The length combo is still enabled, so a value can be typed.
                ' Cap height stays off while the cap buttons are on.
                Case 100
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'enable length list
                    cmbSleeveLength.Enabled = True

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = False

                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                Case 35
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    ' EnableSleeveUnderarmSeam(True) has its own rule for style 35: it disables
                    ' seam buttons 3 to 6 and forces Tapered. So only seams 1 and 2 are selectable
                    ' here, even though True is passed.
                    EnableSleeveUnderarmSeam(True)

                    bEnabled = True

                    'enable length list
                    cmbSleeveLength.Enabled = bEnabled

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = False

                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 22
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'enable length list
                    cmbSleeveLength.Enabled = True

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False

                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                Case 3
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)

                    'enable length list
                    bEnabled = True
                    cmbSleeveLength.Enabled = bEnabled

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False

                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                ' Of the sleeve combos, only cap height is enabled; the length, hem and seam
                ' groups, the cap buttons and the cuffs are all off.
                Case 4
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'length list
                    bEnabled = False
                    cmbSleeveLength.Enabled = bEnabled

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 5
                    bCuffsEnabled = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    ' bEnabled takes two values in this Case: False for hem circumference, gathers
                    ' and flare, then True again before the cap buttons. Style 12 below follows
                    ' the same pattern, except that its cuffs stay enabled.
                    bEnabled = False
                    cmbSleeveLength.Enabled = True

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'cap buttons
                    bEnabled = True
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 12
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = True

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'cap buttons
                    bEnabled = True
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 6
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    ' The placket buttons are closed too. EnableSleevePlacket(False) takes its
                    ' reset path whenever it is passed False, so the placket goes to 0, 'No
                    ' Placket', even during a load. Cuffs stay enabled for this style.
                    EnableSleevePlacket(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = True

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                Case 7
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'length list
                    bEnabled = False
                    cmbSleeveLength.Enabled = bEnabled

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                ' Only the gathers combo is turned on. Every other sleeve control, cuffs included,
                ' is off, and the shoulder length is pinned below.
                Case 34
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'enable gathers
                    cmbSleeveGathers.Enabled = True

                    bEnabled = False
                    'disable length list
                    cmbSleeveLength.Enabled = bEnabled

                    'disable hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = bEnabled

                    'disable cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'disable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                    'disable shoulder (straps) length
                    udtSetting.ShoulderLength = -0.5
                    ' The setting and the displayed text are written together. The text is the
                    ' stored value times udtGlobal.dUnits, so with a dUnits of 1 the box reads
                    ' -0.5. Cases 8, 14, 44 and 18 repeat this and then lock the combo.
                    cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    cmbShoulderLength.Enabled = False

                ' Style 21 disables every sleeve combo, the cap buttons, the three helper groups
                ' and the cuffs.
                Case 21
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'disable length list
                    bEnabled = False
                    cmbSleeveLength.Enabled = bEnabled

                    'disable hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'disable cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'disable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 8
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    ' Button 5 is disabled after EnableSleeveUnderarmSeam(True) has enabled all
                    ' six, so the order of these lines matters. A seam already at 5 is moved to 1,
                    ' 'Tapered', and its button is checked. For example, seam 5 becomes 1, while
                    ' seam 3 is left alone.
                    SleeveSeamBtns(5).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 5
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                    bEnabled = False
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam information
                    cmbSleeveHemCir.Enabled = True
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = True
                    cmbSleeveFlare.Enabled = bEnabled

                    'disable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                    'disable shoulder (straps) length
                    udtSetting.ShoulderLength = -0.5
                    cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    cmbShoulderLength.Enabled = False

                ' Style 10 fixes the sleeve at wrist length with the length buttons and combo off.
                ' It blocks seams 4 and 5 the way Case 8 blocks 5, and it keeps the cap buttons
                ' on.
                Case 10
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)
                    bEnabled = True
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                    cmbSleeveLength.Enabled = False
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'disable cap info
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'set the sleeve length to wrist length
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    ' Like Case 19, this writes the unrounded product of the length and dUnits,
                    ' whereas the resets that also set SleeveLenOption round it with Math.Round to
                    ' udtGlobal.RoundUnits places.
                    cmbSleeveLength.Text = (udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 11
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(True)
                    EnableSleeveUnderarmSeam(True)

                    'enable length list
                    bEnabled = True
                    cmbSleeveLength.Enabled = bEnabled

                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If

                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    ' Pleat width is opened here. Within this switch only styles 11 and 29 enable
                    ' it, and SetSleeveCuffStyles closes it again unless the cuff is 18.
                    cmbSleevePleatWidth.Enabled = True

                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                ' Styles 28 and 13 are handled identically: only the length buttons and the length
                ' combo are on, and the hem, cap and cuff controls are off.
                Case 28
                    bCuffsEnabled = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = True

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 13
                    bCuffsEnabled = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = True

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 14, 44
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    ' Styles 14 and 44 force no cuff and seam 5, 'Elbow Dart', after the helpers
                    ' have run, so EnableSleeveHemShape saw the previous seam. The seam button is
                    ' checked while disabled. The SleeveCuff test below is true because the cuff
                    ' was just set to 0. bCuffsEnabled is left True.
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    udtStyle.SleeveSeam = 5
                    udtStyleText.SleeveSeam = "Elbow Dart"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

                    cmbSleeveLength.Enabled = False
                    'hem info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    cmbSleeveHemWidth.Enabled = False
                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'disable cap buttons
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False
                    'disable shoulder (straps) length
                    udtSetting.ShoulderLength = -0.5
                    cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    cmbShoulderLength.Enabled = False

                ' EnableSleeveLengths(False) disables all four length buttons and, outside a load,
                ' moves the option to wrist. Buttons 3 and 4 are re-enabled at the end of this
                ' Case, so only those two stay selectable. Elbow circumference and depth are
                ' opened, and cuff code 0 is set directly while cuffs stay enabled.
                Case 45
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"

                    'enable length list
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'enable elbow info
                    cmbSleeveElbowCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True

                Case 40
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    ' Only elbow depth is opened for style 40. Elbow circumference is set off
                    ' again further down through bEnabled, which is False at that point.
                    cmbSleeveElbowDepth.Enabled = True

                    'enable length list
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    bEnabled = False
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled
                    cmbSleeveElbowCir.Enabled = bEnabled
                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                Case 17
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)

                    'enable length list
                    bEnabled = True
                    cmbSleeveLength.Enabled = bEnabled
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False

                    ' The seam helper is called after the hem settings here. For style 17 it
                    ' already disables button 6 and forces Tapered. The extra disables of buttons
                    ' 4 to 6 below then leave seams 1 to 3 selectable.
                    EnableSleeveUnderarmSeam(True)
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(6).Enabled = False
                    Select Case udtStyle.SleeveSeam
                        Case 4, 5, 6
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 18
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    ' Style 18 sets the same fixed values as 14 and 44, in a different order: seam
                    ' 5, 'Elbow Dart', then no cuff. The lengths, cap buttons and shoulder length
                    ' are locked.
                    udtStyle.SleeveSeam = 5
                    udtStyleText.SleeveSeam = "Elbow Dart"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"

                    cmbSleeveLength.Enabled = False
                    'hem info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    cmbSleeveHemWidth.Enabled = False
                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'disable cap buttons
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False
                    'disable shoulder (straps) length
                    udtSetting.ShoulderLength = -0.5
                    cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
                    cmbShoulderLength.Enabled = False

                ' Cuffs are off and the length is pinned to the wrist default with the combo
                ' disabled. Hem circumference opens only if no cuff is set.
                Case 19
                    bCuffsEnabled = False
                    EnableSleeveHemShape(False)
                    EnableSleeveLengths(False)
                    EnableSleeveUnderarmSeam(False)
                    'set the sleeve length to wrist length
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    cmbSleeveLength.Text = (udtSetting.SleeveLength * udtGlobal.dUnits).ToString

                    'disable length list
                    bEnabled = False
                    cmbSleeveLength.Enabled = bEnabled
                    'hem info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    cmbSleeveHemWidth.Enabled = False
                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled
                    'disable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 41
                    EnableSleeveLengths(True)
                    EnableSleeveUnderarmSeam(True)
                    EnableSleeveHemShape(True)

                    'enable length list
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'disable cap info
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False

                    ' These resets compare the udtStyleText labels, not the numeric codes, so they
                    ' rely on each label being kept in step with its code. A hem of 'Pointed' or
                    ' 'Wing Tip' becomes 1, 'Straight', once buttons 6 and 8 are disabled.
                    SleeveHemShapeBtns(6).Enabled = False
                    SleeveHemShapeBtns(8).Enabled = False
                    Select Case udtStyleText.SleeveHemShape
                        Case "Pointed", "Wing Tip"
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                    End Select

                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(6).Enabled = False
                    ' Seam buttons 4 to 6 are closed after the helper opened them. A seam labelled
                    ' 'Wrist Dart', 'Elbow Dart' or 'Flared' is moved to Tapered, again matched by
                    ' label.
                    Select Case udtStyleText.SleeveSeam
                        Case "Wrist Dart", "Elbow Dart", "Flared"
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                    'cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 30
                    EnableSleeveLengths(True)
                    ' For the 'Warm Up' style the detachable option is cleared and the hem and
                    ' seam groups are off. Otherwise the hem group opens unless
                    ' udtStyleText.RaglanStyle is 'Two Piece', the seam group opens without
                    ' buttons 4 and 5, and the detachable box is enabled again.
                    If udtStyleText.UStyle = "Warm Up" Then
                        chkDetachableSleeve.Enabled = False
                        chkDetachableSleeve.Checked = False
                        udtStyle.SleeveDetachable = False
                        EnableSleeveHemShape(False)
                        EnableSleeveUnderarmSeam(False)
                    Else
                        Select Case udtStyleText.RaglanStyle
                            Case "Two Piece"
                                EnableSleeveHemShape(False)
                            Case Else
                                EnableSleeveHemShape(True)
                        End Select
                        EnableSleeveUnderarmSeam(True)
                        chkDetachableSleeve.Enabled = True
                        SleeveSeamBtns(4).Enabled = False
                        SleeveSeamBtns(5).Enabled = False
                    End If

                    ' This runs after both branches above: a seam labelled 'Wrist Dart' or 'Elbow
                    ' Dart' is moved to 1, 'Tapered', and its button is checked.
                    Select Case udtStyleText.SleeveSeam
                        Case "Wrist Dart", "Elbow Dart"
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select

                    'enable length list
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'disable cap info
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'disable cap buttons
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False

                ' Styles 31 and 32 are handled identically. The lengths and length combo are on,
                ' hem circumference and width follow the usual cuff and SeamAll tests, and all cap
                ' controls are off. Cuffs stay enabled.
                Case 31
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'disable cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled
                    'disable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 32
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'disable cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled
                    'disable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled

                Case 33
                    bCuffsEnabled = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    ' Style 33 sets hem 1, 'Straight', and seam 1, 'Tapered', directly, even while
                    ' gbLoadStyle is set, and it turns cuffs off.
                    udtStyle.SleeveHemShape = 1
                    udtStyleText.SleeveHemShape = "Straight"
                    SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True

                    'enable length list
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'disable cap info
                    cmbSleeveCapHeight.Enabled = False
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'disable cap buttons
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False

                ' Styles 25 and 27 turn off every sleeve control this routine manages, cuffs
                ' included.
                Case 25, 27
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = False
                    cmbSleeveLength.Enabled = bEnabled

                    'hem info
                    cmbSleeveHemCir.Enabled = bEnabled
                    cmbSleeveHemWidth.Enabled = False

                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = bEnabled

                    'cap buttons
                    cmdCapUp.Enabled = False
                    cmdCapDown.Enabled = False
                    cmdCapReset.Enabled = False

                Case 9
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'enable length list
                    bEnabled = True
                    cmbSleeveLength.Enabled = bEnabled
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    'enable elbow info
                    cmbSleeveElbowCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled
                    ' Buttons 3 and 4 are re-enabled after EnableSleeveLengths(False) closed all
                    ' four, leaving only those two choices.
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True
                    'reset to wrist length if the sleeve ends above the elbow
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        ' Guards against a length that ends at or above the elbow. With
                        ' SleeveLength 10 and SleeveElbowDepth 12 the test is true, so the length
                        ' becomes the wrist default. The box then shows it times dUnits, rounded
                        ' to RoundUnits places, and option 4, 'Wrist', is checked. Cases 24 and 26
                        ' repeat this.
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Style 29 both sets cuff code 0 directly and turns cuffs off. Pleat width is
                ' opened, as in style 11.
                Case 29
                    bCuffsEnabled = False
                    EnableSleeveLengths(True)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"

                    'enable length list
                    cmbSleeveLength.Enabled = True
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = True
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = True
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = False
                    cmbSleevePleatWidth.Enabled = True
                    'enable cap buttons
                    cmdCapUp.Enabled = True
                    cmdCapDown.Enabled = True
                    cmdCapReset.Enabled = True

                Case 24
                    bCuffsEnabled = False
                    ' For style 24, EnableSleeveLengths takes its own branch. It moves only
                    ' options 1 and 2 to wrist, does so even during a load, and leaves any other
                    ' option as it is.
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    bEnabled = True
                    ' After the hem helper closed the whole group, only hem buttons 1 and 3 are
                    ' reopened. Hem circumference stays off when no cuff is set, and gathers open
                    ' only while the hem label is 'Gathered'.
                    SleeveHemShapeBtns(1).Enabled = True
                    SleeveHemShapeBtns(3).Enabled = True
                    'enable length list
                    cmbSleeveLength.Enabled = bEnabled
                    'hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = False
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveFlare.Enabled = True
                    If udtStyleText.SleeveHemShape = "Gathered" Then
                        cmbSleeveGathers.Enabled = True
                    Else
                        cmbSleeveGathers.Enabled = False
                    End If
                    'enable elbow info
                    cmbSleeveElbowCir.Enabled = True
                    cmbSleeveElbowDepth.Enabled = True
                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True
                    'reset to wrist length if the sleeve ends above the elbow
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

                ' Style 26 matches the elbow handling and wrist guard of styles 9 and 24, with
                ' flare on and gathers off.
                Case 26
                    bCuffsEnabled = False
                    EnableSleeveLengths(False)
                    EnableSleeveHemShape(False)
                    EnableSleeveUnderarmSeam(False)

                    'enable length list
                    bEnabled = True
                    cmbSleeveLength.Enabled = bEnabled
                    'enable hem and seam info
                    If udtStyle.SleeveCuff = 0 Then
                        cmbSleeveHemCir.Enabled = bEnabled
                    End If
                    If udtSetting.SeamAll > 0 Then
                        cmbSleeveHemWidth.Enabled = True
                    End If
                    'cap info
                    cmbSleeveCapHeight.Enabled = bEnabled
                    cmbSleeveGathers.Enabled = False
                    cmbSleeveFlare.Enabled = True
                    'enable elbow info
                    cmbSleeveElbowDepth.Enabled = True
                    cmbSleeveElbowCir.Enabled = True
                    'enable cap buttons
                    cmdCapUp.Enabled = bEnabled
                    cmdCapDown.Enabled = bEnabled
                    cmdCapReset.Enabled = bEnabled
                    SleeveLengthBtns(3).Enabled = True
                    SleeveLengthBtns(4).Enabled = True
                    'reset to wrist length if the sleeve ends above the elbow
                    If udtSetting.SleeveLength <= udtSetting.SleeveElbowDepth Then
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    End If

            End Select

            'disable detachable sleeve selection for poncho
            Select Case udtStyleText.UStyle
                ' This is applied after the switch, so it overrides any Case that enabled the
                ' detachable box, such as 30; a 'Poncho' leaves this routine without a detachable
                ' sleeve.
                Case "Poncho"
                    chkDetachableSleeve.Enabled = False
                    chkDetachableSleeve.Checked = False
                    udtStyle.SleeveDetachable = False
            End Select

            ' Called last, so that its cuff and placket resets and the cuff list reload see the
            ' final bCuffsEnabled and any cuff code set by the Case above.
            EnableSleeveCuffs(bCuffsEnabled)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the four length option buttons to bEnabled, then applies style rules. These rules can
    ''' move the option to 4, 'Wrist', and refresh the length box with the wrist default times
    ''' dUnits, rounded to udtGlobal.RoundUnits places. The 'Shrug' rule is applied last, so it
    ''' holds whatever the argument was.
    ''' </summary>
    Friend Sub EnableSleeveLengths(ByVal bEnabled As Boolean)
        Try

            SleeveLengthBtns(1).Enabled = bEnabled
            SleeveLengthBtns(2).Enabled = bEnabled
            SleeveLengthBtns(3).Enabled = bEnabled
            SleeveLengthBtns(4).Enabled = bEnabled

            Select Case udtStyle.SleeveStyle
                ' Style 24 only forbids options 1 and 2, whatever bEnabled is and even while
                ' gbLoadStyle is set; an option of 3 or 4 is kept.
                Case 24
                    Select Case udtStyle.SleeveLenOption
                        Case 1, 2
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                Case Else
                    ' For other styles, disabling outside a load moves any option other than 4 to
                    ' wrist. For example, option 2 becomes 4 with the wrist default length, while
                    ' an option already at 4 keeps its current length value.
                    If Not bEnabled And Not gbLoadStyle Then
                        'if disabling everything then set to wrist length
                        If udtStyle.SleeveLenOption <> 4 Then
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                        End If
                    End If
            End Select

            Select Case udtStyleText.UStyle
                ' A 'Shrug' garment loses buttons 1 and 2 even when bEnabled is True, and an
                ' option of 1 or 2 is moved to wrist regardless of gbLoadStyle.
                Case "Shrug"
                    SleeveLengthBtns(1).Enabled = False
                    SleeveLengthBtns(2).Enabled = False
                    If udtStyle.SleeveLenOption = 1 Or udtStyle.SleeveLenOption = 2 Then
                        udtStyle.SleeveLenOption = 4
                        udtStyleText.SleeveLenOption = "Wrist"
                        SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen
                        cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End If
            End Select


            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the cuff on/off decision. The two cuff combos follow the flag. When cuffs are turned
    ''' off outside a load, the cuff code goes to 0, 'No Cuff', and the placket is reset through
    ''' EnableSleevePlacket(False). During a load the stored cuff and placket are kept, although the
    ''' combos are disabled.
    ''' </summary>
    Friend Sub EnableSleeveCuffs(ByVal bCuffsEnabled As Boolean)
        Try
            'enable or disable sleeve cuff control
            cmbSleeveCuffWidth.Enabled = bCuffsEnabled
            cmbSleeveCuffLength.Enabled = bCuffsEnabled

            'reset sleeve cuff and placket if disabling and not loading styles from a Client Profile
            If Not bCuffsEnabled And Not gbLoadStyle Then
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
            End If

            'disable placket control and set placket to no placket
            If Not bCuffsEnabled And Not gbLoadStyle Then
                EnableSleevePlacket(False)
            End If

            ' Runs last, after any reset above, and is told whether cuffs are enabled; it is
            ' called during loads too.
            LoadSleeveCuffsListBox(bCuffsEnabled)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets placket buttons 0 to 2 to the flag. There is no Try block and no gbLoadStyle check
    ''' here, so the reset below also runs during a load.
    ''' </summary>
    Friend Sub EnableSleevePlacket(ByVal bEnabled As Boolean)

        SleevePlacketBtns(0).Enabled = bEnabled
        SleevePlacketBtns(1).Enabled = bEnabled
        SleevePlacketBtns(2).Enabled = bEnabled
        'turn off sleeve placket and set to none if disabling it
        If (Not bEnabled) Or (udtStyle.SleeveCuff = 0) Then
            udtStyle.SleevePlacket = 0
            udtStyleText.SleevePlacket = "No Placket"
            SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
        End If

    End Sub

    ''' <summary>
    ''' Sets hem-shape buttons 1 to 8 from the flag, then narrows them by seam, garment style and
    ''' detachable state. Because bEnabled is ByVal, forcing it False inside does not change the
    ''' caller's variable. Errors are reported through GeneralErrorNoDialog rather than
    ''' GeneralError.
    ''' </summary>
    Friend Sub EnableSleeveHemShape(ByVal bEnabled As Boolean)
        Try

            Select Case udtStyle.SleeveSeam
                ' Seams 4, 5 and 6 force the whole hem group off. The Straight reset below then
                ' also applies outside a load, even when the caller passed True.
                Case 4, 5, 6
                    bEnabled = False
                    SleeveHemShapeBtns(3).Enabled = bEnabled
                    SleeveHemShapeBtns(8).Enabled = bEnabled
                Case 3
                    SleeveHemShapeBtns(3).Enabled = False
                    SleeveHemShapeBtns(8).Enabled = False
                Case 2
                    SleeveHemShapeBtns(8).Enabled = False
                Case 1
                    SleeveHemShapeBtns(3).Enabled = bEnabled
                    SleeveHemShapeBtns(8).Enabled = bEnabled
            End Select

            Select Case udtStyleText.UStyle
                ' 'Side Placket' garments also get the hem group turned off, regardless of the
                ' argument.
                Case "Side Placket"
                    bEnabled = False
            End Select
            ' These writes apply the final flag to all eight buttons, including 3 and 8, and set
            ' their state until the detachable and seam-label rules below.
            SleeveHemShapeBtns(1).Enabled = bEnabled
            SleeveHemShapeBtns(2).Enabled = bEnabled
            SleeveHemShapeBtns(4).Enabled = bEnabled
            SleeveHemShapeBtns(5).Enabled = bEnabled
            SleeveHemShapeBtns(6).Enabled = bEnabled
            SleeveHemShapeBtns(7).Enabled = bEnabled
            SleeveHemShapeBtns(3).Enabled = bEnabled
            SleeveHemShapeBtns(8).Enabled = bEnabled

            ' Outside a load, a closed group resets the hem to 1, 'Straight', and checks button 1.
            ' During a load the saved hem code stays, even if its button is now disabled.
            If (Not bEnabled) And (Not gbLoadStyle) Then
                udtStyle.SleeveHemShape = 1
                udtStyleText.SleeveHemShape = "Straight"
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            End If

            ' A detachable sleeve overrides the flag: buttons 1, 2 and 4 open and the rest close.
            ' For example, seam 4 with detachable True first forces everything off and resets to
            ' Straight, then reopens buttons 1, 2 and 4.
            If udtStyle.SleeveDetachable Then
                bEnabled = True
                SleeveHemShapeBtns(1).Enabled = bEnabled
                SleeveHemShapeBtns(2).Enabled = bEnabled
                SleeveHemShapeBtns(4).Enabled = bEnabled

                bEnabled = False
                SleeveHemShapeBtns(3).Enabled = bEnabled
                SleeveHemShapeBtns(5).Enabled = bEnabled
                SleeveHemShapeBtns(6).Enabled = bEnabled
                SleeveHemShapeBtns(7).Enabled = bEnabled
                SleeveHemShapeBtns(8).Enabled = bEnabled
            End If

            ' Button 8 is allowed only while the seam label is 'Tapered'. This check runs last, so
            ' it overrides any earlier enabling of that button.
            If udtStyleText.SleeveSeam <> "Tapered" Then
                SleeveHemShapeBtns(8).Enabled = False
            End If

            Exit Sub
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets seam buttons 1 to 6 from the flag and resets the seam to Tapered when closing outside a
    ''' load. It then applies the rules for detachable sleeves, styles 35 and 17 and the 'Side
    ''' Placket' garment, in that order, so a later rule wins.
    ''' </summary>
    Friend Sub EnableSleeveUnderarmSeam(ByVal bEnabled As Boolean)

        Try
            SleeveSeamBtns(1).Enabled = bEnabled
            SleeveSeamBtns(2).Enabled = bEnabled
            SleeveSeamBtns(3).Enabled = bEnabled
            SleeveSeamBtns(4).Enabled = bEnabled
            SleeveSeamBtns(5).Enabled = bEnabled
            SleeveSeamBtns(6).Enabled = bEnabled

            If (Not bEnabled) And (Not gbLoadStyle) Then
                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If

            ' Detachable sleeves get only seams 1 and 2, or just 1 for a 'Dolman' garment,
            ' whatever the flag. This block does not change the current seam code.
            If udtStyle.SleeveDetachable Then
                bEnabled = True
                SleeveSeamBtns(1).Enabled = bEnabled
                SleeveSeamBtns(2).Enabled = bEnabled
                Select Case udtStyleText.UStyle
                    Case "Dolman"
                        bEnabled = False
                        SleeveSeamBtns(2).Enabled = bEnabled
                End Select
                bEnabled = False
                SleeveSeamBtns(3).Enabled = bEnabled
                SleeveSeamBtns(4).Enabled = bEnabled
                SleeveSeamBtns(5).Enabled = bEnabled
                SleeveSeamBtns(6).Enabled = bEnabled
            End If

            ' Style 35 keeps seams 1 and 2 and is moved to Tapered on every call, including during
            ' a load and when True is passed.
            If udtStyle.SleeveStyle = 35 Then
                bEnabled = False
                SleeveSeamBtns(3).Enabled = bEnabled
                SleeveSeamBtns(4).Enabled = bEnabled
                SleeveSeamBtns(5).Enabled = bEnabled
                SleeveSeamBtns(6).Enabled = bEnabled

                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If

            ' Style 17 loses button 6 and is set to Tapered on every call, whichever seam was
            ' selected.
            If udtStyle.SleeveStyle = 17 Then
                SleeveSeamBtns(6).Enabled = False
                udtStyle.SleeveSeam = 1
                udtStyleText.SleeveSeam = "Tapered"
                SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End If

            ' 'Side Placket' garments are limited to seams 1 and 2 and moved to Tapered; as the
            ' last rule, this overrides the detachable block.
            Select Case udtStyleText.UStyle
                Case "Side Placket"
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(3).Enabled = False
                    SleeveSeamBtns(6).Enabled = False
                    udtStyle.SleeveSeam = 1
                    udtStyleText.SleeveSeam = "Tapered"
                    SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            End Select

            Exit Sub
        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts to the underarm seam choice. It clears the running adjustments and resets the elbow,
    ''' flare, length and detachable controls to a base state. For styles 2, 3, 8, 10, 11, 17 and 30
    ''' it then applies per-seam rules, and it finally passes the cuff decision to
    ''' EnableSleeveCuffs. Other styles get only the base state, with cuffs enabled.
    ''' </summary>
    Friend Sub SetSleeveUnderarmStyles()
        Try
            Dim bCuffStyles As Boolean

            'initialize running values to any changes to sleeve controls
            gdBicepArmDrop = 0
            ' gdBicepArmDrop and gdCapIncrement are zeroed whenever this runs, as in
            ' SetSleeveHemShape, so the accumulated adjustments restart from 0.
            gdCapIncrement = 0
            'disable elbow circumference and flare controls
            cmbSleeveElbowDepth.Enabled = False
            cmbSleeveFlare.Enabled = False
            cmbSleeveElbowCir.Enabled = False

            bCuffStyles = True

            'enable sleeve length options for convertible garments
            Select Case udtStyle.SleeveDetachable
                ' A detachable sleeve cannot use length options 1 and 2; options 3 and 4 are
                ' opened in both cases.
                Case True
                    'turn off regular length options
                    SleeveLengthBtns(1).Enabled = False
                    SleeveLengthBtns(2).Enabled = False
                Case Else
                    'turn on regular length options
                    SleeveLengthBtns(1).Enabled = True
                    SleeveLengthBtns(2).Enabled = True
            End Select
            'enable custom length option
            SleeveLengthBtns(3).Enabled = True
            SleeveLengthBtns(4).Enabled = True
            'add check for detachable sleeve option
            chkDetachableSleeve.Enabled = True
            'disable sleeve tapered cuff for styles that should not have it
            SleeveHemShapeBtns(8).Enabled = False
            ' Hem button 8 has just been closed, and a hem already at 8 becomes 1, 'Straight'.
            ' Within this routine, only the tapered-seam branch below can reopen it.
            If udtStyle.SleeveHemShape = 8 Then 'tapered cuff
                udtStyle.SleeveHemShape = 1
                udtStyleText.SleeveHemShape = "Straight"
                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
            End If

            ' Only the styles listed in the next Case get per-seam rules. For every other style,
            ' control passes straight to EnableSleeveCuffs with cuffs on.
            Select Case udtStyle.SleeveStyle
                'enable settings for two piece sleeves
                Case 2, 3, 8, 10, 11, 17, 30
                    'enable underarm seams for two piece sleeves
                    Select Case udtStyle.SleeveSeam
                        Case 1 'tapered
                            ' Style 30 with RaglanStyle 2 keeps the hem group closed. Every other
                            ' style in this list reopens it through the helper, which still
                            ' applies its seam and detachable limits.
                            If udtStyle.SleeveStyle = 30 And udtStyle.RaglanStyle = 2 Then
                                EnableSleeveHemShape(False)
                            Else
                                EnableSleeveHemShape(True)
                            End If
                            cmbSleeveLength.Enabled = True
                            cmbSleeveHemCir.Enabled = True
                            ' Reopens button 8 after the helper, for non-detachable sleeves only.
                            ' Since this branch is the only one here that does so, within this
                            ' routine a hem of 8 can be chosen only with a tapered seam.
                            If Not udtStyle.SleeveDetachable = True Then
                                SleeveHemShapeBtns(8).Enabled = True
                            End If

                        ' Flared seam: hem circumference is turned off while the length combo
                        ' stays on.
                        Case 2 'flared
                            If udtStyle.SleeveStyle = 30 And udtStyle.RaglanStyle = 2 Then
                                EnableSleeveHemShape(False)
                            Else
                                EnableSleeveHemShape(True)
                            End If
                            cmbSleeveLength.Enabled = True
                            cmbSleeveHemCir.Enabled = False
                        ' Seam 3 forbids hem 3, resetting it to Straight, and forbids the
                        ' detachable option; the field, the check mark and the box are cleared
                        ' together.
                        Case 3 'decart pleat
                            If udtStyle.SleeveStyle = 30 And udtStyle.RaglanStyle = 2 Then
                                EnableSleeveHemShape(False)
                            Else
                                EnableSleeveHemShape(True)
                            End If
                            SleeveHemShapeBtns(3).Enabled = False
                            If udtStyle.SleeveHemShape = 3 Then
                                udtStyle.SleeveHemShape = 1
                                udtStyleText.SleeveHemShape = "Straight"
                                SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            End If
                            cmbSleeveLength.Enabled = True
                            cmbSleeveHemCir.Enabled = True
                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                        ' Seams 4 and 5 lock the sleeve at wrist length: hem Straight, no cuff,
                        ' length buttons and combo off, elbow depth and circumference opened,
                        ' detachable cleared. bCuffStyles stays True, so the cuff combos remain
                        ' enabled with cuff code 0.
                        Case 4 'wrist dart
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            'enable Sleeve Length Wrist
                            udtStyle.SleeveCuff = 0
                            udtStyleText.SleeveCuff = "No Cuff"
                            cmbSleeveLength.Enabled = False
                            cmbSleeveHemCir.Enabled = True
                            cmbSleeveElbowDepth.Enabled = True
                            cmbSleeveElbowCir.Enabled = True
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            ' The wrist default is stored in inches, as every other length; the
                            ' length box text is not updated here.
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            SleeveLengthBtns(1).Enabled = False
                            SleeveLengthBtns(2).Enabled = False
                            SleeveLengthBtns(3).Enabled = False
                            SleeveLengthBtns(4).Enabled = False
                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                        ' Same settings as seam 4.
                        Case 5 'elbow dart
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            'enable Sleeve Length Wrist
                            udtStyle.SleeveCuff = 0
                            udtStyleText.SleeveCuff = "No Cuff"
                            cmbSleeveLength.Enabled = False
                            cmbSleeveHemCir.Enabled = True
                            'enable Elbow Depth and Circumference
                            cmbSleeveElbowDepth.Enabled = True
                            cmbSleeveElbowCir.Enabled = True
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            SleeveLengthBtns(1).Enabled = False
                            SleeveLengthBtns(2).Enabled = False
                            SleeveLengthBtns(3).Enabled = False
                            SleeveLengthBtns(4).Enabled = False
                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                        ' Seam 6 repeats the wrist lock of seams 4 and 5. It also closes hem
                        ' circumference, opens flare and turns cuffs off through bCuffStyles.
                        Case 6 'flared cut
                            bCuffStyles = False
                            EnableSleeveHemShape(False)
                            udtStyle.SleeveHemShape = 1
                            udtStyleText.SleeveHemShape = "Straight"
                            SleeveHemShapeBtns(udtStyle.SleeveHemShape).Checked = True
                            cmbSleeveLength.Enabled = False
                            cmbSleeveHemCir.Enabled = False
                            cmbSleeveFlare.Enabled = True
                            'enable Elbow Depth and Circumference
                            cmbSleeveElbowDepth.Enabled = True
                            cmbSleeveElbowCir.Enabled = True
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            SleeveLengthBtns(1).Enabled = False
                            SleeveLengthBtns(2).Enabled = False
                            SleeveLengthBtns(3).Enabled = False
                            SleeveLengthBtns(4).Enabled = False
                            chkDetachableSleeve.Enabled = False
                            chkDetachableSleeve.Checked = False
                            udtStyle.SleeveDetachable = False

                    End Select

            End Select

            ' Cuffs are applied last. Outside a load, the False passed for seam 6 also resets the
            ' cuff and the placket.
            EnableSleeveCuffs(bCuffStyles)
            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reacts to the hem shape choice. It clears the running adjustments and puts hem
    ''' circumference, gathers, godets and length buttons into a base state. It then applies rules
    ''' for hems 8, 5, 6, 3 and 7 and ends with EnableSleeveCuffs. Any other hem code keeps the base
    ''' state, with cuffs enabled.
    ''' </summary>
    Friend Sub SetSleeveHemShape()
        Try

            Dim bCuffStyles As Boolean

            'set cuff style list as true
            bCuffStyles = True

            'initialize running values to any changes to sleeve controls
            gdBicepArmDrop = 0
            gdCapIncrement = 0

            cmbSleeveHemCir.Enabled = True
            cmbSleeveGathers.Enabled = False
            SleeveGodetBtns(1).Enabled = False
            SleeveGodetBtns(2).Enabled = False
            SleeveGodetBtns(3).Enabled = False

            ' Length options 1 and 2 follow the detachable state, as in SetSleeveUnderarmStyles.
            ' Options 3 and 4 open here, and hem 8 below can close them again.
            If Not udtStyle.SleeveDetachable Then
                SleeveLengthBtns(1).Enabled = True
                SleeveLengthBtns(2).Enabled = True
            Else
                SleeveLengthBtns(1).Enabled = False
                SleeveLengthBtns(2).Enabled = False
            End If
            SleeveLengthBtns(3).Enabled = True
            SleeveLengthBtns(4).Enabled = True

            Select Case udtStyle.SleeveHemShape
                ' Cuffs and placket are closed along with hem circumference.
                Case 8 'tapered cuff
                    ' Hem 8 fixes the sleeve at wrist length with every length button off. The
                    ' stored length is the wrist default in inches, as for the wrist-dart seam.
                    bCuffStyles = False
                    EnableSleevePlacket(False)
                    cmbSleeveHemCir.Enabled = False
                    SleeveLengthBtns(1).Enabled = False
                    SleeveLengthBtns(2).Enabled = False
                    SleeveLengthBtns(3).Enabled = False
                    SleeveLengthBtns(4).Enabled = False
                    udtStyle.SleeveLenOption = 4
                    udtStyleText.SleeveLenOption = "Wrist"
                    SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                    udtSetting.SleeveLength = udtDefault.SleeveWristLen
                    cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString

                ' Hems 5 and 6 turn off cuffs, placket and hem circumference, and they set cuff 0
                ' and placket 0 directly. So these codes are cleared even while gbLoadStyle is
                ' set, when EnableSleeveCuffs alone would keep them.
                Case 5, 6
                    bCuffStyles = False
                    EnableSleevePlacket(False)
                    cmbSleeveHemCir.Enabled = False
                    udtStyle.SleeveCuff = 0
                    udtStyleText.SleeveCuff = "No Cuff"
                    udtStyle.SleevePlacket = 0
                    udtStyleText.SleevePlacket = "No Placket"
                    SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True

                ' Hem circumference is closed for a gathered hem.
                Case 3 'gathered
                    cmbSleeveHemCir.Enabled = False
                    If udtStyle.SleeveStyle = 24 Then cmbSleeveGathers.Enabled = True 'enable gathers for extended long sleeve, Raglans will have to be manually entered

                ' Godet hem: cuffs are turned off and godet buttons 1 to 3 are opened; this is the
                ' only place in this module that enables them.
                Case 7 'godet
                    'disable cuff option
                    bCuffStyles = False
                    'enable Godets
                    SleeveGodetBtns(1).Enabled = True
                    SleeveGodetBtns(2).Enabled = True
                    SleeveGodetBtns(3).Enabled = True


            End Select

            ' The False passed for hems 8, 5, 6 or 7 also resets the cuff and placket outside a
            ' load.
            EnableSleeveCuffs(bCuffStyles)

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the detachable state read from udtStyle.SleeveDetachable, which must already be
    ''' updated; the routine has no Try block. A detachable sleeve gets the hem and seam helpers
    ''' with False and loses length options 1 and 2. Otherwise both helpers get True and those
    ''' options reopen.
    ''' </summary>
    Friend Sub SetSleeveConvertible()

        Select Case udtStyle.SleeveDetachable
            Case True
                ' Both helpers see SleeveDetachable as True, so after their resets they reopen a
                ' subset. The hem goes to Straight with buttons 1, 2 and 4 open, and the seam goes
                ' to Tapered with buttons 1 and 2 open, or only 1 for 'Dolman'.
                EnableSleeveHemShape(False)
                EnableSleeveUnderarmSeam(False)

                SleeveLengthBtns(1).Enabled = False
                SleeveLengthBtns(2).Enabled = False

                ' Outside a load, an option of 1 or 2 moves to 4, 'Wrist', and the wrist default
                ' length is shown rounded; options 3 and 4 are kept.
                If Not gbLoadStyle Then
                    Select Case udtStyle.SleeveLenOption
                        Case 1, 2
                            udtStyle.SleeveLenOption = 4
                            udtStyleText.SleeveLenOption = "Wrist"
                            SleeveLengthBtns(udtStyle.SleeveLenOption).Checked = True
                            udtSetting.SleeveLength = udtDefault.SleeveWristLen
                            cmbSleeveLength.Text = Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits).ToString
                    End Select
                End If
            ' Reopening goes through the helpers, so the seam, style and garment limits still
            ' apply; for example, with seam 5 the hem group stays closed.
            Case Else
                EnableSleeveHemShape(True)
                EnableSleeveUnderarmSeam(True)

                SleeveLengthBtns(1).Enabled = True
                SleeveLengthBtns(2).Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Sets cuff length and width, hem circumference and width, pleat width and placket
    ''' availability from udtStyle.SleeveCuff. Pleat width is closed first and reopened only for
    ''' cuff 18.
    ''' </summary>
    Friend Sub SetSleeveCuffStyles()
        Try
            cmbSleevePleatWidth.Enabled = False

            'enable cuff width and length based on the cuff style
            Select Case udtStyle.SleeveCuff
                ' These cuff codes use both cuff sizes, close the hem boxes and allow a placket.
                ' EnableSleevePlacket(True) keeps the current placket here, because the cuff is
                ' not 0.
                Case 1, 4, 12, 13, 19
                    'set length and width to enabled
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    'set hem control
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False
                    EnableSleevePlacket(True)
                ' Cuff 14 behaves like the group above, but it closes placket button 1 and moves a
                ' placket labelled 'Tailored' to 0, 'No Placket'.
                Case 14
                    'set length and width to enabled
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False
                    EnableSleevePlacket(True)
                    SleevePlacketBtns(1).Enabled = False
                    If udtStyleText.SleevePlacket = "Tailored" Then
                        udtStyle.SleevePlacket = 0
                        udtStyleText.SleevePlacket = "No Placket"
                        SleevePlacketBtns(udtStyle.SleevePlacket).Checked = True
                    End If
                ' Cuff 2 uses both sizes, with the hem boxes closed and no placket.
                Case 2
                    'set length enabled
                    cmbSleeveCuffLength.Enabled = True
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = False
                    cmbSleeveHemWidth.Enabled = False
                    EnableSleevePlacket(False)
                ' Cuff 18 keeps width only, opens hem circumference and pleat width, closes hem
                ' width and clears the placket.
                Case 18
                    'set length to disabled
                    cmbSleeveCuffLength.Enabled = False
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = True
                    cmbSleeveHemWidth.Enabled = False
                    cmbSleevePleatWidth.Enabled = True
                    EnableSleevePlacket(False)
                ' This group keeps width only, opens hem circumference, closes hem width and
                ' clears the placket.
                Case 3, 5, 6, 7, 8, 9, 10, 11, 15, 16, 17
                    'set length to disabled
                    cmbSleeveCuffLength.Enabled = False
                    cmbSleeveCuffWidth.Enabled = True
                    cmbSleeveHemCir.Enabled = True
                    cmbSleeveHemWidth.Enabled = False
                    EnableSleevePlacket(False)
                ' Any code not listed, 0 included, lands here. Code 25 keeps width only, with both
                ' hem boxes closed. The others close both cuff sizes and open hem circumference.
                ' Hem width opens when SeamAll is above zero and otherwise keeps its previous
                ' state; for example, SeamAll 0 does not close it.
                Case Else 'no cuff
                    If udtStyle.SleeveCuff = 25 Then
                        cmbSleeveCuffLength.Enabled = False
                        cmbSleeveCuffWidth.Enabled = True
                        cmbSleeveHemCir.Enabled = False
                        cmbSleeveHemWidth.Enabled = False
                        EnableSleevePlacket(False)
                    Else
                        cmbSleeveCuffLength.Enabled = False
                        cmbSleeveCuffWidth.Enabled = False
                        cmbSleeveHemCir.Enabled = True
                        EnableSleevePlacket(False)
                        If udtSetting.SeamAll > 0 Then
                            cmbSleeveHemWidth.Enabled = True
                        End If
                    End If
            End Select

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies the raglan style. It enables the detachable box, then opens the hem group for
    ''' RaglanStyle 1 or 3 and closes it for 2; in both cases it limits the seams and moves seams 4
    ''' to 6 to Tapered. Other raglan values only enable the detachable box.
    ''' </summary>
    Friend Sub EnableRaglanSleeveStyles()
        Try
            chkDetachableSleeve.Enabled = True 'enable the detachable option for all raglans
            Select Case udtStyle.RaglanStyle
                Case 1, 3
                    EnableSleeveHemShape(True)
                    ' Button 6 stays enabled, yet a seam already at 4, 5 or 6 is moved to 1, so
                    ' after this call the seam code is 1, 2 or 3.
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(6).Enabled = True
                    Select Case udtStyle.SleeveSeam 'reenable tapered if not already selected
                        Case 4, 5, 6
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                ' Raglan 2 follows the same seam rules as 1 and 3, but it starts from a closed hem
                ' group.
                Case 2
                    EnableSleeveHemShape(False)
                    SleeveSeamBtns(4).Enabled = False
                    SleeveSeamBtns(5).Enabled = False
                    SleeveSeamBtns(6).Enabled = True
                    Select Case udtStyle.SleeveSeam 'reenable tapered if not already selected
                        Case 4, 5, 6
                            udtStyle.SleeveSeam = 1
                            udtStyleText.SleeveSeam = "Tapered"
                            SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                    End Select
                    ' After the helper closed the hem group, buttons 1 and 7 reopen. Raglan 2 also
                    ' clears the detachable option in the box, the field and the check mark.
                    SleeveHemShapeBtns(1).Enabled = True
                    SleeveHemShapeBtns(7).Enabled = True
                    chkDetachableSleeve.Enabled = False
                    udtStyle.SleeveDetachable = False
                    chkDetachableSleeve.Checked = False
            End Select

            Exit Sub
        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
