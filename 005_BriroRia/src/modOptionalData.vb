Module modOptionalData
    ''' <summary>
    ''' True when the open chart holds any optional measurement (udtOptionalChart), so the chart
    ''' print and the summary add the optional table.
    ''' </summary>
    Friend Function CheckForOptionalData() As Boolean
        With udtOptionalChart
            Dim dValues() As Double = {.ShortLength, .KneeLength, .FloorLength, .InseamLength, .ElbowLength, .WristLength, .KneeDepth, .UnderBust, .HighHipCir,
                .SideseamFloor, .Meas1, .Meas2, .Meas3, .Meas4, .Meas5, .Meas6, .Meas7, .Meas8, .Meas9, .Meas10}
            For Each d As Double In dValues
                If d <> 0 Then Return True
            Next
        End With
        Return False
    End Function
End Module
