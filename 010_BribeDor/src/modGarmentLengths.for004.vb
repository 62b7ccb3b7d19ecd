' modGarmentLengths routines of modGarmentLengths.vb that 004 also compile (linked).
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET

Partial Module modGarmentLengths

    ''' <summary>
    ''' Returns the front finished length as a negative Y value, with the hem below the origin, plus
    ''' the hem allowance. A casing adds 2 + CasingWidth before negation; for example, FinLength 28
    ''' with CasingWidth 1 gives -31.
    ''' </summary>
    Friend Sub GetShirtFinLength(ByRef FrontFinLength As Double, ByRef HemAllowance As Double)
        Dim dCasingOffset As Double
        If udtStyle.Casing Then dCasingOffset = 2# + udtSetting.CasingWidth

        Select Case giGarmentType
            Case Is = 15
                HemAllowance = udtSetting.SeamAll
                FrontFinLength = -(udtSetting.FinLength + dCasingOffset)
            Case Is = 5 ' waist fitting
                ' Waist-fitting garments use half the hip depth instead of the finished length.
                FrontFinLength = -(udtSetting.HipDepth / 2# + dCasingOffset)
                HemAllowance = udtSetting.SeamAll
            Case Else 'no fitting
                FrontFinLength = -(udtSetting.FinLength + dCasingOffset)
                Select Case udtStyle.HemShape
                    ' Hem shapes 2, 3, 5 and 6 always take the seam allowance. Other shapes take
                    ' HemWidth only when HemlineTreatment is 0.
                    Case 2, 3, 5, 6
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        If udtStyle.HemlineTreatment = 0 Then
                            HemAllowance = udtSetting.HemWidth
                        Else
                            HemAllowance = udtSetting.SeamAll
                        End If
                End Select
                ' Overrides any hem choice above, but only in the no-fitting branch.
                If udtStyleText.UStyle = "Sweatshirt" Then HemAllowance = udtSetting.SeamAll
        End Select
    End Sub

End Module
