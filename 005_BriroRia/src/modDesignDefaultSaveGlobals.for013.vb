' modDesignDefaultSaveGlobals routines of modDesignDefaultSaveGlobals.vb that 013 also compile (linked).

Partial Module modDesignDefaultSaveGlobals

    ''' <summary>
    ''' Pushes the design defaults into the working udtSetting and udtStyle globals, then recomputes
    ''' the garment lengths those options drive. Before it is copied, a zero KneeDepth is replaced
    ''' by CInt of half of gdSideseam, and udtDefault keeps the new value. For example, a gdSideseam
    ''' of 41 gives 20.5, which banker's rounding turns into 20.
    ''' </summary>
    Friend Sub SetNewGlobals()

        udtStyle.CrotchCut = udtDefault.PantCrotchCut
        udtStyle.WaistFit = udtDefault.WaistFit
        udtSetting.SeamAll = udtDefault.SeamAll
        udtSetting.FacingWidth = udtDefault.FacingWidth
        udtSetting.HemWidth = udtDefault.HemWidth
        udtSetting.SleeveHemWidth = udtDefault.SleeveHemWidth
        udtSetting.SleeveCapHeight = udtDefault.SleeveCapHeight
        udtSetting.SleeveElbowDepth = udtDefault.SleeveElbowDepth
        udtSetting.SleeveElbowCir = udtDefault.SleeveElbowCir
        udtSetting.SleeveCuffWidth = udtDefault.SleeveCuffWidth
        udtSetting.SleeveCuffLength = udtDefault.SleeveCuffLength
        udtSetting.CollarWidth = udtDefault.CollarWidth
        udtSetting.WaistbandWidth = udtDefault.WaistbandWidth
        udtSetting.KneeCir = udtDefault.KneeWidth
        If udtDefault.KneeDepth = 0 Then udtDefault.KneeDepth = CInt(gdSideseam * 0.5)
        udtSetting.KneeDepth = udtDefault.KneeDepth
        udtSetting.PantFlare = udtDefault.PantFlare
        udtStyle.CrotchCut = udtDefault.PantCrotchCut
        udtSetting.HemFlare = udtDefault.HemFlare
        udtSetting.CfExtension = udtDefault.CfExtension
        udtSetting.CbExtension = udtDefault.CbExtension
        udtSetting.PktOpen = udtDefault.PktOpen
        udtSetting.PktDepth = udtDefault.PktDepth
        udtSetting.BagDepth = udtDefault.BagDepth
        udtStyle.SleeveLenOption = udtDefault.SleeveLengthOption
        udtStyle.SkirtLenOption = udtDefault.SkirtLenOption
        udtStyle.SheathLenOption = udtDefault.SheathLenOption
        udtStyle.PantLenOption = udtDefault.PantLengthOption

        ' Tops, jackets and toddlers force sheath length option 1 before the sheath lengths are
        ' recomputed, and dresses and skirts recompute the skirt lengths. Jumpsuits, pants, 7 and
        ' any other type change nothing here.
        Select Case giGarmentType
            Case gciGT_Tops, gciGT_Jackets, gciGT_Toddlers
                udtStyle.SheathLenOption = 1
                GetDefaultSheathLength()
                GetSheathLength()
            Case gciGT_Dresses, gciGT_Skirts
                GetDefaultSkirtLength()
                GetSkirtLength()
            Case gciGT_Jumpsuits
            Case gciGT_Pants
            Case 7
        End Select

        ' Sleeve and pant lengths are recomputed for every garment type, after the type-specific
        ' lengths.
        GetSleeveLength()
        GetPantLength()

    End Sub

End Module
