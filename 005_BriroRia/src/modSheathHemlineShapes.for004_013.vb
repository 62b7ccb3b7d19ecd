' modSheathHemlineShapes routines of modSheathHemlineShapes.vb that 004, 013 also compile each (linked).
Imports System.Math
Imports CADEngineCameo.NET

Partial Module modSheathHemlineShapes

    ''' <summary>
    ''' Sets the front and back finished lengths, measured from the waist, through the two ByRef
    ''' arguments, choosing them from the global garment type, style and settings. Type 14 picks by
    ''' style name, types 3 and 5 by the length code, and any other type by belting and style name.
    ''' Every type except 14 also writes the shared FArmDepth.Y and caps each length below it. A
    ''' style name or length code with no matching case leaves the caller's value unchanged.
    ''' </summary>
    Friend Sub GetDressWaistLength(ByRef FrontFinLength As Double, _
                                    ByRef BackFinLength As Double)
        Select Case giGarmentType

            ' Type 14 is not capped, and FArmDepth.Y keeps whatever value it had.
            Case 14
                Select Case udtStyleText.UStyle
                    Case "Two Piece Dress"
                        FrontFinLength = 0
                        BackFinLength = 0
                    Case "Empire Waist Dress"
                        FrontFinLength = udtMeas.Cf / 4
                        BackFinLength = udtMeas.Cf / 4
                    Case "Drop Waist Dress"
                        FrontFinLength = -udtSetting.HipDepth
                        BackFinLength = -udtSetting.HipDepth
                End Select

            Case 3, 5
                Select Case udtStyle.ULength
                    Case 1
                        FrontFinLength = 0
                        BackFinLength = 0
                    Case 2, 3
                        FrontFinLength = udtSetting.RaiseWaist
                        BackFinLength = udtSetting.RaiseWaist
                End Select
                ' Armhole depth is Cf less 44% of Cb less the arm drop: Cf 16, Cb 15 and Armdrop 1
                ' give 8.4. A raise of 9 is then cut to 7.9, while a raise of exactly 8.4 is kept.
                FArmDepth.Y = (udtMeas.Cf - (udtMeas.Cb * 0.44)) - udtSetting.Armdrop
                If FrontFinLength > FArmDepth.Y Then
                    FrontFinLength = FArmDepth.Y - 0.5
                End If
                If BackFinLength > FArmDepth.Y Then
                    BackFinLength = FArmDepth.Y - 0.5
                End If

            Case Else
                ' Each side is handled on its own: a belted side takes the belt width, crop,
                ' cropped and peplum styles stay at the waist, and all other styles rise by
                ' RaiseWaist.
                If udtStyle.BeltedFront Then
                    FrontFinLength = udtSetting.BeltWidth
                Else
                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Peplum"
                            FrontFinLength = 0
                        Case Else
                            FrontFinLength = udtSetting.RaiseWaist
                    End Select
                End If
                If udtStyle.BeltedBack Then
                    BackFinLength = udtSetting.BeltWidth
                Else
                    Select Case udtStyleText.UStyle
                        Case "Crop Top", "Cropped", "Peplum"
                            BackFinLength = 0
                        Case Else
                            BackFinLength = udtSetting.RaiseWaist
                    End Select
                End If
                FArmDepth.Y = (udtMeas.Cf - (udtMeas.Cb * 0.44)) - udtSetting.Armdrop
                If FrontFinLength > FArmDepth.Y Then
                    FrontFinLength = FArmDepth.Y - 0.5
                End If
                If BackFinLength > FArmDepth.Y Then
                    BackFinLength = FArmDepth.Y - 0.5
                End If

        End Select

    End Sub

End Module
