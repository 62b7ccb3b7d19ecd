Option Strict Off
Option Explicit On
Imports CADEngineCameo
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraPrinting.BarCode
''' <summary>
''' Style-driven resets for this pattern page: each routine below sets control Enabled state and
''' default style values from udtStyleText.UStyle, and some also from LStyle.
''' </summary>
Module modPMB08Navigation

    ''' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    ''' Function: ResetPMB08Styles
    ''' Purpose: Reset the style settings and the controls for the selected garment style.
    ''' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    Friend Sub ResetPMB08Styles()
        Try
            ' Set to the same value for every style, before any of the style branches below run.
            giGarmentType = 20
            udtStyle.ULength = 0 'Length dropdown is disabled unless the user selects midi or maxi blouse length
            udtStyle.WaistFit = 1
            udtStyle.FDarts = 1
            ' After this copy LStyle equals UStyle. So during this reset, the LStyle checks
            ' further down see names such as "Anarkali" or "Lehenga Skirt", never "Classic",
            ' "Gored", "Circle" and so on, and they take their default branches.
            udtStyleText.LStyle = udtStyleText.UStyle
            ' Both controls are turned off here for every style. InitialPMB08SettingsByStyle turns
            ' chkSfBoxPleat back on for Kurti, and the Select below turns the list back on for
            ' Anarkali and Lehenga Skirt, so these lines must stay before those calls.
            lstSkirtStyles.Enabled = False 'This old list box is disabled from this reset routine
            chkSfBoxPleat.Enabled = False
            ' The resets run first, then the per-style initial settings, then the Enable routines.
            ' A later routine can override an earlier one on the same control, e.g. the hem sweep
            ' routine turns off cmbHipDepth for most styles.
            ResetPMB08Options()
            ResetPMB08Settings()
            ResetCollectionsControls()
            InitialPMB08SettingsByStyle()
            'Enable/disable user interface functions
            EnablePMB08ArmShapeByStyle()
            ' Arm shape ran just above and may set ArmholeType to 1. The dart routines read
            ' ArmholeType (7, 10, 11), so they must run after it.
            EnablePMB08WaistFitByStyle()
            EnablePMB08HemTreatmentsByStyle()
            ' When a gbSet flag is True its routine is skipped, and the current dart, neckline or
            ' closure values and controls are left as they are.
            If Not gbSetFrontDarts Then EnablePMB08FrontDartsByStyle()
            If Not gbSetBackDarts Then EnablePMB08BackDartsByStyle()
            If Not gbSetFrontNeck Then EnablePMB08FrontNecklinesByStyle()
            If Not gbSetBackNeck Then EnablePMB08BackNecklinesByStyle()
            If Not gbSetFrontClosure Then EnablePMB08FrontClosuresByStyle()
            If Not gbSetBackClosure Then EnablePMB08BackClosuresByStyle()
            EnablePMB08HemSweepByStyle()
            EnablePMB08PantStyleSettings()
            'Collections Module
            EnableSariWaistStyles()
            ' Called here as well as inside the dart routines, so the dart buttons refresh even
            ' when those routines were skipped.
            SetCollectionsFrontDarts()
            SetCollectionsBackDarts()
            Select Case udtStyleText.UStyle
                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    EnableCollectionsLengthOptions(False)
                Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic", "Kurti"
                    EnableCollectionsLengthOptions(True)
                Case "Anarkali", "Lehenga Skirt"
                    EnableCollectionsLengthOptions(True)
                    lstSkirtStyles.Enabled = True
                Case Else
                    ' Differs from the pants case only by also setting the shoulder length combo.
                    SetCollectionsComboShoulderLength()
                    EnableCollectionsLengthOptions(False)
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    ''' Function: InitialPMB08SettingsByStyle
    ''' %%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%%
    Friend Sub InitialPMB08SettingsByStyle()
        Try
            ' Runs for every style, including Case Else, which exits right after the Select.
            udtSetting.UFDartLength = udtDefault.UFDartLength
            ' Off by default; only the Anarkali (Classic or Gored lower style) and Kurti blocks
            ' turn it back on.
            cmbHipDepth.Enabled = False
            Select Case udtStyleText.UStyle
                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants"
                    GoTo PantsSettings
                Case "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    GoTo PantsSettings
                Case "Sari Blouse Sundress"
                    GoTo SundressSettings
                Case "Lehenga Skirt"
                    GoTo SkirtSettings
                Case "Anarkali"
                    GoTo AnarkaliSettings
                Case "Kaftan 1", "Kaftan 2", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                    GoTo BlouseSettings
                Case "Kurti"
                    GoTo KurtiSettings
                Case Else
                    'Standard init settings for all other garments
                    Exit Sub
            End Select
