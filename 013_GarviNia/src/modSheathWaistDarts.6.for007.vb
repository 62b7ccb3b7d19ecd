' modSheathWaistDarts routines of modSheathWaistDarts.6.vb that 007 also compile (linked).
Imports CADEngineCameo.NET

Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Draws back waist darts from the back dart point down to the back finished waist length, then
    ''' repeats the dart for the extra torso darts, each moved mid1 further along X with its apex
    ''' moved by mid2. The pleat option hands off entirely, and darts under 1/8 draw nothing. On
    ''' return, the ByRef waist points hold the last dart drawn.
    ''' </summary>
    Friend Sub PeplumBackWaistDarts(ByRef WaistRightDart As Point2d,
                                    ByRef WaistLeftDart As Point2d)

        Dim mid1 As Double
        Dim mid2 As Double
        ' Both dart points are filled before either branch uses them.
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        If udtStyle.BWaistPleats = True Then
            Call PeplumBackWaistPleats(BUDartPoint,
                                       WaistRightDart,
                                       WaistLeftDart)
            Exit Sub
        End If
        ' Only BackFinLength is used below; it becomes the Y of the dart bottom and of both waist
        ' points.
        GetDressWaistLength(FrontFinLength, BackFinLength)
        ' The dart width is the X spread of the two waist points; under 0.125 nothing is drawn.
        BWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X)
        If BWDart < 0.125 Then
            Exit Sub
        End If
        BUDartPoint.Y = BUDartPoint.Y - udtSetting.UBDartLength
        BLDartPoint.Y = BackFinLength
        WaistLeftDart.Y = BackFinLength
        WaistRightDart.Y = BackFinLength

        ' Back dart codes 5 to 8 skip the first dart at its original place and draw only the extra
        ' torso darts.
        Select Case udtStyle.BDarts
            Case 5, 6, 7, 8
                GoTo SkipDetermineDartType
            Case Else

        End Select

        Select Case udtStyle.BDartShape
            ' Shape 1 curves each upper leg through a point 1/4 past its waist point.
            Case 1
                dpP2.X = WaistRightDart.X
                dpP2.Y = WaistRightDart.Y + 0.25
                Call DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistRightDart)
                dpP2.X = WaistLeftDart.X
                dpP2.Y = WaistLeftDart.Y + 0.25
                Call DrawCurvedUpperDartLeg(BUDartPoint, dpP2, WaistLeftDart)
            Case Else
                Call DrawDartLeg(BUDartPoint, WaistRightDart)
                Call DrawDartLeg(BUDartPoint, WaistLeftDart)
        End Select
        Call DrawDartCenter(BUDartPoint, BLDartPoint)

SkipDetermineDartType:
        ' mid1 is the gap between darts and mid2 the apex shift for each count. Any other count
        ' leaves both at 0, so the shifts below do nothing and no extra dart is drawn.
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                mid1 = 2
                mid2 = 1
            Case 3
                mid1 = 1.5
                mid2 = 0.75
            Case 4
                mid1 = 1
                mid2 = 0.5
        End Select
        BUDartPoint.Y = BUDartPoint.Y - mid2
        Select Case udtStyle.NumBTorsoDarts

            Case 2, 3, 4
                ' The left leg starts mid1 past the previous right leg, and the apex and lower
                ' point are centred. For example, right leg 4, mid1 1 and BWDart 1 give left 5,
                ' right 6 and centre 5.5.
                WaistLeftDart.X = WaistRightDart.X + mid1
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2
                Call DrawDartLeg(BUDartPoint, WaistLeftDart)
                Call DrawDartLeg(BUDartPoint, WaistRightDart)
                Call DrawDartCenter(BUDartPoint, BLDartPoint)

        End Select

        ' A third dart is drawn only for counts 3 and 4, with its apex shifted by another mid2.
        BUDartPoint.Y = BUDartPoint.Y - mid2
        Select Case udtStyle.NumBTorsoDarts
            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + mid1
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2
                Call DrawDartLeg(BUDartPoint, WaistLeftDart)
                Call DrawDartLeg(BUDartPoint, WaistRightDart)
                Call DrawDartCenter(BUDartPoint, BLDartPoint)

        End Select

        ' A fourth dart is drawn only for count 4.
        BUDartPoint.Y = BUDartPoint.Y - mid2
        Select Case udtStyle.NumBTorsoDarts

            Case 4
                WaistLeftDart.X = WaistRightDart.X + mid1
                WaistRightDart.X = WaistLeftDart.X + BWDart
                BUDartPoint.X = WaistLeftDart.X + BWDart / 2
                BLDartPoint.X = WaistLeftDart.X + BWDart / 2
                Call DrawDartLeg(BUDartPoint, WaistLeftDart)
                Call DrawDartLeg(BUDartPoint, WaistRightDart)
                Call DrawDartCenter(BUDartPoint, BLDartPoint)
        End Select
    End Sub

End Module
