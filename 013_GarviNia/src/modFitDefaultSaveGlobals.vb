' Moves fit default values among the form's combo and spin controls, the udtDefault structure, the
' udtSetting and udtStyle working values and the udtShell overlay values, and stores udtDefault
' once for each chosen garment type. SaveFitDefaultGlobals reads the controls into udtDefault,
' dividing most entries by udtGlobal.dUnits, then calls SetNewFitDefaultsGlobals to push the
' result into udtSetting and udtStyle before any record is written. Each gbSave flag that is True
' stamps udtDefault.GarmentType and then updates the existing record or saves a new one; the
' sloper path first fills udtShell through SetSloperOverlayGlobals. OpenFitDefaultsWithSettings
' runs the other way, copying udtSetting and udtStyle back into udtDefault for the fields that
' giGarmentType uses. ResetFitGarmentDefaultsFormControls shows udtDefault in the controls by
' multiplying by dUnits, and Option Strict Off is what lets control Text strings be divided and
' rounded as numbers without explicit conversion.
Option Strict Off
Option Explicit On

Module modFitDefaultSaveGlobals
	
	''' <summary>
	''' Gets its result in three steps that must stay in this order: controls into udtDefault,
	''' udtDefault into the working globals, then one record write per selected garment type. The
	''' writes reuse the same udtDefault, changing only GarmentType between them.
	''' </summary>
	Friend Sub SaveFitDefaultGlobals()

        ' Each combo Text is converted to a number implicitly. A blank or non-numeric entry throws
        ' partway through, so udtDefault is left partly updated, SetNewFitDefaultsGlobals is not
        ' reached and no record is written.
        Try

            ''must save notes first for default grading
            udtDefault.FitNotes = rtfNotes.Text

            'SAVE TEXTBOX DEFAULTS
            udtDefault.ChestEase = Math.Round((cmbChestEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' Every combo value is divided by dUnits and kept to RoundUnits decimal places. For
            ' example, an entry of 3 with dUnits 2 and RoundUnits 2 stores 1.5. Math.Round with a
            ' digit count rounds halves to even, so 2.25 with RoundUnits 1 stores 2.2.
            udtDefault.WaistEase = Math.Round((cmbWaistEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.HipEase = Math.Round((cmbHipEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CrotchEase = Math.Round((cmbCrotchEase.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SideArmPoint = Math.Round((cmbSideArmPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SideWaistPoint = Math.Round((cmbSideWaistPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SideHipPoint = Math.Round((cmbSideHipPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ArmDrop = Math.Round((cmbArmhole.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShoulderHeight = Math.Round((cmbShoulderHeight.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShoulderLength = Math.Round((cmbShoulderLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShoulderPoint = Math.Round((cmbShoulderPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.FNeckDepth = Math.Round((cmbFNeckDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BNeckDepth = Math.Round((cmbBNeckDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.NeckWidth = Math.Round((cmbNeckWidth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.NeckSplit = Math.Round((cmbNeckSplit.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.NeckPoint = Math.Round((cmbNeckPoint.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.UFDartLength = Math.Round((cmbFUDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.UBDartLength = Math.Round((cmbBUDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LFDartLength = Math.Round((cmbFLDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LBDartLength = Math.Round((cmbBLDartLength.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BShoulderDartLength = Math.Round((cmbBShoulderDartLen.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.DartOverride = Math.Round((cmbDartOverride.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BustDepth = Math.Round((cmbDartPtVert.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BustPoint = Math.Round((cmbDartPtHorz.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.FDartPosition = Math.Round((cmbFDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BDartPosition = Math.Round((cmbBDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BTorsoDartPosition = Math.Round((cmbBTorsoDartPosition.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SSMove = Math.Round((cmbSsMove.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.PantHemMove = Math.Round((cmbPantHemMove.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CfDrop = Math.Round((cmbCfDrop.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.CbDrop = Math.Round((cmbCbDrop.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.SsDrop = Math.Round((cmbSsDrop.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.FCrotchExt = Math.Round((cmbFCrotchExt.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.BCrotchExt = Math.Round((cmbBCrotchExt.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.LowWaist = Math.Round((cmbLowWaist.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.HipShape = Math.Round((cmbHipShape.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.HipDepth = Math.Round((cmbHipDepth.Text) / udtGlobal.dUnits, udtGlobal.RoundUnits)

            'CHEST/PANT LINES
            udtDefault.FChestLevel = CDbl(seFArmUpDown.Text)
            ' The chest and crotch line spin values are stored as typed, with no division by
            ' dUnits and no rounding. ResetFitGarmentDefaultsFormControls writes them back with a
            ' plain ToString, so they round-trip unchanged.
            udtDefault.BChestLevel = CDbl(seBArmUpDown.Text)
            udtDefault.FChestWidth = CDbl(seFArmLeftRight.Text)
            udtDefault.BChestWidth = CDbl(seBArmLeftRight.Text)
            udtDefault.FCrotchHeight = CDbl(seFPantUpDown.Text)
            udtDefault.FCrotchWidth = CDbl(seFPantLeftRight.Text)
            udtDefault.BCrotchHeight = CDbl(seBPantUpDown.Text)
            udtDefault.BCrotchWidth = CDbl(seBPantLeftRight.Text)

            'SHELL DEFAULTS
            udtDefault.ShellFinLength = (cmbShellLength.Text / udtGlobal.dUnits) - udtMeas.Cb
            ' The remaining shell values use the same divide-and-round rule as the fit values
            ' above.
            udtDefault.ShellSleeveLength = Math.Round(cmbShellSleeveLength.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShellSleeveHemCir = Math.Round(cmbShellSleeveHemCir.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShellKneeWidth = Math.Round(cmbShellKneeWidth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
            udtDefault.ShellKneeDepth = Math.Round(cmbShellKneeDepth.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)
            ' The entry is divided with its fraction and the Integer field rounds the result; it
            ' is not rounded to RoundUnits, so 40.6 with dUnits 1 stores 41.
            udtDefault.ShellPantLength = (CDbl(cmbShellPantLength.Text) / udtGlobal.dUnits)
            udtDefault.ShellPantHemCir = Math.Round(cmbShellPantHemCir.Text / udtGlobal.dUnits, udtGlobal.RoundUnits)

            ' This runs before any record is saved because it can change udtDefault itself: a
            ' HipDepth of 0 becomes 8 there, and every record written below carries that 8. It
            ' also refreshes udtSetting, gdFSlope and gdBSlope from the values just read.
            Call SetNewFitDefaultsGlobals()

            ''Avoid extra messages if a camera or other module just wants to set the general Defaults.
            If gbSaveDefaults = True Then
                ' The temporary record is tagged with the current-garment type rather than a
                ' specific garment. It is written only when gbSaveDefaults is True, and separately
                ' from the per-garment records below.
                udtDefault.GarmentType = enuGarment.gtCurrentFromGarmType
                ''just save line defaults
                If CheckforTempFitDefaultsRecord() = True Then
                    ' An existing temporary record is updated in place; otherwise a new one is
                    ' saved, so repeated saves never add a second temporary record.
                    Call UpdateTempFitDefaults()
                Else
                    Call SaveTempFitDefaults()
                End If
            End If

            ''If adding another garment, just add another check here and possibly another boolean in GarmPreferences
            If gbSaveSlopers = True Then
                ' The sloper is the only garment type that also refreshes the overlay values
                ' before its record is written.
                udtDefault.GarmentType = enuGarment.gtSloper

                ' udtShell is filled from udtDefault after SetNewFitDefaultsGlobals has run, so
                ' the overlay sees the HipDepth default and the freshly entered values.
                Call SetSloperOverlayGlobals()

                ' The existence check runs after GarmentType is set, so each garment type chooses
                ' between update and insert on its own. The same pattern repeats for every flag
                ' below.
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If

            End If

            ' The blocks run in a fixed order: sloper, tops, dresses, jackets, jumpsuits, pants,
            ' sheaths, skirts, historic. udtDefault.GarmentType is left holding the last type
            ' written. If both gbSaveTops and gbSavePants are True, it ends as gtPant.
            If gbSaveTops = True Then
                udtDefault.GarmentType = enuGarment.gtTop
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If

            If gbSaveDresses = True Then
                udtDefault.GarmentType = enuGarment.gtDress
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If

            If gbSaveJackets = True Then
                udtDefault.GarmentType = enuGarment.gtJacket
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If

            If gbSaveJumpsuits = True Then
                udtDefault.GarmentType = enuGarment.gtJumpsuit
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If

            If gbSavePants = True Then
                udtDefault.GarmentType = enuGarment.gtPant
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If
            'Shell sheath, upper, lower and jumpsuit
            If gbSaveSheaths = True Then
                ' A single sheath flag writes four records, one each for sheath, upper, lower and
                ' jumpsuit shells, all from the same udtDefault values.
                udtDefault.GarmentType = enuGarment.gtShellSheath           ''sheath dresses
                If CheckforFitDefaultsRecord = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
                udtDefault.GarmentType = enuGarment.gtShellUpper            ''tops (no waist darts)
                If CheckforFitDefaultsRecord = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
                udtDefault.GarmentType = enuGarment.gtShellLower            ''skirts
                If CheckforFitDefaultsRecord = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
                udtDefault.GarmentType = enuGarment.gtShellJumpsuit         ''jumpsuits/overalls/rompers
                If CheckforFitDefaultsRecord = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If

            If gbSaveSkirts = True Then
                ' The skirt flag writes two records, gtSkirt and then gtHipHipSkirt, with
                ' identical values apart from GarmentType.
                udtDefault.GarmentType = enuGarment.gtSkirt
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
                udtDefault.GarmentType = enuGarment.gtHipHipSkirt
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If

            If gbSaveHistoric = True Then
                ' Historic costume is processed last, so when gbSaveHistoric is True, GarmentType
                ' finishes as gtHistoricCostume.
                udtDefault.GarmentType = enuGarment.gtHistoricCostume
                If CheckforFitDefaultsRecord() = True Then
                    Call UpdateFitDefaultsRecord()
                Else
                    Call SaveFitDefaultsRecord()
                End If
            End If


        Catch ex As System.Exception

            Dim sProcName As String

            ' GetCurrentMethod inside this Catch returns this routine's own name, which
            ' GeneralError receives together with the exception. Nothing is rethrown, so the
            ' caller continues as if the save had finished.
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName,ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies udtDefault into udtSetting, where most values go, and into udtStyle for the dart
    ''' counts and WildCut. It also derives the front and back split values and the two global
    ''' slopes. OpenFitDefaultsWithSettings is the reverse copy.
    ''' </summary>
    Friend Sub SetNewFitDefaultsGlobals()

        'Chest/Waist/Hips Ease on Garment Setup Dialog
        udtSetting.ChestEase = udtDefault.ChestEase
        udtSetting.WaistEase = udtDefault.WaistEase
        udtSetting.HipEase = udtDefault.HipEase
        udtSetting.CrotchEase = udtDefault.CrotchEase

        udtSetting.SideArmPoint = udtDefault.SideArmPoint
        udtSetting.SideWaistPoint = udtDefault.SideWaistPoint
        udtSetting.SideHipPoint = udtDefault.SideHipPoint
        ' Armdrop and ArmDropSetting both start equal here. OpenFitDefaultsWithSettings reads
        ' ArmDropSetting, not Armdrop, when it copies back into udtDefault.
        udtSetting.Armdrop = udtDefault.ArmDrop
        udtSetting.ArmDropSetting = udtDefault.ArmDrop      ''just for the setup dialog, save the setting in a different variable and change it after fit set
        udtSetting.ShoulderHeight = udtDefault.ShoulderHeight
        udtSetting.ShoulderLength = udtDefault.ShoulderLength
        udtSetting.ShoulderPoint = udtDefault.ShoulderPoint
        ' The global slopes add the shoulder height setting to the measured slopes. For example,
        ' FSlope 2 with ShoulderHeight 0.5 gives gdFSlope 2.5. These slopes are refreshed only
        ' when this routine runs.
        gdFSlope = udtMeas.FSlope + udtSetting.ShoulderHeight
        gdBSlope = udtMeas.BSlope + udtSetting.ShoulderHeight

        'Allow FNeckDepth and BNeckDepth values
        udtSetting.FNeckDepth = udtDefault.FNeckDepth
        udtSetting.BNeckDepth = udtDefault.BNeckDepth

        udtSetting.NeckWidth = udtDefault.NeckWidth
        udtSetting.NeckSplit = udtDefault.NeckSplit
        udtSetting.NeckPoint = udtDefault.NeckPoint

        ' One signed NeckPoint becomes a front and back pair with opposite signs. NeckPoint 0.25
        ' gives front -0.25 and back 0.25, and -0.25 gives front 0.25 and back -0.25. In every
        ' branch the front is the negated value and the back is the value itself.
        If udtSetting.NeckPoint = 0 Then
            udtSetting.FNeckPoint = 0
            udtSetting.BNeckPoint = 0
        ElseIf udtSetting.NeckPoint > 0 Then
            udtSetting.FNeckPoint = -udtSetting.NeckPoint
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        ElseIf udtSetting.NeckPoint < 0 Then
            udtSetting.FNeckPoint = Math.Abs(udtSetting.NeckPoint)
            udtSetting.BNeckPoint = udtSetting.NeckPoint
        End If
        'Shoulder points, split into front and back
        If udtSetting.ShoulderPoint = 0 Then
            udtSetting.FShoulderPoint = 0
            udtSetting.BShoulderPoint = 0
        ElseIf udtSetting.ShoulderPoint > 0 Then
            udtSetting.FShoulderPoint = -udtSetting.ShoulderPoint
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        ElseIf udtSetting.ShoulderPoint < 0 Then
            udtSetting.FShoulderPoint = Math.Abs(udtSetting.ShoulderPoint)
            udtSetting.BShoulderPoint = udtSetting.ShoulderPoint
        End If

        ' The neck split follows the same rule. In the negative branch, -Math.Abs yields the
        ' original negative value, so the back still equals NeckSplit.
        If udtSetting.NeckSplit = 0 Then
            udtSetting.FNeckSplit = 0
            udtSetting.BNeckSplit = 0
        ElseIf udtSetting.NeckSplit > 0 Then
            udtSetting.FNeckSplit = -udtSetting.NeckSplit 'to keep splits from loss of neckline shape.
            udtSetting.BNeckSplit = udtSetting.NeckSplit    ''we need this to paint back, shift whole back
        ElseIf udtSetting.NeckSplit < 0 Then
            udtSetting.FNeckSplit = Math.Abs(udtSetting.NeckSplit)
            udtSetting.BNeckSplit = -Math.Abs(udtSetting.NeckSplit)    ''we need this to paint back - left in the negative values because it needs
            'to subtract from UF and UB to make it narrower - steps out correctly in mirror
        End If

        udtSetting.UFDartLength = udtDefault.UFDartLength
        udtSetting.UBDartLength = udtDefault.UBDartLength
        udtSetting.LFDartLength = udtDefault.LFDartLength
        udtSetting.LBDartLength = udtDefault.LBDartLength
        udtSetting.BShoulderDartLength = udtDefault.BShoulderDartLength
        udtSetting.DartOverride = udtDefault.DartOverride
        ' BustDepth and BustPoint in udtDefault map to DartPtVert and DartPtHorz in udtSetting;
        ' the reverse copy uses the same pairing.
        udtSetting.DartPtVert = udtDefault.BustDepth
        udtSetting.DartPtHorz = udtDefault.BustPoint
        udtSetting.FDartPosition = udtDefault.FDartPosition
        udtSetting.BDartPosition = udtDefault.BDartPosition
        udtSetting.BTorsoDartPosition = udtDefault.BTorsoDartPosition

        ''there is no setup dialog default for dart count, just style from meas
        udtStyle.NumFWaistDarts = udtDefault.NumFWaistDarts
        udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
        udtStyle.NumFTorsoDarts = udtDefault.NumFTorsoDarts
        udtStyle.NumBTorsoDarts = udtDefault.NumBTorsoDarts
        ' BDarts goes to udtStyle unchanged. When OpenFitDefaultsWithSettings copies it back, any
        ' value above 4 is replaced with 1.
        udtStyle.BDarts = udtDefault.BDarts

        udtSetting.SSMove = udtDefault.SSMove
        udtSetting.PantHemMove = udtDefault.PantHemMove

        udtSetting.CfDrop = udtDefault.CfDrop
        udtSetting.CbDrop = udtDefault.CbDrop
        udtSetting.SsDrop = udtDefault.SsDrop
        udtSetting.FCrotchExt = udtDefault.FCrotchExt
        udtSetting.BCrotchExt = udtDefault.BCrotchExt
        udtSetting.LowWaist = udtDefault.LowWaist
        udtSetting.HipShape = udtDefault.HipShape

        ' The 0-to-8 default is written into udtDefault itself, not only into udtSetting. A zero
        ' hip depth therefore disappears from the stored defaults, and the form shows 8 times
        ' dUnits after a reset.
        If udtDefault.HipDepth = 0 Then udtDefault.HipDepth = 8
        udtSetting.HipDepth = udtDefault.HipDepth
        ' WildCut is held in udtStyle, not udtSetting. The reverse copy reads it back only for
        ' sloper, pant and jumpsuit types.
        udtStyle.WildCut = udtDefault.WildCut
        ' The chest and crotch line values stay in the same unscaled units in which the spin
        ' controls supplied them.
        udtSetting.FChestLevel = udtDefault.FChestLevel
        udtSetting.BChestLevel = udtDefault.BChestLevel
        udtSetting.FChestWidth = udtDefault.FChestWidth
        udtSetting.BChestWidth = udtDefault.BChestWidth
        udtSetting.FCrotchHeight = udtDefault.FCrotchHeight
        udtSetting.BCrotchHeight = udtDefault.BCrotchHeight
        udtSetting.FCrotchWidth = udtDefault.FCrotchWidth
        udtSetting.BCrotchWidth = udtDefault.BCrotchWidth

    End Sub

    ''' <summary>
    ''' Copies the working udtSetting and udtStyle values back into udtDefault, choosing fields by
    ''' giGarmentType. There are three separate Select Case blocks, so one type can match more than
    ''' one: gtSloper and gtJumpsuit match the first two, and gtPant matches the last two. Fields
    ''' outside the blocks are copied for every type.
    ''' </summary>
    Friend Sub OpenFitDefaultsWithSettings()

        ''setup dialog is for both slopers and garments, so add a check in the global definition and here
        Select Case giGarmentType
            ' Upper-body garments take ease, side points, shoulder, neck, bust, dart and chest
            ' line values. Pants and skirts skip this group.
            Case enuGarment.gtSloper, enuGarment.gtTop, enuGarment.gtDress, enuGarment.gtJacket, enuGarment.gtJumpsuit, enuGarment.gtShellSheath, enuGarment.gtHistoricCostume, enuGarment.gtShellUpper, enuGarment.gtShellLower, enuGarment.gtShellJumpsuit     'also have to add on button event in Options form to save sloper overlay dialog
                udtDefault.ChestEase = udtSetting.ChestEase
                udtDefault.SideArmPoint = udtSetting.SideArmPoint
                udtDefault.SideWaistPoint = udtSetting.SideWaistPoint
                udtDefault.SideHipPoint = udtSetting.SideHipPoint
                ' ArmDrop is taken from ArmDropSetting, the copy that SetNewFitDefaultsGlobals
                ' writes alongside Armdrop.
                udtDefault.ArmDrop = udtSetting.ArmDropSetting   ''just used for the setup dialog, save the setting in a different variable and change it after fit set
                ' TummyAdj is copied into udtDefault only here. SaveFitDefaultGlobals does not
                ' read it from the form.
                udtDefault.TummyAdj = udtSetting.TummyAdj
                udtDefault.ShoulderHeight = udtSetting.ShoulderHeight
                udtDefault.ShoulderLength = udtSetting.ShoulderLength
                udtDefault.ShoulderPoint = udtSetting.ShoulderPoint
                'Neck depth defaults above 1.5 fall back to 1
                If udtSetting.FNeckDepth > 1.5 Then
                    ' A setting of 1.5 is kept as is, but 1.6 or 2 stores 1, which is smaller than
                    ' the limit.
                    udtDefault.FNeckDepth = 1
                Else
                    udtDefault.FNeckDepth = udtSetting.FNeckDepth
                End If

                ' The back neck depth uses the same 1.5 limit and the same fallback value of 1.
                If udtSetting.BNeckDepth > 1.5 Then
                    udtDefault.BNeckDepth = 1
                Else
                    udtDefault.BNeckDepth = udtSetting.BNeckDepth
                End If

                udtDefault.NeckWidth = udtSetting.NeckWidth
                udtDefault.NeckSplit = udtSetting.NeckSplit
                udtDefault.NeckPoint = udtSetting.NeckPoint
                udtDefault.DartOverride = udtSetting.DartOverride
                udtDefault.BustDepth = udtSetting.DartPtVert
                udtDefault.BustPoint = udtSetting.DartPtHorz
                udtDefault.UFDartLength = udtSetting.UFDartLength
                udtDefault.UBDartLength = udtSetting.UBDartLength
                udtDefault.BShoulderDartLength = udtSetting.BShoulderDartLength
                'Back darts are capped at 4 to avoid the overlay dialog causing a crash
                If udtStyle.BDarts > 4 Then
                    udtDefault.BDarts = 1   ''give default of 1 if bad
                Else
                    ' A style value of 5 stores 1; a value of 4 or less is copied as is.
                    udtDefault.BDarts = udtStyle.BDarts
                End If
                udtDefault.NumFTorsoDarts = udtStyle.NumFTorsoDarts
                udtDefault.NumBTorsoDarts = udtStyle.NumBTorsoDarts
                udtDefault.BTorsoDartPosition = udtSetting.BTorsoDartPosition
                udtDefault.FChestLevel = udtSetting.FChestLevel
                udtDefault.BChestLevel = udtSetting.BChestLevel
                udtDefault.FChestWidth = udtSetting.FChestWidth
                udtDefault.BChestWidth = udtSetting.BChestWidth
        End Select

        ' Waist and hip ease are copied whatever the garment type, including types that match no
        ' Case.
        udtDefault.WaistEase = udtSetting.WaistEase
        udtDefault.HipEase = udtSetting.HipEase

        Select Case giGarmentType
            ' This group covers the crotch-related values and knee sizes; sloper and jumpsuit also
            ' passed the first group above.
            Case enuGarment.gtSloper, enuGarment.gtPant, enuGarment.gtJumpsuit
                udtDefault.CrotchEase = udtSetting.CrotchEase

                udtDefault.FCrotchExt = udtSetting.FCrotchExt
                udtDefault.BCrotchExt = udtSetting.BCrotchExt

                udtDefault.WildCut = udtStyle.WildCut
                'knee width & depth should be replaced with the cleaned knee size if knee was used.
                udtDefault.KneeWidth = udtSetting.KneeCir
                ' A zero knee depth is replaced in udtSetting as well as udtDefault, using half
                ' the side seam plus 3. For example, gdSideseam 40 gives 23.
                If udtSetting.KneeDepth = 0 Then udtSetting.KneeDepth = gdSideseam / 2 + 3
                udtDefault.KneeDepth = udtSetting.KneeDepth
                udtDefault.FCrotchHeight = udtSetting.FCrotchHeight
                udtDefault.BCrotchHeight = udtSetting.BCrotchHeight
                udtDefault.FCrotchWidth = udtSetting.FCrotchWidth
                udtDefault.BCrotchWidth = udtSetting.BCrotchWidth

        End Select

        Select Case giGarmentType
            ' The lower-garment group covers hem, drop, hip shape and waist dart values. It
            ' applies only to pants and both skirt types.
            Case enuGarment.gtPant, enuGarment.gtSkirt, enuGarment.gtHipHipSkirt
                udtDefault.SSMove = udtSetting.SSMove
                udtDefault.PantHemMove = udtSetting.PantHemMove
                udtDefault.CfDrop = udtSetting.CfDrop
                udtDefault.CbDrop = udtSetting.CbDrop
                udtDefault.SsDrop = udtSetting.SsDrop
                udtDefault.LowWaist = udtSetting.LowWaist
                udtDefault.HipShape = udtSetting.HipShape
                udtDefault.FDartPosition = udtSetting.FDartPosition
                udtDefault.BDartPosition = udtSetting.BDartPosition

                ''there are no setup dialog defaults for dart count, just style.
                udtDefault.NumFWaistDarts = udtStyle.NumFWaistDarts
                udtDefault.NumBWaistDarts = udtStyle.NumBWaistDarts

        End Select

        ' Lower dart lengths are copied for every garment type.
        udtDefault.LFDartLength = udtSetting.LFDartLength
        udtDefault.LBDartLength = udtSetting.LBDartLength

        ' The 0-to-8 fallback here changes udtSetting, so the working value changes too, not just
        ' the copy in udtDefault.
        If udtSetting.HipDepth = 0 Then udtSetting.HipDepth = 8
        'Gather length as a default needs to not go in fit defaults... 
        udtDefault.HipDepth = udtSetting.HipDepth

    End Sub

    ''' <summary>
    ''' Shows udtDefault in the form by reversing the save scaling: each value is multiplied by
    ''' dUnits. Call it after udtDefault has been loaded or adjusted. Any failure goes to
    ''' GeneralError, and controls set before the failure keep their new text.
    ''' </summary>
    Friend Sub ResetFitGarmentDefaultsFormControls()


        Try

            ' Math.Round with no digit count yields a whole number with halves rounded to even.
            ' ChestEase 1.5 with dUnits 1 shows 2, and 2.5 also shows 2. Saving from the form then
            ' stores that whole number instead of the fraction.
            cmbChestEase.Text = Math.Round(udtDefault.ChestEase * udtGlobal.dUnits).ToString
            cmbWaistEase.Text = Math.Round(udtDefault.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = Math.Round(udtDefault.HipEase * udtGlobal.dUnits).ToString
            cmbCrotchEase.Text = Math.Round(udtDefault.CrotchEase * udtGlobal.dUnits).ToString
            cmbSideArmPoint.Text = Math.Round(udtDefault.SideArmPoint * udtGlobal.dUnits).ToString
            cmbSideWaistPoint.Text = Math.Round(udtDefault.SideWaistPoint * udtGlobal.dUnits).ToString
            cmbSideHipPoint.Text = Math.Round(udtDefault.SideHipPoint * udtGlobal.dUnits).ToString
            cmbArmhole.Text = Math.Round(udtDefault.ArmDrop * udtGlobal.dUnits).ToString
            ' TummyAdj is the only scaled value shown without rounding, so 0.25 with dUnits 1
            ' displays 0.25.
            cmbTummyAdj.Text = CDbl(udtDefault.TummyAdj * udtGlobal.dUnits).ToString ' Correct a problem with Decimal values
            cmbShoulderHeight.Text = Math.Round(udtDefault.ShoulderHeight * udtGlobal.dUnits).ToString
            cmbShoulderLength.Text = Math.Round(udtDefault.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = Math.Round(udtDefault.ShoulderPoint * udtGlobal.dUnits).ToString
            cmbFNeckDepth.Text = Math.Round(udtDefault.FNeckDepth * udtGlobal.dUnits).ToString
            cmbBNeckDepth.Text = Math.Round(udtDefault.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = Math.Round(udtDefault.NeckWidth * udtGlobal.dUnits).ToString
            cmbNeckSplit.Text = Math.Round(udtDefault.NeckSplit * udtGlobal.dUnits).ToString
            cmbNeckPoint.Text = Math.Round(udtDefault.NeckPoint * udtGlobal.dUnits).ToString
            cmbFUDartLength.Text = Math.Round(udtDefault.UFDartLength * udtGlobal.dUnits).ToString
            cmbBUDartLength.Text = Math.Round(udtDefault.UBDartLength * udtGlobal.dUnits).ToString
            cmbFLDartLength.Text = Math.Round(udtDefault.LFDartLength * udtGlobal.dUnits).ToString
            cmbBLDartLength.Text = Math.Round(udtDefault.LBDartLength * udtGlobal.dUnits).ToString
            cmbBShoulderDartLen.Text = Math.Round(udtDefault.BShoulderDartLength * udtGlobal.dUnits).ToString
            cmbDartOverride.Text = Math.Round(udtDefault.DartOverride * udtGlobal.dUnits).ToString
            cmbDartPtVert.Text = Math.Round(udtDefault.BustDepth * udtGlobal.dUnits).ToString
            cmbDartPtHorz.Text = Math.Round(udtDefault.BustPoint * udtGlobal.dUnits).ToString
            cmbFDartPosition.Text = Math.Round(udtDefault.FDartPosition * udtGlobal.dUnits).ToString
            cmbBDartPosition.Text = Math.Round(udtDefault.BDartPosition * udtGlobal.dUnits).ToString
            cmbBTorsoDartPosition.Text = Math.Round(udtDefault.BTorsoDartPosition * udtGlobal.dUnits).ToString
            cmbSsMove.Text = Math.Round(udtDefault.SSMove * udtGlobal.dUnits).ToString
            cmbPantHemMove.Text = Math.Round(udtDefault.PantHemMove * udtGlobal.dUnits).ToString
            cmbCfDrop.Text = Math.Round(udtDefault.CfDrop * udtGlobal.dUnits).ToString
            cmbCbDrop.Text = Math.Round(udtDefault.CbDrop * udtGlobal.dUnits).ToString
            cmbSsDrop.Text = Math.Round(udtDefault.SsDrop * udtGlobal.dUnits).ToString
            cmbFCrotchExt.Text = Math.Round(udtDefault.FCrotchExt * udtGlobal.dUnits).ToString
            cmbBCrotchExt.Text = Math.Round(udtDefault.BCrotchExt * udtGlobal.dUnits).ToString
            cmbLowWaist.Text = Math.Round(udtDefault.LowWaist * udtGlobal.dUnits).ToString
            cmbHipShape.Text = Math.Round(udtDefault.HipShape * udtGlobal.dUnits).ToString
            cmbHipDepth.Text = Math.Round(udtDefault.HipDepth * udtGlobal.dUnits).ToString

            'CHECKBOX DEFAULTS
            chkWildCut.Checked = udtDefault.WildCut

            ' The spin controls get the stored values as they are, matching the unscaled read in
            ' SaveFitDefaultGlobals.
            seFArmUpDown.Text = udtDefault.FChestLevel.ToString
            seFArmLeftRight.Text = udtDefault.FChestWidth.ToString
            seBArmUpDown.Text = udtDefault.BChestLevel.ToString
            seBArmLeftRight.Text = udtDefault.BChestWidth.ToString

            seFPantUpDown.Text = udtDefault.FCrotchHeight.ToString
            seFPantLeftRight.Text = udtDefault.FCrotchWidth.ToString
            seBPantUpDown.Text = udtDefault.BCrotchHeight.ToString
            seBPantLeftRight.Text = udtDefault.BCrotchWidth.ToString

            'SHELL DEFAULTS
            cmbShellLength.Text = CInt(CInt(udtDefault.ShellFinLength + udtMeas.Cb) * udtGlobal.dUnits).ToString
            ' The shell length above adds udtMeas.Cb back and truncates to an integer before
            ' scaling. A sum of 30.4 with dUnits 2 shows 60, not 60.8. The other shell values,
            ' starting here, just scale and round.
            cmbShellSleeveLength.Text = Math.Round(udtDefault.ShellSleeveLength * udtGlobal.dUnits).ToString
            cmbShellSleeveHemCir.Text = Math.Round(udtDefault.ShellSleeveHemCir * udtGlobal.dUnits).ToString
            cmbShellKneeWidth.Text = Math.Round(udtDefault.ShellKneeWidth * udtGlobal.dUnits).ToString
            cmbShellKneeDepth.Text = Math.Round(udtDefault.ShellKneeDepth * udtGlobal.dUnits).ToString
            ' CInt rounds halves to even, so a scaled pant length of 40.5 shows 40 and 41.5 shows
            ' 42.
            cmbShellPantLength.Text = CInt(udtDefault.ShellPantLength * udtGlobal.dUnits).ToString
            cmbShellPantHemCir.Text = CInt(udtDefault.ShellPantHemCir * udtGlobal.dUnits).ToString


            ' Each button array is indexed by a dart count, and a slot holding Nothing is skipped.
            ' A count beyond the array's bounds throws, which lands in the Catch and leaves the
            ' later button groups unchecked.
            If Not DFTorsoDartBtns(udtDefault.NumFTorsoDarts) Is Nothing Then _
                DFTorsoDartBtns(udtDefault.NumFTorsoDarts).Checked = True

            If Not DBTorsoDartBtns(udtDefault.NumBTorsoDarts) Is Nothing Then _
                DBTorsoDartBtns(udtDefault.NumBTorsoDarts).Checked = True

            If Not DFWaistDartBtns(udtDefault.NumFWaistDarts) Is Nothing Then _
                DFWaistDartBtns(udtDefault.NumFWaistDarts).Checked = True

            If Not DBWaistDartBtns(udtDefault.NumBWaistDarts) Is Nothing Then _
                DBWaistDartBtns(udtDefault.NumBWaistDarts).Checked = True

            If Not DBDartBtns(udtDefault.BDarts) Is Nothing Then _
                DBDartBtns(udtDefault.BDarts).Checked = True

        Catch ex As System.Exception

            Dim sProcName As String

            ' As in the save routine, the error is reported under this routine's own name and is
            ' not rethrown.
            sProcName = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(sProcName,ex)
        End Try

    End Sub

    'SLOPER OVERLAY DIALOG

    Friend Sub SetSloperOverlayGlobals()

        ' Fills udtShell from udtDefault for the sloper overlay. SaveFitDefaultGlobals calls it
        ' only on the sloper path, after SetNewFitDefaultsGlobals and before the sloper record is
        ' written.
        udtShell.ChestEase = udtDefault.ChestEase
        udtShell.WaistEase = udtDefault.WaistEase
        udtShell.HipEase = udtDefault.HipEase
        udtShell.CrotchEase = udtDefault.CrotchEase

        'length/sleeve/neck/shoulder as in the shell dialog
        udtShell.FinLength = udtDefault.ShellFinLength
        ' The shell fin length copied above keeps its Cb-relative form, with udtMeas.Cb already
        ' subtracted.
        udtShell.SleeveLength = udtDefault.ShellSleeveLength
        udtShell.SleeveHem = udtDefault.ShellSleeveHemCir
        udtShell.FNeckDepth = udtDefault.FNeckDepth
        udtShell.BNeckDepth = udtDefault.BNeckDepth
        udtShell.NeckPoint = udtDefault.NeckPoint
        udtShell.NeckWidth = udtDefault.NeckWidth
        udtShell.NeckSplit = udtDefault.NeckSplit
        ' SleeveCapHeight comes from udtDefault, but SaveFitDefaultGlobals does not set it from
        ' the form, so it keeps whatever udtDefault already held.
        udtShell.SleeveCapHeight = udtDefault.SleeveCapHeight
        ' The same front-negative, back-positive split as in SetNewFitDefaultsGlobals, applied to
        ' the overlay copy so the two stay consistent.
        If udtShell.NeckPoint = 0 Then
            udtShell.FNeckPoint = 0
            udtShell.BNeckPoint = 0
        ElseIf udtShell.NeckPoint > 0 Then
            udtShell.FNeckPoint = -udtShell.NeckPoint
            udtShell.BNeckPoint = udtShell.NeckPoint
        ElseIf udtShell.NeckPoint < 0 Then
            udtShell.FNeckPoint = Math.Abs(udtShell.NeckPoint)
            udtShell.BNeckPoint = udtShell.NeckPoint
        End If

        If udtShell.NeckSplit = 0 Then
            udtShell.FNeckSplit = 0
            udtShell.BNeckSplit = 0
        ElseIf udtShell.NeckSplit > 0 Then
            udtShell.FNeckSplit = -udtShell.NeckSplit   'to keep splits from loss of neckline shape.
            udtShell.BNeckSplit = udtShell.NeckSplit    ''we need this to paint back, shift whole back
        ElseIf udtShell.NeckSplit < 0 Then
            udtShell.FNeckSplit = Math.Abs(udtShell.NeckSplit)
            ' Assigning NeckSplit directly gives the same negative back value that the -Math.Abs
            ' form gives in SetNewFitDefaultsGlobals.
            udtShell.BNeckSplit = (udtShell.NeckSplit)
        End If
        udtShell.ShoulderLength = udtDefault.ShoulderLength
        udtShell.ShoulderPoint = udtDefault.ShoulderPoint
        udtShell.ShoulderHeight = udtDefault.ShoulderHeight

        If udtShell.ShoulderPoint = 0 Then
            udtShell.FShoulderPoint = 0
            udtShell.BShoulderPoint = 0
        ElseIf udtShell.ShoulderPoint > 0 Then
            udtShell.FShoulderPoint = -udtShell.ShoulderPoint
            udtShell.BShoulderPoint = udtShell.ShoulderPoint
        ElseIf udtShell.ShoulderPoint < 0 Then
            udtShell.FShoulderPoint = Math.Abs(udtShell.ShoulderPoint)
            udtShell.BShoulderPoint = udtShell.ShoulderPoint
        End If

        ' The overlay takes ArmDrop into its ArmDropSetting field, mirroring the split between the
        ' setting and the working value used for the setup dialog.
        udtShell.ArmDropSetting = udtDefault.ArmDrop
        udtShell.TummyAdj = udtDefault.TummyAdj
        udtShell.DartOverride = udtDefault.DartOverride
        udtShell.BustDepth = udtDefault.BustDepth
        udtShell.BustPoint = udtDefault.BustPoint
        udtShell.LFDartLength = udtDefault.LFDartLength
        udtShell.LBDartLength = udtDefault.LBDartLength
        udtShell.UFDartLength = udtDefault.UFDartLength
        udtShell.UBDartLength = udtDefault.UBDartLength
        udtShell.FDartPosition = udtDefault.FDartPosition
        udtShell.BDartPosition = udtDefault.BDartPosition
        udtShell.BTorsoDartPosition = udtDefault.BTorsoDartPosition
        ' The overlay names the back dart count UpperBackDart. It is copied without the above-4
        ' limit that OpenFitDefaultsWithSettings applies.
        udtShell.UpperBackDart = udtDefault.BDarts
        udtShell.BShoulderDartLength = udtDefault.BShoulderDartLength
        udtShell.NumFTorsoDarts = udtDefault.NumFTorsoDarts
        udtShell.NumBTorsoDarts = udtDefault.NumBTorsoDarts
        udtShell.NumFWaistDarts = udtDefault.NumFWaistDarts
        udtShell.NumBWaistDarts = udtDefault.NumBWaistDarts
        'Side seam points must be passed here instead of in Shell dialog box.
        udtShell.SideArmPoint = udtDefault.SideArmPoint
        udtShell.SideWaistPoint = udtDefault.SideWaistPoint
        udtShell.SideHipPoint = udtDefault.SideHipPoint
        udtShell.LowWaist = udtDefault.LowWaist
        udtShell.SsMove = udtDefault.SSMove
        udtShell.PantHemMove = udtDefault.PantHemMove
        udtShell.CfDrop = udtDefault.CfDrop
        udtShell.CbDrop = udtDefault.CbDrop
        udtShell.SsDrop = udtDefault.SsDrop
        udtShell.FCrotchExt = udtDefault.FCrotchExt
        udtShell.BCrotchExt = udtDefault.BCrotchExt

        ' HipShape is stored as the overlay's LowHipDepth, while HipDepth keeps its name.
        udtShell.LowHipDepth = udtDefault.HipShape
        udtShell.HipDepth = udtDefault.HipDepth
        ' The knee and pant values come from the shell fields that SaveFitDefaultGlobals reads
        ' from the shell combos, not from KneeWidth or KneeDepth.
        udtShell.KneeDepth = udtDefault.ShellKneeDepth
        udtShell.KneeWidth = udtDefault.ShellKneeWidth
        udtShell.PantsFinLength = udtDefault.ShellPantLength
        udtShell.PantsHemCir = udtDefault.ShellPantHemCir

        ' Chest and crotch line values are passed through unscaled, like everywhere else in this
        ' module.
        udtShell.WildCut = udtDefault.WildCut
        udtShell.FChestWidth = udtDefault.FChestWidth
        udtShell.BChestWidth = udtDefault.BChestWidth
        udtShell.FChestLevel = udtDefault.FChestLevel
        udtShell.BChestLevel = udtDefault.BChestLevel
        udtShell.FCrotchHeight = udtDefault.FCrotchHeight
        udtShell.BCrotchHeight = udtDefault.BCrotchHeight
        udtShell.FCrotchWidth = udtDefault.FCrotchWidth
        udtShell.BCrotchWidth = udtDefault.BCrotchWidth

    End Sub

End Module
