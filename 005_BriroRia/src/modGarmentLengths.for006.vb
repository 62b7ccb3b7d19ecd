' modGarmentLengths routines of modGarmentLengths.vb that 006 also compile (linked).

Partial Module modGarmentLengths

''' <summary>
''' Copies the sleeve length and hem circumference for the chosen sleeve option from udtDefault into
''' udtSetting, and sets the matching label in udtStyleText. Nothing is changed while gbLoadStyle is
''' True, so values already loaded for the style are kept. The udtDefault length fields must already
''' be filled before this runs.
''' </summary>
Friend Sub GetSleeveLength()
      If Not gbLoadStyle Then
         Select Case udtStyle.SleeveLenOption
            Case 1
               udtSetting.SleeveLength = udtDefault.SleeveShortLen
               udtSetting.SleeveHemCir = udtDefault.SleeveShortHem
               udtStyleText.SleeveLenOption = "Short"
            Case 2
               udtSetting.SleeveLength = udtDefault.SleeveElbowLen
               udtSetting.SleeveHemCir = udtDefault.SleeveElbowHem
               udtStyleText.SleeveLenOption = "Elbow"
            Case 3
               udtSetting.SleeveLength = udtDefault.SleeveThreeQtrLen
               udtSetting.SleeveHemCir = udtDefault.SleeveThreeQtrHem
               udtStyleText.SleeveLenOption = "Three Qtr"
            Case 4
               udtSetting.SleeveLength = udtDefault.SleeveWristLen
               udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
               udtStyleText.SleeveLenOption = "Wrist"
            ' Any option outside 1 to 4, such as an unset 0, falls back to wrist length. The
            ' option is also rewritten to 4 so that udtStyle, udtSetting and the label all agree
            ' from then on.
            Case Else
               udtSetting.SleeveLength = udtDefault.SleeveWristLen
               udtSetting.SleeveHemCir = udtDefault.SleeveWristHem
               udtStyleText.SleeveLenOption = "Wrist"
               udtStyle.SleeveLenOption = 4
         End Select
      End If
End Sub

''' <summary>
''' Works only inside udtDefault: the chosen preset goes into SleeveUnderarmLength, not
''' SleeveLength. It uses SleeveLengthOption rather than the style's SleeveLenOption. Unlike the
''' style routines, it runs whether or not gbLoadStyle is set.
''' </summary>
Friend Sub GetDefaultSleeveLength()
      Select Case udtDefault.SleeveLengthOption
         Case 1
            udtDefault.SleeveUnderarmLength = udtDefault.SleeveShortLen
            udtDefault.SleeveHemCir = udtDefault.SleeveShortHem
         Case 2
            udtDefault.SleeveUnderarmLength = udtDefault.SleeveElbowLen
            udtDefault.SleeveHemCir = udtDefault.SleeveElbowHem
         Case 3
            udtDefault.SleeveUnderarmLength = udtDefault.SleeveThreeQtrLen
            udtDefault.SleeveHemCir = udtDefault.SleeveThreeQtrHem
         Case 4
            udtDefault.SleeveUnderarmLength = udtDefault.SleeveWristLen
            udtDefault.SleeveHemCir = udtDefault.SleeveWristHem
         ' An out-of-range default option is corrected to 4 (wrist), the same fallback
         ' GetSleeveLength uses.
         Case Else
            udtDefault.SleeveUnderarmLength = udtDefault.SleeveWristLen
            udtDefault.SleeveHemCir = udtDefault.SleeveWristHem
            udtDefault.SleeveLengthOption = 4
      End Select
End Sub

''' <summary>
''' Sets udtSetting.FinLength from the sheath preset for options 1 to 6. No hem value is involved.
''' GetSkirtLength can also write FinLength for dresses, so whichever routine runs last decides the
''' value.
''' </summary>
Friend Sub GetSheathLength()
      If Not gbLoadStyle Then
         Select Case udtStyle.SheathLenOption
            Case 1
               udtSetting.FinLength = udtDefault.SheathShortLen
               udtStyleText.SheathLenOption = "Short"
            Case 2
               udtSetting.FinLength = udtDefault.SheathMiniLen
               udtStyleText.SheathLenOption = "Mini"
            Case 3
               udtSetting.FinLength = udtDefault.SheathKneeLen
               udtStyleText.SheathLenOption = "Knee"
            Case 4
               udtSetting.FinLength = udtDefault.SheathMidiLen
               udtStyleText.SheathLenOption = "Midi"
            Case 5
               udtSetting.FinLength = udtDefault.SheathMaxiLen
               udtStyleText.SheathLenOption = "Maxi"
            Case 6
               udtSetting.FinLength = udtDefault.SheathFloorLen
               udtStyleText.SheathLenOption = "Floor"
            ' Unlike the sleeve and pant routines, the fallback here is the middle option, 3
            ' (knee), not the longest one.
            Case Else
               udtSetting.FinLength = udtDefault.SheathKneeLen
               udtStyle.SheathLenOption = 3
               udtStyleText.SheathLenOption = "Knee"
         End Select
      End If
