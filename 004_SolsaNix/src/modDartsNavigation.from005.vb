' Members of 005's modDartsNavigation that the code compiled into 004 calls and no module compiled into 004
' holds: copied from 005_BriroRia/src/modDartsNavigation.vb as they stand.
Partial Module modDartsNavigation


    ''' <summary>
    ''' Buttons and combos may be Nothing and are skipped. Disabling here, outside a style load,
    ''' forces both front and back waist darts to 1.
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
                ' The count is used as the button index, so it must be assigned first.
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                udtStyle.NumBWaistDarts = 1
                BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
            End If

        Catch ex As Exception

            Dim ErrorMessage As String = MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ErrorMessage, ex)

        End Try
    End Sub


    ''' <summary>
    ''' Unlike the front version, disabling here changes no counts.
    ''' </summary>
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
    ''' Disabling, outside a style load, sets the front torso dart count to 0 and clears pleats.
    ''' </summary>
    Friend Sub EnableFrontTorsoDarts(ByVal bEnabled As Boolean)
        Try
            FTorsoDartBtns(0).Enabled = bEnabled
            FTorsoDartBtns(1).Enabled = bEnabled
            cmbFLDartLength.Enabled = bEnabled
            cmbFUDartLength.Enabled = bEnabled
            chkFWaistPleats.Enabled = bEnabled
            cmbFTorsoDartPosition.Enabled = bEnabled
            If bEnabled = False And gbLoadStyle = False Then
                udtStyle.NumFTorsoDarts = 0
                ' Button 0 corresponds to a count of 0.
                FTorsoDartBtns(udtStyle.NumFTorsoDarts).Checked = True
                chkFWaistPleats.Checked = False
                udtStyle.FWaistPleats = False
            End If
            ' Must run after the Enabled assignments above. Otherwise enabling would turn pleats
            ' back on for dart options 1 and 2.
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
            ' Runs after the Enabled assignments so back dart options 1 and 2 keep pleats off even
            ' when enabled.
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


    ''' <summary>
    ''' Covers buttons 0 to 4, one more than EnableUpperFrontWaistDarts, and changes no counts.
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


    ''' <summary>
    ''' Has no Try, so exceptions reach the caller's handler. Listed styles lose torso darts; all
    ''' others get them.
    ''' </summary>
    Friend Sub EnableFrontTorsoDartsByStyle()

        Select Case udtStyleText.UStyle
            Case "Bib Top", "Peasant", "Ballerina", "Crop Top", "Cropped",
                "Bandeau", "Skirted Leotard", "Bodysuit", "Leotard",
                "Tank", "Sweatshirt", "Ribbing Inset",
                "Pinafore", "Puzzle", "Deco", "Box", "Capelet",
                "Classic Vest", "Formal Vest", "Layered Cape",
                "Pleated Shrug", "Petal Capelet", "Cloak", "Oversized"
                EnableFrontTorsoDarts(False)
            Case Else
                EnableFrontTorsoDarts(True)
        End Select


    End Sub


    Friend Sub EnableBackTorsoDartsByStyle()

        Select Case udtStyleText.UStyle
            Case "Bib Top", "Peasant", "Ballerina", "Crop Top", "Cropped",
                "Bandeau", "Skirted Leotard", "Bodysuit", "Leotard",
                "Tank", "Sweatshirt", "Ribbing Inset",
                "Pinafore", "Puzzle", "Deco", "Box", "Capelet",
                "Classic Vest", "Formal Vest", "Layered Cape",
                "Pleated Shrug", "Petal Capelet", "Cloak", "Oversized"

                EnableBackTorsoDarts(False)
            Case Else
                EnableBackTorsoDarts(True)
        End Select


    End Sub

End Module
