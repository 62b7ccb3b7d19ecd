''' <summary>
''' Fills the shared udtDefault record from the current udtSetting and udtStyle values, using
''' giGarmentType to pick which measurements apply. Seam, facing, hem and pocket values are copied
''' for every garment type. Tops-like types get collar, sleeve, flare and extension values, and
''' legged types get waistband, knee, flare, crotch and pant-length values.
''' </summary>
Module modDesignDefaultSaveGlobals

    Friend Sub OpenDesignDefaultsWithSettings()

        'Update the structure variables with the settings
        udtDefault.SeamAll = udtSetting.SeamAll
        udtDefault.FacingWidth = udtSetting.FacingWidth
        udtDefault.HemWidth = udtSetting.HemWidth

        ' Jumpsuits, Infants and Toddlers appear in both Select blocks, so they receive both the
        ' upper-body and the leg fields.
        Select Case giGarmentType

            Case gciGT_Tops, gciGT_Dresses, gciGT_Jackets, gciGT_Jumpsuits, gciGT_Infants, gciGT_Toddlers
                udtDefault.CollarWidth = udtSetting.CollarWidth
                udtDefault.SleeveHemWidth = udtSetting.SleeveHemWidth
                udtDefault.SleeveCapHeight = udtSetting.SleeveCapHeight
                udtDefault.SleeveElbowDepth = udtSetting.SleeveElbowDepth
                udtDefault.SleeveElbowCir = udtSetting.SleeveElbowCir
                udtDefault.SleeveCuffWidth = udtSetting.SleeveCuffWidth
                udtDefault.SleeveCuffLength = udtSetting.SleeveCuffLength
                udtDefault.HemFlare = udtSetting.HemFlare
                udtDefault.FlareDepth = udtSetting.FlareDepth
                udtDefault.CfExtension = udtSetting.CfExtension
                udtDefault.CbExtension = udtSetting.CbExtension
                ' The length options and crotch cut come from udtStyle rather than udtSetting.
                udtDefault.SkirtLenOption = udtStyle.SkirtLenOption
                udtDefault.SheathLenOption = udtStyle.SheathLenOption
                udtDefault.SleeveLengthOption = udtStyle.SleeveLenOption
        End Select

        Select Case giGarmentType
            Case gciGT_Jumpsuits, gciGT_Pants, gciGT_Infants, gciGT_Toddlers
                udtDefault.WaistbandWidth = udtSetting.WaistbandWidth
                ' KneeWidth is filled from the setting's KneeCir field.
                udtDefault.KneeWidth = udtSetting.KneeCir
                udtDefault.KneeDepth = udtSetting.KneeDepth
                udtDefault.PantFlare = udtSetting.PantFlare
                udtDefault.PantCrotchCut = udtStyle.CrotchCut
                udtDefault.PantLengthOption = udtStyle.PantLenOption
            ' Skirts are not in the first block, so they get only its flare, extension and
            ' skirt-length subset here.
            Case gciGT_Skirts
                udtDefault.HemFlare = udtSetting.HemFlare
                udtDefault.FlareDepth = udtSetting.FlareDepth
                udtDefault.CfExtension = udtSetting.CfExtension
                udtDefault.CbExtension = udtSetting.CbExtension
                udtDefault.SkirtLenOption = udtStyle.SkirtLenOption
        End Select

        ' These pocket values are copied for every garment type, even one that matches neither
        ' case.
        udtDefault.PktOpen = udtSetting.PktOpen
        udtDefault.PktDepth = udtSetting.PktDepth
        udtDefault.BagDepth = udtSetting.BagDepth

    End Sub

End Module
