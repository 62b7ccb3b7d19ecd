''' <summary>
''' Applies the fixed front and back neckline rules for the current upper-body style to the shared
''' setting, style and style-text records, then updates the neckline list boxes and neck-width
''' combo. Each routine switches on the style name to set the neckline code with its matching text,
''' sometimes fixing neck width or depth, and decides whether the user may still pick a neckline.
''' Both then call the neckline helpers and reload their list box before selecting the chosen text.
''' The back routine reads the front neckline code and front depth, so it depends on the front
''' routine having run first.
''' </summary>
Module modPMB05ComponentsNavigation


    Friend Sub EnablePMB05FrontNecklinesByStyle()
        ' Stays True for any style not named below, so the front list remains selectable.
        Dim bIsEnable As Boolean = True

        Try

            ' Only when a saved style is not being loaded, a neck width above 2 is put back to the
            ' default before it is shown.
            If gbLoadStyle = False Then

                If udtSetting.NeckWidth > 2 Then
                    udtSetting.NeckWidth = udtDefault.NeckWidth
                End If

                ' The combo shows the width scaled by udtGlobal.dUnits and passed through
                ' RoundNum.
                cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()

            End If

            Select Case udtStyleText.UStyle
                Case "Camisole", "Princess Pleats"

                    bIsEnable = False

                    udtStyle.FNeckline = 22
                    udtStyleText.FNeckline = "Straight"

                Case "Chevron"

                    bIsEnable = False

                    udtStyle.FNeckline = 3
                    udtStyleText.FNeckline = "Straight Vee"

                    ' Fixed depth for this style, which later front and back depth handling then
                    ' reads.
                    udtSetting.FNeckDepth = 8

                Case "Curved Yokes"

                    bIsEnable = False

                    udtStyle.FNeckline = 16
                    udtStyleText.FNeckline = "Curved Vee"

                Case "Deep Vee"

                    bIsEnable = True

                    ' This style keeps the list enabled but forces the neck width to 2.
                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()

                    udtStyle.FNeckline = 16
                    udtStyleText.FNeckline = "Curved Vee"

                Case "Deep Plunge"

                    bIsEnable = False

                    udtStyle.FNeckline = 38
                    udtStyleText.FNeckline = "Plunge"

                Case "Diamond Insets", "Diamond Chemise"

                    bIsEnable = False

                    udtStyle.FNeckline = 3
                    udtStyleText.FNeckline = "Straight Vee"

                    ' Neck width becomes half the shoulder length, so ShLth 5 gives RoundNum(2.5).
                    udtSetting.NeckWidth = RoundNum(udtMeas.ShLth / 2)

                    cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()

                Case "Scoop and Swoop"

                    bIsEnable = False

                    udtSetting.FNeckDepth = 8

                    udtStyle.FNeckline = 2
                    udtStyleText.FNeckline = "Scoop"

                Case "Oversized Kimono", "Kimono Yoke with Pleats"

                    bIsEnable = False

                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square"

                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()


                Case "Square Hemline Top"

                    bIsEnable = False

                    udtStyle.FNeckline = 6
                    udtStyleText.FNeckline = "Square"

                    udtSetting.NeckWidth = 2
                    cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString()


                ' These styles only lock the list and keep whatever neckline is already set.
                Case "Pie Wedge Top", "Pleated Crossover", "Teardrop Insets", "X Yoke", "Yoked with Shirring", "Yoked with Placket"

                    bIsEnable = False

            End Select

            'reset neck set flag
            ResetCollectionsNeckPoint(True)

            ' These helpers run after the style fields are set, so they read the new neckline and
            ' depth.
            Call CollectionsEnableNecklineCombos()

            Call CollectionsChangeFrontNeckDepth()

            Call EnableNeckShape()


            ' The list is reloaded before the stored text is selected below.
            Call LoadPMB05FrontNecklinesListBox()


            lstFNeckStyles.Enabled = bIsEnable

            ' Selection is matched by text, so the text must match an item in the reloaded list.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub

    Friend Sub EnablePMB05BackNecklinesByStyle()
        Dim bIsEnable As Boolean = True

        Try

            Select Case udtStyleText.UStyle

                Case "Camisole"

                    bIsEnable = True

                    udtStyle.BNeckline = 2
                    udtStyleText.BNeckline = "Scoop"


                Case "Diamond Chemise"

                    bIsEnable = False

                    udtStyle.BNeckline = 3
                    udtStyleText.BNeckline = "Straight Vee"

                    ' Copies the current front depth, so the back depth matches the front.
                    udtSetting.BNeckDepth = udtSetting.FNeckDepth

                Case "Deep Plunge"

                    bIsEnable = False

                    udtStyle.BNeckline = 18
                    udtStyleText.BNeckline = "Plunge"


                Case "Princess Pleats"

                    bIsEnable = False

                    udtStyle.BNeckline = 16
                    udtStyleText.BNeckline = "Straight"


                Case "Square Hemline Top"

                    bIsEnable = False

                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square"

                Case "Scoop and Swoop"

                    bIsEnable = False

                    udtStyle.BNeckline = 2
                    udtStyleText.BNeckline = "Scoop"


                    udtSetting.BNeckDepth = 8

                Case "Oversized Kimono", "Kimono Yoke with Pleats"

                    bIsEnable = False

                    udtStyle.BNeckline = 6
                    udtStyleText.BNeckline = "Square"

            End Select

            ' Back depth is updated after the style rules and before the front-code check.
            Call CollectionsChangeBackNeckDepth()

            ' This second check overrides the style result: front codes 4, 17 and 23 always lock
            ' the back list. With code 22, only Camisole keeps it enabled, so Princess Pleats
            ' stays locked.
            Select Case udtStyle.FNeckline

                Case 4, 17, 23

                    bIsEnable = False

                Case 22

                    Select Case udtStyleText.UStyle

                        Case "Camisole"

                            bIsEnable = True

                        Case Else

                            bIsEnable = False

                    End Select

            End Select

            Call LoadPMB05BackNecklinesListBox()

            lstBNeckStyles.Enabled = bIsEnable

            ' As with the front list, the back text is selected only after the list is reloaded.
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline

        Catch ex As Exception

            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)

        End Try

    End Sub


End Module
