Option Explicit On

Imports DrameTo.modLayerConstants
Imports DrameTo.modCalculations
Imports DrameTo.modFunctionCalls
Imports DrameTo.modLIBGlobals
Imports DrameTo.modDraw
Imports DrameTo.modMarkings
Imports DrameTo.modStructures
Imports DrameTo.modErrorCodes
Module modDrawShoulderlines

    Friend Sub DrawFrontShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        'Purpose: Drawing Frontline
        'Notes:
        'NeckPt    = Neck point
        'ShoulderPt = Shoulder Point

        'In case if user inserted shoulder length value then
        'FPtShoulder reflects the new shoulder point
        If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

        Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
        AddLineBP(NeckPt, ShoulderPt)
        ' DrawBackShoulderLine reads gdFShLth for BDarts 0, 3 and 9, so the front shoulder must be
        ' drawn first or the back uses an old length.
        gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
    End Sub

    Friend Sub DrawBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        '------------------------------------------------------------------
        'Purpose: Draw Back Shoulder Line
        '-----------------------------------------------------------------
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y

        ' A BDarts value with no matching Case draws no back shoulder line.
        Select Case udtStyle.BDarts
            Case 0
                'Locate point is used here in case of shoulder.

                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                AddLineBP(NeckPt, ShoulderPt)

            Case 1
                'Calculating Backline dart legs.
                CalcBackShoulderDarts()

                ' With front neckline 4 or 15 a straight line is drawn even when the back shoulder
                ' dart flag is set.
                If Not (gbBackShoulderDart) Or (udtStyle.FNeckline = 4) Or (udtStyle.FNeckline = 15) Then
                    AddLineBP(NeckPt, ShoulderPt)
                Else
                    'Drawing Backline dart legs.
                    AddLineBP(NeckPt, gdpLeftBackDt)
                    DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)               'Draw dart mark
                    DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)              'Draw dart mark
                    AddLineBP(ShoulderPt, gdpRightBackDt)

                    TrueBackShoulderDart()       'Add back waist dart
                End If

            Case 2
                AddLineBP(NeckPt, ShoulderPt)

            Case 3
                'Calculating back shoulder and waist darts.
                CalcBackArmscyeDarts()
                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                AddLineBP(gdpBNeckPt, ShoulderPt)

                DrawDartLeg(gdpBShoulderDtPt, gdpLeftBackDt)
                DrawDartLeg(gdpBShoulderDtPt, gdpRightBackDt)   'This has Dart Compare in it
                TrueBackShoulderDart()
            ' This is the same as case 3 but without the dart legs or TrueBackShoulderDart.
            Case 9 'True Armhole fits getting Armhole dart
                'Calculating back shoulder and waist darts.
                CalcBackArmscyeDarts()
                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                AddLineBP(gdpBNeckPt, ShoulderPt)
            Case 4
                AddLineBP(NeckPt, ShoulderPt)
        End Select
    End Sub

    Friend Sub SetShoulderLength()
        Try
            ' Any non-zero length, negative included, forces BDarts to 0 and disables the dart
            ' button before UpdateStyle runs.
            If udtSetting.ShoulderLength <> 0 Then
                If UBDartBtns(1) IsNot Nothing Then UBDartBtns(1).Enabled = False
                If UBDartBtns(0) IsNot Nothing Then UBDartBtns(0).Checked = True
                udtStyle.BDarts = 0
            Else
                If UBDartBtns(1) IsNot Nothing Then UBDartBtns(1).Enabled = True
            End If
            ' Between the two limits the armhole type is left unchanged: 0.5 gives type 2, -0.25
            ' gives type 1, and 0.2 keeps the current type.
            If udtSetting.ShoulderLength > 0.375 Then
                udtStyle.ArmholeType = 2
            ElseIf udtSetting.ShoulderLength <= -0.25 Then
                udtStyle.ArmholeType = 1
            End If
            UpdateStyle()
        Catch ex As System.Exception
            Dim ErrLabel As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrLabel, ex)
        End Try
    End Sub
End Module