' Each labelled block must end with Exit Sub. Without it, execution falls into the next label's
' settings for the same style.
PantsSettings:
            'combination of settings that only works for pants styles
            'these settings need to be disabled for pants styles
            'Allow proper sizing if these controls are modified by user
            cmbChestEase.Enabled = False
            cmbFacings.Enabled = False
            cmbRaiseWaist.Enabled = False
            cmbSideArmPoint.Enabled = False
            cmbSideWaistPoint.Enabled = False
            cmbSideHipPoint.Enabled = False
            Exit Sub
SundressSettings:
            cmbStrapWidth.Enabled = True 'Initial Settings value, shows the strap width combo only when user hits Next button
            Exit Sub
SkirtSettings:
            ' CInt throws on empty or non-numeric text; the Catch then reports it and the
            ' remaining lines are skipped. Dividing by dUnits undoes the display scaling applied
            ' with "* dUnits" when shoulder length is shown, e.g. text "40" with dUnits 2 stores
            ' 20.
            udtSetting.FinLength = CInt(cmbSkirtLength.Text) / udtGlobal.dUnits
            udtSetting.SkirtFinLength = CInt(cmbSkirtLength.Text) / udtGlobal.dUnits
            Exit Sub
AnarkaliSettings:
            udtSetting.FinLength = CInt(cmbSkirtLength.Text) / udtGlobal.dUnits
            udtSetting.SkirtFinLength = CInt(cmbSkirtLength.Text) / udtGlobal.dUnits
            ' Called from ResetPMB08Styles, LStyle is "Anarkali" here, so hip depth stays disabled
            ' there.
            Select Case udtStyleText.LStyle
                Case "Classic", "Gored"
                    'only these front skirts need hip depth
                Case Else
                    Exit Sub
            End Select
            cmbHipDepth.Enabled = True
            Exit Sub
BlouseSettings:
            ' Rounds twice with banker's rounding. For example, text "41", dUnits 2 and Cb 8.6
            ' give CInt(20.5) = 20, minus CInt(8.6) = 9, so 11.
            udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb) 'Adjust the Final Length for the chest
            Exit Sub
