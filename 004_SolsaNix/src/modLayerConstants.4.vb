Partial Module modLayerConstants
    ' layer numbers and colours the 004 code names that 006's modLayerConstants lacks
    Friend colTrim1 As Color = System.Drawing.Color.DarkBlue
End Module
