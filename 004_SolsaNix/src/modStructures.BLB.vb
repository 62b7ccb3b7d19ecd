' 004's member of modStructures (the module is 005's, linked): the back neckline treatments
' GetCbIndent (modDartCalculations) tests udtStyle.BNeckline against. No setter in 004 gives
' udtStyle.BNeckline these values (GetBackNeckTag numbers the shapes 1-44), so they follow on
' from the last shape number.
Partial Module modStructures
    Friend Enum enumBNeckline
        BackCollar = 45
        BackScoopCollar = 46
        BackShoulderCollar = 47
        BackSlitNeck = 48
        BackVNeck = 49
        NeckFacing = 50
        NeckBand = 51
        NeckBand2L = 52
        NeckFacing2L = 53
        SquareBack = 54
        SquareBack2 = 55
    End Enum
End Module