' As the last block it needs no Exit Sub. Any label added after it would also run for Kurti.
KurtiSettings:
            chkSfBoxPleat.Enabled = True
            cmbWaistEase.Enabled = True
            cmbHipEase.Enabled = True
            cmbHipDepth.Enabled = True
            cmbHemWidth.Enabled = True
            cmbSideArmPoint.Enabled = True
            cmbSideWaistPoint.Enabled = True
            cmbSideHipPoint.Enabled = True
            udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb) 'Adjust the Final Length for the chest
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08ArmShapeByStyle()
        Try

            ' All four start enabled on every call; the Select only turns some off.
            cmbShoulderLength.Enabled = True 'Arm Circle and Shoulder Length
            cmbShoulderHeight.Enabled = True 'Drop Shoulder Height
            cmbShoulderPoint.Enabled = True 'Shoulder point adjustment
            cmbArmhole.Enabled = True 'Arm circle
            'Modify some garment styles
            Select Case udtStyleText.UStyle
                Case "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", "Kameez Tunic"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False 'Arm Circle and Shoulder Length
                    cmbShoulderHeight.Enabled = False 'Drop Shoulder Height
                    cmbShoulderPoint.Enabled = False

                Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    AllFormSettings.EnableArmShape(False)
                    cmbShoulderLength.Enabled = False
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderPoint.Enabled = False
                    cmbArmhole.Enabled = False

                Case Else
                    AllFormSettings.EnableArmShape(True)
                    ' A style being loaded keeps its stored shoulder length. The defaults apply
                    ' only when gbResetShoulderLength is set.
                    If (Not gbLoadStyle) And gbResetShoulderLength Then
                        'Use the default shoulder length and drop shoulder height for the arm shape stuff
                        udtStyle.ArmholeType = 1
                        udtSetting.ShoulderLength = udtDefault.ShoulderLength
                        ' Shown value is the stored length times dUnits, then rounded.
                        cmbShoulderLength.Text = RoundNum(udtSetting.ShoulderLength * udtGlobal.dUnits).ToString 'Shoulder length
                    End If
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08WaistFitByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Kaftan 1", "Kaftan 2", "Kameez Tunic"
                    EnableCollectionsWaistFit(False, 2)
                Case "Lehenga Skirt"
                    'Gathered and Circle should be set to CLOSE
                    Select Case udtStyleText.LStyle
                        Case "Gathered", "Circle"
                            EnableCollectionsWaistFit(False, 2)
                        Case Else
                            EnableCollectionsWaistFit(False, 1)
                    End Select
                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    EnableCollectionsWaistFit(False, 2)
                Case Else
                    ' Only this branch leaves the control enabled. It uses udtStyle.WaistFit,
                    ' which ResetPMB08Styles sets to 1 beforehand.
                    EnableCollectionsWaistFit(True, udtStyle.WaistFit)
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08FrontClosuresByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants", "Sari Blouse One Shoulder", "Sari Blouse Pinafore", "Sari Blouse Overlapped"
                    EnableCollectionsFrontClosures(False)
                    'Turn off the closures lists
                    udtStyle.UClosure = 0 'Set the style to the Undefined first
                    udtStyleText.UClosure = "No Closure"
                    udtStyle.LClosure = 0 'Set the style to the Undefined first
                    udtStyleText.LClosure = "No Closure"
                Case "Kaftan 1", "Kaftan 2"
                    EnableCollectionsFrontClosures(True)
                    ' All front closures are enabled first, then button 5 is turned off for these
                    ' two.
                    UClosureBtns(5).Enabled = False
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    ' Back closure value is set here. EnablePMB08BackClosuresByStyle only changes
                    ' Enabled, so it will not overwrite this value.
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"

                Case "Kaftan Asymmetrical", "Kaftan One Shoulder"
                    EnableCollectionsFrontClosures(False)
                    'Asymmetrical and One Shoulder
                    UClosureBtns(0).Enabled = True
                    UClosureBtns(5).Enabled = True
                    udtStyle.UClosure = 5
                    udtStyleText.UClosure = "Side Zipper"
                    cmbZipperType.Enabled = True 'Zipper Type
                Case Else
                    EnableCollectionsFrontClosures(True)
            End Select
            ' UClosure is the button index. Case Else keeps the existing value, which must be a
            ' valid index into UClosureBtns or this throws into the Catch.
            UClosureBtns(udtStyle.UClosure).Checked = True
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08BackClosuresByStyle()
        Try
            ' All choices are enabled first, so the listed styles are the only ones left disabled.
            EnableCollectionsBackClosures(True)
            Select Case udtStyleText.UStyle
                Case "Lehenga Skirt", "Sari Blouse One Shoulder", "Sari Blouse Pinafore", "Sari Blouse Overlapped", "Kaftan One Shoulder", "Kaftan Asymmetrical", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    EnableCollectionsBackClosures(False)
                Case Else
                    'Show all choices
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08HemSweepByStyle()
        Try
            'List box does not work well, so we are using some command buttons instead.
            Select Case udtStyleText.UStyle
                Case "Kaftan 1", "Kaftan Asymmetrical", "Kaftan One Shoulder", "Kameez Tunic"
                    HemSweepBtns(1).Enabled = True
                    HemSweepBtns(2).Enabled = True
                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbFlareDepth.Enabled = False
                Case "Kurti"
                    HemSweepBtns(1).Enabled = True
                    HemSweepBtns(2).Enabled = True
                Case "Anarkali", "Lehenga Skirt"
                    Select Case udtStyleText.LStyle
                        ' During ResetPMB08Styles, LStyle equals UStyle, so these hem styles are
                        ' only matched after a lower style is chosen.
                        Case "Circle", "Panel", "Gathered", "Handkerchief"
                            'The straight hem is the only style allowed for these hems.
                            HemSweepBtns(1).Enabled = False
                            HemSweepBtns(2).Enabled = False
                            cmbHipDepth.Enabled = False
                            cmbFlareDepth.Enabled = False
                            cmbFlare.Enabled = False
                            ' Sweep value 2 would point at a now-disabled button, so it falls back
                            ' to 1 (Straight). Any other value is kept. The value doubles as the
                            ' HemSweepBtns index.
                            If udtStyle.HemlineSweep = 2 Then
                                udtStyle.HemlineSweep = 1
                                udtStyleText.HemlineSweep = "Straight"
                                HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                            End If
                        Case Else
                            HemSweepBtns(1).Enabled = True
                            HemSweepBtns(2).Enabled = True
                    End Select
                Case Else
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbFlareDepth.Enabled = False
                    cmbFlare.Enabled = False
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = 1
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
            End Select
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08HemTreatmentsByStyle()
        ' No Try here, so an exception goes to the caller's Catch and is reported under the
        ' caller's name.
        Select Case udtStyleText.UStyle
            Case "Kaftan 1", "Kaftan 2", "Kameez Tunic", "Kaftan One Shoulder", "Kaftan Asymmetrical", "Sari Blouse Pinafore", "Sari Blouse Overlapped"
                EnableCollectionsHemTreatment(False)
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            Case "Lehenga Skirt", "Kurti", "Afghan Pants", "Churidaar Pants", "Harem Pants", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Wrap Over Pants", "Yoked Harem Pants"
                EnableCollectionsHemTreatment(True)
            Case "Dhoti Pants", "Slim Harem Pants", "Tulip Pants"
                EnableCollectionsHemTreatment(False)
                ' These pants store the choice in PantsHemline, not HemlineTreatment, but select
                ' through the same HemBtns array.
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                HemBtns(udtStyle.PantsHemline).Checked = True
            Case "Asymmetry 1", "Crossover 1", "Crossover 2", "Kimono Yoke with Pleats", "Mondrian 1", "Mondrian 2", "Rectangles 1", "Square Hemline Top", "Princess Pleats", "Princess with Inset Panel", "Stepped Inset Panel"
                EnableCollectionsHemTreatment(False)
                udtStyle.HemlineTreatment = 0
                udtStyleText.HemlineTreatment = "None"
                HemBtns(udtStyle.HemlineTreatment).Checked = True
            Case Else
                EnableCollectionsHemTreatment(True)
        End Select
    End Sub

    Friend Sub EnablePMB08FrontDartsByStyle()
        Dim bEnable As Boolean = True
        Try
            ' Cleared on every call, whatever the style.
            udtStyle.FDartShape = 0
            Select Case udtStyleText.UStyle
                Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    GoTo PantsFrontDarts
                Case "Sari Blouse Classic", "Anarkali", "Sari Blouse Halter", "Sari Blouse Sundress", "Sari Blouse Strapless"
                    GoTo BlousesFrontDarts
                Case "Sari Blouse Pinafore", "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", "Kaftan Asymmetrical", "Kameez Tunic"
                    GoTo CanNotFrontDarts
                Case "Sari Blouse Overlapped"
                    GoTo BayFrontDarts
                Case "Katori Blouse Single"
                    GoTo WaistDartFront
                Case "Katori Blouse Double"
                    GoTo WaistWoldFront
                Case "Katori Blouse Center"
                    GoTo NoDartFront
                Case "Kurti"
                    GoTo KurtiFrontDarts
                Case Else
                    'change nothing
            End Select
            ' Case Else jumps past all labels with bEnable still True and FDarts unchanged.
            GoTo UpdateListBox
