Module modDrawBodiceDarts

    ''' <summary>
    ''' These are scratch values shared by every procedure in this module. Each call overwrites
    ''' them, so nothing should rely on them keeping a value between calls.
    ''' </summary>
    Dim LegLength As Double
    Dim dpP1 As modStructures.Point2d                  ' Temporary DataPoint Holder
    Dim dpP2 As modStructures.Point2d                  ' Temporary DataPoint Holder
    Dim dpMidDart As modStructures.Point2d
    Dim P0 As modStructures.Point2d                    ' Temporary DataPoints used in drawing the dart legs
    Dim P1 As modStructures.Point2d


    '_______________________________________________________________________________________________
    '
    '       Draw Front Upper Darts                                               DrawFrontUpperDarts
    '_______________________________________________________________________________________________
    ''' <summary>
    ''' Draws all front darts based on its dart type.
    ''' </summary>
    Friend Sub DrawFrontUpperDarts(NeckPt As modStructures.Point2d,
                                   DartPoint As modStructures.Point2d,
                                   SideTop As modStructures.Point2d,
                                   SideBottom As modStructures.Point2d,
                                   ShoulderLeft As modStructures.Point2d,
                                   ShoulderRight As modStructures.Point2d,
                                   ArmscyeTop As modStructures.Point2d,
                                   ArmscyeBottom As modStructures.Point2d,
                                   SideDartCenter As modStructures.Point2d,
                                   DartPt As modStructures.Point2d,
                                   FArmDepth As modStructures.Point2d,
                                   FSideWaist As modStructures.Point2d)

        ' Case 3 and FDarts values with no Case draw nothing. Within a case, a shape with no
        ' matching branch also draws nothing; for example, Case 4 with FDartShape 2.
        Select Case udtStyle.FDarts

            Case 2

                If udtStyle.FDartShape = 1 Then

                    LocateMid(DartPt, SideTop, dpMidDart)                            ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    ' Half the leg length, turned by gdRAngle at the leg midpoint, gives a point
                    ' off the leg. Locate then keeps only 0.25 of that direction, so the curved
                    ' leg bulges 0.25 from the straight leg's midpoint.
                    LinePt(dpMidDart, DartPt, LegLength, gdRAngle, dpP2)             ' get the point for first arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for first arc
                    AddArcBP(DartPt, dpP2, SideTop)                                  ' Draws the Front Side Dart

                    LocateMid(DartPt, SideBottom, dpMidDart)                         ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    ' Uses the opposite sign to the first leg, so the two legs bow in opposite
                    ' directions.
                    LinePt(dpMidDart, DartPt, LegLength, -gdRAngle, dpP2)            ' get the point for second arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for second arc
                    AddArcBP(DartPt, dpP2, SideBottom)                               ' Draws the Underarm Dart
                Else
                    AddLineBP(DartPt, SideTop)                                       ' Draws the Front Side Dart
                    AddLineBP(DartPt, SideBottom)                                    ' Draws the Underarm Dart
                End If

            Case 4

                If udtStyle.FDartShape = 1 Then

                    ' Since only one dart is used
                    ' Program will do the honors of making the darts equal

                    TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, DartPoint, DartPt)

                    LocateMid(DartPt, ShoulderRight, dpMidDart)                      ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    LinePt(dpMidDart, DartPt, LegLength, gdRAngle, dpP2)             ' get the point for first arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for first arc
                    DrawCurvedUpperDartLeg(DartPt, dpP2, ShoulderRight)              ' Draws the Front Side Dart

                    LocateMid(DartPt, ShoulderLeft, dpMidDart)                       ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    LinePt(dpMidDart, DartPt, LegLength, -gdRAngle, dpP2)            ' get the point for second arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for second arc
                    DrawCurvedUpperDartLeg(DartPt, dpP2, ShoulderLeft)               ' Draws the back dart

                ElseIf udtStyle.FDartShape = 0 Then
                    ' Since only one dart is used
                    ' Program will do the honors of making the darts equal
                    TrueDartEnd(ShoulderRight, ShoulderLeft, NeckPt, DartPoint, DartPt)

                    DrawDartLeg(DartPt, ShoulderRight)                               ' Draws the Front Side Dart
                    DrawDartLeg(DartPt, ShoulderLeft)                                ' Draws the back dart
                End If

            Case 3

            Case 1, 16, 19, 20

                If udtStyle.FDartShape = 2 Then

                    LocateMid(SideTop, SideBottom, dpMidDart)                 'locate the mid point first
                    ' Only X moves, so the seamless curve passes 0.25 to one side of the straight
                    ' midpoint.
                    dpMidDart.X = dpMidDart.X - 0.25                             'open dart by 1/4"
                    AddArcBP(SideTop, dpMidDart, SideBottom)                  'draw no-seam line

                    ' P0 and P1 sit 1.0 along from the dart ends toward FArmDepth and FSideWaist,
                    ' marking where the ease circles go.
                    Locate(SideTop, FArmDepth, 1.0, P0)                          'These points are for the easing
                    Locate(SideBottom, FSideWaist, 1.0, P1)                      'of the upper and underarm darts at waist
                    EaseCircleMarking(P0)									     'upper dart
                    EaseCircleMarking(P1)                                        'underarm dart

                ElseIf udtStyle.FDartShape = 1 Then

                    ' Since only one dart is used
                    ' Program will do the honors of making the darts equal
                    TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)

                    LocateMid(DartPt, SideTop, dpMidDart)                            ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    LinePt(dpMidDart, DartPt, LegLength, gdRAngle, dpP2)             ' get the point for first arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for first arc
                    DrawCurvedUpperDartLeg(DartPt, dpP2, SideTop)                    ' Draws the Front Side Dart

                    LocateMid(DartPt, SideBottom, dpMidDart)                         ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    LinePt(dpMidDart, DartPt, LegLength, -gdRAngle, dpP2)            ' get the point for second arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for second arc
                    DrawCurvedUpperDartLeg(DartPt, dpP2, SideBottom)                 ' Draws the back dart

                Else

                    TrueSideDartEnd(SideDartCenter, DartPt, SideTop, SideBottom)
                    DrawDartLeg(DartPt, SideTop)
                    DrawDartLeg(DartPt, SideBottom)

                End If

            Case 5

                If udtStyle.FDartShape = 1 Then

                    ' Since only one dart is used
                    ' Program will do the honors of making the darts equal

                    TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, DartPoint, DartPt)

                    ' Draw Front Diagonal Leg
                    LocateMid(DartPt, ArmscyeTop, dpMidDart)                            ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    LinePt(dpMidDart, DartPt, LegLength, gdRAngle, dpP2)             ' get the point for first arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for first arc
                    DrawCurvedUpperDartLeg(DartPt, dpP2, ArmscyeTop)                    ' Draws the Front Side Dart

                    ' Draw Back Diagonal Leg
                    LocateMid(DartPt, ArmscyeBottom, dpMidDart)                         ' Locate the mid point first
                    LegLength = LINELENGTH(DartPt, dpMidDart)                        ' Get length from dartpoint to midpt
                    LinePt(dpMidDart, DartPt, LegLength, -gdRAngle, dpP2)            ' get the point for second arc
                    Locate(dpMidDart, dpP2, 0.25, dpP2)                                ' Get the mid point for second arc
                    DrawCurvedUpperDartLeg(DartPt, dpP2, ArmscyeBottom)                 ' Draws the back dart

                Else
                    ' Since only one dart is used
                    ' Program will do the honors of making the darts equal

                    TrueDartEnd(ArmscyeTop, ArmscyeBottom, FArmDepth, DartPoint, DartPt)

                    ' Draw Front Diagonal Leg
                    DrawDartLeg(ArmscyeTop, DartPt)

                    ' Draw Back Diagonal Leg
                    DrawDartLeg(ArmscyeBottom, DartPt)
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Draws a horizontal dart whose center meets X = 0. For FDarts 20 it also draws an armhole
    ''' dart. Side 1 mirrors the horizontal dart across X = 0.
    ''' </summary>
    Friend Sub DrawSariFrontDarts(FUDartPoint As modStructures.Point2d,
                                  ArmscyeTop As modStructures.Point2d,
                                  LArmMid As modStructures.Point2d,
                                  FArmDepth As modStructures.Point2d,
                                  dDartWidth As Double)

        Dim DartPt As modStructures.Point2d

        Select Case giFBodySide

            Case 1
                ' Example: FUDartPoint.X 2.0 with UFDartLength 3.0 gives -5.0 on side 1 and 5.0
                ' otherwise.
                DartPt.X = -(FUDartPoint.X + udtSetting.UFDartLength)

            Case Else
                DartPt.X = FUDartPoint.X + udtSetting.UFDartLength

        End Select

        DartPt.Y = FUDartPoint.Y

        ' dpP1 is reused for three end points, so each draw must happen before it is reassigned.
        dpP1.X = 0.0
        dpP1.Y = FUDartPoint.Y

        ' The center runs to X = 0 at the dart's height, and the legs end dDartWidth above and
        ' below it. The opening at X = 0 is therefore 2 × dDartWidth; for example, width 0.5 gives
        ' 1.0.
        DrawDartCenter(DartPt, dpP1)
        dpP1.X = 0.0
        dpP1.Y = FUDartPoint.Y + dDartWidth
        DrawDartLeg(DartPt, dpP1)
        dpP1.X = 0.0
        dpP1.Y = FUDartPoint.Y - dDartWidth
        DrawDartLeg(DartPt, dpP1)

        Select Case udtStyleText.UStyle
            ' This is an exact text match; any other style text takes the full-cowl branch.
            Case "Sari Blouse One Shoulder"                         '* One Shoulder Sari Front Blouse

                ' The one-shoulder style adds the armhole dart only on side 0. Side 1 gets just
                ' the horizontal dart.
                If giFBodySide = 0 Then
                    Select Case udtStyle.FDarts
                        Case 20
                            LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
                            LocateMidArc(ArmscyeTop, LArmMid, FArmDepth, dpMidDart)
                            ' P0 and P1 sit dDartWidth either side of the arc midpoint, measured
                            ' along the arc. Example: arc length 8.0 with width 0.5 puts them at
                            ' 4.5 and 3.5.
                            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, (LegLength / 2.0) + dDartWidth, P0)
                            LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, (LegLength / 2.0) - dDartWidth, P1)
                            ' Overwrites the DartPt used for the horizontal dart. The armhole
                            ' dart's apex lies UFDartLength from FUDartPoint toward the arc
                            ' midpoint.
                            Locate(FUDartPoint, dpMidDart, udtSetting.UFDartLength, DartPt)

                            DrawDartCenter(DartPt, dpMidDart)
                            DrawDartLeg(DartPt, P0)
                            DrawDartLeg(DartPt, P1)
                    End Select
                End If

            Case Else                                               '* Regular Full Cowl

                Select Case udtStyle.FDarts
                    Case 20
                        LegLength = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
                        LocateMidArc(ArmscyeTop, LArmMid, FArmDepth, dpMidDart)
                        LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, (LegLength / 2.0) + dDartWidth, P0)
                        LocatePtArc(ArmscyeTop, LArmMid, FArmDepth, (LegLength / 2.0) - dDartWidth, P1)
                        Locate(FUDartPoint, dpMidDart, udtSetting.UFDartLength, DartPt)

                        DrawDartCenter(DartPt, dpMidDart)
                        DrawDartLeg(DartPt, P0)
                        DrawDartLeg(DartPt, P1)
                End Select

        End Select
    End Sub
    '-----------------------------------------------------------------------------
    '       MODULE NAME:    modDrawBodiceDarts
    '       PROCEDURE:      CalcUpperFrontDarts
    '       DESCRIPTION:    Sets the values used to calculate the
    '                       Front Upper Dart.
    '-----------------------------------------------------------------------------
    Friend Sub CalcUpperFrontDarts(NeckPt As modStructures.Point2d,
                                         ByRef ShoulderPt As modStructures.Point2d,
                                         DartPoint As modStructures.Point2d,
                                         ByRef UarmMid As modStructures.Point2d,
                                         ByRef LArmMid As modStructures.Point2d,
                                         ByRef ArmDepth As modStructures.Point2d,
                                         ByRef SideDartAngle As Double,
                                         ByRef ShoulderRight As modStructures.Point2d,
                                         ByRef ShoulderLeft As modStructures.Point2d,
                                         ByRef ArmscyeTop As modStructures.Point2d,
                                         ByRef ArmscyeBottom As modStructures.Point2d)

        ' FDarts values with no Case here leave every ByRef point unchanged.
        Select Case udtStyle.FDarts

            Case 5
                ' Dart Position = Side Bodice Armhole Top 
                If Not (giComponentFlag = 3) And Not (giComponentFlag = 2) Then
                    ' Replace Traced Armscye Top with New Armscye Top
                    LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                    ' Each LinePt here keeps a point's distance from DartPoint and turns it by
                    ' SideDartAngle, so the pattern rotates about DartPoint. ArmscyeTop stays as
                    ' traced and its turned copy becomes ArmscyeBottom; the pair form the opened
                    ' armhole dart.
                    LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
                    ' Replace Traced left Arm Mid with New left Arm Mid
                    LegLength = LINELENGTH(DartPoint, LArmMid)
                    LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
                    ' Replace Traced Armscye Bottom with New Armscye Bottom
                    LegLength = LINELENGTH(DartPoint, ArmDepth)
                    LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)
                End If

            Case 4

                ' Replace Traced armhole at ShoulderPoint with only one Dart
                LegLength = LINELENGTH(NeckPt, ShoulderPt)
                LegLength = LegLength / 2.0 + udtSetting.ShoulderDartPos
                ' ShoulderRight is placed on the traced shoulder line, before ShoulderPt is
                ' rotated below. Moving this after the rotation would put the dart leg on the new
                ' shoulder instead. Example: NeckPt to ShoulderPt 5.0 with ShoulderDartPos 0.5
                ' puts it 3.0 from NeckPt.
                Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)

                ' Replace Traced Armpoint with New Armpoint
                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
                ' Replace Traced Shoulder with New Shoulder
                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
                ' Since one dart is used, Program makes the darts equal
                LegLength = LINELENGTH(DartPoint, ShoulderRight)
                ' ShoulderLeft is ShoulderRight turned about DartPoint by SideDartAngle at the
                ' same distance, so both shoulder dart legs are equally long.
                LinePt(DartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)
                ' Replace Traced Armscye with New Armscye
                LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
                ' Replace Traced left Arm Mid with New left Arm Mid
                LegLength = LINELENGTH(DartPoint, LArmMid)
                LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
                ' Replace Traced Armscye Bottom with New Imaginary Armscye Bottom
                LegLength = LINELENGTH(DartPoint, ArmDepth)
                LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)
                ' Since 1 dart is used, Program makes the darts equal
                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

            Case 6, 7, 12
                ' Replace Traced armhole at ShoulderPoint with New ShoulderPoint
                LegLength = LINELENGTH(DartPoint, ShoulderPt)
                LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
                ' Set ShoulderPt for length of Shoulder              
                If (udtSetting.ShoulderLength > 0.0) Then
                    ' Reads gdpFShldPt before the block below overwrites it, so the 0.25 offset is
                    ' taken from the earlier shoulder point. Only a positive ShoulderLength
                    ' applies this.
                    ShoulderPt.Y = gdpFShldPt.Y + 0.25
                End If
                If Not udtSetting.ShoulderLength = 0.0 Then
                    ' A negative distance puts the point ShoulderLength beyond ShoulderPt, on the
                    ' side away from NeckPt. The result is also copied into the global gdpFShldPt.
                    Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
                    gdpFShldPt.X = ShoulderPt.X
                    gdpFShldPt.Y = ShoulderPt.Y
                End If

                ' Replace Traced Underarm with New Underarm
                LegLength = LINELENGTH(DartPoint, UarmMid)
                LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
                ' Replace Traced Armscye Top with New Underarm
                LegLength = LINELENGTH(DartPoint, ArmscyeTop)
                LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
                ' Replace Traced left Arm Mid with New left Arm Mid
                LegLength = LINELENGTH(DartPoint, LArmMid)
                LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
                ' Replace Traced Armscye Bottom with New Imaginary Armscye Bottom
                LegLength = LINELENGTH(DartPoint, ArmDepth)
                LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)
                If Not udtSetting.ShoulderLength = 0.0 Then
                    ' Shifts these three points along X by ShoulderLength. ArmDepth is not
                    ' shifted.
                    UarmMid.X = UarmMid.X - udtSetting.ShoulderLength
                    ArmscyeBottom.X = ArmscyeBottom.X - udtSetting.ShoulderLength
                    LArmMid.X = LArmMid.X - udtSetting.ShoulderLength

                End If
                ' Since only one dart is used, Program makes the darts equal
                ArmscyeTop.X = ArmscyeBottom.X
                ArmscyeTop.Y = ArmscyeBottom.Y

        End Select

    End Sub
    '-----------------------------------------------------------------------------
    '       MODULE NAME:    modDrawBodiceDarts
    '       PROCEDURE:      CalcCowlUpperFrontDarts
    '       DESCRIPTION:    Sets the values used to calculate the
    '                       Front Upper Dart.
    '-----------------------------------------------------------------------------
    Friend Sub CalcCowlUpperFrontDarts(ByRef NeckPt As modStructures.Point2d,
                                         ByRef ShoulderPt As modStructures.Point2d,
                                         ByRef DartPoint As modStructures.Point2d,
                                         ByRef UarmMid As modStructures.Point2d,
                                         ByRef LArmMid As modStructures.Point2d,
                                         ByRef ArmDepth As modStructures.Point2d,
                                         ByRef SideDartAngle As Double,
                                         ByRef ArmscyeTop As modStructures.Point2d,
                                         ByRef ArmscyeBottom As modStructures.Point2d)

        ' Replace Traced Armscye Top with New Armscye Top
        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
        ' ArmscyeBottom takes the rotated ArmscyeTop, so the cowl front has no open armscye dart.
        LinePt(DartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeTop)
        ArmscyeBottom.X = ArmscyeTop.X
        ArmscyeBottom.Y = ArmscyeTop.Y

        ' Replace Traced left Arm Mid with New left Arm Mid
        LegLength = LINELENGTH(DartPoint, LArmMid)
        LinePt(DartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
        ' Replace Traced Armscye Bottom with New Imaginary Armscye Bottom
        LegLength = LINELENGTH(DartPoint, ArmDepth)
        LinePt(DartPoint, ArmDepth, LegLength, SideDartAngle, ArmDepth)
        ' Replace Traced Underarm with New Underarm
        LegLength = LINELENGTH(DartPoint, UarmMid)
        LinePt(DartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)

        ' Set ShoulderPt for length of Shoulder
        LegLength = LINELENGTH(DartPoint, ShoulderPt)
        LinePt(DartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)

        LegLength = LINELENGTH(DartPoint, NeckPt)
        LinePt(DartPoint, NeckPt, LegLength, SideDartAngle, NeckPt)


    End Sub
    ''' <summary>
    ''' Moves cowl dart points based on neck dart rotation.
    ''' </summary>
    Friend Sub CalcCowlBackDarts(ByRef NeckPt As modStructures.Point2d,
                                         ByRef ShoulderPt As modStructures.Point2d,
                                         ByRef DartPoint As modStructures.Point2d,
                                         ByRef UarmMid As modStructures.Point2d,
                                         ByRef LArmMid As modStructures.Point2d,
                                         ByRef ArmDepth As modStructures.Point2d,
                                         ByRef ArmscyeTop As modStructures.Point2d,
                                         dAngle As Double)

        ' Each point turns about DartPoint by -dAngle, the opposite direction to a positive angle,
        ' keeping its distance from DartPoint. DartPoint itself is not moved.
        LegLength = LINELENGTH(DartPoint, NeckPt)
        LinePt(DartPoint, NeckPt, LegLength, -dAngle, NeckPt)

        ' Set ShoulderPt for length of Shoulder
        LegLength = LINELENGTH(DartPoint, ShoulderPt)
        LinePt(DartPoint, ShoulderPt, LegLength, -dAngle, ShoulderPt)

        LegLength = LINELENGTH(DartPoint, UarmMid)
        LinePt(DartPoint, UarmMid, LegLength, -dAngle, UarmMid)

        LegLength = LINELENGTH(DartPoint, ArmscyeTop)
        LinePt(DartPoint, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)

        ' Replace Traced left Arm Mid with New left Arm Mid
        LegLength = LINELENGTH(DartPoint, LArmMid)
        LinePt(DartPoint, LArmMid, LegLength, -dAngle, LArmMid)

        LegLength = LINELENGTH(DartPoint, ArmDepth)
        LinePt(DartPoint, ArmDepth, LegLength, -dAngle, ArmDepth)

    End Sub
End Module
