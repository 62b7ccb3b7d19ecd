' modDartCalculations routines of modDartCalculations.vb that 007 also compile (linked).

Partial Module modDartCalculations

  ''' <summary>
  ''' Sets HemAllowance to the seam allowance for bike shirts, sweatshirts and sports tops, or for
  ''' style lengths 1 and 2; every other length takes the hem width.
  ''' </summary>
  Friend Sub GetHemAllowance(ByRef HemAllowance As Double)
    Select Case modStructures.udtStyleText.UStyle
      Case "Bike Shirt", "Sweatshirt", "Sports Top"
        HemAllowance = modStructures.udtSetting.SeamAll
      Case Else
        Select Case modStructures.udtStyle.ULength
          Case 1, 2
            HemAllowance = modStructures.udtSetting.SeamAll
          Case Else
            HemAllowance = modStructures.udtSetting.HemWidth
        End Select
    End Select
  End Sub

End Module
