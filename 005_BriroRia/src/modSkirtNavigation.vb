' Decides which skirt and skort options the style form offers, based on the selected lower style
' text, garment type, waistline, hem sweep, yoke and waist fit. Each routine enables or disables
' indexed button arrays and combo boxes. When the current choice is no longer allowed, it rewrites
' the numeric field in udtStyle and the display string in udtStyleText, then checks the
' replacement button, so those three must stay in step. ResetSkirtStyles runs a fixed chain:
' EnableSkirtStyleSettings first sets a base state, and the later per-style calls override it. The
' Set... routines react to one changed option and re-run dependent rules; while gbLoadStyle is
' set, several default assignments are skipped so existing values survive.
Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors

''' <summary>
''' Every member is Friend and works directly on form-level controls and the shared udtStyle,
''' udtStyleText, udtSetting and udtDefault structures, so the order in which these routines run
''' decides which enable state and value win.
''' </summary>
Module modSkirtNavigation
#Region "Skirt Navigation by Style"
    'Construction Note: Add any navigation code for new skirt styles 
    'If not used set to No Options
    Friend Sub ResetSkirtStyles()
        ' The order matters. EnableSkirtStyleSettings disables the style-specific combos and the
        ' gore, tier and flounce buttons. The ...ByStyle calls then set closures, darts,
        ' waistlines and hems. EnableCircleSkirts(False) turns the circle buttons off.
        ' EnableInitialSkirtStyleSettings runs last, so its per-style enables (pleat width,
        ' gathers, gore and tier buttons, circle buttons for Circle and Handkerchief) win over the
        ' blanket disables.
        Try
            EnableSkirtStyleSettings()
            EnableSkirtWaistlinesByStyle()
            EnableSkirtClosuresByStyle()
            EnableHemSweepByStyle()
            EnableSkirtDartsByStyle()
            ' Hem shape is left alone when gbSetHemShape is already set or the garment is a shirt,
            ' and hem treatment when gbSetHemTreatment is set, so those existing hem choices are
            ' not overwritten by the style defaults.
            If Not gbSetHemShape And giGarmentType <> Constants.SHIRT Then EnableHemShapeByStyle()
            If Not gbSetHemTreatment Then EnableHemlineTreatmentByStyle()
            EnableCenterExtensionByStyle()
            EnableSkirtPleatsByStyle()
            EnableCircleSkirts(False)
            EnableInitialSkirtStyleSettings()

        Catch ex As Exception
            ' Any exception stops the rest of the chain, so controls after the failing step keep
            ' their previous state; the method name is passed to GeneralError for the report.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally

        End Try

    End Sub
    Friend Sub EnableInitialSkirtStyleSettings()
        ' Skorts are forced to a fitted waist on every call, regardless of style, and both the
        ' numeric value and its text are updated.
        If giGarmentType = Constants.SKORTS Then
            udtStyle.WaistFit = Constants.FITTED
            udtStyleText.WaistFit = STR_FITTED
        End If
        ' Matching uses the style text, so udtStyleText.LStyle must equal the STR_ constants
        ' exactly. Styles not listed here keep the base state that EnableSkirtStyleSettings left,
        ' with hip depth enabled and the other style combos disabled.
        Select Case udtStyleText.LStyle
            Case STR_TROUSER_PLEATS, STR_BOX_PLEATS
                cmbPleatWidth.Enabled = True
            Case STR_GATHERED
                cmbSkirtGathers.Enabled = True
                cmbHipDepth.Enabled = False
            Case STR_GORED
                GoreBtns(1).Enabled = True
                GoreBtns(2).Enabled = True
            Case STR_EIGHT_PANEL
                cmbHipDepth.Enabled = False
                cmbFlare.Enabled = False
                cmbHipEase.Enabled = False
                cmbFlareDepth.Enabled = False
                cmbSkirtGathers.Enabled = False
                cmbHipDepth.Enabled = False
            Case STR_CIRCLE, STR_HANDKERCHIEF
                ' Enabling circle buttons also resets the circle type to full circle every time
                ' the style is Circle or Handkerchief.
                EnableCircleSkirts(True)
                cmbHipDepth.Enabled = False
                cmbFlare.Enabled = False
                cmbHipEase.Enabled = False
                cmbFlareDepth.Enabled = False
                cmbSkirtGathers.Enabled = False
                cmbHipDepth.Enabled = False
            Case STR_JEANS
                ' Jeans force zero front waist darts and cap pocket depth at 5; for example 6.5
                ' becomes 5 while 4 is left unchanged.
                udtStyle.NumFWaistDarts = 0
                If udtSetting.PktDepth > 5 Then
                    udtSetting.PktDepth = 5
                End If
            Case STR_YOKED
                ' Yoked is the only style here that re-enables the yoke style buttons that
                ' EnableSkirtStyleSettings switched off.
                AllFormSettings.EnableSkirtYokeStyles(True)
            Case STR_KNIFE_PLEATS
                cmbHipDepth.Enabled = False
                cmbNumPleats.Enabled = True
                cmbPleatWidth.Enabled = True
            Case STR_A_LINE
                cmbFlare.Enabled = False
            Case STR_TIERED
                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True
                cmbHipDepth.Enabled = False
                cmbSkirtGathers.Enabled = True
            Case STR_PAPER_BAG, STR_ASYMMETRICAL, STR_SARONG '04.07.24 added Sarong 
                ' For skorts in these styles belt loops are turned off, undoing the enable that
                ' EnableSkirtStyleSettings gives every skort.
                If giGarmentType = Constants.SKORTS Then
                    chkBeltLoops.Enabled = False
                End If
            Case STR_FLOUNCED
                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True
                SkirtFlounceBtns(1).Enabled = True
                SkirtFlounceBtns(2).Enabled = True
                SkirtFlounceBtns(3).Enabled = True
                SkirtFlounceBtns(4).Enabled = True
                SkirtFlounceBtns(5).Enabled = True
                cmbHipDepth.Enabled = False
                If giGarmentType = Constants.SKORTS Then
                    chkBeltLoops.Enabled = False
                End If
            Case STR_CHEVRON
                TierBtns(1).Enabled = True
                TierBtns(2).Enabled = True
                TierBtns(3).Enabled = True
            ' Both skort checks apply to the same garment type, so for skorts these styles lose
            ' both belt loops and the low-waist combo.
            Case STR_PETTICOAT, STR_CRINOLINE, STR_HOOP_SKIRT
                If giGarmentType = Constants.SKORTS Then
                    chkBeltLoops.Enabled = False
                End If

                If giGarmentType = Constants.SKORTS Then
                    cmbLowWaist.Enabled = False
                End If

                cmbHipDepth.Enabled = False
            Case STR_DIRNDL
                cmbSkirtGathers.Enabled = True
                If giGarmentType = Constants.SKORTS Then
                    cmbLowWaist.Enabled = False
                End If

                cmbHipDepth.Enabled = False
            Case STR_SCARF_HEM
                cmbHipDepth.Enabled = False
                cmbFlareDepth.Enabled = False
                cmbFlare.Enabled = False
                If giGarmentType = Constants.SKORTS Then
                    cmbSsMove.Enabled = False
                End If
        End Select
        ' This second Select is independent of the first one. Yoke depth is enabled only for
        ' Yoked, Tiered, Chevron and the gsSTRETCH_YOKE style, and Case Else disables it for every
        ' other style.
        Select Case udtStyleText.LStyle
            Case STR_YOKED, STR_TIERED, STR_CHEVRON, gsSTRETCH_YOKE
                cmbLYokeDepth.Enabled = True
            Case Else
                cmbLYokeDepth.Enabled = False
        End Select
    End Sub


    ''' <summary>
    ''' The four circle buttons follow bEnabled, except that ULength 4 always disables buttons 3 and
    ''' 4. For example, ULength 4 with bEnabled True leaves only buttons 1 and 2 usable.
    ''' </summary>
    Friend Sub EnableCircleSkirts(ByVal bEnabled As Boolean)
        SkirtCircleBtns(1).Enabled = bEnabled
        SkirtCircleBtns(2).Enabled = bEnabled
        SkirtCircleBtns(3).Enabled = bEnabled
        SkirtCircleBtns(4).Enabled = bEnabled

        Select Case udtStyle.ULength
            Case 4
                SkirtCircleBtns(3).Enabled = False
                SkirtCircleBtns(4).Enabled = False
        End Select

        ' The circle type is reset to full circle on every call, including when disabling.
        ' SkirtCircleBtns is indexed by the CircleType value, so the constant doubles as the
        ' button index.
        udtStyle.CircleType = Constants.FULL_CIRCLE
        udtStyleText.CircleType = STR_FULL_CIRCLE
        SkirtCircleBtns(udtStyle.CircleType).Checked = True

    End Sub
    ''' <summary>
    ''' Sets the base state that the per-style routines build on: yoke styles off, pockets reset,
    ''' style-specific combos and the gore, tier and flounce buttons disabled, and hip depth
    ''' enabled.
    ''' </summary>
    Friend Sub EnableSkirtStyleSettings()
        AllFormSettings.EnableSkirtYokeStyles(False)
        Select Case giGarmentType
            Case Constants.SKORTS
                ' A skort keeps its wrap-shape options only while its lower closure is a wrap
                ' closure.
                If udtStyle.LClosure <> Constants.WRAP_CLOSURE Then
                    AllFormSettings.EnableSkirtWrapShape(False)
                End If
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                ' While a style is loading, the existing drop and side-seam move values are kept;
                ' otherwise they are reset to the udtDefault values.
                If Not gbLoadStyle Then
                    ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)

                End If
                cmbSsMove.Enabled = True
                If Not gbLoadStyle Then
                    udtSetting.SSMove = udtDefault.SSMove
                End If
                ' SSMove is held unscaled and multiplied by udtGlobal.dUnits, then rounded, for
                ' display in the combo.
                cmbSsMove.Text = RoundNum(udtSetting.SSMove * udtGlobal.dUnits).ToString
            Case Constants.CAPRIS_SKIRT
                ' For capris skirts the wrap shape stays available only when the numeric LStyle is
                ' 18.
                If udtStyle.LStyle <> 18 Then
                    AllFormSettings.EnableSkirtWrapShape(False)
                End If
        End Select
        ' The lower pocket is reset to none on every call. LPockets is indexed by the pocket
        ' constant, so the constant must also be a valid button index.
        udtStyle.LPocket = Constants.NO_POCKET
        udtStyleText.LPocket = STR_NO_POCKET
        LPockets(udtStyle.LPocket).Checked = True
        ' Blanket disable of style-specific controls. EnableInitialSkirtStyleSettings and the
        ' other ByStyle routines re-enable the ones each style needs.
        GoreBtns(1).Enabled = False
        GoreBtns(2).Enabled = False
        TierBtns(1).Enabled = False
        TierBtns(2).Enabled = False
        TierBtns(3).Enabled = False
        SkirtFlounceBtns(1).Enabled = False
        SkirtFlounceBtns(2).Enabled = False
        SkirtFlounceBtns(3).Enabled = False
        SkirtFlounceBtns(4).Enabled = False
        SkirtFlounceBtns(5).Enabled = False
        cmbLYokeDepth.Enabled = False
        cmbHipDepth.Enabled = True
        cmbNumPleats.Enabled = False
        cmbPleatWidth.Enabled = False
        cmbSkirtGathers.Enabled = False
        cmbKickPleat.Enabled = False
        cmbFlare.Enabled = False
        cmbFlareDepth.Enabled = False
        cmbZipperType.Enabled = False

        ' Skirt length is only editable for capris skirts when ULength is nonzero.
        If giGarmentType = Constants.CAPRIS_SKIRT Then
            If udtStyle.ULength <> 0 Then
                cmbSkirtLength.Enabled = True
            Else
                cmbSkirtLength.Enabled = False
            End If
        End If
        ' Skorts get waistband, low waist and belt loops back here.
        ' EnableInitialSkirtStyleSettings may later turn belt loops or low waist off again for
        ' specific styles.
        If giGarmentType = Constants.SKORTS Then
            cmbButton.Enabled = False
            cmbLowWaist.Enabled = True
            cmbWaistband.Enabled = True
            chkBeltLoops.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each branch first enables or disables the whole lower closure set with EnableLowerClosures,
    ''' then adjusts single buttons. If the current LClosure has just been disabled, it moves to a
    ''' closure that is still allowed and checks that button. Styles not listed leave the closure
    ''' buttons unchanged.
    ''' </summary>
    Friend Sub EnableSkirtClosuresByStyle()
        Select Case udtStyleText.LStyle
            Case STR_CLASSIC, STR_TROUSER_PLEATS, STR_JEANS, STR_YOKED, STR_HIP_HUGGER, STR_A_LINE, STR_INSET_HEM
                EnableLowerClosures(True)
            Case STR_BOX_PLEATS
                EnableLowerClosures(True)
                ' A wrap closure chosen earlier cannot stay with box pleats, so it becomes a back
                ' zipper.
                LClosureBtns(Constants.WRAP_CLOSURE).Enabled = False
                Select Case udtStyle.LClosure
                    Case Constants.WRAP_CLOSURE
                        udtStyle.LClosure = Constants.BACK_ZIPPER
                        udtStyleText.LClosure = STR_BACK_ZIPPER
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select
            Case STR_GATHERED
                EnableLowerClosures(True)
                ' Gathered disables the elastic closure and closure index 16; either current
                ' selection becomes a back zipper.
                LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                LClosureBtns(16).Enabled = False
                Select Case udtStyle.LClosure
                    Case Constants.ELASTIC_CLOSURE, 16
                        udtStyle.LClosure = Constants.BACK_ZIPPER
                        udtStyleText.LClosure = STR_BACK_ZIPPER
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select
            ' Only back and side zippers remain. A back zipper is forced unless a style is
            ' loading, in which case the stored closure is kept.
            Case STR_CIRCLE, STR_KNIFE_PLEATS, STR_HANDKERCHIEF, STR_CHEVRON
                EnableLowerClosures(False)
                LClosureBtns(Constants.BACK_ZIPPER).Enabled = True
                LClosureBtns(Constants.SIDE_ZIPPER).Enabled = True
                If Not gbLoadStyle Then
                    udtStyle.LClosure = Constants.BACK_ZIPPER
                    udtStyleText.LClosure = STR_BACK_ZIPPER
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
            Case STR_PUZZLE
                EnableLowerClosures(False)
                ' Puzzle offers no-closure and side zipper only with an elastic waist. Any other
                ' closure is turned into a side zipper; for example, a back zipper becomes a side
                ' zipper.
                If udtStyle.LWaist = Constants.ELASTIC_WAIST Then
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = True
                End If
                If udtStyle.LWaist = Constants.ELASTIC_WAIST Then
                    LClosureBtns(Constants.SIDE_ZIPPER).Enabled = True
                End If
                If udtStyle.LClosure <> Constants.NO_CLOSURE And udtStyle.LClosure <> Constants.SIDE_ZIPPER Then
                    udtStyle.LClosure = Constants.SIDE_ZIPPER
                    udtStyleText.LClosure = STR_SIDE_ZIPPER
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
            Case STR_PULL_ON
                ' Pull-on follows the same rule as box pleats: wrap is disabled and a current wrap
                ' becomes a back zipper.
                EnableLowerClosures(True)
                LClosureBtns(Constants.WRAP_CLOSURE).Enabled = False
                Select Case udtStyle.LClosure
                    Case Constants.WRAP_CLOSURE
                        udtStyle.LClosure = Constants.BACK_ZIPPER
                        udtStyleText.LClosure = STR_BACK_ZIPPER
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select
            ' All closure buttons are disabled for these styles. The back zipper is set as the
            ' value only when not loading.
            Case STR_TIERED, STR_PAPER_BAG, STR_ASYMMETRICAL, STR_EIGHT_PANEL, STR_SARONG, STR_FLOUNCED, STR_PETTICOAT '01.09.24 added Sarong
                EnableLowerClosures(False)
                If Not gbLoadStyle Then
                    udtStyle.LClosure = Constants.BACK_ZIPPER
                    udtStyleText.LClosure = STR_BACK_ZIPPER
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
            Case STR_SCARF_HEM
                ' Scarf hem excludes the side zipper and moves a current side zipper to the back.
                EnableLowerClosures(True)
                LClosureBtns(Constants.SIDE_ZIPPER).Enabled = False
                Select Case udtStyle.LClosure
                    Case Constants.SIDE_ZIPPER
                        udtStyle.LClosure = Constants.BACK_ZIPPER
                        udtStyleText.LClosure = STR_BACK_ZIPPER
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select
            ' These styles default to no closure, and all closure buttons are disabled.
            Case STR_CRINOLINE, STR_HOOP_SKIRT, gs_DIRNDL
                EnableLowerClosures(False)
                If Not gbLoadStyle Then
                    udtStyle.LClosure = Constants.NO_CLOSURE
                    udtStyleText.LClosure = STR_NO_CLOSURE
                    LClosureBtns(udtStyle.LClosure).Checked = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Sets which waist-dart buttons are usable per style. Some styles disable the dart buttons yet
    ''' keep the length or position combos, so the dart count stays fixed while its shape can still
    ''' be edited.
    ''' </summary>
    Friend Sub EnableSkirtDartsByStyle()
        Select Case udtStyleText.LStyle
            Case STR_CLASSIC, STR_YOKED, STR_INSET_HEM, STR_FLOUNCED, STR_SCARF_HEM
                EnableSkirtFrontWaistDarts(True)
                EnableSkirtBackWaistDarts(True)
            Case STR_TROUSER_PLEATS
                EnableSkirtFrontWaistDarts(True)
                EnableSkirtBackWaistDarts(True)
                ' Trouser pleats keep the darts but disable the kick-pleat entry of the front dart
                ' buttons.
                FWaistDartBtns(Constants.KICK_PLEAT).Enabled = False
            Case STR_BOX_PLEATS
                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True

            Case STR_PUZZLE, STR_GATHERED, STR_CIRCLE, STR_JEANS, STR_KNIFE_PLEATS, STR_PULL_ON, STR_HIP_HUGGER, STR_SLINKY, STR_HANDKERCHIEF, STR_TIERED, STR_PAPER_BAG, STR_SARONG, STR_ASYMMETRICAL, STR_EIGHT_PANEL, STR_CHEVRON, STR_CRINOLINE, STR_PETTICOAT, STR_HOOP_SKIRT, gs_DIRNDL
                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)
            Case STR_GORED
                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
            Case STR_A_LINE
                EnableSkirtFrontWaistDarts(False)
                EnableSkirtBackWaistDarts(False)
                ' A-line fixes two front and two back darts and checks those buttons even though
                ' they are disabled, so only dart lengths remain editable.
                udtStyle.NumFWaistDarts = Constants.TWO_DARTS
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = Constants.TWO_DARTS
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Two passes. The first sets the waist-drop values and combos, and the second sets which
    ''' waistline buttons are usable. Both match on the style text.
    ''' </summary>
    Friend Sub EnableSkirtWaistlinesByStyle()
        Select Case udtStyleText.LStyle
            Case STR_JEANS
                ' Jeans and the "Hip Huggers" text get fixed drops of 1.5 and 3 at all three
                ' points, pushed into the combos through ResetWaistDropCombos.
                udtSetting.SsDrop = 1.5
                udtSetting.CfDrop = 1.5
                udtSetting.CbDrop = 1.5
                ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
            Case "Hip Huggers"
                udtSetting.SsDrop = 3
                udtSetting.CfDrop = 3
                udtSetting.CbDrop = 3
                ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
            Case STR_PUZZLE, STR_GATHERED, STR_CIRCLE, STR_HANDKERCHIEF, STR_KNIFE_PLEATS, STR_PAPER_BAG, STR_ASYMMETRICAL, STR_EIGHT_PANEL, STR_SARONG, STR_CRINOLINE, STR_PETTICOAT, STR_HOOP_SKIRT, gs_DIRNDL
                ' These styles lock the drop and side-seam move combos and show drops of 0. Case
                ' Else only re-enables the combos and keeps their current values.
                cmbSsMove.Enabled = False
                cmbCfDrop.Enabled = False
                cmbCbDrop.Enabled = False
                cmbSsDrop.Enabled = False
                ResetWaistDropCombos(0, 0, 0)
            Case Else
                cmbSsMove.Enabled = True
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
        End Select

        ' Most branches call EnableWaistlines(False) and then enable individual WaistBtns indices,
        ' so the indices listed are the only waistlines allowed for that style. Styles not listed
        ' leave the waistline buttons as they were.
        Select Case udtStyleText.LStyle
            Case STR_CLASSIC, STR_INSET_HEM
                EnableWaistlines(True)
            Case STR_PAPER_BAG, STR_SARONG, STR_ASYMMETRICAL, STR_EIGHT_PANEL, STR_CRINOLINE, STR_PETTICOAT, STR_HOOP_SKIRT, gs_DIRNDL
                EnableWaistlines(False)
            Case STR_TROUSER_PLEATS
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(4).Enabled = True
                WaistBtns(6).Enabled = True
            Case STR_BOX_PLEATS, STR_HIP_HUGGER, STR_SLINKY, STR_CHEVRON
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(6).Enabled = True
            Case STR_GATHERED
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(Constants.ELASTIC_WAIST).Enabled = True
                WaistBtns(6).Enabled = True
            Case STR_A_LINE
                EnableWaistlines(True)
                ' A-line and gored start from all waistlines enabled and remove a few indices
                ' instead.
                WaistBtns(8).Enabled = False
                WaistBtns(Constants.SLACK).Enabled = False
                WaistBtns(9).Enabled = False
                WaistBtns(11).Enabled = False
            Case STR_GORED
                EnableWaistlines(True)
                WaistBtns(Constants.SLACK).Enabled = False
                WaistBtns(9).Enabled = False
                WaistBtns(11).Enabled = False
            Case STR_CIRCLE, STR_JEANS, STR_KNIFE_PLEATS, STR_HANDKERCHIEF
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(6).Enabled = True
            Case STR_YOKED
                EnableWaistlines(True)
                WaistBtns(Constants.SLACK).Enabled = False
                WaistBtns(9).Enabled = False
            Case STR_PULL_ON
                EnableWaistlines(False)
                ' Pull-on forces the elastic waist with the full-elastic text and checks it, while
                ' every waistline button stays disabled.
                udtStyle.LWaist = Constants.ELASTIC_WAIST
                udtStyleText.LWaistline = STR_FULL_ELASTIC
                WaistBtns(udtStyle.LWaist).Checked = True
            Case STR_INSET_PANEL
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(Constants.ELASTIC_WAIST).Enabled = True
                WaistBtns(4).Enabled = True
                WaistBtns(7).Enabled = True
                WaistBtns(6).Enabled = True
            Case STR_TIERED, STR_FLOUNCED
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(2).Enabled = True
                WaistBtns(Constants.ELASTIC_WAIST).Enabled = True
                WaistBtns(6).Enabled = True
            Case STR_PUZZLE
                EnableWaistlines(False)
                WaistBtns(Constants.WAISTBAND).Enabled = True
                WaistBtns(6).Enabled = True
                WaistBtns(Constants.ELASTIC_WAIST).Enabled = True
                WaistBtns(Constants.LOW_ELASTIC_WAIST).Enabled = True
            Case STR_SCARF_HEM
                EnableWaistlines(True)
                WaistBtns(9).Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Applies the options for the chosen yoke type, for skirts and skorts only. For skirts and
    ''' skorts, gathers and pleat combos are cleared first and then re-enabled only for gathered or
    ''' box-pleat yokes. Hem sweep and hem shape stay available only for control and notch-line
    ''' yokes.
    ''' </summary>
    Friend Sub SetSkirtYokeOptions()
        Select Case giGarmentType
            Case Constants.SKIRT
                cmbSkirtGathers.Enabled = False
                cmbNumPleats.Enabled = False
                cmbPleatWidth.Enabled = False
                Select Case udtStyle.LYoke
                    Case Constants.YOKED_CONTROL
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemShape(True)
                    Case Constants.YOKED_NOTCH_LINE
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemShape(True)
                        ' Notch-line yokes disallow hem shape 9. If it is selected, it becomes
                        ' straight; for example, HemShape 9 becomes STRAIGHT and the straight
                        ' button is checked.
                        HemShapeBtns(9).Enabled = False
                        If udtStyle.HemShape = 9 Then
                            udtStyle.HemShape = Constants.STRAIGHT
                            udtStyleText.HemShape = STR_STRAIGHT
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                        End If
                    Case Constants.YOKED_GATHERED
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                        cmbSkirtGathers.Enabled = True
                    Case Constants.YOKED_BOX_PLEATS
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                        cmbNumPleats.Enabled = True
                        cmbPleatWidth.Enabled = True
                    Case Constants.YOKED_TROUSER_PLEATS, Constants.YOKED_RUCHED, Constants.YOKED_SLACK
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                End Select
            Case Constants.SKORTS
                cmbSkirtGathers.Enabled = False
                cmbNumPleats.Enabled = False
                cmbPleatWidth.Enabled = False
                Select Case udtStyle.LYoke
                    Case Constants.YOKED_CONTROL
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemShape(True)
                        ' Skort branches also manage closures and the CF/CB extension combos. The
                        ' pleated, ruched and slack yokes lock closures to a back zipper and
                        ' disable the extensions.
                        EnableLowerClosures(True)
                        cmbCfExtension.Enabled = True
                        cmbCbExtension.Enabled = True
                    Case Constants.YOKED_GATHERED
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                        EnableLowerClosures(True)
                        cmbSkirtGathers.Enabled = True
                        cmbCfExtension.Enabled = True
                        cmbCbExtension.Enabled = True
                    Case Constants.YOKED_NOTCH_LINE
                        AllFormSettings.EnableHemlineSweep(True)
                        AllFormSettings.EnableHemTreatment(True)
                        AllFormSettings.EnableHemShape(True)
                        EnableLowerClosures(True)
                        HemShapeBtns(9).Enabled = False
                        If udtStyle.HemShape = 9 Then
                            udtStyle.HemShape = Constants.STRAIGHT
                            udtStyleText.HemShape = STR_STRAIGHT
                            HemShapeBtns(udtStyle.HemShape).Checked = True
                        End If
                    Case Constants.YOKED_BOX_PLEATS
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                        EnableLowerClosures(False)
                        ' This closure reset is not guarded by gbLoadStyle, so a loaded skort with
                        ' a box-pleat yoke always ends with a back zipper.
                        udtStyle.LClosure = Constants.BACK_ZIPPER ' 2/21/18
                        udtStyleText.LClosure = STR_BACK_ZIPPER   ' 2/21/18
                        LClosureBtns(udtStyle.LClosure).Checked = True
                        cmbCfExtension.Enabled = False
                        cmbCbExtension.Enabled = False
                        cmbNumPleats.Enabled = True
                        cmbPleatWidth.Enabled = True
                    Case Constants.YOKED_TROUSER_PLEATS, Constants.YOKED_RUCHED, Constants.YOKED_SLACK
                        AllFormSettings.EnableHemlineSweep(False)
                        AllFormSettings.EnableHemShape(False)
                        EnableLowerClosures(False)
                        udtStyle.LClosure = Constants.BACK_ZIPPER
                        udtStyleText.LClosure = STR_BACK_ZIPPER
                        LClosureBtns(udtStyle.LClosure).Checked = True
                        cmbCfExtension.Enabled = False
                        cmbCbExtension.Enabled = False
                End Select
        End Select
        ' Runs after every yoke branch and for every garment type, including those not matched
        ' above, so hem treatment is re-evaluated from the style each time the yoke changes.
        EnableHemlineTreatmentByStyle() '02/01/13 fix
    End Sub
    ''' <summary>
    ''' Only skorts are handled: one gore sets one front and one back dart, and two gores set two of
    ''' each. Other gore counts and other garment types are left unchanged. SetSkirtHemSweepOptions
    ''' applies the same mapping for gored skirts.
    ''' </summary>
    Friend Sub SetSkirtGores()

        Select Case giGarmentType
            Case Constants.SKORTS
                Select Case udtStyle.NumGores
                    Case Constants.ONE_GORE
                        udtStyle.NumFWaistDarts = Constants.ONE_DART
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                        udtStyle.NumBWaistDarts = Constants.ONE_DART
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    Case Constants.TWO_GORES
                        udtStyle.NumFWaistDarts = Constants.TWO_DARTS
                        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                        udtStyle.NumBWaistDarts = Constants.TWO_DARTS
                        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                End Select
        End Select
    End Sub

    Friend Sub SetSkirtHemSweepOptions()
        Dim sWaist As String
        Try
            ' Wrap-shape options follow the upper closure (UClosure) here, not the lower one.
            If udtStyle.UClosure = Constants.WRAP_CLOSURE Then
                AllFormSettings.EnableSkirtWrapShape(True)
            Else
                AllFormSettings.EnableSkirtWrapShape(False)
            End If
            ' Pleat options are re-applied first, so the hem sweep branches below can override
            ' them.
            EnableSkirtPleatsByStyle()
            Select Case udtStyle.HemlineSweep
                ' Hem sweep STRAIGHT_LINE or 3 turns flare off and re-enables darts for the fitted
                ' styles. Sweep 2 does the opposite. Any other sweep value only updates the wrap
                ' shape and pleats.
                Case Constants.STRAIGHT_LINE, 3
                    If Not gbSetHemShape And giGarmentType <> Constants.SHIRT Then
                        EnableHemShapeByStyle()
                    End If
                    Select Case udtStyleText.LStyle
                        Case STR_CLASSIC, STR_TROUSER_PLEATS, STR_INSET_PANEL
                            ' Within Classic, Trouser Pleats and Inset Panel, trouser pleats are
                            ' the only style that loses the elastic and slack waistlines.
                            If udtStyleText.LStyle = STR_TROUSER_PLEATS Then
                                WaistBtns(Constants.ELASTIC_WAIST).Enabled = False
                                WaistBtns(Constants.SLACK).Enabled = False
                            Else
                                WaistBtns(Constants.ELASTIC_WAIST).Enabled = True
                                WaistBtns(Constants.SLACK).Enabled = True
                            End If
                            Select Case udtStyle.LWaist
                                ' The front and back dart sets differ: waist 4 enables only front
                                ' darts and waist 7 enables only back darts, while the shared
                                ' indices enable both.
                                Case Constants.WAISTBAND, 2, 4, Constants.SLACK, 6, 8, 11
                                    EnableSkirtFrontWaistDarts(True)
                            End Select
                            Select Case udtStyle.LWaist
                                Case Constants.WAISTBAND, 2, Constants.SLACK, 6, 7, 8, 11
                                    EnableSkirtBackWaistDarts(True)
                            End Select
                    End Select
                    cmbFlare.Enabled = False
                    cmbFlareDepth.Enabled = False
                Case 2
                    ' Hem sweep 2 removes hem shape and darts, except for yoked styles. It also
                    ' forces the straight wrap shape, because wrap shape 6 is disabled.
                    AllFormSettings.EnableHemShape(False)
                    If udtStyleText.LStyle <> STR_YOKED Then
                        EnableSkirtFrontWaistDarts(False)
                        EnableSkirtBackWaistDarts(False)
                    End If
                    WrapShapeBtns(6).Enabled = False
                    udtStyle.SkirtWrapShape = Constants.STRAIGHT_WRAP_SHAPE
                    udtStyleText.SkirtWrapShape = gsSTRAIGHT_WRAP_ShAPE
                    WrapShapeBtns(1).Checked = True
                    WaistBtns(Constants.SLACK).Enabled = False
                    ' Box pleats keep dart-length combos. All other styles lose both dart length
                    ' and dart position.
                    If udtStyleText.LStyle = STR_BOX_PLEATS Then
                        cmbFLDartLength.Enabled = True
                        cmbBLDartLength.Enabled = True
                    Else
                        cmbFLDartLength.Enabled = False
                        cmbBLDartLength.Enabled = False
                        cmbFDartPosition.Enabled = False
                        cmbBDartPosition.Enabled = False
                    End If
                    sWaist = udtStyleText.LStyle
                    Select Case sWaist
                        Case STR_GORED
                            cmbFlareDepth.Enabled = True
                            ' Flare depth is capped at the finished skirt length minus 3. For
                            ' example, length 20 with flare depth 18 becomes 17, and the combo
                            ' shows CInt(17 * dUnits).
                            If udtSetting.FlareDepth > (udtSetting.SkirtFinLength - 3) Then
                                udtSetting.FlareDepth = udtSetting.SkirtFinLength - 3
                                cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
                            End If
                            ' Gored skirts tie the dart count to the gore count here, after the
                            ' dart-position combos were disabled above; those combos are
                            ' re-enabled right after.
                            Select Case udtStyle.NumGores
                                Case Constants.ONE_GORE
                                    udtStyle.NumFWaistDarts = Constants.ONE_DART
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                                    udtStyle.NumBWaistDarts = Constants.ONE_DART
                                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                                Case Constants.TWO_GORES
                                    udtStyle.NumFWaistDarts = Constants.TWO_DARTS
                                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                                    udtStyle.NumBWaistDarts = Constants.TWO_DARTS
                                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                            End Select
                            cmbFDartPosition.Enabled = True 'Version 4.0.0.58
                            cmbBDartPosition.Enabled = True 'Version 4.0.0.58
                        Case STR_YOKED
                            ' A yoked style allows flare depth only when its yoke text matches the
                            ' gored style string.
                            If udtStyleText.LYoke = STR_GORED Then
                                cmbFlareDepth.Enabled = True
                            Else
                                cmbFlareDepth.Enabled = False
                            End If
                        Case Else
                            cmbFlareDepth.Enabled = True
                    End Select
                    cmbFlare.Enabled = True
            End Select

        Catch ex As Exception
            ' A failure skips the remaining steps, including the final flare enable, and is
            ' reported through GeneralError.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Limits which lower closures go with the chosen waist fit. A current elastic or no-closure
    ''' choice is written back as NO_CLOSURE whenever those buttons are disabled.
    ''' </summary>
    Friend Sub SetSkirtWaistFitOptions()

        Select Case udtStyle.WaistFit
            ' Waist fit values 1 and 2 remove both the elastic closure and the no-closure button,
            ' whatever the waistline.
            Case 1, 2
                LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                Select Case udtStyle.LClosure
                    Case Constants.NO_CLOSURE, Constants.ELASTIC_CLOSURE
                        udtStyle.LClosure = Constants.NO_CLOSURE
                        udtStyleText.LClosure = STR_NO_CLOSURE
                        LClosureBtns(udtStyle.LClosure).Checked = True
                End Select

            Case Else

                Select Case udtStyle.LWaist
                    Case Constants.ELASTIC_WAIST
                        ' With an elastic waist, the elastic closure is offered only for Gathered,
                        ' Classic, Gored and Ruched. No-closure is always offered.
                        Select Case udtStyleText.LStyle
                            Case STR_GATHERED
                                LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = True
                            Case STR_CLASSIC, STR_GORED, STR_RUCHED
                                LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = True
                            Case Else
                                LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                        End Select
                        LClosureBtns(Constants.NO_CLOSURE).Enabled = True
                    Case Else
                        LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                        LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                        Select Case udtStyle.LClosure
                            Case Constants.NO_CLOSURE, Constants.ELASTIC_CLOSURE
                                udtStyle.LClosure = Constants.NO_CLOSURE
                                udtStyleText.LClosure = STR_NO_CLOSURE
                                LClosureBtns(udtStyle.LClosure).Checked = True
                        End Select
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Re-applies the rules after a waistline change. It enables the drop combos and sets the
    ''' availability of hem sweep 2 and closures by style, then derives waist fit. Next it applies
    ''' per-waistline closure, dart, drop and hem sweep rules. Finally it re-runs the style closure
    ''' rules and copies the checked button's caption into the closure text.
    ''' </summary>
    Friend Sub SetSkirtWaistlineOptions()
        Dim sWaist As String
        Try
            cmbCfDrop.Enabled = True
            cmbCbDrop.Enabled = True
            cmbSsDrop.Enabled = True

            Select Case udtStyleText.LStyle
                ' These styles never allow hem sweep 2; every other style gets it back.
                Case STR_TIERED, STR_JEANS, STR_YOKED, STR_CIRCLE, STR_KNIFE_PLEATS, STR_TROUSER_PLEATS, STR_INSET_PANEL, STR_SLINKY, STR_HIP_HUGGER, STR_CHEVRON, STR_PUZZLE
                    HemSweepBtns(2).Enabled = False
                Case Else
                    HemSweepBtns(2).Enabled = True
            End Select

            Select Case udtStyleText.LStyle
                ' This Case is empty, so these styles leave closure buttons as the earlier style
                ' routines set them.
                Case STR_TIERED, STR_HANDKERCHIEF, STR_KNIFE_PLEATS, STR_SLINKY, STR_FLOUNCED, STR_SARONG, STR_PAPER_BAG, STR_ASYMMETRICAL, STR_EIGHT_PANEL, gSWIRL, STR_CHEVRON, STR_SIDE_BUTTON, STR_CIRCLE
                Case STR_PUZZLE
                    If udtStyle.LWaist = Constants.ELASTIC_WAIST Then
                        LClosureBtns(Constants.NO_CLOSURE).Enabled = True
                        LClosureBtns(Constants.SIDE_ZIPPER).Enabled = True
                    Else
                        LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                        LClosureBtns(Constants.SIDE_ZIPPER).Enabled = False
                    End If
                Case Else
                    EnableLowerClosures(True)
            End Select
            ' WaistFit is overwritten on every call from the waistline alone: elastic waists give
            ' 3, and all others give FITTED.
            Select Case udtStyle.LWaist
                Case Constants.ELASTIC_WAIST, Constants.LOW_ELASTIC_WAIST 'Version 8.0.0.24 6/15/2024
                    udtStyle.WaistFit = 3
                Case Else
                    udtStyle.WaistFit = Constants.FITTED
            End Select

            Select Case udtStyle.LWaist
                ' Waistband and waist 6 allow closure 16 but not no-closure or elastic. For
                ' example, an elastic closure on a Classic skirt becomes NO_CLOSURE here and then
                ' a back zipper in the Case Else below; Puzzle is set to a side zipper instead.
                Case Constants.WAISTBAND, 6 'Version 8.0.0.24 6/15/2024
                    LClosureBtns(16).Enabled = True
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                    LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                    Select Case udtStyle.LClosure
                        Case Constants.NO_CLOSURE, Constants.ELASTIC_CLOSURE
                            udtStyle.LClosure = Constants.NO_CLOSURE
                            udtStyleText.LClosure = STR_NO_CLOSURE
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select

                    Select Case udtStyleText.LStyle
                        Case STR_CLASSIC, STR_TROUSER_PLEATS, STR_A_LINE, STR_INSET_PANEL
                            ' Darts are re-enabled only when hem sweep is not 2, matching
                            ' SetSkirtHemSweepOptions, which disables darts for sweep 2.
                            If udtStyle.HemlineSweep <> 2 Then
                                EnableSkirtFrontWaistDarts(True)
                                EnableSkirtBackWaistDarts(True)
                            End If
                    End Select

                    Select Case udtStyleText.LStyle
                        Case STR_PUZZLE
                            udtStyle.LClosure = Constants.SIDE_ZIPPER
                            udtStyleText.LClosure = STR_SIDE_ZIPPER
                            LClosureBtns(udtStyle.LClosure).Checked = True

                        Case Else
                            If udtStyle.LClosure = Constants.NO_CLOSURE Then
                                udtStyle.LClosure = Constants.BACK_ZIPPER
                                udtStyleText.LClosure = STR_BACK_ZIPPER
                                LClosureBtns(udtStyle.LClosure).Checked = True
                            End If
                    End Select

                Case 2
                    ' Waist 2 disables closures 9, 10, elastic and none. Any of them becomes
                    ' NO_CLOSURE and then a back zipper a few lines below.
                    LClosureBtns(9).Enabled = False
                    LClosureBtns(10).Enabled = False
                    LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                    Select Case udtStyle.LClosure
                        Case Constants.NO_CLOSURE, 9, 10, Constants.ELASTIC_CLOSURE
                            udtStyle.LClosure = Constants.NO_CLOSURE
                            udtStyleText.LClosure = STR_NO_CLOSURE
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select

                    sWaist = udtStyleText.LStyle
                    Select Case sWaist
                        Case STR_CLASSIC, STR_A_LINE, STR_INSET_PANEL
                            If udtStyle.HemlineSweep <> 2 Then
                                EnableSkirtFrontWaistDarts(True)
                                EnableSkirtBackWaistDarts(True)
                            End If
                    End Select

                    If udtStyle.LClosure = Constants.NO_CLOSURE Then
                        udtStyle.LClosure = Constants.BACK_ZIPPER
                        udtStyleText.LClosure = STR_BACK_ZIPPER
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If

                Case Constants.ELASTIC_WAIST, Constants.LOW_ELASTIC_WAIST 'Version 8.0.0.24 6/15/2024
                    ' With an elastic waist and a sweep other than 2, CF and CB drops are locked
                    ' to the side-seam drop; for example, SsDrop 2 gives CfDrop and CbDrop of 2.
                    If udtStyle.HemlineSweep <> 2 Then
                        cmbCfDrop.Enabled = False
                        cmbCbDrop.Enabled = False
                        udtSetting.CfDrop = udtSetting.SsDrop
                        udtSetting.CbDrop = udtSetting.SsDrop
                        Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                    End If
                    EnableSkirtFrontWaistDarts(False)
                    EnableSkirtBackWaistDarts(False)
                    ' Elastic waists clear both box pleats in the controls and in udtStyle,
                    ' disable all darts and closures, and leave no closure selected.
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    EnableLowerClosures(False)
                    udtStyle.LClosure = Constants.NO_CLOSURE
                    udtStyleText.LClosure = STR_NO_CLOSURE
                    LClosureBtns(udtStyle.LClosure).Checked = True
                Case 7
                    ' Waist 7 disallows wrap and none. Either becomes NO_CLOSURE here and then a
                    ' back zipper in the final closure step below. Back darts stay available
                    ' unless the sweep is 2 or the style is Gored.
                    LClosureBtns(Constants.WRAP_CLOSURE).Enabled = False
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False

                    Select Case udtStyle.LClosure
                        Case Constants.NO_CLOSURE, Constants.WRAP_CLOSURE
                            udtStyle.LClosure = Constants.NO_CLOSURE
                            udtStyleText.LClosure = STR_NO_CLOSURE
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select
                    EnableSkirtFrontWaistDarts(False)
                    If udtStyle.HemlineSweep <> 2 And udtStyleText.LStyle <> STR_GORED Then
                        EnableSkirtBackWaistDarts(True)
                    End If
                Case 4
                    ' Waist 4 moves a back zipper to the front zipper and allows front darts only.
                    ' The literal text set here is replaced later by the button caption.
                    If udtStyle.LClosure = Constants.BACK_ZIPPER Then
                        udtStyle.LClosure = Constants.FRONT_ZIPPER
                        udtStyleText.LClosure = "Front Zipper"
                        LClosureBtns(udtStyle.LClosure).Checked = True
                    End If
                    If udtStyle.HemlineSweep <> 2 And udtStyleText.LStyle <> STR_GORED Then
                        EnableSkirtFrontWaistDarts(True)
                    End If
                    EnableSkirtBackWaistDarts(False)
                Case Constants.SLACK
                    ' Slack fixes one dart front and back with the buttons disabled but the
                    ' lengths editable. It also removes hem sweep 2, resetting it to straight.
                    LClosureBtns(Constants.WRAP_CLOSURE).Enabled = False
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                    Select Case udtStyle.LClosure
                        Case Constants.NO_CLOSURE, Constants.WRAP_CLOSURE
                            udtStyle.LClosure = Constants.BACK_ZIPPER
                            udtStyleText.LClosure = STR_BACK_ZIPPER
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select
                    EnableSkirtFrontWaistDarts(False)
                    EnableSkirtBackWaistDarts(False)
                    udtStyle.NumFWaistDarts = Constants.ONE_DART
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    udtStyle.NumBWaistDarts = Constants.ONE_DART
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    HemSweepBtns(2).Enabled = False
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = Constants.STRAIGHT_LINE
                        udtStyleText.HemlineSweep = STR_STRAIGHT
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
                Case 9
                    LClosureBtns(Constants.WRAP_CLOSURE).Enabled = False
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                    Select Case udtStyle.LClosure
                        Case Constants.NO_CLOSURE, Constants.WRAP_CLOSURE
                            udtStyle.LClosure = Constants.BACK_ZIPPER
                            udtStyleText.LClosure = STR_BACK_ZIPPER
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select
                    udtStyle.NumFWaistDarts = Constants.ONE_DART
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    udtStyle.NumBWaistDarts = Constants.ONE_DART
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True

                    ' For Classic and Inset Panel the dart buttons are disabled only when the
                    ' sweep is not 2. Because this check runs before the sweep reset below, a
                    ' sweep of 2 leaves the dart buttons untouched on this pass.
                    Select Case udtStyleText.LStyle
                        Case STR_CLASSIC, STR_INSET_PANEL
                            If udtStyle.HemlineSweep <> 2 Then
                                EnableSkirtFrontWaistDarts(False)
                                EnableSkirtBackWaistDarts(False)
                                cmbFLDartLength.Enabled = True
                                cmbBLDartLength.Enabled = True
                            End If
                    End Select

                    HemSweepBtns(2).Enabled = False
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = Constants.STRAIGHT_LINE
                        udtStyleText.HemlineSweep = STR_STRAIGHT
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
                Case 11
                    ' Waist 11 disallows closures none, 1 and wrap, which all become a back
                    ' zipper. Darts are enabled except for A-line.
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                    LClosureBtns(1).Enabled = False
                    LClosureBtns(Constants.WRAP_CLOSURE).Enabled = False
                    Select Case udtStyle.LClosure
                        Case Constants.NO_CLOSURE, 1, Constants.WRAP_CLOSURE
                            udtStyle.LClosure = Constants.BACK_ZIPPER
                            udtStyleText.LClosure = STR_BACK_ZIPPER
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select
                    If udtStyleText.LStyle <> STR_A_LINE Then
                        EnableSkirtFrontWaistDarts(True) ' 2/6/18
                        EnableSkirtBackWaistDarts(True) ' 2/6/18
                    End If
                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    ' Only the CF drop stays editable; CB and side-seam drops copy it. For
                    ' example, CfDrop 1.25 sets all three to 1.25.
                    cmbCfDrop.Enabled = True 'Version 4.0.1.11
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    udtSetting.CbDrop = udtSetting.CfDrop 'Version 4.0.1.11
                    udtSetting.SsDrop = udtSetting.CfDrop
                    Call ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
                    HemSweepBtns(2).Enabled = False
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = Constants.STRAIGHT_LINE
                        udtStyleText.HemlineSweep = STR_STRAIGHT
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
                Case 12
                    ' Waist 12 clears both box pleats and disables the elastic closure and closure
                    ' 16. Either current value becomes NO_CLOSURE before the buttons are disabled.
                    chkCfBoxPleat.Enabled = False
                    chkCfBoxPleat.Checked = False
                    udtStyle.CFBoxPleat = False
                    chkCbBoxPleat.Enabled = False
                    chkCbBoxPleat.Checked = False
                    udtStyle.CbBoxPleat = False
                    Select Case udtStyle.LClosure
                        Case Constants.ELASTIC_CLOSURE, 16
                            udtStyle.LClosure = Constants.NO_CLOSURE
                            udtStyleText.LClosure = STR_NO_CLOSURE
                            LClosureBtns(udtStyle.LClosure).Checked = True
                    End Select
                    LClosureBtns(Constants.ELASTIC_CLOSURE).Enabled = False
                    LClosureBtns(16).Enabled = False
            End Select

            ' Final closure pass. Elastic waists keep every closure disabled. Otherwise the style
            ' closure rules are re-applied, which may reset the closure for some styles when not
            ' loading. No-closure is then disabled and a NO_CLOSURE value becomes a back zipper.
            Select Case udtStyle.LWaist
                Case Constants.ELASTIC_WAIST, Constants.LOW_ELASTIC_WAIST 'Version 8.0.0.24 6/15/2024
                    EnableLowerClosures(False)
                Case Else
                    EnableSkirtClosuresByStyle()
                    LClosureBtns(Constants.NO_CLOSURE).Enabled = False
                    Select Case udtStyle.LClosure 'Version 4.0.0.36 
                        Case Constants.NO_CLOSURE
                            udtStyle.LClosure = Constants.BACK_ZIPPER
                    End Select
            End Select
            ' The closure text is taken from the checked button's caption, not from an STR_
            ' constant, so it always matches the form and overwrites any literal text set above.
            LClosureBtns(udtStyle.LClosure).Checked = True
            udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

        Catch ex As Exception
            ' An exception skips the final closure sync, so udtStyleText.LClosure may not match
            ' udtStyle.LClosure after an error; it is reported through GeneralError.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally

        End Try
    End Sub

#End Region

End Module