End Sub

''' <summary>
''' Fills udtDefault.FinLength and SheathFinLength from the chosen preset. A preset that is still 0
''' is first derived from body measurements, so udtSetting.HipDepth and KneeDepth and udtMeas must
''' be set before this is called. A preset that is not zero is kept as it stands and never
''' recomputed, even if the measurements change later.
''' </summary>
Friend Sub GetDefaultSheathLength()
      Select Case udtDefault.SheathLenOption
         Case 1
            If udtDefault.SheathShortLen = 0 Then udtDefault.SheathShortLen = udtSetting.HipDepth
            udtDefault.FinLength = udtDefault.SheathShortLen
            udtDefault.SheathFinLength = udtDefault.SheathShortLen
            udtDefault.SheathLengthName = "Short"
         Case 2
            ' Mini is 3 added to HipDepth, just as midi below is 3 added to KneeDepth.
            If udtDefault.SheathMiniLen = 0 Then udtDefault.SheathMiniLen = udtSetting.HipDepth + 3
            udtDefault.FinLength = udtDefault.SheathMiniLen
            udtDefault.SheathFinLength = udtDefault.SheathMiniLen
            udtDefault.SheathLengthName = "Mini"
         Case 3
            If udtDefault.SheathKneeLen = 0 Then udtDefault.SheathKneeLen = udtSetting.KneeDepth
            udtDefault.FinLength = udtDefault.SheathKneeLen
            udtDefault.SheathFinLength = udtDefault.SheathKneeLen
            udtDefault.SheathLengthName = "Knee"
         Case 4
            If udtDefault.SheathMidiLen = 0 Then udtDefault.SheathMidiLen = udtSetting.KneeDepth + 3
            udtDefault.FinLength = udtDefault.SheathMidiLen
            udtDefault.SheathFinLength = udtDefault.SheathMidiLen
            udtDefault.SheathLengthName = "Midi"
         Case 5
            ' Derived from height less Cb. For example, Height 64 and Cb 14 give a maxi length of
            ' 64 - 14 - 6 = 44.
            If udtDefault.SheathMaxiLen = 0 Then udtDefault.SheathMaxiLen = udtMeas.Height - udtMeas.Cb - 6
            udtDefault.FinLength = udtDefault.SheathMaxiLen
            udtDefault.SheathFinLength = udtDefault.SheathMaxiLen
            udtDefault.SheathLengthName = "Maxi"
         Case 6
            If udtDefault.SheathFloorLen = 0 Then udtDefault.SheathFloorLen = udtMeas.Height - udtMeas.Cb - 8
            udtDefault.FinLength = udtDefault.SheathFloorLen
            udtDefault.SheathFinLength = udtDefault.SheathFloorLen
            udtDefault.SheathLengthName = "Floor"
         ' An unknown option uses the knee preset, deriving it from KneeDepth if it is 0, and
         ' corrects the stored option to 3.
         Case Else
            If udtDefault.SheathKneeLen = 0 Then udtDefault.SheathKneeLen = udtSetting.KneeDepth
            udtDefault.FinLength = udtDefault.SheathKneeLen
            udtDefault.SheathFinLength = udtDefault.SheathKneeLen
            udtDefault.SheathLenOption = 3
            udtDefault.SheathLengthName = "Knee"
      End Select