PantsFrontDarts:
            bEnable = False
            udtStyle.FDarts = 0
            udtStyleText.FDarts = "No Darts"
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0 'no front torso darts
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            FTorsoDartBtns(0).Enabled = bEnable
            FTorsoDartBtns(1).Enabled = bEnable
            GoTo UpdateListBox
BlousesFrontDarts:
            bEnable = True
            FTorsoDartBtns(0).Enabled = bEnable
            FTorsoDartBtns(1).Enabled = bEnable
            GoTo UpdateListBox
' Each block below jumps to UpdateListBox. The Kurti block is last and falls straight into it.
CanNotFrontDarts: 'Kamiez Tunic
            bEnable = False
            udtStyle.FDarts = 0
            udtStyleText.FDarts = "No Darts"
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0 'no front torso darts
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            FTorsoDartBtns(0).Enabled = bEnable
            FTorsoDartBtns(1).Enabled = bEnable
            GoTo UpdateListBox
BayFrontDarts:
            bEnable = True
            ' Values 1, 4 and 5 are kept for this style. Anything else becomes 1 (Side). The list
            ' stays enabled but the torso dart buttons do not.
            Select Case udtStyle.FDarts
                Case 1, 4, 5
                Case Else
                    udtStyle.FDarts = 1
                    udtStyleText.FDarts = "Side"
            End Select
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            FTorsoDartBtns(0).Enabled = False
            FTorsoDartBtns(1).Enabled = False
            GoTo UpdateListBox
