''' <summary>
''' Keeps garment length controls, and the style choices that depend on length, consistent with
''' shared style state. The routines read and write shared records (udtStyle, udtStyleText,
''' udtSetting, udtMeas, udtGlobal) and form controls, branching on giGarmentType. Lengths are held
''' in internal units and shown in combos multiplied by udtGlobal.dUnits, with CInt rounding each
''' way. Each Set*LengthOptions routine first calls its Get*Length routine to fill udtSetting, then
''' writes the result to the combos; SetComboGarmentLength works the other way, parsing combo text
''' back into udtSetting. When an option is forced, its button is found by using the option value as
''' the index.
''' </summary>
Module modGarmentLengths

   ''' <summary>
   ''' Enables or disables the length buttons of the current garment family; Sheath and any unlisted
   ''' garment types change nothing.
   ''' </summary>
   Friend Sub EnableLengthOptions(bEnabled As Boolean)
      Select Case giGarmentType
         Case GarmentType.Jacket
            JacketLengthBtns(1).Enabled = bEnabled
            JacketLengthBtns(2).Enabled = bEnabled
            JacketLengthBtns(3).Enabled = bEnabled
            JacketLengthBtns(4).Enabled = bEnabled
            JacketLengthBtns(5).Enabled = bEnabled
            JacketLengthBtns(6).Enabled = bEnabled
         Case GarmentType.Skirt
            SkirtLengthBtns(1).Enabled = bEnabled
            SkirtLengthBtns(2).Enabled = bEnabled
            SkirtLengthBtns(3).Enabled = bEnabled
            SkirtLengthBtns(4).Enabled = bEnabled
            SkirtLengthBtns(5).Enabled = bEnabled
         Case GarmentType.Pant, GarmentType.Shorts, GarmentType.Toddler
            PantLengthBtns(1).Enabled = bEnabled
            PantLengthBtns(2).Enabled = bEnabled
            PantLengthBtns(3).Enabled = bEnabled
            PantLengthBtns(4).Enabled = bEnabled
            PantLengthBtns(5).Enabled = bEnabled
            ' This runs after the five buttons above are set, so leg styles 3 and 5 keep buttons 1
            ' to 3 disabled even when bEnabled is True.
            Select Case udtStyle.PantLegStyle
               Case 3, 5
                  PantLengthBtns(1).Enabled = False
                  PantLengthBtns(2).Enabled = False
                  PantLengthBtns(3).Enabled = False
                  ' A length option of 1, 2 or 3 would point at a button just disabled, so it is
                  ' moved to 5, and the radio button of the same index is checked to match.
                  Select Case udtStyle.PantLenOption
                     Case 1, 2, 3
                        udtStyle.PantLenOption = 5
                        udtStyleText.PantLenOption = "Pant"
                        PantLengthBtns(udtStyle.PantLenOption).Checked = True
                  End Select
            End Select
            ' Disabling outside a style load forces option 5 and recomputes the pant length, so
            ' the combos show the values GetPantLength produced. During a load (gbLoadStyle) the
            ' loaded option and combo text are left alone.
            If Not bEnabled And Not gbLoadStyle Then
               udtStyle.PantLenOption = 5
               udtStyleText.PantLenOption = "Pant"
               PantLengthBtns(udtStyle.PantLenOption).Checked = True
               GetPantLength()
               ' Shows the internal value in display units; CInt rounds half to even, so 30.5
               ' becomes 30.
               cmbPantLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
               cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString
            End If
         Case GarmentType.Sheath
   End Select
End Sub

