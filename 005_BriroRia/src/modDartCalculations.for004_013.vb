' modDartCalculations routines of modDartCalculations.vb that 004, 013 also compile each (linked).

Partial Module modDartCalculations

    ''' <summary>
    ''' Each side gets a quarter of the chest circumference times StretchReduction.
    ''' </summary>
    Friend Sub GetSwimwearChest(ByRef FChest As Double, ByRef BChest As Double)
        FChest = (udtMeas.ChestCir) / 4 * udtSetting.StretchReduction
        BChest = (udtMeas.ChestCir) / 4 * udtSetting.StretchReduction
        ' These lines copy whatever FHip and BHip currently hold, not the chest values just
        ' computed.
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub

    Friend Sub GetSwimwearWaist(ByRef FWaist As Double, ByRef BWaist As Double)
        FWaist = (udtMeas.WaistCir) / 4 * udtSetting.StretchReduction
        BWaist = (udtMeas.WaistCir) / 4 * udtSetting.StretchReduction
    End Sub

    ''' <summary>
    ''' Example: HipCir 36 with StretchReduction 0.9 gives 8.1 for each side and for both hip
    ''' globals.
    ''' </summary>
    Friend Sub GetSwimwearHip(ByRef FHip As Double, ByRef BHip As Double)
        FHip = (udtMeas.HipCir) / 4 * udtSetting.StretchReduction
        BHip = (udtMeas.HipCir) / 4 * udtSetting.StretchReduction
        gdFrontHip = FHip
        gdBackHip = BHip
    End Sub

End Module
