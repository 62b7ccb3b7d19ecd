' modSloperStyles routines of modSloperStyles.7.vb that 007 also compile (linked).

Partial Module modSloperStyles

    ''' <summary>
    ''' Estimates the underbust from the chest circumference and udtShell.BraCupSize. AA subtracts 3
    ''' and each later letter subtracts one more, up to Q at 20, so chest 36 with cup C gives 30.
    ''' Any other text, the empty string included, falls to Case Else and is treated like AA.
    ''' </summary>
    Friend Function GetShellUnderbustMeasurement() As Double
        Select Case udtShell.BraCupSize
            Case "AA"
                Return udtMeas.ChestCir - 3
            Case "A"
                Return udtMeas.ChestCir - 4
            Case "B"
                Return udtMeas.ChestCir - 5
            Case "C"
                Return udtMeas.ChestCir - 6
            Case "D"
                Return udtMeas.ChestCir - 7
            Case "E"
                Return udtMeas.ChestCir - 8
            Case "F"
                Return udtMeas.ChestCir - 9
            Case "G"
                Return udtMeas.ChestCir - 10
            Case "H"
                Return udtMeas.ChestCir - 11
            Case "I"
                Return udtMeas.ChestCir - 12
            Case "J"
                Return udtMeas.ChestCir - 13
            Case "K"
                Return udtMeas.ChestCir - 14
            Case "L"
                Return udtMeas.ChestCir - 15
            Case "M"
                Return udtMeas.ChestCir - 16
            Case "N"
                Return udtMeas.ChestCir - 17
            Case "O"
                Return udtMeas.ChestCir - 18
            Case "P"
                Return udtMeas.ChestCir - 19
            Case "Q"
                Return udtMeas.ChestCir - 20
            Case Else
                Return udtMeas.ChestCir - 3
        End Select
    End Function

End Module
