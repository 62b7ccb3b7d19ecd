''' <summary>
''' Keeps a garment style's neckline codes consistent with the closure, collar, dart and depth
''' settings tied to them, and updates the matching form controls. SetFrontNeckStyles and
''' SetBackNeckStyles run after a front or back neckline changes. Each raises its own gbSet flag,
''' rewrites dependent codes in udtStyle and udtStyleText, and calls other EnableXByStyle routines
''' only when their gbSet flags are clear. Both finish with EnableNecklineCombos.
''' EnableFrontNecklinesByStyle and EnableBackNecklinesByStyle lock or reset neckline choices by the
''' upper style name, and some styles get fixed widths and depths in udtSetting.
''' SetNecklinesForLoadStyle repeats the front-neckline code rules for loading.
''' </summary>
Module modNecklineNavigation

    ''' <summary>
    ''' Applies the consequences of a new front neckline. It sets gbSetFrontNeck while running and
    ''' clears it after the last step. Errors are passed to GeneralError with this method's name.
    ''' </summary>
    Friend Sub SetFrontNeckStyles()
        Try
            gbSetFrontNeck = True

            ' Outside loading, front code 100 pulls the back to 100. This runs before the next
            ' test, so that test fires only when the front has moved away from 100 while the back
            ' is still 100.
            If Not gbLoadStyle And udtStyle.FNeckline = 100 Then
                udtStyle.BNeckline = 100
            End If

            If Not gbLoadStyle And udtStyle.BNeckline = 100 And udtStyle.FNeckline <> 100 Then
                ResetBackNecklineOption()
            End If

            ' Back code 6 is always reset here. Front codes 7 and 8 put it back at the Select
            ' below, so front 8 ends with BNeckline 6 again.
            Select Case udtStyle.BNeckline
                Case 6
                    ResetBackNecklineOption()
                Case Else

            End Select

            ' Upper closures 10, 12 and 16 belong to front necklines 12, 14 and 13, the same pairs
            ' the Select below assigns. For example, UClosure 12 with FNeckline 10 resets the
            ' front closure.
            Select Case udtStyle.UClosure
                Case 10
                    If udtStyle.FNeckline <> 12 Then ResetFrontClosureOption()
                Case 12
                    If udtStyle.FNeckline <> 14 Then ResetFrontClosureOption()
                Case 16
                    If udtStyle.FNeckline <> 13 Then ResetFrontClosureOption()
            End Select

            ' The collar is reset on every call, before front codes 10 and 11 may choose a collar
            ' below.
            ResetCollarOption()

            ' Each dependent routine is skipped while its own gbSet flag is set.
            If Not gbSetFrontClosure Then EnableFrontClosuresByStyle()

            If Not gbSetBackClosure Then EnableBackClosuresByStyle()
            If Not gbSetBackNeck Then EnableBackNecklinesByStyle()

            If Not gbSetFrontDarts Then EnableFrontDartsByStyle()
            If Not gbSetBackDarts Then EnableBackDartsByStyle()

            If Not gbSetHemShape Then EnableHemShapeByStyle()
            If Not gbSetHemTreatment Then EnableHemlineTreatmentByStyle()

            ' For front 10, collar 19 is kept and any other collar becomes 18 "Notched". Front 15
            ' only enables the collar combo.
            Select Case udtStyle.FNeckline
                Case 14
                    udtStyle.UClosure = 12
                    udtStyle.LClosure = 12
                    udtStyleText.UClosure = "Diagonal"
                    udtStyleText.LClosure = "Diagonal"
                Case 8
                    udtStyle.BNeckline = 6
                Case 7
                    udtStyle.BNeckline = 6
                Case 10
                    If udtStyle.CollarStyle <> 19 Then
                        udtStyle.CollarStyle = 18
                        udtStyleText.CollarStyle = "Notched"
                    End If
                Case 11
                    udtStyle.CollarStyle = 20
                    udtStyleText.CollarStyle = "Shawl"
                Case 15
                    cmbCollar.Enabled = True
                Case 12
                    udtStyle.UClosure = 10
                    udtStyleText.UClosure = "Surplice"
                    udtStyle.LClosure = 10
                    udtStyleText.LClosure = "Surplice"
                Case 13
                    udtStyle.UClosure = 16
                    udtStyleText.UClosure = "Band"
                    udtStyle.LClosure = 16
                    udtStyleText.LClosure = "Band"
                Case 100
                    udtStyle.BNeckline = 100
                    udtStyleText.BNeckline = "Tunic"
            End Select

            ' Collar width and front depth are recomputed only after the codes above are final.
            ' Enable states are refreshed after that.
            ChangeCollarWidth()
            ChangeFrontNeckDepth()

            EnableNeckShape()
            EnableNecklineCombos()

            ' Keeps the collar list selection in step with the collar text, for example "Shawl"
            ' after front code 11.
            lstCollarStyles.SelectedItem = udtStyleText.CollarStyle

            gbSetFrontNeck = False

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Applies a new back neckline to back closure and upper back dart buttons, and sets
    ''' gbSetBackNeck while running.
    ''' </summary>
    Friend Sub SetBackNeckStyles()
        Try
            gbSetBackNeck = True

            ' Back codes 2–5 and 100 first run EnableBackClosuresByStyle, then disable closure
            ' buttons 2 and 4 and dart buttons 2 and 4. Any selection already on one of those is
            ' reset. Code 6 restricts only the darts, and code 1 only re-runs the closure
            ' enabling.
            Select Case udtStyle.BNeckline
                Case 1
                    EnableBackClosuresByStyle()
                Case 2, 3, 4, 5, 100
                    EnableBackClosuresByStyle()
                    BClosureBtns.Item(4).Enabled = False
                    BClosureBtns.Item(2).Enabled = False

                    Select Case udtStyle.BClosure
                        Case 2, 4
                            ResetBackClosureOption()
                    End Select

                    UBDartBtns.Item(2).Enabled = False
                    UBDartBtns.Item(4).Enabled = False

                    Select Case udtStyle.BDarts
                        Case 2, 4
                            ResetBackDartOption()
                    End Select
                Case 6
                    UBDartBtns.Item(2).Enabled = False
                    UBDartBtns.Item(4).Enabled = False

                    Select Case udtStyle.BDarts
                        Case 2, 4
                            ResetBackDartOption()
                    End Select
            End Select

            ' A front code of 100 always clears the back closure to 0, "No Closure", whatever the
            ' back code is.
            Select Case udtStyle.FNeckline
                Case 100
                    udtStyle.BClosure = 0
                    udtStyleText.BClosure = "No Closure"
                Case Else

            End Select

            If Not gbSetBackClosure Then EnableBackClosuresByStyle()
            If Not gbSetBackDarts Then EnableBackDartsByStyle()
            ChangeBackNeckDepth()
            EnableNecklineCombos()
            gbSetBackNeck = False
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decides from the upper style whether the front neckline list stays usable. bEnabled controls
    ''' both the list's Enabled state and the reset at the end.
    ''' </summary>
    Friend Sub EnableFrontNecklinesByStyle()
        Dim bEnabled As Boolean = True

        Try
            Select Case udtStyleText.UStyle
                Case "Classic", "Box", "Panel", "Panel Shirt", "Tee Shirt", "Tank",
                        "Dolman", "Kimono", "Side Placket", "Bike Shirt"

                    ' In these plain styles, front dart codes 3 and 4 lock the front neckline.
                    Select Case udtStyle.FDarts
                        Case 3, 4
                            bEnabled = False
                        Case Else

                    End Select

                ' The neck width is fixed at 1 and shown in display units. The value is multiplied
                ' by dUnits and rounded to RoundUnits places, so dUnits 2 with RoundUnits 0 shows
                ' "2".
                Case "Bolero Vest", "Bolero", "Poncho"
                    bEnabled = False
                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = Math.Round((udtSetting.NeckWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                Case "Trench Coat"
                    udtSetting.NeckWidth = 1
                    cmbNeckWidth.Text = Math.Round((udtSetting.NeckWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                ' Raglan keeps the list enabled but resets a front neckline coded 2, 7, 8, 11, 12,
                ' 13, 14 or 15.
                Case "Raglan"

                    Select Case udtStyle.FNeckline
                        Case 2, 7, 8, 11, 12, 13, 14, 15
                            ResetFrontNecklineOption()
                        Case Else

                    End Select

                ' For front codes 10–15, only an upper closure of 10 is reset.
                Case "Leotard", "Bodysuit"

                    Select Case udtStyle.FNeckline
                        Case 10, 11, 12, 13, 14, 15
                            If udtStyle.UClosure = 10 Then ResetFrontClosureOption()
                        Case Else

                    End Select

                ' Banded Tank fixes width 2.25 and front depth 7 and sets code 4. Because bEnabled
                ' is False, ResetFrontNecklineOption still runs further down.
                Case "Banded Tank"
                    bEnabled = False
                    ResetBackNecklineOption()
                    udtStyle.FNeckline = 4

                    udtSetting.NeckWidth = 2.25
                    cmbNeckWidth.Text = Math.Round((udtSetting.NeckWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    udtSetting.FNeckDepth = 7
                    cmbFNeckDepth.Text = Math.Round((udtSetting.FNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                Case "Wrap Shirt", "Bib Top", "Jeans", "Overalls", "Warm Up", "Hoodie", "Hooded Wrap",
                        "Motorcycle"
                    bEnabled = False
                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                Case "Cardigan"
                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                Case Else

            End Select

            ' A front yoke with seam 4 disables the list even when bEnabled is True. The neckline
            ' is not reset in that case, because the reset depends only on bEnabled.
            If udtStyle.FYoke = True And udtStyle.YokeSeam = 4 Then
                lstFNeckStyles.Enabled = False
            Else
                lstFNeckStyles.Enabled = bEnabled
            End If

            If Not bEnabled Then ResetFrontNecklineOption()

            ChangeFrontNeckDepth()
            EnableNecklineCombos()

            EnableNeckShape()
            EnableShoulderPlacketByStyle()

        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Locks or unlocks the back neckline buttons by upper style, then by front neckline, then by
    ''' the back yoke.
    ''' </summary>
    Friend Sub EnableBackNecklinesByStyle()

        Try
            Select Case udtStyleText.UStyle
                Case "Banded Tank"
                    ' EnableBackNecklines(False) resets the back neckline when not loading. Button
                    ' 1, code 1 and depth 1.5 are set after it, so they are kept.
                    EnableBackNecklines(False)
                    BNeckBtns(1).Checked = True
                    udtStyle.BNeckline = 1

                    udtSetting.BNeckDepth = 1.5
                    cmbBNeckDepth.Text = Math.Round((udtSetting.BNeckDepth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString

                Case "Bolero Vest", "Formal Vest", "Dress Shirt", "Raglan", "Warm Up", "Wrap Shirt",
                        "Bib Top", "Jeans", "Overalls", "Bolero", "Hoodie", "Hooded Wrap", "Poncho"
                    EnableBackNecklines(False)
                Case Else
                    ' These front codes lock the back and reset it. Otherwise the back buttons are
                    ' usable only when there is no back yoke.
                    Select Case udtStyle.FNeckline
                        Case 3, 7, 8, 10, 11, 13, 15
                            EnableBackNecklines(False)
                            ResetBackNecklineOption()
                        Case Else
                            EnableBackNecklines(Not udtStyle.BYoke)
                    End Select
            End Select

            EnableNeckShape()
            ' Banded Tank skips the depth recalculation so that the fixed 1.5 set above stays.
            If udtStyleText.UStyle <> "Banded Tank" Then ChangeBackNeckDepth()
            EnableNecklineCombos()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Enables or disables back neckline buttons 1–5; no other buttons are changed. Disabling
    ''' resets the back neckline unless a style is loading.
    ''' </summary>
    Friend Sub EnableBackNecklines(ByVal bEnabled As Boolean)
        Try
            BNeckBtns.Item(1).Enabled = bEnabled
            BNeckBtns.Item(2).Enabled = bEnabled
            BNeckBtns.Item(3).Enabled = bEnabled
            BNeckBtns.Item(4).Enabled = bEnabled
            BNeckBtns.Item(5).Enabled = bEnabled
            If Not bEnabled And Not gbLoadStyle Then ResetBackNecklineOption()

            ' These front codes disable the buttons even when bEnabled was True. This list
            ' includes 100, and this reset runs even during loading. Codes 4, 5, 6, 9, 12 and 14
            ' change nothing, the same as codes that match no case.
            Select Case udtStyle.FNeckline
                Case 3, 7, 8, 10, 11, 13, 15, 100
                    bEnabled = False
                    BNeckBtns.Item(1).Enabled = bEnabled
                    BNeckBtns.Item(2).Enabled = bEnabled
                    BNeckBtns.Item(3).Enabled = bEnabled
                    BNeckBtns.Item(4).Enabled = bEnabled
                    BNeckBtns.Item(5).Enabled = bEnabled
                    ResetBackNecklineOption()
                Case 4
                Case 5
                Case 6
                Case 9
                Case 12
                Case 14
            End Select

            EnableNeckShape()
            EnableNecklineCombos()
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sets the Enabled state of the depth, width and neck-point combos. Later blocks override
    ''' earlier ones: a back yoke with back code 1 re-enables width and neck point after front code
    ''' 7 disabled them. The style list further down can still disable all four.
    ''' </summary>
    Friend Sub EnableNecklineCombos()

        'Neck Width
        Select Case udtStyle.FNeckline
            ' Front code 3 disables both depth combos and leaves width and neck point unchanged.
            Case 3
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
            Case 13
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = False
            Case 12
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbNeckPoint.Enabled = False
                cmbNeckWidth.Enabled = True
            Case 7
                ResetNeckPoint(False)
                cmbFNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
            Case Else
                cmbFNeckDepth.Enabled = True
                cmbNeckWidth.Enabled = True
                cmbNeckPoint.Enabled = True

                ' Banded Tank gets width 2.25 written back here. The style block below then
                ' disables the combo, so the value shows but cannot be edited.
                If udtStyleText.UStyle = "Banded Tank" Then
                    udtSetting.NeckWidth = 2.25
                    cmbNeckWidth.Text = Math.Round((udtSetting.NeckWidth * udtGlobal.dUnits), udtGlobal.RoundUnits).ToString
                End If
        End Select

        'Back Neck Depth
        Select Case udtStyle.BNeckline
            ' Back codes 4 and 100 match no case and leave back depth as it was.
            Case 1, 2, 3, 5
                cmbBNeckDepth.Enabled = True
            Case 6
                cmbBNeckDepth.Enabled = False
        End Select

        If udtStyle.FYoke = True And udtStyle.FNeckline = 1 Then
            cmbFNeckDepth.Enabled = True
        End If

        If udtStyle.FYoke = True And udtStyle.FNeckline = 1 Then
            cmbNeckWidth.Enabled = True
        End If

        If udtStyle.FYoke = True And udtStyle.FNeckline = 1 Then
            cmbNeckPoint.Enabled = True
        End If

        If udtStyle.BYoke = True And udtStyle.BNeckline = 1 Then
            cmbBNeckDepth.Enabled = True
        End If

        If udtStyle.BYoke = True And udtStyle.BNeckline = 1 Then
            cmbNeckWidth.Enabled = True
        End If

        If udtStyle.BYoke = True And udtStyle.BNeckline = 1 Then
            cmbNeckPoint.Enabled = True
        End If

        Select Case udtStyleText.UStyle
            Case "Warm Up", "Bolero Vest", "Bolero", "Poncho", "Wrap Shirt", "Bib Top", "Jeans",
                    "Overalls", "Hoodie", "Hooded Wrap", "Motorcycle", "Banded Tank"
                cmbFNeckDepth.Enabled = False
                cmbBNeckDepth.Enabled = False
                cmbNeckWidth.Enabled = False
                cmbNeckPoint.Enabled = False
            Case Else

        End Select

        'Neck Point Depth
        Select Case udtStyleText.UStyle
            Case "Dolman", "Raglan", "Kimono", "Wrap Shirt", "Warm Up", "Hoodie", "Hooded Wrap",
                    "Formal Vest", "Oversized Shirt", "Oversized", "Casual Shirt", "Casual",
                    "Caftan", "Bib Top", "Jeans", "Overalls", "Motorcycle"
                ResetNeckPoint(False)
                Exit Sub
            Case Else
                ResetNeckPoint(True)
        End Select
    End Sub

    ''' <summary>
    ''' Lapel 2 enables peak depth and both notch buttons. Lapel 3 forces notch shape 1, "Straight",
    ''' checks its button by the shape code, and disables both buttons. Any other lapel enables the
    ''' notch buttons and disables peak depth.
    ''' </summary>
    Friend Sub EnableLapelStyles()
        Select Case udtStyle.LapelStyle
            Case 2
                cmbPeakDepth.Enabled = True
                CollarNotchBtns.Item(1).Enabled = True
                CollarNotchBtns.Item(2).Enabled = True
            Case 3
                cmbPeakDepth.Enabled = False
                CollarNotchBtns.Item(1).Enabled = False
                CollarNotchBtns.Item(2).Enabled = False

                udtStyle.NotchShape = 1
                udtStyleText.NotchShape = "Straight"
                CollarNotchBtns.Item(udtStyle.NotchShape).Checked = True
            Case Else
                cmbPeakDepth.Enabled = False
                CollarNotchBtns.Item(1).Enabled = True
                CollarNotchBtns.Item(2).Enabled = True
        End Select
    End Sub

    ''' <summary>
    ''' Applies the same front-neckline rules as SetFrontNeckStyles for loading, without case 100,
    ''' without flags and without an error handler. Only the collar list for code 10 and cmbCollar
    ''' for code 15 are touched on the form.
    ''' </summary>
    Friend Sub SetNecklinesForLoadStyle()
        Select Case udtStyle.FNeckline
            Case 14
                udtStyle.UClosure = 12
                udtStyle.LClosure = 12
                udtStyleText.UClosure = "Diagonal"
                udtStyleText.LClosure = "Diagonal"
            Case 8
                udtStyle.BNeckline = 6
            Case 7
                udtStyle.BNeckline = 6
            Case 10
                If udtStyle.CollarStyle <> 19 Then
                    udtStyle.CollarStyle = 18
                    udtStyleText.CollarStyle = "Notched"
                    lstCollarStyles.SelectedItem = udtStyleText.CollarStyle
                End If
            Case 11
                udtStyle.CollarStyle = 20
                udtStyleText.CollarStyle = "Shawl"
            Case 15
                cmbCollar.Enabled = True
            Case 12
                udtStyle.UClosure = 10
                udtStyleText.UClosure = "Surplice"
                udtStyle.LClosure = 10
                udtStyleText.LClosure = "Surplice"
            Case 13
                udtStyle.UClosure = 16
                udtStyleText.UClosure = "Band"
                udtStyle.LClosure = 16
                udtStyleText.LClosure = "Band"
        End Select
    End Sub

End Module
