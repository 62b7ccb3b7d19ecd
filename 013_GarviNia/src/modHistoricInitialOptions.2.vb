' Applies the fixed defaults that go with the historic style named in udtStyleText.UStyle. Each
' case writes a numeric code into udtStyle and its matching label into udtStyleText, then checks
' the matching radio button or list entry so the form shows the same choice. The corset cases also
' disable the shaping boxes and zero both their text and their udtSetting values. Two later Select
' blocks then re-enable the waist-depth boxes that those corsets still use. Any exception is
' passed to GeneralError rather than escaping to the caller.
Partial Module modHistoricInitialOptions
    ''' <summary>
    ''' Style names that match no case leave every style field and control unchanged, apart from the
    ''' sloper box enabled below.
    ''' </summary>
    Friend Sub EnableHistoricPMB03OptionsByStyle()
        ' Runs before the Try, so the sloper box is enabled even if a later step throws.
        tbSloper.Enabled = True

        ''Historic Patterns
        Try
            ' Matching is an exact string comparison against the displayed style name, so any
            ' spelling difference falls through without a default.
            Select Case udtStyleText.UStyle
                Case "Classic Chemise"
                    ' Code and label are always set as a pair, so udtStyle and udtStyleText stay
                    ' in agreement for the same option.
                    udtStyle.SleeveStyle = 1
                    udtStyleText.SleeveStyle = "Straight"
                    udtStyle.SleeveSeam = 2
                    udtStyleText.SleeveSeam = "Straight"
                    udtStyle.SleeveCuff = 3
                    udtStyleText.SleeveCuff = "Band"
                    ' Selecting by the label text only works if the cuff list already contains an
                    ' item equal to that string.
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                    udtStyle.SleeveHemShape = 3
                    udtStyleText.SleeveHemShape = "Gathered"
                Case "Yoked Chemise"
                    udtStyle.SleeveCuff = 3
                    udtStyleText.SleeveCuff = "Band"
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                    udtStyle.SleeveSeam = 2
                    udtStyleText.SleeveSeam = "Straight"
                Case "Raglan Chemise"
                    udtStyle.SleeveSeam = 2
                    udtStyleText.SleeveSeam = "Straight"
                    udtStyle.SleeveCuff = 3
                    udtStyleText.SleeveCuff = "Band"
                    lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff
                Case "Partlet"
                    udtStyle.UClosure = 18
                    ' A literal index is used here, but it matches the code just stored, as the
                    ' other cases do by indexing with udtStyle.UClosure.
                    UClosureBtns(18).Checked = True
                    udtStyleText.UClosure = "Front Hooks"
                Case "Sleeveless Partlet"
                    udtStyle.UClosure = 18
                    UClosureBtns(18).Checked = True
                    udtStyleText.UClosure = "Front Hooks"
                Case "Gathered Partlet"
                    udtStyle.UClosure = 18
                    UClosureBtns(18).Checked = True
                    udtStyleText.UClosure = "Front Hooks"
                Case "Bliaut Corset"
                    udtStyle.BClosure = 16
                    udtStyleText.BClosure = "Back Lacing"
                    ' Indexing the button array with the stored code keeps the checked button and
                    ' the numeric setting from drifting apart.
                    BClosureBtns(udtStyle.BClosure).Checked = True
                Case "Renaissance Stay"
                    udtStyle.CorsetTabs = 1
                    udtStyleText.CorsetTabs = "Sewn On"
                    CorsetTabBtns(udtStyle.CorsetTabs).Checked = True
                Case "Waist Cincher"
                    udtStyle.UClosure = 15
                    udtStyleText.UClosure = "Front Opening"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 16
                    udtStyleText.BClosure = "Back Lacing"
                    BClosureBtns(udtStyle.BClosure).Checked = True
                Case "Crinoline"
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                Case "Petticoat"
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                Case "Dirndl"
                    udtStyle.UClosure = 0
                    udtStyleText.UClosure = "No Closure"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                Case "Combination"
                    udtStyle.UClosure = 1
                    udtStyleText.UClosure = "Front Buttons"
                    UClosureBtns(udtStyle.UClosure).Checked = True
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                    ' Index 0 equals the BClosure code set two lines above, the same "No Closure"
                    ' pairing used for UClosure in the Crinoline case.
                    BClosureBtns(0).Checked = True
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
                    udtStyle.SleeveStyle = 7
                    udtStyleText.SleeveStyle = "Cap"
                    udtStyle.SleeveSeam = 2
                    udtStyleText.SleeveSeam = "Straight"

                ' These corsets zero and lock the armhole, shoulder and side hip settings, but
                ' leave the side arm and side waist boxes untouched, unlike the 18th Corset case.
                Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2"
                    ''seamline corsets -- disable Armhole, Shoulder and side hip settings
                    udtStyle.ArmholeType = 0
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    udtSetting.Armdrop = 0
                    ' Each box gets its text set to "0" alongside its udtSetting field, so the
                    ' displayed value matches the stored one.
                    cmbArmhole.Text = "0"
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0

                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = "0"
                    udtSetting.SideHipPoint = 0

                    If udtStyleText.UStyle = "16th Late Corset" Then
                        udtSetting.CfWaistDepth = 5
                        ' The stored depth is scaled by dUnits for display and rounded by CInt,
                        ' which rounds halves to even; with dUnits of 2 the box shows "10", and
                        ' with 0.5 the result 2.5 shows "2".
                        cmbCfWaistDepth.Text = CInt(udtSetting.CfWaistDepth * udtGlobal.dUnits).ToString
                    End If

                Case "18th Corset"
                    ''this corset has more differences, so disable all shaping boxes and set their defaults to 0
                    ''CfWaistDepth and CbWaistDepth are enabled below
                    udtStyle.ArmholeType = 0
                    AllFormSettings.EnableArmShape(False)
                    cmbArmhole.Enabled = False
                    udtSetting.Armdrop = 0
                    cmbArmhole.Text = "0"
                    cmbShoulderLength.Enabled = False
                    cmbShoulderLength.Text = "0"
                    udtSetting.ShoulderLength = 0
                    cmbShoulderHeight.Enabled = False
                    cmbShoulderHeight.Text = "0"
                    udtSetting.ShoulderHeight = 0
                    cmbShoulderPoint.Enabled = False
                    cmbShoulderPoint.Text = "0"
                    udtSetting.ShoulderPoint = 0
                    ' This case additionally zeroes and disables the side arm and side waist
                    ' points.
                    cmbSideArmPoint.Enabled = False
                    cmbSideArmPoint.Text = "0"
                    udtSetting.SideArmPoint = 0
                    cmbSideWaistPoint.Enabled = False
                    cmbSideWaistPoint.Text = "0"
                    udtSetting.SideWaistPoint = 0
                    cmbSideHipPoint.Enabled = False
                    cmbSideHipPoint.Text = "0"
                    udtSetting.SideHipPoint = 0
            End Select

            ' This block runs after the first Select, so the listed corsets end with the front
            ' waist depth box enabled whatever state it had before.
            Select Case udtStyleText.UStyle
                Case "16th Early Corset 1", "16th Early Corset 2",
                "16th Late Corset", "17th Corset 1"
                    cmbCfWaistDepth.Enabled = True

            End Select

            ' The 18th Corset keeps both front and back waist depth editable, even though its
            ' other shaping boxes were disabled above.
            Select Case udtStyleText.UStyle
                Case "18th Corset"
                    cmbCfWaistDepth.Enabled = True
                    cmbCbWaistDepth.Enabled = True
            End Select
        Catch ex As Exception
            ' The method name is read by reflection so the error report names this routine without
            ' a hard-coded string.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
End Module