WaistDartFront:
            bEnable = False
            udtStyle.FDarts = 3
            udtStyleText.FDarts = "Waist"
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0 'no front torso darts
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            FTorsoDartBtns(0).Enabled = bEnable
            FTorsoDartBtns(1).Enabled = bEnable
            GoTo UpdateListBox
WaistWoldFront:
            bEnable = True
            Select Case udtStyle.FDarts
                ' Values 3 and 21 are kept; any other value becomes 3 (Waist).
                Case 3, 21
                    'The current style, no change, keep this dart style
                Case Else
                    udtStyle.FDarts = 3
                    udtStyleText.FDarts = "Waist"
            End Select
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            FTorsoDartBtns(0).Enabled = bEnable
            FTorsoDartBtns(1).Enabled = bEnable
            GoTo UpdateListBox
' The value is still forced to 3 (Waist); only the list is disabled, so the user cannot change it.
NoDartFront:
            bEnable = False
            udtStyle.FDarts = 3
            udtStyleText.FDarts = "Waist"
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0 'no front torso darts
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
            FTorsoDartBtns(0).Enabled = bEnable
            FTorsoDartBtns(1).Enabled = bEnable
            GoTo UpdateListBox
' Leaves FDarts as it is and keeps the list enabled; only the torso dart buttons are disabled.
KurtiFrontDarts:
            bEnable = True
            FTorsoDartBtns(0).Enabled = False
            FTorsoDartBtns(1).Enabled = False
            'Remove the number of front darts
            udtStyle.NumFTorsoDarts = 0 'no front torso darts
            FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