End Sub

''' <summary>
''' Sets udtSetting.SkirtFinLength and its label from the skirt preset. Skirt options are numbered
''' from Mini = 1, so the same number means a different length here than in the sheath routines.
''' Nothing happens while gbLoadStyle is True.
''' </summary>
Friend Sub GetSkirtLength()
      If Not gbLoadStyle Then

         Select Case udtStyle.SkirtLenOption
            Case 1
               udtSetting.SkirtFinLength = udtDefault.SkirtMiniLen
               udtStyleText.SkirtLenOption = "Mini"
            Case 2
               udtSetting.SkirtFinLength = udtDefault.SkirtKneeLen
               udtStyleText.SkirtLenOption = "Knee"
            Case 3
               udtSetting.SkirtFinLength = udtDefault.SkirtMidiLen
               udtStyleText.SkirtLenOption = "Midi"
            Case 4
               udtSetting.SkirtFinLength = udtDefault.SkirtMaxiLen
               udtStyleText.SkirtLenOption = "Maxi"
            Case 5
               udtSetting.SkirtFinLength = udtDefault.SkirtFloorLen
               udtStyleText.SkirtLenOption = "Floor"
            ' An unknown option falls back to 2, which is knee in this numbering.
            Case Else
               udtSetting.SkirtFinLength = udtDefault.SkirtKneeLen
               udtStyle.SkirtLenOption = 2
               udtStyleText.SkirtLenOption = "Knee"
         End Select
         ' For a dress whose ULength is 0, the skirt length also becomes the overall FinLength,
         ' replacing any value GetSheathLength set earlier. With a nonzero ULength, FinLength is
         ' left untouched. Both sides of And are always evaluated, which does no harm here because
         ' neither has side effects.
         If giGarmentType = GarmentType.Dress And udtStyle.ULength = 0 Then udtSetting.FinLength = udtSetting.SkirtFinLength
      End If
End Sub

''' <summary>
''' Uses the same zero-fill rules as GetDefaultSheathLength, with mini at HipDepth + 3, knee at
''' KneeDepth, and maxi and floor taken from Height less Cb. It writes only udtDefault.FinLength and
''' SkirtLengthName, and FinLength is shared with the sheath defaults, so the later call wins.
''' </summary>
Friend Sub GetDefaultSkirtLength()
      Select Case udtDefault.SkirtLenOption
         Case 1
            If udtDefault.SkirtMiniLen = 0 Then udtDefault.SkirtMiniLen = udtSetting.HipDepth + 3
            udtDefault.FinLength = udtDefault.SkirtMiniLen
            udtDefault.SkirtLengthName = "Mini"
         Case 2
            If udtDefault.SkirtKneeLen = 0 Then udtDefault.SkirtKneeLen = udtSetting.KneeDepth
            udtDefault.FinLength = udtDefault.SkirtKneeLen
            udtDefault.SkirtLengthName = "Knee"
         Case 3
            If udtDefault.SkirtMidiLen = 0 Then udtDefault.SkirtMidiLen = udtSetting.KneeDepth + 3
            udtDefault.FinLength = udtDefault.SkirtMidiLen
            udtDefault.SkirtLengthName = "Midi"
         Case 4
            If udtDefault.SkirtMaxiLen = 0 Then udtDefault.SkirtMaxiLen = udtMeas.Height - udtMeas.Cb - 6
            udtDefault.FinLength = udtDefault.SkirtMaxiLen
            udtDefault.SkirtLengthName = "Maxi"
         Case 5
            If udtDefault.SkirtFloorLen = 0 Then udtDefault.SkirtFloorLen = udtMeas.Height - udtMeas.Cb - 8
            udtDefault.FinLength = udtDefault.SkirtFloorLen
            udtDefault.SkirtLengthName = "Floor"
         ' The fallback derives the knee preset if it is 0 and resets the option to 2.
         Case Else
            If udtDefault.SkirtKneeLen = 0 Then udtDefault.SkirtKneeLen = udtSetting.KneeDepth
            udtDefault.FinLength = udtDefault.SkirtKneeLen
            udtDefault.SkirtLengthName = "Knee"
            udtDefault.SkirtLenOption = 2
      End Select
