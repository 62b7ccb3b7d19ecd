' modNecklineCalculations routines of modNecklineCalculations.vb that 006 also compile (linked).

Partial Module modNecklineCalculations

    Friend Sub GetExtensions(
           ByRef FExtension As Double,
           ByRef BExtension As Double)

        'This sub calculates the amounts to extend the garments for closures that
        'need to extend the garment. This is the front of the waistline and the
        'openings to the sides.
        'buttons
        'CF Waistline type measurment of the front and back
        'Split to Center lines of front and back

        'There are 3 sections here
        '1. determines the extensions for the center front closures
        '2. determines extension of the waistline for side type fasteners
        '3. determines the extensions for the center back closures

        Dim ExtFactor As Double


        'select the correct extension factor
        If udtSetting.ButtonWidth < 3 / 4 Then ExtFactor = 1 / 4

        ' The factor is 1/4 below a 3/4 button and 1/2 from 3/4 up. For example a 1 button gives
        ' an extension of 0.5 + 0.5 = 1.
        If udtSetting.ButtonWidth >= 3 / 4 Then ExtFactor = 1 / 2

        Select Case giGarmentType
            Case 8
                'Section 1
                Select Case udtStyle.LClosure
                    Case 1
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdBHemlineExt = 0
                    Case 13
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = udtSetting.FTorsoDartPosition
                        gdBHemlineExt = 0
                    Case 2
                        FExtension = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                        gdFHemlineExt = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                        gdBHemlineExt = 0
                    Case 3
                        FExtension = 0 ' this measurement is the closure extension.
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                    Case 7
                        'Section 2
                        FExtension = (udtSetting.ButtonWidth / 2 + ExtFactor) * 7 - 0.5  ' does not need dart
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdBHemlineExt = 0
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                        gdBHemlineExt = 0
                End Select
            Case 13, 14
                Select Case udtStyle.UClosure
                    Case 1
                        'Section 1
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 3
                        FExtension = 0 ' this measurement is the closure extension.
                        gdFHemlineExt = 0
                    Case 6
                        BExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdBHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                End Select
                ' Garment types 13 and 14 leave here and skip Section 3, so BExtension and
                ' gdBHemlineExt keep their incoming values unless UClosure is 6. FExtension is
                ' also left unchanged when UClosure is 6.
                Exit Sub
            Case Else
                Select Case udtStyle.UClosure
                    Case 1 'button
                        'Section 1
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 13 'dart
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = udtSetting.FTorsoDartPosition
                    Case 2 'semi dart off the center
                        FExtension = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                        gdFHemlineExt = udtSetting.FTorsoDartPosition + (udtSetting.ButtonWidth / 2 + ExtFactor)
                    Case 3 'backfacing
                        FExtension = 0 ' this measurement is the closure extension.
                        gdFHemlineExt = 0
                    Case 7 'invis zipper
                        'Section 2
                        FExtension = 7 * (udtSetting.ButtonWidth / 2 + ExtFactor) - 1.0 / 4 ' does not need dart
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 8  ' side zipper
                        FExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                        gdFHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
                    Case 14
                        FExtension = udtSetting.CollarWidth
                        gdFHemlineExt = 0
                    Case 12 'semi dart closest to side
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = 0
                    Case 11
                        FExtension = udtSetting.FTorsoDartPosition
                        gdFHemlineExt = 0
                    Case Else
                        FExtension = 0
                        gdFHemlineExt = 0
                End Select
        End Select

        'Section 3
        'Only button and backfacing need to be extended 1/4 in.
        Select Case udtStyle.BClosure
            Case 3 'button
                BExtension = udtSetting.ButtonWidth / 2 + ExtFactor
                gdBHemlineExt = udtSetting.ButtonWidth / 2 + ExtFactor
            Case 4 'backfacing
                ' For example BWidth 16 gives 16 / 2 * 3 / 4 = 6.
                BExtension = udtMeas.BWidth / 2 * 3 / 4
                gdBHemlineExt = 0
            Case Else
                BExtension = 0
                gdBHemlineExt = 0
        End Select
    End Sub

End Module
