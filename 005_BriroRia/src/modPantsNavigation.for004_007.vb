' modPantsNavigation routines of modPantsNavigation.vb that 004, 007 also compile each (linked).

Partial Module modPantsNavigation

    ''' <summary>
    ''' Lower darts are offered only for Classic without waist 3. There is no Try block here, so
    ''' exceptions reach the caller. The helper calls reset dart counts when they disable controls
    ''' outside a load, so counts set after a helper call win. For Classic Jeans, for example, the
    ''' front count first becomes 1 and is then set to 0.
    ''' </summary>
    Friend Sub EnablePantDartsByStyle()
        If udtStyleText.LStyle = "Classic" And udtStyle.LWaist <> 3 Then
            Call EnableLowerDarts(True)
        Else
            Call EnableLowerDarts(False)
        End If

        Select Case udtStyleText.LStyle
            Case "Classic", "Convertible", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Puzzle", "Tiered"
                ' Waist 3 disables both dart groups and sets WaistFit to 3. Waists 10 and 12
                ' disable both without changing WaistFit. Waist 7 keeps only back darts. Any other
                ' waist enables front darts, enables back darts unless the waist is 4, sets
                ' WaistFit to 1 and enables the skort panel checkbox.
                Select Case udtStyle.LWaist
                    Case 3
                        Call EnablePantFrontWaistDarts(False)
                        Call EnablePantBackWaistDarts(False)
                        udtStyle.WaistFit = 3
                    Case 10, 12
                        Call EnablePantFrontWaistDarts(False)
                        Call EnablePantBackWaistDarts(False)
                    Case 7
                        Call EnablePantFrontWaistDarts(False)
                        If udtStyleText.LStyle <> "Culottes" Then Call EnablePantBackWaistDarts(True)
                    Case Else
                        Call EnablePantFrontWaistDarts(True)
                        If udtStyle.LWaist = 4 Then
                            Call EnablePantBackWaistDarts(False)
                        Else
                            Call EnablePantBackWaistDarts(True)
                        End If
                        udtStyle.WaistFit = 1
                        chkSkortPanel.Enabled = True
                End Select
            Case "Classic Jeans"
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)
                udtStyle.NumFWaistDarts = 0
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            Case "Hip Huggers"
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            Case "Side Placket", "Dojo Pants", "Sweat Pants", "Pegged", "Briefs", "Work Out", "Panel", "Tap Shorts", "Stretch Yoke", "Wrap Pants", "Running Shorts", "Boxers", "Bloomers", "Tights"
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)
            Case "Contoured"
                Call EnablePantFrontWaistDarts(True)
                Call EnablePantBackWaistDarts(False)
            Case "Sailor"
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(True)
            ' Culottes fixes one front and one back waist dart. It re-enables lower dart choices 1
            ' and 3 after the opening EnableLowerDarts(False) turned them off, and a selection of
            ' 3 or 4 falls back to 1, "Darts".
            Case "Culottes"
                Call EnablePantFrontWaistDarts(False)
                Call EnablePantBackWaistDarts(False)
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                LDartBtns(1).Enabled = True
                LDartBtns(2).Enabled = False
                LDartBtns(3).Enabled = True
                LDartBtns(4).Enabled = False
                Select Case udtStyle.LDarts
                    Case 3, 4
                        udtStyle.LDarts = 1
                        udtStyleText.LDarts = "Darts"
                        LDartBtns(udtStyle.LDarts).Checked = True
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Each control is checked for Nothing first, so the method can run before every button or
    ''' combo exists. Front buttons 0 to 3 are covered.
    ''' </summary>
    Friend Sub EnablePantFrontWaistDarts(ByVal bEnabled As Boolean)
        Try
            If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled
            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled
            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled

            ' Disabling outside a style load also resets the back dart count to 1. A call with
            ' False therefore changes the back selection even though the back buttons keep their
            ' state.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Back button 0 is not touched, and unlike the front method, disabling here never changes the
    ''' dart counts.
    ''' </summary>
    Friend Sub EnablePantBackWaistDarts(ByVal bEnabled As Boolean)

        Try
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled
            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralErrorNoDialog(sProcName, ex)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' No Nothing checks or error handler here, so all four lower dart buttons must exist.
    ''' Disabling outside a load resets the choice to 1, "Darts".
    ''' </summary>
    Friend Sub EnableLowerDarts(ByVal bEnabled As Boolean)
        LDartBtns(1).Enabled = bEnabled
        LDartBtns(2).Enabled = bEnabled
        LDartBtns(3).Enabled = bEnabled
        LDartBtns(4).Enabled = bEnabled
        If bEnabled = False And gbLoadStyle = False Then
            udtStyle.LDarts = 1
            udtStyleText.LDarts = "Darts"
            LDartBtns(udtStyle.LDarts).Checked = True
        End If
    End Sub

End Module