End Sub

''' <summary>
''' Copies the pant length and hem circumference presets into udtSetting for options 1 to 5, unless
''' gbLoadStyle is True. Option 5 is labelled "Pant" rather than by a length name.
''' </summary>
Friend Sub GetPantLength()
      If Not gbLoadStyle Then
         Select Case udtStyle.PantLenOption
            Case 1
               udtSetting.PantsFinLength = udtDefault.PantShortsLen
               udtSetting.PantHemCir = udtDefault.PantShortsHem
               udtStyleText.PantLenOption = "Shorts"
            Case 2
               udtSetting.PantsFinLength = udtDefault.PantBermudaLen
               udtSetting.PantHemCir = udtDefault.PantBermudaHem
               udtStyleText.PantLenOption = "Bermuda"
            Case 3
               udtSetting.PantsFinLength = udtDefault.PantKneeLen
               udtSetting.PantHemCir = udtDefault.PantKneeHem
               udtStyleText.PantLenOption = "Knee"
            Case 4
               udtSetting.PantsFinLength = udtDefault.PantCapriLen
               udtSetting.PantHemCir = udtDefault.PantCapriHem
               udtStyleText.PantLenOption = "Capri"
            Case 5
               udtSetting.PantsFinLength = udtDefault.PantAnkleLen
               udtSetting.PantHemCir = udtDefault.PantAnkleHem
               udtStyleText.PantLenOption = "Pant"
            ' Out-of-range options become full-length option 5, and the style option is rewritten
            ' to match.
            Case Else
               udtSetting.PantsFinLength = udtDefault.PantAnkleLen
               udtSetting.PantHemCir = udtDefault.PantAnkleHem
               udtStyleText.PantLenOption = "Pant"
               udtStyle.PantLenOption = 5
         End Select
      End If
End Sub

''' <summary>
''' Copies presets within udtDefault, keyed on PantLengthOption. Unlike the sheath and skirt
''' defaults, a preset of 0 is not derived from measurements, so a zero length or hem carries
''' straight through.
''' </summary>
Friend Sub GetDefaultPantLength()
      Select Case udtDefault.PantLengthOption
         Case 1
            udtDefault.PantsFinLength = udtDefault.PantShortsLen
            udtDefault.PantHemCir = udtDefault.PantShortsHem
            udtDefault.PantLengthName = "Shorts"
         Case 2
            udtDefault.PantsFinLength = udtDefault.PantBermudaLen
            udtDefault.PantHemCir = udtDefault.PantBermudaHem
            udtDefault.PantLengthName = "Bermuda"
         Case 3
            udtDefault.PantsFinLength = udtDefault.PantKneeLen
            udtDefault.PantHemCir = udtDefault.PantKneeHem
            udtDefault.PantLengthName = "Knee"
         Case 4
            udtDefault.PantsFinLength = udtDefault.PantCapriLen
            udtDefault.PantHemCir = udtDefault.PantCapriHem
            udtDefault.PantLengthName = "Capri"
         Case 5
            udtDefault.PantsFinLength = udtDefault.PantAnkleLen
            udtDefault.PantHemCir = udtDefault.PantAnkleHem
            udtDefault.PantLengthName = "Pant"
         ' The fallback is ankle length, with the option reset to 5.
         Case Else
            udtDefault.PantsFinLength = udtDefault.PantAnkleLen
            udtDefault.PantHemCir = udtDefault.PantAnkleHem
            udtDefault.PantLengthName = "Pant"
            udtDefault.PantLengthOption = 5
      End Select
End Sub

End Module
