Option Explicit On

''' <summary>
''' Draws each yoke piece from the body points it is passed. Front pieces use layer 131 with the
''' centre front on X = 0. Back pieces use layer 132 with the centre back on X = -gdBodyWidth. Each
''' sub draws its outline and label, adds seam allowance when SeamAll &gt; 0, then moves the layer
''' apart.
''' </summary>
Module modYokes
    ''' <summary>
    ''' These scratch points are shared by every sub and overwritten in each one, so no value
    ''' carries over between pieces. dpP0 is reused for the label position and then for the
    ''' separation offset.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private dpP2 As modStructures.Point2d
    Private LegLength As Double
    Private P0 As modStructures.Point2d
    Private bReturnVal As Boolean

    ' Draw garment back upper part Yoke with top back neck line, extend to Armscye
    Friend Sub NecklineYokeBack([BNeckPt] As modStructures.Point2d,
                                        [ShoulderPt] As modStructures.Point2d,
                                        [UarmMid] As modStructures.Point2d,
                                        [ArmscyeTop] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        ' Draw back yoke neckline; and shoulder line
        DrawYokeBackNeckline(YokeDepth)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        Select Case udtStyle.YokeStyle
            ' Style 2 curves the seam. The middle arc point is 0.25 in from the centre back at
            ' yoke depth.
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ArmscyeTop)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ArmscyeTop)
        End Select

        ' Label sits 2 in from the centre back.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = YokeDepth

        ' Put in piece name (call plugin "text code") 
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        ' If in a Slash need offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, modLayerConstants.colYBack, True)
        End If

        ' The X of the offset comes only from GetSeparatePiecesBackOffset. The Select below
        ' replaces just Y.
        GetSeparatePiecesBackOffset(dpP0)

        ' For a One-Piece Dress, offset yoke piece by negative y
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)

    End Sub

    ' Draw garment back upper part Yoke with no dart plain neck line, extend to Armscye
    Friend Sub ArmscyeYokeBack([BNeckPt] As modStructures.Point2d,
                                        [ShoulderPt] As modStructures.Point2d,
                                        [UarmMid] As modStructures.Point2d,
                                        [ArmscyeTop] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        Dim dHem As Double = 0
        Dim dBust As Double = 0

        ' If garment has Bust darts, Waist may be 2" above Hip or Waist at Hip
        GetHip(dHem, dBust)

        ' Draw back yoke neckline; and shoulder line
        DrawYokeBackNeckline(YokeDepth)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ArmscyeTop)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ArmscyeTop)
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        ' Label goes 2 below ArmscyeTop.
        dpP0.Y = (ArmscyeTop.Y + 2)

        ' Put in piece name (call plugin "text code") 
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        ' If in a Slash need offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, modLayerConstants.colYBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)

        ' For a One-Piece Dress, offset yoke piece by nagative y
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)

    End Sub


    Friend Sub ChestYokeBack([BNeckPt] As modStructures.Point2d,
                                        [ShoulderPt] As modStructures.Point2d,
                                        [YokeSsPt] As modStructures.Point2d,
                                        [UarmMid] As modStructures.Point2d,
                                        [ArmscyeTop] As modStructures.Point2d,
                                        [BArmDepth] As modStructures.Point2d)

        ' If garment has Bust darts, Waist may be 2" above Hip or Waist at Hip
        Dim dHip As Double

        ' Draw back yoke neckline; and shoulder line
        Dim dBYokeDepth As Double
        ' Same depth rule as the front, using BYokeDepth. It must agree with the seam end set at
        ' 364 and 368.
        Select Case udtStyle.YokeStyle
            Case 2, 3
                dBYokeDepth = YokeSsPt.Y - udtSetting.BYokeDepth
            Case Else
                dBYokeDepth = YokeSsPt.Y
        End Select

        Dim dBust As Double = 0
        GetHip(dHip, dBust)

        DrawYokeBackNeckline(dBYokeDepth)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, ArmscyeTop)

        ' dpP1 is reused here as the middle point of the lower armscye arc, 0.25 off ArmscyeTop.
        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        gdBArmLength = gdBArmTop + gdBArmBot

        ' Mark back Armscye length
        FilledCircleMarking(ArmscyeTop)

        AddLineBP(BArmDepth, YokeSsPt)

        Select Case udtStyle.YokeStyle
            Case 3
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                AddLineBP(dpP0, YokeSsPt)
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = YokeSsPt.Y - udtSetting.BYokeDepth
                AddArcBP(dpP0, dpP1, YokeSsPt)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeSsPt.Y
                AddLineBP(dpP0, YokeSsPt)
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        ' Label sits 2 below YokeSsPt and 2 in from the centre back.
        dpP0.Y = (YokeSsPt.Y + 2)

        ' Put in piece name (call plugin "text code") 
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        ' If in a Slash need offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, modLayerConstants.colYBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)

        ' For a One-Piece Dress, offset yoke piece by nagative y
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)

    End Sub

    ' Draw garment back upper part Yoke with no tucks-pleats neck line, extend to Shoulder
    Friend Sub ShoulderYokeBack([BNeckPt] As modStructures.Point2d,
                                        [ShoulderPt] As modStructures.Point2d,
                                        [YokeDepth] As Double)

        ' If garment has Bust darts, Waist may be 2" above Hip or Waist at Hip
        Dim dHem As Double = 0
        Dim dBust As Double = 0

        ' Draw back yoke neckline; and shoulder line
        GetHip(dHem, dBust)

        DrawYokeBackNeckline(YokeDepth)

        DrawBackShoulderLine(BNeckPt, ShoulderPt)

        Select Case udtStyle.YokeStyle
            Case 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                dpP1.X = -(gdBodyWidth - 0.25)
                dpP1.Y = YokeDepth
                AddArcBP(dpP0, dpP1, ShoulderPt)
            Case Else
                dpP0.X = -gdBodyWidth
                dpP0.Y = YokeDepth
                AddLineBP(dpP0, ShoulderPt)
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = ShoulderPt.Y

        ' Put in piece name (call plugin "text code") 
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 132)

        ' If in a Slash need offset
        If udtSetting.SeamAll > 0 Then
            AddSeams(132, modLayerConstants.colYBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)

        ' For a One-Piece Dress, offset yoke piece by nagative y
        Select Case giGarmentType
            Case 5
                dpP0.Y = 10
            Case Else
                dpP0.Y = 5
        End Select

        SeparatePieces(132, dpP0)

    End Sub


End Module
