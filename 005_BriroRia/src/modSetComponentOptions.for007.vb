' modSetComponentOptions routines of modSetComponentOptions.vb that 007 also compile (linked).
Imports System.Reflection
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports System.ComponentModel

Partial Module modSetComponentOptions

    ''' <summary>
    ''' Only garment types 6 and 8 are touched; any other type leaves the waistline controls and the
    ''' style as they are.
    ''' </summary>
    Friend Sub SetWrapShape()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Select Case giGarmentType

            Case 6, 8

                ' All waistline buttons are first disabled, then some are re-enabled. A Straight
                ' wrap allows plain, facing and no waist; every other wrap shape allows only plain
                ' and no waist.
                Select Case udtStyleText.SkirtWrapShape

                    Case "Straight"

                        EnableWaistlines(False)
                        WaistBtns(PLAIN_WAIST).Enabled = True
                        WaistBtns(FACING_WAIST).Enabled = True
                        WaistBtns(NO_WAIST).Enabled = True

                    Case Else

                        EnableWaistlines(False)
                        WaistBtns(PLAIN_WAIST).Enabled = True
                        WaistBtns(NO_WAIST).Enabled = True

                End Select

                ' Only plain and no-waist selections survive. Any other value, including
                ' FACING_WAIST, becomes PLAIN_WAIST with the text Waistband and its button
                ' checked.
                Select Case udtStyle.LWaist

                    Case PLAIN_WAIST, NO_WAIST

                    Case Else

                        udtStyle.LWaist = PLAIN_WAIST
                        udtStyleText.LWaistline = "Waistband"
                        WaistBtns(udtStyle.LWaist).Checked = True

                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Both upper waist-dart groups start disabled and are re-enabled by waist fit and skirt style.
    ''' Waist-dart counts drop to 0 where there are no torso darts, and ULength 2 finally forces one
    ''' dart on each side.
    ''' </summary>
    Friend Sub SetDressWaistSkirtDarts()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

        Try

            EnableUpperFrontWaistDarts(False)

            EnableUpperBackWaistDarts(False)

            Select Case udtStyle.WaistFit

                ' With a fitted waist, only the basic and waisted bias skirts change anything;
                ' other styles keep both groups disabled.
                Case FITTED_WAIST

                    Select Case udtStyle.LStyle

                        Case BASIC_SKIRT_STYLE, WAISTED_BIAS_SKIRT_STYLE

                            ' With front torso darts, the group is enabled unless the sweep is
                            ' least full, No Darts is disabled, and a count of 0 rises to 1. For
                            ' example, 2 torso darts and 0 waist darts give 1 waist dart.
                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(NO_DARTS).Checked = True
                            Else
                                If udtStyle.HemlineSweep <> HEMLINE_SWEEP_LEAST_FULL Then
                                    EnableUpperFrontWaistDarts(True)
                                End If
                                FWaistDartBtns(NO_DARTS).Enabled = False
                                If udtStyle.NumFWaistDarts = 0 Then
                                    udtStyle.NumFWaistDarts = 1
                                    FWaistDartBtns(DART_ONE).Checked = True
                                End If
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(NO_DARTS).Checked = True
                            Else
                                If udtStyle.HemlineSweep <> HEMLINE_SWEEP_LEAST_FULL Then
                                    EnableUpperBackWaistDarts(True)
                                End If
                                BWaistDartBtns(NO_DARTS).Enabled = False
                                If udtStyle.NumBWaistDarts = 0 Then
                                    udtStyle.NumBWaistDarts = 1
                                    BWaistDartBtns(DART_ONE).Checked = True
                                End If
                            End If

                    End Select

                Case Else

                    Select Case udtStyle.LStyle

                        Case BASIC_SKIRT_STYLE

                            ' A non-fitted basic skirt enables both groups unless the sweep is
                            ' least full, and unlike the fitted case it leaves No Darts enabled.
                            If udtStyle.HemlineSweep <> HEMLINE_SWEEP_LEAST_FULL Then
                                EnableUpperFrontWaistDarts(True)
                                EnableUpperBackWaistDarts(True)
                            End If

                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(NO_DARTS).Checked = True
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(NO_DARTS).Checked = True
                            End If

                        ' The waisted bias skirt enables only the back group but always sets one
                        ' front waist dart, whatever the torso darts.
                        Case WAISTED_BIAS_SKIRT_STYLE

                            EnableUpperBackWaistDarts(True)
                            udtStyle.NumFWaistDarts = 1
                            FWaistDartBtns(DART_ONE).Checked = True

                        ' Boned, pannier and corset skirts enable both groups regardless of the
                        ' hemline sweep.
                        Case BONED_SKIRT_STYLE, PANNIER_SKIRT_STYLE, CORSET_SKIRT_STYLE

                            EnableUpperFrontWaistDarts(True)
                            EnableUpperBackWaistDarts(True)

                            If udtStyle.NumFTorsoDarts = 0 Then
                                udtStyle.NumFWaistDarts = 0
                                FWaistDartBtns(NO_DARTS).Checked = True
                            End If

                            If udtStyle.NumBTorsoDarts = 0 Then
                                udtStyle.NumBWaistDarts = 0
                                BWaistDartBtns(NO_DARTS).Checked = True
                            End If

                    End Select

            End Select

            ' ULength 2 overrides all the choices above: one dart on each side with No Darts
            ' disabled, even where the groups stayed disabled.
            If udtStyle.ULength = 2 Then
                FWaistDartBtns(NO_DARTS).Enabled = False
                FWaistDartBtns(DART_ONE).Checked = True
                udtStyle.NumFWaistDarts = 1

                BWaistDartBtns(NO_DARTS).Enabled = False
                BWaistDartBtns(DART_ONE).Checked = True
                udtStyle.NumBWaistDarts = 1

            End If

        Catch ex As Exception

            Dim strProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(strProcName, ex)

        End Try

    End Sub

    Friend Sub SetSkirtFlounceStyles()

        '*********************************************************************************************
        ' Description:  Sets user interface control availability and values based on tailored settings.
        ' Returns:      None
        '*********************************************************************************************

    End Sub

End Module