''' <summary>
''' Parses the length combo for the current garment into udtSetting and then re-checks the settings
''' tied to it. With no Try block, a CInt on combo text that is not numeric throws to the caller.
''' </summary>
Friend Sub SetComboGarmentLength()
      Select Case giGarmentType
         Case 3 ' 8/24/09 Was 4
            ' A non-zero ULength takes the length from the skirt combo as a skirt length; zero
            ' takes the full length combo and stores it less the Cb measurement, as the later Case
            ' does.
            Select Case udtStyle.ULength
               Case Is <> 0
                  ' Converts display units back to internal ones; with a dUnits of 2, text 61
                  ' gives CInt(30.5) = 30.
                  udtSetting.SkirtFinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)
                  If udtStyle.HemlineSweep = DartSweep.Flared Then
                     ' Keeps the hem at least 3 units below the flare depth: with FlareDepth 20
                     ' and a length of 22, 19 < 20, so the length becomes 23 and the combo is
                     ' rewritten.
                     If udtSetting.SkirtFinLength - 3 < udtSetting.FlareDepth Then
                        udtSetting.SkirtFinLength = udtSetting.FlareDepth + 3
                        cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
                     End If
                  End If
               Case 0
                  ' The combo shows the length including Cb, and FinLength excludes it;
                  ' SetSheathLengthOptions adds Cb back when displaying.
                  udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
                  '8/4/2017 - added hemline sweep proc check
                  If udtStyle.HemlineSweep = DartSweep.Flared Then
                     If udtSetting.FinLength - 3 < udtSetting.FlareDepth Then
                        udtSetting.FinLength = udtSetting.FlareDepth + 3
                        cmbLength.Text = CInt(udtSetting.FinLength * udtGlobal.dUnits).ToString
                     End If
                  End If
            End Select

         Case GarmentType.Skirt
            ' Same conversion and flare clamp as the skirt branch of garment type 3.
            udtSetting.SkirtFinLength = CInt(CInt(cmbSkirtLength.Text) / udtGlobal.dUnits)
            '8/4/2017 - added hemline sweep proc check
            If udtStyle.HemlineSweep = DartSweep.Flared Then
               If udtSetting.SkirtFinLength - 3 < udtSetting.FlareDepth Then
                  udtSetting.SkirtFinLength = udtSetting.FlareDepth + 3
                  cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
               End If
            End If
         Case 2, GarmentType.Jacket, GarmentType.Sheath
            ' FinLength excludes Cb, so later comparisons with HipDepth, FlareDepth and
            ' LFDartLength are made on that basis.
            udtSetting.FinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits) - CInt(udtMeas.Cb)
            ' Check hip depth for flare depth range, if out, disable flare depth
            If udtSetting.FinLength > udtSetting.HipDepth + 1 Then
               cmbFlareDepth.Enabled = True
               If udtSetting.FlareDepth > udtSetting.FinLength - 3 Then
                  ' 6/14/2010 don't know if the flare depth must be 2 inches below the hip depth, did it at 3 inches
                  udtSetting.FlareDepth = udtSetting.FinLength - 3
                  cmbFlareDepth.Text = CInt(udtSetting.FlareDepth * udtGlobal.dUnits).ToString
               End If
            Else
               ' When disabled, the stored FlareDepth is left as it was.
               cmbFlareDepth.Enabled = False
            End If
            ' The line gorge is designed to start 1" below the sidebody length, and the sidebody length changes with length
            ' disable line gorge btn when finlength = dart length
            If udtStyle.HemShape = 4 Or udtStyle.HemShape = 3 Then
               ' Negating both sides keeps the meaning FinLength > LFDartLength, so button 1 is
               ' enabled only when the length passes the dart length.
               If -udtSetting.FinLength < -udtSetting.LFDartLength Then
                  FTorsoDartBtns(1).Enabled = True
               Else
                  FTorsoDartBtns(1).Enabled = False
                  ' With button 1 unavailable, any chosen front torso darts are cleared and button
                  ' 0 is checked so the form matches the zero count.
                  If udtStyle.NumFTorsoDarts <> 0 Then
                     FTorsoDartBtns(0).Checked = True
                     udtStyle.NumFTorsoDarts = 0
                  End If
               End If
            End If
         Case GarmentType.Pant, GarmentType.Shorts
            ' Pant lengths are stored whole, with no Cb subtracted; the leg style is then
            ' re-chosen from the new inseam.
            udtSetting.PantsFinLength = CInt(CInt(cmbLength.Text) / udtGlobal.dUnits)
            SetPantLegStyleByInseam()
      End Select
