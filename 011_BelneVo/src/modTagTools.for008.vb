' modTagTools routines of modTagTools.vb that 008 also compiles (linked).
Partial Module modTagTools

    ''' <summary>Saves the tool settings (tape measure, object properties) with the program settings.</summary>
    Friend Sub UpdateMTFSettings()
        UpdateSettings()
    End Sub

End Module
