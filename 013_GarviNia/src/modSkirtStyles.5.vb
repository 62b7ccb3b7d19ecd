Option Strict Off
Option Explicit On

Partial Module modSkirtStyles

    '************************************************************
    ' Procedure : PullOnSkirtFront
    ' Purpose   : Draws a Pull On Skirt Front Pattern Piece
    ' Date      : 
    ' Inputs    : LayerNum
    ' Outputs   : None
    ' Returns   : None
    '************************************************************
    Friend Sub PullOnSkirtFront()

        Try
            ' Read the drawing layer properties from *.eds file
            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' Calculate & Get the Skirt Cfont, Cback, side width points
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                    FDart, BDart)
            ' Set appropriate side hip or side waist x co-ordinate to the other
            If Math.Abs(FSideWaist.X) > Math.Abs(FSideHip.X) Then
                ' Both side points take whichever X has the larger absolute value, so the side
                ' seam from waist to hip is vertical. For example, waist -9.5 and hip -10.25 both
                ' become -10.25. On a tie, the waist takes the hip's X.
                FSideHip.X = FSideWaist.X
            Else
                FSideWaist.X = FSideHip.X
            End If

            ' Get the hemline shape
            Select Case udtStyle.HemShape
                Case 8
                    ' fish tail hemline               
                    Call GetFrontFishTailHem(CfHem, FSideHem)

                Case Else
                    ' circular hemline
                    ' get the height of the skirt's center front at the hemline
                    Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select
            ' Draw the front center closure for the skirt
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            'draw the hip curve, need to first make two points
            If CfWaistPt.Y = FSideWaist.Y Then
                ' draw straight line for front side waist
                Call AddLineBP(CfWaistPt, FSideWaist)
            Else
                'draw curve for front side waist
                dpP0.X = CfWaistPt.X - 3 : dpP0.Y = CfWaistPt.Y
                ' A curve is drawn only when center front and side waist differ in height. Its
                ' guide point is 3 units in -X from center front, at center front height.
                Call AddArcBP(CfWaistPt, dpP0, FSideWaist)
            End If

            ' This is the straight distance between the two waist points, so when the arc above is
            ' drawn the stored length is the chord, not the curve.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            ' if remove any hemline add to hem allowance distance line
            If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth

            ' Get the hemline sweep or flare
            Select Case udtStyle.HemlineSweep
                Case 1
                    ' straight hemline
                    Select Case udtStyle.LClosure
                        Case 21
                            ' open fly with no zipper
                            Call DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                    If udtStyle.SsBoxPleat Then
                        ' open side seam box pleat
                        Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                    Else
                        Call AddLineBP(FSideHip, FSideHem)
                    End If
                    ' get any train for the hemline shape
                    Select Case udtStyle.TrainStyle
                        Case 1
                            ' straight train shape
                            Call CutOnTrainStraightFront(CfHem, FSideHem)
                        Case Else
                            ' get the skirts hem shapes
                            Call SkirtFrontHemShapes(CfHem, FSideHem)
                    End Select

                    ' add the seam allowance to the front side
                    If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

                Case 2
                    ' flared hemline
                    ' get the flare or sweep angle
                    dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)

                    ' The flare angle above was measured using the FSideHem from the hemline step,
                    ' before that point is replaced. dpP1 is the point straight below the side hip
                    ' at hem level (Y 0).
                    dpP1.X = FSideHip.X : dpP1.Y = 0
                    LegLength = LINELENGTH(FSideWaist, dpP1)
                    ' LegLength, the side waist to hem-level distance, is passed together with
                    ' -dAngle. The back passes +dAngle at this step.
                    Call LinePt(FSideWaist, dpP1, LegLength, -dAngle, FSideHem)

                    Call AddLineBP(FSideWaist, FSideHem)

                    ' The hem curve passes through this guide point. gdFHemline below measures the
                    ' arc through the same three points, so change them together.
                    dpP1.X = -3 : dpP1.Y = 0
                    Call DrawHemlineCurve(FSideHem, dpP1, CfHem)
                   
                    ' get the front hemline length
                    gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
                    ' add the seam allowance to the side
                    If udtSetting.SeamAll > 0 Then
                        Call DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, 0)
                        Call AddSeams(108, colLFront, True)
                    End If

                Case 3
                    ' smile hemline (scooped hemline)
                    FSideHem.X = FSideHip.X + 1 : FSideHem.Y = 0
                    ' The side line runs straight from the waist to hem level, ending at an X one
                    ' greater than the side hip. No separate hip point is drawn.
                    Call AddLineBP(FSideWaist, FSideHem)
                    ' get any train for the hemline shape
                    Select Case udtStyle.TrainStyle
                        Case 1
                            ' straight train shape
                            Call CutOnTrainStraightFront(CfHem, FSideHem)
                        Case Else
                            ' get the skirts hem shapes
                            Call SkirtFrontHemShapes(CfHem, FSideHem)
                    End Select

                    ' add the seam allowance to the front side
                    If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            End Select

            If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            ' if define a front kick pleat
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            'Add the Piece Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 2
            ' DrawStyleText takes no name argument, so gsPieceName must be set first. 108 is the
            ' same piece id that AddSeams uses for the front.
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' Only the front subs catch errors, and they stop at the failing step. The back subs
            ' have no handler, so a failure there reaches the caller.
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub
    '************************************************************
    ' Procedure : PullOnSkirtBack
    ' Purpose   : Draws a Pull On Skirt Back Pattern Piece
    ' Date      : 
    ' Inputs    : LayerNum
    ' Outputs   : None
    ' Returns   : None
    '************************************************************
    Friend Sub PullOnSkirtBack()

        ' Read the drawing layer properties from *.eds file
        Call GetLayer(iLayerNum, colLayerColor, 2)

        'Calculate & Get the Skirt Front,Back and Side width points
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                FDart, BDart)

        ' set appropriate side hip or side waist x co-ordinate to the other
        If Math.Abs(BSideWaist.X) > Math.Abs(BSideHip.X) Then
            ' Here both back side points take whichever X has the smaller absolute value, which
            ' again gives a vertical side seam from waist to hip. For example, -10.5 and -10.0
            ' both become -10.0.
            BSideWaist.X = BSideHip.X
        Else
            BSideHip.X = BSideWaist.X
        End If

        ' Get the hemline of the Skirt back 
        Select Case udtStyle.HemShape
            Case 8
                ' fish tail hemline                
                Call GetBackFishTailHem(CbHem, BSideHem)
            Case Else
                ' circular kem
                ' get the height of the skirt's center back at the hemline
                Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        ' Draw the back center closure for the skirt
        Call SkirtBackSeams(CbWaistPt, CbHem)

        'Draw Back Waist curve, need to first make two points
        If CbWaistPt.Y = BSideWaist.Y Then
            ' draw straight line for front side waist
            Call AddLineBP(CbWaistPt, BSideWaist)
        Else
            'draw curve for back side waist
            dpP0.X = CbWaistPt.X + 3 : dpP0.Y = CbWaistPt.Y
            ' The back guide point is 3 units in +X from center back, the mirror of the front's
            ' -3.
            Call AddArcBP(CbWaistPt, dpP0, BSideWaist)

        End If
        ' calculated back waist length
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        ' get the position of the back kick pleat
        If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
            ' drawing back kick pleat
            Call DrawBackKickPleat(0)
        End If

        ' if remove any hemline add to hem allowance distance line
        If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth

        ' Get the hemline sweep or flare
        Select Case udtStyle.HemlineSweep
            Case 1
                ' straight hemline
                Select Case udtStyle.LClosure
                    Case 21
                        ' open fly with no zipper
                        Call DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        Call AddLineBP(BSideWaist, BSideHip)
                End Select
                If udtStyle.SsBoxPleat Then
                    ' open side seam box pleat
                    Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
                Else
                    Call AddLineBP(BSideHip, BSideHem)
                End If
                ' get any train for the side back hemline shape
                Select Case udtStyle.TrainStyle
                    Case 1
                        ' straight train shape
                        Call CutOnTrainStraightBack(CbHem, BSideHem)
                    Case Else
                        Call SkirtBackHemShapes(CbHem, BSideHem)
                End Select

                ' add the seam allowance to the back side
                If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

            Case 2
                ' flared hemline
                BSideHem.X = BSideHip.X
                ' BSideHem is first reset to straight below the side hip at hem level, so the
                ' back's flare angle and LegLength are both measured from that vertical line, not
                ' from the hemline step's point.
                BSideHem.Y = 0
                ' get the flare or sweep angle
                dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

                LegLength = LINELENGTH(BSideWaist, BSideHem)

                Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

                Call AddLineBP(BSideWaist, BSideHem)

                ' The guide point sits 3 units in from -gdBodyWidth. gdBHemline below measures the
                ' arc through the same three points, so keep them in step.
                dpP1.X = -(gdBodyWidth - 3) : dpP1.Y = 0
                Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
              
                ' get the back hemline length
                gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                ' add the seam allowance to the Back
                If udtSetting.SeamAll > 0 Then
                    Call DrawSheathFlaredBackHemline(BSideWaist, BSideHem, 0)
                    Call AddSeams(112, colLBack, True)
                End If

            Case 3
                ' smile hemline (scooped hemline)
                BSideHem.X = BSideHip.X - 1 : BSideHem.Y = 0
                ' BSideHem is moved to 1 less than the side hip X, so the train or hem shape below
                ' starts from this new side point.
                Call AddLineBP(BSideWaist, BSideHem)
                ' get any train for the back hemline shape
                Select Case udtStyle.TrainStyle
                    Case 1
                        ' straight train shape
                        Call CutOnTrainStraightBack(CbHem, BSideHem)
                    Case Else
                        Call SkirtBackHemShapes(CbHem, BSideHem)
                End Select

                ' add the seam allowance to the back side
                If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

        End Select

        dpP0.X = -(gdBodyWidth - 4) : dpP0.Y = CbWaistPt.Y - 2
        ' gsPieceName must be set before DrawText. 112 matches the id used by AddSeams and
        ' SeparatePieces for the back.
        gsPieceName = "Skirt Back"

        ' The label is drawn before dpP0 is overwritten with the separation offset. Reordering
        ' these calls would move the label.
        Call DrawText(dpP0, 112)
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub
    '************************************************************
    ' Procedure : HipHuggerSkirtFront
    ' Purpose   : Draws a hip hugger skirt front pattern piece
    ' Date      : 
    ' Inputs    : LayerNum
    ' Outputs   : None
    ' Returns   : None
    '************************************************************
    Friend Sub HipHuggerSkirtFront()

        Try
            ' read the drawing layer properties from *.eds file
            Call GetLayer(iLayerNum, colLayerColor, 1)

            'calculate & get the skirt cfont, cback, side width points
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                    FDart, BDart)

            ' get the hemline shape
            Select Case udtStyle.HemShape
                Case 8
                    ' fish tail hemline
                    Call GetFrontFishTailHem(CfHem, FSideHem)

                Case Else
                    ' circular hemline
                    ' get the height of the skirt's center front at the hemline
                    Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            ' draw the front center closure for the skirt
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' draw front waist
            dpP1.X = 0 : dpP1.Y = CfWaistPt.Y
            Call AddLineBP(FSideWaist, CfWaistPt)
          
            ' calculated front waist length
            gdFWaistLength = LINELENGTH(FSideWaist, CfWaistPt)

            ' draw front hip curve
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' Unlike the pull-on pieces, the side waist and hip X are not aligned here. Instead,
            ' the side curves through a guide point 0.25 above the side hip.
            Call AddArcBP(FSideWaist, dpP1, FSideHip)

            ' draw reverence marking for hip darts
            Call FilledRectangleMarking(FSideHip)

            If udtStyle.SsBoxPleat Then
                ' open side seam box pleat
                Call DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                Call AddLineBP(FSideHip, FSideHem)
            End If

            ' get the skirts hem shapes
            Call SkirtFrontHemShapes(CfHem, FSideHem)

            If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            ' if define a front kick pleat
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            ' add the seam allowance to the front
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            'add the piece name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub
    '************************************************************
    ' Procedure : HipHuggerSkirtBack
    ' Purpose   : Draws a hip hugger skirt back pattern piece
    ' Date      :
    ' Inputs    : LayerNum
    ' Outputs   : None
    ' Returns   : None
    '************************************************************
    Friend Sub HipHuggerSkirtBack()

        'Read the drawing layer properties from *.eds file
        Call GetLayer(iLayerNum, colLayerColor, 2)

        'Calculate & Get the Skirt Front,Back and Side width points
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                FDart, BDart)

        ' get the hemline shape
        Select Case udtStyle.HemShape
            Case 8
                ' fish tail hemline               
                Call GetBackFishTailHem(CbHem, BSideHem)

            Case Else
                ' circular kem
                ' get the height of the skirt's center back at the hemline
                Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        'Draw the back center closure for the skurt
        Call SkirtBackSeams(CbWaistPt, CbHem)

        ' draw back skirt waist line
        Call AddLineBP(CbWaistPt, BSideWaist)
        ' calculated back waist length
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        ' draw back hip curve
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        ' The back side uses the same curve as the front, with its guide point 0.25 above the back
        ' side hip.
        Call AddArcBP(BSideWaist, dpP1, BSideHip)

        If udtStyle.SsBoxPleat Then
            ' open side seam box pleat
            Call DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            Call AddLineBP(BSideHip, BSideHem)
        End If

        ' draw reverence marking for back hip darts
        Call FilledRectangleMarking(BSideHip)

        ' draw the hem shapes for the back
        Call SkirtBackHemShapes(CbHem, BSideHem)

        ' add the seam allowance to the back 
        If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 6

        gsPieceName = "Skirt Back"

        Call DrawText(dpP0, 112)

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(112, dpP0)

    End Sub
    '************************************************************
    ' Procedure : InsetPleatsSkirtSideFront
    ' Purpose   : Draws an Skirt Side Front Pattern Piece with an
    '             attached fabric inset panel
    ' Date      : 
    'THIS SURPRISED ME FRONT SWEEP IS NOT ENABLED
    '************************************************************
    Friend Sub InsetPleatsSkirtSideFront()

        Try

            ' read the drawing layer properties from *.eds file
            Call GetLayer(iLayerNum, colLayerColor, 1)

            ' get the skirt waist and hip widths and darts
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, 
                                    BWaist, FDart, BDart)
            ' calculate the front pleat length 
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' draw the front pleats or side gore closures
            Call SkirtFrontSeams(CfWaistPt, CfHem)
    
            ' draw the elastic waist darts
            Select Case udtStyle.LWaist
                Case 8
                    ' elastic waist
                    Call DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case Else
                    ' get and draw the number and style of darts in the waist
                    If udtStyle.NumFWaistDarts = 1 Then
                        Call DrawOneFrontSkirtDart()
                    ElseIf udtStyle.NumFWaistDarts = 2 Then
                        Call DrawTwoFrontSkirtDarts()
                    ElseIf udtStyle.NumFWaistDarts = 3 Then
                        Call DrawThreeFrontSkirtDarts()
                    End If

            End Select

            ' get the inset height for either to the side hip or optionally
            ' to udtSetting.KickPleatHeight points for a Kick Pleat style of hemline
            dPanelHeight = udtSetting.KickPleatHeight
            ' get the inset height height of the skirt side at the side hip point or
            ' the udtSetting.KickPleatHeight height, whichever is smaller
            If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

            ' The inset's inner edge sits the front center width plus the whole front dart in from
            ' X 0. For example, FCwd 4 and FDart 1 give -5.
            DartPt1.X = -(FCwd + FDart)

            ' draw the side hip curve
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            Call AddArcBP(FSideWaist, dpP1, FSideHip)
            ' draw the inset panel
            dpP0.X = FSideHip.X : dpP0.Y = dPanelHeight
            ' When the kick pleat height was capped to FSideHip.Y, this line has zero length.
            Call AddLineBP(FSideHip, dpP0)
            dpP0.X = FSideHip.X : dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X : dpP1.Y = dPanelHeight
            Call AddLineBP(dpP0, dpP1)
                
            ' FInsetLength is the panel width, |FSideHip.X - DartPt1.X|. For example, -9 and -5
            ' give 4. The back piece reads it for its separation offset.
            FInsetLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = DartPt1.X : dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X : dpP1.Y = 0
            Call AddLineBP(dpP0, dpP1)
            ' FSideHem moves to the panel's inner edge, so the hemline and gdHemLength cover only
            ' the part from there to center front.
            FSideHem.X = DartPt1.X : FSideHem.Y = 0

            ' draw the straight hemline for this style
            Call DrawHemline(FSideHem, CfHem)
                        
            ' get the hemline length
            gdHemLength = LINELENGTH(FSideHem, CfHem)
            ' get the positions for drawing the tuck in the crotch for seated figure
            If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            ' Add seam allowance to the front is necessary
            If udtSetting.SeamAll > 0 Then
                ' Draw the side seam and hem allowances
                Call DrawStraightFrontHemline(FSideHem)
            End If
            ' add the seam allowance to the front
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)

            ' if define a front kick pleat
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0)

            'add the piece name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub
    ' ************************************************************
    ' Procedure : InsetPleatsSkirtSideBack
    ' Purpose   : To Draws an Skirt Side Back Pattern Piece with 
    '             attached fabric inset panel
    ' Date      : 
    ' ************************************************************
    Friend Sub InsetPleatsSkirtSideBack()

        ' Read the drawing layer properties from *.eds file
        Call GetLayer(iLayerNum, colLayerColor, 2)

        'Calculate & Get the Skirt Front,Back and Side width points
        Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                FDart, BDart)

        ' get the back midline length
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
           
        ' draw the front pleats or side gore closures
        Call SkirtBackSeams(CbWaistPt, CbHem)

        ' draw the elastic waist darts
        Select Case udtStyle.LWaist
            Case 8
                ' elastic waist
                Call DrawElasticBackSkirtDarts(BSideWaist)
            Case Else
                ' get and draw the number and style of darts in the waist
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        Call DrawOneBackSkirtDart()
                    Case 2
                        Call DrawTwoBackSkirtDarts()
                    Case 3
                        Call DrawThreeBackSkirtDarts()
                End Select

        End Select

        ' The back inner edge uses half the back dart, measured in from -gdBodyWidth. For example,
        ' gdBodyWidth 20, BCwd 4 and BDart 1 give -15.5.
        BDartPt1.X = -(gdBodyWidth - (BCwd + (BDart / 2)))

        ' draw the side hip curve
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        Call AddArcBP(BSideWaist, dpP1, BSideHip)

        ' draw the inset panel
        dpP0.X = BSideHip.X : dpP0.Y = dPanelHeight
        ' dPanelHeight is not set in this sub. It holds what InsetPleatsSkirtSideFront last
        ' stored, already capped at the front side hip height, so the front must be drawn first.
        ' If it has not run, the field is still 0 and the panel lines are drawn at hem level.
        Call AddLineBP(BSideHip, dpP0)
        dpP0.X = BSideHip.X : dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X : dpP1.Y = dPanelHeight
        Call AddLineBP(dpP0, dpP1)
        BInsetLength = LINELENGTH(dpP0, dpP1)
        
        dpP0.X = BDartPt1.X : dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X : dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        
        BSideHem.X = BDartPt1.X : BSideHem.Y = 0

        ' draw the straight hemline for this style
        Call DrawHemline(CbHem, BSideHem)
        ' get the hemline length
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt

        ' Add seam allowance to the front is necessary
        If udtSetting.SeamAll > 0 Then
            ' Draw the side seam and hem allowances
            Call DrawStraightBackHemline(BSideHem)
            Call AddSeams(112, colLBack, True)
        End If

        ' get the position of the back kick pleat
        Select Case giGarmentType

            ' For garment types 3 and 16, the back kick pleat depends on BClosure = 1. For all
            ' other types it depends on LClosure = 4, as in PullOnSkirtBack.
            Case 3, 16
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    ' drawing back kick pleat
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then
                    ' drawing back kick pleat
                    Call DrawBackKickPleat(0)
                End If
        End Select


        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The back is moved by the front inset width plus seven pleat widths, so this also needs
        ' FInsetLength from InsetPleatsSkirtSideFront. For example, FInsetLength 5 and
        ' SkirtPleatWidth 1.5 give an X offset of -15.5 and no vertical shift.
        dpP0.X = -(FInsetLength + (7 * udtSetting.SkirtPleatWidth)) : dpP0.Y = 0

        ' SideseamInsetPanel runs only after the back has been moved apart.
        Call SeparatePieces(112, dpP0)

        ' change the length of this panel
        Call SideseamInsetPanel()

    End Sub
    '************************************************************
    ' Procedure : InsetPleatsSkirtFront
    ' Purpose   : Draws an Skirt Front Pattern Piece with the center
    '             at the waist from side seam along the leg.  It is
    '             mainly used with an optional Inset Pleats option
    '          
    '               BUT there's more.  This sub is also
    '               being used by
    '                                Skirt Wrap Straight
    '                                Skirt Wrap Envelope
    '                                Skirt Front HipHugger
    ' Date      : 
    '************************************************************
    Friend Sub InsetPleatsSkirtFront()

        Try
            ' read the drawing layer properties from *.eds file
            Call GetLayer(iLayerNum, colLayerColor, 1)

            'Calculate & Get the Skirt Front,Back and Side width points
            Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, _
                                    FDart, BDart)

            ' get the coordinates and label for the total of the skirt main dart(s)
            Call CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            ' calculate the length of the Skirt hemline using the F hip as the control point
            Call CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' draw the front pleats or side gore closures
            Call SkirtFrontSeams(CfWaistPt, CfHem)

            ' get the hemline center on the armscye point
            FCenterHem.X = DartPt1.X
            ' The center hem point takes the dart point's X at the center front hem height, so the
            ' line from the dart point down to it is vertical.
            FCenterHem.Y = CfHem.Y

            ' get the hip point 1/4" inside or below the hip point DART 
            FMidHip.X = FSideHip.X
            ' FMidHip lies 0.25 above the side hip and is the guide point for the waist-to-hip
            ' curve used when the waist is neither fitted nor straight-seamed.
            FMidHip.Y = FSideHip.Y + 0.25
            Select Case udtStyle.LWaist
                Case 3, 12
                    ' all straight seams in the waist 
                    FSideWaist.X = FSideHip.X
                    ' With LWaist 3 or 12, the side waist moves onto the hip X and both dart legs
                    ' move onto the dart point X, so every waist seam is straight. LWaist values
                    ' in neither Case list draw no waist line from CfWaistPt here.
                    LDart1.X = DartPt1.X
                    RDart1.X = DartPt1.X
                    Call DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
                Case 1, 2, 4, 6, 7, 8, 13
                    ' waistline seams cut on straight line or elastic
                    Call AddLineBP(CfWaistPt, RDart1)
            End Select

            ' add line between dart points
            Call AddLineBP(RDart1, DartPt1)

            ' add line to center hem and marking trangle
            Call AddLineBP(DartPt1, FCenterHem)
            Call FilledRectangleMarking(DartPt1)

            ' draws the armscye straight line from center hemline to side seam
            dpP1.X = DartPt1.X : dpP1.Y = 0

            ' The front (108) and the side front (109) meet on the vertical at DartPt1.X. This
            ' hemline reaches it from the center front; the later one reaches it from the side
            ' seam.
            Call DrawHemline(CfHem, dpP1)

            ' option to draw a seated figure in the crotch area
            If udtMeas.SeatedFigure Then
                dpP0.X = CfWaistPt.X : dpP0.Y = FSideHip.Y
                dpP1.X = DartPt1.X : dpP1.Y = FSideHip.Y
                Call DrawDartCenter(dpP0, dpP1)
                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y + 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y + 0.5
                Call DrawMarkings(dpP0, dpP1)
                dpP0.X = DartPt1.X : dpP0.Y = FSideHip.Y - 0.5
                dpP1.X = CfWaistPt.X : dpP1.Y = FSideHip.Y - 0.5
                Call DrawMarkings(dpP0, dpP1)
            End If

            ' Draw lines between waist and dart points
            Call GetLayer(iLayerNum, colLayerColor, 7)
            ' Because GetLayer was called with 7 just above, the lines from here on use that
            ' layer's properties instead of layer 1's.
            If giGarmentType = 3 Then
                ' open slit
                ' draw a line between side waist and dart point 1 if not a slit at the end of dart
                If Not udtStyle.ULength = 3 Then Call AddLineBP(FSideWaist, LDart1)
            Else
                ' open slit
                Select Case udtStyle.LWaist
                    Case 1, 2, 4, 6, 7, 8, 9, 13
                        ' waistline seams cut on straight line or elastic
                        Call AddLineBP(FSideWaist, LDart1)
                End Select
            End If

            ' draw a line between the dart points
            Call AddLineBP(LDart1, DartPt1) : Call FilledRectangleMarking(DartPt1)

            ' just draw straight from the Waist to the Hip 
            ' if the Waist is fitted
            Select Case udtStyle.WaistFit
                Case 2
                    If udtStyle.LClosure = 21 Then
                        ' open fly with no zipper
                        Call DrawMarkings(FSideWaist, FSideHip)
                    Else
                        Call AddLineBP(FSideWaist, FSideHip)
                    End If
                Case Else
                    ' straight from waist to hip for optional paneled line
                    Select Case udtStyle.LWaist
                        ' These are the same LWaist values that straightened the waist above, so
                        ' the side stays a straight line to match.
                        Case 3, 12
                            Call AddLineBP(FSideWaist, FSideHip)
                          
                        Case Else
                            ' get curves from waist to hip points with flat cammer(also F dart)
                            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                    End Select
            End Select

            ' draw a line between the Front Dart and the center hem point
            Call AddLineBP(DartPt1, FCenterHem)

            ' get the Front lower side intersection with the horizontal line
            ' draed to the front center point from the front side seam
            FSideHem.X = FSideHip.X : FSideHem.Y = 0
            ' draw line from hip point to 0 along the side seam line
            Call AddLineBP(FSideHip, FSideHem)
            ' draw a reference marking at the hip dart
            Call FilledRectangleMarking(FSideHip)
            Call DrawHemline(FSideHem, FCenterHem)

            ' option to draw a seated figure in the crotch area
            If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(DartPt1, FSideHip)

            ' Add seam allowance to the front and side front is necessary
            If udtSetting.SeamAll > 0 Then
                ' Draw the side seam and hem allowances for the front
                Call AddSeams(108, colLFront, True)
                ' The side front hem allowance is drawn between the two AddSeams calls, after the
                ' front's seams and before the side front's.
                Call DrawStraightSideFrontHemline(DartPt1.X, FSideHip, 0)
                Call AddSeams(109, colLSFront, True)
            End If

            ' Add the front piece name
            dpP0.X = DartPt1.X + 0.5 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call DrawStyleText(dpP0, 108)

            ' draw the front side piece name
            dpP0.X = FSideHip.X + 2 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            Call DrawText(dpP0, 109)
            ' Only the side front piece (109) is moved apart; the front (108) stays where it was
            ' drawn. dpP0 is reused for the offset after the label.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(109, dpP0)
           
        Catch ex As Exception
            Dim msg As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(msg, ex)
        End Try

    End Sub
End Module
