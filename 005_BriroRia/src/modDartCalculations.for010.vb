' modDartCalculations routines of modDartCalculations.vb that 010 also compile (linked).

Partial Module modDartCalculations

    ''' <summary>
    ''' The upper dart point's Y is 0.44 times Cb less the upper dart length. Example: Cb 16 and
    ''' UFDartLength 3 give 4.04. The lower point shares its X and lies LFDartLength below zero.
    ''' </summary>
    Friend Sub GetFrontDartPoint(ByRef FUDartPoint As Point2d, ByRef FLDartPoint As Point2d)
        'GET DART POINTS
        Select Case giFBodySide
            ' Side 0 puts the dart at negative X and side 1 at positive X. Other values leave both
            ' outputs unchanged.
            Case 0
                FUDartPoint.X = -udtSetting.FTorsoDartPosition
                FUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength

            Case 1
                FUDartPoint.X = udtSetting.FTorsoDartPosition
                FUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UFDartLength
                FLDartPoint.X = FUDartPoint.X
                FLDartPoint.Y = -udtSetting.LFDartLength
        End Select
    End Sub

    ''' <summary>
    ''' Side 0 subtracts the position from the body width and side 1 adds it. Example: width 20 and
    ''' position 4 give -16 or -24.
    ''' </summary>
    Friend Sub GetBackDartPoint(ByRef BUDartPoint As Point2d, ByRef BLDartPoint As Point2d)
        Select Case giBBodySide
            Case 0
                BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
                BUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UBDartLength
                BLDartPoint.X = BUDartPoint.X
                BLDartPoint.Y = -udtSetting.LBDartLength

            Case 1
                BUDartPoint.X = -(gdBodyWidth + udtSetting.BTorsoDartPosition)
                BUDartPoint.Y = udtMeas.Cb * 0.44 - udtSetting.UBDartLength
                BLDartPoint.X = BUDartPoint.X
                BLDartPoint.Y = -udtSetting.LBDartLength
        End Select
    End Sub

End Module
