' Enables, disables and resets the front and back dart controls, and the neckline, closure,
' hem-shape, leotard leg-cut and activewear pant-style controls that depend on them, using the
' style text in udtStyleText and the numeric choices in udtStyle. SetFrontDartStyles and
' SetBackDartStyles set their gbSet flag for their duration. They call the other Enable…ByStyle
' routines only when those routines' flags are False. Then they apply rules per dart option.
' EnableFrontDartsByStyle and EnableBackDartsByStyle usually disable every dart button through
' AllFormSettings and re-enable selected indexes. If the current choice is no longer enabled, they
' reset it. Any exception is passed to GeneralError with the running method's name.
Imports System.Reflection

Module modDartsNavigation

  ''' <summary>
  ''' Recomputes front-dart-dependent controls from udtStyle.FDarts; bEnableFrontNeckline and
  ''' bEnablePantStyle collect decisions that are applied only near the end.
  ''' </summary>
  Friend Sub SetFrontDartStyles()
    Dim bEnableFrontNeckline As Boolean = True
    Dim bEnablePantStyle As Boolean

    Try
      ' While this flag is True, SetBackDartStyles skips its call to EnableFrontDartsByStyle.
      gbSetFrontDarts = True

      If gbSetFrontNeck = False Then EnableFrontNecklinesByStyle()

      If gbSetBackDarts = False Then EnableBackDartsByStyle()

      ' The hem shape is only ever enabled here, never disabled; back dart option 4 leaves it as
      ' it was.
      If (udtStyle.BDarts <> 4) Then AllFormSettings.EnableHemShape(True)

      Select Case udtStyleText.BodiceStyle

        Case "One Shoulder", "Spaghetti Strap"
        Case Else

          ' For garment type 12, neither closure routine runs; one-shoulder and spaghetti-strap
          ' bodices skip both.
          If (giGarmentType <> 12) And (gbSetFrontClosure = False) Then EnableFrontClosuresByStyle()

          If (giGarmentType <> 12) And (gbSetBackClosure = False) Then EnableBackClosuresByStyle()
      End Select

      ' Everything is enabled first so that only the dart-option cases below need to switch
      ' controls off.
      cmbCfExtension.Enabled = True
      cmbDartOverride.Enabled = True
      cmbHipEase.Enabled = True
      cmbFUDartLength.Enabled = True
      cmbFLDartLength.Enabled = True
      cmbShoulderDartPos.Enabled = True
      ' Reset to 0 so options 0 and 4 leave no front torso dart; options 1, 2 and 3 each set it to
      ' 1.
      udtStyle.NumFTorsoDarts = 0

      Select Case udtStyle.FDarts
        Case 0

          ' Pant styles are allowed only for a Bodysuit with no back darts and front option 0 or
          ' 4, e.g. FDarts 4 with BDarts 0 gives True, FDarts 4 with BDarts 2 leaves False.
          If (udtStyleText.UStyle = "Bodysuit") And (udtStyle.BDarts = 0) Then bEnablePantStyle = True

          cmbFUDartLength.Enabled = False
          cmbFLDartLength.Enabled = False
          cmbShoulderDartPos.Enabled = False
          cmbDartOverride.Enabled = False

        Case 4
          If (udtStyleText.UStyle = "Bodysuit") And (udtStyle.BDarts = 0) Then bEnablePantStyle = True

        Case 1
          udtStyle.NumFTorsoDarts = 1

          Select Case udtStyle.FNeckline
            ' With option 1, a front neckline of 6, 7, 13 or 16 is reset; other necklines are
            ' kept.
            Case 6, 7, 13, 16
              ResetFrontNecklineOption()
            Case Else
          End Select

        Case 3
          udtStyle.NumFTorsoDarts = 1
          ' Option 3 both resets the neckline and later disables the front neckline list.
          bEnableFrontNeckline = False
          ResetFrontNecklineOption()

        Case 2
          udtStyle.NumFTorsoDarts = 1

      End Select

      Select Case udtStyleText.UStyle

        Case "Leotard"

          ' Darts on either side rule out leg cuts 5 and 6. A selected Little Boy or Flounced cut
          ' falls back to option 1, Hip Cut, and its button is checked so the form matches the
          ' stored value.
          If (udtStyle.FDarts > 0) Or (udtStyle.BDarts > 0) Then
            LeotardLegCutBtns(5).Enabled = False
            LeotardLegCutBtns(6).Enabled = False

            If (udtStyleText.LeotardLegStyle = "Little Boy") Or (udtStyleText.LeotardLegStyle = "Flounced") Then
              udtStyle.LeotardLegStyle = 1
              udtStyleText.LeotardLegStyle = "Hip Cut"
              LeotardLegCutBtns(udtStyle.LeotardLegStyle).Checked = True
            End If
          Else
            LeotardLegCutBtns(5).Enabled = True
            LeotardLegCutBtns(6).Enabled = True
          End If

      End Select

      ' The list's Enabled is assigned after this load, so the option-3 disable applies to the
      ' freshly loaded list.
      LoadFrontNecklinesByDartStyles()

      ' Pant styles are touched only for Bodysuit here, unlike SetBackDartStyles, which calls this
      ' for every style.
      If udtStyleText.UStyle = "Bodysuit" Then AllFormSettings.EnableActivewearPantStyles(bEnablePantStyle)
      lstFNeckStyles.Enabled = bEnableFrontNeckline

      gbSetFrontDarts = False

    Catch ex As Exception
      GeneralError(MethodBase.GetCurrentMethod.Name, ex)
    End Try
  End Sub
  ''' <summary>
  ''' Back-dart counterpart of SetFrontDartStyles, driven by udtStyle.BDarts.
  ''' </summary>
  Friend Sub SetBackDartStyles()
    Dim bEnablePantStyle As Boolean

    Try
      gbSetBackDarts = True

      If gbSetBackNeck = False Then EnableBackNecklinesByStyle()

      If gbSetFrontDarts = False Then EnableFrontDartsByStyle()

      Select Case (udtStyleText.UStyle)
        Case "Scarf Wrap", "Sweatshirt", "Sports Top", "Bike Shirt", "Yoga Top",
           "Panel Shirt", "Hoodie", "Bodysuit", "Leotard"
          ' These activewear styles get no hem shape; every other style has it enabled.
          AllFormSettings.EnableHemShape(False)
        Case Else
          AllFormSettings.EnableHemShape(True)

      End Select

      '  Back torso darts
      cmbCbExtension.Enabled = True
      cmbBUDartLength.Enabled = True
      cmbBLDartLength.Enabled = True
      cmbBTorsoDartPosition.Enabled = True
      ' Stays 0 for option 0 and any option above 3; options 1, 2 and 3 set it to 1.
      udtStyle.NumBTorsoDarts = 0

      Select Case udtStyle.BDarts
        Case 0
          ' Unlike the front routine, only option 0 here can allow pant styles, and only when
          ' FDarts is also 0.
          If (udtStyleText.UStyle = "Bodysuit") And (udtStyle.FDarts = 0) Then bEnablePantStyle = True

          cmbBUDartLength.Enabled = False
          cmbBLDartLength.Enabled = False
          cmbBTorsoDartPosition.Enabled = False

        Case 1, 2
          udtStyle.NumBTorsoDarts = 1
          ' Options 1 and 2 reload the back neckline list, then replace neckline 7 with 1 (Jewel)
          ' and select it in the list.
          LoadBackNecklinesListBox()

          If udtStyle.BNeckline = 7 Then
            udtStyle.BNeckline = 1
            udtStyleText.BNeckline = "Jewel"
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline
          End If

        Case 3
          udtStyle.NumBTorsoDarts = 1
          ' The necklines are disabled first, then the list box is re-enabled unless the neckline
          ' is 1, so this order decides the final state.
          EnableBackNecklines(False)
          If udtStyle.BNeckline <> 1 Then lstBNeckStyles.Enabled = True

        Case Else
      End Select

      Select Case udtStyleText.UStyle

        Case "Leotard"
          If (udtStyle.FDarts > 0) Or (udtStyle.BDarts > 0) Then
            LeotardLegCutBtns(5).Enabled = False
            LeotardLegCutBtns(6).Enabled = False

            If (udtStyleText.LeotardLegStyle = "Little Boy") Or (udtStyleText.LeotardLegStyle = "Flounced") Then
              LeotardLegCutBtns(1).Checked = True
              udtStyle.LeotardLegStyle = 1
              udtStyleText.LeotardLegStyle = "Hip Cut"
            End If
          Else
            LeotardLegCutBtns(5).Enabled = True
            LeotardLegCutBtns(6).Enabled = True
          End If

      End Select

      ' Called with False for every case except option 0 on a dart-free Bodysuit, so other styles
      ' always get pant styles switched off here.
      AllFormSettings.EnableActivewearPantStyles(bEnablePantStyle)

      gbSetBackDarts = False

    Catch ex As Exception
      GeneralError(MethodBase.GetCurrentMethod.Name, ex)
    End Try
  End Sub
  ''' <summary>
  ''' Limits which front dart buttons are enabled for the current style and bodice, resetting FDarts
  ''' when its button would be disabled.
  ''' </summary>
  Friend Sub EnableFrontDartsByStyle()
    Try
      Select Case udtStyleText.UStyle
        Case "Classic", "Bodysuit", "Leotard"
          Select Case udtStyleText.BodiceStyle
            Case "Halter", "Spaghetti Strap"
              ' Disables all buttons and re-enables 0 and 2; any other current option is reset so
              ' the selection always matches an enabled button.
              AllFormSettings.EnableFrontDarts(False)
              UFDartBtns(0).Enabled = True
              UFDartBtns(2).Enabled = True

              cmbShoulderDartPos.Enabled = False

              Select Case udtStyle.FDarts
                Case 0, 2
                Case Else
                  ResetFrontDartOption()
              End Select
            Case "Bandeau"
              AllFormSettings.EnableFrontDarts(False)
              UFDartBtns(0).Enabled = True
              UFDartBtns(1).Enabled = True

              Select Case udtStyle.FDarts
                Case 0, 1
                Case Else
                  ResetFrontDartOption()
              End Select

            Case "One Shoulder", "Raglan", "Ballerina", "Tank"
              AllFormSettings.EnableFrontDarts(False)
              ResetFrontDartOption()
              cmbShoulderDartPos.Enabled = False

            Case Else
              AllFormSettings.EnableFrontDarts(True)
              ' Necklines 14 and 18 disable buttons 1 and 3, so options 1 and 3 are reset, e.g.
              ' FDarts 3 with neckline 18.
              Select Case udtStyle.FNeckline
                Case 14, 18
                  UFDartBtns(1).Enabled = False
                  UFDartBtns(3).Enabled = False
                  Select Case udtStyle.FDarts
                    Case 1, 3
                      ResetFrontDartOption()
                  End Select
                Case Else
              End Select
          End Select

          ' Runs after every bodice branch, so Bodysuit and Leotard never keep option 4.
          If (udtStyleText.UStyle = "Bodysuit") Or (udtStyleText.UStyle = "Leotard") Then
            UFDartBtns(4).Enabled = False
            If udtStyle.FDarts = 4 Then ResetFrontDartOption()
          End If


        Case "Tank", "Sweatshirt", "Panel Shirt", "Hoodie", "Yoga Top", "Warm Up", "Bike Shirt", "Sport Bra"

          AllFormSettings.EnableFrontDarts(False)
          ResetFrontDartOption()
          cmbDartOverride.Enabled = False

        Case "Sports Top"
          AllFormSettings.EnableFrontDarts(True)
          UFDartBtns(4).Enabled = False
          If udtStyle.FDarts = 4 Then ResetFrontDartOption()

        Case "Dolman"
          AllFormSettings.EnableFrontDarts(False)
          UFDartBtns(0).Enabled = True
          UFDartBtns(1).Enabled = True
          Select Case udtStyle.FDarts
            Case 0, 1
            Case Else
              ResetFrontDartOption()
          End Select
          cmbDartOverride.Enabled = False

        Case Else
          AllFormSettings.EnableFrontDarts(True)
          cmbDartOverride.Enabled = True

      End Select

    Catch ex As Exception
      GeneralError(MethodBase.GetCurrentMethod.Name, ex)
    End Try
  End Sub

  ''' <summary>
  ''' Back-dart counterpart of EnableFrontDartsByStyle with the same disable-then-re-enable pattern,
  ''' but the neckline check uses 13 and 16, and the dart override combo is left alone.
  ''' </summary>
  Friend Sub EnableBackDartsByStyle()
    Try
      Select Case udtStyleText.UStyle
        Case "Classic", "Bodysuit", "Leotard"
          Select Case udtStyleText.BodiceStyle
            Case "Halter", "Spaghetti Strap"
              AllFormSettings.EnableBackDarts(False)
              UBDartBtns(0).Enabled = True
              UBDartBtns(2).Enabled = True
              Select Case udtStyle.BDarts
                Case 0, 2
                Case Else
                  ResetBackDartOption()
              End Select
            Case "Bandeau"
              AllFormSettings.EnableBackDarts(False)
              UBDartBtns(0).Enabled = True
              UBDartBtns(1).Enabled = True
              Select Case udtStyle.BDarts
                Case 0, 1
                Case Else
                  ResetBackDartOption()
              End Select
            Case "One Shoulder", "Ballerina", "Raglan", "Tank"
              AllFormSettings.EnableBackDarts(False)
              ResetBackDartOption()
            Case Else
              AllFormSettings.EnableBackDarts(True)
              ' Back necklines 13 and 16 disable buttons 1 and 3 and reset options 1 or 3.
              Select Case udtStyle.BNeckline
                Case 13, 16
                  UBDartBtns(1).Enabled = False
                  UBDartBtns(3).Enabled = False
                  Select Case udtStyle.BDarts
                    Case 1, 3
                      ResetBackDartOption()
                  End Select
                Case Else
              End Select
          End Select

        Case "Dolman"
          AllFormSettings.EnableBackDarts(False)
          UBDartBtns(0).Enabled = True
          UBDartBtns(1).Enabled = True
          Select Case udtStyle.BDarts
            Case 0, 1
            Case Else
              ResetBackDartOption()
          End Select

        Case "Tank", "Sweatshirt", "Panel Shirt",
           "Bike Shirt", "Warm Up", "Yoga Top", "Hoodie", "Sport Bra"
          AllFormSettings.EnableBackDarts(False)
          ResetBackDartOption()

        Case Else
          AllFormSettings.EnableBackDarts(True)

      End Select

    Catch ex As Exception
      GeneralError(MethodBase.GetCurrentMethod.Name, ex)
    End Try
  End Sub
End Module
