' The collection designers' dart options: modCollectionsControlArrays points the shared dart option
' arrays at the collection form's buttons, so the garment forms' routines of modDartsNavigation serve.
Module modCollectionsDartsNavigation

    Friend Sub EnableCollectionsFrontDartsByStyle()
        EnableFrontDartsByStyle()
    End Sub

    Friend Sub EnableCollectionsBackDartsByStyle()
        EnableBackDartsByStyle()
    End Sub

    Friend Sub SetCollectionsFrontDarts()
        SetFrontDartStyles()
    End Sub

    Friend Sub SetCollectionsBackDarts()
        SetBackDartStyles()
    End Sub

End Module
