Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.Interfaces

Module modBodyShapers
    ''' <summary>
    ''' All drawing points are module-level and shared by every routine here, so each call
    ''' overwrites them. BodyShaperBack rewrites dpTNotch, dpBNotch, P0, Int1 and the dpP points.
    ''' VFrontBraLining reads FSideWaist and FArmDepth as its caller left them.
    ''' </summary>
    Dim FArmDepth, BArmDepth As Point2d
    Dim FSideWaist, BSideWaist As Point2d
    Dim dpTNotch As Point2d
    Dim dpBNotch As Point2d
    Dim FUDartPoint As Point2d
    Dim P0, P1 As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    Dim dpP0, dpP1, dpP2 As Point2d
    'Module-level measurements
    Dim FHip, BHip As Double
    Dim FWaist, BWaist As Double
    Dim FChest, BChest As Double
    Dim Depth As Double
    Dim nNotchPos As Double
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Draws the front, then the back, then the bra lining, then the straps. BodyShaperBack and the
    ''' lining have no handler of their own, so their exceptions also end up in GeneralError here.
    ''' </summary>
    Friend Sub BodyShaperStraightFront()
        'this module created by copying BodiceStraightFront in modBodyBasic and modBodyInset
        'works out the side estimate, see modCalculations
        Try
            'Set front layer, color, tool width and tool material
            gActiveCAD.SetLayer(-1, eCameoLayer.UFRONT)
            gActiveCAD.SetColor(-1, colUFront)
            ' Center Front
            ' Shoulder Dart
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            'Get current pattern measurements to work out points
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            '-- side seam length
            ' Front estimate of side seam length is about 2/3 of the
            ' cf length (without seam allowance)
            Depth = udtMeas.Cf / 3 * 2
            ' Front Side Waist Midpoint
            FSideWaist.x = -FWaist
            FSideWaist.y = 0
            ' Bodice Side Seam Length
            FArmDepth.x = -FChest
            ' Depth is two thirds of Cf. For example, Cf 15 gives Depth 10, so the neckline sits
            ' at y 12.
            FArmDepth.y = Depth
            ' Center Front Line
            dpP0.x = 0
            dpP0.y = 0
            dpP1.x = 0
            ' The centre front runs one seam allowance past the neckline at Depth + 2, so it
            ' reaches the edge of the neckline seam.
            dpP1.y = FArmDepth.y + 2 + udtSetting.SeamAll
            Select Case giGarmentType
                ' Garment type 12 with leg style 5 gets a plain centre front line with no mirror
                ' data. Every other combination marks the centre front as the mirror line.
                Case 12
                    Select Case udtStyle.LeotardLegStyle
                        Case 5
                            Call AddLineBP(dpP0, dpP1)
                        Case Else
                            Call DrawCF(dpP0, dpP1)
                            ' Keep this directly after DrawCF, because the handle returned by Last
                            ' is the one that receives the mirror-line data. Nothing is marked if
                            ' Last returns False.
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal = True Then
                                Call SetMirrorLineXData(glEHandle0)
                            End If
                    End Select
                Case Else
                    Call DrawCF(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then
                        Call SetMirrorLineXData(glEHandle0)
                    End If
            End Select
            'Front neckline
            dpP0.x = 0
            dpP0.y = FArmDepth.y + 2
            dpP1.x = -FChest
            dpP1.y = FArmDepth.y + 2
            Call AddLineBP(dpP0, dpP1)
            gdFNeckLength = LINELENGTH(dpP0, dpP1)
            'Front shoulder
            dpP1.x = -FChest
            dpP1.y = FArmDepth.y + 2
            Call AddLineBP(FArmDepth, dpP1)
            Call CircleMarking(FArmDepth)
            ' dpTNotch is 1 along the side from the waist toward the armhole depth, and the hip
            ' curve starts there. Int1 is 4 back from the armhole depth toward it.
            Call Locate(FSideWaist, FArmDepth, 1, dpTNotch)
            Call AddLineBP(FArmDepth, dpTNotch)
            Call Locate(FArmDepth, dpTNotch, 4, Int1)
            ' The distance from the side waist to this mark is handed to the lining, which locates
            ' it again along the same side line.
            Call CircleMarking(Int1)
            ' Side estimate
            nNotchPos = LINELENGTH(FSideWaist, Int1)
            'Front hip curve
            dpP1.x = -FHip
            ' The two hip points are 0.375 apart. For example, HipDepth 8 puts them at y -7.5 and
            ' -7.875. The bottom notch and the mid point are taken at 1 and 0.75 along the arc
            ' from the side waist.
            dpP1.y = -(udtSetting.HipDepth - 0.5)
            dpP2.x = -FHip
            dpP2.y = -(udtSetting.HipDepth - 0.125)
            ' dummy point 1
            Call LocatePtArc(FSideWaist, dpP1, dpP2, 1, dpBNotch)
            Call LocatePtArc(FSideWaist, dpP1, dpP2, 0.75, dpP0)
            Call AddArcBP(dpTNotch, dpP0, dpBNotch)
            ' Reset to the centre front waist, which is where the leg cut ends.
            dpP0.x = 0
            dpP0.y = 0
            'bottom leg cut
            FrontPanelLegCut(dpBNotch, dpP0, eCameoLayer.UFRONT, colUFront)
            dpP0.x = -4 : dpP0.y = 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, eCameoLayer.UFRONT)
            'this is if the user wants a seamline
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(eCameoLayer.UFRONT, colUFront, True)
            End If
            ' The back sets its own layer, so the lining sets YFRONT again before drawing.
            Call BodyShaperBack()
            'bra Lining start here
            Call StraightFrontBraLining(nNotchPos)
            ' The lining offset grows with chest width. For example, FChest 9 gives an x offset of
            ' 12.
            dpP0.x = FChest + 3 : dpP0.y = 0
            Call SeparatePieces(eCameoLayer.YFRONT, dpP0)

            Select Case udtStyle.StrapStyle
                Case 1
                    ' Both strap styles get Depth + 5, so Cf 15 gives 15. Any other StrapStyle
                    ' adds no straps.
                    Call Straps(Depth + 5, 25)
                Case 2
                    Call ShapedStraps(Depth + 5)
            End Select
        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The back is laid out from the centre back at x = -gdBodyWidth toward the side, so each back
    ''' measurement becomes -(gdBodyWidth - value). It has no Try, so errors reach the handler of
    ''' whichever front routine called it.
    ''' </summary>
    Friend Sub BodyShaperBack()
        'has a side waist at back using gdBodyWidth: BSideWaist.x = -(gdBodyWidth-BWaist)

        'Set Back layer, color, tool width and tool material
        gActiveCAD.SetLayer(-1, eCameoLayer.UBACK)
        gActiveCAD.SetColor(-1, colUBack)

        'Get current pattern measurements to work out pts.
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)

        '-- side seam length
        ' Estimate of side seam length is about 2/3 of the
        ' cf length (without seam allowance)
        Depth = udtMeas.Cf / 3 * 2
        ' Back Side Waist Points
        BArmDepth.x = -(gdBodyWidth - BChest)
        BArmDepth.y = Depth
        ' For example, gdBodyWidth 20 and BWaist 8 put the side waist at x -12.
        BSideWaist.x = -(gdBodyWidth - BWaist)
        BSideWaist.y = 0

        ' P0 starts the armhole curve and ends the back shoulder curve. The shoulder sits 2 below
        ' it.
        Call Locate(BArmDepth, BSideWaist, 0.5, P0)

        ' Bodice Side Seam Length
        Call Locate(BSideWaist, BArmDepth, 1, dpTNotch)
        ' Back Notch
        ' Bottom
        dpP1.x = -(gdBodyWidth - BHip)
        dpP1.y = -(udtSetting.HipDepth - 0.5)
        dpP2.x = -(gdBodyWidth - BHip)
        dpP2.y = -(udtSetting.HipDepth - 0.125)
        Call LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)
        'Back armhole curve
        dpP1.x = -(gdBodyWidth - (BChest - 0.25))
        dpP1.y = P0.y - 1
        Call AddArcBP(P0, dpP1, dpTNotch)
        ' The armhole notch marks are placed at 2 and 4 along the curve from P0.
        Call LocatePtArc(P0, dpP1, dpTNotch, 2, Int1)
        Call CircleMarking(Int1)

        Call LocatePtArc(P0, dpP1, dpTNotch, 4, Int1)
        Call CircleMarking(Int1)

        'Back hip curve
        dpP1.x = -(gdBodyWidth - BHip)
        dpP1.y = -(udtSetting.HipDepth - 0.5)
        dpP2.x = -(gdBodyWidth - BHip)
        dpP2.y = -(udtSetting.HipDepth - 0.125)
        Call LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        Call AddArcBP(dpTNotch, dpP1, dpBNotch)

        'Back shoulder curve
        dpP0.x = -gdBodyWidth
        dpP0.y = P0.y - 2
        dpP1.x = -(gdBodyWidth - 0.25)
        dpP1.y = P0.y - 2
        Call AddArcBP(dpP0, dpP1, P0)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, P0)

        'shoulder line
        dpP0.x = -gdBodyWidth
        dpP0.y = P0.y - 2
        ' This line runs down to the centre back waist, moved in by gdCbIndent. The leg cut ends
        ' at the same point.
        dpP1.x = -(gdBodyWidth - gdCbIndent)
        dpP1.y = 0
        Call AddLineBP(dpP0, dpP1)
        '    end shoulder line

        ' Draw DOGS waist line
        dpP0.x = -(gdBodyWidth - BWaist / 2)
        dpP0.y = -3
        dpP1.x = -(gdBodyWidth - BWaist / 2)
        dpP1.y = 3
        Call DrawDOGS(dpP0, dpP1)

        dpP0.x = -(gdBodyWidth - gdCbIndent)
        dpP0.y = 0

        'bottom leg cut
        BackPanelLegCut(dpBNotch, dpP0, eCameoLayer.UBACK, colUBack)

        dpP0.x = -(gdBodyWidth - 2)
        dpP0.y = 4
        gsPieceName = "Back"

        Call DrawText(dpP0, eCameoLayer.UBACK)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(eCameoLayer.UBACK, colUBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(eCameoLayer.UBACK, dpP0)
    End Sub

    ''' <summary>
    ''' This routine sets FSideWaist and FArmDepth itself. nNotchPos must be the side-waist-to-notch
    ''' distance measured on the front.
    ''' </summary>
    Friend Sub StraightFrontBraLining(nNotchPos As Double)

        'setting the layer
        gActiveCAD.SetLayer(-1, eCameoLayer.YFRONT)
        gActiveCAD.SetColor(-1, colYFront)

        'get the front bodice
        ' Shoulder Dart
        Call GetFrontDartPoint(FUDartPoint, dpP0)
        'Get current pattern measurements to work out points
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)

        '-- side seam length
        ' Front estimate of side seam length is about 2/3 of the
        ' cf length (without seam allowance)
        Depth = udtMeas.Cf / 3 * 2

        ' Front Side Waist Midpoint
        FSideWaist.x = -FWaist
        FSideWaist.y = 0
        ' Front Armhole Depth for lining
        FArmDepth.x = -FChest
        FArmDepth.y = Depth
        ' Center Front Line
        dpP0.x = 0
        ' The lower edge is at FUDartPoint.y + 1 - BustRadius, so dart point y 8 and BustRadius 3
        ' give 6. The centre front starts one seam allowance below that and ends one above the top
        ' line.
        dpP0.y = FUDartPoint.y + 3 - (udtMeas.BustRadius + 2) - udtSetting.SeamAll
        dpP1.x = 0
        dpP1.y = Depth + 2 + udtSetting.SeamAll

        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetMirrorLineXData(glEHandle0)
        End If

        'height the lining come up from the cf
        dpP0.x = 0
        dpP0.y = Depth + 2
        dpP1.x = -FChest
        dpP1.y = Depth + 2
        Call AddLineBP(dpP0, dpP1)
        Call Locate(FSideWaist, FArmDepth, nNotchPos, P0)
        'front shoulder line and up to the lining armscye
        dpP0.x = -FChest
        dpP0.y = Depth + 2
        ' The side edge ends 1.5 beyond the notch point, further from the centre front.
        dpP1.x = P0.x - 1.5
        dpP1.y = P0.y
        Call AddLineBP(dpP0, dpP1)
        dpP0.x = -FChest
        dpP0.y = Depth + 2
        dpP1.x = P0.x - 1.5
        dpP1.y = P0.y
        Call Locate(dpP0, dpP1, 2, P1)
        Call CircleMarking(P1)
        dpP0.x = -FChest
        dpP0.y = Depth + 2
        dpP1.x = P0.x - 1.5
        dpP1.y = P0.y
        Call Locate(dpP1, dpP0, 1, P1)
        Call CircleMarking(P1)

        'neckline measurement
        dpP0.x = 0
        dpP0.y = FUDartPoint.y + 3 - (udtMeas.BustRadius + 2)
        dpP1.x = -0.25
        dpP1.y = dpP0.y
        dpP2.x = P0.x - 1.5
        dpP2.y = P0.y
        Call AddArcBP(dpP0, dpP1, dpP2)
        gdFWaistLength = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.x = -4 : dpP0.y = FUDartPoint.y + 1
        gsPieceName = "Bra Lining"
        Call DrawText(dpP0, eCameoLayer.YFRONT)

        'add seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(eCameoLayer.YFRONT, colYFront, True)
        End If

    End Sub

    ''' <summary>
    ''' This V-front version replaces the straight neckline with a V arc at the centre front, and
    ''' the centre front line stops where that arc starts.
    ''' </summary>
    Friend Sub BodyShaperVFront()
        Dim nSideEstimate As Double

        Try
            'Set front layer, color, tool width and tool material
            gActiveCAD.SetLayer(-1, eCameoLayer.UFRONT)
            gActiveCAD.SetColor(-1, colUFront)
            ' Center Front
            ' Shoulder Dart
            Call GetFrontDartPoint(FUDartPoint, dpP0)

            'Get current pattern measurements to work out points
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            '-- side seam length
            ' Front estimate of side seam length is about 2/3 of the
            ' cf length (without seam allowance)
            Depth = udtMeas.Cf / 3 * 2
            ' Front Side Waist Midpoint
            FSideWaist.x = -FWaist
            FSideWaist.y = 0
            ' Front Armhole depth
            FArmDepth.x = -FChest
            FArmDepth.y = Depth

            'from FArmDepth to FUDartPoint
            'center front
            dpP0.x = 0
            dpP0.y = Depth - 1
            dpP1.x = -0.125
            dpP1.y = Depth - 0.75
            dpP2.x = FUDartPoint.x - 1
            dpP2.y = Depth + 2
            Call AddArcBP(dpP0, dpP1, dpP2)
            ' LegLength here holds the V arc length. The front neck length below is that arc plus
            ' the top line.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            dpP0.x = -FChest
            dpP0.y = Depth + 2
            dpP1.x = FUDartPoint.x - 1
            dpP1.y = Depth + 2

            Call AddLineBP(dpP0, dpP1)
            gdFNeckLength = LINELENGTH(dpP0, dpP1) + LegLength
            dpP0.x = 0 : dpP0.y = 0
            ' The centre front stops one seam allowance above the start of the V at Depth - 1.
            dpP1.x = 0 : dpP1.y = Depth - 1 + udtSetting.SeamAll

            Call DrawCF(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetMirrorLineXData(glEHandle0)
            End If

            dpP1.x = -FChest
            dpP1.y = FArmDepth.y + 2
            Call AddLineBP(FArmDepth, dpP1)
            Call CircleMarking(FArmDepth)
            Call Locate(FSideWaist, FArmDepth, 1, dpTNotch)
            Call AddLineBP(FArmDepth, dpTNotch)
            Call Locate(FArmDepth, dpTNotch, 4, Int1)
            Call CircleMarking(Int1)
            ' Front Notch
            'Now there is no side!!

            nSideEstimate = LINELENGTH(FSideWaist, Int1)

            'Front side waist
            dpP0.x = -FWaist : dpP0.y = 0

            'Front hip curve
            dpP1.x = -FHip
            dpP1.y = -(udtSetting.HipDepth - 0.5)
            dpP2.x = -FHip
            dpP2.y = -(udtSetting.HipDepth - 0.125)
            ' dummy point 1
            Call LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            Call LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            Call AddArcBP(dpTNotch, dpP0, dpBNotch)
            dpP0.x = 0 : dpP0.y = 0
            'bottom leg cut
            FrontPanelLegCut(dpBNotch, dpP0, eCameoLayer.UFRONT, colUFront)
            dpP0.x = -4 : dpP0.y = 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, eCameoLayer.UFRONT)
            'this is if the user wants a seamline
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(eCameoLayer.UFRONT, colUFront, True)
            End If
            Call BodyShaperBack()
            'bra lining
            Call VFrontBraLining(nSideEstimate)
            dpP0.x = FChest + 3 : dpP0.y = 0
            Call SeparatePieces(eCameoLayer.YFRONT, dpP0)
            Select Case udtStyle.StrapStyle
                Case 1
                    Call Straps(Depth + 5, 25)
                Case 2
                    Call ShapedStraps(Depth + 5)
            End Select
        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike the straight lining, this routine does not set FSideWaist or FArmDepth. It must run
    ''' after BodyShaperVFront has set them.
    ''' </summary>
    Friend Sub VFrontBraLining(nNotchPos As Double)

        'setting the layer
        gActiveCAD.SetLayer(-1, eCameoLayer.YFRONT)
        gActiveCAD.SetColor(-1, colYFront)

        'get the front bodice
        ' Shoulder Dart
        Call GetFrontDartPoint(FUDartPoint, dpP0)

        'Get current pattern measurements to work out points
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)

        '-- side seam length
        ' Front estimate of side seam length is about 2/3 of the
        ' cf length (without seam allowance)
        Depth = udtMeas.Cf / 3 * 2

        'Now get the lining from FArmDepth to FUDartPoint
        'center front
        dpP0.x = 0
        dpP0.y = Depth - 1
        dpP1.x = -0.125
        dpP1.y = Depth - 0.75
        dpP2.x = FUDartPoint.x - 1
        dpP2.y = Depth + 2
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = -FChest
        dpP0.y = Depth + 2
        dpP1.x = FUDartPoint.x - 1
        dpP1.y = Depth + 2
        Call AddLineBP(dpP0, dpP1)
        dpP0.x = 0
        dpP0.y = FUDartPoint.y + 3 - (udtMeas.BustRadius + 2) - udtSetting.SeamAll
        dpP1.x = 0
        dpP1.y = Depth - 1 + udtSetting.SeamAll

        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetMirrorLineXData(glEHandle0)
        End If

        Call Locate(FSideWaist, FArmDepth, nNotchPos, P0)

        'shoulder line minus the cf dart
        dpP0.x = -FChest
        dpP0.y = Depth + 2
        dpP1.x = P0.x - 1.5
        dpP1.y = P0.y
        Call AddLineBP(dpP0, dpP1)

        'shoulder line minus the shoulder dart
        dpP0.x = -FChest
        dpP0.y = Depth + 2
        dpP1.x = P0.x - 1.5
        dpP1.y = P0.y
        ' Circle marks go at 2 from the shoulder end and at 1 from the side end of the same line.
        Call Locate(dpP0, dpP1, 2, P1)
        Call CircleMarking(P1)
        'end of shoulder line minus the dart

        dpP0.x = -FChest
        dpP0.y = Depth + 2
        dpP1.x = P0.x - 1.5
        dpP1.y = P0.y
        Call Locate(dpP1, dpP0, 1, P1)
        Call CircleMarking(P1)

        ' to include the bust radii&seam allowance
        dpP0.x = 0
        dpP0.y = FUDartPoint.y + 3 - (udtMeas.BustRadius + 2)
        dpP1.x = -0.25
        dpP1.y = dpP0.y
        dpP2.x = P0.x - 1.5
        dpP2.y = P0.y
        Call AddArcBP(dpP0, dpP1, dpP2)
        dpP0.x = -4 : dpP0.y = FUDartPoint.y - 1

        gsPieceName = "Bra Lining"
        Call DrawText(dpP0, eCameoLayer.YFRONT)

        'add seams
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(eCameoLayer.YFRONT, colYFront, True)
        End If

    End Sub

End Module
