Partial Module modLayerConstants
    ' layer numbers and colours the 004 code names that 006's modLayerConstants lacks
    Friend colTrim1 As Color = System.Drawing.Color.DarkBlue
    ' the sleeve-treatment colours of 013's modCollectionsSleeves (linked), as 013 sets them
    Friend colArmholeBand As Color = System.Drawing.Color.DarkBlue
    Friend colLSleeve As Color = System.Drawing.Color.DarkGreen
    Friend colLtSleeve As Color = System.Drawing.Color.DarkRed
    Friend colRtSleeve As Color = System.Drawing.Color.DarkOrchid
End Module
