''' <summary>
''' Drives the style-option panel for historic garment collections. A style-group name from the form
''' picks which dependent settings and controls to adjust, and every path ends in
''' UpdateHistoricStyle. Choosing a new style runs a reset that first disables nearly every control
''' and writes default style codes and measurements, skipping the defaults when gbLoadStyle is set;
''' each PMB collection then re-enables its own controls. Later changes to closures, neckline,
''' collar, hem sweep, sleeves and cuffs enable the inputs those choices use and sometimes force
''' related codes. All state lives in the shared udtStyle, udtStyleText, udtSetting and udtDefault
''' records and in form controls, and displayed lengths are internal values multiplied by
''' udtGlobal.dUnits.
''' </summary>
Module modHistoricNavigation
    ''' <summary>
    ''' Entry point for a change in one style group. A group name that matches no case runs no
    ''' handler but still triggers the full update below.
    ''' </summary>
    Friend Sub SetHistoricStyleOptions(ByVal sStyleGroup As String)
        Select Case sStyleGroup
            Case "Style" : ResetHistoricStyles()
            Case "BClosure", "UClosure" : SetHistoricClosureStyles()
            Case "CollarStyle" : SetHistoricCollarStyles()
            ' Order matters for a front-neckline change. The depth is recalculated first, then the
            ' houppelande collar is chosen from the new neckline, and last the neck finish buttons
            ' are enabled and any finish that became disabled is replaced.
            Case "FNeck" : ChangeHistoricFrontNeckDepth() : SetHistoricCollarStylesByNeckline() : EnableNeckFinishesByNeckline()
            Case "HemSweep" : SetHistoricHemSweepOptions()
            Case "SleeveStyle" : SetHistoricSleeveStyles()
            Case "SleeveSeam" : SetHistoricSleeveSeams()
            Case "SleeveCuffs" : SetHistoricSleeveCuffStyles()
        End Select

        'Update everything
        UpdateHistoricStyle()
    End Sub
    ''' <summary>
    ''' Companion entry point for measurement-driven groups. ShoulderHeight matches a case with no
    ''' handler, so that group only causes the full update.
    ''' </summary>
    Friend Sub EnableHistoricSettingsByStyle(ByVal sStyleGroup As String)
        Select Case sStyleGroup
            Case "ComboLength" : SetComboGarmentLength()
            Case "ShoulderHeight"
            Case "ShoulderLength" : SetCollectionsComboShoulderLength()
            Case "ShoulderPoint" : SetCollectionsComboShoulderPoint()
        End Select

        'Update everything
        UpdateHistoricStyle()
    End Sub
    ''' <summary>
    ''' Rebuilds the panel for a newly chosen style. Everything is disabled first so each collection
    ''' branch starts from the same baseline, then the shared defaults and list boxes are reloaded,
    ''' then the collection's own controls are enabled. The summary flags are taken at the end
    ''' because they copy the Enabled state these steps leave behind.
    ''' </summary>
    Private Sub ResetHistoricStyles()
        'Enable the controls relevant to all collections
        EnableHistoricStyleSettings() : SetInitialHistoricOptions() : LoadHistoricSleevesListBox() : LoadHistoricSleeveCuffsListBox() : LoadHistoricCollarsListBox()

        ' Collections other than PMB01 to PMB04 keep the baseline disabled panel. Control enabling
        ' runs every time, but initial settings are applied only when gbLoadStyle is False, so a
        ' loaded style keeps its saved values.
        Select Case udtStyle.CollectionName
            Case "PMB01"
                EnableHistoricPMB01Controls()
                ' PMB01 alone also re-runs the neckline-based neck finish rules, after its initial
                ' settings have set the neckline.
                If gbLoadStyle = False Then InitialHistoricPMB01Settings() : EnableHistoricPMB01OptionsByStyle() : EnableNeckFinishesByNeckline()
            Case "PMB02"
                EnableHistoricPMB02Controls()
                If gbLoadStyle = False Then InitialHistoricPMB02Settings() : EnableHistoricPMB02OptionsByStyle()
            Case "PMB03"
                EnableHistoricPMB03Controls()
                If gbLoadStyle = False Then InitialHistoricPMB03Settings() : EnableHistoricPMB03OptionsByStyle()
            Case "PMB04"
                EnableHistoricPMB04Controls()
                If gbLoadStyle = False Then InitialHistoricPMB04Settings()
        End Select

        'Update Summary Options
        SetHistoricSummaryDetails()
    End Sub
    Private Sub EnableHistoricStyleSettings()
        ' Errors go to GeneralError with this method's name; controls after the failing line keep
        ' their previous Enabled state.
        Try
            ' Each helper disables only the indexed buttons it lists, so buttons outside those
            ' sets keep their current state.
            EnableHistoricFrontClosures(False) : EnableHistoricBackClosures(False) : EnableHistoricNecklines(False) : EnableHistoricNeckFinishes(False)
            EnableHistoricHemSweep(False) : EnableHistoricCollars(False) : EnableHistoricSleeveSeams(False)
            AllFormSettings.EnableArmShape(False) : AllFormSettings.EnableNeckShape()
            lstSleeveStyles.Enabled = False : lstSleeveCuffStyles.Enabled = False
            cmbChestEase.Enabled = False : cmbWaistEase.Enabled = False : cmbHipEase.Enabled = False : cmbCrotchEase.Enabled = False
            cmbFNeckDepth.Enabled = False : cmbBNeckDepth.Enabled = False : cmbNeckWidth.Enabled = False : cmbCollar.Enabled = False
            cmbShoulderHeight.Enabled = False : cmbShoulderLength.Enabled = False : cmbShoulderPoint.Enabled = False
            cmbBodiceLength.Enabled = False : cmbCfLength.Enabled = False : cmbSkirtLength.Enabled = False : txtTrainLength.Enabled = False
            cmbArmhole.Enabled = False : cmbRaiseWaist.Enabled = False
            cmbTorsoCir.Enabled = False : cmbBustCupAdj.Enabled = False : cmbButton.Enabled = False
            cmbBodiceGathers.Enabled = False : cmbSkirtGathers.Enabled = False : cmbCfWaistDepth.Enabled = False : cmbCbWaistDepth.Enabled = False
            cmbFlare.Enabled = False : cmbGodetHeight.Enabled = False : cmbGodetWidth.Enabled = False
            cmbSideArmPoint.Enabled = False : cmbSideWaistPoint.Enabled = False : cmbSideHipPoint.Enabled = False
            cmbFlare.Enabled = False : cmbGodetHeight.Enabled = False : cmbGodetWidth.Enabled = False
            cmbFUDartLength.Enabled = False : cmbFLDartLength.Enabled = False : cmbBUDartLength.Enabled = False : cmbBLDartLength.Enabled = False
            cmbDartPtVert.Enabled = False : cmbDartPtHorz.Enabled = False : cmbDartOverride.Enabled = False : cmbBustCupAdj.Enabled = False
            txtSleeveLength.Enabled = False : txtSleeveHemCir.Enabled = False
            cmbSleeveCapHeight.Enabled = False : cmbSleeveElbowCir.Enabled = False : cmbSleeveElbowDepth.Enabled = False : cmbSleeveFlare.Enabled = False
            cmbSleeveGathers.Enabled = False
            cmbSleeveCuffWidth.Enabled = False : cmbSleeveCuffLength.Enabled = False
            cmbALength.Enabled = False : cmbAWidth.Enabled = False : cmbACircum.Enabled = False : cmbAHeight.Enabled = False : cmbADepth.Enabled = False
            cmbRuffleWidth.Enabled = False : cmbRuffleGathers.Enabled = False
            CorsetTabBtns(1).Enabled = False : CorsetTabBtns(2).Enabled = False
            chkLacingAdj.Enabled = False
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Copies UStyle into LStyle on every call; all other resets run only when no saved style is
    ''' being loaded. Each default is written to udtStyle or udtSetting, mirrored in udtStyleText,
    ''' and shown by checking the matching button or list item, so the record and the form agree.
    ''' </summary>
    Private Sub SetInitialHistoricOptions()
        udtStyleText.LStyle = udtStyleText.UStyle
        If gbLoadStyle = False Then
            udtSetting.StretchReduction = 1 : udtStyleText.StretchFactor = "No Stretch" : udtStyle.FDarts = 0 : udtStyle.BDarts = 0 : udtSetting.HemWidth = udtSetting.SeamAll
            ' The godet height starts at half of gdSideseam; for example, a side seam of 20 gives
            ' a godet height of 10.
            udtSetting.GodetHeight = gdSideseam / 2 : udtSetting.GodetWidth = 3 : udtStyle.BDarts = 0 : udtStyleText.BDarts = "No Darts"
            ' The button array is indexed by the stored code, so checking element
            ' udtStyle.UClosure shows the code that was just stored.
            udtStyle.UClosure = 0 : udtStyleText.UClosure = "Cut on Fold" : UClosureBtns(udtStyle.UClosure).Checked = True
            udtStyle.BClosure = 0 : udtStyleText.BClosure = "Cut on Fold" : BClosureBtns(udtStyle.BClosure).Checked = True
            udtStyle.HemlineSweep = 2 : udtStyleText.HemlineSweep = "Flared" : HemSweepBtns(2).Checked = True
            udtStyle.FNeckline = 1 : udtStyleText.FNeckline = "Round" : FNeckBtns(udtStyle.FNeckline).Checked = True
            udtStyle.BNeckline = 1 : udtStyleText.BNeckline = "Round"
            udtStyle.NeckFinish = 0 : udtStyleText.NeckFinish = "No Finish" : NeckFinishBtns(udtStyle.NeckFinish).Checked = True
            udtStyle.CollarStyle = 0 : udtStyleText.CollarStyle = "No Collar" : lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
            udtStyle.SleeveSeam = 7 : udtStyleText.SleeveSeam = "Cut On" : SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
            udtStyle.SleeveStyle = 0 : udtStyleText.SleeveStyle = "No Sleeve" : lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            udtStyle.SleeveCuff = 0 : udtStyleText.SleeveCuff = "No Finish" : lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
            udtStyle.CorsetTabs = 1 : udtStyleText.CorsetTabs = "Sewn On" : CorsetTabBtns(udtStyle.CorsetTabs).Checked = True
            udtStyle.SleeveHemShape = 1 : udtStyleText.SleeveHemShape = "Straight" : udtStyle.HemlineTreatment = 0 : udtStyleText.HemlineTreatment = String.Empty
            udtStyle.ArmholeType = 1 : udtStyle.DolmanSleeveStyle = 1 : udtStyle.ULength = 1 : udtStyle.FWaistStyle = 1 : udtStyle.BWaistStyle = 1
            udtStyle.KimonoStyle = 1 : udtStyle.NumFTorsoDarts = 1 : udtStyle.NumBTorsoDarts = 1 : giArmPieceType = 1 : giNeckPieceType = 1
            cmbBustCupAdj.Text = udtMeas.BraCupSize
            ' Neck depths are recomputed after the neckline codes above are set. The finished
            ' length is recalculated only when gbLengthChanged is True.
            ChangeHistoricFrontNeckDepth() : ChangeHistoricBackNeckDepth() : If gbLengthChanged = True Then ChangeHistoricFinishedLength()

            ' Values are kept in internal units and multiplied by udtGlobal.dUnits only for
            ' display. RoundNum is applied to the ease values, while the neck and shoulder values
            ' below are shown without rounding.
            udtSetting.ChestEase = udtDefault.ChestEase : udtSetting.WaistEase = udtDefault.WaistEase : udtSetting.HipEase = udtDefault.HipEase
            cmbChestEase.Text = RoundNum(udtSetting.ChestEase * udtGlobal.dUnits).ToString : cmbWaistEase.Text = RoundNum(udtSetting.WaistEase * udtGlobal.dUnits).ToString
            cmbHipEase.Text = RoundNum(udtSetting.HipEase * udtGlobal.dUnits).ToString
            udtSetting.FNeckDepth = udtDefault.FNeckDepth : udtSetting.BNeckDepth = udtDefault.BNeckDepth : udtSetting.NeckWidth = udtDefault.NeckWidth
            cmbFNeckDepth.Text = (udtSetting.FNeckDepth * udtGlobal.dUnits).ToString : cmbBNeckDepth.Text = (udtSetting.BNeckDepth * udtGlobal.dUnits).ToString
            cmbNeckWidth.Text = (udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            udtSetting.SSMove = 0 : udtSetting.CfDrop = 0 : udtSetting.CbDrop = 0 : udtSetting.SsDrop = 0
            ' The torso dart counts were set to 1 earlier in this block and are overwritten with 0
            ' here, so 0 is the value left.
            udtStyle.NumFTorsoDarts = 0 : udtStyle.NumBTorsoDarts = 0
            udtSetting.ShoulderHeight = udtDefault.ShoulderHeight : udtSetting.ShoulderLength = udtDefault.ShoulderLength : udtSetting.ShoulderPoint = udtDefault.ShoulderPoint
            cmbShoulderHeight.Text = (udtSetting.ShoulderHeight * udtGlobal.dUnits).ToString : cmbShoulderLength.Text = (udtSetting.ShoulderLength * udtGlobal.dUnits).ToString
            cmbShoulderPoint.Text = (udtSetting.ShoulderPoint * udtGlobal.dUnits).ToString
            udtSetting.Armdrop = 0 : cmbArmhole.Text = "0"
            udtSetting.SleeveLength = udtDefault.SleeveWristLen : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
            udtSetting.SleeveHemCir = udtDefault.SleeveWristHem : txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
            ' CInt rounds to the nearest whole number, with ties going to even, so the train and
            ' bodice boxes hold integers.
            udtSetting.TrainLength = 0 : txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
            ' The bodice length box shows the back length measurement plus the finish allowance.
            ' With Cb 16, FinLength 4 and dUnits 1, the box reads 20.
            udtSetting.FinLength = udtDefault.FinLength : cmbBodiceLength.Text = CInt((udtMeas.Cb + udtSetting.FinLength) * udtGlobal.dUnits).ToString
        End If
    End Sub
    ''' <summary>
    ''' Enables the cuff size boxes by cuff code. Codes 1 and 3 use both length and width; 5, 11,
    ''' 16, 21 and 22 use width only; every other code, including 0, uses neither.
    ''' </summary>
    Friend Sub SetHistoricSleeveCuffStyles()
        Select Case udtStyle.SleeveCuff
            Case 1, 3 : cmbSleeveCuffLength.Enabled = True : cmbSleeveCuffWidth.Enabled = True
            Case 5, 11, 16, 21, 22 : cmbSleeveCuffLength.Enabled = False : cmbSleeveCuffWidth.Enabled = True
            Case Else : cmbSleeveCuffLength.Enabled = False : cmbSleeveCuffWidth.Enabled = False
        End Select
    End Sub
    ''' <summary>
    ''' The collar list is reloaded on every call, including calls that disable the controls.
    ''' </summary>
    Friend Sub EnableHistoricCollars(ByVal bEnabled As Boolean)
        Try
            LoadHistoricCollarsListBox() : cmbCollar.Enabled = bEnabled : lstCollarStyles.Enabled = bEnabled
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Covers neck finish buttons 0 to 3. EnableNeckFinishesByNeckline uses it for its all-on and
    ''' all-off cases.
    ''' </summary>
    Friend Sub EnableHistoricNeckFinishes(ByVal bEnabled As Boolean)
        Try
            NeckFinishBtns(0).Enabled = bEnabled : NeckFinishBtns(1).Enabled = bEnabled : NeckFinishBtns(2).Enabled = bEnabled
            NeckFinishBtns(3).Enabled = bEnabled
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only front neckline buttons 1, 2, 3, 5, 6, 28 and 37 are toggled, the same codes
    ''' EnableNeckFinishesByNeckline handles.
    ''' </summary>
    Friend Sub EnableHistoricNecklines(ByVal bEnabled As Boolean)
        Try
            FNeckBtns(1).Enabled = bEnabled : FNeckBtns(2).Enabled = bEnabled : FNeckBtns(3).Enabled = bEnabled
            FNeckBtns(5).Enabled = bEnabled : FNeckBtns(6).Enabled = bEnabled : FNeckBtns(28).Enabled = bEnabled
            FNeckBtns(37).Enabled = bEnabled
            AllFormSettings.EnableNeckShape()
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Only sleeve seam buttons 7, 8 and 9 are toggled. SetInitialHistoricOptions defaults the seam
    ''' to 7, and the dolman branch of SetHistoricSleeveStyles selects 7 or 8.
    ''' </summary>
    Friend Sub EnableHistoricSleeveSeams(ByVal bEnabled As Boolean)
        Try
            SleeveSeamBtns(7).Enabled = bEnabled : SleeveSeamBtns(8).Enabled = bEnabled : SleeveSeamBtns(9).Enabled = bEnabled
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Front closure codes 0, 1, 3, 15, 17 and 18 are toggled together. SetHistoricClosureStyles
    ''' decides which follow-up inputs each code needs.
    ''' </summary>
    Friend Sub EnableHistoricFrontClosures(ByVal bEnabled As Boolean)
        Try
            UClosureBtns(0).Enabled = bEnabled : UClosureBtns(3).Enabled = bEnabled : UClosureBtns(1).Enabled = bEnabled
            UClosureBtns(18).Enabled = bEnabled : UClosureBtns(17).Enabled = bEnabled : UClosureBtns(15).Enabled = bEnabled
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back closure codes 0, 1, 2, 3, 16 and 20 are toggled together. Of these, only 1 (zipper
    ''' type) and 3 (button) enable extra inputs in SetHistoricClosureStyles.
    ''' </summary>
    Friend Sub EnableHistoricBackClosures(ByVal bEnabled As Boolean)
        Try
            BClosureBtns(0).Enabled = bEnabled : BClosureBtns(1).Enabled = bEnabled : BClosureBtns(3).Enabled = bEnabled
            BClosureBtns(16).Enabled = bEnabled : BClosureBtns(20).Enabled = bEnabled : BClosureBtns(2).Enabled = bEnabled
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Hem sweep buttons 1, 2 and 4 are toggled. SetHistoricHemSweepOptions gives sweep 2 the flare
    ''' box and sweep 4 the godet boxes.
    ''' </summary>
    Friend Sub EnableHistoricHemSweep(ByVal bEnabled As Boolean)
        Try
            HemSweepBtns(1).Enabled = bEnabled : HemSweepBtns(2).Enabled = bEnabled : HemSweepBtns(4).Enabled = bEnabled
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Enables the flare or godet inputs from the sweep code, then sets a matching train length for
    ''' the listed gown styles.
    ''' </summary>
    Private Sub SetHistoricHemSweepOptions()
        Try
            Select Case udtStyle.HemlineSweep
                Case 2 : cmbFlare.Enabled = True : cmbGodetHeight.Enabled = False : cmbGodetWidth.Enabled = False
                Case 4 : cmbFlare.Enabled = False : cmbGodetHeight.Enabled = True : cmbGodetWidth.Enabled = True
                Case Else : cmbFlare.Enabled = False : cmbGodetHeight.Enabled = False : cmbGodetWidth.Enabled = False
            End Select
            ' Styles not in this list leave the train length unchanged.
            Select Case udtStyleText.UStyle
                Case "12th Bliaut 3", "12th Bliaut 2", "12th Early Gown", "12th Late Gown", "13th Gown", "14th Side Lace Gown",
                     "14th Sideless Gown 1", "14th Sideless Gown 2", "15th Houppelande", "15th Gown", "15th Kirtle",
                     "15th Late Gown", "Cyclas", "16th Early Gown",
                     "16th Empire Gown", "16th Mid Gown", "16th Late Gown", "17th Early Gown 1", "17th Mid Gown",
                     "18th Early Gown", "18th Late Gown", "19th Early Gown", "19th Late Gown"
                    ' For sweep 2, an existing nonzero train is kept and a zero train becomes 8;
                    ' any other sweep clears the train to 0. With dUnits 1, the box then shows 8.
                    Select Case udtStyle.HemlineSweep
                        Case 2
                            If udtSetting.TrainLength = 0 Then udtSetting.TrainLength = 8
                            txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                        Case Else
                            udtSetting.TrainLength = 0 : txtTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    End Select
                Case Else
            End Select
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets which closure-dependent inputs are available and keeps the neck finish consistent with
    ''' the chosen closures.
    ''' </summary>
    Private Sub SetHistoricClosureStyles()
        Try
            ' The button box is first set from the front closure, and the back-closure check below
            ' can only switch it on. The net result is that it is enabled when UClosure is 1 or
            ' BClosure is 3.
            Select Case udtStyle.UClosure
                Case 1 : cmbButton.Enabled = True
                Case Else : cmbButton.Enabled = False
            End Select
            ' The zipper type box is enabled for front closure 3 or 5, or for back closure 1.
            If udtStyle.UClosure = 3 Or udtStyle.UClosure = 5 Or udtStyle.BClosure = 1 Then
                cmbZipperType.Enabled = True
            Else : cmbZipperType.Enabled = False
            End If
            Select Case udtStyle.BClosure
                Case 3 : cmbButton.Enabled = True
                Case Else
            End Select
            ' Neck finish 2 is allowed only when both closures are 0; otherwise a selected finish
            ' 2 is replaced by finish 1 and its button checked. EnableNeckFinishesByNeckline also
            ' sets this button, so whichever runs later decides its state.
            If udtStyle.UClosure = 0 And udtStyle.BClosure = 0 Then
                NeckFinishBtns(2).Enabled = True
            Else
                NeckFinishBtns(2).Enabled = False
                If udtStyle.NeckFinish = 2 Then udtStyle.NeckFinish = 1 : udtStyleText.NeckFinish = "Neck Facing" : NeckFinishBtns(udtStyle.NeckFinish).Checked = True
            End If
        Catch Ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodBase.GetCurrentMethod.Name : GeneralError(sFunctionName, Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Applies per-style sleeve defaults for the selected sleeve code. DolmanSleeveStyle is copied
    ''' from SleeveStyle first so the dolman branch below can select on it. The cuff list is
    ''' reloaded at the end so it reflects the sleeve settings made here.
    ''' </summary>
    Private Sub SetHistoricSleeveStyles()
        LoadHistoricSleevesListBox() : udtStyle.DolmanSleeveStyle = udtStyle.SleeveStyle
        Select Case udtStyleText.UStyle
            Case "Classic Chemise"
                Select Case udtStyle.SleeveStyle
                    ' Classic Chemise sleeves are 6 longer than the default wrist length; a wrist
                    ' length of 22 gives 28 before unit conversion.
                    Case 1 : udtStyle.SleeveHemShape = 1 : udtSetting.SleeveLength = udtDefault.SleeveWristLen + 6 : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    Case 2 : udtStyle.SleeveHemShape = 3 : cmbSleeveGathers.Enabled = True : udtSetting.SleeveLength = udtDefault.SleeveWristLen + 6 : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        udtSetting.SleeveGathers = 2 : cmbSleeveGathers.Text = CInt(udtSetting.SleeveGathers * udtGlobal.dUnits).ToString
                    Case 3 : udtStyle.SleeveHemShape = 1 : txtSleeveHemCir.Enabled = True : udtSetting.SleeveHemCir = udtDefault.SleeveWristHem : txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen + 6 : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                End Select
            Case "Shift"
                Select Case udtStyle.SleeveStyle
                    ' Shift sleeves 1 and 2 set different seam codes. Sleeve 3 only clears the
                    ' hem-shape text and leaves the length and seam as they were.
                    Case 1 : udtStyleText.SleeveHemShape = "Gathered" : udtStyle.SleeveSeam = 2 : txtSleeveLength.Enabled = True
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        cmbSleeveGathers.Enabled = True
                    Case 2 : udtStyle.SleeveSeam = 1 : txtSleeveLength.Enabled = True : txtSleeveHemCir.Enabled = True
                        udtSetting.SleeveHemCir = udtDefault.SleeveWristHem : txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen + 6 : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                    Case 3 : udtStyleText.SleeveHemShape = String.Empty
                End Select
            Case "11th Gown", "12th Early Gown"
                ' Both styles reset to seam 7 first. Sleeve 5 below replaces this with seam 8 and
                ' disables the seam buttons.
                EnableHistoricSleeveSeams(True) : udtStyle.SleeveSeam = 7 : udtStyleText.SleeveSeam = "Cut On" : SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                txtSleeveHemCir.Enabled = True : cmbSleeveGathers.Enabled = False
                udtSetting.SleeveLength = udtDefault.SleeveWristLen : txtSleeveLength.Text = (udtSetting.SleeveLength * udtGlobal.dUnits).ToString 'Resetting to Meas
                Select Case udtStyle.DolmanSleeveStyle
                    Case 1
                        Select Case udtStyleText.UStyle
                            ' For the 12th Early Gown, sleeves 1 to 3 use a hem circumference of
                            ' twice the knee length plus back length, e.g. (30 + 16) × 2 = 92, and
                            ' the flare box is disabled. Other styles use the wrist hem, 35 or 40.
                            Case "12th Early Gown" : udtSetting.SleeveHemCir = (udtDefault.SheathKneeLen + udtMeas.Cb) * 2 : cmbFlare.Enabled = False
                            Case Else : udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                        End Select
                        txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    Case 2
                        Select Case udtStyleText.UStyle
                            Case "12th Early Gown" : udtSetting.SleeveHemCir = (udtDefault.SheathKneeLen + udtMeas.Cb) * 2 : cmbFlare.Enabled = False
                            Case Else : udtSetting.SleeveHemCir = 35
                        End Select
                        txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    Case 3
                        Select Case udtStyleText.UStyle
                            Case "12th Early Gown" : udtSetting.SleeveHemCir = (udtDefault.SheathKneeLen + udtMeas.Cb) * 2 : cmbFlare.Enabled = False
                            Case Else : udtSetting.SleeveHemCir = 40
                        End Select
                        txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    ' Sleeve 4 is 15 longer than the wrist length and has a fixed hem of 15. For
                    ' the 12th Early Gown, the flare box is also enabled and set to 20.
                    Case 4 : udtSetting.SleeveLength = udtDefault.SleeveWristLen + 15 : txtSleeveLength.Text = (udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        udtSetting.SleeveHemCir = 15 : txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        Select Case udtStyleText.UStyle
                            Case "12th Early Gown" : cmbFlare.Enabled = True : udtSetting.HemFlare = 20
                                cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                        End Select
                    ' Sleeve 5 disables hem circumference input, enables gathers, adds 5 to the
                    ' length and switches to seam 8, while the seam buttons stay disabled.
                    Case 5 : EnableHistoricSleeveSeams(False) : txtSleeveHemCir.Enabled = False : cmbSleeveGathers.Enabled = True
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen + 5 : txtSleeveLength.Text = (udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                        udtStyle.SleeveSeam = 8 : udtStyleText.SleeveSeam = "Sewn On" : SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
                        Select Case udtStyleText.UStyle
                            Case "12th Early Gown" : cmbFlare.Enabled = True : udtSetting.HemFlare = 20
                                cmbFlare.Text = CInt(udtSetting.HemFlare * udtGlobal.dUnits).ToString
                        End Select
                End Select
            ' The wrist length and hem are restored and elbow depth is enabled before the sleeve
            ' cases override them, so switching sleeves does not carry over an earlier sleeve's
            ' value for these fields.
            Case "16th Empire Gown" : cmbSleeveElbowDepth.Enabled = True : cmbSleeveFlare.Enabled = False : cmbSleeveElbowCir.Enabled = False
                txtSleeveHemCir.Enabled = True : udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
                txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString : txtSleeveLength.Enabled = True
                udtSetting.SleeveLength = udtDefault.SleeveWristLen : txtSleeveLength.Text = RoundNum(udtSetting.SleeveLength * udtGlobal.dUnits).ToString
                Select Case udtStyle.SleeveStyle
                    Case 3, 7 : cmbSleeveElbowDepth.Enabled = False
                    Case 8 : cmbSleeveElbowDepth.Enabled = False : udtSetting.SleeveHemCir = 40 : txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                    ' Sleeve 9 takes its elbow depth and elbow circumference from the short-sleeve
                    ' length and hem defaults.
                    Case 9 : cmbSleeveElbowCir.Enabled = True : udtSetting.SleeveHemCir = 40 : txtSleeveHemCir.Text = RoundNum(udtSetting.SleeveHemCir * udtGlobal.dUnits).ToString
                        udtSetting.SleeveElbowDepth = udtDefault.SleeveShortLen : cmbSleeveElbowDepth.Text = RoundNum(udtSetting.SleeveElbowDepth * udtGlobal.dUnits).ToString
                        udtSetting.SleeveElbowCir = udtDefault.SleeveShortHem : cmbSleeveElbowCir.Text = RoundNum(udtSetting.SleeveElbowCir * udtGlobal.dUnits).ToString
                    ' Sleeve 10 swaps hem circumference input for a sleeve flare of 25 and adds 10
                    ' to the wrist length.
                    Case 10 : txtSleeveHemCir.Enabled = False : cmbSleeveFlare.Enabled = True : cmbSleeveElbowCir.Enabled = True
                        udtSetting.SleeveFlare = 25 : cmbSleeveFlare.Text = RoundNum(CInt(udtSetting.SleeveFlare * udtGlobal.dUnits)).ToString
                        udtSetting.SleeveLength = udtDefault.SleeveWristLen + 10 : txtSleeveLength.Text = RoundNum(CInt(udtSetting.SleeveLength * udtGlobal.dUnits)).ToString
                End Select
            ' The 19th Early Gown resets the cuff code, hem shape and seam, then selects on the
            ' sleeve style text rather than the code. Cut On Cuff keeps those resets as they are.
            Case "19th Early Gown"
                udtStyle.SleeveCuff = 0 : udtStyleText.SleeveHemShape = "Straight" : cmbSleeveElbowDepth.Enabled = False : udtStyle.SleeveSeam = 1
                Select Case udtStyleText.SleeveStyle
                    ' Gathered sleeves get cuff code 16, one of the codes that enables only the
                    ' cuff width box.
                    Case "Gathered"
                        udtStyle.SleeveCuff = 16 : udtStyleText.SleeveCuff = "Ruffle"
                        udtStyleText.SleeveHemShape = "Gathered"
                    Case "Shirred"
                        udtStyleText.SleeveHemShape = "Gathered" : udtStyle.SleeveSeam = 2
                    Case "Cut On Cuff"
                    Case "Juliet"
                        cmbSleeveElbowDepth.Enabled = True
                End Select
            Case Else

        End Select

        ' Reloaded after the sleeve changes so the cuff list matches the final sleeve state.
        LoadHistoricSleeveCuffsListBox()
    End Sub
    ''' <summary>
    ''' Front neckline 39 and back neckline 19 are paired with the Cut On Stand collar. Any other
    ''' collar restores them to 1 only if they still hold those codes, so a neckline chosen some
    ''' other way is kept.
    ''' </summary>
    Private Sub SetHistoricCollarStyles()
        If udtStyleText.CollarStyle = "Cut On Stand" Then
            udtStyle.FNeckline = 39 : udtStyle.BNeckline = 19
        Else
            If udtStyle.FNeckline = 39 Then udtStyle.FNeckline = 1
            If udtStyle.BNeckline = 19 Then udtStyle.BNeckline = 1
        End If
        ' Collar code 0 disables the collar width box; any other collar enables it.
        Select Case udtStyle.CollarStyle
            Case 0 : cmbCollar.Enabled = False : Exit Sub
            Case Else : cmbCollar.Enabled = True
        End Select
    End Sub
    ''' <summary>
    ''' Only the 15th Houppelande links collar to neckline: front neckline 1 selects collar 13, and
    ''' any other neckline clears the collar. The collar list box and width box are not updated
    ''' here.
    ''' </summary>
    Private Sub SetHistoricCollarStylesByNeckline()
        Select Case udtStyleText.UStyle
            Case "15th Houppelande"
                If udtStyle.FNeckline = 1 Then
                    udtStyle.CollarStyle = 13 : udtStyleText.CollarStyle = "Flat"
                Else
                    udtStyle.CollarStyle = 0 : udtStyleText.CollarStyle = String.Empty
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Enables neck finish buttons 0 to 3 from the front neckline code and moves the selection off
    ''' any finish that becomes disabled.
    ''' </summary>
    Private Sub EnableNeckFinishesByNeckline()
        Select Case udtStyle.FNeckline
            Case 1 : EnableHistoricNeckFinishes(True)
            ' Neckline 2 disables finish 2 and replaces a selected 2 with 1.
            Case 2 : NeckFinishBtns(0).Enabled = True : NeckFinishBtns(1).Enabled = True
                NeckFinishBtns(2).Enabled = False : NeckFinishBtns(3).Enabled = True
                If udtStyle.NeckFinish = 2 Then udtStyle.NeckFinish = 1 : udtStyleText.NeckFinish = "Neck Facing" : NeckFinishBtns(udtStyle.NeckFinish).Checked = True
            ' Neckline 37 disables finish 0 and replaces a selected 0 with 1.
            Case 37 : NeckFinishBtns(0).Enabled = False : NeckFinishBtns(1).Enabled = True
                NeckFinishBtns(2).Enabled = True : NeckFinishBtns(3).Enabled = True
                If udtStyle.NeckFinish = 0 Then udtStyle.NeckFinish = 1 : udtStyleText.NeckFinish = "Neck Facing" : NeckFinishBtns(udtStyle.NeckFinish).Checked = True
            ' These necklines disable all four buttons yet still force finish 1 and check its
            ' button, so the finish cannot be changed while they are selected.
            Case 3, 5, 6, 28 : EnableHistoricNeckFinishes(False) : udtStyle.NeckFinish = 1 : udtStyleText.NeckFinish = "Neck Facing" : NeckFinishBtns(udtStyle.NeckFinish).Checked = True
            Case Else : EnableHistoricNeckFinishes(True)
        End Select
    End Sub
    ''' <summary>
    ''' Only the 12th Early Gown reacts: seams 8 and 9 enable the flare box, and other seams disable
    ''' it.
    ''' </summary>
    Private Sub SetHistoricSleeveSeams()
        Select Case udtStyleText.UStyle
            Case "12th Early Gown"
                Select Case udtStyle.SleeveSeam
                    Case 8, 9 : cmbFlare.Enabled = True
                    Case Else : cmbFlare.Enabled = False
                End Select
            Case Else
        End Select
    End Sub
    ''' <summary>
    ''' Copies each control's Enabled flag into udtSumDetails, and the accessory flags into
    ''' udtAccess, so it must run after all enabling. It is called only from ResetHistoricStyles, so
    ''' later group changes do not refresh these flags.
    ''' </summary>
    Private Sub SetHistoricSummaryDetails()
        udtSumDetails.Seams = cmbSeams.Enabled : udtSumDetails.ChestEase = cmbChestEase.Enabled : udtSumDetails.WaistEase = cmbWaistEase.Enabled
        udtSumDetails.HipEase = cmbHipEase.Enabled : udtSumDetails.CrotchEase = cmbCrotchEase.Enabled : udtSumDetails.FNeckDepth = cmbFNeckDepth.Enabled
        udtSumDetails.BNeckDepth = cmbBNeckDepth.Enabled : udtSumDetails.NeckWidth = cmbNeckWidth.Enabled
        udtSumDetails.CollarWidth = cmbCollar.Enabled : udtSumDetails.ShoulderHeight = cmbShoulderHeight.Enabled
        udtSumDetails.ShoulderLength = cmbShoulderLength.Enabled : udtSumDetails.ShoulderPoint = cmbShoulderPoint.Enabled
        udtSumDetails.Armhole = cmbArmhole.Enabled : udtSumDetails.RaiseWaistline = cmbRaiseWaist.Enabled
        udtSumDetails.Button = cmbButton.Enabled : udtSumDetails.BodiceGathers = cmbBodiceGathers.Enabled : udtSumDetails.SkirtGathers = cmbSkirtGathers.Enabled
        udtSumDetails.BodiceLength = cmbBodiceLength.Enabled : udtSumDetails.CfLength = cmbCfLength.Enabled : udtSumDetails.SkirtLength = cmbSkirtLength.Enabled
        udtSumDetails.TrainLength = txtTrainLength.Enabled : udtSumDetails.Flare = cmbFlare.Enabled : udtSumDetails.GodetHeight = cmbGodetHeight.Enabled
        udtSumDetails.GodetWidth = cmbGodetWidth.Enabled : udtSumDetails.CfWaistDepth = cmbCfWaistDepth.Enabled : udtSumDetails.CbWaistDepth = cmbCbWaistDepth.Enabled
        udtSumDetails.FLDartLength = cmbFLDartLength.Enabled : udtSumDetails.FUDartLength = cmbFUDartLength.Enabled
        udtSumDetails.BLDartLength = cmbBLDartLength.Enabled : udtSumDetails.BUDartLength = cmbBUDartLength.Enabled
        udtSumDetails.DartPtVert = cmbDartPtVert.Enabled : udtSumDetails.DartPtHorz = cmbDartPtHorz.Enabled
        udtSumDetails.SleeveHemCir = txtSleeveHemCir.Enabled : udtSumDetails.SleeveLength = txtSleeveLength.Enabled
        udtSumDetails.SleeveCuffWidth = cmbSleeveCuffWidth.Enabled : udtSumDetails.SleeveCuffLength = cmbSleeveCuffLength.Enabled
        udtSumDetails.SleeveCapHeight = cmbSleeveCapHeight.Enabled : udtSumDetails.SleeveGathers = cmbSleeveGathers.Enabled
        udtSumDetails.SleeveFlare = cmbSleeveFlare.Enabled : udtSumDetails.SleeveElbowCir = cmbSleeveElbowCir.Enabled
        udtSumDetails.SleeveElbowDepth = cmbSleeveElbowDepth.Enabled : udtSumDetails.RuffleWidth = cmbRuffleWidth.Enabled
        udtSumDetails.RuffleGathers = cmbRuffleGathers.Enabled
        udtAccess.bWidth = cmbAWidth.Enabled : udtAccess.bLength = cmbALength.Enabled : udtAccess.bCircum = cmbACircum.Enabled
        udtAccess.bDepth = cmbADepth.Enabled : udtAccess.bHeight = cmbAHeight.Enabled
    End Sub

End Module
