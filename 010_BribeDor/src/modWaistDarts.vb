Imports BribeDor.modMarkings
''' <summary>
''' Draws darts and side seams for the bodice pieces. Y = 0 is the waist line, with dart tips above
''' it at positive Y and below it at negative Y. Front and back positions are both laid out along
''' negative X.
''' </summary>
Module modWaistDarts
    ''' <summary>
    ''' These points and dDartWidth live at module level, so each sub overwrites what the last one
    ''' left. A Select Case with no matching branch keeps the previous width.
    ''' </summary>
    Private dpP0, dpP1 As Point2d
    Private FinLength, dDartWidth As Double
    Private FLDartPoint, BUDartPoint, BLDartPoint As Point2d
    ''' <summary>
    ''' BWDart is the width of the caller's back waist dart, taken from its two waist points by
    ''' PeplumBackWaistDarts and PeplumLiningBackWaistDarts.
    ''' </summary>
    Private BWDart, FHip, BHip, FWaist, BWaist As Double

    Friend Sub DrawFrontWaistDarts()

        Select Case udtStyle.NumFTorsoDarts
            Case 1 'Bodice Front

                ' Each leg sits dDartWidth either side of the centre line, so the dart opens by
                ' twice this value. That is the whole DartWidth for one dart, or DartWidth/2 each
                ' for two. Example: DartWidth 2 gives legs at ±1, or ±0.5 per dart.
                dDartWidth = udtSetting.DartWidth / 2

            Case 2 'Bodice Front

                dDartWidth = udtSetting.DartWidth / 4

        End Select
        'dpPoint 2, far right, top
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = udtSetting.UFDartLength
        'dpPoint 3 far right, bottom
        dpP1.X = -udtSetting.FTorsoDartPosition
        dpP1.Y = -udtSetting.LFDartLength
        ' Each dart is a diamond. The centre line runs from the upper tip down to the lower tip,
        ' and four legs meet the waist line Y = 0 at the dart width on either side.
        DrawDartCenter(dpP0, dpP1)
        '-----------------------------------------------
        'drawn to the left of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = udtSetting.UFDartLength
        'dpPoint 3 far right, bottom
        dpP1.X = -udtSetting.FTorsoDartPosition - dDartWidth
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        'drawn to the right of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -udtSetting.FTorsoDartPosition
        dpP0.Y = udtSetting.UFDartLength
        'dpPoint 3 far right, bottom
        dpP1.X = -udtSetting.FTorsoDartPosition + dDartWidth
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        '-----------------------------------------------
        '-----------------------------------------------
        'drawn to the left of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -udtSetting.FTorsoDartPosition - dDartWidth
        dpP0.Y = 0
        'dpPoint 3 far right, bottom
        dpP1.X = -udtSetting.FTorsoDartPosition
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)
        'drawn to the right of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -udtSetting.FTorsoDartPosition + dDartWidth
        dpP0.Y = 0
        'dpPoint 3 far right, bottom
        dpP1.X = -udtSetting.FTorsoDartPosition
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)
        '----------------------------------------------------------------------------------

        If udtStyle.NumFTorsoDarts = 2 Then

            Dim dDartSpacing As Double
            ' The second dart sits half the first position further out. Example:
            ' FTorsoDartPosition 4 puts the darts at X = -4 and X = -6.
            dDartSpacing = udtSetting.FTorsoDartPosition / 2

            'dpPoint 2, far right, top
            dpP0.X = -(udtSetting.FTorsoDartPosition + dDartSpacing)
            dpP0.Y = udtSetting.UFDartLength
            'dpPoint 3 far right, bottom
            dpP1.X = -(udtSetting.FTorsoDartPosition + dDartSpacing)
            dpP1.Y = -udtSetting.LFDartLength

            DrawDartCenter(dpP0, dpP1)
            '-----------------------------------------------
            'drawn to the left of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(udtSetting.FTorsoDartPosition + dDartSpacing)
            dpP0.Y = udtSetting.UFDartLength
            'dpPoint 3 far right, bottom
            dpP1.X = -(udtSetting.FTorsoDartPosition + dDartSpacing) - dDartWidth
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            'drawn to the right of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(udtSetting.FTorsoDartPosition + dDartSpacing)
            dpP0.Y = udtSetting.UFDartLength
            'dpPoint 3 far right, bottom
            dpP1.X = -(udtSetting.FTorsoDartPosition + dDartSpacing) + dDartWidth
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            '-----------------------------------------------
            '-----------------------------------------------
            'drawn to the left of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(udtSetting.FTorsoDartPosition + dDartSpacing) - dDartWidth
            dpP0.Y = 0
            'dpPoint 3 far right, bottom
            dpP1.X = -(udtSetting.FTorsoDartPosition + dDartSpacing)
            dpP1.Y = -udtSetting.LFDartLength
            DrawDartLeg(dpP0, dpP1)
            'drawn to the right of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(udtSetting.FTorsoDartPosition + dDartSpacing) + dDartWidth
            dpP0.Y = 0
            'dpPoint 3 far right, bottom
            dpP1.X = -(udtSetting.FTorsoDartPosition + dDartSpacing)
            dpP1.Y = -udtSetting.LFDartLength
            DrawDartLeg(dpP0, dpP1)
            '-----------------------------------------------
        End If

    End Sub

    Friend Sub DrawBackWaistDarts()

        Select Case udtStyle.NumBTorsoDarts
            Case 1

                dDartWidth = udtSetting.DartWidth / 2

            Case 2

                dDartWidth = udtSetting.DartWidth / 4

        End Select
        'dpPoint 2, far right, top
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        ' Back positions are measured from X = -gdBodyWidth. Example: gdBodyWidth 20 and
        ' BTorsoDartPosition 4 place the dart at X = -16.
        dpP0.Y = udtSetting.UBDartLength
        'dpPoint 3 far right, bottom
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartCenter(dpP0, dpP1)
        '-----------------------------------------------
        'drawn to the left of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = udtSetting.UBDartLength
        'dpPoint 3 far right, bottom
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - dDartWidth
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        'drawn to the right of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP0.Y = udtSetting.UBDartLength
        'dpPoint 3 far right, bottom
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) + dDartWidth
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)
        '-----------------------------------------------
        '-----------------------------------------------
        'drawn to the left of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) - dDartWidth
        dpP0.Y = 0
        'dpPoint 3 far right, bottom
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)
        'drawn to the right of dart tip
        'dpPoint 2, far right, top
        dpP0.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition) + dDartWidth
        dpP0.Y = 0
        'dpPoint 3 far right, bottom
        dpP1.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)
        '----------------------------------------------------------------------------------

        If udtStyle.NumBTorsoDarts = 2 Then

            Dim dDartSpacing As Double
            ' The second back dart is half the position further from that edge, toward X = 0.
            ' Example: width 20 and position 4 give -16 and -14.
            dDartSpacing = udtSetting.BTorsoDartPosition / 2

            'dpPoint 2, far right, top
            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing))
            dpP0.Y = udtSetting.UBDartLength
            'dpPoint 3 far right, bottom
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing))
            dpP1.Y = -udtSetting.LBDartLength
            DrawDartCenter(dpP0, dpP1)
            '-----------------------------------------------
            'drawn to the left of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing))
            dpP0.Y = udtSetting.UBDartLength
            'dpPoint 3 far right, bottom
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing)) - dDartWidth
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            'drawn to the right of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing))
            dpP0.Y = udtSetting.UBDartLength
            'dpPoint 3 far right, bottom
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing)) + dDartWidth
            dpP1.Y = 0
            DrawDartLeg(dpP0, dpP1)
            '-----------------------------------------------
            '-----------------------------------------------
            'drawn to the left of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing)) - dDartWidth
            dpP0.Y = 0
            'dpPoint 3 far right, bottom
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing))
            dpP1.Y = -udtSetting.LBDartLength
            DrawDartLeg(dpP0, dpP1)
            'drawn to the right of dart tip
            'dpPoint 2, far right, top
            dpP0.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing)) + dDartWidth
            dpP0.Y = 0
            'dpPoint 3 far right, bottom
            dpP1.X = -(gdBodyWidth - (udtSetting.BTorsoDartPosition + dDartSpacing))
            dpP1.Y = -udtSetting.LBDartLength
            DrawDartLeg(dpP0, dpP1)
            '-----------------------------------------------

        End If

    End Sub


#Region "Regular Darts"
    Friend Sub DrawFrontSideDarts(ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d)

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        '-----------------------------------------------
        'dpPoint2 far left, garment waist
        Select Case udtStyle.WaistFit

            Case 1
                dpP1.X = -FWaist

            Case 2
                ' The semi-fitted point lies halfway between waist and hip, and Abs keeps it
                ' outside the waist whichever is larger. Example: FWaist 8 and FHip 10 give X =
                ' -9. Any other WaistFit leaves the local X at 0.
                dpP1.X = -(FWaist + Math.Abs((FHip - FWaist) / 2))

        End Select
        ' FSideHem is ByVal, so raising it changes only this seam, not the caller's point.
        Select Case udtStyle.HemShape
            Case 5
                FSideHem.Y = FSideHem.Y + 3
            Case 2
                FSideHem.Y = FSideHem.Y + 2
            Case Else

        End Select

        dpP1.Y = 0
        AddLineBP(FArmDepth, dpP1)
        ' Garment type 5 gets only the armhole-to-waist line, with no hip or hem curve.
        If giGarmentType = 5 Then

        Else
            dpP0.X = FSideHem.X
            ' When hip depth reaches the finished length, the curve runs to the hem. Otherwise it
            ' curves to hip depth and a straight line carries on to the hem. This reads
            ' udtSetting.FinLength, not the module FinLength.
            If udtSetting.HipDepth >= udtSetting.FinLength Then
                Dim dpCenter As Point2d
                dpCenter.X = FSideHem.X
                ' The arc centre is 0.25 above the end point, on the same X.
                dpCenter.Y = FSideHem.Y + 0.25
                AddArcBP(dpP1, dpCenter, FSideHem)
            Else
                dpP0.Y = -udtSetting.HipDepth
                Dim dpCenter As Point2d
                dpCenter.X = dpP0.X
                dpCenter.Y = dpP0.Y + 0.25
                AddArcBP(dpP1, dpCenter, dpP0)
                AddLineBP(dpP0, FSideHem)
            End If

        End If

    End Sub
    Friend Sub DrawBackSideDarts(ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d)

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Select Case udtStyle.WaistFit

            Case 1
                dpP1.X = -(gdBodyWidth - BWaist)
            Case 2
                dpP1.X = -(gdBodyWidth - (BWaist + Math.Abs((BHip - BWaist) / 2)))
        End Select
        dpP1.Y = 0
        Select Case udtStyle.HemShape

            Case 2
                ' Dress shirts add FrontHemDepth on top of the 2 that every shape-2 back hem gets.
                ' HemShape 5 has no back adjustment here.
                If udtStyleText.UStyle = "Dress Shirt" Then
                    BSideHem.Y = BSideHem.Y + 2 + udtSetting.FrontHemDepth
                Else
                    BSideHem.Y = BSideHem.Y + 2
                End If
        End Select
        AddLineBP(BArmDepth, dpP1)
        If giGarmentType = 5 Then

        Else
            dpP0.X = BSideHem.X
            If udtSetting.HipDepth >= udtSetting.FinLength Then

                Dim dpCenter As Point2d
                dpCenter.X = BSideHem.X
                dpCenter.Y = BSideHem.Y + 0.25
                AddArcBP(dpP1, dpCenter, BSideHem)
            Else
                dpP0.Y = -udtSetting.HipDepth
                Dim dpCenter As Point2d
                dpCenter.X = dpP0.X
                dpCenter.Y = dpP0.Y + 0.25
                AddArcBP(dpP1, dpCenter, dpP0)
                AddLineBP(dpP0, BSideHem)
            End If
        End If

    End Sub
    
#End Region

    Friend Sub DrawPeplumFrontSideDarts(ByVal FChest As Double, ByVal ArmDepth As Point2d)

        GetShirtFinLength(FinLength, 0)

        ' WaistFit 1 takes the full DartWidth and 2 takes half. Other values keep the width from
        ' the last call.
        Select Case udtStyle.WaistFit
            Case 1
                dDartWidth = udtSetting.DartWidth
            Case 2
                dDartWidth = udtSetting.DartWidth / 2
        End Select
        ' The upper leg goes on layer 100 and the lower on 131. Layer and colour are set back to
        ' 100 and colUFront at the end so later front drawing lands there.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = -FChest
        dpP0.Y = ArmDepth.Y
        dpP1.X = -(FChest - dDartWidth)
        dpP1.Y = FinLength
        DrawDartLeg(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        dpP1.Y = -udtSetting.LFDartLength

        dpP0.X = -(FChest - dDartWidth)
        dpP0.Y = FinLength
        dpP1.X = -FChest
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    Friend Sub DrawPeplumBackSideDarts(ByVal BChest As Double, ByVal BArmDepth As Point2d)

        Select Case udtStyle.WaistFit
            Case 1
                dDartWidth = udtSetting.DartWidth
            Case 2
                dDartWidth = udtSetting.DartWidth / 2
        End Select

        ' The upper leg goes on layer 104 and the lower on 132, with 104 and colUBack restored
        ' afterwards. The legs meet at the waist line.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = -(gdBodyWidth - BChest)
        dpP0.Y = BArmDepth.Y
        dpP1.X = -(gdBodyWidth - (BChest - dDartWidth))
        dpP1.Y = 0
        DrawDartLeg(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)

        dpP0.X = -(gdBodyWidth - (BChest - dDartWidth))
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth - BChest)
        dpP1.Y = -udtSetting.LBDartLength
        DrawDartLeg(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

    End Sub

#Region "Peplum Darts"
    Friend Sub PeplumFrontWaistDarts(ByVal FUDartPoint As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        '*****************************************************
        'FUDartPoint,WaistRightDart & WaistLeftDart are passed as parameters
        '*****************************************************

        Dim Temp As Double
        Dim Delta As Double
        FLDartPoint.X = FUDartPoint.X
        FLDartPoint.Y = WaistRightDart.Y

        ' FDarts 1, 2 and 3 skip the first dart, but the split dart below can still be drawn.
        Select Case udtStyle.FDarts
            Case 1, 2, 3
            Case Else
                '-----------------------------------------------
                'drawn to the left of dart tip
                DrawDartLeg(FUDartPoint, WaistRightDart)
                'drawn to the right of dart tip
                DrawDartLeg(FUDartPoint, WaistLeftDart)
                DrawDartCenter(FUDartPoint, FLDartPoint)
        End Select
        Select Case udtStyle.NumFTorsoDarts
            Case 2
                Delta = 2.25
                Temp = 1
            Case Else
        End Select
        ' For two front darts, the copy shifts both waist points and the tip 2.25 left and drops
        ' the tip by 1. The waist points are ByRef, so the caller gets them shifted, e.g. -5
        ' becomes -7.25. FUDartPoint is ByVal.
        If udtStyle.NumFTorsoDarts = 2 Then
            'Need to split dart
            WaistLeftDart.X = WaistLeftDart.X - Delta
            WaistRightDart.X = WaistRightDart.X - Delta
            FUDartPoint.X = FUDartPoint.X - Delta
            FUDartPoint.Y = FUDartPoint.Y - Temp
            FLDartPoint.X = FUDartPoint.X
            '-----------------------------------------------
            'drawn to the left of dart tip
            DrawDartLeg(FUDartPoint, WaistRightDart)
            'drawn to the right of dart tip
            DrawDartLeg(FUDartPoint, WaistLeftDart)
            DrawDartCenter(FUDartPoint, FLDartPoint)

        End If

    End Sub
    Friend Sub PeplumBackWaistDarts(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        '*****************************************************
        'WaistRightDart & WaistLeftDart are passed as parameters
        '*****************************************************

        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength
        BLDartPoint.X = BUDartPoint.X
        BLDartPoint.Y = WaistRightDart.Y
        BWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X)

        ' BDarts 5 and 6 skip the first dart only.
        Select Case udtStyle.BDarts
            Case 5, 6
            Case Else
                '-----------------------------------------------
                'drawn to the left of dart tip
                DrawDartLeg(BUDartPoint, WaistRightDart)
                'drawn to the right of dart tip
                DrawDartLeg(BUDartPoint, WaistLeftDart)
                DrawDartCenter(BUDartPoint, BLDartPoint)
        End Select
        Dim Delta As Double
        Dim Temp As Double
        Select Case udtStyle.NumBTorsoDarts
            Case 2
                Delta = 2
                Temp = 1
            Case Else
        End Select
        ' Temp is 0 unless there are two back darts, so the tip only drops in that case.
        BUDartPoint.Y = BUDartPoint.Y - Temp
        ' With two back darts, the second dart starts 2 right of the first right leg and is BWDart
        ' wide, with its tip centred over it. Example: right leg -12 and BWDart 1.5 give left -10,
        ' right -8.5, tip -9.25. Both ByRef points keep these values for the caller.
        If udtStyle.NumBTorsoDarts = 2 Then
            'Need to split darts
            WaistLeftDart.X = WaistRightDart.X + Delta
            WaistRightDart.X = WaistLeftDart.X + (BWDart)
            BUDartPoint.X = WaistLeftDart.X + ((BWDart) / 2)
            BLDartPoint.X = WaistLeftDart.X + ((BWDart) / 2)
            '-----------------------------------------------
            'drawn to the left of dart tip
            DrawDartLeg(BUDartPoint, WaistLeftDart)
            'drawn to the right of dart tip
            DrawDartLeg(BUDartPoint, WaistRightDart)
            DrawDartCenter(BUDartPoint, BLDartPoint)
        End If

    End Sub
#End Region

#Region "Lining-Darts"
    Friend Sub PeplumLiningBackWaistDarts(ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d)

        Dim Delta, Temp As Double

        GetShirtFinLength(FinLength, 0)
        ' The width comes from the caller's two waist points. Below 1/8 nothing is drawn and both
        ' points are left as passed.
        BWDart = Math.Abs(WaistLeftDart.X - WaistRightDart.X) / 1
        If BWDart >= 1 / 8 Then
            BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
            BUDartPoint.Y = udtSetting.UBDartLength
            BLDartPoint.X = BUDartPoint.X
            BLDartPoint.Y = FinLength

            WaistRightDart.X = BUDartPoint.X - BWDart / 2
            WaistLeftDart.X = BUDartPoint.X + BWDart / 2
            WaistLeftDart.Y = FinLength
            WaistRightDart.Y = FinLength

            Select Case udtStyle.BDarts
                Case 5, 6
                Case Else
                    '-----------------------------------------------
                    'drawn to the left of dart tip
                    DrawDartLeg(BUDartPoint, WaistRightDart)
                    'drawn to the right of dart tip
                    DrawDartLeg(BUDartPoint, WaistLeftDart)
                    DrawDartCenter(BUDartPoint, BLDartPoint)
            End Select
            ' The second lining dart starts 2 plus its own width right of the first right point.
            ' Example: right point -12 and BWDart 1.5 give left -8.5, right -7, tip -7.75, with
            ' the tip 1 lower.
            Delta = 2 + BWDart
            Temp = 1
            BUDartPoint.Y = BUDartPoint.Y - Temp
            WaistLeftDart.X = WaistRightDart.X + Delta
            WaistRightDart.X = WaistLeftDart.X + (BWDart)
            BUDartPoint.X = WaistLeftDart.X + ((BWDart) / 2)
            BLDartPoint.X = WaistLeftDart.X + ((BWDart) / 2)
            '-----------------------------------------------
            'drawn to the left of dart tip
            DrawDartLeg(BUDartPoint, WaistLeftDart)
            'drawn to the right of dart tip
            DrawDartLeg(BUDartPoint, WaistRightDart)
            DrawDartCenter(BUDartPoint, BLDartPoint)
        End If

    End Sub


    Friend Sub DrawLiningFrontSideDarts(ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d)

        Dim linedpP0 As Point2d
        Dim linedpP1 As Point2d

        ' Lining seams go on layer 102 in colUSFront, and the front layer is restored at the end.
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        '-----------------------------------------------
        Select Case udtStyle.WaistFit 'Closed Bodices
            Case 1
                dDartWidth = udtSetting.DartWidth
            Case 2
                dDartWidth = udtSetting.DartWidth / 2
        End Select

        Select Case udtStyle.HemShape

            Case 2
                FSideHem.Y = FSideHem.Y + 2
            Case 5
                FSideHem.Y = FSideHem.Y + 3
            Case Else

        End Select

        ' The lining waist point is taken in from the armhole X by the dart width. Example:
        ' FArmDepth.X -10 and width 1 give -9. There is no garment-type check, so the hip curve is
        ' always drawn.
        linedpP1.X = FArmDepth.X + dDartWidth
        linedpP1.Y = 0

        AddLineBP(FArmDepth, linedpP1)
        linedpP0.X = FSideHem.X
        If udtSetting.HipDepth >= udtSetting.FinLength Then
            Dim dpCenter As Point2d
            dpCenter.X = FSideHem.X
            dpCenter.Y = FSideHem.Y + 0.25
            AddArcBP(linedpP1, dpCenter, FSideHem)
        Else
            linedpP0.Y = -udtSetting.HipDepth
            Dim dpCenter As Point2d
            dpCenter.X = linedpP0.X
            dpCenter.Y = linedpP0.Y + 0.25
            AddArcBP(linedpP1, dpCenter, linedpP0)
            AddLineBP(linedpP0, FSideHem)

        End If
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

    Friend Sub DrawLiningPeplumFrontSideDarts(ByVal FChest As Double, ByVal ArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        GetShirtFinLength(FinLength, 0)

        ' Same width rule as the outer peplum dart: full DartWidth for WaistFit 1, half for 2.
        Select Case udtStyle.WaistFit
            Case 1
                dDartWidth = udtSetting.DartWidth
            Case 2
                dDartWidth = udtSetting.DartWidth / 2
        End Select
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        dpP0.X = -FChest
        dpP0.Y = ArmDepth.Y
        dpP1.X = -(FChest - dDartWidth)
        dpP1.Y = FinLength
        DrawDartLeg(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        dpP1.Y = -udtSetting.LFDartLength

        dpP0.X = -(FChest - dDartWidth)
        dpP0.Y = FinLength
        dpP1.X = -FChest
        dpP1.Y = -udtSetting.LFDartLength
        DrawDartLeg(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

    End Sub

#End Region

End Module
