''' <summary>
''' Sets up the front and back neckline list boxes for the current style. Each routine starts with
''' its list enabled and turns it off for a fixed set of style names. It then refreshes the related
''' neck controls, reloads the list, and selects the stored neckline text. The enabled flag is
''' worked out before the list is loaded and applied only after it.
''' </summary>
Module modPMB07ComponentsNavigation
    Friend Sub EnablePMB07FrontNecklinesByStyle()
        Dim gbEnableFrNeck As Boolean = True

        Try
            If gbLoadStyle = False Then
                ' This runs only when a saved style is not being loaded. A neck width over 2.0
                ' falls back to the default. The combo shows the stored width times dUnits,
                ' rounded.
                If udtSetting.NeckWidth > 2.0 Then udtSetting.NeckWidth = udtDefault.NeckWidth
                cmbNeckWidth.Text = RoundNum(udtSetting.NeckWidth * udtGlobal.dUnits).ToString
            End If
            Select Case udtStyleText.UStyle
                Case "Asymmetry 3", "Crossover 1", "Crossover 2", "Flower Power 3", "Mondrian 1", "Mondrian 2", "Pie Wedge Top"
                    gbEnableFrNeck = False
            End Select

            ResetCollectionsNeckPoint(True)
            CollectionsEnableNecklineCombos()
            CollectionsChangeFrontNeckDepth()
            AllFormSettings.EnableNeckShape()
            LoadPMB07FrontNecklinesListBox()
            ' The enabled state and the selection are applied after the list is reloaded.
            lstFNeckStyles.Enabled = gbEnableFrNeck
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    Friend Sub EnablePMB07BackNecklinesByStyle()
        Dim gbEnableBkNeck As Boolean = True
        Try
            Select Case udtStyleText.UStyle
                Case "Arcs 1", "Asymmetry 1", "Asymmetry 3", "Flower Power 1", "Mondrian 1", "Mondrian 2", "Rectangles 1"
                    gbEnableBkNeck = False
                    ' For these styles the back neckline is forced to code 1, "Jewel", so the
                    ' selection at the end lands on Jewel.
                    udtStyle.BNeckline = 1
                    udtStyleText.BNeckline = "Jewel"
            End Select

            CollectionsChangeBackNeckDepth()
            ' This check runs after the style check, so these front neckline codes lock the back
            ' list even for styles that allow it. In that case the stored back neckline is left as
            ' it is.
            Select Case udtStyle.FNeckline
                Case 4, 17, 23
                    gbEnableBkNeck = False
            End Select
            LoadPMB07BackNecklinesListBox()
            lstBNeckStyles.Enabled = gbEnableBkNeck
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
        Catch ex As Exception
            GeneralError(Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
