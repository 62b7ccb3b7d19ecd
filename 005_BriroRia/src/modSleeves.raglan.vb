' The raglan sleeve DrawSleeve calls (004's and 005's dispatchers, linked by 004, 007 and 013) for the style's
' raglan choice, as 010's DrawSleeve picks it.
Partial Module modSleeves

    ''' <summary>The raglan sleeve of the style's raglan choice (1 one piece, 2 two piece, 3 no dart), as 010's DrawSleeve picks it.</summary>
    Friend Sub RaglanSleeve()
        Select Case udtStyle.RaglanStyle
            Case 2 : RaglanTwoPieceSleeve()
            Case 3 : RaglanNoDartSleeve()
            Case Else : RaglanOnePieceSleeve()
        End Select
    End Sub
End Module
