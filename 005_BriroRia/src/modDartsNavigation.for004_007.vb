' modDartsNavigation routines of modDartsNavigation.vb that 004, 007 also compile each (linked).
Imports System.Reflection
Imports BriroRia.modGlobalControls
Imports BriroRia.modStructures

Partial Module modDartsNavigation

    ''' <summary>
    ''' Enables buttons 0 to 3 and the two combos, skipping any that are Nothing so it can run
    ''' before the controls exist. Button 4 is left untouched, unlike EnableFrontWaistDarts.
    ''' </summary>
    Friend Sub EnableUpperFrontWaistDarts(ByVal bEnabled As Boolean)
        Try
            If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled
            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled
            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled
            'always one upper waist dart
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End If

        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

    Friend Sub EnableUpperBackWaistDarts(ByVal bEnabled As Boolean)
        Try
            If BWaistDartBtns(0) IsNot Nothing Then BWaistDartBtns(0).Enabled = bEnabled
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled
            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

    ''' <summary>
    ''' Covers buttons 0 to 4, one more than the upper waist routine.
    ''' </summary>
    Friend Sub EnableFrontWaistDarts(ByVal bEnabled As Boolean)
        Try
            If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
            If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
            If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
            If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled
            If FWaistDartBtns(4) IsNot Nothing Then FWaistDartBtns(4).Enabled = bEnabled
            If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled
            If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The back counterpart of EnableFrontWaistDarts, covering buttons 0 to 4.
    ''' </summary>
    Friend Sub EnableBackWaistDarts(ByVal bEnabled As Boolean)
        Try
            If BWaistDartBtns(0) IsNot Nothing Then BWaistDartBtns(0).Enabled = bEnabled
            If BWaistDartBtns(1) IsNot Nothing Then BWaistDartBtns(1).Enabled = bEnabled
            If BWaistDartBtns(2) IsNot Nothing Then BWaistDartBtns(2).Enabled = bEnabled
            If BWaistDartBtns(3) IsNot Nothing Then BWaistDartBtns(3).Enabled = bEnabled
            If BWaistDartBtns(4) IsNot Nothing Then BWaistDartBtns(4).Enabled = bEnabled
            If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
            If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

End Module
