''' <summary>
''' Draws the hem end of skirt and dress pieces and stores hemline lengths in gdFHemline and
''' gdBHemline for later drafting. Each drawing call goes to the layer chosen by the last GetLayer
''' call, so moving a GetLayer call moves the lines after it to another layer.
''' </summary>
Module modDrawHemShapes
    ''' <summary>
    ''' Shared scratch points. Every routine in this module overwrites them, including the box-pleat
    ''' helpers, so a value set before a call to another routine here cannot be used after it. Set
    ''' them right before each use.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    Dim LegLength As Double
    Dim LDartPoint As Point2d
    ''' <summary>
    ''' Set from SeamAll by the sheath princess routines and used as the depth of their hem
    ''' allowance.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Side seam length of the last front fishtail drafted.
    ''' </summary>
    Dim FSideseamLength As Double
    ''' <summary>
    ''' Fin depths for the fishtail and shirt-tail shapes. They are module-level, so the last
    ''' routine that set them wins. GetFishTailFinLength and each Sheath routine overwrite them, and
    ''' the princess fishtail cases read them without setting them.
    ''' </summary>
    Dim FrontFinLength, BackFinLength As Double
    ''' <summary>
    ''' Intersection and construction points for the sheath princess shirt-tail shapes. Like dpP0 to
    ''' dpP2, they are overwritten on every call.
    ''' </summary>
    Dim Int1 As Point2d
    Dim P0, P1, P2, P3, P4, P5 As Point2d
    ''' <summary>
    ''' The same two fields go to every GetLayer call in this module; -1 is only their starting
    ''' value.
    ''' </summary>
    Dim iLayerNum As Integer = -1
    Dim colLayerColor As Color

    ''' <summary>
    ''' Draws the front hem for udtStyle.HemShape. CfHem and FSideHem are ByVal, so moves made to
    ''' them stay inside this call. The fishtail case is the exception: GetFrontFishTailHem replaces
    ''' both local copies.
    ''' </summary>
    Friend Sub SkirtFrontHemShapes(ByVal CfHem As Point2d, ByVal FSideHem As Point2d)


        Dim CX, CY, P3 As Point2d
        Dim A As Point2d
        Dim B As Point2d
        Dim FWaistHemLen As Double
        Dim RAngle As Double
        Dim FArcLen As Double
        Dim FHemAdj As Double
        Dim ZipperExt As Double
        Dim BandExt As Double

        ' Only closures 11 and 13 refresh gdFHemlineExt. For any other closure it keeps the value
        ' from an earlier draft, and every gdFHemline below adds it.
        Select Case udtStyle.UClosure
            Case 11, 13
                GetExtensions(ZipperExt, BandExt)
                gdFHemlineExt = ZipperExt
            Case Else
                ZipperExt = -udtSetting.DartPtHorz
        End Select

        'sets the hem shape if style is a Weskit
        If udtStyleText.UStyle = "Weskit" Then udtStyle.HemShape = 4

        'draws hem shapes, used for straight, petal, wide leg and bell hem
        Select Case udtStyle.HemShape
            ' The Weskit override writes HemShape back into udtStyle, so later routines also see
            ' shape 4 for that style.
            Case 1, 4, 6, 7 'straight, petal, wide leg, lantern and bell
                ' Wide leg starts the hem at X = -3 instead of at CfHem.
                If udtStyle.HemShape = 6 Then
                    dpP0.X = -3 'wide leg
                    dpP0.Y = CfHem.Y
                Else
                    dpP0.X = CfHem.X
                    dpP0.Y = CfHem.Y
                End If
                ' Wrap garments are drawn per component below; every other garment type jumps to
                ' NotWrap.
                Select Case giGarmentType
                    Case 3, 16, 19, 20 'dressing gown, wrap jacket, full length coat and full length jacket
                    Case Else
                        GoTo NotWrap
                End Select

                ' Component flags other than 1, 2, 3 and 5 draw no hem here and leave gdFHemline
                ' unchanged before the jump to the allowances.
                Select Case giComponentFlag
                    Case 1, 2, 3 'front body, side body and sleeves
                        'draws hemline for ClosureAdjustments slash trains
                        'or wraps, no need to draw straight hemlines here
                        'since it is drawn there
                        If udtStyle.HemlineTreatment > 0 Then 'if skirt is trainstyle
                            AddLineBP(FSideHem, CfHem) 'straight only
                        Else
                            ' gdFHemline is set only in the shorter-length branch. In the train
                            ' and full-length branches it keeps its earlier value.
                            If udtStyle.ULength = 4 Then 'full length
                                AddLineBP(FSideHem, CfHem)
                            Else 'midi, knee, tealength and maxi
                                DrawHemline(FSideHem, CfHem)
                                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
                            End If
                        End If
                        ' Recorded for flags 1 to 3 whichever branch drew the hem: the straight
                        ' distance between the two hem points.
                        gdFStWaistLen = LINELENGTH(CfHem, FSideHem)
                    Case 5 'facing
                        If udtStyleText.HemlineTreatment = "None" Then
                            'draw wrap hemline first for straight hem style
                            If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                                ' Middle point for the arc: CfHem moved 0.25 in X at the same
                                ' height.
                                dpP0.X = CfHem.X - 0.25
                                dpP0.Y = CfHem.Y
                                AddArcBP(CfHem, dpP0, FSideHem)
                            Else 'add tummy circular arc here
                                If udtStyleText.SkirtWrapShape = "Straight" Then
                                    DrawHemline(FSideHem, CfHem) 'used for straight only
                                Else
                                    ' Petal draws nothing at this point.
                                    If udtStyleText.SkirtWrapShape = "Petal" Then
                                    Else
                                        AddLineBP(FSideHem, CfHem)
                                    End If
                                End If
                            End If
                        Else
                            AddLineBP(FSideHem, CfHem)
                        End If
                        ' The facing length is always the straight chord plus the extension, even
                        ' when the arc above was drawn.
                        gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

                    Case Else


                End Select
                ' Skips NotWrap; wrap garments go straight to the hem allowances.
                GoTo DrawHemAllowances

                'draws hem shape from cf to center fronts for dress hem
NotWrap:
                ' With a centre front extension or tummy adjustment the hem is an arc, so its
                ' length is measured along the arc, not as a chord.
                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                    ' The middle point is X = +0.25 for body side 1 and -0.25 otherwise. These are
                    ' absolute positions, not offsets from CfHem.
                    If giFBodySide = 1 Then
                        dpP1.X = 0.25
                        dpP1.Y = CfHem.Y
                    Else
                        dpP1.X = -0.25
                        dpP1.Y = CfHem.Y
                    End If
                    AddArcBP(dpP0, dpP1, FSideHem)
                    gdFHemline = LENGTHOFARC(FSideHem, dpP1, dpP0) + gdFHemlineExt
                Else
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyle.HemShape = 6 Then 'wide leg
                            AddLineBP(dpP0, FSideHem)
                        Else
                            Select Case udtStyle.UClosure
                                Case 11
                                    'need to include zipper extension here
                                    dpP0.X = ZipperExt
                                    dpP0.Y = 0
                                    ' CfHem is ByVal, so this move stays inside the call, but
                                    ' gdFHemline at the end of NotWrap then measures from the
                                    ' moved, lowered point. Example: ZipperExt 0.5 and a hem depth
                                    ' of 1 move (0, -24) to (-0.5, -25).
                                    CfHem.X = -ZipperExt
                                    CfHem.Y = CfHem.Y - udtSetting.FrontHemDepth
                                    AddLineBP(dpP0, CfHem)
                                    dpP0.X = -ZipperExt
                                    dpP0.Y = CfHem.Y - udtSetting.FrontHemDepth
                                    AddLineBP(CfHem, FSideHem)
                                Case Else
                                    Select Case udtStyleText.SkirtWrapShape
                                        Case "Curved", "Diagonal", "Rounded", "Scalloped"
                                            AddLineBP(dpP0, FSideHem) 'has arc
                                        Case "Petal"
                                        Case Else
                                            'for straight, opaque hem shapes
                                            DrawHemline(dpP0, FSideHem)
                                    End Select
                            End Select
                        End If
                    Else
                        AddLineBP(dpP0, FSideHem)
                    End If
                    ' Straight chord from the side to CfHem. This is the moved point for closure
                    ' 11, and the wide-leg start at X = -3 is not used.
                    gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
                End If

DrawHemAllowances:
                ' Hem allowances are drawn only when all of these hold: closure is not 11, the
                ' garment is not a jumpsuit, SeamAll is above 0 and there is no hemline treatment.
                If udtStyle.UClosure <> 11 Then
                    If giGarmentType <> 1 Then 'not jumpsuit
                        If udtSetting.SeamAll > 0 Then
                            If udtStyleText.HemlineTreatment = "None" Then
                                ' With a centre front extension or tummy adjustment no allowance
                                ' is drawn here.
                                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                                Else
                                    Select Case giGarmentType
                                        Case 3, 16, 19, 20 'dressing gown, wrap jacket, full length coat and full length jacket
                                        Case Else
                                            ' Non-wrap garments take the OpeningClosure test
                                            ' instead of the length test below.
                                            GoTo OpeningClosure
                                    End Select
                                    Select Case udtStyle.ULength
                                        Case 4 'full length
                                            If giComponentFlag = 5 Then
                                                If udtStyleText.SkirtWrapShape = "Straight" Then
                                                    DrawStraightFrontHemline(FSideHem)
                                                End If
                                            End If
                                        Case Else
                                            If udtStyleText.SkirtWrapShape = "Straight" Then
                                                DrawStraightFrontHemline(FSideHem)
                                            End If
                                    End Select
                                End If
                                ' Skips the OpeningClosure test, which applies only to non-wrap
                                ' garments.
                                GoTo 9999
OpeningClosure:
                                ' This tests the text form of HemShape; the Select above switched
                                ' on the numeric form.
                                If udtStyleText.HemShape <> "Rounded" Then 'not full length
                                    If udtStyleText.SkirtWrapShape = "Straight" Then
                                        DrawStraightFrontHemline(FSideHem)
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
9999:
            Case 3, 10 'rounded and kimono
                AddLineBP(FSideHem, CfHem)
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            ' The side hem point is dropped by FrontHemDepth, and the drop is drawn as its own
            ' segment. Example: a side hem at Y -24 with a depth of 1.5 moves to -25.5.
            Case 5 'side placket
                'draws the additional hem depth for side plackets
                dpP0.X = FSideHem.X
                dpP0.Y = FSideHem.Y
                FSideHem.Y = FSideHem.Y - udtSetting.FrontHemDepth
                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                ' Drawn from the lowered side point, so the stored length includes the extra drop.
                AddLineBP(FSideHem, CfHem)
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
            ' A is the side hem lowered by half of FrontHemDepth. The arc runs from there to
            ' CfHem. No hemline length is stored for this shape.
            Case 9 'princess
                A.X = FSideHem.X
                A.Y = FSideHem.Y - (udtSetting.FrontHemDepth / 2)
                ' giFBodySide is expected to be 0 or 1; dpP0.X is set only for those two values.
                Select Case giFBodySide
                    Case 0
                        dpP0.X = CfHem.X - 0.25
                    Case 1
                        dpP0.X = CfHem.X + 0.25
                End Select
                dpP0.Y = CfHem.Y
                AddArcBP(A, dpP0, CfHem)
                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(FSideHem, A)
                    Case Else
                        AddLineBP(FSideHem, A)
                End Select

            'shapes used for fishtail
            Case 8
                ' Both body sides draw the main hem arc below, but only side 0 recomputes the
                ' fishtail hem points.
                GetLayer(iLayerNum, colLayerColor, 1)
                If giFBodySide = 0 Then
                    ' GetFrontFishTailHem takes its arguments ByRef, so it replaces this call's
                    ' local copies of CfHem and FSideHem.
                    GetFrontFishTailHem(CfHem, FSideHem)
                End If

                'draws shape cf hem to curved hems or fishtails
                dpP0.X = 0
                ' Arc middle point: 0.25 below the centre hem on the centre line.
                dpP0.Y = CfHem.Y - 0.25
                AddArcBP(FSideHem, dpP0, CfHem)
                If giFBodySide = 0 Then
                    ' The flag is 5 only while the facing piece is drawn. It is then set back to
                    ' 1, not to the value it had on entry.
                    giComponentFlag = 5
                    GetLayer(iLayerNum, colLayerColor, 5)

                    'for facing only
                    dpP0.X = FSideHem.X + 0.25
                    dpP0.Y = FSideHem.Y + 0.1

                    ' Same three points as the main arc, so the facing arc matches the hem arc on
                    ' the facing layer.
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y - 0.25

                    AddArcBP(FSideHem, dpP0, CfHem)

                    'locates 4 points along the arc extending it downwards
                    'to create the haunch curve
                    FArcLen = LENGTHOFARC(FSideHem, dpP0, CfHem)
                    ' A and B lie one third of the arc length from each end. Example: an arc of 12
                    ' puts each of them 4 in from its end.
                    LocatePtArc(CfHem, dpP0, FSideHem, FArcLen / 3, A)
                    LocatePtArc(FSideHem, dpP0, CfHem, FArcLen / 3, B)
                    ' Refreshes the module-level fin depths. The back fishtail and the princess
                    ' fishtails read these too.
                    GetFishTailFinLength(FrontFinLength, BackFinLength)
                    ' CX, CY and P3 start on the fin-depth line, straight below A, B and the side
                    ' hem, before they are turned.
                    CX.X = A.X
                    CX.Y = FrontFinLength
                    CY.X = B.X
                    CY.Y = FrontFinLength
                    P3.X = FSideHem.X
                    P3.Y = FrontFinLength
                    ' Each point is re-placed from its pivot at its current distance with a
                    ' 15-degree angle. The order matters: CY moves twice and P3 three times, and
                    ' each move starts from the position the previous one left.
                    RAngle = DEG2RAD(15)
                    FWaistHemLen = LINELENGTH(A, CX)
                    LinePt(A, CX, FWaistHemLen, -RAngle, CX)
                    FWaistHemLen = LINELENGTH(A, CY)
                    LinePt(A, CY, FWaistHemLen, -RAngle, CY)
                    FWaistHemLen = LINELENGTH(A, P3)
                    LinePt(A, P3, FWaistHemLen, -RAngle, P3)
                    FWaistHemLen = LINELENGTH(B, CY)
                    ' Second turn for CY, this time about B, starting from where the turn about A
                    ' put it.
                    LinePt(B, CY, FWaistHemLen, -RAngle, CY)
                    FWaistHemLen = LINELENGTH(B, P3)
                    LinePt(B, P3, FWaistHemLen, -RAngle, P3)
                    FWaistHemLen = LINELENGTH(FSideHem, P3)
                    ' Third and last turn for P3, about the side hem point. The side seam is drawn
                    ' to this final position.
                    LinePt(FSideHem, P3, FWaistHemLen, -RAngle, P3)

                    dpP0.X = CfHem.X
                    dpP0.Y = FrontFinLength
                    ' The centre front runs straight down from the hem to the fin depth.
                    AddLineBP(CfHem, dpP0)
                    AddLineBP(FSideHem, P3)
                    FilledCircleMarking(FSideHem) 'mark the fishtail seam/wrap position
                    ' Kept at module level because both back fishtail cases cut their side seam to
                    ' this length.
                    FSideseamLength = LINELENGTH(FSideHem, P3)

                    'draw fishtail darts to side seams
                    AddArcBP(dpP0, CX, P3)

                    'draws side seams
                    If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront, True)

                    ' The label sits 3 to the right of the side hem and 3 above the turned CX.
                    dpP0.X = FSideHem.X + 3
                    dpP0.Y = CX.Y + 3

                    gsPieceName = "Fishtail Front"
                    'writes the text
                    DrawText(dpP0, 110)

                    'copies the front to the papernest
                    dpP0.X = 0
                    dpP0.Y = -8
                    ' 110 here, in AddSeams and in DrawText must name the same piece.
                    SeparatePieces(110, dpP0)

                    ' Restores flag 1 and its layer for whatever the caller draws next.
                    giComponentFlag = 1
                    GetLayer(iLayerNum, colLayerColor, 1)
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Draws the back hem for udtStyle.HemShape. The back is drafted with the centre back at X =
    ''' -gdBodyWidth. gdBHemlineExt is never refreshed here, so it must already hold the right
    ''' value.
    ''' </summary>
    Friend Sub SkirtBackHemShapes(ByVal CbHem As Point2d, ByVal BSideHem As Point2d)

        Dim CX, CY, P3 As Point2d
        Dim A As Point2d
        Dim B As Point2d
        Dim BWaistHemLen As Double
        Dim RAngle As Double
        Dim BArcLen As Double

        'draws the back hem shape
        Select Case udtStyle.HemShape
            Case 1, 3, 4, 6 'straight, kimono, petal and wide leg
                ' Centre back hem point, used only by the extension arc in NotWrap.
                dpP0.X = -gdBodyWidth
                dpP0.Y = CbHem.Y
                Select Case giGarmentType
                    Case 3, 16, 19, 20 'dressing gown, wrap jacket, full length coat and full length jacket
                    Case Else
                        GoTo NotWrap
                End Select
                ' Flags other than 1, 2, 3 and 5 draw nothing here, but gdBHemline is still
                ' recorded below.
                Select Case giComponentFlag
                    Case 1, 2, 3 'front body, side body and sleeves
                        If udtStyle.HemlineTreatment > 0 Then 'if skirt is trainstyle
                            AddLineBP(CbHem, BSideHem)
                        Else
                            Select Case udtStyle.ULength
                                Case 4 'full length
                                    AddLineBP(CbHem, BSideHem)
                                Case Else
                                    DrawHemline(BSideHem, CbHem)
                            End Select
                        End If
                        gdBStWaistLen = LINELENGTH(CbHem, BSideHem)
                    Case 5 'facing
                        If udtStyleText.HemlineTreatment = "None" Then
                            ' Unlike the front facing, only the centre back extension switches
                            ' this to an arc; there is no tummy test.
                            If udtSetting.CbExtension <> 0 Then
                                dpP0.X = CbHem.X + 0.25
                                dpP0.Y = CbHem.Y
                                AddArcBP(CbHem, dpP0, BSideHem)
                            Else 'only do this if tummy adjustment or center front extension is nil
                                Select Case udtStyleText.LStyle
                                    Case "Wrap"
                                        Select Case udtStyleText.SkirtWrapShape
                                            Case "Straight" 'for the 4 opaque ones
                                                DrawHemline(CbHem, BSideHem)
                                            Case Else
                                                'non  opaque hems like petals and rounded
                                                AddLineBP(CbHem, BSideHem)
                                        End Select
                                    Case Else
                                        DrawHemline(CbHem, BSideHem)
                                End Select
                            End If
                        Else
                            AddLineBP(CbHem, BSideHem)
                        End If
                End Select
                ' Skips NotWrap; wrap garments go straight to the length and allowance step.
                GoTo FurtherDevelopment

                'shape of back hem if not wraps and those with slashes