UpdateListBox:
            'Update the listbox
            Call LoadPMB08FrontDartsListBox()
            ' These armhole types disable the list whatever the style branch decided, but the
            ' front dart value is left unchanged.
            Select Case udtStyle.ArmholeType
                Case 7, 10, 11
                    bEnable = False
                Case Else
                    'Don't change it
            End Select
            'Update the options on this page, front dart list box
            lstFrontDarts.Enabled = bEnable 'Enabled the front dart list box
            lstFrontDarts.SelectedItem = udtStyleText.FDarts
            SetCollectionsFrontDarts()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    Friend Sub EnablePMB08BackDartsByStyle()
        Dim bEnable As Boolean = True 'Back dart list box enabled value
        Try

            Select Case udtStyleText.UStyle
                Case "Lehenga Skirt", "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    GoTo PantsBackDarts
                Case "Sari Blouse Strapless", "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", "Kaftan Asymmetrical", "Kameez Tunic"
                    GoTo CannotBackDarts
                Case "Sari Blouse Off Shoulder"
                    GoTo SafariBackDarts
                Case "Sari Blouse Halter", "Sari Blouse Sundress"
                    GoTo ShoulderDartBack
                Case "Sari Blouse Pinafore"
                    GoTo NoDartBack
                Case "Sari Blouse One Shoulder", "Sari Blouse Overlapped"
                    GoTo NoDartBack
                Case "Kurti"
                    GoTo KurtiBackDarts
                Case Else
                    'change nothing, set standard darts
            End Select
            GoTo UpdateBackDarts
PantsBackDarts:
            bEnable = False
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Darts"
            GoTo UpdateBackDarts 'No Darts
CannotBackDarts:
            bEnable = False
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Darts"
            GoTo UpdateBackDarts 'No Darts
' Clears the dart but leaves bEnable True, so the list stays usable. The Kurti block below does
' the same.
SafariBackDarts:
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Darts"
            GoTo UpdateBackDarts 'No Darts
ShoulderDartBack:
            'Sari Blouse Halter, Sari Blouse Sundress
            bEnable = False
            udtStyle.BDarts = 5
            udtStyleText.BDarts = "Shoulder Princess"
            GoTo UpdateBackDarts 'Princess Dart
NoDartBack:
            'Sari Blouse Pinafore, Sari Blouse One Shoulder, Sari Blouse Overlapped
            bEnable = False
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Darts"
            GoTo UpdateBackDarts
KurtiBackDarts:
            udtStyle.BDarts = 0
            udtStyleText.BDarts = "No Darts"
            udtStyle.NumBTorsoDarts = 0
            BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