End Sub

''' <summary>
''' Recomputes the pant length and hem circumference, displays them, then limits the leg style and
''' hem choices allowed for the current PantLenOption (1–3, 4 or 5). Errors are passed to
''' GeneralError with this method's name instead of propagating.
''' </summary>
Friend Sub SetPantLengthOptions()
      Try
         GetPantLength()

         cmbLength.Text = CInt(udtSetting.PantsFinLength * udtGlobal.dUnits).ToString
         cmbHemCir.Text = CInt(udtSetting.PantHemCir * udtGlobal.dUnits).ToString

         Select Case udtStyle.PantLenOption
            ' For options 1 to 3, outside the culotte-type styles only SlimCut and button 4 stay
            ' enabled. A current leg style of 2, 3 or 5 is reset to SlimCut so the selection is
            ' never left on a disabled button.
            Case 1, 2, 3
               Select Case giGarmentType
                  Case GarmentType.Pant, GarmentType.Shorts
                     Select Case udtStyleText.LStyle
                        Case "Culottes", "Side Placket"
                           '7/23/18 EnableFlapStyle to false, setting legstyle to 1
                           EnablePantsLegStyle(False) ' was 3-26-18 disable these for culottes
                        Case Else
                           PantLegStyleBtns(PantsLegStyle.SlimCut).Enabled = True
                           PantLegStyleBtns(4).Enabled = True
                           PantLegStyleBtns(2).Enabled = False
                           PantLegStyleBtns(3).Enabled = False
                           PantLegStyleBtns(5).Enabled = False
                           Select Case udtStyle.PantLegStyle
                              Case 2, 3, 5
                                 udtStyle.PantLegStyle = PantsLegStyle.SlimCut
                                 udtStyleText.PantLegStyle = "Slim Cut"
                                 PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                           End Select
                     End Select
                     ' Hem button 1 is disabled for these lengths, and a hemline already set to 1
                     ' falls back to None.
                     PantHemBtns(1).Enabled = False
                     If udtStyle.PantsHemline = 1 Then
                        udtStyle.PantsHemline = PantsHemline.None
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                     End If
                  Case GarmentType.Toddler
                     Select Case udtStyleText.LStyle
                        Case "Culottes", "Tights", "Sweat Pants", "Panel Pants", "Briefs", "Bloomers"
                           '3-26-18 Culote legstyle will be disabled if seated checked on construction 2 tab
                           '7/23/18 EnableFlapStyle to false, setting legstyle to 1
                           EnablePantsLegStyle(False)
                        Case Else
                           ' Unlike the adult branch, only button 3 is disabled here, yet leg
                           ' styles 2 and 5 are still reset to SlimCut.
                           PantLegStyleBtns(PantsLegStyle.SlimCut).Enabled = True
                           PantLegStyleBtns(4).Enabled = True
                           PantLegStyleBtns(3).Enabled = False
                           Select Case udtStyle.PantLegStyle
                              Case 2, 3, 5
                                 udtStyle.PantLegStyle = PantsLegStyle.SlimCut
                                 udtStyleText.PantLegStyle = "Slim Cut"
                                 PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                           End Select
                     End Select
                     ' Toddler garments use hemline treatment 12 on HemBtns instead of
                     ' PantHemBtns; it is disabled and, if selected, reset to 0 ("None").
                     HemBtns(12).Enabled = False
                     If udtStyle.HemlineTreatment = 12 Then
                        udtStyle.HemlineTreatment = 0
                        udtStyleText.HemlineTreatment = "None"
                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                     End If
               End Select

            ' Option 4 re-enables the leg styles except for the culotte-type styles, and still
            ' removes hem button 1 or treatment 12.
            Case 4
               Select Case giGarmentType
                  Case GarmentType.Pant
                     Select Case udtStyleText.LStyle
                        Case "Culottes", "Side Placket"
                           '3-26-18 Culote legstyle will be disabled if seated checked on construction 2 tab
                           '7/23/18 EnableFlapStyle to false, setting legstyle to 1
                           EnablePantsLegStyle(False)
                        Case Else
                           EnablePantsLegStyle(True)
                     End Select
                     PantHemBtns(1).Enabled = False
                     If udtStyle.PantsHemline = 1 Then
                        udtStyle.PantsHemline = PantsHemline.None
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                     End If
                  Case GarmentType.Shorts
                     Select Case udtStyleText.LStyle
                        Case "Culottes", "Side Placket"
                           '3-26-18 Culote legstyle will be disabled if seated checked on construction 2 tab
                           EnablePantsLegStyle(False)
                        ' Shorts styles missing from both lists leave the leg style buttons as
                        ' they were.
                        Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Inset Panel", "Pegged", "Stretch Yoke", "Sailor", "Convertible"
                           EnablePantsLegStyle(True)
                     End Select
                     PantHemBtns(1).Enabled = False
                     If udtStyle.PantsHemline = 1 Then
                        udtStyle.PantsHemline = PantsHemline.None
                        udtStyleText.PantsHemline = "None"
                        PantHemBtns(udtStyle.PantsHemline).Checked = True
                     End If
                  Case GarmentType.Toddler
                     Select Case udtStyleText.LStyle
                        Case "Culottes"
                           EnableToddlerPantsLegStyle(False)
                        Case "Jeans", "Classic Pants"
                           EnableToddlerPantsLegStyle(True)
                     End Select
                     HemBtns(12).Enabled = False
                     If udtStyle.HemlineTreatment = 12 Then
                        udtStyle.HemlineTreatment = 0
                        udtStyleText.HemlineTreatment = "None"
                        HemBtns(udtStyle.HemlineTreatment).Checked = True
                     End If
               End Select

            ' Option 5 is the only one that re-enables hem button 1, and only for leg styles 1 or
            ' 2 on a figure not marked seated; otherwise the button keeps its previous state.
            Case 5
               Select Case giGarmentType
                  Case GarmentType.Pant
                     If udtStyleText.LStyle = "Culottes" Then
                        EnablePantsLegStyle(False) ' 3-26-18 disable these for culottes
                     Else
                        EnablePantsLegStyle(True)
                     End If
                     Select Case udtStyle.PantLegStyle
                        Case 1, 2
                           If Not udtMeas.SeatedFigure Then
                              PantHemBtns(1).Enabled = True
                           End If
                     End Select

                  Case GarmentType.Shorts
                     Select Case udtStyleText.LStyle
                        Case "Culottes", "Side Placket"
                           EnablePantsLegStyle(False)
                        Case "Classic", "Classic Jeans", "Hip Huggers", "Pull On", "No Sideseam", "Inset Panel", "Pegged", "Stretch Yoke", "Sailor", "Convertible"
                           EnablePantsLegStyle(True)
                     End Select
                     Select Case udtStyle.PantLegStyle
                        Case 1, 2
                           If Not udtMeas.SeatedFigure Then
                              PantHemBtns(1).Enabled = True
                           End If
                     End Select

                  Case GarmentType.Toddler
                     Select Case udtStyleText.LStyle
                        ' A Skort with leg style 2 or 5 is moved to SlimCut before the toddler leg
                        ' styles are enabled.
                        Case "Skort"
                           If udtStyle.PantLegStyle = 2 Or udtStyle.PantLegStyle = 5 Then
                              udtStyle.PantLegStyle = PantsLegStyle.SlimCut
                              udtStyleText.PantLegStyle = "Slim Cut"
                              PantLegStyleBtns(udtStyle.PantLegStyle).Checked = True
                           End If
                           EnableToddlerPantsLegStyle(True)
                        Case "Culottes"
                           '3-26-18 Culote legstyle will be disabled if seated checked on construction 2 tab
                           EnableToddlerPantsLegStyle(False)
                        Case "Jeans", "Classic Pants"
                           EnableToddlerPantsLegStyle(True)
                        Case Else
                     End Select
                     ' Leg style 4 keeps treatment 12 available; any other leg style disables it
                     ' and clears it if selected.
                     If udtStyle.PantLegStyle <> 4 Then
                        HemBtns(12).Enabled = False
                        If udtStyle.HemlineTreatment = 12 Then
                           udtStyle.HemlineTreatment = 0
                           udtStyleText.HemlineTreatment = "None"
                           HemBtns(udtStyle.HemlineTreatment).Checked = True
                        End If
                     End If
               End Select
         End Select
      Catch ex As System.Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
      End Try
End Sub

''' <summary>
''' Fills the skirt length and shows it in the skirt combo. For garment type 3 it also mirrors the
''' value into the main length combo, so both combos agree.
''' </summary>
Friend Sub SetSkirtLengthOptions()
      Try
         GetSkirtLength()
         cmbSkirtLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
         If giGarmentType = 3 Then cmbLength.Text = CInt(udtSetting.SkirtFinLength * udtGlobal.dUnits).ToString
      Catch ex As System.Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
      End Try
End Sub

''' <summary>
''' Shows the sheath length as FinLength plus Cb, the inverse of the subtraction in
''' SetComboGarmentLength; with no Try block, errors reach the caller.
''' </summary>
Friend Sub SetSheathLengthOptions()
      GetSheathLength()
      cmbLength.Text = CInt((CInt(udtMeas.Cb) + udtSetting.FinLength) * udtGlobal.dUnits).ToString
End Sub

''' <summary>
''' Recomputes the sleeve length and hem circumference and shows them unless a style is loading. It
''' then allows or removes the bound, self and French seam choices according to the sleeve length
''' option.
''' </summary>
Friend Sub SetSleeveLengthOptions()
      Try
         GetSleeveLength()
         If Not gbLoadStyle Then
            Select Case udtGlobal.InterfaceStyle
               ' In Fraction style the internal values are written unconverted; Decimal1 scales by
               ' dUnits and rounds to RoundUnits decimals, and other interface styles leave the
               ' combos unchanged.
               Case InterfaceStyles.Fraction
                  cmbSleeveLength.Text = udtSetting.SleeveLength.ToString
                  cmbSleeveHemCir.Text = udtSetting.SleeveHemCir.ToString
               Case InterfaceStyles.Decimal1
                  cmbSleeveLength.Text = (Math.Round(udtSetting.SleeveLength * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
                  cmbSleeveHemCir.Text = (Math.Round(udtSetting.SleeveHemCir * udtGlobal.dUnits, udtGlobal.RoundUnits)).ToString
            End Select
         End If
         Select Case udtStyle.SleeveLenOption
            ' Sleeve length options 1 to 3 disable the three finished seam types, and a sleeve
            ' using one of them is switched to Taper so the checked button stays enabled.
            Case 1, 2, 3
               SleeveSeamBtns(SleeveSeam.Bound).Enabled = False
               SleeveSeamBtns(SleeveSeam.SelfSeam).Enabled = False
               SleeveSeamBtns(SleeveSeam.FrenchSeam).Enabled = False
               Select Case udtStyle.SleeveSeam
                  Case SleeveSeam.Bound, SleeveSeam.SelfSeam, SleeveSeam.FrenchSeam
                     udtStyle.SleeveSeam = SleeveSeam.Taper
                     udtStyleText.SleeveSeam = "Tapered"
                     SleeveSeamBtns(udtStyle.SleeveSeam).Checked = True
               End Select
            Case Else
               ' Other lengths re-enable those seams only for sleeve styles 2, 3, 10 and 18 that
               ' are not detachable; any other sleeve keeps its current button states.
               Select Case udtStyle.SleeveStyle
                  Case 2, 3, 10, 18
                     If Not udtStyle.SleeveDetachable Then
                        SleeveSeamBtns(SleeveSeam.Bound).Enabled = True
                        SleeveSeamBtns(SleeveSeam.SelfSeam).Enabled = True
                        SleeveSeamBtns(SleeveSeam.FrenchSeam).Enabled = True
                     End If
               End Select
         End Select
      Catch ex As System.Exception
         GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
      End Try
End Sub

End Module
