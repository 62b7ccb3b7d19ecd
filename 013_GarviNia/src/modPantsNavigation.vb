' Drives the pants style form: each routine reads the current choices in udtStyle, udtStyleText
' and udtSetting and then turns option buttons and combo boxes on or off to match. When an option
' becomes disallowed, the routine also changes the stored choice. Each choice is kept in three
' places that must agree: a numeric index in udtStyle, a display string in udtStyleText, and the
' checked button at that index in a control array such as WaistBtns or LClosureBtns.
' ResetPantStyles runs the whole chain when the style changes, while the Set*Options routines
' handle a single changed choice. Whenever gbLoadStyle is True, most resets to defaults are
' skipped so that stored values survive, but several branches still overwrite values
' unconditionally.
Imports DevExpress.XtraEditors

Module modPantsNavigation
  ''' <summary>
  ''' Re-applies every pants rule after the lower style (udtStyleText.LStyle) changes. It has no Try
  ''' block, so an exception from a callee without its own handler, such as
  ''' EnablePantClosuresByStyle, goes back to the caller of this routine.
  ''' </summary>
  Friend Sub ResetPantStyles()

    ' Order matters: EnablePantStyleSettings first returns the controls to a broad enabled
    ' baseline, and the style, waistline, closure, leg and dart routines then switch off what the
    ' style does not allow. Running them in the reverse order would re-enable controls the style
    ' had just disabled.
    EnablePantStyleSettings()
    EnableInitialPantStyleSettings()
    EnablePantWaistlinesByStyle()
    EnablePantClosuresByStyle()
    EnablePantLegsByStyle()
    EnablePantDartsByStyle()
    ChangeFinishedPantLength()
    ' For the listed styles every hem treatment is switched off. Other styles get their hem
    ' buttons from the leg style, which also sets knee, hip, flare and hem circumference boxes.
    Select Case udtStyleText.LStyle
      Case "Side Placket", "Contoured", "Briefs", "Tap Pants", "Work Out", "Wrap Pants", "Dojo Pants"
        EnablePantsHemlines(False)
      Case Else
        SetPantHemlinesByLegStyle()
    End Select

    ' Only Classic and Hip Huggers can have a skort panel. For any other style the check box is
    ' cleared and udtStyle.SkortPanel is cleared with it, so the stored flag never stays True
    ' behind a disabled box.
    Select Case udtStyleText.LStyle
      Case "Classic", "Hip Huggers"
        chkSkortPanel.Enabled = True
      Case Else
        chkSkortPanel.Enabled = False
        chkSkortPanel.Checked = False
        udtStyle.SkortPanel = False
    End Select

  End Sub

  ''' <summary>
  ''' Applies the style-specific measurements and control limits that go beyond the baseline from
  ''' EnablePantStyleSettings. The checks run in a fixed order: gusset, drop values and per-style
  ''' combos, wild cut, crotch cut, closures, length options, and finally the hem-move offset. Each
  ''' later Select can re-enable or override something an earlier one set.
  ''' </summary>
  Friend Sub EnableInitialPantStyleSettings()

    Try

      Select Case udtStyleText.LStyle
        Case "Dojo Pants"
          chkPantGusset.Enabled = False
        Case Else
          chkPantGusset.Enabled = True
      End Select

      ' Waist drops are written to udtSetting and then pushed to the three drop combos through
      ' ResetWaistDropCombos, so the stored values and the displayed values stay in step.
      ' ResetWaistDropCombos takes the values in the order CF, CB, side seam.
      Select Case udtStyleText.LStyle
        Case "Classic Jeans"
          ' The preset drops apply only when gbLoadStyle is False, so loaded drop values are kept.
          ' For Classic Jeans all three drops become 1.5, and for Hip Huggers they become 3.
          If gbLoadStyle = False Then
            udtSetting.SsDrop = 1.5
            udtSetting.CfDrop = 1.5
            udtSetting.CbDrop = 1.5
            ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
          End If
        Case "Hip Huggers"
          If gbLoadStyle = False Then
            udtSetting.SsDrop = 3
            udtSetting.CfDrop = 3
            udtSetting.CbDrop = 3
            ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
          End If
        ' Contoured locks length and hem size. The finished length is set to the default ankle
        ' length, and the length combo shows that length times dUnits, converted with CInt. For
        ' example, an ankle length of 38 with dUnits 1 displays as "38".
        Case "Contoured"
          cmbHemWidth.Enabled = False
          cmbLength.Enabled = False
          cmbHemCir.Enabled = False
          cmbPantFlare.Enabled = True
          If gbLoadStyle = False Then
            cmbLength.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            udtSetting.PantsFinLength = udtDefault.PantAnkleLen
          End If
          ' The flare value is only preset to 3 outside loading. However, the combo text is always
          ' refreshed from udtSetting.PantFlare, rounded to RoundUnits places after scaling by
          ' dUnits.
          If gbLoadStyle = False Then udtSetting.PantFlare = 3
          cmbPantFlare.Text = (Math.Round(udtSetting.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
        Case "Pegged"
          cmbHipShape.Enabled = False
          cmbWaistEase.Enabled = False
          cmbLowWaist.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
        ' Convertible raises the finished length to at least the default ankle length, but only
        ' when not loading. It always takes the shorts inseam from the defaults, forces length
        ' option 5 ("Pant") and then locks the length combo.
        Case "Convertible"
          If udtSetting.PantsFinLength < udtDefault.PantAnkleLen And gbLoadStyle = False Then
            cmbLength.Text = CInt(udtDefault.PantAnkleLen * udtGlobal.dUnits).ToString
            udtSetting.PantsFinLength = udtDefault.PantAnkleLen
          End If
          udtSetting.ShortsInseamLength = udtDefault.PantShortsLen
          udtStyle.PantLenOption = 5
          udtStyleText.PantLenOption = "Pant"
          PantLengthBtns(udtStyle.PantLenOption).Checked = True
          cmbLength.Enabled = False
        ' For Stretch Yoke all three drops equal the yoke depth, so a yoke depth of 4 gives CF, CB
        ' and side-seam drops of 4. The drop combos are then disabled and only the yoke depth
        ' stays editable.
        Case "Stretch Yoke"
          If gbLoadStyle = False Then
            udtSetting.SsDrop = udtSetting.LYokeDepth
            udtSetting.CfDrop = udtSetting.LYokeDepth
            udtSetting.CbDrop = udtSetting.LYokeDepth
            ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
          End If
          cmbLowWaist.Enabled = False
          cmbWaistEase.Enabled = False
          cmbLYokeDepth.Enabled = True
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
        ' The yoke depth is preset to 5 unless loading, and all drops are cleared to 0 and locked,
        ' because the drops are not user-editable for this style.
        Case "Princess with Inset Panel"
          cmbWaistEase.Enabled = False
          cmbLowWaist.Enabled = False
          If gbLoadStyle = False Then udtSetting.LYokeDepth = 5
          cmbLYokeDepth.Text = (Math.Round(udtSetting.LYokeDepth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          ResetWaistDropCombos(0, 0, 0)
        ' These styles fix most fit measurements and zero the waist drops. Side Panel is the only
        ' one here that also opens the panel width combo.
        Case "Dojo Pants", "Side Placket", "Sweat Pants", "Side Panel", "Work Out"
          cmbWaistEase.Enabled = False
          cmbHemCir.Enabled = False
          cmbHemWidth.Enabled = False
          cmbLowWaist.Enabled = False
          cmbHipShape.Enabled = False
          cmbHipDepth.Enabled = False
          cmbKneeWidth.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbSsMove.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          ResetWaistDropCombos(0, 0, 0)
          If udtStyleText.LStyle = "Side Panel" Then cmbPanelWidth.Enabled = True
        Case "Wrap Pants"
          cmbHipShape.Enabled = False
          cmbHipDepth.Enabled = False
          cmbHipShape.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbKneeWidth.Enabled = False
        Case "Sailor"
          udtSetting.FDartPosition = udtDefault.FDartPosition
          cmbFDartPosition.Text = (Math.Round(udtSetting.FDartPosition * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
        Case "Boyfriend", "No Sideseam", "No Ss Boyfriend"
          cmbHipShape.Enabled = False
        Case "Culottes"
          cmbHemCir.Enabled = False
          cmbHipDepth.Enabled = False
          cmbHipShape.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbKneeWidth.Enabled = False
        Case "Briefs"
          cmbHemWidth.Enabled = False
          cmbHipDepth.Enabled = False
          cmbHipShape.Enabled = False
          cmbHemCir.Enabled = False
          cmbKneeWidth.Enabled = False
          cmbKneeDepth.Enabled = False
        Case "Tap Pants"
          cmbHemWidth.Enabled = False
          cmbWaistEase.Enabled = False
          cmbCrotchEase.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          ResetWaistDropCombos(0, 0, 0)
          cmbSsMove.Enabled = False
          cmbFCrotchExt.Enabled = False
          cmbBCrotchExt.Enabled = False
          cmbHipDepth.Enabled = False
          cmbHipShape.Enabled = False
          cmbLowWaist.Enabled = False
          cmbLength.Enabled = False
          cmbHemCir.Enabled = False
          cmbKneeWidth.Enabled = False
          cmbKneeDepth.Enabled = False
          cmbHipEase.Enabled = True
      End Select

      '***** Turn off wild cut for the following styles *****
      Select Case udtStyleText.LStyle
        Case "Contoured", "Pegged", "Classic Jeans", "Hip Huggers", "Stretch Yoke", "Work Out", "Wrap Pants", "Side Panel", "Dojo Pants", "Sweat Pants", "Side Placket", "Culottes", "Briefs", "Tap Pants"
          chkWildCut.Enabled = False
          ' The WildCut flag and its check box are cleared together, and only when the flag was
          ' set. A style in this list therefore never keeps a hidden wild-cut choice.
          If udtStyle.WildCut Then
            udtStyle.WildCut = False
            chkWildCut.Checked = False
          End If
        Case Else
          'Do nothing
      End Select

      '***** Turn off crotch cut for the following styles *****
      Select Case udtStyleText.LStyle
        ' Crotch cut buttons and the crotch shape setting on AllFormSettings are switched as a
        ' pair. Disabling the cut also resets udtStyle.CrotchCut to 1 ("Slack Cut") when not
        ' loading.
        Case "Pegged", "Side Panel", "Side Placket", "Culottes", "Dojo Pants", "Sweat Pants", "Briefs", "Work Out", "Tap Pants"
          EnablePantsCrotchCut(False)
          AllFormSettings.EnableCrotchShape(False)
        Case Else
          EnablePantsCrotchCut(True)
          AllFormSettings.EnableCrotchShape(True)
      End Select

      Select Case udtStyleText.LStyle
        'May need to turn this off for additional styles that don't have facings
        Case "Dojo Pants", "Side Placket", "Side Panel", "Sweat Pants", "Wrap Pants", "Work Out", "Tap Pants", "Stretch Yoke"
          ' EnableLowerClosures(False) can still leave LClosure at 4 for waistlines outside 3, 12
          ' and 13. The explicit 0 and "No Closure" that follow override it, so these styles
          ' always end with no closure checked.
          EnableLowerClosures(False)
          udtStyle.LClosure = 0
          udtStyleText.LClosure = "No Closure"
          LClosureBtns(udtStyle.LClosure).Checked = True
        ' Culottes allow every closure except 21. A current closure of 21 is moved to 3 ("Front
        ' Zipper"), with the index, the text and the button updated together.
        Case "Culottes"
          EnableLowerClosures(True)
          LClosureBtns(21).Enabled = False
          Select Case udtStyle.LClosure
            Case 21 'Change to front zipper
              udtStyle.LClosure = 3
              udtStyleText.LClosure = "Front Zipper"
              LClosureBtns(3).Checked = True
          End Select
        Case Else
          EnableLowerClosures(True)
      End Select

      Select Case udtStyleText.LStyle
        Case "Contoured", "Briefs", "Convertible", "Tap Pants", "Pegged", "Dojo Pants"
          EnableLengthOptions(False)
        ' Tiered and Puzzle allow only length options 4 and 5. Any other option is replaced with 5
        ' ("Pant"), and GetPantLength then recomputes the finished length and hem circumference
        ' before both are shown.
        Case "Tiered", "Puzzle"
          EnableLengthOptions(False)
          PantLengthBtns(4).Enabled = True
          PantLengthBtns(5).Enabled = True
          If udtStyle.PantLenOption <> 4 And udtStyle.PantLenOption <> 5 Then
            udtStyle.PantLenOption = 5
            udtStyleText.PantLenOption = "Pant"
            PantLengthBtns(udtStyle.PantLenOption).Checked = True
            GetPantLength()
            ' The displayed length and hem circumference are whole numbers, because CInt rounds
            ' the scaled value to the nearest integer, with halves going to the even integer. For
            ' example, 30.5 shows as "30" and 31.5 shows as "32".
            cmbLength.Text = (CInt(udtSetting.PantsFinLength * udtGlobal.dUnits)).ToString
            cmbHemCir.Text = (CInt(udtSetting.PantHemCir * udtGlobal.dUnits)).ToString
          End If
        Case Else
          EnableLengthOptions(True)
      End Select


      Select Case udtStyleText.LStyle
        ' For these styles the hem move offset is zeroed and locked. Every other style takes
        ' udtDefault.PantHemMove. Neither branch checks gbLoadStyle, so this runs during loading
        ' too.
        Case "Boyfriend", "No Ss Boyfriend", "No Sideseam", "Contoured", "Convertible", "Side Placket", "Dojo Pants", "Sweat Pants", "Side Panel", "Work Out", "Wrap Pants", "Sailor", "Culottes", "Briefs", "Tap Pants"
          cmbPantHemMove.Enabled = False
          udtSetting.PantHemMove = 0
          cmbPantHemMove.Text = "0"
        Case Else
          cmbPantHemMove.Enabled = True
          udtSetting.PantHemMove = udtDefault.PantHemMove
          cmbPantHemMove.Text = (Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
      End Select

    Catch ex As Exception
      ' The current method's name is taken through reflection and passed to GeneralError together
      ' with the exception. Every handler in this module follows the same pattern.
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Applies the consequences of a waistline choice (udtStyle.LWaist). It sets waist fit, facings,
  ''' skort panel, wild cut, drops and dart counts per waistline, then closures and belt loops.
  ''' Finally it re-runs EnablePantDartsByStyle and ResetWaistFit, so that the style rules get the
  ''' last word on darts.
  ''' </summary>
  Friend Sub SetPantWaistlineOptions()

    Try
      ' Closures are first limited by the waistline. The closure block further down then narrows
      ' them again depending on the waistline.
      EnableLowerClosuresByWaistline()
      ' Waistlines 3, 4 and 7 give WaistFit 2, and every other waistline gives 1.
      ' EnableLowerClosures reads this value, and it allows closure 21 only when WaistFit is 2.
      Select Case udtStyle.LWaist
        Case 3, 4, 7
          udtStyle.WaistFit = 2
        Case Else
          udtStyle.WaistFit = 1
      End Select
      ' Baseline for this routine: facings off, and waist ease and hip depth on. The branches
      ' below switch facings back on for waistline 2 and lock hip depth for waistline 9.
      cmbFacings.Enabled = False
      cmbWaistEase.Enabled = True
      cmbHipDepth.Enabled = True

      Select Case udtStyle.LWaist
        ' Waistlines 1, 2 and 6 share the skort and wild cut rules. Dart and drop handling then
        ' depends on the style.
        Case 1, 2, 6
          Select Case udtStyleText.LStyle
            Case "Classic", "Hip Huggers"
              chkSkortPanel.Enabled = True
            Case Else
              chkSkortPanel.Enabled = False
              chkSkortPanel.Checked = False
              udtStyle.SkortPanel = False
          End Select
          ' Facings are editable only with waistline 2, which is the one the code labels "Facing"
          ' elsewhere.
          If udtStyle.LWaist = 2 Then cmbFacings.Enabled = True
          Select Case udtStyleText.LStyle
            Case "Dojo Pants", "Side Placket", "Culottes", "Side Panel", "Pegged", "Sweat Pants", "Classic Jeans", "Hip Huggers", "Work Out", "Contoured"
              chkWildCut.Enabled = False
            Case Else
              chkWildCut.Enabled = True
          End Select
          cmbFDartPosition.Enabled = True
          cmbBDartPosition.Enabled = True
          Select Case udtStyleText.LStyle
            Case "Culottes"
              LDartBtns(1).Enabled = True
              LDartBtns(3).Enabled = True
              cmbCfDrop.Enabled = True
              cmbCbDrop.Enabled = True
              cmbSsDrop.Enabled = True
              udtStyle.NumFWaistDarts = 1
              FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
              udtStyle.NumBWaistDarts = 1
              BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
              cmbFDartPosition.Enabled = True
              cmbBDartPosition.Enabled = True
              cmbFLDartLength.Enabled = True
              cmbBLDartLength.Enabled = True
            ' Classic with darts: front dart counts 1 and 2 are opened. The dart length and
            ' position boxes are enabled only when at least one front dart is chosen.
            Case "Classic"
              EnableLowerDarts(True)
              cmbCfDrop.Enabled = True
              cmbCbDrop.Enabled = True
              cmbSsDrop.Enabled = True
              FWaistDartBtns(1).Enabled = True
              FWaistDartBtns(2).Enabled = True
              ' With "Trouser Pleats", front dart counts 0 and 3 are disabled and the count is
              ' forced to 1, with the matching button checked.
              If udtStyleText.LDarts = "Trouser Pleats" Then
                FWaistDartBtns(0).Enabled = False
                FWaistDartBtns(3).Enabled = False
                udtStyle.NumFWaistDarts = 1
                FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
              End If
              If udtStyle.NumFWaistDarts > 0 Then
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
              End If
              ' With a skort panel, the lower dart style is turned off and front and back waist
              ' darts stay on. Zero front darts is not allowed, so a checked 0 button moves the
              ' count to 1.
              If udtStyle.SkortPanel = True Then
                EnableLowerDarts(False)
                EnablePantFrontWaistDarts(True)
                EnablePantBackWaistDarts(True)
                cmbCfDrop.Enabled = True
                cmbCbDrop.Enabled = True
                cmbSsDrop.Enabled = True
                FWaistDartBtns(0).Enabled = False
                If FWaistDartBtns(0).Checked Then
                  udtStyle.NumFWaistDarts = 1
                  FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                End If
                cmbFDartPosition.Enabled = True
                cmbBDartPosition.Enabled = True
                cmbFLDartLength.Enabled = True
                cmbBLDartLength.Enabled = True
              End If
            Case "Classic Jeans"
              cmbCfDrop.Enabled = True
              cmbCbDrop.Enabled = False
              cmbSsDrop.Enabled = True
            Case "Hip Huggers", "Contoured", "Convertible", "Briefs", "No Sideseam"
              cmbCfDrop.Enabled = True
              cmbCbDrop.Enabled = True
              cmbSsDrop.Enabled = True
          End Select
        ' Waistline 7 removes front waist darts and the skort panel. Back darts stay available,
        ' except on Culottes.
        Case 7
          EnablePantFrontWaistDarts(False)
          If udtStyleText.LStyle <> "Culottes" Then EnablePantBackWaistDarts(True)
          chkSkortPanel.Enabled = False
          chkSkortPanel.Checked = False
          udtStyle.SkortPanel = False
        ' Waistline 3 ("Full Elastic" elsewhere) removes all darts, waist ease and the skort
        ' panel. Wild cut survives only for Pull On and No Sideseam, and for any other style the
        ' flag and the check box are cleared.
        Case 3
          EnableLowerDarts(False)
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          cmbWaistEase.Enabled = False
          chkSkortPanel.Enabled = False
          chkSkortPanel.Checked = False
          udtStyle.SkortPanel = False
          cmbCfDrop.Enabled = True
          cmbCbDrop.Enabled = True
          cmbSsDrop.Enabled = True
          If udtStyleText.LStyle = "Pull On" Or udtStyleText.LStyle = "No Sideseam" Then
            chkWildCut.Enabled = True
          Else
            chkWildCut.Enabled = False
            If udtStyle.WildCut Then
              udtStyle.WildCut = False
              chkWildCut.Checked = False
            End If
          End If
        ' Waistline 4 removes back waist darts. Front dart handling then depends on the style.
        Case 4
          EnablePantBackWaistDarts(False)
          Select Case udtStyleText.LStyle
            Case "Dojo Pants", "Side Placket", "Culottes", "Side Panel", "Pegged", "Sweat Pants", "Classic Jeans", "Hip Huggers", "Work Out", "Contoured"
              chkWildCut.Enabled = False
            Case Else
              chkWildCut.Enabled = True
          End Select
          Select Case udtStyleText.LStyle
            Case "Culottes"
              EnablePantFrontWaistDarts(False)
              udtStyle.NumFWaistDarts = 1
              FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
              cmbFLDartLength.Enabled = True
              cmbFDartPosition.Enabled = True
            Case "Classic"
              EnablePantFrontWaistDarts(True)
              LDartBtns(1).Enabled = True
              LDartBtns(2).Enabled = True
              LDartBtns(3).Enabled = True
              LDartBtns(4).Enabled = True
              ' On Classic with a skort panel, a count of zero front darts is raised to one, so
              ' the panel always has at least one front dart.
              If udtStyle.SkortPanel Then
                FWaistDartBtns(0).Enabled = False
                If udtStyle.NumFWaistDarts = 0 Then
                  udtStyle.NumFWaistDarts = 1
                  FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
                End If
                cmbFLDartLength.Enabled = True
                cmbFDartPosition.Enabled = True
              End If
            Case "Briefs"
              EnablePantFrontWaistDarts(False)
              EnablePantBackWaistDarts(False)
          End Select
        ' Waistline 5 fixes the waist: no skort, no wild cut, drops cleared to 0, and exactly one
        ' front and one back dart. The dart length boxes stay editable.
        Case 5
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          chkSkortPanel.Enabled = False
          chkSkortPanel.Checked = False
          udtStyle.SkortPanel = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          ResetWaistDropCombos(0, 0, 0)
          chkWildCut.Enabled = False
          chkWildCut.Checked = False
          udtStyle.WildCut = False
          udtStyle.NumFWaistDarts = 1
          FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          udtStyle.NumBWaistDarts = 1
          BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
          cmbFLDartLength.Enabled = True
          cmbBLDartLength.Enabled = True
        ' Waistlines 8 and 9 lock the dart controls and force one front and one back dart. The
        ' button is re-checked only when the count actually changes.
        Case 8
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          If udtStyle.NumFWaistDarts <> 1 Then
            udtStyle.NumFWaistDarts = 1
            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          End If
          If udtStyle.NumBWaistDarts <> 1 Then
            udtStyle.NumBWaistDarts = 1
            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
          End If
        ' Waistline 9 keeps hip depth below the yoke. For example, a yoke depth of 9 with a hip
        ' depth of 8 sets the hip depth to 10 and refreshes the combo; hip depth is then locked
        ' while yoke depth stays editable.
        Case 9
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          If udtSetting.LYokeDepth > udtSetting.HipDepth Then
            udtSetting.HipDepth = udtSetting.LYokeDepth + 1
            cmbHipDepth.Text = (Math.Round(udtSetting.HipDepth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
          End If
          If udtStyle.NumFWaistDarts <> 1 Then
            udtStyle.NumFWaistDarts = 1
            FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          End If
          If udtStyle.NumBWaistDarts <> 1 Then
            udtStyle.NumBWaistDarts = 1
            BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
          End If
          chkWildCut.Enabled = False
          chkWildCut.Checked = False
          cmbLYokeDepth.Enabled = True
          cmbHipDepth.Enabled = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          ResetWaistDropCombos(0, 0, 0)
        ' Waistline 11 locks the drops and copies the CF drop to the other two. For example, a CF
        ' drop of 2 gives CF, CB and side-seam drops of 2, 2 and 2.
        Case 11
          chkSkortPanel.Enabled = False
          chkSkortPanel.Checked = False
          udtStyle.SkortPanel = False
          cmbCfDrop.Enabled = False
          cmbCbDrop.Enabled = False
          cmbSsDrop.Enabled = False
          udtSetting.CbDrop = udtSetting.CfDrop
          udtSetting.SsDrop = udtSetting.CfDrop
          ResetWaistDropCombos(udtSetting.CfDrop, udtSetting.CbDrop, udtSetting.SsDrop)
        Case 13
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
        Case Else
          'Do nothing
      End Select

      ' Belt loops are allowed only with waistlines 1 and 6. Otherwise the flag and the check box
      ' are cleared together.
      If udtStyle.LWaist = 1 Or udtStyle.LWaist = 6 Then
        chkBeltLoops.Enabled = True
      Else
        chkBeltLoops.Enabled = False
        udtStyle.BeltLoops = False
        chkBeltLoops.Checked = False
      End If

      ' Waistlines 3 and 12 hand closure control to EnableLowerClosures(False). Any other
      ' waistline re-applies the style's closure limits, disallows "No Closure" and replaces a
      ' closure of 0 with 4.
      Select Case udtStyle.LWaist
        Case 3, 12
          EnableLowerClosures(False)
        Case Else
          EnablePantClosuresByStyle()
          LClosureBtns(0).Enabled = False
          Select Case udtStyle.LClosure
            Case 0
              udtStyle.LClosure = 4
          End Select
      End Select

      ' LClosure is re-synced with its button, and the display text is copied from that button, so
      ' both always match the final index.
      LClosureBtns(udtStyle.LClosure).Checked = True
      udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

      ' Dart rules by style run last. They can undo dart counts and enables set by the waistline
      ' branches above.
      EnablePantDartsByStyle()
      ResetWaistFit()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Sets dart controls from the style and the waistline. Lower dart style buttons are enabled only
  ''' for Classic without waistline 3. Waist dart buttons and counts, and for the matching styles
  ''' WaistFit too, follow the style list.
  ''' </summary>
  Friend Sub EnablePantDartsByStyle()

    Try
      ' EnableLowerDarts(False) resets LDarts to 1 ("Darts") when not loading. Any style other
      ' than Classic, or Classic with waistline 3, therefore falls back to plain darts.
      If udtStyleText.LStyle = "Classic" And udtStyle.LWaist <> 3 Then
        EnableLowerDarts(True)
      Else
        EnableLowerDarts(False)
      End If

      Select Case udtStyleText.LStyle
        ' For these styles waistline 3 removes all waist darts and sets WaistFit 2. Any other
        ' waistline enables front darts, enables back darts except with waistline 4, sets WaistFit
        ' 1 and re-enables the skort panel box.
        Case "Classic", "Convertible", "No Sideseam", "Boyfriend", "No Ss Boyfriend"
          If udtStyle.LWaist = 3 Then
            EnablePantFrontWaistDarts(False)
            EnablePantBackWaistDarts(False)
            udtStyle.WaistFit = 2
          Else
            EnablePantFrontWaistDarts(True)
            If udtStyle.LWaist = 3 Or udtStyle.LWaist = 4 Then
              EnablePantBackWaistDarts(False)
            Else
              EnablePantBackWaistDarts(True)
            End If
            udtStyle.WaistFit = 1
            chkSkortPanel.Enabled = True
          End If
        ' Classic Jeans is fixed at zero front darts and one back dart. The dart buttons are
        ' disabled, and the stored counts and the checked buttons are set to match.
        Case "Classic Jeans"
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          udtStyle.NumFWaistDarts = 0
          FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          udtStyle.NumBWaistDarts = 1
          BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
        Case "Hip Huggers"
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          udtStyle.NumFWaistDarts = 1
          FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          udtStyle.NumBWaistDarts = 1
          BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
        ' These styles lock all waist darts. Because the disabling runs through
        ' EnablePantFrontWaistDarts, when not loading both dart counts are also reset to 1.
        Case "Side Placket", "Dojo Pants", "Sweat Pants", "Pegged", "Pull On", "Briefs", "Work Out", "Side Panel", "Tap Pants", "Stretch Yoke", "Wrap Pants"
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
        Case "Contoured"
          EnablePantFrontWaistDarts(True)
          EnablePantBackWaistDarts(False)
        Case "Sailor"
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(True)
        ' Culottes keep one front and one back dart and allow only lower dart options 1 and 3.
        Case "Culottes"
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          udtStyle.NumFWaistDarts = 1
          FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          udtStyle.NumBWaistDarts = 1
          BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
          LDartBtns(1).Enabled = True
          LDartBtns(2).Enabled = False
          LDartBtns(3).Enabled = True
          LDartBtns(4).Enabled = False
          ' A lower dart choice of 3 or 4 is replaced with 1 ("Darts"), with the index, the text
          ' and the button kept in step.
          Select Case udtStyle.LDarts
            Case 3, 4
              udtStyle.LDarts = 1
              udtStyleText.LDarts = "Darts"
              LDartBtns(udtStyle.LDarts).Checked = True
          End Select
      End Select
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)
    End Try

  End Sub

  ''' <summary>
  ''' Narrows closure buttons for the style and sets whether the zipper type combo applies. It has
  ''' no exception handler, so errors reach the caller.
  ''' </summary>
  Friend Sub EnablePantClosuresByStyle()

    Select Case udtStyleText.LStyle

      Case "Classic", "Pull On", "Classic Jeans", "Hip Huggers"
        EnableLowerClosures(True)
      ' Closure 0 ("No closure") is disabled here, and outside loading a stored 0 becomes 4 ("Back
      ' Zipper").
      Case "Trouser Pleats"
        LClosureBtns(0).Enabled = False   'No closure
        If gbLoadStyle = False And udtStyle.LClosure = 0 Then
          udtStyle.LClosure = 4
          udtStyleText.LClosure = "Back Zipper"
          LClosureBtns(udtStyle.LClosure).Checked = True
        End If
      ' These styles cannot use closure 22. Outside loading, a stored 22 is replaced by 4 ("Back
      ' Zipper").
      Case "Side Placket", "Stretch Yoke", "Pegged", "Side Panel", "Leggings", "No Sideseam", "Dojo Pants", "Sweat Pants", "Wrap Shorts", "Tiered", "Puzzle"
        LClosureBtns(22).Enabled = False
        If gbLoadStyle = False And udtStyle.LClosure = 22 Then
          udtStyle.LClosure = 4
          udtStyleText.LClosure = "Back Zipper"
          LClosureBtns(udtStyle.LClosure).Checked = True
        End If
      ' No Ss Boyfriend disallows closures 5, 21 and 22, and any of them is replaced by 3 ("Front
      ' Zipper"). This replacement runs even while loading.
      Case "No Ss Boyfriend"
        LClosureBtns(22).Enabled = False
        LClosureBtns(5).Enabled = False
        LClosureBtns(21).Enabled = False
        Select Case udtStyle.LClosure
          Case 5, 21, 22
            udtStyle.LClosure = 3
            udtStyleText.LClosure = "Front Zipper"
            LClosureBtns(3).Checked = True
        End Select
    End Select
    ' The zipper type is editable only for closures 3, 4 and 5. SetPantClosureOptions repeats the
    ' same rule.
    Select Case udtStyle.LClosure
      Case 3, 4, 5
        cmbZipperType.Enabled = True     'Zipper Type
      Case Else
        cmbZipperType.Enabled = False
    End Select

  End Sub

  ''' <summary>
  ''' Restricts the waistline buttons by style and, where a waistline is forced, rewrites LWaist
  ''' with its text and checked button. It finishes by updating belt loops and calling
  ''' ResetWaistFit, since the waistline may have changed.
  ''' </summary>
  Friend Sub EnablePantWaistlinesByStyle()

    Try
      Select Case udtStyleText.LStyle
        Case "Culottes"
          ' Culottes allow every waistline except 5, 9 and 11, and outside loading start on 1
          ' ("Waistband").
          EnableWaistlines(True)
          WaistBtns(5).Enabled = False
          WaistBtns(9).Enabled = False
          WaistBtns(11).Enabled = False
          If gbLoadStyle = False Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        Case "Classic"
          ' Classic with "Princess" darts limits the waistline to 1, 2, 3, 4, 6 and 10. A skort
          ' panel replaces that limit: every waistline is re-enabled, and then 3, 5, 7, 9 and 11
          ' are disabled.
          Select Case udtStyleText.LDarts
            Case "Princess"
              EnableWaistlines(False)
              WaistBtns(1).Enabled = True
              WaistBtns(2).Enabled = True
              WaistBtns(3).Enabled = True
              WaistBtns(4).Enabled = True
              WaistBtns(6).Enabled = True
              WaistBtns(10).Enabled = True
              If gbLoadStyle = False Then
                udtStyle.LWaist = 1
                udtStyleText.LWaistline = "Waistband"
                WaistBtns(udtStyle.LWaist).Checked = True
              End If
            Case Else
              EnableWaistlines(True)
          End Select
          If udtStyle.SkortPanel Then
            EnableWaistlines(True)
            WaistBtns(3).Enabled = False
            WaistBtns(5).Enabled = False
            WaistBtns(7).Enabled = False
            WaistBtns(9).Enabled = False
            WaistBtns(11).Enabled = False
            If gbLoadStyle = False Then
              udtStyle.LWaist = 1
              udtStyleText.LWaistline = "Waistband"
              WaistBtns(udtStyle.LWaist).Checked = True
            End If
          End If
        Case "Classic Jeans"
          EnableWaistlines(False)
          WaistBtns(1).Enabled = True
          WaistBtns(6).Enabled = True
          If gbLoadStyle = False Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        Case "Hip Huggers"
          EnableWaistlines(False)
          WaistBtns(1).Enabled = True
          WaistBtns(2).Enabled = True
          WaistBtns(6).Enabled = True
          If gbLoadStyle = False Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        ' These styles are always waistline 3 ("Full Elastic") and WaistFit 2 ("Unfitted"),
        ' whether or not gbLoadStyle is set. EnableWaistlines(False) first sets LWaist to 1, and
        ' this branch then overwrites it.
        Case "Side Placket", "Dojo Pants", "Sweat Pants", "Pull On", "Side Panel", "Stretch Yoke", "Tap Pants", "Work Out", "Inset Panel"
          EnableWaistlines(False)
          udtStyle.LWaist = 3
          udtStyleText.LWaistline = "Full Elastic"
          WaistBtns(udtStyle.LWaist).Checked = True
          udtStyle.WaistFit = 2
          udtStyleText.WaistFit = "Unfitted"
        Case "Contoured"
          EnableWaistlines(False)
          WaistBtns(1).Enabled = True
          WaistBtns(2).Enabled = True
          WaistBtns(6).Enabled = True
          WaistBtns(10).Enabled = True
          If gbLoadStyle = False Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        ' Pegged and Wrap Pants lock the waistline and force 1 ("Waistband"), even while loading.
        Case "Pegged", "Wrap Pants"
          EnableWaistlines(False)
          udtStyle.LWaist = 1
          udtStyleText.LWaistline = "Waistband"
          WaistBtns(udtStyle.LWaist).Checked = True
        Case "Convertible"
          EnableWaistlines(True)
        Case "Briefs"
          EnableWaistlines(False)
          WaistBtns(1).Enabled = True
          WaistBtns(3).Enabled = True
          WaistBtns(4).Enabled = True
          WaistBtns(7).Enabled = True
          ' Briefs allow only waistlines 1, 3, 4 and 7. A stored 2, 5 or 6 falls back to 1.
          Select Case udtStyle.LWaist
            Case 2, 5, 6
              udtStyle.LWaist = 1
              udtStyleText.LWaistline = "Waistband"
              WaistBtns(udtStyle.LWaist).Checked = True
          End Select
        Case "No Sideseam"
          EnableWaistlines(True)
          WaistBtns(5).Enabled = False
          WaistBtns(9).Enabled = False
          WaistBtns(11).Enabled = False
          If gbLoadStyle = False Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        ' Sailor is always waistline 2 ("Facing"), with every waistline button disabled.
        Case "Sailor"
          EnableWaistlines(False)
          udtStyle.LWaist = 2
          udtStyleText.LWaistline = "Facing"
          WaistBtns(udtStyle.LWaist).Checked = True
        ' Boyfriend styles disallow waistline 9 only, and a stored 9 becomes 1.
        Case "Boyfriend", "No Ss Boyfriend"
          EnableWaistlines(True)
          WaistBtns(9).Enabled = False
          If udtStyle.LWaist = 9 Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        Case Else
          EnableWaistlines(True)
      End Select

      '***** Set/reset belt loop check box *****
      If udtStyle.LWaist = 1 Or udtStyle.LWaist = 6 Then
        ' Belt loops are allowed here with Waistband and waistline 6, as in
        ' SetPantWaistlineOptions.
        chkBeltLoops.Enabled = True
      Else
        chkBeltLoops.Enabled = False
        udtStyle.BeltLoops = False
        chkBeltLoops.Checked = False
      End If
      ' Called after the belt loop update, because a waistline may have been forced above.
      ResetWaistFit()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Limits the leg style choices by style. No Sideseam and Wrap Pants keep only leg styles 2 and
  ''' 4, and a stored 1, 3 or 5 becomes 2 ("Tapered").
  ''' </summary>
  Friend Sub EnablePantLegsByStyle()

    Try
      Select Case udtStyleText.LStyle
        Case "Dojo Pants", "Side Placket", "Sweat Pants", "Side Panel", "Work Out", "Briefs", "Tap Pants", "Culottes", "Pegged", "Contoured", "Boyfriend", "No Ss Boyfriend"
          EnablePantsLegStyle(False)
        Case "No Sideseam", "Wrap Pants"
          EnablePantsLegStyle(False)
          PantLegStyleBtns(2).Enabled = True
          PantLegStyleBtns(4).Enabled = True
          Select Case udtStyle.PantLegStyle
            Case 1, 3, 5
              udtStyle.PantLegStyle = 2
              udtStyleText.PantLegStyle = "Tapered"
              PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
          End Select
        Case Else
          EnablePantsLegStyle(True)
      End Select
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Applies the consequences of a closure choice to the waistlines, then updates the zipper type
  ''' combo.
  ''' </summary>
  Friend Sub SetPantClosureOptions()

    Try
      ' The style's waistline limits are re-applied first. The closure rules below then narrow
      ' them further; in the other order the style call would re-enable buttons the closure had
      ' disabled.
      EnablePantWaistlinesByStyle()

      Select Case udtStyle.LClosure
        ' Closure 21 requires waistline 3 ("Full Elastic"). EnableWaistlines keeps the pair 21 and
        ' 3 when it resets waistlines.
        Case 21
          If udtStyle.LWaist <> 3 Then
            udtStyle.LWaist = 3
            udtStyleText.LWaistline = "Full Elastic"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        ' Closures 9 and 10 allow waistlines 1, 4, 6 and 8 only. Any other waistline becomes 1.
        Case 9, 10
          EnableWaistlines(False)
          WaistBtns(1).Enabled = True
          WaistBtns(6).Enabled = True
          WaistBtns(4).Enabled = True
          WaistBtns(8).Enabled = True
          Select Case udtStyle.LWaist
            Case 1, 4, 6, 8
              'Do nothing
            Case Else
              udtStyle.LWaist = 1
              udtStyleText.LWaistline = "Waistband"
              WaistBtns(udtStyle.LWaist).Checked = True
          End Select
        ' Closure 3 excludes waistline 7, and closure 4 excludes waistline 4. A clashing waistline
        ' becomes 1 ("Waistband").
        Case 3
          WaistBtns(7).Enabled = False
          If udtStyle.LWaist = 7 Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
        Case 4
          WaistBtns(4).Enabled = False
          If udtStyle.LWaist = 4 Then
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
            WaistBtns(udtStyle.LWaist).Checked = True
          End If
      End Select

      '***** Set zipper type combobox *****
      Select Case udtStyle.LClosure
        Case 3, 4, 5
          cmbZipperType.Enabled = True     'Zipper Type
        Case Else
          cmbZipperType.Enabled = False
      End Select

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Switches front waist dart buttons 0 to 3 and their length and position boxes. When disabling
  ''' outside loading, it also resets both the front and the back dart count to 1, which is why
  ''' callers that only disable front darts still end with one back dart.
  ''' </summary>
  Friend Sub EnablePantFrontWaistDarts(bEnabled As Boolean)

    Try

      ' Each control is checked against Nothing before use, so the routine can run before these
      ' controls are assigned.
      If FWaistDartBtns(0) IsNot Nothing Then FWaistDartBtns(0).Enabled = bEnabled
      If FWaistDartBtns(1) IsNot Nothing Then FWaistDartBtns(1).Enabled = bEnabled
      If FWaistDartBtns(2) IsNot Nothing Then FWaistDartBtns(2).Enabled = bEnabled
      If FWaistDartBtns(3) IsNot Nothing Then FWaistDartBtns(3).Enabled = bEnabled
      If cmbFLDartLength IsNot Nothing Then cmbFLDartLength.Enabled = bEnabled
      If cmbFDartPosition IsNot Nothing Then cmbFDartPosition.Enabled = bEnabled

      If Not bEnabled And Not gbLoadStyle Then
        'Set to 1
        udtStyle.NumFWaistDarts = 1
        FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
        udtStyle.NumBWaistDarts = 1
        BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
      End If

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      ' Errors here go to GeneralErrorNoDialog, unlike the GeneralError used by most routines in
      ' this module.
      GeneralErrorNoDialog(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Switches back dart buttons 1 to 3 and their boxes. Button 0 is never touched, and no dart
  ''' count is changed here.
  ''' </summary>
  Friend Sub EnablePantBackWaistDarts(bEnabled As Boolean)

    Try

      If Not BWaistDartBtns(1) Is Nothing Then BWaistDartBtns(1).Enabled = bEnabled
      If Not BWaistDartBtns(2) Is Nothing Then BWaistDartBtns(2).Enabled = bEnabled
      If Not BWaistDartBtns(3) Is Nothing Then BWaistDartBtns(3).Enabled = bEnabled
      If cmbBLDartLength IsNot Nothing Then cmbBLDartLength.Enabled = bEnabled
      If cmbBDartPosition IsNot Nothing Then cmbBDartPosition.Enabled = bEnabled


    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralErrorNoDialog(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Switches lower dart style buttons 1 to 4. When disabling outside loading, it falls back to 1
  ''' ("Darts").
  ''' </summary>
  Friend Sub EnableLowerDarts(bEnabled As Boolean)

    Try
      LDartBtns(1).Enabled = bEnabled
      LDartBtns(2).Enabled = bEnabled
      LDartBtns(3).Enabled = bEnabled
      LDartBtns(4).Enabled = bEnabled
      If Not bEnabled And Not gbLoadStyle Then
        udtStyle.LDarts = 1
        udtStyleText.LDarts = "Darts"
        LDartBtns(udtStyle.LDarts).Checked = True
      End If
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Enables or disables every closure button and then applies fixed rules in order. "No closure"
  ''' is only for Pull On. Closure 0 becomes 4 outside loading. Closure 21 requires WaistFit 2.
  ''' Waistlines 3, 12 and 13 force closure 0, and all others forbid 0. Later rules win. For
  ''' example, closure 21 with WaistFit 1 and waistline 1 goes 21 to 0 to 4.
  ''' </summary>
  Friend Sub EnableLowerClosures(bEnabled As Boolean)

    Try
      LClosureBtns(0).Enabled = bEnabled 'No closure
      LClosureBtns(1).Enabled = bEnabled
      LClosureBtns(2).Enabled = bEnabled
      LClosureBtns(3).Enabled = bEnabled
      LClosureBtns(4).Enabled = bEnabled
      LClosureBtns(5).Enabled = bEnabled
      LClosureBtns(6).Enabled = bEnabled
      LClosureBtns(7).Enabled = bEnabled
      LClosureBtns(8).Enabled = bEnabled
      LClosureBtns(9).Enabled = bEnabled
      LClosureBtns(10).Enabled = bEnabled
      LClosureBtns(21).Enabled = bEnabled
      LClosureBtns(22).Enabled = bEnabled

      ' Applies even when bEnabled is True, so "No closure" is selectable only on Pull On at this
      ' point. The waistline rule further down can disable it again.
      If udtStyleText.LStyle <> "Pull On" Then LClosureBtns(0).Enabled = False 'No closure

      If gbLoadStyle = False And udtStyle.LClosure = 0 Then
        udtStyle.LClosure = 4
      End If

      If udtStyle.WaistFit <> 2 Then
        LClosureBtns(21).Enabled = False
        Select Case udtStyle.LClosure
          Case 21
            udtStyle.LClosure = 0 'No closure
        End Select
      End If

      ' This step has the final say on closure 0. Waistlines 3, 12 and 13 always end with no
      ' closure, and every other waistline always ends with a closure other than 0.
      Select Case udtStyle.LWaist
        Case 3, 12, 13
          udtStyle.LClosure = 0
        Case Else
          LClosureBtns(0).Enabled = False
          Select Case udtStyle.LClosure
            Case 0
              udtStyle.LClosure = 4
          End Select
      End Select

      ' The index, the checked button and the text are re-synced from the final LClosure.
      LClosureBtns(udtStyle.LClosure).Checked = True
      udtStyleText.LClosure = LClosureBtns(udtStyle.LClosure).Text

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Switches crotch cut buttons 1 to 3. When disabling outside loading, it falls back to 1 ("Slack
  ''' Cut").
  ''' </summary>
  Friend Sub EnablePantsCrotchCut(bEnabled As Boolean)

    Try
      CrotchCutBtns(1).Enabled = bEnabled
      CrotchCutBtns(2).Enabled = bEnabled
      CrotchCutBtns(3).Enabled = bEnabled
      If Not gbLoadStyle And Not bEnabled Then
        udtStyle.CrotchCut = 1
        udtStyleText.CrotchCut = "Slack Cut"
        CrotchCutBtns(udtStyle.CrotchCut).Checked = True
      End If
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Switches leg style buttons 1 to 5 and always locks the second flare box. The elastic-waist
  ''' styles are forced to leg style 4 ("Straight") on every call, including while loading.
  ''' </summary>
  Friend Sub EnablePantsLegStyle(bEnabled As Boolean)

    Try
      PantLegStyleBtns(1).Enabled = bEnabled 'Slim Cut
      PantLegStyleBtns(2).Enabled = bEnabled 'Tapered
      PantLegStyleBtns(4).Enabled = bEnabled
      PantLegStyleBtns(3).Enabled = bEnabled
      PantLegStyleBtns(5).Enabled = bEnabled
      cmbPantFlare.Enabled = False '2nd Flare box
      Select Case udtStyleText.LStyle
        Case "Side Placket", "Dojo Pants", "Sweat Pants", "Side Panel", "Work Out"
          udtStyle.PantLegStyle = 4
          udtStyleText.PantLegStyle = "Straight"
          PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
        Case Else
          ' When leg styles are disabled outside loading, the style falls back to 1 ("Slim Cut").
          ' The fallback is skipped when LDarts is 3, because SetPantDartOptions sets leg style 4
          ' right after this call for that dart choice.
          If Not bEnabled And Not gbLoadStyle And udtStyle.LDarts <> 3 Then
            'Default settings
            udtStyle.PantLegStyle = 1
            udtStyleText.PantLegStyle = "Slim Cut"
            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
          End If
      End Select
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Enables or disables waistline buttons 1 to 11. When disabling outside loading, it also resets
  ''' LWaist; callers then re-enable a few buttons and may overwrite LWaist again. It always
  ''' re-checks the current waistline button and calls ResetWaistFit.
  ''' </summary>
  Friend Sub EnableWaistlines(bEnabled As Boolean)

    Try
      WaistBtns(1).Enabled = bEnabled
      WaistBtns(2).Enabled = bEnabled
      WaistBtns(3).Enabled = bEnabled
      WaistBtns(4).Enabled = bEnabled
      WaistBtns(5).Enabled = bEnabled
      WaistBtns(6).Enabled = bEnabled
      WaistBtns(7).Enabled = bEnabled
      WaistBtns(8).Enabled = bEnabled
      WaistBtns(9).Enabled = bEnabled
      WaistBtns(10).Enabled = bEnabled
      WaistBtns(11).Enabled = bEnabled

      ' On disable outside loading, Asymmetrical goes to waistline 2 ("Facing") and other styles
      ' go to 1. The pair of closure 21 with waistline 3 is kept as it is, since closure 21 needs
      ' that waistline.
      If Not gbLoadStyle And Not bEnabled Then
        Select Case udtStyleText.LStyle
          Case "Asymmetrical"
            udtStyle.LWaist = 2
            udtStyleText.LWaistline = "Facing"
          Case Else
            If udtStyle.LClosure = 21 And udtStyle.LWaist = 3 Then
              'Do nothing
            Else
              udtStyle.LWaist = 1
              udtStyleText.LWaistline = "Waistband"
            End If
        End Select
      Else
        ' Reached when enabling or while loading. A-Line is always moved to waistline 1 here.
        Select Case udtStyleText.LStyle
          Case "A-Line"
            udtStyle.LWaist = 1
            udtStyleText.LWaistline = "Waistband"
        End Select
      End If

      WaistBtns(udtStyle.LWaist).Checked = True
      ResetWaistFit()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Restricts leg styles and the stirrups hem from the finished length compared with the knee and
  ''' inseam measurements.
  ''' </summary>
  Friend Sub SetPantLegStyleByInseam()

    Try
      '***** Check if the inseam and below knee length would produce an already cuffed pant. *****
      If udtSetting.PantsFinLength <= udtSetting.KneeDepth - gdCrotchDepth + 5 Then
        ' Slim Cut (1) and leg style 3 are removed when the finished length is at most KneeDepth
        ' minus gdCrotchDepth plus 5. For example, a knee depth of 23 and a crotch depth of 10
        ' give a limit of 18, so a length of 17 moves style 1 or 3 to 2.
        PantLegStyleBtns(1).Enabled = False 'Slim Cut
        PantLegStyleBtns(3).Enabled = False
        Select Case udtStyle.PantLegStyle
          Case 1, 3
            udtStyle.PantLegStyle = 2 'Tapered
            udtStyleText.PantLegStyle = "Tapered"
            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
        End Select
      Else
        ' For longer pants, styles 1 and 3 are re-enabled only for styles outside this list. For
        ' the listed styles EnablePantLegsByStyle keeps the leg buttons locked.
        Select Case udtStyleText.LStyle
          Case "Dojo Pants", "Side Placket", "Sweat Pants", "Side Panel", "Work Out", "Briefs", "Tap Pants", "Culottes", "Pegged", "Contoured", "Boyfriend", "No Ss Boyfriend"
          Case Else
            PantLegStyleBtns(1).Enabled = True  'Slim Cut
            PantLegStyleBtns(3).Enabled = True
        End Select
      End If

      '***** Turn off low flare if pants are significantly longer than inseam *****
      If udtSetting.PantsFinLength < (giInseam - 3) Then
        ' Leg style 5 is removed when the finished length is below giInseam minus 3. For example,
        ' an inseam of 30 gives a limit of 27, so a length of 26 turns a stored 5 into 2
        ' ("Tapered").
        PantLegStyleBtns(5).Enabled = False
        Select Case udtStyle.PantLegStyle
          Case 5
            udtStyle.PantLegStyle = 2 'Tapered
            udtStyleText.PantLegStyle = "Tapered"
            PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
        End Select
        '***** Turn off the hemline for stirrup pants to prevent a -hem treatment selection when creating a "stirrups" pattern
        PantHemBtns(1).Enabled = False
        If udtStyleText.PantsHemline = "Stirrups" Then 'Fixes bug 6/3/08
          udtStyle.PantsHemline = 0
          udtStyleText.PantsHemline = "None"
          PantHemBtns(udtStyle.PantsHemline).Checked = True
        End If
      Else
        ' Longer pants regain leg style 5. Stirrups are re-offered only for leg styles 1 and 2,
        ' and never for the seated figure.
        Select Case udtStyle.PantLegStyle
          Case 1, 2
            ' *** If form is the seated figure, do nothing *** (Copied from frmSkirt 6/4/14)
            If udtMeas.SeatedFigure = True Then
              'do nothing (Copied from frmSkirt 6/4/14)
            Else
              PantHemBtns(1).Enabled = True 'Stirrups   (Changed from 3 to 1 6/3/08)
            End If
        End Select
        PantLegStyleBtns(5).Enabled = True
      End If

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Reads the finished length back from the length combo into udtSetting and then rebuilds the hem
  ''' treatment controls. Dividing by dUnits undoes the display scaling, so with dUnits 2 the text
  ''' "60" stores 30.
  ''' </summary>
  Friend Sub SetPantHemTreatmentOptions()

    Try
      Select Case udtStyle.PantsHemline
        Case 4, 6, 7, 8, 11
          ' CInt drops any fraction in the combo text by rounding. Text that is not numeric
          ' throws, and the handler below reports it.
          udtSetting.PantsFinLength = CInt(cmbLength.Text) / udtGlobal.dUnits
        Case Else
          udtSetting.PantsFinLength = CInt(cmbLength.Text) / udtGlobal.dUnits
      End Select

      SetPantsHemlines()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Applies a skort panel change. With the panel on, hems and lower darts are disabled, and the
  ''' waistline is forced to 1 with 3, 5, 7, 9 and 11 blocked. With it off, hems, darts and
  ''' waistlines are restored for the allowed styles, and the wrap shape goes back to "Straight".
  ''' </summary>
  Friend Sub SetSkortOptions()

    Try
      ' The skirt wrap shape controls on AllFormSettings follow the panel flag directly.
      AllFormSettings.EnableSkirtWrapShape(udtStyle.SkortPanel)

      If udtStyle.SkortPanel = False Then
        EnablePantsHemlines(True)
        ' The same rule as EnablePantDartsByStyle: lower darts only for Classic without waistline
        ' 3.
        If udtStyleText.LStyle = "Classic" And udtStyle.LWaist <> 3 Then EnableLowerDarts(True)
        Select Case udtStyleText.LStyle
          Case "Classic", "Hip Huggers"
            EnableWaistlines(True)
        End Select
        udtStyle.SkirtWrapShape = 1
        udtStyleText.SkirtWrapShape = "Straight"
        WrapShapeBtns(udtStyle.SkirtWrapShape).Checked = True
      Else
        ' EnablePantsHemlines(False) still reads SkortPanel, so with the panel on it also clears
        ' hemlines 1, 5 and 14.
        EnablePantsHemlines(False)
        EnableLowerDarts(False)
        WaistBtns(3).Enabled = False
        WaistBtns(5).Enabled = False
        WaistBtns(7).Enabled = False
        WaistBtns(9).Enabled = False
        WaistBtns(11).Enabled = False
        udtStyle.LWaist = 1
        udtStyleText.LWaistline = "Waistband"
        WaistBtns(udtStyle.LWaist).Checked = True
      End If
      ResetWaistFit()
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Sets hem treatments and shape combos from the leg style. Leg style 4 enables all hems, 1 and 2
  ''' enable all except 14, and 3 and 5 disable hems. Knee boxes follow styles 1, 3 and 5, and flare
  ''' follows 3 and 5. Dart option 4 or the Princess style also removes hems 1, 5 and, for legs 1
  ''' and 2, 14.
  ''' </summary>
  Friend Sub SetPantHemlinesByLegStyle()

    Try

      ' Uses the same style list as the length options block in EnableInitialPantStyleSettings, so
      ' both give the same result.
      Select Case udtStyleText.LStyle
        Case "Contoured", "Briefs", "Convertible", "Tap Pants", "Pegged", "Dojo Pants"
          EnableLengthOptions(False)
        Case Else
          EnableLengthOptions(True)
      End Select

      ' Each EnablePantsHemlines call here also resets the hemline to 0 when not loading. The
      ' per-case checks for hemline 14 only matter while loading.
      Select Case udtStyle.PantLegStyle
        Case 4
          EnablePantsHemlines(True)

        Case 1, 2
          EnablePantsHemlines(True)
          PantHemBtns(14).Enabled = False
          If udtStyle.PantsHemline = 14 Then
            udtStyle.PantsHemline = 0
            udtStyleText.PantsHemline = PantHemBtns(udtStyle.PantsHemline).Text
            PantHemBtns(udtStyle.PantsHemline).Checked = True
          End If
        Case 3, 5
          EnablePantsHemlines(False)
      End Select

      ' Hem circumference is editable for leg styles 1, 2 and 5, and locked for 3 and 4.
      Select Case udtStyle.PantLegStyle
        Case 1, 2, 5
          cmbHemCir.Enabled = True
        Case 3, 4
          cmbHemCir.Enabled = False
      End Select

      Select Case udtStyle.PantLegStyle
        Case 1, 3, 5
          cmbKneeWidth.Enabled = True
          cmbKneeDepth.Enabled = True
        Case Else
          cmbKneeWidth.Enabled = False
          cmbKneeDepth.Enabled = False
      End Select

      ' Straight legs (4) always lock hip depth and hip shape. Other legs lock them only for the
      ' listed styles.
      If udtStyle.PantLegStyle = 4 Then
        cmbHipDepth.Enabled = False
        cmbHipShape.Enabled = False
      Else
        Select Case udtStyleText.LStyle
          Case "Dojo Pants", "Side Placket", "Sweat Pants", "Side Panel", "Work Out", "No Sideseam", "Boyfriend", "No Ss Boyfriend", "Culottes", "Wrap Pants"
            cmbHipDepth.Enabled = False
            cmbHipShape.Enabled = False
          Case Else
            cmbHipDepth.Enabled = True
            cmbHipShape.Enabled = True
        End Select
      End If

      ' Flare is disabled first and re-enabled only for leg styles 3 and 5. Cuff width is only
      ' ever turned on here, for hemline 5.
      cmbPantFlare.Enabled = False
      If udtStyle.PantLegStyle = 3 Or udtStyle.PantLegStyle = 5 Then cmbPantFlare.Enabled = True
      If udtStyle.PantsHemline = 5 Then
        cmbCuffWidth.Enabled = True
      End If

      ' This re-runs EnablePantsHemlines(True) even after leg styles 3 and 5 disabled hems. That
      ' path is reached only for legs 1, 2 and 4, so 3 and 5 stay hemless.
      Select Case udtStyle.PantLegStyle
        Case 1, 2
          If udtStyle.LDarts = 4 Or udtStyleText.LStyle = "Princess" Then
            EnablePantsHemlines(True)
            PantHemBtns(1).Enabled = False
            PantHemBtns(5).Enabled = False
            PantHemBtns(14).Enabled = False
            Select Case udtStyle.PantsHemline
              Case 1, 5, 14
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True
            End Select
          End If
        Case 4
          If udtStyle.LDarts = 4 Or udtStyleText.LStyle = "Princess" Then
            EnablePantsHemlines(True)
            PantHemBtns(1).Enabled = False
            PantHemBtns(5).Enabled = False
            Select Case udtStyle.PantsHemline
              Case 1, 5
                udtStyle.PantsHemline = 0
                udtStyleText.PantsHemline = "None"
                PantHemBtns(udtStyle.PantsHemline).Checked = True
            End Select
          End If
      End Select

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Enables or disables hem treatment buttons 0 to 11 and 14, then layers style, skort panel and
  ''' dart restrictions on top. Outside loading it always ends by selecting hemline 0 ("None") and
  ''' locking the godet, ruffle and cuff controls, so any hemline chosen above is replaced at that
  ''' point.
  ''' </summary>
  Friend Sub EnablePantsHemlines(bEnabled As Boolean)

    Try
      'Changing only the seated figure default resulted in the button for a facing being disabled.
      'Temporary fix 2/10/2014

      If udtMeas.SeatedFigure = True Then bEnabled = False

      ' bEnabled may already have been forced to False for the seated figure. In that case every
      ' button below starts disabled.
      PantHemBtns(0).Enabled = bEnabled   'No Hem
      PantHemBtns(1).Enabled = bEnabled
      PantHemBtns(2).Enabled = bEnabled
      PantHemBtns(3).Enabled = bEnabled
      PantHemBtns(4).Enabled = bEnabled
      PantHemBtns(5).Enabled = bEnabled
      PantHemBtns(6).Enabled = bEnabled
      PantHemBtns(7).Enabled = bEnabled
      PantHemBtns(8).Enabled = bEnabled
      PantHemBtns(9).Enabled = bEnabled
      PantHemBtns(10).Enabled = bEnabled
      PantHemBtns(11).Enabled = bEnabled
      PantHemBtns(14).Enabled = bEnabled

      ' Boyfriend styles lose hemline 1. A stored 1 becomes 0 ("None").
      Select Case udtStyleText.LStyle
        Case "Boyfriend", "No Ss Boyfriend"
          PantHemBtns(1).Enabled = False
          Select Case udtStyle.PantsHemline
            Case 1 'Set to No Hem
              udtStyle.PantsHemline = 0
              udtStyleText.PantsHemline = "None"
              PantHemBtns(udtStyle.PantsHemline).Checked = True
          End Select
        ' Sweat Pants set their own button mix whatever bEnabled is: 0, 2, 10 and 14 on, and the
        ' rest off. So these buttons are enabled even for the seated figure.
        Case "Sweat Pants"  'Relax sweat pants hemline choices
          PantHemBtns(0).Enabled = True   'No Hem
          PantHemBtns(2).Enabled = True
          PantHemBtns(10).Enabled = True
          PantHemBtns(14).Enabled = True
          PantHemBtns(3).Enabled = False
          PantHemBtns(1).Enabled = False
          PantHemBtns(4).Enabled = False
          PantHemBtns(5).Enabled = False
          PantHemBtns(9).Enabled = False
          PantHemBtns(11).Enabled = False
          PantHemBtns(6).Enabled = False
          PantHemBtns(7).Enabled = False
          PantHemBtns(8).Enabled = False
        Case "Convertible", "Side Panel", "Sailor", "No Sideseam", "Wrap Pants", "Tights", "Leggings"
          PantHemBtns(1).Enabled = False
          PantHemBtns(5).Enabled = False
          PantHemBtns(14).Enabled = False
          Select Case udtStyle.PantsHemline
            Case 1, 5
              udtStyle.PantsHemline = 0
              udtStyleText.PantsHemline = "None"
              PantHemBtns(udtStyle.PantsHemline).Checked = True
          End Select
        Case "Pegged"
          PantHemBtns(5).Enabled = False
          PantHemBtns(14).Enabled = False
          Select Case udtStyle.PantsHemline
            Case 5
              udtStyle.PantsHemline = 0
              udtStyleText.PantsHemline = "None"
              PantHemBtns(udtStyle.PantsHemline).Checked = True
          End Select
        ' Culottes allow only hemlines 0, 3, 6, 7 and 8 and always reset to 0, including while
        ' loading.
        Case "Culottes"
          PantHemBtns(1).Enabled = False
          PantHemBtns(2).Enabled = False
          PantHemBtns(4).Enabled = False
          PantHemBtns(5).Enabled = False
          PantHemBtns(9).Enabled = False
          PantHemBtns(10).Enabled = False
          PantHemBtns(11).Enabled = False
          PantHemBtns(14).Enabled = False
          udtStyle.PantsHemline = 0
          udtStyleText.PantsHemline = "None"
          PantHemBtns(udtStyle.PantsHemline).Checked = True
      End Select

      ' A skort panel removes hemlines 1, 5 and 14. Any of those becomes 0.
      If udtStyle.SkortPanel Then
        PantHemBtns(1).Enabled = False
        PantHemBtns(5).Enabled = False
        PantHemBtns(14).Enabled = False
        Select Case udtStyle.PantsHemline
          Case 1, 5, 14
            udtStyle.PantsHemline = 0
            udtStyleText.PantsHemline = "None"
            PantHemBtns(udtStyle.PantsHemline).Checked = True
        End Select
      End If

      ' The Princess style or dart option 4 removes hemlines 1, 5 and 14. Only 1 and 5 are reset
      ' here, and the "None" text is taken from button 0.
      If udtStyleText.LStyle = "Princess" Or udtStyle.LDarts = 4 Then
        PantHemBtns(1).Enabled = False
        PantHemBtns(5).Enabled = False
        PantHemBtns(14).Enabled = False
        Select Case udtStyle.PantsHemline
          Case 1, 5
            udtStyle.PantsHemline = 0
            udtStyleText.PantsHemline = PantHemBtns(udtStyle.PantsHemline).Text
            PantHemBtns(udtStyle.PantsHemline).Checked = True
        End Select
      End If

      ' New code changes hemline button checked to None whenever a new style is chosen
      If gbLoadStyle = False Then
        ' This is the step that puts the hemline back to "None" on each call outside loading. The
        ' earlier resets in this routine therefore only change the outcome while loading.
        udtStyle.PantsHemline = 0
        udtStyleText.PantsHemline = "None"
        PantHemBtns(udtStyle.PantsHemline).Checked = True
        'disable cmb boxes associated with disabled buttons
        cmbGodetWidth.Enabled = False '  width of godet
        cmbGodetHeight.Enabled = False ' length of godet
        cmbRuffleWidth.Enabled = False
        cmbRuffleGathers.Enabled = False
        cmbCuffWidth.Enabled = False '  width of cuff
        GodetStyleBtns(1).Enabled = False
        GodetStyleBtns(2).Enabled = False
        GodetStyleBtns(3).Enabled = False
      End If

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Applies the consequences of a lower dart choice (udtStyle.LDarts) to waistlines, waist darts,
  ''' leg style, closures and the pleat and dart boxes, then calls ResetWaistFit.
  ''' </summary>
  Friend Sub SetPantDartOptions()

  'Set waistline and dart options based upon dart choice
    Try
      ' All waistlines are re-enabled first, so that each dart case starts from the same state
      ' before it narrows them.
      EnableWaistlines(True)
      Select Case udtStyle.LDarts
        Case 1
          EnablePantFrontWaistDarts(True)
          If udtStyle.LWaist <> 4 Then EnablePantBackWaistDarts(True)
          If udtStyleText.LStyle = "Culottes" Then EnableLowerClosures(True)
          cmbPleatWidth.Enabled = False   'Pleat Width
          cmbFLDartLength.Enabled = True
          cmbBLDartLength.Enabled = True
          cmbFDartPosition.Enabled = True
          cmbBDartPosition.Enabled = True
        ' Dart option 2 allows waistlines 1, 2, 4 and 6; any other waistline falls back to 1. It
        ' also fixes two front darts and enables the pleat width.
        Case 2
          EnableWaistlines(False)
          WaistBtns(1).Enabled = True
          WaistBtns(2).Enabled = True
          WaistBtns(6).Enabled = True
          WaistBtns(4).Enabled = True
          Select Case udtStyle.LWaist
            Case 1, 2, 4, 6
              'do nothing
            Case Else
              udtStyle.LWaist = 1
              udtStyleText.LWaistline = "Waistband"
              WaistBtns(udtStyle.LWaist).Checked = True
          End Select
          ' Front dart counts 0 and 3 are blocked. The count is set straight to 2 and button 2 is
          ' checked, without going through EnablePantFrontWaistDarts.
          FWaistDartBtns(0).Enabled = False
          FWaistDartBtns(1).Enabled = True
          FWaistDartBtns(2).Enabled = True
          FWaistDartBtns(3).Enabled = False
          FWaistDartBtns(2).Checked = True
          udtStyle.NumFWaistDarts = 2
          cmbPleatWidth.Enabled = True  'Pleat Width
          cmbFLDartLength.Enabled = True
          cmbBLDartLength.Enabled = True
          cmbFDartPosition.Enabled = True
          cmbBDartPosition.Enabled = True
        ' Dart option 3 locks leg style, waist darts and waistlines. It then forces a straight leg
        ' (4), one front and one back dart, and a zero hem move.
        Case 3
          EnablePantsLegStyle(False)
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          EnableWaistlines(False)
          ' Culottes with dart option 3 lose every closure, and the closure is set directly to 5
          ' ("Side Zipper").
          If udtStyleText.LStyle = "Culottes" Then
            EnableLowerClosures(False)
            udtStyle.LClosure = 5
            udtStyleText.LClosure = "Side Zipper"
            LClosureBtns(5).Checked = True
          End If
          udtStyle.PantLegStyle = 4
          udtStyleText.PantLegStyle = "Straight"
          PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
          udtStyle.NumFWaistDarts = 1
          FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          udtStyle.NumBWaistDarts = 1
          BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
          cmbPantHemMove.Enabled = False
          cmbPantHemMove.Text = "0"
          udtSetting.PantHemMove = 0
          cmbPleatWidth.Enabled = True
          cmbFLDartLength.Enabled = True
          cmbBLDartLength.Enabled = True
          cmbFDartPosition.Enabled = True
          cmbBDartPosition.Enabled = True
          ' After EnableWaistlines(False), only waistlines 1, 2 and 6 are re-enabled. The current
          ' LWaist is not checked against them here.
          WaistBtns(1).Enabled = True
          WaistBtns(2).Enabled = True
          WaistBtns(6).Enabled = True
        ' Dart option 4 re-enables hems and, except for Sailor, allows waistlines 1, 2, 3 and 6,
        ' with any other waistline falling back to 1. It fixes one front and one back dart and a
        ' zero hem move.
        Case 4
          EnablePantsHemlines(True)
          If udtStyleText.LStyle <> "Sailor" Then
            EnableWaistlines(False)
            WaistBtns(1).Enabled = True
            WaistBtns(2).Enabled = True
            WaistBtns(3).Enabled = True
            WaistBtns(6).Enabled = True
            Select Case udtStyle.LWaist
              Case 1, 2, 3, 6
              Case Else
                udtStyle.LWaist = 1
                udtStyleText.LWaistline = "Waistband"
                WaistBtns(udtStyle.LWaist).Checked = True
            End Select
          End If
          cmbPantHemMove.Enabled = False
          cmbPantHemMove.Text = "0"
          udtSetting.PantHemMove = 0
          EnablePantFrontWaistDarts(False)
          EnablePantBackWaistDarts(False)
          udtStyle.NumFWaistDarts = 1
          FWaistDartBtns(udtStyle.NumFWaistDarts).Checked = True
          udtStyle.NumBWaistDarts = 1
          BWaistDartBtns(udtStyle.NumBWaistDarts).Checked = True
          cmbFLDartLength.Enabled = True
          cmbBLDartLength.Enabled = True
          cmbFDartPosition.Enabled = True
          cmbBDartPosition.Enabled = True
      End Select
      ResetWaistFit()

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Builds the hem treatment controls for udtStyle.PantsHemline. Every treatment control is
  ''' disabled first, and only the ones the hemline uses are re-enabled. Missing sizes get defaults:
  ''' cuff 1, godet height 5 and width 3, and ruffle 5 or 2 depending on hemline.
  ''' </summary>
  Friend Sub SetPantsHemlines()
  'Modified 9/20/2012 for pattern order error
    Try
      ' The finished length is read from the combo first, so SetPantLengthOptions in case 1 sees
      ' the current value.
      udtSetting.PantsFinLength = CInt(cmbLength.Text) / udtGlobal.dUnits

      cmbGodetWidth.Enabled = False 'Godet Width
      cmbGodetHeight.Enabled = False 'Godet Length
      cmbRuffleWidth.Enabled = False 'Ruffle width
      cmbCuffWidth.Enabled = False 'Cuff width
      cmbRuffleGathers.Enabled = False 'Ruffle gathers
      cmbHemCir.Enabled = True    'Hem circumference
      cmbPleatWidth.Enabled = False 'Pleat width
      GodetStyleBtns(1).Enabled = False   'Godet style
      GodetStyleBtns(2).Enabled = False   'Godet style
      GodetStyleBtns(3).Enabled = False   'Godet style

      Select Case udtStyle.PantsHemline
        ' Hemline 1 forces length option 5 ("Pant") and limits legs to 1 or 2. A stored 3, 4 or 5
        ' becomes 1, and its text is copied from the button. Hem circumference is then locked.
        Case 1
          udtStyle.PantLenOption = 5
          udtStyleText.PantLenOption = "Pant"
          PantLengthBtns(udtStyle.PantLenOption).Checked = True
          Select Case udtStyle.PantLegStyle
            Case 3, 4, 5
              udtStyle.PantLegStyle = 1
              PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
              udtStyleText.PantLegStyle = PantLegStyleBtns(udtStyle.PantLegStyle).Text
          End Select
          SetPantLengthOptions()
          cmbHemCir.Enabled = False
        ' Hemlines 2, 14 and 5 share the cuff width box. A zero cuff width becomes 1 before
        ' display, and the text is always refreshed.
        Case 2, 14
          cmbCuffWidth.Enabled = True 'Cuff width
          If udtSetting.PantCuffWidth = 0 Then udtSetting.PantCuffWidth = 1
          cmbCuffWidth.Text = (Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
        Case 3
          GodetStyleBtns(1).Enabled = True 'Godet
          GodetStyleBtns(2).Enabled = True 'Godet
          GodetStyleBtns(3).Enabled = True 'Godet
          cmbGodetWidth.Enabled = True 'Width of godet
          cmbGodetHeight.Enabled = True 'Length of godet
          ' Zero godet sizes get defaults of height 5 and width 3 before the combos are refreshed.
          ' With dUnits 2, these display as 10 and 6.
          If udtSetting.GodetHeight = 0 Then udtSetting.GodetHeight = 5
          If udtSetting.GodetWidth = 0 Then udtSetting.GodetWidth = 3
          cmbGodetHeight.Text = (Math.Round(udtSetting.GodetHeight * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
          cmbGodetWidth.Text = (Math.Round(udtSetting.GodetWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
        Case 4
          cmbRuffleWidth.Enabled = True 'Ruffle width
          If udtSetting.RuffleWidth = 0 Then udtSetting.RuffleWidth = 5
          cmbRuffleWidth.Text = (Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
        Case 5
          cmbCuffWidth.Enabled = True 'Cuffs
          If udtSetting.PantCuffWidth = 0 Then udtSetting.PantCuffWidth = 1
          cmbCuffWidth.Text = (Math.Round(udtSetting.PantCuffWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
        Case 6
          cmbRuffleWidth.Enabled = True 'Ruffle width
          cmbRuffleGathers.Enabled = True 'Ruffle gathers
          ' Unlike hemline 4, hemlines 6, 7 and 8 refresh the ruffle combo only when they fill in
          ' a default, so an existing nonzero width keeps its current text.
          If udtSetting.RuffleWidth = 0 Then
            udtSetting.RuffleWidth = 5
            cmbRuffleWidth.Text = (Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
          End If
        Case 7, 8
          cmbRuffleWidth.Enabled = True 'Ruffle width
          If udtSetting.RuffleWidth = 0 Then
            udtSetting.RuffleWidth = 2
            cmbRuffleWidth.Text = (Math.Round(udtSetting.RuffleWidth * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
          End If
        Case 11
          cmbRuffleWidth.Enabled = True
          cmbPleatWidth.Enabled = True
        Case 9, 10
          cmbRuffleWidth.Enabled = True
      End Select

    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

  ''' <summary>
  ''' Puts the form back to the baseline pants settings before the style-specific routines run.
  ''' Drops, side seam move and hem move take default values unless loading, the flare is filled
  ''' only when missing, and most measurement combos are enabled while the treatment-specific ones
  ''' are disabled.
  ''' </summary>
  Friend Sub EnablePantStyleSettings()

    Try
      '************************************************
      '******* Set basic settings for pattern *********
      '************************************************
      AllFormSettings.EnableSkirtWrapShape(False) 'added 11/08/2013
      ' A crotch cut of 0 is raised to 1, so later code that indexes CrotchCutBtns with this value
      ' always gets a real button.
      If udtStyle.CrotchCut = 0 Then udtStyle.CrotchCut = 1
      cmbCfDrop.Enabled = True
      cmbCbDrop.Enabled = True
      cmbSsDrop.Enabled = True
      ' Default drops are written only outside loading. The three drop combos are enabled
      ' regardless of the style, and EnableInitialPantStyleSettings disables them where needed.
      If gbLoadStyle = False Then ResetWaistDropCombos(udtDefault.CfDrop, udtDefault.CbDrop, udtDefault.SsDrop)
      cmbSsMove.Enabled = True
      If gbLoadStyle = False Then udtSetting.SSMove = udtDefault.SSMove
      cmbSsMove.Text = (Math.Round(udtSetting.SSMove * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString

      cmbPantHemMove.Enabled = True
      If gbLoadStyle = False Then udtSetting.PantHemMove = udtDefault.PantHemMove
      cmbPantHemMove.Text = (Math.Round(udtSetting.PantHemMove * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString

      ' A flare of 0 is replaced by 5 unless loading. The combo is refreshed only in this zero
      ' case, so a nonzero flare keeps its current text.
      If udtSetting.PantFlare = 0 Then 'Pant Flare
        If gbLoadStyle = False Then udtSetting.PantFlare = 5
        cmbPantFlare.Text = (Math.Round(udtSetting.PantFlare * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
      End If
      ' The skort panel box is enabled only while loading. Outside loading, ResetPantStyles and
      ' EnablePantDartsByStyle decide later whether it comes back on.
      chkSkortPanel.Enabled = gbLoadStyle
      chkWildCut.Enabled = True
      '*****************************************************************************
      '******* Pant Lengths & Hemline Settings                                *******
      '*****************************************************************************
      cmbHemWidth.Enabled = True    'Hemline width
      ' Facings start disabled. SetPantWaistlineOptions enables them only for waistline 2.
      cmbFacings.Enabled = False  'Facings
      cmbWaistEase.Enabled = True  'Waist ease
      cmbHipEase.Enabled = True  'Hip ease
      cmbCrotchEase.Enabled = True  'Crotch ease
      cmbLowWaist.Enabled = True  'Low waistline
      cmbHipDepth.Enabled = True  'Hip depth
      cmbHipShape.Enabled = True  'Hip shape
      cmbFCrotchExt.Enabled = True  'Front crotch ext
      cmbBCrotchExt.Enabled = True  'Back crotch ext
      cmbLength.Enabled = True  'Finished length
      cmbHemCir.Enabled = True  'Hem circumference
      cmbKneeDepth.Enabled = True  'Knee depth
      cmbKneeWidth.Enabled = True  'Knee width
      cmbFLDartLength.Enabled = True  'Front and back dart length boxes 3/31/2017
      cmbBLDartLength.Enabled = True
      ' The flare box and every hem treatment box start disabled. SetPantHemlinesByLegStyle and
      ' SetPantsHemlines re-enable them for the leg style and hemline in use.
      cmbPantFlare.Enabled = False  '2nd Flare box
      cmbCuffWidth.Enabled = False   'Cuff width
      cmbRuffleWidth.Enabled = False  'Ruffle width
      cmbGodetHeight.Enabled = False  'Godet height
      cmbGodetWidth.Enabled = False  'Godet width
      cmbPanelWidth.Enabled = False 'Side Panel Width
      cmbPleatWidth.Enabled = False 'Pleat Width
      cmbLYokeDepth.Enabled = False
    Catch ex As Exception
      Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
      GeneralError(sProcName, ex)

    End Try
  End Sub

End Module
