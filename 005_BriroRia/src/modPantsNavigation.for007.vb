' modPantsNavigation routines of modPantsNavigation.vb that 007 also compile (linked).

Partial Module modPantsNavigation

    ''' <summary>
    ''' Sets which waist, dart and pleat controls can be used for the pant dart choice in
    ''' udtStyle.LDarts (1 darts, 2 tucks, 3 fullness, 4 darts and tucks). For every choice but
    ''' darts, it also forces udtStyle, udtStyleText and the matching buttons to values those
    ''' controls allow.
    ''' </summary>
    Friend Sub SetPantDartOptions()

        Try

            ' All waistlines start enabled, so each case only narrows them. An LDarts value
            ' outside 1 to 4 gets only this step, and the dart controls keep their earlier state.
            Call EnableWaistlines(True)
            Select Case udtStyle.LDarts
                Case 1 'Darts
                    Call EnablePantFrontWaistDarts(True)
                    ' Waistline 4 gets no back waist darts, so with LWaist 4 only the front dart
                    ' buttons are enabled.
                    If udtStyle.LWaist <> 4 Then Call EnablePantBackWaistDarts(True)
                    cmbPleatWidth.Enabled = False
                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                Case 2 'Tucks
                    ' Tucks allow only waistlines 1, 2, 4 and 6, so all waistlines are disabled
                    ' and then those four are enabled again.
                    Call EnableWaistlines(False)
                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True
                    WaistBtns(4).Enabled = True
                    Select Case udtStyle.LWaist
                        Case 1, 2, 4, 6
                        Case Else
                            ' A waistline outside the allowed set falls back to 1, the waistband,
                            ' in its number, its text and its button, which keeps the three in
                            ' step. For example, LWaist 3 becomes 1.
                            udtStyle.LWaist = 1
                            udtStyleText.LWaistline = "Waistband"
                            WaistBtns(udtStyle.LWaist).Checked = True
                    End Select
                    ' Tucks come as one or two front tucks: buttons 0 and 3 are off, and two is
                    ' forced over any count chosen earlier.
                    FWaistDartBtns(0).Enabled = False
                    FWaistDartBtns(1).Enabled = True
                    FWaistDartBtns(2).Enabled = True
                    FWaistDartBtns(3).Enabled = False
                    FWaistDartBtns(2).Checked = True
                    udtStyle.NumFWaistDarts = 2
                    cmbPleatWidth.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                Case 3 'Fullness
                    ' Fullness drafts a straight leg with one front and one back dart, so the leg
                    ' style and dart count controls are locked once those values are set.
                    Call EnablePantsLegStyle(False)
                    Call EnablePantFrontWaistDarts(False)
                    Call EnablePantBackWaistDarts(False)
                    Call EnableWaistlines(False)
                    udtStyle.PantLegStyle = 4
                    udtStyleText.PantLegStyle = "Straight"
                    PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    cmbPleatWidth.Enabled = True
                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
                    WaistBtns(1).Enabled = True
                    WaistBtns(2).Enabled = True
                    WaistBtns(6).Enabled = True

                Case 4 'Darts and Tucks
                    ' A Sailor lower style keeps every waistline enabled from the first step and
                    ' keeps its waistline unchanged. Other styles allow 1, 2, 3 and 6, and a
                    ' stored 10 is also kept.
                    If udtStyleText.LStyle <> "Sailor" Then
                        Call EnableWaistlines(False)
                        WaistBtns(1).Enabled = True
                        WaistBtns(2).Enabled = True
                        WaistBtns(3).Enabled = True
                        WaistBtns(6).Enabled = True
                        Select Case udtStyle.LWaist
                            Case 1, 2, 3, 6, 10
                            Case Else
                                udtStyle.LWaist = 1
                                udtStyleText.LWaistline = "Waistband"
                                WaistBtns(udtStyle.LWaist).Checked = True
                        End Select
                    End If
                    ' Darts and tucks fix the dart count at one front and one back. cmbPleatWidth
                    ' is not touched here, so it keeps the state an earlier call left.
                    Call EnablePantFrontWaistDarts(False)
                    Call EnablePantBackWaistDarts(False)
                    udtStyle.NumFWaistDarts = 1
                    FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                    udtStyle.NumBWaistDarts = 1
                    BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
                    cmbFLDartLength.Enabled = True
                    cmbBLDartLength.Enabled = True
                    cmbFDartPosition.Enabled = True
                    cmbBDartPosition.Enabled = True
            End Select

        Catch ex As Exception
            ' Any failure goes to GeneralError with this method's name, and controls set before
            ' the failure keep their new state.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            Call GeneralError(sProcName, ex)
            Exit Sub
        End Try
    End Sub

End Module
