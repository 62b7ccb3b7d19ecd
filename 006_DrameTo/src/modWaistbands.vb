' Draws the folded waistband piece on layer 32. PantWaistband gets the lap lengths past each end
' from WaistbandExtensions. It draws a band twice front-plus-back waist length long and twice
' WaistbandWidth tall, with a fold marking at WaistbandWidth. It then adds notches, center back,
' seams and a label, and moves the piece clear of the main pattern.
Option Strict On

Imports CADEngineCAMEO.NET
Module modWaistbands
    Dim dpP0, dpP1 As modStructures.Point2d
    Private FExtension As Double
    Private BExtension As Double

    Friend Sub PantWaistband()

        gActiveCAD.SetLayer(-1, 32)
        gActiveCAD.SetColor(-1, colWaistband)

        ' Both are zeroed first because WaistbandExtensions leaves them untouched for other
        ' garment types and for closures it does not list.
        FExtension = 0
        BExtension = 0
        WaistbandExtensions(FExtension, BExtension)

        dpP0.X = FExtension
        dpP0.Y = 0
        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP0.Y = udtSetting.WaistbandWidth
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth
        DrawMarkings(dpP0, dpP1)

        ' For example, with gdFWaistLength 7 and gdBWaistLength 8 the band runs from 0 to -30.
        ' Short notches fall at -8 and -22, and a full-height one at the middle, -15.
        dpP0.X = -gdBWaistLength
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
        dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)

        dpP0.X = -(gdFWaistLength + gdBWaistLength)
        dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        DrawNotch(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -0.125
        dpP0.Y = udtSetting.WaistbandWidth + 0.25
        DrawCBText(dpP0)

        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
        dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        DrawCB(dpP0, dpP1)

        dpP0.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP0.Y = 0
        dpP1.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2)
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            AddSeams(32, colWaistband, False)
        End If

        dpP0.X = -4
        dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband"
        DrawText(dpP0, 32)

        ' Any other style leaves dpP0 at the label position, (-4, WaistbandWidth).
        Select Case udtStyleText.UStyle
            Case "Slacks"
                dpP0.X = 0
                dpP0.Y = gdSideseam + 7

            Case "Skirt"
                ' above the skirt, whose waist stands at SkirtFinLength
                dpP0.X = 0
                dpP0.Y = udtSetting.SkirtFinLength + 5
        End Select

        SeparatePieces(32, dpP0)

    End Sub

    ''' <summary>
    ''' Garment type 1 laps 2 at the back. For type 6, front or side zippers and flies lap at the
    ''' front and a back zipper laps at the back.
    ''' </summary>
    Friend Sub WaistbandExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

        Select Case giGarmentType
            Case Is = 1
                FExtension = 0
                BExtension = 2
            Case Is = 6
                Select Case udtStyleText.LClosure

                    Case Is = "No Closure"
                        FExtension = 0
                        BExtension = 0
                    Case Is = "Front Zipper", "Side Zipper"
                        FExtension = 2
                        BExtension = 0
                    Case Is = "Back Zipper"
                        FExtension = 0
                        BExtension = 2
                    Case Is = "Zipper Fly", "Button Fly"
                        FExtension = 1.5
                        BExtension = 0
                End Select
        End Select

    End Sub

End Module
