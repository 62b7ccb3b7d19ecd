' modNecklineCalculations fields that the 005 routines linked into 004 use and its own modNecklineCalculations does not declare.
Partial Module modNecklineCalculations
    ''' <summary>
    ''' The front neck point's distance from centre front that 005's CalcNeckShoulderPoints (linked) reads; 005's CalcNeckline
    ''' sets it, 004's (its own) places that point at Neck, as 004's CalcNeckShoulderPoints reads it.
    ''' </summary>
    Private ReadOnly Property FShRise As Double
        Get
            Return Neck
        End Get
    End Property

End Module
