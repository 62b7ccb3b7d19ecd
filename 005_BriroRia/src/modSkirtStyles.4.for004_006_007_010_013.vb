' modSkirtStyles routines of modSkirtStyles.4.vb that 004, 006, 007, 010, 013 also compile each (linked).
Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

    ''' <summary>
    ''' Draws the center-front edge for the given layer and color, choosing the drawing by closure
    ''' code. The ByVal parameters stand in for the module-level CfWaistPt and CfHem inside this
    ''' routine.
    ''' </summary>
    Friend Sub DrawAlternateSkirtCenterFront(ByVal CfWaistPt As Point2d, ByVal CfHem As Point2d, ByVal LayerNum As Long, ByVal LayerColor As Drawing.Color)
        Dim dFExtension As Double
        Dim dBExtension As Double
        Dim ButtonLoc As Double

        ' Button line offset is 0.25 for buttons under 0.75 wide and 0.5 otherwise; e.g.
        ' ButtonWidth 1 puts the line at 1 / 2 + 0.5 = 1.0.
        If udtSetting.ButtonWidth < 0.75 Then
            ButtonLoc = 0.25
        End If
        If udtSetting.ButtonWidth >= 0.75 Then
            ButtonLoc = 0.5
        End If

        Call GetExtensions(dFExtension, dBExtension)

        gActiveCAD.SetLayer(-1, LayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Select Case udtStyle.LClosure
            ' Closures 0, 4 and 5 get the center-front line plus SeamAll stubs at the waist and at
            ' the hem.
            Case 0, 4, 5
                DrawCF(CfWaistPt, CfHem)
                If udtSetting.SeamAll > 0.0# Then
                    dpP1.X = CfWaistPt.X
                    dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                    DrawCF(CfWaistPt, dpP1)

                    dpP1.X = CfHem.X
                    dpP1.Y = CfHem.Y - udtSetting.SeamAll
                    DrawCF(CfHem, dpP1)
                End If
            Case 9
                ' Closure 9 replaces the width from GetExtensions with a fixed 1.5 and outlines
                ' the extension as a rectangle from center front out to X = 1.5.
                dFExtension = 1.5
                DrawCF(CfWaistPt, CfHem)

                dpP1.X = dFExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)

                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

                dpP0.X = dFExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)
            ' Closure 1 uses the width from GetExtensions for the same rectangle and adds a
            ' vertical button line at the offset worked out above.
            Case 1
                DrawCF(CfWaistPt, CfHem)

                dpP1.X = dFExtension
                dpP1.Y = CfWaistPt.Y
                AddLineBP(CfWaistPt, dpP1)
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(CfHem, dpP1)

                dpP0.X = dFExtension
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dFExtension
                dpP1.Y = CfHem.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = udtSetting.ButtonWidth / 2.0# + ButtonLoc
                dpP0.Y = CfHem.Y
                dpP1.X = udtSetting.ButtonWidth / 2.0# + ButtonLoc
                dpP1.Y = CfWaistPt.Y
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(CfWaistPt, CfHem)
        End Select

    End Sub

End Module
