' Keeps the dart controls on the garment form and the shared style records (udtStyle,
' udtStyleText) in step with each other. SetFrontDartStyles and SetBackDartStyles run after a dart
' choice. They clear waist pleats, withdraw leotard leg cuts and sleeve styles that conflict with
' darts, and raise gbSetFrontDarts or gbSetBackDarts while they run. EnableFrontDartsByStyle and
' EnableBackDartsByStyle decide from the garment style name which dart buttons are usable, reset a
' selection that has just become disabled, and then pass on to the torso dart enabling.
' SetFrontTorsoDarts and SetBackTorsoDarts adjust the pleat controls from the torso dart counts.
Imports System.Reflection
Imports BriroRia.modGlobalControls
Imports BriroRia.modStructures

Module modDartsNavigation
    ''' <summary>
    ''' Handles a front dart change. The neckline list is refreshed up front only when
    ''' gbSetFrontNeck is False, and LoadFrontNecklinesByDartStyles runs again at the end after both
    ''' dart sides have been looked at.
    ''' </summary>
    Friend Sub SetFrontDartStyles()
        Try
            gbSetFrontDarts = True
            'enable necklines available with front darts
            If gbSetFrontNeck = False Then
                modNecklineNavigation.EnableFrontNecklinesByStyle()
            End If
            'enable the front torso darts

            If udtStyle.BeltedFront = False And udtStyle.ULength <> 3 Then EnableFrontTorsoDartsByStyle()
            ' For FDarts 1 and 2, the pleat checkbox and udtStyle.FWaistPleats are cleared
            ' together, so the form and the record cannot disagree.
            Select Case udtStyle.FDarts
                Case 1
                    Select Case udtStyle.FNeckline
                        ' These neckline values are reset only for FDarts 1; FDarts 2 keeps the
                        ' current neckline but drops sleeve styles 16 and 20 instead.
                        Case 4, 7, 8, 17, 19
                            ResetFrontNecklineOption()
                    End Select
                    'no front pleats with no darts
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False
                Case 2
                    ' Both sleeve styles fall back to 0, "No Sleeve", but gdCapDiff is zeroed only
                    ' for 20. Setting SelectedItem to the text moves the list selection to match
                    ' the record.
                    If udtStyle.SleeveStyle = 16 Or udtStyle.SleeveStyle = 20 Then
                        If udtStyle.SleeveStyle = 20 Then gdCapDiff = 0
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                    End If
                    'no front pleats with no darts
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False
            End Select

            'enable the leotard legs for DRW capris if no darts
            Select Case udtStyleText.UStyle
                Case "Leotard"
                    ' A dart on either side disables leg cut buttons 5 and 6. If one of those was
                    ' the current leg style, it falls back to 1, "Hip Cut", and button index 1 is
                    ' checked. With no darts on either side, both buttons are enabled again.
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then
                        LeotardLegCutBtns(5).Enabled = False
                        LeotardLegCutBtns(6).Enabled = False
                        If udtStyle.LeotardLegStyle = 5 Or _
                            udtStyle.LeotardLegStyle = 6 Then
                            udtStyle.LeotardLegStyle = 1
                            udtStyleText.LeotardLegStyle = "Hip Cut"
                            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                        End If
                    Else
                        LeotardLegCutBtns(5).Enabled = True
                        LeotardLegCutBtns(6).Enabled = True
                    End If
            End Select

            ' Both sides are tested because this can run after the back was already set to 2.
            ' Sleeve style 20 is dropped together with its cap difference.
            If udtStyle.FDarts = 2 Or udtStyle.BDarts = 2 Then
                If udtStyle.SleeveStyle = 20 Then
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                    gdCapDiff = 0
                End If
            End If

            'if front and back darts are changed check for front necklines that no longer
            'are compatible with darts and reload list
            LoadFrontNecklinesByDartStyles()

            ' The flag is cleared only on the normal path through the method.
            gbSetFrontDarts = False
        Catch ex As Exception

            ' Reflection supplies the method name "SetFrontDartStyles" as the error text for
            ' GeneralError.
            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorMessage, ex)

        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of SetFrontDartStyles, with no neckline handling and no sleeve style 16
    ''' rule. BDarts 1 and 2 behave the same way here.
    ''' </summary>
    Friend Sub SetBackDartStyles()
        Try
            gbSetBackDarts = True
            ' A belted back or ULength 3 skips the back torso dart enabling.
            If udtStyle.BeltedBack = False And udtStyle.ULength <> 3 Then
                EnableBackTorsoDartsByStyle()
            End If
            Select Case udtStyle.BDarts
                Case 1, 2
                    'no back pleats with no darts
                    chkBWaistPleats.Enabled = False
                    chkBWaistPleats.Checked = False
                    udtStyle.BWaistPleats = False
            End Select
            'enable the leotard legs for DRW capris if no darts
            Select Case udtStyleText.UStyle
                Case "Leotard"
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then
                        LeotardLegCutBtns(5).Enabled = False
                        LeotardLegCutBtns(6).Enabled = False
                        If udtStyle.LeotardLegStyle = 5 Or _
                            udtStyle.LeotardLegStyle = 6 Then
                            udtStyle.LeotardLegStyle = 1
                            udtStyleText.LeotardLegStyle = "Hip Cut"
                            LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
                        End If
                    Else
                        LeotardLegCutBtns(5).Enabled = True
                        LeotardLegCutBtns(6).Enabled = True
                    End If
            End Select

            ' Same sleeve style 20 rule as on the front side, so it applies whichever side was
            ' changed last.
            If udtStyle.FDarts = 2 Or udtStyle.BDarts = 2 Then
                If udtStyle.SleeveStyle = 20 Then
                    udtStyle.SleeveStyle = 0
                    udtStyleText.SleeveStyle = "No Sleeve"
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                    gdCapDiff = 0
                End If
            End If
            gbSetBackDarts = False

        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorMessage, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Chooses the usable front dart buttons by exact style name. For the listed styles all front
    ''' dart controls are disabled. Every branch then reaches EnableFrontTorsoDartsByStyle.
    ''' </summary>
    Friend Sub EnableFrontDartsByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Bib Top",
                     "Hooded Wrap", "Cape", "Shrug", "Bolero", "Jeans", "Peasant",
                     "Tie Front", "Caftan", "Oversized Shirt", "Casual Shirt",
                     "Pinafore", "Side Placket", "Dress Shirt",
                     "Classic Vest", "Formal Vest", "Oversized", "Layered Cape",
                     "Pleated Shrug", "Petal Capelet", "Cloak", "Tie Top", "Capelet",
                     "Ballerina", "Deco", "Criss Cross",
                     "Shoulder Cut Out", "Puzzle",
                     "Ribbing Inset", "Tank", "Sweatshirt",
                     "Warm Up", "Sundress", "Halter", "Raglan",
                     "Skirted Leotard", "Bodysuit"

                    EnableFrontDarts(False)
                ' Everything is enabled first and then button 2 is disabled; the reverse order
                ' would re-enable it. A current FDarts of 2 is reset.
                Case "Tee Shirt", "Dolman", "Kimono"
                    EnableFrontDarts(True)
                    UFDartBtns(2).Enabled = False
                    If udtStyle.FDarts = 2 Then
                        ResetFrontDartOption()
                    End If
                ' Leotard always loses button 1. At ULength 3, buttons 0 and 2 go too, so none of
                ' the three buttons stays enabled, while cmbShoulderDartPos stays enabled. Only
                ' values 1 and 2 trigger a reset.
                Case "Leotard"
                    EnableFrontDarts(True)
                    UFDartBtns(1).Enabled = False
                    If udtStyle.FDarts = 1 Then
                        ResetFrontDartOption()
                    End If
                    If udtStyle.ULength = 3 Then
                        UFDartBtns(0).Enabled = False
                        UFDartBtns(2).Enabled = False
                        If udtStyle.FDarts = 2 Then
                            ResetFrontDartOption()
                        End If
                    End If
                ' With a front yoke nothing is changed here, so the buttons keep whatever state
                ' they already had.
                Case Else
                    If udtStyle.FYoke = False Then
                        EnableFrontDarts(True)
                    End If
            End Select
            EnableFrontTorsoDartsByStyle()
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            ' Errors here are reported through GeneralErrorNoDialog, unlike the Set methods, which
            ' use GeneralError.
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of EnableFrontDartsByStyle. Its lists differ from the front ones: "Bandeau"
    ''' joins the Tee Shirt group, and "Halter", which the front disables, gets back darts.
    ''' </summary>
    Friend Sub EnableBackDartsByStyle()
        Try
            Select Case udtStyleText.UStyle
                Case "Bib Top",
                     "Hooded Wrap", "Cape", "Shrug", "Bolero", "Jeans", "Peasant",
                     "Tie Front", "Caftan", "Oversized Shirt", "Casual Shirt",
                     "Pinafore", "Dress Shirt", "Oversized",
                    "Classic Vest", "Capelet", "Layered Cape", "Pleated Shrug",
                    "Petal Capelet", "Cloak",
                    "Formal Vest",
                    "Side Placket", "Ballerina",
                     "Ribbing Inset", "Puzzle",
                     "Tie Top",
                     "Sundress",
                    "Tank", "Sweatshirt", "Warm Up",
                     "Raglan", "Skirted Leotard", "Bodysuit"

                    EnableBackDarts(False)
                Case "Tee Shirt", "Bandeau", "Dolman", "Kimono"
                    EnableBackDarts(True)
                    UBDartBtns(2).Enabled = False
                    If udtStyle.BDarts = 2 Then
                        ResetBackDartOption()
                    End If
                ' Halter loses button 2 like the Tee Shirt group. It also loses button 1 when
                ' giGarmentType is 5 and ULength is 3, and a current BDarts of 1 is reset in that
                ' case.
                Case "Halter"
                    EnableBackDarts(True)
                    UBDartBtns(2).Enabled = False
                    If udtStyle.BDarts = 2 Then
                        ResetBackDartOption()
                    End If
                    Select Case giGarmentType
                        Case 5
                            Select Case udtStyle.ULength
                                Case 3
                                    UBDartBtns(1).Enabled = False
                                    If udtStyle.BDarts = 1 Then
                                        ResetBackDartOption()
                                    End If
                            End Select
                    End Select
                ' At ULength 3 all three back buttons end up disabled, mirroring the front Leotard
                ' rule.
                Case "Leotard"
                    EnableBackDarts(True)
                    UBDartBtns(1).Enabled = False
                    If udtStyle.BDarts = 1 Then
                        ResetBackDartOption()
                    End If
                    If udtStyle.ULength = 3 Then
                        UBDartBtns(0).Enabled = False
                        UBDartBtns(2).Enabled = False
                        If udtStyle.BDarts = 2 Then
                            ResetBackDartOption()
                        End If
                    End If
                Case Else
                    If udtStyle.BYoke = False Then
                        EnableBackDarts(True)
                    End If
            End Select
            EnableBackTorsoDartsByStyle()
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Toggles all three front dart buttons and the shoulder dart position combo together. The back
    ''' version has no position combo.
    ''' </summary>
    Friend Sub EnableFrontDarts(ByVal bEnabled As Boolean)
        Try
            UFDartBtns(0).Enabled = bEnabled
            UFDartBtns(1).Enabled = bEnabled
            UFDartBtns(2).Enabled = bEnabled
            cmbShoulderDartPos.Enabled = bEnabled
        Catch ex As Exception
            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try

    End Sub
    ''' <summary>
    ''' Toggles the three back dart buttons only.
    ''' </summary>
    Friend Sub EnableBackDarts(ByVal bEnabled As Boolean)
        Try
            UBDartBtns(0).Enabled = bEnabled
            UBDartBtns(1).Enabled = bEnabled
            UBDartBtns(2).Enabled = bEnabled

        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try

    End Sub


    ''' <summary>
    ''' Has no error handler, so exceptions reach the caller. With front torso darts, pleats are
    ''' allowed only when FDarts is not 1 or 2. With none, pleats are cleared, except while
    ''' gbLoadStyle is True, when the stored value and the checkbox are left untouched.
    ''' </summary>
    Friend Sub SetFrontTorsoDarts()
        If udtStyle.NumFTorsoDarts > 0 Then
            'enable waist pleats if darts
            Select Case udtStyle.FDarts
                Case 1, 2
                    'no front pleats with no darts
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False
                Case Else
                    chkFWaistPleats.Enabled = True
            End Select
        Else
            If gbLoadStyle = False Then
                udtStyle.FWaistPleats = False
                chkFWaistPleats.Enabled = False
                chkFWaistPleats.Checked = False
            End If
        End If

        ' For garment type 5, the waist dart counts copy the torso counts on both sides. For
        ' example, NumFTorsoDarts 2 and NumBTorsoDarts 0 give NumFWaistDarts 2 and NumBWaistDarts
        ' 0.
        Select Case giGarmentType
            Case 5
                udtStyle.NumFWaistDarts = udtStyle.NumFTorsoDarts
                udtStyle.NumBWaistDarts = udtStyle.NumBTorsoDarts
        End Select

    End Sub

    ''' <summary>
    ''' Back version of SetFrontTorsoDarts. It also enables the back torso dart position combo only
    ''' when there are back torso darts.
    ''' </summary>
    Friend Sub SetBackTorsoDarts()

        If udtStyle.NumBTorsoDarts > 0 Then
            'enable waist pleats if darts
            Select Case udtStyle.BDarts
                Case 1, 2
                    'no back pleats with no darts
                    udtStyle.BWaistPleats = False
                    chkBWaistPleats.Enabled = False
                    chkBWaistPleats.Checked = False
                Case Else
                    chkBWaistPleats.Enabled = True
            End Select
            cmbBTorsoDartPosition.Enabled = True
        Else
            ' The position combo is disabled even while gbLoadStyle is True; only the pleat
            ' clearing waits for the load to finish.
            cmbBTorsoDartPosition.Enabled = False
            If gbLoadStyle = False Then
                udtStyle.BWaistPleats = False
                chkBWaistPleats.Enabled = False
                chkBWaistPleats.Checked = False
            End If
        End If

    End Sub


End Module