NotWrap:
                ' The back middle point is offset from CbHem.X, and side 1 goes to -0.25, the
                ' opposite sign from the front.
                If udtSetting.CbExtension <> 0 Then
                    If giBBodySide = 1 Then
                        dpP1.X = CbHem.X - 0.25
                        dpP1.Y = CbHem.Y
                    Else
                        dpP1.X = CbHem.X + 0.25
                        dpP1.Y = CbHem.Y
                    End If
                    AddArcBP(dpP0, dpP1, BSideHem)
                Else 'draws actual hem length and not the frill length
                    If udtStyleText.HemlineTreatment = "None" Then
                        If udtStyle.HemShape = 3 Then 'kimono
                            AddLineBP(CbHem, BSideHem)
                        Else
                            DrawHemline(CbHem, BSideHem)
                        End If
                    Else
                        AddLineBP(CbHem, BSideHem)
                    End If
                End If
FurtherDevelopment:
                ' Every path above ends here. The stored length is the straight chord from CbHem
                ' to BSideHem, also when an arc was drawn.
                gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

                ' Back allowances need a garment that is not a jumpsuit, SeamAll above 0, no
                ' hemline treatment and no centre back extension. The back has no closure test.
                If giGarmentType <> 1 Then 'not jumpsuit
                    If udtSetting.SeamAll > 0 Then
                        If udtStyleText.HemlineTreatment = "None" Then
                            If udtSetting.CbExtension = 0 Then
                                Select Case giGarmentType
                                    ' Full-length dressing gowns draw the allowance only on a
                                    ' straight facing; other lengths always draw it.
                                    Case 3 'dressing gown
                                        Select Case udtStyle.ULength
                                            Case 4
                                                If giComponentFlag = 5 Then
                                                    If udtStyleText.SkirtWrapShape = "Straight" Then
                                                        DrawStraightBackHemline(BSideHem)
                                                    End If
                                                End If
                                            Case Else
                                                DrawStraightBackHemline(BSideHem)
                                        End Select
                                    Case Else
                                        DrawStraightBackHemline(BSideHem)
                                End Select
                            End If
                        End If
                    End If
                End If
            ' Sloper hems store no hemline length.
            Case 2 'sloper
                AddLineBP(CbHem, BSideHem)

            ' The back drop also uses FrontHemDepth, so the front and back side seams end at the
            ' same depth.
            Case 5 'side placket
                'draws the additional hem depth for side plackets
                dpP0.X = BSideHem.X
                dpP0.Y = BSideHem.Y
                BSideHem.Y = BSideHem.Y - udtSetting.FrontHemDepth
                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select
                AddLineBP(BSideHem, CbHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            Case 7, 10 'bell and angel
                AddLineBP(BSideHem, CbHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            ' A is the side hem lowered by half of FrontHemDepth. No length is stored for this
            ' shape.
            Case 9 'princess
                A.X = BSideHem.X
                A.Y = BSideHem.Y - (udtSetting.FrontHemDepth / 2)
                Select Case udtStyleText.UStyle
                    Case "Side Placket"
                        DrawMarkings(BSideHem, A)
                    Case Else
                        AddLineBP(BSideHem, A)
                End Select
                ' Side 0 offsets the middle point by +0.25; every other value, not just 1, uses
                ' -0.25.
                Select Case giBBodySide
                    Case 0
                        dpP0.X = CbHem.X + 0.25
                        dpP0.Y = CbHem.Y
                    Case Else
                        dpP0.X = CbHem.X - 0.25
                        dpP0.Y = CbHem.Y
                End Select
                AddArcBP(A, dpP0, CbHem)
            ' Unlike the front, the back fishtail hem points are recomputed for both body sides.
            Case 8  'Fishtail
                GetLayer(iLayerNum, colLayerColor, 2)
                'draws shape cf hem to curved hems or fishtails
                GetBackFishTailHem(CbHem, BSideHem)
                ' Arc middle point: 0.25 in from the side hem and 0.25 below it, on the side that
                ' matches the body side.
                If giBBodySide = 0 Then
                    dpP1.X = BSideHem.X - 0.25
                    dpP1.Y = BSideHem.Y - 0.25
                    AddArcBP(BSideHem, dpP1, CbHem)
                Else
                    dpP1.X = BSideHem.X + 0.25
                    dpP1.Y = BSideHem.Y - 0.25
                    AddArcBP(BSideHem, dpP1, CbHem)
                End If

                ' Only side 0 draws the separate fishtail back piece.
                If giBBodySide = 0 Then
                    giComponentFlag = 5 'facing
                    GetLayer(iLayerNum, colLayerColor, 6)
                    dpP0.X = BSideHem.X - 0.25
                    dpP0.Y = BSideHem.Y - 0.25

                    AddArcBP(BSideHem, dpP0, CbHem)
                    'locates 4 points along the arc extending it downwards
                    'to create the haunch curve
                    BArcLen = LENGTHOFARC(BSideHem, dpP0, CbHem)
                    LocatePtArc(CbHem, dpP0, BSideHem, BArcLen / 3, A)
                    LocatePtArc(BSideHem, dpP0, CbHem, BArcLen / 3, B)
                    ' Refreshes both fin depths; only BackFinLength is used below.
                    GetFishTailFinLength(FrontFinLength, BackFinLength)
                    CX.X = A.X
                    CX.Y = BackFinLength
                    CY.X = B.X
                    CY.Y = BackFinLength
                    P3.X = BSideHem.X
                    P3.Y = BackFinLength
                    ' The back turns by +15 degrees where the front uses -15, mirroring the
                    ' fishtail.
                    RAngle = DEG2RAD(15)
                    BWaistHemLen = LINELENGTH(A, CX)
                    LinePt(A, CX, BWaistHemLen, RAngle, CX)
                    BWaistHemLen = LINELENGTH(A, CY)
                    LinePt(A, CY, BWaistHemLen, RAngle, CY)
                    BWaistHemLen = LINELENGTH(A, P3)
                    LinePt(A, P3, BWaistHemLen, RAngle, P3)
                    BWaistHemLen = LINELENGTH(B, CY)
                    LinePt(B, CY, BWaistHemLen, RAngle, CY)
                    BWaistHemLen = LINELENGTH(B, P3)
                    LinePt(B, P3, BWaistHemLen, RAngle, P3)
                    BWaistHemLen = LINELENGTH(BSideHem, P3)
                    LinePt(BSideHem, P3, BWaistHemLen, RAngle, P3)

                    dpP0.X = CbHem.X
                    dpP0.Y = BackFinLength
                    AddLineBP(CbHem, dpP0)

                    ' The back side seam is re-cut to FSideseamLength, the length the front
                    ' fishtail stored, so the front and back side seams sew to the same length.
                    ' The front fishtail must therefore be drafted before this line runs; until
                    ' then the field holds 0 or the length from an earlier draft.
                    Locate(BSideHem, P3, FSideseamLength, P3)
                    AddLineBP(BSideHem, P3)

                    'draw fishtail darts to side seams
                    AddArcBP(dpP0, CX, P3)

                    'draws side seams
                    If udtSetting.SeamAll > 0 Then AddSeams(114, colLSSBack, True)


                    ' The label is placed 3 in from the centre back and 3 below A.
                    dpP0.X = -(gdBodyWidth - 3)
                    dpP0.Y = A.Y - 3

                    gsPieceName = "Fishtail Back"
                    'writes the text
                    DrawText(dpP0, 114)

                    'copies the back to the papernest
                    dpP0.X = -20
                    dpP0.Y = -8
                    ' 114 here, in AddSeams and in DrawText must name the same piece.
                    SeparatePieces(114, dpP0)

                    ' The flag goes back to 1, not to the value it had on entry.
                    giComponentFlag = 1
                    GetLayer(iLayerNum, colLayerColor, 2)
                End If
        End Select

    End Sub
    ''' <summary>
    ''' All points are ByRef, so the moves made here reach the caller. These are FCenterHem for
    ''' neckline 29 and closure 11, CfHem for wide legs, and both CfHem and FSideHem in the fishtail
    ''' case.
    ''' </summary>
    Friend Sub SkirtFrontPrincessHemShapes(ByRef CfHem As Point2d, ByRef FCenterHem As Point2d, ByRef WaistRightDart As Point2d, ByRef WaistLeftDart As Point2d, ByRef FLDartPoint As Point2d, ByRef FSideHip As Point2d, ByRef FSideHem As Point2d)

        Dim CX, CY, P3 As Point2d
        Dim A As Point2d
        Dim B As Point2d
        Dim RAngle As Double
        Dim FArcLen As Double
        Dim FWaistHemLen As Double
        Dim ZipperExt, BandExt As Double

        ' The extensions are fetched for every closure; ZipperExt is used only in the closure 11
        ' branch.
        GetExtensions(ZipperExt, BandExt)

        'draws the reverse dart
        GetLayer(iLayerNum, colLayerColor, 7)

        'draws hem shapes used for straight, petal and wide leg hem
        Select Case udtStyle.HemShape 'Hem shape
            Case 1, 4, 6 'Straight
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)  'dart point
                    Case 5 'facing
                End Select

                ' Neckline 29 lowers FCenterHem only when there is no box pleat.
                If udtStyle.SsBoxPleat = True Then 'for box pleat on straight hem style only
                    DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    If udtStyle.FNeckline = 29 Then
                        ' This changes the caller's FCenterHem, and every later line in this case
                        ' uses the lowered point.
                        FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
                    End If
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                'draws CF to hemline if the Cf hem is outside the form of
                'the tummy shape
                If udtSetting.CfExtension <> 0 Or udtSetting.TummyAdj > 0 Then
                    'draws hemline for none train styles
                    dpP1.X = FCenterHem.X - 0.25
                    ' The arc runs through a point 0.25 left of FCenterHem at CF hem height.
                    dpP1.Y = CfHem.Y
                    AddArcBP(FCenterHem, dpP1, FSideHem)
                    gdFHemline = LENGTHOFARC(FSideHem, dpP1, FCenterHem) + gdFHemlineExt
                Else
                    If udtStyle.HemlineTreatment > 0 Then 'Train style
                        AddLineBP(FSideHem, FCenterHem)
                    Else
                        Select Case udtStyle.FNeckline
                            Case 29
                                AddLineBP(FSideHem, FCenterHem)
                            Case Else
                                Select Case udtStyle.ULength
                                    Case 4 'full length
                                        ' A full-length train style 1 facing draws no hemline
                                        ' here.
                                        If udtStyle.TrainStyle = 1 Then
                                            If giComponentFlag = 5 Then
                                            Else
                                                AddLineBP(FSideHem, FCenterHem)
                                            End If
                                        Else
                                            AddLineBP(FSideHem, FCenterHem)
                                        End If
                                    Case Else
                                        ' For the shorter lengths, train style 1 draws no hemline
                                        ' on any component.
                                        If udtStyle.TrainStyle <> 1 Then 'not a slash or a train style
                                            DrawHemline(FSideHem, FCenterHem)
                                        End If
                                End Select
                        End Select
                    End If
                End If

                'draws the jean's hipline
                If giGarmentType = 1 Then 'jumpsuit
                    ' The hipline runs from the dart at hip height to the side hip; the last
                    ' argument is 2 left of the dart.
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y
                    gsPieceName = "Hip Line"
                    DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
                End If

                'draws the reverse dart
                GetLayer(iLayerNum, colLayerColor, 1)
                ' The second dart leg goes on layer 1; the first went on the layer set at the top.
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint) 'dart point
                End Select
                If udtStyle.SsBoxPleat = True Then 'for box pleat on straight hem style only
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                If udtStyle.HemShape = 6 Then 'Wide leg
                    ' Only a centre panel hem more than 3 from the centre gets the straight
                    ' wide-leg line.
                    If Math.Abs(FCenterHem.X) > 3 Then 'draws straight wide leg line for wide legs
                        ' This changes the caller's CfHem, and gdFHemline at the end of the case
                        ' measures from it.
                        CfHem.X = -3
                        AddLineBP(CfHem, FCenterHem)
                    End If
                Else 'not wide leg
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(CfHem, FCenterHem) 'only if Ctheight is not 4=full length
                    Else
                        Select Case udtStyle.UClosure
                            Case 11
                                'need to include zipper extension here
                                dpP0.X = ZipperExt
                                dpP0.Y = 0
                                ' Closure 11 moves the caller's FCenterHem to the dart offset,
                                ' lowered by FrontHemDepth below the CF hem.
                                FCenterHem.X = -udtSetting.DartPtHorz
                                FCenterHem.Y = CfHem.Y - udtSetting.FrontHemDepth
                                AddLineBP(dpP0, FCenterHem)
                            Case Else
                                ' Here SkirtWrapShape is tested as a number, where the
                                ' non-princess routines compare text.
                                Select Case giGarmentType
                                    Case 8, 18
                                        Select Case udtStyle.SkirtWrapShape
                                            Case 2, 3 'curved and diagonal hem
                                                AddLineBP(CfHem, FCenterHem)
                                            Case Else
                                                DrawHemline(CfHem, FCenterHem)
                                        End Select
                                    Case 3 'dressing gown
                                        Select Case udtStyle.SkirtWrapShape
                                            Case 2, 3 'curved and diagonal hem
                                                AddLineBP(CfHem, FCenterHem)
                                            Case Else
                                                Select Case giComponentFlag
                                                    Case 1, 2, 3 'main body, sidebody and sleeves
                                                        AddLineBP(CfHem, FCenterHem)
                                                    Case 5 'facing
                                                        ' A dressing gown facing in train style 1 draws no
                                                        ' CF hem segment.
                                                        If udtStyle.TrainStyle = 1 Then
                                                            'no hemline overlap with PL LSS
                                                        Else
                                                            DrawHemline(CfHem, FCenterHem)
                                                        End If
                                                End Select
                                        End Select
                                    Case Else
                                        If udtStyle.TrainStyle = 1 Then
                                            'no hemline overlap with PL LSS
                                        Else
                                            DrawHemline(CfHem, FCenterHem)
                                        End If
                                End Select
                        End Select
                    End If
                End If

                'draws the jean's hipline
                If giGarmentType = 1 Then 'jumpsuit
                    dpP0.X = FLDartPoint.X
                    dpP0.Y = FSideHip.Y
                    dpP1.X = 0
                    dpP1.Y = FSideHip.Y
                    gsPieceName = "Hip Line"
                    DrawSloperMarkings(dpP0, dpP1, dpP1.X - 2)
                End If

                'draws straight hemlines for center fronts
                If udtSetting.SeamAll > 0 Then
                    Select Case udtStyleText.HemlineTreatment
                        Case "None"
                            If giGarmentType <> 1 Then 'not jumpsuit
                                Select Case giGarmentType
                                    Case 3 'dressing gown
                                        ' For dressing gowns, straight allowances are drawn only
                                        ' on the facing.
                                        If giComponentFlag = 5 Then
                                            If udtStyle.TrainStyle = 1 Then
                                                'no hemline overlap with PL LSS
                                            Else
                                                DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
                                            End If
                                        End If
                                    Case Else
                                        If udtStyle.TrainStyle = 1 Then
                                            'no hemline overlap with PL LSS
                                        Else
                                            DrawStraightPrincessFrontHemline(CfHem, FSideHem, FCenterHem)
                                        End If
                                End Select
                            End If
                    End Select
                End If

                ' Straight chord from the side hem to CfHem plus the extension, whatever shape was
                ' drawn.
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

                If udtStyle.FKickPleat = True Then 'draws kick pleats
                    ' The kick pleat is placed at the CF hem height here; the other calls pass 0.
                    DrawFrontKickPleat(CfHem.Y)
                End If

            Case 3, 10 ' shape used for kimono and rounded hem
                'draws the reverse dart
                GetLayer(iLayerNum, colLayerColor, 7)

                ' The -50 only gives a second point straight below FCenterHem, so FindInt can
                ' cross that vertical with the hem line.
                dpP0.X = FCenterHem.X
                dpP0.Y = FCenterHem.Y - 50
                ' A is where the vertical through FCenterHem meets the line from the side hem to
                ' the CF hem.
                FindInt(FCenterHem, dpP0, FSideHem, CfHem, A)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                ' Both dart legs end at A, so the panel seam meets the hem line exactly.
                AddLineBP(A, FLDartPoint)

                'draws the restof the front hem shape
                AddLineBP(FSideHem, A)

                'draws the forward dart
                GetLayer(iLayerNum, colLayerColor, 1)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                AddLineBP(A, FLDartPoint)

                'draws the last part of the front hem shape
                AddLineBP(A, CfHem)
                ' Stored as the straight chord from side to CF, not as the sum of the two segments
                ' through A.
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

            Case 5 'side placket

                'draws the additional hem depth for side plackets
                dpP0.X = FCenterHem.X
                ' Vertical helper point, as in the kimono case.
                dpP0.Y = FCenterHem.Y - 50
                dpP1.X = FSideHem.X
                dpP1.Y = FSideHem.Y - udtSetting.FrontHemDepth
                ' A lies on the line from the lowered side point to the CF hem.
                FindInt(FCenterHem, dpP0, dpP1, CfHem, A)

                'draws the reverse dart
                GetLayer(iLayerNum, colLayerColor, 7)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistLeftDart, FLDartPoint) 'front dart
                        FilledRectangleMarking(FLDartPoint)
                End Select

                AddLineBP(A, FLDartPoint)
                AddLineBP(dpP1, FSideHem)
                ' Joins the lowered side point to A. Together with the drop at the side, this adds
                ' the side placket depth.
                AddLineBP(dpP1, A) 'creates the additional depth

                'draws the forward dart
                GetLayer(iLayerNum, colLayerColor, 1)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If
                AddLineBP(FCenterHem, A)
                AddLineBP(A, CfHem)
                ' Measured from FSideHem, not from the lowered point dpP1.
                gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

            ' No hemline length is stored for the bell shape.
            Case 7 'bell shape
                'draws the forward dart
                GetLayer(iLayerNum, colLayerColor, 7)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistLeftDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then 'for box pleat on bell hem style
                    DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                'draws the restof the front hem shape
                AddLineBP(FSideHem, FCenterHem)

                'draws the reverse dart
                GetLayer(iLayerNum, colLayerColor, 1)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(WaistRightDart, FLDartPoint)
                        FilledRectangleMarking(FLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then 'for box pleat on bell hem style
                    DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
                Else
                    AddLineBP(FCenterHem, FLDartPoint)
                End If

                'draws the last part of the front hem shape
                AddLineBP(CfHem, FCenterHem)
                If udtStyle.FKickPleat = True Then 'draws kick pleats
                    ' The kick pleat is placed at height 0 here.
                    DrawFrontKickPleat(0)
                End If

            ' Runs for both body sides and keeps the component flag unchanged, unlike the fishtail
            ' in SkirtFrontHemShapes.
            Case 8 'Fishtail
                GetLayer(iLayerNum, colLayerColor, 1)
                'draws shape cf hem to curved hems or fishtails
                GetFrontFishTailHem(CfHem, FSideHem)

                ' Arc middle point: 0.25 right of the side hem and 0.1 above it.
                dpP0.X = FSideHem.X + 0.25
                dpP0.Y = FSideHem.Y + 0.1
                AddArcBP(FSideHem, dpP0, CfHem)

                ' The same arc is drawn again on layer 5 for the facing.
                GetLayer(iLayerNum, colLayerColor, 5)

                'for facing only
                AddArcBP(FSideHem, dpP0, CfHem)
                'locates 4 points along the arc extending it downwards
                'to create the haunch curve
                FArcLen = LENGTHOFARC(FSideHem, dpP0, CfHem)
                LocatePtArc(CfHem, dpP0, FSideHem, FArcLen / 3, A)
                LocatePtArc(FSideHem, dpP0, CfHem, FArcLen / 3, B)

                ' FrontFinLength is not set in this routine. It holds whatever
                ' GetFishTailFinLength or a Sheath routine last stored, so one of them must run
                ' first.
                CX.X = A.X
                CX.Y = FrontFinLength
                CY.X = B.X
                CY.Y = FrontFinLength
                P3.X = FSideHem.X
                P3.Y = FrontFinLength
                ' The turn here comes from INCHtoRAD over 5 inches between A and CX, not the fixed
                ' 15 degrees of SkirtFrontHemShapes.
                RAngle = INCHtoRAD(A, CX, 5) '5=no of inches
                FWaistHemLen = LINELENGTH(A, CX)
                LinePt(A, CX, FWaistHemLen, -RAngle, CX)
                FWaistHemLen = LINELENGTH(A, CY)
                LinePt(A, CY, FWaistHemLen, -RAngle, CY)
                FWaistHemLen = LINELENGTH(A, P3)
                LinePt(A, P3, FWaistHemLen, -RAngle, P3)
                FWaistHemLen = LINELENGTH(B, CY)
                LinePt(B, CY, FWaistHemLen, -RAngle, CY)
                FWaistHemLen = LINELENGTH(B, P3)
                LinePt(B, P3, FWaistHemLen, -RAngle, P3)
                FWaistHemLen = LINELENGTH(FSideHem, P3)
                LinePt(FSideHem, P3, FWaistHemLen, -RAngle, P3)

                dpP0.X = CfHem.X
                dpP0.Y = FrontFinLength
                ' The centre front line is drawn with DrawCF here, where the other fishtail uses a
                ' plain line.
                DrawCF(CfHem, dpP0)

                AddLineBP(FSideHem, P3)
                ' Stored for the back princess fishtail, which cuts its side seam to this length.
                FSideseamLength = LINELENGTH(FSideHem, P3)
                AddArcBP(dpP0, CX, P3)

                'draws side seams
                If udtSetting.SeamAll > 0 Then AddSeams(110, colLSSFront, True)

                dpP0.X = FSideHem.X + 3
                dpP0.Y = A.Y - 3

                gsPieceName = "Fishtail Front"
                'writes the text
                DrawText(dpP0, 110)

                'copies the front to the papernest
                dpP0.X = 0
                dpP0.Y = -8
                ' Same piece id, 110, as the fishtail in SkirtFrontHemShapes.
                SeparatePieces(110, dpP0)

                GetLayer(iLayerNum, colLayerColor, 1)

        End Select

    End Sub
    ''' <summary>
    ''' All points are ByRef, so the fishtail case hands the hem points set by GetBackFishTailHem
    ''' back to the caller.
    ''' </summary>
    Friend Sub SkirtBackPrincessHemShapes(ByRef CbHem As Point2d, ByRef BCenterHem As Point2d, ByRef WaistLeftDart As Point2d, ByRef WaistRightDart As Point2d, ByRef BLDartPoint As Point2d, ByRef BSideHip As Point2d, ByRef BSideHem As Point2d)

        Dim CX, CY, P3 As Point2d
        Dim A As Point2d
        Dim B As Point2d
        Dim BWaistHemLen As Double
        Dim RAngle As Double
        Dim BArcLen As Double

        'draws the back darts
        GetLayer(iLayerNum, colLayerColor, 8)

        'draws the hem shape
        Select Case udtStyle.HemShape
            Case 1, 4, 6 'Straight, Petal and Wide leg
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        ' The dart legs are drawn only for components 1, 2 and 3. The panel line
                        ' below is drawn for every component.
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then
                    DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                'draws the jean's hipline
                If giGarmentType = 1 Then 'jumpsuit
                    dpP0.X = BLDartPoint.X
                    dpP0.Y = BSideHip.Y
                    gsPieceName = "Hip Line"
                    ' The last argument is 2 right of the dart, mirroring the front.
                    DrawSloperMarkings(dpP0, BSideHip, dpP0.X + 2)
                End If

                If udtSetting.CbExtension <> 0 Then
                    dpP1.X = BCenterHem.X + 0.25
                    dpP1.Y = BCenterHem.Y
                    AddArcBP(BCenterHem, dpP1, BSideHem)
                    gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
                Else
                    If udtStyle.HemlineTreatment > 0 Then
                        AddLineBP(BSideHem, BCenterHem)
                    Else
                        Select Case udtStyle.ULength
                            Case 4
                                ' A full-length train style 1 facing draws no side hemline.
                                If udtStyle.TrainStyle = 1 Then
                                    If giComponentFlag = 5 Then
                                    Else
                                        AddLineBP(BSideHem, BCenterHem)
                                    End If
                                Else
                                    AddLineBP(BSideHem, BCenterHem)
                                End If
                            Case Else
                                If udtStyle.TrainStyle <> 1 Then
                                    DrawHemline(BSideHem, BCenterHem)
                                End If
                        End Select
                    End If
                End If

                ' The second dart leg goes on layer 2.
                GetLayer(iLayerNum, colLayerColor, 2)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                'draws the jean's hipline
                If giGarmentType = 1 Then 'jumpsuit
                    dpP0.X = BLDartPoint.X
                    dpP0.Y = BSideHip.Y
                    dpP1.X = CbHem.X
                    dpP1.Y = BSideHip.Y
                    gsPieceName = "Hip Line"
                    DrawSloperMarkings(dpP0, dpP1, dpP0.X - 2)
                End If

                ' Same train and length rules for the CB-to-panel segment as for the side segment
                ' above.
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CbHem, BCenterHem)
                Else
                    Select Case udtStyle.ULength
                        Case 4
                            If udtStyle.TrainStyle = 1 Then
                                If giComponentFlag = 5 Then
                                Else
                                    AddLineBP(CbHem, BCenterHem)
                                End If
                            Else
                                AddLineBP(CbHem, BCenterHem)
                            End If
                        Case Else
                            If udtStyle.TrainStyle <> 1 Then
                                DrawHemline(CbHem, BCenterHem)
                            End If
                    End Select
                End If

                If udtSetting.SeamAll > 0 Then
                    If udtStyleText.HemlineTreatment = "None" Then
                        If giGarmentType <> 1 Then 'not jumpsuit
                            Select Case giGarmentType
                                Case 3 'dressing gown
                                    If giComponentFlag = 5 Then
                                        If udtStyle.TrainStyle = 1 Then
                                            'no hemline overlap with PL LSS
                                        Else
                                            DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                                        End If
                                    End If
                                Case Else
                                    If udtStyle.TrainStyle = 1 Then
                                        'no hemline overlap with PL LSS
                                    Else
                                        DrawStraightPrincessBackHemline(CbHem, BSideHem, BCenterHem)
                                    End If
                            End Select
                        End If
                    End If
                End If

                ' Straight chord from the side to CbHem plus the extension.
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            ' The kimono hem is a straight line on both sides of the panel.
            Case 3 'kimono hem
                GetLayer(iLayerNum, colLayerColor, 8)

                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then
                    DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                If udtSetting.CbExtension <> 0 Then
                    dpP1.X = BCenterHem.X + 0.25
                    dpP1.Y = BCenterHem.Y
                    AddArcBP(BCenterHem, dpP1, BSideHem)
                    gdBHemline = LENGTHOFARC(BCenterHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
                Else
                    AddLineBP(BSideHem, BCenterHem)
                End If

                GetLayer(iLayerNum, colLayerColor, 2)

                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                If udtStyle.SsBoxPleat = True Then
                    DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
                Else
                    AddLineBP(BCenterHem, BLDartPoint)
                End If

                'draws the last part of the front hem shape
                AddLineBP(CbHem, BCenterHem)
                ' Straight chord from the side to CbHem.
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            Case 7, 10 'Bell shape and rounded kimono hem
                GetLayer(iLayerNum, colLayerColor, 8)

                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - 50
                ' A is where the vertical through BCenterHem meets the side-to-CB hem line.
                FindInt(BCenterHem, dpP0, BSideHem, CbHem, A)

                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistRightDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select

                AddLineBP(A, BLDartPoint)

                'draws the rest of the back hem shape
                AddLineBP(BSideHem, A)

                'draws the forward dart
                GetLayer(iLayerNum, colLayerColor, 2)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                AddLineBP(A, BLDartPoint)

                'draws the last part of the front hem shape
                AddLineBP(A, CbHem)
                gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

            Case 5 'side placket

                GetLayer(iLayerNum, colLayerColor, 8)
                'draws the additional hem depth for side plackets
                dpP0.X = BCenterHem.X
                dpP0.Y = BCenterHem.Y - 50
                dpP1.X = BSideHem.X
                dpP1.Y = BSideHem.Y - udtSetting.FrontHemDepth
                ' A lies on the line from the lowered side point to CbHem.
                FindInt(BCenterHem, dpP0, dpP1, CbHem, A)

                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistRightDart) 'front dart
                        FilledRectangleMarking(BLDartPoint)
                End Select
                AddLineBP(A, BLDartPoint)
                AddLineBP(dpP1, BSideHem)
                AddLineBP(dpP1, A) 'creates the additional depth

                'draws the forward dart
                GetLayer(iLayerNum, colLayerColor, 2)
                Select Case giComponentFlag
                    Case 1, 2, 3 'front, side and sleeves
                        AddLineBP(BLDartPoint, WaistLeftDart)
                        FilledRectangleMarking(BLDartPoint)
                End Select
                AddLineBP(A, BLDartPoint)
                'draws the restof the front hem shape
                AddLineBP(A, CbHem)
                ' Unlike the front, the back length is measured from the lowered side point.
                gdBHemline = LINELENGTH(dpP1, CbHem) + gdBHemlineExt


            ' Both body sides draw this fishtail and its separate piece.
            Case 8 'fishtail
                GetLayer(iLayerNum, colLayerColor, 2)

                'draws shape cf hem to curved hems or fishtails
                GetBackFishTailHem(CbHem, BSideHem)
                dpP0.X = BSideHem.X - 0.25
                dpP0.Y = BSideHem.Y - 0.25
                AddArcBP(BSideHem, dpP0, CbHem)

                GetLayer(iLayerNum, colLayerColor, 6)

                'for facing only
                AddArcBP(BSideHem, dpP0, CbHem)

                'locates 4 points along the arc extending it downwards
                'to create the haunch curve
                BArcLen = LENGTHOFARC(BSideHem, dpP0, CbHem)
                LocatePtArc(CbHem, dpP0, BSideHem, BArcLen / 3, A)
                LocatePtArc(BSideHem, dpP0, CbHem, BArcLen / 3, B)

                CX.X = A.X
                ' BackFinLength is not set in this routine. Its value comes from the last
                ' GetFishTailFinLength or Sheath back routine that ran.
                CX.Y = BackFinLength
                CY.X = B.X
                CY.Y = BackFinLength
                P3.X = BSideHem.X
                P3.Y = BackFinLength
                ' Same 5-inch angle as the front princess fishtail, applied with the opposite
                ' sign.
                RAngle = INCHtoRAD(A, CX, 5) '5=no of inches
                BWaistHemLen = LINELENGTH(A, CX)
                LinePt(A, CX, BWaistHemLen, RAngle, CX)
                BWaistHemLen = LINELENGTH(A, CY)
                LinePt(A, CY, BWaistHemLen, RAngle, CY)
                BWaistHemLen = LINELENGTH(A, P3)
                LinePt(A, P3, BWaistHemLen, RAngle, P3)
                BWaistHemLen = LINELENGTH(B, CY)
                LinePt(B, CY, BWaistHemLen, RAngle, CY)
                BWaistHemLen = LINELENGTH(B, P3)
                LinePt(B, P3, BWaistHemLen, RAngle, P3)
                BWaistHemLen = LINELENGTH(BSideHem, P3)
                LinePt(BSideHem, P3, BWaistHemLen, RAngle, P3)

                'draws CB line
                dpP0.X = CbHem.X
                dpP0.Y = BackFinLength
                AddLineBP(CbHem, dpP0)

                ' As in the plain back fishtail, the side seam takes the length stored by the
                ' front fishtail, so the front princess fishtail must be drafted first.
                Locate(BSideHem, P3, FSideseamLength, P3)
                AddLineBP(BSideHem, P3)

                'draw fishtail darts to side seams
                AddArcBP(dpP0, CX, P3)

                'draws side seams
                If udtSetting.SeamAll > 0 Then AddSeams(114, colLSSBack, True)

                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = A.Y - 3

                gsPieceName = "Fishtail Back"
                'writes the text
                DrawText(dpP0, 114)

                'copies the back to the papernest
                dpP0.X = -25
                ' This piece is offset 25 to the left at height 0, unlike the other back fishtail.
                dpP0.Y = 0
                SeparatePieces(114, dpP0)

                GetLayer(iLayerNum, colLayerColor, 2)
        End Select

    End Sub
    ''' <summary>
    ''' Sets the fishtail hem points in place, ByRef. The side point is always 2 inside the hip
    ''' width, X = -(FHip - 2).
    ''' </summary>
    Friend Sub GetFrontFishTailHem(ByRef CfHem As Point2d, ByRef FSideHem As Point2d)

        Dim FHip, fFrontSideseam As Double

        GetHip(FHip, fFrontSideseam)
        Select Case giGarmentType
            Case 8, 18 'skirt and Culottes
                CfHem.X = 0
                ' Skirts and culottes measure both points from FinLength. Example: FinLength 30,
                ' KneeDepth 8 and FHip 10 give CF (0, 26) and side (-8, 20).
                CfHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth / 2)
                FSideHem.X = -(FHip - 2)
                FSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)

            Case 3
                ' ULength values other than 1 to 4 leave both points as they were passed in.
                Select Case udtStyle.ULength
                    Case 1, 2
                        CfHem.X = 0
                        CfHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth / 2)
                        FSideHem.X = -(FHip - 2)
                        FSideHem.Y = udtSetting.FinLength - (udtSetting.KneeDepth + 2)
                    Case 3, 4
                        CfHem.X = 0
                        CfHem.Y = -(udtSetting.KneeDepth - (udtSetting.KneeDepth / 2))
                        FSideHem.X = -(FHip - 2)
                        FSideHem.Y = -(udtSetting.KneeDepth - 2)
                End Select

            Case Else
                CfHem.X = 0
                CfHem.Y = -(udtSetting.KneeDepth - (udtSetting.KneeDepth / 2))
                ' Example: KneeDepth 8 and FHip 10 give CF (0, -4) and side (-8, -6).
                FSideHem.X = -(FHip - 2)
                FSideHem.Y = -(udtSetting.KneeDepth - 2)
        End Select

    End Sub
    ''' <summary>
    ''' Draws a box pleat beside the given line. The pleat opens away from it by PleatWidth; body
    ''' side 0 goes to -X, side 1 to +X, and any other side draws nothing.
    ''' </summary>
    Friend Sub DrawSkirtFrontSideBoxPleat(ByVal FSideHip As Point2d, ByVal FSideHem As Point2d)

        'draws the boxpleats
        Select Case giFBodySide
            Case 0
                DrawMarkings(FSideHip, FSideHem)
                FilledRectangleMarking(FSideHip)

                'draws the box pleat kick
                dpP0.X = FSideHip.X - udtSetting.PleatWidth 'hipline found earlier in darts section
                ' The kick line runs parallel to the pleat line, PleatWidth away, and is joined to
                ' it at the top.
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X - udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y ' already found 1/2
                AddLineBP(dpP0, dpP1)
                dpP0.X = FSideHip.X - udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)

                'draws the hem
                dpP0.X = FSideHem.X - udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y ' already found 1/2 the hip
                ' Only "None" and "Godets" get the hemline across the pleat; other treatments get
                ' a plain line.
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                'draws seam all
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then

                            'draws the pleat line backing
                            dpP0.X = FSideHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll) 'back side
                            ' Example: hem point X -4, PleatWidth 2 and SeamAll 0.5 put the
                            ' backing line at X -6.5. It runs HemWidth deep, and the allowance
                            ' runs across at that depth.
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll)
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FSideHem.X 'front
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll)
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select

            Case 1
                DrawMarkings(FSideHip, FSideHem)
                FilledRectangleMarking(FSideHip)

                'draws the box pleat kick
                dpP0.X = FSideHip.X + udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = FSideHip.Y
                dpP1.X = FSideHem.X + udtSetting.PleatWidth
                dpP1.Y = FSideHem.Y ' already found 1/2
                AddLineBP(dpP0, dpP1)
                dpP0.X = FSideHip.X + udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = FSideHip.Y
                AddLineBP(dpP0, FSideHip)

                'draws the hem
                dpP0.X = FSideHem.X + udtSetting.PleatWidth
                dpP0.Y = FSideHem.Y ' already found 1/2 the hip
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, FSideHem)
                    Case Else
                        AddLineBP(dpP0, FSideHem)
                End Select

                'draws seam all
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then

                            'draws the pleat line backing
                            dpP0.X = FSideHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll) 'back side
                            dpP0.Y = FSideHem.Y
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll)
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FSideHem.X 'front
                            dpP0.Y = FSideHem.Y - udtSetting.HemWidth
                            dpP1.X = FSideHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll)
                            dpP1.Y = FSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Back box pleat. Body side 0 opens to +X and side 1 to -X, the mirror of the front.
    ''' </summary>
    Friend Sub DrawSkirtBackSideBoxPleat(ByVal BSideHip As Point2d, ByVal BSideHem As Point2d)

        'draws the boxpleats
        Select Case giBBodySide
            Case 0
                DrawMarkings(BSideHip, BSideHem)
                FilledRectangleMarking(BSideHip)

                'draws the box pleat kick
                dpP0.X = BSideHip.X + udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = BSideHip.Y
                dpP1.X = BSideHem.X + udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y ' already found 1/2
                AddLineBP(dpP0, dpP1)
                dpP0.X = BSideHip.X + udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)

                'draws the hem
                dpP0.X = BSideHem.X + udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y ' already found 1/2 the hip
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                'draws seam all
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then

                            'draws the pleat line backing
                            dpP0.X = BSideHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll) 'back side
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll)
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = BSideHem.X 'front
                            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                            dpP1.X = BSideHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll)
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select

            Case 1
                DrawMarkings(BSideHip, BSideHem)
                DrawMarkings(BSideHip, BSideHem)
                dpP0.X = BSideHip.X - udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = BSideHip.Y
                dpP1.X = BSideHem.X - udtSetting.PleatWidth
                dpP1.Y = BSideHem.Y ' already found 1/2
                AddLineBP(dpP0, dpP1)
                dpP0.X = BSideHip.X - udtSetting.PleatWidth 'hipline found earlier in darts section
                dpP0.Y = BSideHip.Y
                AddLineBP(dpP0, BSideHip)

                'draws the hem
                dpP0.X = BSideHem.X - udtSetting.PleatWidth
                dpP0.Y = BSideHem.Y ' already found 1/2 the hip
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        DrawHemline(dpP0, BSideHem)
                    Case Else
                        AddLineBP(dpP0, BSideHem)
                End Select

                'draws seam all
                Select Case udtStyleText.HemlineTreatment
                    Case "None", "Godets"
                        If udtSetting.SeamAll > 0 Then

                            'draws the pleat line backing
                            dpP0.X = BSideHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll) 'back side
                            dpP0.Y = BSideHem.Y
                            dpP1.X = BSideHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll)
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = BSideHem.X 'front
                            dpP0.Y = BSideHem.Y - udtSetting.HemWidth
                            dpP1.X = BSideHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll)
                            dpP1.Y = BSideHem.Y - udtSetting.HemWidth
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Princess front box pleat. It always opens to +X whatever the body side, and always gets a
    ''' hemline and allowance.
    ''' </summary>
    Friend Sub DrawPrincessSkirtFrontSideBoxPleat(ByVal FLDartPoint As Point2d, ByVal FCenterHem As Point2d)


        DrawMarkings(FLDartPoint, FCenterHem)

        'draws the box pleat kick
        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth 'hipline found earlier in darts section
        dpP0.Y = FLDartPoint.Y
        dpP1.X = FCenterHem.X + udtSetting.PleatWidth
        dpP1.Y = FCenterHem.Y ' already found 1/2
        AddLineBP(dpP0, dpP1)
        dpP0.X = FLDartPoint.X + udtSetting.PleatWidth 'hipline found earlier in darts section
        dpP0.Y = FLDartPoint.Y
        AddLineBP(dpP0, FLDartPoint)

        'draws the hem
        dpP0.X = FCenterHem.X + udtSetting.PleatWidth
        dpP0.Y = FCenterHem.Y ' already found 1/2 the hip
        ' Unlike the side box pleats, this does not depend on the hemline treatment.
        DrawHemline(dpP0, FCenterHem)

        'draws seam all
        If udtSetting.SeamAll > 0 Then

            'draws the pleat line backing
            dpP0.X = FCenterHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll) 'back side
            dpP0.Y = FCenterHem.Y
            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll)
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = FCenterHem.X 'front
            dpP0.Y = FCenterHem.Y - udtSetting.HemWidth
            dpP1.X = FCenterHem.X + udtSetting.PleatWidth + (udtSetting.SeamAll)
            dpP1.Y = FCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub
    ''' <summary>
    ''' Princess back box pleat. It always opens to -X whatever the body side.
    ''' </summary>
    Friend Sub DrawPrincessSkirtBackSideBoxPleat(ByVal BLDartPoint As Point2d, ByVal BCenterHem As Point2d)

        DrawMarkings(BLDartPoint, BCenterHem)

        'draws the box pleat kick
        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth 'hipline found earlier in darts section
        dpP0.Y = BLDartPoint.Y
        dpP1.X = BCenterHem.X - udtSetting.PleatWidth
        dpP1.Y = BCenterHem.Y ' already found 1/2
        AddLineBP(dpP0, dpP1)
        dpP0.X = BLDartPoint.X - udtSetting.PleatWidth 'hipline found earlier in darts section
        dpP0.Y = BLDartPoint.Y
        AddLineBP(dpP0, BLDartPoint)

        'draws the hem
        dpP0.X = BCenterHem.X - udtSetting.PleatWidth
        dpP0.Y = BCenterHem.Y ' already found 1/2 the hip
        DrawHemline(dpP0, BCenterHem)

        'draws seam all
        If udtSetting.SeamAll > 0 Then

            'draws the pleat line backing
            dpP0.X = BCenterHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll) 'back side
            dpP0.Y = BCenterHem.Y
            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll)
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BCenterHem.X 'front
            dpP0.Y = BCenterHem.Y - udtSetting.HemWidth
            dpP1.X = BCenterHem.X - udtSetting.PleatWidth - (udtSetting.SeamAll)
            dpP1.Y = BCenterHem.Y - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub

    ''' <summary>
    ''' Princess shirt-tail front: a dart cut off at the hem or run to its point, a hem with
    ''' allowance up to the dart, and a curved side between them.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeFront(ByVal DartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Dim FrontSideSeamShift As Double
        Dim RAngle As Double
        ' This front fin depth includes the CF extension. The plain front shirt-tail does not
        ' include it.
        FrontFinLength = -(udtSetting.FinLength + udtSetting.CfExtension)
        FrontSideSeamShift = 0.5
        If udtStyle.WaistFit = 2 Then
            'for fitted styles this will be x above side seamshift
            FrontSideSeamShift = 0.0
        End If

        If udtStyle.WaistFit = 2 Then
            FHip = Math.Abs(FSideWaist.X)
        End If

        'GET WAIST HEM ALLOWANCE
        HemAllowance = udtSetting.SeamAll 'Actual Hem Allowance to easily change

        LDartPoint.X = DartPoint.X
        ' Y is negative downward, so the dart point sits LFDartLength below the waist.
        LDartPoint.Y = -udtSetting.LFDartLength
        GetLayer(iLayerNum, colLayerColor, 1) 'Front Reverse Dart

        'DRAW THE DART IF SHORTER THAN THE FINLENGTH
        If FrontFinLength >= -udtSetting.LFDartLength Then
            ' The hem is at or above the dart point, so the dart leg stops where it crosses the
            ' hem line. Example: fin depth -21 and dart length 24 truncate the leg; dart length 18
            ' draws it to the point.
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            ' The dart is shorter than the skirt, so it is drawn to its point and a vertical runs
            ' from the hem up to it.
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)  'dart point

            'DRAW ACT DART FROM FINLENGTH
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If


        'DRAW WAIST HEM ALLOWANCE, DART HEM AND SEAM
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = FrontFinLength
        ' The hemline runs only from the CF to the dart position.
        DrawHemline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            'DRAW THE DART SEAM AND HEM AWAY FROM LAYOUT
            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            ' The allowance is drawn SeamAll beyond the dart, HemAllowance deep, and then across
            ' to the CF.
            dpP0.Y = FrontFinLength
            dpP1.X = LDartPoint.X - udtSetting.SeamAll
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = LDartPoint.X - udtSetting.SeamAll
            dpP0.Y = FrontFinLength - HemAllowance
            dpP1.X = 0
            dpP1.Y = FrontFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        ' The second dart leg follows the same truncation rule on layer 7.
        GetLayer(iLayerNum, colLayerColor, 7) 'Front Dart

        'DRAW THE DART IF SHORTER THAN THE FINLENGTH
        If FrontFinLength >= -udtSetting.LFDartLength Then
            P0.X = 0
            P0.Y = FrontFinLength
            P1.X = -FHip
            P1.Y = FrontFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)  'dart point
            'DRAW ACT DART FROM FINLENGTH
            dpP0.X = LDartPoint.X
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        'DRAW HIP FROM SIDE SEAM POSITIONS AT 1/3 OF LEGHEIGHT AND 1/2 OF LEGLENGTH AT FINLENGTH
        dpP0.X = FSideWaist.X
        dpP0.Y = 0
        dpP1.X = -(FHip + FrontSideSeamShift)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1) 'distance between the hip point and the side seam fishtail
        ' P0 lies one third of the side line up from the hem. Example: a side line of 24 puts P0 8
        ' above the hem point. Only the part above it is drawn straight.
        Locate(dpP1, dpP0, LegLength / 3, P0)
        AddLineBP(dpP0, P0)

        LegLength = LINELENGTH(dpP1, P0)
        ' P5 lies halfway from the hem point to P0; in the example that is 4 above the hem.
        Locate(dpP1, dpP0, LegLength / 2, P5) 'P5 is where the mid point is on the moving leg

        Locate(P0, dpP0, 0.5, P1)
        LinePt(P0, P1, 0.5, -gdRAngle, P2)

        'LOCATES THE FISHTAILS AT 1/3 AND 2/3
        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = -(FHip + FrontSideSeamShift)
        dpP1.Y = FrontFinLength
        LegLength = LINELENGTH(dpP0, dpP1) 'distance between the hip point and the side seam fishtail
        ' P3 and P4 split the hem line into thirds. Example: FHip 9 with a shift of 0.5 gives X
        ' -3.17 and -6.33.
        Locate(dpP0, dpP1, LegLength / 3, P3)
        Locate(dpP0, dpP1, LegLength / 3 * 2, P4)

        'LOCATES THE TWO ARCS FOR THE CURVED FRONT FISHTAIL
        'BOTTOM ONE
        P3.X = LDartPoint.X
        ' P3 then moves to the dart position at hem height. dpP2, at P4's X and P5's height, is
        ' where the two arcs meet.
        dpP2.X = P4.X
        dpP2.Y = P5.Y
        dpP1.X = P3.X - 0.25
        dpP1.Y = FrontFinLength
        AddArcBP(dpP2, dpP1, P3)

        'TOP ONE
        dpP1.X = P0.X + 0.25
        dpP1.Y = P0.Y
        ' The upper arc joins P0 to dpP2, so the curve starts where the straight side line ends.
        AddArcBP(P0, dpP1, dpP2)


    End Sub
    ''' <summary>
    ''' Princess shirt-tail back, mirrored toward +X from the centre back at -gdBodyWidth.
    ''' </summary>
    Friend Sub SheathPrincessShirtTailHemShapeBack(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)


        ' This back fin depth has no extension.
        BackFinLength = -udtSetting.FinLength

        'GET WAIST HEM ALLOWANCE
        HemAllowance = udtSetting.SeamAll 'Actual Hem Allowance to easily change

        LDartPoint.X = BUDartPoint.X
        LDartPoint.Y = -udtSetting.LBDartLength

        GetLayer(iLayerNum, colLayerColor, 2) 'Back Reverse Dart

        'DRAW THE DART IF SHORTER THAN THE FINLENGTH
        If BackFinLength > -udtSetting.LBDartLength Then

            ' This uses a strict comparison, so a hem exactly at the dart point draws the full
            ' dart.
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistLeftDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistLeftDart, Int1)
        Else
            AddLineBP(WaistLeftDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)  'dart point
            'DRAW ACT DART FROM FINLENGTH
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If


        'DRAW WAIST HEM ALLOWANCE, DART HEM AND SEAM

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = LDartPoint.X
        dpP1.Y = BackFinLength
        DrawHemline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then

            'DRAW THE DART SEAM AND HEM AWAY FROM THE LAYOUT
            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            ' The allowance is drawn SeamAll beyond the dart on the +X side and then across to the
            ' centre back.
            dpP0.Y = BackFinLength
            dpP1.X = LDartPoint.X + udtSetting.SeamAll
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = LDartPoint.X + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If


        GetLayer(iLayerNum, colLayerColor, 8) 'Back Dart

        'DRAWS THE DART IF SHORTER THAN THE FINLENGTH
        If BackFinLength > -udtSetting.LBDartLength Then
            P0.X = -gdBodyWidth
            P0.Y = BackFinLength
            P1.X = -BHip
            P1.Y = BackFinLength
            FindInt(WaistRightDart, LDartPoint, P0, P1, Int1)
            AddLineBP(WaistRightDart, Int1)
        Else
            AddLineBP(WaistRightDart, LDartPoint)
            FilledRectangleMarking(LDartPoint)  'dart point
            'DRAW ACT DART FROM FINLENGTH
            dpP0.X = LDartPoint.X
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, LDartPoint)
        End If

        'DRAWS HIP FROM SIDE SEAM POSITIONS AT 1/3 OF LEGHEIGHT AND 1/2 OF LEGLENGTH AT FINLENGTH

        BSideWaist.X = BSideWaist.X
        ' There is no seam shift on the back side seam.
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(BSideWaist, dpP1) 'distance between the hip point and the side seam fishtail
        Locate(dpP1, BSideWaist, LegLength / 3, P0)
        AddLineBP(BSideWaist, P0)

        LegLength = LINELENGTH(dpP1, P0)
        Locate(dpP1, BSideWaist, LegLength / 2, P5)

        Locate(P0, BSideWaist, 0.5, P1)
        LinePt(P0, P1, 0.5, gdRAngle, P2)

        'DRAWS TWO POINTS AT 1/3 AND 2/3 FOR TWO ARCS
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = BackFinLength
        LegLength = LINELENGTH(dpP0, dpP1)
        Locate(dpP0, dpP1, LegLength / 3, P3)
        Locate(dpP0, dpP1, LegLength / 3 * 2, P4)

        'LOCATES THE TWO ARCS FOR THE CURVED BACK FISHTAIL

        'TOP ONE
        dpP2.X = P4.X
        ' The arcs meet at P4's X and P5's height, as on the front.
        dpP2.Y = P5.Y
        dpP1.X = LDartPoint.X + 0.25
        dpP1.Y = BackFinLength
        dpP0.X = LDartPoint.X
        dpP0.Y = BackFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        'BOTTOM ONE
        dpP1.X = P0.X - 0.25
        dpP1.Y = P0.Y
        AddArcBP(P0, dpP1, dpP2)

    End Sub

    ''' <summary>
    ''' Princess panel front. The hemline length is built up segment by segment: side to panel,
    ''' panel to centre, centre to CF, plus the extension. All points are ByVal.
    ''' </summary>
    Friend Sub SkirtFrontPrincessPanelHemShapes(ByVal CfHem As Point2d, ByVal FCenterHem As Point2d, ByVal FPanelHem As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d, ByVal SideWaistRightDart As Point2d, ByVal SideWaistLeftDart As Point2d, ByVal FLDartPoint As Point2d, ByVal SideFLDartPoint As Point2d, ByVal FSideHem As Point2d)

        Dim RAngle, PanelLineLen, FHemwaistLen As Double
        Dim ZipperExt, BandExt As Double


        GetExtensions(ZipperExt, BandExt)

        'draws the closure line
        GetLayer(iLayerNum, colLayerColor, 5)
        ' Dart legs are drawn only for flags 1 and 3.
        Select Case giComponentFlag
            Case 1, 3 'front and sleeves
                AddLineBP(SideWaistLeftDart, SideFLDartPoint)
                FilledRectangleMarking(SideFLDartPoint) 'dart point
        End Select

        If udtStyle.SsBoxPleat = True Then 'for box pleat on straight hem style only
            DrawPrincessSkirtFrontSideBoxPleat(SideFLDartPoint, FPanelHem)
        Else
            AddLineBP(FPanelHem, SideFLDartPoint)
        End If
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FSideHem, FPanelHem)
        Else
            DrawHemline(FSideHem, FPanelHem)
        End If

        ' The side-to-panel chord is kept so it can be added to the total below.
        PanelLineLen = LINELENGTH(FSideHem, FPanelHem)

        'draws the reverse dart
        GetLayer(iLayerNum, colLayerColor, 7)

        'some settings depending on neckline
        If udtStyle.FNeckline = 29 Then
            ' Neckline 29 moves the local FCenterHem to the zipper extension and lowers it by
            ' FrontHemDepth.
            FCenterHem.X = ZipperExt 'zipper extension
            FCenterHem.Y = FCenterHem.Y - udtSetting.FrontHemDepth
        End If

        Select Case giComponentFlag
            Case 1, 3 'front and sleeves
                AddLineBP(SideWaistRightDart, SideFLDartPoint)
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)  'dart point
                FilledRectangleMarking(SideFLDartPoint)  'dart point
        End Select
        If udtStyle.SsBoxPleat = True Then 'for box pleat on straight hem style only
            DrawPrincessSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
        Else
            AddLineBP(FCenterHem, FLDartPoint)
        End If
        If udtStyle.SsBoxPleat = True Then 'for box pleat on straight hem style only
            DrawSkirtFrontSideBoxPleat(SideFLDartPoint, FPanelHem)
        Else
            AddLineBP(FPanelHem, SideFLDartPoint)
        End If
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(FPanelHem, FCenterHem)
        Else
            DrawHemline(FPanelHem, FCenterHem)
        End If

        ' Example: panel to centre 5 plus side to panel 6 gives 11; the centre-to-CF segment of 4
        ' and an extension of 0.5 later bring it to 15.5.
        gdFHemline = LINELENGTH(FPanelHem, FCenterHem) + PanelLineLen

        'draws the forward dart
        GetLayer(iLayerNum, colLayerColor, 1)
        Select Case giComponentFlag
            Case 1, 3 'front and sleeves
                AddLineBP(WaistRightDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)  'dart point
        End Select
        If udtStyle.SsBoxPleat = True Then 'for box pleat on straight hem style only
            DrawSkirtFrontSideBoxPleat(FLDartPoint, FCenterHem)
        Else
            AddLineBP(FCenterHem, FLDartPoint)
        End If

        Select Case udtStyle.UClosure
            Case 11
                'draws the forward CenterFront Hem shape
                dpP0.X = ZipperExt
                dpP0.Y = 0
                ' Closure 11 draws a line from the centre hem up to (ZipperExt, 0) and a short
                ' segment at CF hem height.
                AddLineBP(FCenterHem, dpP0)
                'draws the forward part of the CF hem
                dpP0.X = FCenterHem.X
                dpP0.Y = CfHem.Y
                AddLineBP(dpP0, FCenterHem)
            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(CfHem, FCenterHem)
                Else
                    DrawHemline(CfHem, FCenterHem)
                End If
        End Select

        ' The CF segment is added for every closure, including closure 11.
        gdFHemline = gdFHemline + LINELENGTH(FCenterHem, CfHem) + gdFHemlineExt

        'draws straight hemlines for center fronts
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyleText.HemlineTreatment
                Case "None"
                    DrawStraightPrincessPanelFrontHemline(CfHem, FCenterHem, FPanelHem, FSideHem)
            End Select
        End If

        If udtStyle.FKickPleat = True Then 'draws kick pleats
            DrawFrontKickPleat(0)
        End If

    End Sub

    ''' <summary>
    ''' Princess panel back. Its hemline total is built the same way as the front's.
    ''' </summary>
    Friend Sub SkirtBackPrincessPanelHemShapes(ByVal CbHem As Point2d, ByVal BCenterHem As Point2d, ByVal BPanelHem As Point2d, ByVal WaistLeftDart As Point2d, ByVal WaistRightDart As Point2d, ByVal SideWaistRightDart As Point2d, ByVal SideWaistLeftDart As Point2d, ByVal BLDartPoint As Point2d, ByVal SideBLDartPoint As Point2d, ByVal BSideHem As Point2d)

        Dim BPanelHemlineLen As Double
        'draws the back darts
        GetLayer(iLayerNum, colLayerColor, 6)
        Select Case giComponentFlag
            Case 1, 3 'front and sleeves
                AddLineBP(SideBLDartPoint, SideWaistRightDart)
                FilledRectangleMarking(SideBLDartPoint) 'dart point
        End Select
        If udtStyle.SsBoxPleat = True Then
            DrawPrincessSkirtBackSideBoxPleat(SideBLDartPoint, BPanelHem)
        Else
            ' The panel line is drawn only when the hem lies below the side dart point (Y is
            ' smaller). Otherwise nothing is drawn.
            If BPanelHem.Y < SideBLDartPoint.Y Then
                AddLineBP(BPanelHem, SideBLDartPoint)
            End If
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BSideHem, BPanelHem)
        Else
            DrawHemline(BSideHem, BPanelHem)
        End If

        ' The side-to-panel chord is kept for the total.
        BPanelHemlineLen = LINELENGTH(BSideHem, BPanelHem)

        GetLayer(iLayerNum, colLayerColor, 8)
        Select Case giComponentFlag
            Case 1, 3 'front and sleeves
                AddLineBP(SideBLDartPoint, SideWaistLeftDart)
                AddLineBP(BLDartPoint, WaistRightDart)
                FilledRectangleMarking(BLDartPoint) 'dart point
                FilledRectangleMarking(SideBLDartPoint) 'dart point
        End Select

        If udtStyle.SsBoxPleat = True Then
            DrawPrincessSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
        Else
            If BCenterHem.Y < SideBLDartPoint.Y Then
                AddLineBP(BCenterHem, BLDartPoint)
            End If
        End If
        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(SideBLDartPoint, BPanelHem)
        Else
            If BPanelHem.Y < SideBLDartPoint.Y Then
                AddLineBP(BPanelHem, SideBLDartPoint)
            End If
        End If
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BPanelHem, BCenterHem)
        Else
            DrawHemline(BPanelHem, BCenterHem)
        End If

        ' Panel-to-centre chord plus the side-to-panel chord.
        gdBHemline = LINELENGTH(BPanelHem, BCenterHem) + BPanelHemlineLen

        'draws the forward dart
        GetLayer(iLayerNum, colLayerColor, 2)
        Select Case giComponentFlag
            Case 1, 3 'front and sleeves
                AddLineBP(BLDartPoint, WaistLeftDart)
                FilledRectangleMarking(BLDartPoint) 'dart point
        End Select

        If udtStyle.SsBoxPleat = True Then
            DrawSkirtBackSideBoxPleat(BLDartPoint, BCenterHem)
        Else
            If BCenterHem.Y < SideBLDartPoint.Y Then
                AddLineBP(BCenterHem, BLDartPoint)
            End If
        End If

        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(CbHem, BCenterHem)
        Else
            DrawHemline(CbHem, BCenterHem)
        End If

        ' Adds the CB segment and the back extension to finish the back hemline length.
        gdBHemline = gdBHemline + LINELENGTH(BCenterHem, CbHem) + gdBHemlineExt

        'draws straight hemlines for center backs
        If udtSetting.SeamAll > 0 Then
            Select Case udtStyleText.HemlineTreatment

                Case "None" 'center back hemline
                    DrawStraightPrincessPanelBackHemline(CbHem, BCenterHem, BPanelHem, BSideHem)

            End Select
        End If

    End Sub


End Module
