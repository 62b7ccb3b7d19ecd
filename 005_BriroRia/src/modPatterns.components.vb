' modPatterns component dispatchers of modPatterns.vb that only 005 compiles (013 links
' modPatterns.vb and drafts its components with 004's): moved here as they stand. They use the
' same component routines as the toddler screen.

Partial Module modPatterns

    Friend Sub DrawCollar()
        DrawToddlerCollar()
    End Sub

    Friend Sub DrawSleeve()
        DrawToddlerSleeve()
    End Sub

    Friend Sub DrawSleeveCuff()
        DrawToddlerSleeveCuffs()
    End Sub

    Friend Sub DrawPocket()
        DrawToddlerPockets()
    End Sub

End Module