UpdateBackDarts:
            ' Torso dart buttons are decided by this second Select, separate from the dart value
            ' set above.
            Select Case udtStyleText.UStyle
                Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Patiyala Salwaar Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                    BTorsoDartBtns(0).Enabled = False
                    BTorsoDartBtns(1).Enabled = False
                    'Remove the number of back torso darts
                    udtStyle.NumBTorsoDarts = 0 'no back torso darts
                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                Case "Sari Blouse Pinafore", "Sari Blouse Overlapped", "Sari Blouse Halter", "Sari Blouse Sundress", "Kurti", "Kaftan 1", "Kaftan 2", "Kaftan One Shoulder", "Kaftan Asymmetrical", "Kameez Tunic"
                    BTorsoDartBtns(0).Enabled = False
                    BTorsoDartBtns(1).Enabled = False
                    'Remove the number of back torso darts
                    udtStyle.NumBTorsoDarts = 0 'no back torso darts
                    BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                Case Else
                    BTorsoDartBtns(0).Enabled = True
                    BTorsoDartBtns(1).Enabled = True
            End Select
            'Update the listbox
            LoadPMB08BackDartsListBox()
            'Turn off the back darts on the back Princess Seam side panel
            Select Case udtStyle.ArmholeType
                ' Unlike the front darts, these armhole types also clear the back dart value.
                Case 7, 10, 11
                    bEnable = False
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Case Else
                    'don't change the settings
            End Select
            'Do not allow the back darts on the strapless neckline
            'Do not allow the back darts on the B.Sweetheart Neck
            Select Case udtStyle.BNeckline
                ' These necklines disable the list without clearing the value, unless
                ' ShoulderLength is exactly 0.0. The checks after the armhole Select can only turn
                ' bEnable off, never back on.
                Case 1, 2, 3, 4, 5, 6, 18
                    If udtSetting.ShoulderLength = 0.0 Then
                        'Do nothing, the solder is zero on this slope, so, we need to allow more space in the back to adjust the slope.
                    Else
                        bEnable = False
                    End If
                ' These necklines both disable the list and force No Darts.
                Case 13, 16, 25, 26, 27, 28, 30, 33, 37, 39, 40, 42, 43, 44, 45
                    bEnable = False
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Case Else
                    'not an issue
            End Select
            lstBackDarts.Enabled = bEnable
            ' Shows the value after any clearing above.
            lstBackDarts.SelectedItem = udtStyleText.BDarts
            'Set up buttons for the back dart control selections
            Call SetCollectionsBackDarts()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' No Try here, so errors go to the caller's handler. The closure routines run first so the
    ''' Panel branch below can override their button state.
    ''' </summary>
    Friend Sub EnablePMB08SkirtStyleSettings()
        Dim bEnable As Boolean = False
        ' Starts False, so lower styles not listed below end with hem treatment and hem sweep both
        ' disabled.
        Dim bHemSweepEnable As Boolean 'Hem treatment and Hemline sweep

        EnablePMB08FrontClosuresByStyle()
        EnablePMB08BackClosuresByStyle()
        'reset all of the controls for the front skirts
        cmbHipDepth.Enabled = False
        cmbHemWidth.Enabled = False
        cmbFlare.Enabled = False
        cmbFlareDepth.Enabled = False
        cmbHipEase.Enabled = False
        cmbSkirtGathers.Enabled = False
        Select Case udtStyleText.LStyle
            Case "Classic", "Gored"
                bHemSweepEnable = True
                bEnable = True
                cmbHipDepth.Enabled = True 'Hip depth only for these skirt styles
                cmbHemWidth.Enabled = True
                cmbHipEase.Enabled = True
            Case "Panel"
                UClosureBtns(1).Enabled = False
                UClosureBtns(3).Enabled = False
                udtStyle.UClosure = 0
                udtStyleText.UClosure = "No Closure"
                UClosureBtns(udtStyle.UClosure).Checked = True
            Case "Gathered"
                bHemSweepEnable = True
                cmbHemWidth.Enabled = True 'Hem Width only for gathered skirts
        End Select

        ' Re-run because waist fit for Lehenga Skirt depends on the lower style just chosen.
        EnablePMB08WaistFitByStyle()
        ' Hem treatment follows bHemSweepEnable (Classic, Gored, Gathered). Hem sweep follows
        ' bEnable (Classic, Gored only).
        EnableCollectionsHemTreatment(bHemSweepEnable)
        EnableCollectionsHemlineSweep(bEnable)
    End Sub

    ''' <summary>
    ''' The pant controls of the ethnic designer (crotch ease, knee depth, pant length, hem
    ''' circumference) are open for the ethnic pant styles only, as the skirt controls are for the
    ''' skirt styles in EnablePMB08SkirtStyleSettings.
    ''' </summary>
    Friend Sub EnablePMB08PantStyleSettings()
        Dim bEnable As Boolean
        Select Case udtStyleText.UStyle
            Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Leggings", "Patiala Pants", "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants", "Wrap Over Pants", "Yoked Harem Pants"
                bEnable = True
        End Select
        cmbCrotchEase.Enabled = bEnable
        cmbKneeDepth.Enabled = bEnable
        cmbPantLength.Enabled = bEnable
        cmbHemCir.Enabled = bEnable
    End Sub

    ''' <summary>
    ''' The ethnic skirt list (LoadPMB08SkirtStylesListBox) takes the drop skirt numbers for the
    ''' names it shares with them; Panel, which no other table names, takes 21.
    ''' </summary>
    Friend Sub GetEthnicSkirtTag()
        GetDropSkirtTag()
        If udtStyleText.LStyle = "Panel" Then udtStyle.LStyle = 21
    End Sub

End Module
