''' <summary>
''' Adapts the blouse pattern form's option buttons and combo boxes to the main style chosen in
''' lstMainStyles, reading and writing shared state in udtStyleText, udtStyle, udtSetting,
''' udtDefault and udtGlobal. ResetPMB06Styles is the entry point: it runs the reset routines first,
''' then each EnablePMB06…ByStyle routine, and finally the style's starting measurements. All the
''' enable routines except the panel one first re-enable their controls, then narrow them for the
''' current style, so restrictions left by a previous style do not carry over. Styles are matched by
''' their exact display text, and measurements shown in combos are the stored value multiplied by
''' udtGlobal.dUnits. Every routine catches its own exceptions and reports them to GeneralError
''' under its method name.
''' </summary>
Module modPMB06Navigation


    ''' <summary>
    ''' The resets run before the enable routines so that the style rules act on fresh values. When
    ''' gbLoadStyle is True the style's starting measurements are skipped, so the current udtSetting
    ''' values are kept instead of being overwritten.
    ''' </summary>
    Friend Sub ResetPMB06Styles()
        Call ResetPMB06Options()
        Call ResetPMB06Settings()
        Call ResetCollectionsControls()
        Call EnablePMB06WaistlinesByStyle()
        Call EnablePMB06ClosuresByStyle()
        Call EnablePMB06HemSweepByStyle()
        Call EnablePMB06WaistDartsByStyle()
        Call EnablePMB06PanelByStyle()
        Call EnablePMB06ControlsByStyle()
        If gbLoadStyle = False Then
            Call InitialPMB06SettingsByStyle()
        End If
        ' Re-enabled after every style change, whatever the style, so no style leaves the zipper
        ' type locked.
        cmbZipperType.Enabled = True
    End Sub

    ''' <summary>
    ''' Each name added here must match the Case strings in the routines below character for
    ''' character, because every rule selects on udtStyleText.LStyle text. The list is cleared first
    ''' so repeated calls do not duplicate entries.
    ''' </summary>
    Friend Sub LoadPMB06StylesListBox()

        Dim L1 As Integer = 1

        ' Add items to MAIN BLOUSE STYLE list box

        lstMainStyles.Items.Clear()
        lstMainStyles.Items.Add("Double U Yoke", L1)
        lstMainStyles.Items.Add("Flared Hip Yoke", L1)
        lstMainStyles.Items.Add("Front Inset Panel", L1)
        lstMainStyles.Items.Add("Gathered Side", L1)
        lstMainStyles.Items.Add("Godet Insert", L1)
        lstMainStyles.Items.Add("Inverted Yoke", L1)
        lstMainStyles.Items.Add("Side Drape", L1)
        lstMainStyles.Items.Add("Side Inset Panel", L1)
        lstMainStyles.Items.Add("Stained Glass One", L1)
        lstMainStyles.Items.Add("Stained Glass Two", L1)
        lstMainStyles.Items.Add("Steeple", L1)
        lstMainStyles.Items.Add("Stepped Panel", L1)
        lstMainStyles.Items.Add("Stepped Yoke", L1)
        lstMainStyles.Items.Add("Sunburst", L1)
        lstMainStyles.Items.Add("U Yoke with Pleat", L1)
        lstMainStyles.Items.Add("X Yoke", L1)
        lstMainStyles.Items.Add("Yoked Eight Panel", L1)
        lstMainStyles.Items.Add("Yoked with Side Pleats", L1)
        lstMainStyles.Items.Add("Yoked with Side Train", L1)
        lstMainStyles.Items.Add("Yoked Wrap Around", L1)
        lstMainStyles.Items.Add("Zig Zag Yoke", L1)
    End Sub

    ''' <summary>
    ''' Sets starting measurements for some styles. It writes each value to udtSetting and also
    ''' refreshes the matching combo so the display agrees. Styles with no case keep their current
    ''' settings.
    ''' </summary>
    Friend Sub InitialPMB06SettingsByStyle()

        Try

            ' Initial style settings 

            Select Case udtStyleText.LStyle
                Case "Double U Yoke", "Zig Zag Yoke", "Flared Hip Yoke", _
                     "Yoked with Side Pleats", "U Yoke with Pleat"
                    ' Only a hip depth under 7 is raised, and it goes to 8. For example, 6 becomes
                    ' 8, while 7 stays 7.
                    If udtSetting.HipDepth < 7 Then
                        udtSetting.HipDepth = 8
                    End If
                    ' CInt rounds to the nearest whole number, with halves going to even. So a
                    ' product of 20.32 is shown as 20.
                    cmbHipDepth.Text = CInt(udtSetting.HipDepth * udtGlobal.dUnits).ToString
                    udtSetting.LYokeDepth = 8
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                Case "Stepped Yoke"
                    udtSetting.LYokeDepth = 8
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                Case "Gathered Side"
                    udtSetting.LFDartLength = 3
                    udtSetting.LBDartLength = 3
                    cmbFLDartLength.Text = RoundNum(udtSetting.LFDartLength * udtGlobal.dUnits).ToString
                    cmbBLDartLength.Text = RoundNum(udtSetting.LBDartLength * udtGlobal.dUnits).ToString
                Case "Steeple"
                    udtSetting.LYokeDepth = 8
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                Case "Yoked Eight Panel"
                    ' The yoke must sit below the hip depth. With hip depth 8 and yoke depth 8,
                    ' the yoke becomes 9. A yoke depth of 10 is left alone, and its combo is not
                    ' rewritten.
                    If udtSetting.LYokeDepth <= udtSetting.HipDepth Then
                        udtSetting.LYokeDepth = udtSetting.HipDepth + 1
                        cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                    End If
                Case "Yoked with Side Train"
                    ' The train is 1.25 times the finished length, rounded by CInt. A finished
                    ' length of 20 gives 25. A length of 22 gives 27.5, which rounds to 28.
                    udtSetting.TrainLength = CInt(udtSetting.FinLength + (udtSetting.FinLength / 4))
                    cmbTrainLength.Text = CInt(udtSetting.TrainLength * udtGlobal.dUnits).ToString
                    udtSetting.LYokeDepth = 8
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
                Case "X Yoke"
                    ' This style uses a much shallower yoke depth of 3, compared with 8 for the
                    ' other yoke styles above.
                    udtSetting.LYokeDepth = 3
                    cmbLYokeDepth.Text = CInt(udtSetting.LYokeDepth * udtGlobal.dUnits).ToString
            End Select
        Catch ex As Exception
            ' The exception is reported and not rethrown. Steps after the failing line are
            ' skipped, but ResetPMB06Styles goes on with its next call.
            Dim NameOfMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(NameOfMethod, ex)
        End Try

    End Sub

    Private Sub EnablePMB06WaistlinesByStyle()

        Try
            ' Make sure scooped settings are available

            Select Case udtStyleText.LStyle
                Case "Yoke"
                    cmbSsMove.Enabled = False
                    cmbCfDrop.Enabled = False
                    cmbCbDrop.Enabled = False
                    cmbSsDrop.Enabled = False
                    Call ResetCollectionsWaistDropCombos(0, 0, 0)
                Case Else
                    cmbSsMove.Enabled = True
                    cmbCfDrop.Enabled = True
                    cmbCbDrop.Enabled = True
                    cmbSsDrop.Enabled = True
            End Select

            ' Default is enabled
            WaistBtns(1).Enabled = True       ' Waistband
            ' Buttons 1, 2, 3, 4 and 6 are re-enabled every time so that a previous style's lock
            ' is undone. Button 5 is not touched here.
            WaistBtns(2).Enabled = True       ' Facing
            WaistBtns(4).Enabled = True       ' Midriff
            WaistBtns(6).Enabled = True       ' Others
            WaistBtns(3).Enabled = True       ' Curved Front

            ' Enable waist style buttons by blouse style
            Select Case udtStyleText.LStyle
                ' Listed styles force udtStyle.LWaist and its text. Styles in no case keep the
                ' previous waist choice. Whatever index ends in udtStyle.LWaist is checked after
                ' the Select, so it must index an existing WaistBtns entry.
                Case "Double U Yoke", "Steeple", "Sunburst", "X Yoke", _
                     "Stained Glass Two"
                    WaistBtns(3).Enabled = False
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
                Case "Inverted Yoke", "Yoked Eight Panel", "Godet Insert"
                    WaistBtns(4).Enabled = False
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
                Case "Flared Hip Yoke"
                    WaistBtns(1).Enabled = False
                    WaistBtns(2).Enabled = False
                    WaistBtns(4).Enabled = False
                    WaistBtns(6).Enabled = False
                    WaistBtns(3).Enabled = False
                    ' Every waist button is disabled, so Facing (index 2) is checked but the user
                    ' cannot change it.
                    udtStyle.LWaist = 2
                    udtStyleText.LWaistline = "Facing"
                Case "Gathered Side", "Stepped Panel", "Stained Glass One", _
                     "Yoked with Side Train", "Yoked with Side Pleats"
                    WaistBtns(4).Enabled = False
                    WaistBtns(3).Enabled = False
                    udtStyle.LWaist = 1
                    udtStyleText.LWaistline = "Waistband"
            End Select

            ' Set waistline style
            WaistBtns(udtStyle.LWaist).Checked = True

        Catch ex As Exception
            Dim NameOfMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(NameOfMethod, ex)
        End Try

    End Sub

    Friend Sub EnablePMB06WaistDartsByStyle()

        Try

            ' Enable waist dart buttons by blouse style
            FWaistDartBtns(1).Enabled = True  ' 1 Front Waist Dart
            FWaistDartBtns(2).Enabled = True  ' 2 Front Waist Darts
            FWaistDartBtns(3).Enabled = True  ' 4 Front Waist Darts
            BWaistDartBtns(1).Enabled = True  ' 1 Back Waist Dart 
            BWaistDartBtns(2).Enabled = True  ' 2 Back Waist Dart 
            BWaistDartBtns(3).Enabled = True  ' 4 Back Waist Dart 
            cmbFLDartLength.Enabled = True
            cmbBLDartLength.Enabled = True
            cmbFDartPosition.Enabled = True
            cmbBDartPosition.Enabled = True
            Select Case udtStyleText.LStyle
                Case "Double U Yoke", "Zig Zag Yoke", "Flared Hip Yoke", _
                     "Gathered Side", "Stained Glass One", "Stepped Panel", _
                     "Yoked with Side Pleats", "Yoked with Side Train", "X Yoke"
                    FWaistDartBtns(1).Enabled = False
                    FWaistDartBtns(2).Enabled = False
                    FWaistDartBtns(3).Enabled = False
                    BWaistDartBtns(1).Enabled = False
                    BWaistDartBtns(2).Enabled = False
                    BWaistDartBtns(3).Enabled = False
                    ' The count is fixed at 1 with every button disabled. The radio still shows
                    ' the forced value even though the user cannot pick another.
                    udtStyle.NumFWaistDarts = 1
                    udtStyle.NumBWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    cmbFLDartLength.Enabled = False
                    cmbBLDartLength.Enabled = False
                    cmbFDartPosition.Enabled = False
                    cmbBDartPosition.Enabled = False
                ' Only the front darts are locked here. The back buttons, back length and back
                ' position stay enabled and keep their current selection.
                Case "Stained Glass Two", "Steeple"
                    FWaistDartBtns(1).Enabled = False
                    FWaistDartBtns(2).Enabled = False
                    FWaistDartBtns(3).Enabled = False
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    cmbFLDartLength.Enabled = False
                    cmbFDartPosition.Enabled = False
                ' The front count is locked at 1, but the front dart length and position combos
                ' stay enabled.
                Case "Sunburst"
                    FWaistDartBtns(1).Enabled = False
                    FWaistDartBtns(2).Enabled = False
                    FWaistDartBtns(3).Enabled = False
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                Case Else
                    ' Any other style resets both counts to udtDefault. Choosing such a style
                    ' therefore discards an earlier dart selection made by the user.
                    udtStyle.NumFWaistDarts = udtDefault.NumFWaistDarts
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    udtStyle.NumBWaistDarts = udtDefault.NumBWaistDarts
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End Select

            ' If muslin, remove darts from list
            If udtSetting.StretchType > 0 Then
                ' A StretchType above 0 overrides every style: all dart buttons are disabled and
                ' both counts become 0. Any previously checked button is not unchecked here, and a
                ' count of 0 must not be used as a button index.
                FWaistDartBtns(1).Enabled = False  ' 1 Front Waist Dart
                FWaistDartBtns(2).Enabled = False  ' 2 Front Waist Darts
                FWaistDartBtns(3).Enabled = False  ' 4 Front Waist Darts
                BWaistDartBtns(1).Enabled = False  ' 1 Back Waist Dart 
                BWaistDartBtns(2).Enabled = False  ' 2 Back Waist Dart 
                BWaistDartBtns(3).Enabled = False  ' 4 Back Waist Dart 
                udtStyle.NumFWaistDarts = 0
                udtStyle.NumBWaistDarts = 0
            End If


        Catch ex As Exception
            Dim NameOfMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(NameOfMethod, ex)
        End Try


    End Sub

    Private Sub EnablePMB06HemSweepByStyle()

        Try

            ' Enable hemline sweep buttons by blouse style
            HemSweepBtns(1).Enabled = True  ' straight
            ' Index 1 is straight and index 2 is flared.
            HemSweepBtns(2).Enabled = True  ' flared

            Select Case udtStyleText.LStyle
                ' These styles are forced to flared. The hip ease and hip depth combos are
                ' disabled and flare is enabled.
                Case "Double U Yoke", "Flared Hip Yoke", _
                     "Stepped Panel", "Yoked with Side Pleats", _
                     "Yoked with Side Train", "X Yoke"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    udtStyle.HemlineSweep = 2
                    udtStyleText.HemlineSweep = "Flared"
                    HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    cmbHipEase.Enabled = False
                    cmbHipDepth.Enabled = False
                    cmbFlare.Enabled = True
                ' Straight is forced only when flared was set, and flare stays enabled. A hemline
                ' sweep already at 1 is left as is.
                Case "Side Inset Panel"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    cmbHipEase.Enabled = True
                    cmbHipDepth.Enabled = True
                    cmbFlare.Enabled = True
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = 1
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
                ' This is the same straight rule, but cmbFlare is not set here, so it keeps
                ' whatever state an earlier call left. Styles matching no case keep both sweep
                ' buttons enabled and their hip and flare combos unchanged.
                Case "Front Inset Panel", "Gathered Side", "Godet Insert", _
                     "Inverted Yoke", "Side Drape", "Stained Glass One", "Steeple", _
                     "Sunburst", "Stained Glass Two", "U Yoke with Pleat", _
                     "Yoked Eight Panel", "Zig Zag Yoke"
                    HemSweepBtns(1).Enabled = False
                    HemSweepBtns(2).Enabled = False
                    cmbHipEase.Enabled = True
                    cmbHipDepth.Enabled = True
                    If udtStyle.HemlineSweep = 2 Then
                        udtStyle.HemlineSweep = 1
                        udtStyleText.HemlineSweep = "Straight"
                        HemSweepBtns(udtStyle.HemlineSweep).Checked = True
                    End If
            End Select

        Catch ex As Exception
            Dim NameOfMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(NameOfMethod, ex)
        End Try

    End Sub

    Private Sub EnablePMB06ClosuresByStyle()

        Try

            ' Disable closure buttons by blouse style 
            LClosureBtns(4).Enabled = True  ' snap
            ' Only buttons 4 and 5 are re-enabled. The other closure buttons are never changed by
            ' this routine.
            LClosureBtns(5).Enabled = True  ' hook & eye

            Select Case udtStyleText.LStyle
                ' Listed styles lose buttons 4 and 5 and get LClosure 5 with the text "Side
                ' Zipper". Other styles keep their previous closure.
                Case "Zig Zag Yoke", "Flared Hip Yoke", "Godet Insert", "Inverted Yoke", _
                     "Yoked Eight Panel", "Yoked with Side Pleats", "Yoked with Side Train", _
                     "Stained Glass One", "Stepped Panel"
                    LClosureBtns(4).Enabled = False
                    LClosureBtns(5).Enabled = False
                    udtStyle.LClosure = 5
                    udtStyleText.LClosure = "Side Zipper"
                    LClosureBtns(udtStyle.LClosure).Checked = True
            End Select

        Catch ex As Exception
            Dim NameOfMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(NameOfMethod, ex)
        End Try

    End Sub

    Private Sub EnablePMB06PanelByStyle()

        Try

            ' Disable all panel selection buttons
            PanelBtns(1).Enabled = False
            PanelBtns(2).Enabled = False
            PanelBtns(3).Enabled = False

            ' Enable panel selection button by blouse style
            Select Case udtStyleText.LStyle
                ' Pointed (1) is not offered for these styles. A PanelStyle of 1 is moved to 2,
                ' "Scalloped", while 2 or 3 is kept.
                Case "Double U Yoke", "Stepped Panel"
                    PanelBtns(2).Enabled = True
                    PanelBtns(3).Enabled = True
                    If udtStyle.PanelStyle = 1 Then
                        udtStyle.PanelStyle = 2
                        udtStyleText.PanelStyle = "Scalloped"
                        PanelBtns(udtStyle.PanelStyle).Checked = True
                    End If
                Case "Side Inset Panel"
                    ' All three panel shapes are offered, and the current PanelStyle is kept.
                    PanelBtns(1).Enabled = True
                    PanelBtns(2).Enabled = True
                    PanelBtns(3).Enabled = True
                Case "Zig Zag Yoke", "Godet Insert", "Yoked Eight Panel"
                    PanelBtns(1).Enabled = True
                    PanelBtns(2).Enabled = True
                    ' Shape 3 is not offered for these styles. A PanelStyle of 3 is moved to 1,
                    ' "Pointed", while 1 or 2 is kept.
                    If udtStyle.PanelStyle = 3 Then
                        udtStyle.PanelStyle = 1
                        udtStyleText.PanelStyle = "Pointed"
                        PanelBtns(udtStyle.PanelStyle).Checked = True
                    End If
            End Select

        Catch ex As Exception
            Dim NameOfMethod As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            Call GeneralError(NameOfMethod, ex)
        End Try

    End Sub

End Module
