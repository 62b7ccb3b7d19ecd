' Resets individual garment-style options to defaults once a change elsewhere has ruled out the
' current choice. Each routine writes a numeric code into udtStyle and its matching label into
' udtStyleText, so the two stay paired. Only when udtGlobal.InterfaceStyle is 0 do the routines
' also move the on-screen controls to the new value. Several routines return early or keep the
' current value while gbLoadStyle is True, so a style being loaded is not overwritten.
Imports DevExpress.XtraBars

Module modResetComponentOptions

    ''' <summary>
    ''' When bEnabled is True, the name and description are cleared and the status item is hidden.
    ''' When False, the item shows the current name after a "Style Name: " prefix.
    ''' </summary>
    Friend Sub ResetStyleName(ByVal bEnabled As Boolean)
        If bEnabled Then
            udtStyle.StyleName = String.Empty
            udtStyle.Description = String.Empty
            frmMain.sbStyleName.Caption = udtStyle.StyleName
            frmMain.sbStyleName.Visibility = BarItemVisibility.Never
        Else
            frmMain.sbStyleName.Caption = "Style Name: " & udtStyle.StyleName
            frmMain.sbStyleName.Visibility = BarItemVisibility.Always
        End If
    End Sub

    'Reset the Option as the removed Sub Panel Options are NOT possible
    Friend Sub ResetFrontDartOption()
        ' The dart code doubles as the index into UFDartBtns, so 0 selects the first button.
        udtStyle.FDarts = 0
        udtStyleText.FDarts = "No Darts"
        If udtGlobal.InterfaceStyle = 0 Then
            UFDartBtns(udtStyle.FDarts).Checked = True
        End If
    End Sub

    Friend Sub ResetBackDartOption()
        Try
            ' Each later check can override the result of the earlier ones, so their order decides
            ' the outcome. For example, a "Tee Shirt" with no yoke, FNeckline 1 and BNeckline 3
            ' ends with 1/"Shoulder". If ShoulderLength is nonzero, that same style ends with 0.
            Select Case udtStyleText.UStyle
                Case "Leotard", "Trench Coat", "Tee Shirt", "Raglan", "Sleeveless", "Dress Shirt", "Tank", "Casual", "Casual Shirt", "Straight Arm", "Oversized Shirt", "Caftan", "Bolero Vest", "Wrap Shirt", "Cape", "Dolman", "Kimono", "Oversized", "Panel", "Jeans", "Bolero", "Shrug", "Overalls", "Coveralls", "Hoodie", "Hooded Wrap", "Motorcycle", "Poncho", "Warm Up", "Sweatshirt"
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                Case Else
                    udtStyle.BDarts = udtDefault.BDarts
                    udtStyleText.BDarts = GetDefaultBackShoulderDartName()
            End Select

            If udtStyle.BYoke Then
                udtStyle.BDarts = 0
                udtStyleText.BDarts = "No Darts"
            End If

            Select Case udtStyle.FNeckline
                Case 3, 7, 8
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
            End Select

            Select Case udtStyle.BNeckline
                Case 2, 3, 4, 5
                    udtStyle.BDarts = 1
                    udtStyleText.BDarts = "Shoulder"
            End Select

            ' A nonzero ShoulderLength clears any dart code from 1 to 4 and keeps codes 0 and 5 or
            ' above.
            If udtSetting.ShoulderLength <> 0 Then
                If udtStyle.BDarts > 0 And udtStyle.BDarts < 5 Then
                    udtStyle.BDarts = 0
                    udtStyleText.BDarts = "No Darts"
                End If
            End If

            If udtGlobal.InterfaceStyle = 0 Then
                ' BDarts is used directly as the button index, so every code set above must have a
                ' matching button.
                UBDartBtns(udtStyle.BDarts).Checked = True
            End If

        Catch ex As Exception
            ' The failing routine's name comes from reflection and is passed to GeneralError,
            ' which receives every caught exception in this module.
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ResetFrontNecklineOption()
        Dim sUStyleName As String
        Try
            sUStyleName = udtStyleText.UStyle
            Select Case sUStyleName
                Case "Banded Tank"
                    udtStyle.FNeckline = 4
                    udtStyleText.FNeckline = "Scoop"
                Case Else
                    ' Closure codes 10, 12 and 16 are changed to single breasted before the
                    ' neckline is set back to 1/"Jewel".
                    Select Case udtStyle.UClosure
                        Case 10, 12, 16
                            udtStyle.UClosure = eBodice.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                            If udtGlobal.InterfaceStyle = 0 Then
                                UClosureBtns(udtStyle.UClosure).Checked = True
                            End If
                    End Select
                    udtStyle.FNeckline = 1
                    udtStyleText.FNeckline = "Jewel"
                    If udtGlobal.InterfaceStyle = 0 Then
                        ResetNeckShape()
                    End If
            End Select

            If udtGlobal.InterfaceStyle = 0 Then
                ' The list is matched by label text, so udtStyleText.FNeckline must equal one of
                ' the list's items.
                lstFNeckStyles.SelectedItem = (udtStyleText.FNeckline)
            End If

            'change depth
            ChangeFrontNeckDepth()
            EnableNeckShape()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ResetBackNecklineOption()
        Dim sUStyleName As String
        Try
            sUStyleName = udtStyleText.UStyle
            Select Case sUStyleName
                Case "Banded Tank"
                    udtStyle.BNeckline = 2
                    udtStyleText.BNeckline = "Scoop"
                Case Else
                    udtStyle.BNeckline = 1
                    udtStyleText.BNeckline = "Jewel"
            End Select

            If udtGlobal.InterfaceStyle = 0 Then
                ' BNeckline is the button index, so codes 1 and 2 must both have buttons.
                BNeckBtns(udtStyle.BNeckline).Checked = True
            End If
            'change depth
            ChangeBackNeckDepth()
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ResetFrontClosureOption()
        Dim sUStyleName As String
        Try
            ' The closure is decided in three passes: by neckline, then by collar, then by style
            ' name. Each pass can overwrite the one before it. For example, FNeckline 15 with
            ' UClosure 4 becomes single breasted. Collar 9 then turns it into no closure, and a
            ' "Dress Shirt" style finally sets 4/"Button Placket".
            Select Case udtStyle.FNeckline
                Case 10, 11
                    Select Case udtStyle.UClosure
                        Case 0, 4, 5, 7, 10, 12, 16
                            udtStyle.UClosure = eBodice.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                    End Select
                ' Neckline 100 always yields no closure, whatever the closure was before.
                Case 100
                    udtStyle.UClosure = eBodice.NoClosure
                    udtStyleText.UClosure = "No Closure"
                Case 15
                    Select Case udtStyle.UClosure
                        Case 2, 4, 5, 10, 12, 16
                            udtStyle.UClosure = eBodice.SingleBreasted
                            udtStyleText.UClosure = "Single Breasted"
                    End Select
                Case Else
                    udtStyle.UClosure = eBodice.SingleBreasted
                    udtStyleText.UClosure = "Single Breasted"
            End Select

            Select Case udtStyle.CollarStyle
                Case 9, 10, 15, 25, 28
                    udtStyle.UClosure = eBodice.NoClosure
                    udtStyleText.UClosure = "No Closure"
            End Select

            sUStyleName = udtStyleText.UStyle
            Select Case sUStyleName
                Case "Bodysuit"
                    udtStyle.UClosure = 3
                    udtStyleText.UClosure = "Front Zipper"
                Case "Leotard", "Bolero Vest", "Wrap Shirt", "Bolero", "Hoodie", "Hooded Wrap", "Poncho", "Banded Tank"
                    udtStyle.UClosure = eBodice.NoClosure
                    udtStyleText.UClosure = "No Closure"
                Case "Dress Shirt"
                    udtStyle.UClosure = 4
                    udtStyleText.UClosure = "Button Placket"
                    If udtGlobal.InterfaceStyle = 0 Then
                        cmbButton.Enabled = True
                    End If
            End Select

            'reset style
            udtStyle.LClosure = udtStyle.UClosure
            udtStyleText.LClosure = udtStyleText.UClosure

            Select Case udtStyle.UClosure
                ' Only codes 0 to 5 and 14 have buttons. Any other code leaves the buttons as they
                ' were.
                Case 0 To 5, 14
                    If udtGlobal.InterfaceStyle = 0 Then
                        UClosureBtns(udtStyle.UClosure).Checked = True
                    End If
            End Select
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ResetBackClosureOption()
        Try
            ' While a style is loading, its back closure is kept instead of reset. Back darts of 4
            ' still force "Back Zipper" in either case.
            If gbLoadStyle = False Then
                udtStyle.BClosure = eBodice.NoClosure
                udtStyleText.BClosure = "No Closure"
            End If

            Select Case udtStyle.BDarts
                Case 4
                    udtStyle.BClosure = 1
                    udtStyleText.BClosure = "Back Zipper"
            End Select

            If udtGlobal.InterfaceStyle = 0 Then
                BClosureBtns(udtStyle.BClosure).Checked = True
            End If
        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub ResetCollarOption()
        ' Does nothing while a style is loading, so a loaded collar survives.
        If gbLoadStyle = False Then
            udtStyle.CollarStyle = eCollar.NoCollar
            udtStyleText.CollarStyle = "No Collar"
            If udtGlobal.InterfaceStyle = 0 Then
                lstCollarStyles.SelectedItem = (udtStyleText.CollarStyle)
            End If
        End If
    End Sub

    Friend Sub ResetSleeveOption()
        If gbLoadStyle = False Then
            ' The cap difference is cleared together with the sleeve, so no value from a previous
            ' sleeve carries over.
            gdCapDiff = 0.0#
            udtStyle.SleeveStyle = eSleeve.NoSleeve
            udtStyleText.SleeveStyle = "No Sleeve"
            If udtGlobal.InterfaceStyle = 0 Then
                lstSleeveStyles.SelectedItem = (udtStyleText.SleeveStyle)
            End If
        End If
    End Sub

End Module
