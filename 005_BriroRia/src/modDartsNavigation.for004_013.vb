' modDartsNavigation routines of modDartsNavigation.vb that 004, 013 also compile each (linked).
Imports System.Reflection
Imports BriroRia.modGlobalControls
Imports BriroRia.modStructures

Partial Module modDartsNavigation

    ''' <summary>
    ''' These controls are not checked for Nothing, so a missing one jumps straight to Catch and
    ''' skips every later line.
    ''' </summary>
    Friend Sub EnableFrontTorsoDarts(ByVal bEnabled As Boolean)
        Try
            FTorsoDartBtns(0).Enabled = bEnabled
            FTorsoDartBtns(1).Enabled = bEnabled
            cmbFLDartLength.Enabled = bEnabled
            cmbFUDartLength.Enabled = bEnabled
            chkFWaistPleats.Enabled = bEnabled
            cmbFTorsoDartPosition.Enabled = bEnabled
            ' Disabling outside style loading sets the count to 0, checks button 0 and clears the
            ' pleats. The gbLoadStyle guard keeps values that were just loaded.
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.NumFTorsoDarts = 0
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                chkFWaistPleats.Checked = False
                udtStyle.FWaistPleats = False
            End If
            ' Runs after the enabling above, so FDarts 1 or 2 turns the pleats off whatever
            ' bEnabled was.
            Select Case udtStyle.FDarts
                Case 1, 2
                    'no front pleats with no darts
                    chkFWaistPleats.Enabled = False
                    chkFWaistPleats.Checked = False
                    udtStyle.FWaistPleats = False
            End Select
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

    ''' <summary>
    ''' The back mirror of EnableFrontTorsoDarts, keyed on BDarts.
    ''' </summary>
    Friend Sub EnableBackTorsoDarts(ByVal bEnabled As Boolean)
        Try
            BTorsoDartBtns(0).Enabled = bEnabled
            BTorsoDartBtns(1).Enabled = bEnabled
            cmbBLDartLength.Enabled = bEnabled
            cmbBUDartLength.Enabled = bEnabled
            chkBWaistPleats.Enabled = bEnabled
            cmbBTorsoDartPosition.Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.NumBTorsoDarts = 0
                BTorsoDartBtns(udtStyle.NumBTorsoDarts).Checked = True
                chkBWaistPleats.Checked = False
                udtStyle.BWaistPleats = False
            End If
            Select Case udtStyle.BDarts
                Case 1, 2
                    'no back pleats with no darts
                    chkBWaistPleats.Enabled = False
                    chkBWaistPleats.Checked = False
                    udtStyle.BWaistPleats = False
            End Select
        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub

End Module
