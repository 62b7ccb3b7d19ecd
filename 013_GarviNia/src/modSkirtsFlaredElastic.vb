' Builds the front and back pattern pieces for elastic-waist skirts in three families: flared,
' A-line, and gored flared skirts with one or two seams per half. Every routine keeps the same
' order: pick a drawing layer, load the base skirt points and widths through GetSkirtDimensions,
' compute the dart point and base hem, and add the center extensions. It then swings side and dart
' lines about dart or hip points by a flare angle and draws them, followed by grainlines, hem
' allowance, seams, labels and, for all but the flared and A-line fronts, separated copies. All
' routines share the module's private point and length fields and the scratch points dpP0 and
' dpP1, so values left by one step feed the next. HipCurveLength and gdHemLength carry from one
' routine to another, and the measured results go into shared totals such as gdFWaistLength,
' gdFHemline, gdBWaistLength and gdBHemline.
Option Strict Off
Option Explicit On

Module modSkirtsFlaredElastic
    '*****************************************************************************
    ' OVERVIEW: variables and routines for creating skirt block based wear.
    '  - ELASTIC skirts adding base wear styles.
    '*****************************************************************************
    '-------------------------------------------------------------
    '*************************************
    ' - SKIRT FLARED FRONT AND BACK
    '*************************************
    Private iLayerNum As Integer = -1
    Private colLayerColor As Drawing.Color
    '*************************************
    ' - ELASTIC SKIRTS
    '*************************************
    '-------------------------------------------------------------
    Private dpP0, dpP1 As modStructures.Point2d
    '-------------------------------------------------------------
    ' Flared
    Private dSideHemLength As Double
    ''' <summary>
    ''' Hem arc lengths of the side panel and the center panel in the ten-gored routines. Each of
    ''' those routines adds both values to the main piece's hem arc and to gdFHemlineExt or
    ''' gdBHemlineExt to get the total hemline.
    ''' </summary>
    Private dCenterHemLength As Double
    ''' <summary>
    ''' Hem-end points of the split seams in the gored routines. Each starts at the dart point's X
    ''' on Y = 0 and is then swung about the dart point or a lowered pivot by the flare angle.
    ''' </summary>
    Private SideFrontHem As modStructures.Point2d
    Private SideBackHem As modStructures.Point2d
    Private FCenterHem As modStructures.Point2d
    Private FPanelHem As modStructures.Point2d
    Private BCenterHem As modStructures.Point2d
    Private BPanelHem As modStructures.Point2d
    ''' <summary>
    ''' Center front and center back hem points, set by CalcFrontSkirtHemline and
    ''' CalcBackSkirtHemline. In the flared and A-line routines they are one end of each hem curve.
    ''' </summary>
    Private CfHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    '-------------------------------------------------------------
    ' AlineElastic
    Private HipCurveLength As Double
    ''' <summary>
    ''' Side-seam hem points. They come from the hemline calculation and are then recomputed by
    ''' rotation and, in some routines, by Locate, so their final place depends on the flare angle
    ''' and on the finished length.
    ''' </summary>
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    '-------------------------------------------------------------
    'BaseWear
    Private BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Base waist and hip corners and the two center waist points. GetSkirtDimensions loads them,
    ''' together with the widths below, at the start of every routine.
    ''' </summary>
    Private FSideHip As modStructures.Point2d
    Private BSideHip As modStructures.Point2d
    Private CfWaistPt As modStructures.Point2d
    Private CbWaistPt As modStructures.Point2d

    ''' <summary>
    ''' Middle points for the hip curve, set a quarter inch above the side hip point. They give
    ''' AddArcBP a third point, so the waist-to-hip seam drawn through it is an arc rather than a
    ''' line.
    ''' </summary>
    Private FMidHip As modStructures.Point2d
    Private BMidHip As modStructures.Point2d

    ''' <summary>
    ''' Waist widths, center widths and dart amounts for front and back. The A-line routines place
    ''' the side waist at FWaist - FCwd or BWaist - BCwd along the waist arc; for example, FWaist
    ''' 7.5 and FCwd 3 put it 4.5 from the dart leg.
    ''' </summary>
    Private FWaist As Double
    Private BWaist As Double
    Private BCwd As Double
    Private BDart As Double
    Private FDart As Double
    ''' <summary>
    ''' Scratch distance, set to a pivot-to-point length just before each LinePt call so that the
    ''' moved point keeps its distance from the pivot while it is turned.
    ''' </summary>
    Private LegLength As Double
    Private FSideWaist As modStructures.Point2d
    ''' <summary>
    ''' RDart and LDart are the two waist ends of each dart, and DartPt1 and DartPt2 are the dart
    ''' points. They are filled by the one-dart and two-dart point calculations.
    ''' </summary>
    Private RDart1 As modStructures.Point2d
    Private RDart2 As modStructures.Point2d
    Private LDart1 As modStructures.Point2d
    Private LDart2 As modStructures.Point2d
    Private DartPt1 As modStructures.Point2d
    Private DartPt2 As modStructures.Point2d
    ''' <summary>
    ''' Rotation angle shared within a routine. It is set in the side-seam block and read again
    ''' unchanged when the center pieces are swung later, so the side and center seams of one skirt
    ''' turn by the same amount.
    ''' </summary>
    Private dAngle As Double
    Private FCwd As Double
    '-------------------------------------------------------------
    ' Draw Style Pattern Skirt Front
    Friend Sub FlaredElasticSkirtFront()
        ' Draws the flared elastic skirt front. The side waist is swung about the dart point by an
        ' angle taken from HemFlare, and the side seam is rebuilt from that new waist point to the
        ' finished length. The hem, grainlines, allowance, seams and label follow. The routine
        ' writes gdFWaistLength and gdFHemline for later use. An exception is passed with this
        ' routine's name to GeneralError; the Catch itself does not rethrow.
        Try
            '---------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 1)
            '---------------------------------------------------------
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            '-----------------------------------------------------
            ' Draw DartPt1
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            '---------------------------------------------------------
            ' Draw base Hemline
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            '---------------------------------------------------------
            ' Draw Front Extensions
            SkirtFrontSeams(CfWaistPt, CfHem)
            '--------------------------------------------------------------------------------
            FSideWaist.X = FSideHip.X
            '-----------------------------------------------------
            ' Calculate angle at waist casing due to FlareDepth
            dpP1.X = 0.0#
            ' The flare angle is HemFlare taken against the segment from the center front waist to
            ' the origin, since dpP1 is cleared to 0,0 here. The front turns by -dAngle and the
            ' back by +dAngle, which mirrors the two halves.
            dpP1.Y = 0.0#
            dAngle = INCHtoRAD(CfWaistPt, dpP1, udtSetting.HemFlare)
            '-----------------------------------------------------
            ' Calculate FSideWaist
            LegLength = LINELENGTH(DartPt1, FSideWaist)
            ' The length is set to the current DartPt1-to-side-waist distance, so LinePt swings
            ' FSideWaist about DartPt1 by -dAngle. gdFWaistLength is then the straight distance
            ' from the center front waist to the moved point.
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            '--------------------------------------------------------
            ' Calculate FSideHem
            LegLength = LINELENGTH(FSideHip, FSideWaist)
            ' The new hem direction comes from turning the hip point about the new side waist.
            ' Locate then sets the hem at FinLength - SsDrop from the waist; for example,
            ' FinLength 24 and SsDrop 0.5 give a side seam 23.5 long.
            LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
            Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
            '---------------------------------------------------------------
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)
            ' FSideHip has just been re-placed HipDepth down the new side seam, so FSideHem must
            ' be final before that step. LWaist 3 or 12 hands the waist and side to
            ' DrawSkirtFrontCasing, 15 draws the waist line and a side placket, and any other code
            ' draws a plain waist line.
            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 15
                    AddLineBP(CfWaistPt, FSideWaist)
                    FrontSidePlacketClosure(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            ' The hip notch is marked at the relocated hip point, whatever the waist code.
            FilledRectangleMarking(FSideHip)
            '------------------------------------------------------------------
            Select Case udtStyle.LClosure
                ' LClosure 21, or LWaist 15 with any other closure, splits the side seam at the
                ' hip: the waist-to-hip part goes through DrawMarkings and only the hip-to-hem
                ' part is a plain line. Otherwise the whole side seam is one line.
                Case 21
                    DrawMarkings(FSideWaist, FSideHip)
                    AddLineBP(FSideHip, FSideHem)
                Case Else
                    Select Case udtStyle.LWaist
                        Case 15
                            DrawMarkings(FSideWaist, FSideHip)
                            AddLineBP(FSideHip, FSideHem)
                        Case Else
                            AddLineBP(FSideWaist, FSideHem)
                    End Select
            End Select
            '-------------------------------------------------------
            ' Create HemFold line at the hem
            dpP1.X = -0.25
            dpP1.Y = 0.0#
            ' The hem bends through a middle point a quarter inch left of X = 0 on Y = 0. Straight
            ' wrap shapes use DrawHemlineCurve and the four listed shapes use AddArcBP. Any other
            ' shape draws no hem, yet gdFHemline is still measured along the same three points.
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    AddArcBP(FSideHem, dpP1, CfHem)
                Case Else
            End Select
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            '-------------------------------------------------------
            ' Reference Grainline
            dpP0.X = FSideHip.X / 2.0#
            ' The grainline sits at half the hip X and runs from 2 below the center front waist
            ' level down to Y = 2.
            dpP0.Y = CfWaistPt.Y - 2.0#
            dpP1.X = FSideHip.X / 2.0#
            dpP1.Y = 2.0#
            'draw grainline
            DrawGrainline(dpP0, dpP1)
            '------------------------------------------------------
            ' Draw 45 angle reference line
            dpP0.X = FSideHip.X / 2.0#
            ' The bias reference is a vertical segment at the same X, from 3 above to 5 below the
            ' hip level, handed to DrawBiasGrainline with -gd45Angle.
            dpP0.Y = FSideHip.Y + 3.0#
            dpP1.X = FSideHip.X / 2.0#
            dpP1.Y = FSideHip.Y - 5.0#
            ' 45 degree angle line
            DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
            '-------------------------------------------------------
            ' Draw HEMLINE ALLOWANCE
            If udtSetting.SeamAll > 0.0# Then
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                    Case Else
                        'Do nothing
                End Select
                AddSeams(108, colLFront, True)
            End If
            '-------------------------------------------------------
            dpP0.X = -4.0#
            ' The label goes 4 left of X = 0 and 4 below the center front waist, with gsPieceName
            ' set just before the text call.
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            ' The routine name is read by reflection so that GeneralError can report where the
            ' exception came from.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    '-------------------------------------------------------------
    ' Draw Flaring Back Skirt Pattern
    '-------------------------------------------------------------------------------------
    Friend Sub FlaredElasticSkirtBack()
        '---------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 2)
        '---------------------------------------------------------
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        '-----------------------------------------------------
        ' Draw DartPt1
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        '---------------------------------------------------------
        ' Draw base Hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        '---------------------------------------------------------
        ' Draw Back Extensions
        SkirtBackSeams(CbWaistPt, CbHem)
        '---------------------------------------------------------
        BSideWaist.X = BSideHip.X
        '-----------------------------------------------------
        ' Calculate angle at waist casing due to FlareDepth
        dpP1.X = 0.0#
        ' Mirrors the flared front for the back: the same dimension load, dart point, hem and
        ' extensions, but the side waist and hem are swung by +dAngle instead of -dAngle. The
        ' angle is taken from the center back waist to the origin. There is no Try block, so an
        ' exception here reaches the caller.
        dpP1.Y = 0.0#
        dAngle = INCHtoRAD(CbWaistPt, dpP1, udtSetting.HemFlare)
        '-----------------------------------------------------
        ' Calculate BSideWaist
        LegLength = LINELENGTH(DartPt1, BSideWaist)
        LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        '--------------------------------------------------------
        ' Calculate BSideHem
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
        ' The back side seam uses the same FinLength - SsDrop rule as the front, so with the same
        ' settings both side seams get the same length before the hip point is moved down them.
        Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
        '------------------------------------------------------------
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, BSideHip)
        '-------------------------------------------------------------------------------------
        Select Case udtStyle.LWaist
            ' The LWaist codes match the front, with DrawSkirtBackCasing and
            ' BackSidePlacketClosure in place of their front counterparts.
            Case 3, 12
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 15
                AddLineBP(CbWaistPt, BSideWaist)
                BackSidePlacketClosure(BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
        End Select
        FilledRectangleMarking(BSideHip)
        '-------------------------------------------------------------------------------------
        Select Case udtStyle.LClosure
            ' Same split as the front: LClosure 21 or LWaist 15 marks waist-to-hip and draws only
            ' the hip-to-hem line.
            Case 21
                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)
            Case Else
                Select Case udtStyle.LWaist
                    Case 15
                        DrawMarkings(BSideWaist, BSideHip)
                        AddLineBP(BSideHip, BSideHem)
                    Case Else
                        AddLineBP(BSideWaist, BSideHem)
                End Select
        End Select
        '------------------------------------------------
        ' Create HemFold line at the hem
        dpP1.X = CbWaistPt.X + 0.25
        ' Unlike the front, the back hem always uses DrawHemlineCurve, whatever the
        ' SkirtWrapShape. Its middle point is a quarter inch right of the center back X, at the
        ' center back hem level.
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        '-------------------------------------------------------
        ' Reference Grainline
        dpP0.X = CbWaistPt.X + 3.0#
        ' The back grainline and bias line sit 3 right of the center back X rather than at half
        ' the hip width.
        dpP0.Y = CbWaistPt.Y - 2.0#
        dpP1.X = CbWaistPt.X + 3.0#
        dpP1.Y = 2.0#
        'draw grainline
        DrawGrainline(dpP0, dpP1)
        '------------------------------------------------------
        ' Draw 45 angle reference line
        dpP0.X = CbWaistPt.X + 3.0#
        dpP0.Y = BSideHip.Y + 3.0#
        dpP1.X = CbWaistPt.X + 3.0#
        dpP1.Y = BSideHip.Y - 5.0#
        ' 45 degree angle line
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        '-------------------------------------------------------------------
        If udtStyle.LClosure = 21 Then
            ' LClosure 21 adds the back button closure from the center back waist through the side
            ' waist to the side hip. A seated figure adds a hip dart marking between the side
            ' waist and side hip points.
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If
        '-------------------------------------------------------------------------------------
        ' Create Back hip dart marking
        If udtMeas.SeatedFigure Then
            DrawBackHipDart(BSideWaist, BSideHip)
        End If
        '-------------------------------------------------------------------------------------
        ' Draw HEMLINE ALLOWANCE
        If udtSetting.SeamAll > 0.0# Then
            ' With a positive SeamAll, the back always gets DrawSheathFlaredBackHemline, whatever
            ' the wrap shape, before the seams for piece 112.
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            AddSeams(112, colLBack, True)
        End If
        '--------------------------------------------------------------------
        dpP0.X = -(gdBodyWidth - 2.0#)
        ' The label X comes from gdBodyWidth: with gdBodyWidth 10 it sits at X = -8, 4 below the
        ' center back waist.
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        '----------------------------------------------------------------------
        ' Separate track only
        GetSeparatePiecesBackOffset(dpP0)
        ' A separated copy of piece 112 is placed at the offset that GetSeparatePiecesBackOffset
        ' leaves in dpP0.
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the A-line elastic skirt front by rotating about a dart point lowered to hip level.
    ''' The angle is half of what CalcAngle reports at that point between the two dart legs. The
    ''' side waist, hip and hem points are swung by that angle, the hip curve is refit to the arc
    ''' length it had before the swing, and the waist is redrawn as an arc of fixed length. Hem,
    ''' grainline, allowance, optional kick pleat and label follow.
    ''' </summary>
    Friend Sub ALineElasticSkirtFront()
        Try
            '---------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 1)
            '---------------------------------------------------------
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            '-----------------------------------------------------
            ' Draw DartPt1
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            '---------------------------------------------------------
            ' Draw base Hemline
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            '---------------------------------------------------------
            ' Draw Front Extensions
            SkirtFrontSeams(CfWaistPt, CfHem)
            '-------------------------------------------------------------
            FMidHip.X = FSideHip.X
            ' FMidHip starts a quarter inch above the side hip so that the waist-to-hip seam is an
            ' arc. HipCurveLength stores that arc's length before any point moves, and
            ' ALineElasticSkirtBack reuses it.
            FMidHip.Y = FSideHip.Y + 0.25

            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth
            HipCurveLength = LENGTHOFARC(FSideWaist, FMidHip, FSideHip)
            ' The dart point must already sit at hip level, as set just above, because it is the
            ' pivot. The rotation is half the angle between RDart1 and LDart1; for example, a 0.2
            ' radian dart gives dAngle 0.1.
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)
            dAngle = dAngle / 2.0#
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            ' The side waist swings about the dart point by -dAngle and keeps its distance from
            ' DartPt1.
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            ' Draw Waist
            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y
            ' The side waist is then slid to FWaist - FCwd along an arc that starts at LDart1 and
            ' passes a quarter inch left of it, which fixes the waist width after the swing.
            LocatePtArc(LDart1, dpP1, FSideWaist, FWaist - FCwd, FSideWaist)
            ' Draw Side Front      
            LegLength = LINELENGTH(FSideHip, DartPt1)
            ' The side hip and the middle hip swing about the dart point by the same -dAngle.
            LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(FMidHip, DartPt1)
            LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)
            ' The swing can change the waist-to-hip arc. FSideHip is therefore re-found at the
            ' saved HipCurveLength, and FMidHip a quarter inch short of it.
            LocatePtArc(FSideWaist, FMidHip, FSideHip, HipCurveLength, FSideHip)
            LocatePtArc(FSideWaist, FMidHip, FSideHip, HipCurveLength - 0.25, FMidHip)
            ' If the middle point ends up higher than the side waist, it is re-found with the
            ' negated length.
            If FMidHip.Y > FSideWaist.Y Then
                LocatePtArc(FSideWaist, FMidHip, FSideHip, -(HipCurveLength - 0.25), FMidHip)
            End If
            ' Draw Side Hem
            dpP0.X = FSideHip.X
            ' The side hem is the point on Y = 0 straight below the side hip, swung about the dart
            ' point by -dAngle. No length step follows, unlike the A-line back.
            dpP0.Y = 0.0#
            LegLength = LINELENGTH(DartPt1, dpP0)
            LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)
            ' Draw Waist
            dpP1.X = LDart1.X - 0.25
            dpP1.Y = LDart1.Y
            ' The waist is drawn as an arc from the center front through the quarter-inch point to
            ' the new side waist, and gdFWaistLength is measured along that same arc.
            AddArcBP(CfWaistPt, dpP1, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)

            AddArcBP(FSideWaist, FMidHip, FSideHip)
            AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)

            '-------------------------------------------------------
            ' Create HemFold line at the hem
            dpP1.X = -0.25
            dpP1.Y = 0.0#
            ' The hem curve bends through a point a quarter inch left of X = 0 on Y = 0.
            DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            '-------------------------------------------------------
            ' Reference Grainline
            dpP0.X = FSideHip.X / 2.0#
            dpP0.Y = CfWaistPt.Y - 2.0#
            dpP1.X = FSideHip.X / 2.0#
            dpP1.Y = 2.0#
            'draw grainline
            DrawGrainline(dpP0, dpP1)
            '-------------------------------------------------------
            ' Draw HEMLINE ALLOWANCE
            If udtSetting.SeamAll > 0.0# Then
                ' A positive SeamAll adds the front hem allowance and the seams for piece 108.
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                AddSeams(108, colLFront, True)
            End If
            '--------------------------------------------------------------------------
            Select Case giGarmentType
                ' The front kick pleat needs a closure code, HemlineTreatment 0 and FKickPleat
                ' together. Garment types 3 and 16 test UClosure = 3, and all other types test
                ' LClosure = 3.
                Case 3, 16
                    If udtStyle.UClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        DrawFrontKickPleat(0)
                    End If
                Case Else
                    If udtStyle.LClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        DrawFrontKickPleat(0)
                    End If
            End Select
            '--------------------------------------------------------------------------
            dpP0.X = -4.0#
            dpP0.Y = CfWaistPt.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the A-line front. It swings by +dAngle, measures the waist from RDart1
    ''' with BWaist - BCwd and, unlike the front, sets the side hem at FinLength - HipDepth below
    ''' the hip. HipCurveLength is not computed here: it holds what ALineElasticSkirtFront last
    ''' stored, or zero if that routine has not run, so the front must be drawn first. There is no
    ''' Try block.
    ''' </summary>
    Friend Sub ALineElasticSkirtBack()
        '---------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 2)
        '---------------------------------------------------------
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        '-----------------------------------------------------
        ' Draw DartPt1
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        '---------------------------------------------------------
        ' Draw base Hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        '---------------------------------------------------------
        ' Draw Back Extensions
        SkirtBackSeams(CbWaistPt, CbHem)
        '----------------------------------------------------------------

        BMidHip.X = BSideHip.X
        ' As on the front, the dart point drops to hip level and dAngle is half the dart angle,
        ' but the back turns by +dAngle.
        BMidHip.Y = BSideHip.Y + 0.25
        DartPt1.Y = BSideWaist.Y - udtSetting.HipDepth
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        dAngle = dAngle / 2.0#
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        LinePt(DartPt1, BSideWaist, LegLength, +dAngle, BSideWaist)

        ' Draw Waist
        dpP1.X = RDart1.X + 0.25
        dpP1.Y = RDart1.Y
        ' The side waist is fixed at BWaist - BCwd along an arc through a point a quarter inch
        ' right of RDart1; for example, BWaist 7 and BCwd 2.5 put it 4.5 along.
        LocatePtArc(RDart1, dpP1, BSideWaist, BWaist - BCwd, BSideWaist)
        ' Draw Side Back
        LegLength = LINELENGTH(BSideHip, DartPt1)
        LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, DartPt1)
        LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)
        ' The hip and middle-hip points are re-found at the front's saved HipCurveLength and a
        ' quarter inch short of it.
        LocatePtArc(BSideWaist, BMidHip, BSideHip, HipCurveLength, BSideHip)
        LocatePtArc(BSideWaist, BMidHip, BSideHip, HipCurveLength - 0.25, BMidHip)
        If BMidHip.Y > BSideWaist.Y Then
            LocatePtArc(BSideWaist, BMidHip, BSideHip, -(HipCurveLength - 0.25), BMidHip)
        End If

        ' Draw Side Hem
        dpP0.X = BSideHip.X
        dpP0.Y = 0.0#
        LegLength = LINELENGTH(DartPt1, dpP0)
        LinePt(DartPt1, dpP0, LegLength, dAngle, BSideHem)
        ' The side hem is swung as on the front and then placed FinLength - HipDepth from the hip
        ' along that line; with FinLength 24 and HipDepth 8 it sits 16 below the hip.
        Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.HipDepth, BSideHem)

        ' Draw Waist
        dpP1.X = RDart1.X + 0.25
        dpP1.Y = RDart1.Y
        AddArcBP(CbWaistPt, dpP1, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP1, BSideWaist)
        ' The middle point is reset to the rotated hip's X before the hip arc is drawn through it.
        BMidHip.X = BSideHip.X
        AddArcBP(BSideWaist, BMidHip, BSideHip)
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)

        ' Draw Hemline
        dpP1.X = CbWaistPt.X + 0.25
        ' The hem middle point is a quarter inch right of the center back X on Y = 0.
        dpP1.Y = 0.0#
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        '-------------------------------------------------------
        ' Reference Grainline
        dpP0.X = BSideHip.X - 4.0#
        ' The back grainline is 4 left of the side hip X, and its top is taken from the center
        ' front waist level that GetSkirtDimensions filled.
        dpP0.Y = CfWaistPt.Y - 2.0#
        dpP1.X = BSideHip.X - 4.0#
        dpP1.Y = 2.0#
        'draw grainline
        DrawGrainline(dpP0, dpP1)
        '-------------------------------------------------------
        ' Draw HEMLINE ALLOWANCE
        If udtSetting.SeamAll > 0.0# Then
            DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            AddSeams(112, colLBack, True)
        End If
        '--------------------------------------------------------------------------
        Select Case giGarmentType
            ' The back kick pleat needs BClosure 1 for garment types 3 and 16, or LClosure 4 for
            ' others, plus HemlineTreatment 0 and BKickPleat.
            Case 3, 16
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select
        '--------------------------------------------------------------------------
        dpP0.X = -(gdBodyWidth - 2.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        '----------------------------------------------------------------------
        ' Separate track only
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a gored flared front as two pieces split at the dart: the side front (layer 7, piece
    ''' 109) and the front (layer 1, piece 108). The side seam and the dart hem lines turn by an
    ''' angle from a third of HemFlare, and where the swing starts depends on FlareDepth against
    ''' HipDepth and LFDartLength. The first block sets dAngle and the local SideWaist and SideHip,
    ''' and the center-front block reuses them. gdFHemline includes gdHemLength, which
    ''' FlaredGoredElasticSkirtBack writes, so it depends on whether that routine ran earlier.
    ''' </summary>
    Friend Sub FlaredGoredElasticSkirtFront()
        Dim SideWaist As modStructures.Point2d
        Dim SideHip As modStructures.Point2d
        Dim Hem As modStructures.Point2d
        Try
            '---------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 1)
            '---------------------------------------------------------
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            '-----------------------------------------------------
            ' Draw DartPt1
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            '---------------------------------------------------------
            ' Draw base Hemline
            CalcFrontSkirtHemline(Hem, FSideHip, FSideHem)
            '----------------------------------------------------------
            ' DartPt1 is the dart point on the base skirt Draw SideFront
            'and get angle by which to rotate off dart
            '----------------------------------------------------------
            FSideWaist.X = FSideHip.X
            ' Setting both dart legs to DartPt1's X puts them on the vertical through the dart
            ' point before the casing is drawn.
            LDart1.X = DartPt1.X
            RDart1.X = DartPt1.X
            DrawSkirtGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, FSideHip)
            '---------------------------------------------------------
            ' Draw Front Extensions
            SkirtFrontSeams(CfWaistPt, Hem)
            '------------------------------------------------------
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            If udtStyle.LWaist = 3 Then
                FSideWaist.X = FSideHip.X
            End If
            '------------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 7)
            ' Both hem points start straight below the dart point on Y = 0; the branches below
            ' swing them by the flare angle.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = 0.0#
            ' Initialize only
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0.0#
            ' IF FLARE IS 0
            If udtSetting.FlareDepth = 0 Then
                ' Get hip flare angle
                SideWaist.X = DartPt1.X
                ' With FlareDepth 0 the swing starts at the waist. The angle is a third of
                ' HemFlare, taken down the side from the side waist to Y = 0; with HemFlare 6,
                ' INCHtoRAD receives 2.
                SideWaist.Y = DartPt1.Y
                SideHip.X = FSideWaist.X
                SideHip.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                ' Draw RDart1 to give other side a polygon for marker
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                ' Redraw FSideHem
                LegLength = LINELENGTH(FSideHip, FSideWaist)
                ' The side hem swings about the side waist by -dAngle and is set at FinLength -
                ' SsDrop, as in the flared front.
                LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
                AddLineBP(FSideWaist, FSideHem)
                ' Rotate RDart1 marking for flare
                LegLength = LINELENGTH(SideWaist, SideFrontHem)
                ' The dart hem line turns the other way, by +dAngle about the dart point, so the
                ' side seam and the dart seam turn in opposite directions.
                LinePt(SideWaist, SideFrontHem, LegLength, dAngle, SideFrontHem)
                ' Draw RDart1 marking
                AddLineBP(SideWaist, SideFrontHem)
                ' IF FLARE LESS THAN HIPDEPTH
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                ' Get hip flare angle
                SideWaist.X = DartPt1.X
                ' FlareDepth below HipDepth, including negative values when HipDepth is positive.
                ' The side keeps its shape for FlareDepth and is swung below that; for example,
                ' FlareDepth 5 with HipDepth 8 starts the swing 5 down. LWaist 3 measures straight
                ' along waist-to-hip, and other codes measure along the quarter-inch hip curve and
                ' draw it only to that point.
                SideWaist.Y = DartPt1.Y
                Select Case udtStyle.LWaist
                    Case 3
                        Locate(FSideWaist, FSideHip, udtSetting.FlareDepth, SideHip)
                        AddLineBP(FSideWaist, SideHip)
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideHip)
                        ' Move back to curve the waist 1/4 inch
                        dpP1.X = SideHip.X
                        dpP1.Y = SideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, SideHip)
                End Select
                dpP1.X = SideHip.X
                dpP1.Y = SideFrontHem.Y
                ' The angle is re-taken from SideHip straight down to Y = 0, and the side hem is
                ' that segment swung by -dAngle. No finished-length step follows in this branch.
                dAngle = INCHtoRAD(SideHip, dpP1, udtSetting.HemFlare / 3)
                ' Redraw FSideHem
                LegLength = LINELENGTH(SideHip, dpP1)
                LinePt(SideHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHip, FSideHem)
                ' If FlareDepth is equal to or greater than LFDartLength
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' Rotate SideFrontHem marking for flare
                    SideWaist.X = DartPt1.X
                    ' Both arms of the dart-length test make the same calls: swing the dart hem
                    ' line about DartPt1 by +dAngle, draw LDart1 to the dart point and the swung
                    ' line, and mark the dart point.
                    SideWaist.Y = DartPt1.Y
                    LegLength = LINELENGTH(SideWaist, SideFrontHem)
                    LinePt(SideWaist, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    ' Draw RDart1 marking
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(SideWaist, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                    ' If FlareDepth is less than LFDartLength
                Else
                    ' Rotate SideFrontHem marking for flare
                    SideWaist.X = DartPt1.X
                    SideWaist.Y = DartPt1.Y
                    LegLength = LINELENGTH(SideWaist, SideFrontHem)
                    LinePt(SideWaist, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    ' Draw LFDart1 marking
                    AddLineBP(LDart1, DartPt1)
                    ' Draw complete RDart1 marking
                    AddLineBP(SideWaist, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                End If

                ' IF FLARE EQUAL HIPDEPTH
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                ' Get hip flare angle
                SideWaist.X = DartPt1.X
                ' FlareDepth equal to HipDepth, tested with exact Double equality. The whole
                ' waist-to-hip side is drawn, either as a marked or plain line for LWaist 3 or as
                ' the quarter-inch curve, and the side hem swings about the side hip.
                SideWaist.Y = -udtSetting.LFDartLength
                SideHip.X = FSideHip.X
                SideHip.Y = FSideHip.Y
                Select Case udtStyle.LWaist
                    Case 3
                        If udtStyle.LClosure = 21 Then
                            DrawMarkings(FSideWaist, FSideHip)
                        Else
                            AddLineBP(FSideWaist, FSideHip)
                        End If
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select
                dpP1.X = SideHip.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(SideHip, dpP1, udtSetting.HemFlare / 3)
                ' Redraw FSideHem
                LegLength = LINELENGTH(SideHip, dpP1)
                LinePt(SideHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHip, FSideHem)
                ' If FlareDepth is equal to or greater than LFDartLength
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' Rotate RDart1 marking for flare
                    SideWaist.Y = FSideHip.Y
                    LegLength = LINELENGTH(SideWaist, SideFrontHem)
                    LinePt(SideWaist, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    'Draw RDart1 marking
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(DartPt1, SideWaist)
                    AddLineBP(SideWaist, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                    ' If FlareDepth is less than LFDartLength
                Else
                    ' Rotate RDart1 marking for flare
                    SideWaist.Y = DartPt1.Y
                    LegLength = LINELENGTH(SideWaist, SideFrontHem)
                    LinePt(SideWaist, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    ' Draw RDart1 marking
                    AddLineBP(LDart1, DartPt1)
                    AddLineBP(SideWaist, SideFrontHem)
                    FilledRectangleMarking(DartPt1)
                End If

                ' IF FLARE GREATER THAN HIPDEPTH
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                ' Get hip flare angle
                Select Case udtStyle.LWaist
                    Case 3
                        If udtStyle.LClosure = 21 Then
                            DrawMarkings(FSideWaist, FSideHip)
                        Else
                            AddLineBP(FSideWaist, FSideHip)
                        End If
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select
                ' FlareDepth beyond HipDepth starts the swing FlareDepth - HipDepth below the hip
                ' along the existing side seam; FlareDepth 10 with HipDepth 8 gives 2 below. The
                ' dart line is extended straight down to that level before its hem line is swung.
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideHip)
                AddLineBP(FSideHip, SideHip)
                dpP1.X = SideHip.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(SideHip, dpP1, udtSetting.HemFlare / 3)
                ' Redraw FSideHem
                LegLength = LINELENGTH(SideHip, dpP1)
                LinePt(SideHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHip, FSideHem)
                ' Rotate RDart1 marking for flare
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                SideWaist.X = DartPt1.X
                SideWaist.Y = SideHip.Y
                AddLineBP(DartPt1, SideWaist)
                LegLength = LINELENGTH(SideWaist, SideFrontHem)
                LinePt(SideWaist, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(SideWaist, SideFrontHem)
            End If
            '--------------------------------------------------------------
            ' Draw gored front flare skirt
            ' SIDE FRONT PANEL
            gdFWaistLength = LINELENGTH(LDart1, FSideWaist)
            ' The side front waist is the straight distance from LDart1 to the side waist. The
            ' center part is added after the layer switch, and the grainline sits 2 left of
            ' LDart1.
            dpP0.X = LDart1.X - 2.0#
            dpP0.Y = LDart1.Y - 2.0#
            dpP1.X = LDart1.X - 2.0#
            dpP1.Y = FSideHem.Y + 2.0#
            DrawGrainline(dpP0, dpP1)
            ' The hem is drawn as a line from the side hem to the dart hem, but gdFHemline
            ' measures an arc through a point 3 left of and a quarter inch below the dart hem,
            ' plus gdHemLength and gdFHemlineExt.
            dpP1.X = SideFrontHem.X - 3.0#
            dpP1.Y = SideFrontHem.Y - 0.25
            DrawHemline(FSideHem, SideFrontHem)
            gdFHemline = LENGTHOFARC(SideFrontHem, dpP1, FSideHem) + gdHemLength + gdFHemlineExt
            '--------------------------------------------------------------
            ' Draw FCenterHem
            GetLayer(iLayerNum, colLayerColor, 1)
            ' Back on layer 1 for the front piece, the waist total gains the straight distance
            ' from the center front waist to RDart1.
            gdFWaistLength = gdFWaistLength + LINELENGTH(CfWaistPt, RDart1)
            ' The front piece's dart seam swings by -dAngle, the value left by the side block,
            ' opposite to the side front's +dAngle. FlareDepth 0, or up to LFDartLength, pivots at
            ' DartPt1. Deeper flare draws DartPt1 down to the SideWaist the side block left and
            ' pivots there.
            If udtSetting.FlareDepth = 0 Then
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
                ' With two gores, the center front edge also turns by +dAngle about the center
                ' front waist.
                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, Hem)
                    LinePt(CfWaistPt, Hem, LegLength, dAngle, Hem)
                    AddLineBP(CfWaistPt, Hem)
                End If
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, Hem)
                    LinePt(CfWaistPt, Hem, LegLength, dAngle, Hem)
                    AddLineBP(CfWaistPt, Hem)
                End If
            Else
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                AddLineBP(DartPt1, SideWaist)
                FCenterHem.X = SideWaist.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(SideWaist, FCenterHem)
                LinePt(SideWaist, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(SideWaist, FCenterHem)
                ' For two gores with deep flare, the center front edge runs from the waist to a
                ' point at X = 0 on SideWaist's level, and only the part below that point is swung
                ' by +dAngle.
                If udtStyle.NumGores = 2 Then
                    dpP1.X = 0.0#
                    dpP1.Y = SideWaist.Y
                    AddLineBP(CfWaistPt, dpP1)
                    LegLength = LINELENGTH(dpP1, Hem)
                    LinePt(dpP1, Hem, LegLength, dAngle, Hem)
                    AddLineBP(dpP1, Hem)
                End If
            End If
            '-------------------------------------------------------
            ' Create HemFold line at the hem
            Select Case udtStyleText.SkirtWrapShape
                ' Straight wrap shapes draw the front hem with DrawMarkings, and all other shapes
                ' draw a plain line from Hem to FCenterHem.
                Case "Straight"
                    DrawMarkings(Hem, FCenterHem)
                Case Else
                    AddLineBP(Hem, FCenterHem)
            End Select
            ' Draw HEMLINE ALLOWANCE
            If udtSetting.SeamAll > 0.0# Then
                ' The gored hem allowance receives DartPt1 twice along with the hem ends of both
                ' pieces. The seams for pieces 108 and 109 follow under the same SeamAll test.
                DrawFlaredGoredFrontHemline(Hem, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)
            End If
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
            End If
            '--------------------------------------------------
            ' Create text
            dpP0.X = -3.0#
            dpP0.Y = CfWaistPT.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 1.0#
            dpP0.Y = CfWaistPT.Y - 4.0#
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)
            '---------------------------------------------------------------
            ' Separate track only
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the gored front, with the side back on layer 8 (piece 113) and the back
    ''' on layer 2 (piece 112). The signs are reversed, so the side seam turns by +dAngle and the
    ''' dart hem line by -dAngle, and dart points get circle markings. It ends by storing the
    ''' straight CbHem-to-BCenterHem distance in gdHemLength, which the gored front adds to its
    ''' hemline. There is no Try block.
    ''' </summary>
    Friend Sub FlaredGoredElasticSkirtBack()
        Dim lSideWaist As modStructures.Point2d
        Dim lSideHip As modStructures.Point2d

        '---------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 2)
        '---------------------------------------------------------
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        '-----------------------------------------------------
        ' Draw DartPt1
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        '---------------------------------------------------------
        ' Draw base Hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        '----------------------------------------------------------
        ' DartPt1 is the dart point on the base skirt Draw SideBACK
        'and get angle by which to rotate off dart
        '----------------------------------------------------------
        BSideWaist.X = BSideHip.X
        ' The dart legs are set to DartPt1's X before the casing call and again after the layer
        ' switch.
        LDart1.X = DartPt1.X
        RDart1.X = DartPt1.X
        DrawSkirtGoredBackCasing(CbWaistPt, BSideWaist, LDart1, BSideHip)
        '------------------------------------------------
        ' Draw Back Extensions
        SkirtBackSeams(CbWaistPt, CbHem)
        '------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 8)
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X

        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0.0#
        ' Initialize only
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0.0#
        If udtStyle.LWaist = 3 Then
            BSideWaist.X = BSideHip.X
        End If

        ' IF FLARE IS 0
        If udtSetting.FlareDepth = 0 Then
            ' Get hip flare angle
            lSideWaist.X = DartPt1.X
            ' With FlareDepth 0, the angle comes from a third of HemFlare taken down from the side
            ' waist. The side hem swings about the side waist by +dAngle and is set at FinLength -
            ' SsDrop, and the dart hem line swings by -dAngle about DartPt1.
            lSideWaist.Y = DartPt1.Y
            lSideHip.X = BSideWaist.X
            lSideHip.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
            ' Draw RDart1 to give other side a polygon for marker
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)

            ' Redraw BSideHem
            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
            Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            ' Rotate LDart1 marking for flare
            LegLength = LINELENGTH(lSideWaist, SideBackHem)
            LinePt(lSideWaist, SideBackHem, LegLength, -dAngle, SideBackHem)
            ' Draw LDart1 marking
            AddLineBP(lSideWaist, SideBackHem)
            ' IF FLARE LESS THAN HIPDEPTH
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            ' Get hip flare angle
            lSideWaist.X = DartPt1.X
            ' FlareDepth below HipDepth: the start of the swing is found FlareDepth down the side,
            ' straight for LWaist 3 and along the quarter-inch curve otherwise, as on the front.
            lSideWaist.Y = DartPt1.Y
            '------------------------------------------------------------
            Select Case udtStyle.LWaist
                Case 3
                    Locate(BSideWaist, BSideHip, udtSetting.FlareDepth, lSideHip)
                    AddLineBP(BSideWaist, lSideHip)
                Case Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, lSideHip)
                    ' Move back to curve the waist 1/4 inch
                    dpP1.X = lSideHip.X
                    dpP1.Y = lSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, lSideHip)
            End Select
            '----------------------------------------------------------------
            dpP1.X = lSideHip.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(lSideHip, dpP1, udtSetting.HemFlare / 3)
            ' Redraw BSideHem
            LegLength = LINELENGTH(lSideHip, dpP1)
            LinePt(lSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(lSideHip, BSideHem)
            AddLineBP(RDart1, DartPt1)
            ' If FlareDepth is equal to or greater than LBDartLength
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                ' Rotate SideBackHem marking for flare
                lSideWaist.X = DartPt1.X
                ' Both arms of the dart-length test swing the dart hem line by -dAngle about
                ' DartPt1 and draw the same lines and circle marking.
                lSideWaist.Y = DartPt1.Y
                LegLength = LINELENGTH(lSideWaist, SideBackHem)
                LinePt(lSideWaist, SideBackHem, LegLength, -dAngle, SideBackHem)
                ' Draw RDart1 marking
                AddLineBP(RDart1, DartPt1)
                AddLineBP(lSideWaist, SideBackHem)
                FilledCircleMarking(DartPt1)
                ' If FlareDepth is less than LBDartLength
            Else
                ' Rotate SideBackHem marking for flare
                lSideWaist.X = DartPt1.X
                lSideWaist.Y = DartPt1.Y
                LegLength = LINELENGTH(lSideWaist, SideBackHem)
                LinePt(lSideWaist, SideBackHem, LegLength, -dAngle, SideBackHem)
                ' Draw RDart1 marking
                AddLineBP(RDart1, DartPt1)
                ' Draw complete LDart1 marking
                AddLineBP(lSideWaist, SideBackHem)
                FilledCircleMarking(DartPt1)
            End If

            ' IF FLARE EQUAL HIPDEPTH
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' Get hip flare angle
            lSideHip.X = BSideHip.X
            ' FlareDepth exactly HipDepth: the whole waist-to-hip side is drawn and the side hem
            ' swings about the side hip. The dart line first drops to hip level when FlareDepth is
            ' at least LBDartLength.
            lSideHip.Y = BSideHip.Y
            Select Case udtStyle.LWaist
                Case 3
                    If udtStyle.LClosure = 21 Then
                        DrawMarkings(BSideWaist, BSideHip)
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select
            '-------------------------------------------------------------------
            dpP1.X = BSideHip.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
            ' Redraw BSideHem
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, +dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            '----------------------------------------------------------
            ' If FlareDepth is equal or greater than LBDartLength
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                ' Rotate SideBackHem marking for flare
                lSideWaist.X = DartPt1.X
                lSideWaist.Y = BSideHip.Y
                LegLength = LINELENGTH(lSideWaist, SideBackHem)
                LinePt(lSideWaist, SideBackHem, LegLength, -dAngle, SideBackHem)
                ' Draw LDart1 marking
                AddLineBP(RDart1, DartPt1)
                AddLineBP(DartPt1, lSideWaist)
                AddLineBP(lSideWaist, SideBackHem)
                FilledCircleMarking(DartPt1)
                ' If FlareDepth is less than LBDartLength
            Else
                ' Rotate RDart1 marking for flare
                lSideWaist.Y = DartPt1.Y
                LegLength = LINELENGTH(lSideWaist, SideBackHem)
                LinePt(lSideWaist, SideBackHem, LegLength, -dAngle, SideBackHem)
                ' Draw LDart1 marking
                AddLineBP(RDart1, DartPt1)
                AddLineBP(lSideWaist, SideBackHem)
                FilledCircleMarking(DartPt1)
            End If

            ' IF FLARE GREATER THAN HIPDEPTH
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            ' Get hip flare angle
            Select Case udtStyle.LWaist
                Case 3
                    If udtStyle.LClosure = 21 Then
                        DrawMarkings(BSideWaist, BSideHip)
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select
            '----------------------------------------------------------------
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, lSideHip)
            AddLineBP(BSideHip, lSideHip)
            dpP1.X = lSideHip.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(lSideHip, dpP1, udtSetting.HemFlare / 3)
            '---------------------------------------------------
            ' Redraw BSideHem
            LegLength = LINELENGTH(lSideHip, dpP1)
            LinePt(lSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(lSideHip, BSideHem)
            '-------------------------------------------------
            ' Rotate RDart1 marking for flare
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            lSideWaist.X = DartPt1.X
            lSideWaist.Y = lSideHip.Y
            AddLineBP(DartPt1, lSideWaist)
            LegLength = LINELENGTH(lSideWaist, SideBackHem)
            LinePt(lSideWaist, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(lSideWaist, SideBackHem)
        End If
        '----------------------------------------------------------------------------------------
        dpP1.X = SideBackHem.X + 3.0#
        ' The side back hem is measured along an arc through a point 3 right of and a quarter inch
        ' below the dart hem, plus gdHemLength and gdBHemlineExt. Because gdHemLength is only
        ' rewritten at the end of this routine, it still holds its earlier value here.
        dpP1.Y = SideBackHem.Y - 0.25
        DrawHemline(BSideHem, SideBackHem)
        gdBHemline = LENGTHOFARC(SideBackHem, dpP1, BSideHem) + gdHemLength + gdBHemlineExt
        ' The side back waist runs from RDart1 to the side waist, and its grainline sits 2 right
        ' of LDart1.
        gdBWaistLength = LINELENGTH(RDart1, BSideWaist)
        dpP0.X = LDart1.X + 2.0#
        dpP0.Y = LDart1.Y - 2.0#
        dpP1.X = LDart1.X + 2.0#
        dpP1.Y = BSideHem.Y + 2.0#
        DrawGrainline(dpP0, dpP1)
        '-------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 2)
        ' The back piece adds the center back waist to LDart1 to the waist total, and its dart
        ' seam turns by +dAngle, opposite to the side back.
        gdBWaistLength = gdBWaistLength + LINELENGTH(CbWaistPt, LDart1)
        If udtSetting.FlareDepth = 0 Then
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(CbWaistPt, CbHem)
            End If
        ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(CbWaistPt, CbHem)
            End If
        Else
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            ' Deep flare reuses lSideWaist from the side block with only its X reset to the dart
            ' point, so its Y is the pivot level that block chose.
            lSideWaist.X = DartPt1.X
            AddLineBP(DartPt1, lSideWaist)
            BCenterHem.X = lSideWaist.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(lSideWaist, BCenterHem)
            LinePt(lSideWaist, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(lSideWaist, BCenterHem)
            ' With two gores, the center back edge runs from the waist to a point at the center
            ' back X on the pivot level, and the part below turns by -dAngle.
            If udtStyle.NumGores = 2 Then
                dpP1.X = CbWaistPt.X
                dpP1.Y = lSideWaist.Y
                AddLineBP(CbWaistPt, dpP1)
                LegLength = LINELENGTH(dpP1, CbHem)
                LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)
                AddLineBP(dpP1, CbHem)
            End If
        End If
        ' gdHemLength becomes the straight distance from the center back hem to BCenterHem; a
        ' later gored front run adds it to gdFHemline.
        DrawHemline(CbHem, BCenterHem)
        gdHemLength = LINELENGTH(CbHem, BCenterHem)
        '-------------------------------------------------------
        ' Draw HEMLINE ALLOWANCE
        If udtSetting.SeamAll > 0.0# Then
            ' lSideHip here is whatever the flare branch set: the side waist for FlareDepth 0, and
            ' the start of the swing otherwise.
            DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, lSideHip, BCenterHem, SideBackHem, BSideHem)
        End If
        If udtSetting.SeamAll > 0.0# Then
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
        End If
        '--------------------------------------------------------------------
        ' Create text
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        ' The side back label X: with gdBodyWidth 10, BCwd 3 and BDart 1, -(10 - 4) plus 1 / 2
        ' gives -5.5, since / is floating division.
        dpP0.X = -(gdBodyWidth - (BCwd + BDart)) + 1 / 2
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        '----------------------------------------------------------------------
        ' Separate track only
        GetSeparatePiecesBackOffset(dpP0)
        ' Piece 113 goes at the back offset and piece 112 three further left, on Y = 0.
        SeparatePieces(113, dpP0)

        dpP0.X = dpP0.X - 3.0#
        dpP0.Y = 0.0#
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Draws a ten-gored front as three pieces from two dart points: the side front from DartPt2 to
    ''' the side (layer 5, piece 110), the center front panel between DartPt1 and DartPt2 (layer 7,
    ''' piece 109), and the front from the center to DartPt1 (layer 1, piece 108). The seams turn by
    ''' an angle from a fifth of HemFlare, using the gored front's FlareDepth cases. gdFHemline sums
    ''' the hem lengths of all three pieces.
    ''' </summary>
    Friend Sub FlaredTenGoredElasticSkirtFront()
        Dim Hem As modStructures.Point2d
        Dim Waist As modStructures.Point2d
        Dim Hip As modStructures.Point2d
        Dim SideHip As modStructures.Point2d
        Dim PanelHip As modStructures.Point2d
        Try
            ' Two front waist darts are written into udtStyle before the dimension and dart-point
            ' calls, and the value stays there after this routine returns.
            udtStyle.NumFWaistDarts = 2
            '---------------------------------------------------------
            GetLayer(iLayerNum, colLayerColor, 1)
            '---------------------------------------------------------
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            '-----------------------------------------------------
            ' Draw DartPt1 and DartPt2
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            '---------------------------------------------------------
            ' Draw base Hemline
            CalcFrontSkirtHemline(Hem, FSideHip, FSideHem)
            '---------------------------------------------------------
            ' Draw Front Extensions
            SkirtFrontSeams(CfWaistPt, Hem)
            ' GET LAYER
            GetLayer(iLayerNum, colLayerColor, 5)
            ' The side piece's hem points start under DartPt2 on Y = 0. Waist here is the hem end
            ' of the DartPt2 seam, not a waist point.
            FCenterHem.X = DartPt2.X
            FCenterHem.Y = 0.0#
            ' Initialize only
            SideFrontHem.X = DartPt2.X
            SideFrontHem.Y = 0.0#
            Waist.X = DartPt2.X
            Waist.Y = 0.0#
            ' LWaist 3 or 12 squares the side waist over the hip and sets both legs of each dart
            ' to its point's X.
            Select Case udtStyle.LWaist
                Case 3, 12
                    FSideWaist.X = FSideHip.X
                    RDart1.X = DartPt1.X
                    LDart1.X = DartPt1.X
                    RDart2.X = DartPt2.X
                    LDart2.X = DartPt2.X
            End Select
            ' IF FLARE IS 0
            If udtSetting.FlareDepth = 0 Then
                ' Get hip flare angle
                Hip.X = DartPt2.X
                ' With FlareDepth 0, the angle comes from a fifth of HemFlare; HemFlare 6 gives
                ' INCHtoRAD 1.2. LWaist 15 splits the side seam into a marked hip arc, a placket
                ' and a hip-to-hem line.
                Hip.Y = DartPt2.Y
                SideHip.X = FSideWaist.X
                SideHip.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = Waist.Y
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
                ' Draw RDart2 to give other side a polygon for marker
                AddLineBP(LDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                ' Redraw FSideHem
                LegLength = LINELENGTH(FSideHip, FSideWaist)
                LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
                Select Case udtStyle.LWaist
                    Case 15
                        FMidHip.X = FSideHip.X
                        FMidHip.Y = FSideHip.Y + 0.25
                        DrawArcMarkings(FSideWaist, FMidHip, FSideHip)
                        FrontSidePlacketClosure(FSideWaist, FSideHip)
                        AddLineBP(FSideHip, FSideHem)
                    Case Else
                        AddLineBP(FSideWaist, FSideHem)
                End Select
                ' Rotate RDart2 marking for flare
                LegLength = LINELENGTH(Hip, Waist)
                LinePt(Hip, Waist, LegLength, dAngle, Waist)
                ' Draw RDart2 marking
                AddLineBP(Hip, Waist)
                ' IF FLARE LESS THAN HIPDEPTH
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                ' Get hip flare angle
                Hip.X = DartPt2.X
                ' The shallow, equal and deep cases follow the gored front. The DartPt2 seam
                ' swings at DartPt2, at hip level, or FlareDepth - HipDepth below the hip, and the
                ' side hem turns by -dAngle.
                Hip.Y = DartPt2.Y
                Select Case udtStyle.LWaist
                    Case 3
                        Locate(FSideWaist, FSideHip, udtSetting.FlareDepth, SideHip)
                        AddLineBP(FSideWaist, SideHip)
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SideHip)
                        ' Move back to curve the waist 1/4 inch
                        dpP1.X = SideHip.X
                        dpP1.Y = SideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, SideHip)
                End Select
                dpP1.X = SideHip.X
                dpP1.Y = Waist.Y
                dAngle = INCHtoRAD(SideHip, dpP1, udtSetting.HemFlare / 5)
                ' Redraw FSideHem
                LegLength = LINELENGTH(SideHip, dpP1)
                LinePt(SideHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHip, FSideHem)
                ' If FlareDepth is equal to or greater than LFDartLength
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' Rotate RDart2 marking for flare
                    Hip.X = DartPt2.X
                    ' Both arms make the same swing and draw the same lines; the explicit + on
                    ' dAngle does not change its value.
                    Hip.Y = DartPt2.Y
                    LegLength = LINELENGTH(Hip, Waist)
                    LinePt(Hip, Waist, LegLength, +dAngle, Waist)
                    ' Draw complete LDart2 marking
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(Hip, Waist)
                    FilledRectangleMarking(DartPt2)
                    ' If FlareDepth is less than LFDartLength
                Else
                    ' Rotate RDart2 marking for flare
                    Hip.X = DartPt2.X
                    Hip.Y = DartPt2.Y
                    LegLength = LINELENGTH(Hip, Waist)
                    LinePt(Hip, Waist, LegLength, dAngle, Waist)
                    ' Draw LDart2 marking
                    AddLineBP(LDart2, DartPt2)
                    ' Draw complete RDart2 marking
                    AddLineBP(Hip, Waist)
                    FilledRectangleMarking(DartPt2)
                End If
                ' IF FLARE EQUAL HIPDEPTH
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                ' Get hip flare angle
                Hip.X = DartPt2.X
                Hip.Y = -udtSetting.LFDartLength
                SideHip.X = FSideHip.X
                SideHip.Y = FSideHip.Y
                Select Case udtStyle.LWaist
                    Case 3
                        If udtStyle.LClosure = 21 Then
                            DrawMarkings(FSideWaist, FSideHip)
                        Else
                            AddLineBP(FSideWaist, FSideHip)
                        End If
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select
                dpP1.X = SideHip.X
                dpP1.Y = Waist.Y
                dAngle = INCHtoRAD(SideHip, dpP1, udtSetting.HemFlare / 5)
                ' Redraw FSideHem
                LegLength = LINELENGTH(SideHip, dpP1)
                LinePt(SideHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHip, FSideHem)
                ' If FlareDepth is equal to or greater than LFDartLength
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    ' Rotate RDart marking for flare
                    Hip.X = DartPt2.X
                    Hip.Y = FSideHip.Y
                    LegLength = LINELENGTH(Hip, Waist)
                    LinePt(Hip, Waist, LegLength, dAngle, Waist)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(DartPt2, Hip)
                    AddLineBP(Hip, Waist)
                    FilledRectangleMarking(DartPt2)
                Else
                    ' If FlareDepth is less than LFDartLength
                    ' Rotate RDart marking for flare
                    Hip.Y = DartPt2.Y
                    LegLength = LINELENGTH(Hip, Waist)
                    LinePt(Hip, Waist, LegLength, dAngle, Waist)
                    AddLineBP(LDart2, DartPt2)
                    AddLineBP(Hip, Waist)
                    FilledRectangleMarking(DartPt2)
                End If
                ' IF FLARE GREATER THAN HIPDEPTH
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                ' Get hip flare angle
                Select Case udtStyle.LWaist
                    Case 3
                        If udtStyle.LClosure = 21 Then
                            DrawMarkings(FSideWaist, FSideHip)
                        Else
                            AddLineBP(FSideWaist, FSideHip)
                        End If
                    Case Else
                        dpP1.X = FSideHip.X
                        dpP1.Y = FSideHip.Y + 0.25
                        AddArcBP(FSideWaist, dpP1, FSideHip)
                End Select
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SideHip)
                AddLineBP(FSideHip, SideHip)
                dpP1.X = SideHip.X
                dpP1.Y = Waist.Y
                dAngle = INCHtoRAD(SideHip, dpP1, udtSetting.HemFlare / 5)
                ' Redraw FSideHem
                LegLength = LINELENGTH(SideHip, dpP1)
                LinePt(SideHip, dpP1, LegLength, -dAngle, FSideHem)
                AddLineBP(SideHip, FSideHem)
                ' Rotate RDart2 marking for flare
                AddLineBP(LDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                Hip.X = DartPt2.X
                Hip.Y = SideHip.Y
                AddLineBP(DartPt2, Hip)
                LegLength = LINELENGTH(Hip, Waist)
                LinePt(Hip, Waist, LegLength, dAngle, Waist)
                AddLineBP(Hip, Waist)
            End If
            ' Side
            PanelHip.X = Hip.X
            ' PanelHip keeps the DartPt2 pivot chosen above and is passed to the hem allowance
            ' call at the end; Hip is reused for DartPt1 next.
            PanelHip.Y = Hip.Y
            ' Casing waists (3 and 12) draw no waist line here; their waist comes from the casing
            ' call on layer 1 further down.
            Select Case udtStyle.LWaist
                Case 3, 12
                Case Else
                    AddLineBP(LDart2, FSideWaist)
            End Select
            gdFWaistLength = LINELENGTH(LDart2, FSideWaist)
            dpP0.X = LDart2.X - 2.0#
            dpP0.Y = LDart2.Y - 2.0#
            dpP1.X = LDart2.X - 2.0#
            dpP1.Y = FSideHem.Y + 2.0#
            DrawGrainline(dpP0, dpP1)
            ' The side piece hem is drawn from the side hem to the swung DartPt2 hem. It is
            ' measured along an arc through a point 3 left of and a quarter inch below that end,
            ' and saved in dSideHemLength.
            dpP1.X = Waist.X - 3.0#
            dpP1.Y = Waist.Y - 0.25
            DrawHemline(FSideHem, Waist)
            dSideHemLength = LENGTHOFARC(FSideHem, dpP1, Waist)
            dpP0.X = FSideHip.X + 1.0#
            dpP0.Y = CfWaistPT.Y - 4.0#
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)

            '--------------------------------------------------------------
            ' Draw  FPanelHem
            GetLayer(iLayerNum, colLayerColor, 7)
            ' The center panel's hem ends start under DartPt1 and DartPt2 on Y = 0. Its DartPt2
            ' edge turns by -dAngle and its DartPt1 edge by +dAngle, opposite to the matching
            ' edges of the neighbouring pieces.
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0.0#
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = 0.0#
            '--------------------------------------------------------------
            If udtSetting.FlareDepth = 0 Then
                ' Get hip flare angle
                Hip.X = DartPt1.X
                Hip.Y = DartPt1.Y
                SideHip.X = DartPt2.X
                SideHip.Y = DartPt2.Y
                dpP1.X = DartPt2.X
                dpP1.Y = FPanelHem.Y
                ' Only the FlareDepth 0 case recomputes dAngle for the center panel, from DartPt2
                ' down to Y = 0; the other cases keep the side piece's angle.
                dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
                ' Draw RDart1 to give other side a polygon for marker
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                ' Rotate LDart2 marking for flare
                AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                ' Redraw FCenterHem
                LegLength = LINELENGTH(FPanelHem, DartPt2)
                LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(DartPt2, FPanelHem)
                ' Rotate LDart1 marking for flare
                LegLength = LINELENGTH(Hip, SideFrontHem)
                LinePt(Hip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                ' Draw LDart1 marking
                AddLineBP(Hip, SideFrontHem)
                ' IF FLARE LESS THAN DART LENGTH
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                ' Draw LDart1 to give other side a polygon for marker
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                '-----------------------------------------------
                ' Rotate RDart2 marking for flare
                AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                '---------------------------------------------------
                ' Rotate RDart1 marking for flare
                LegLength = LINELENGTH(DartPt1, SideFrontHem)
                LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)
                LegLength = LINELENGTH(DartPt2, FPanelHem)
                LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)
                ' Draw complete RDart1 marking
                AddLineBP(DartPt1, SideFrontHem)
                AddLineBP(DartPt2, FPanelHem)
                ' IF FLARE GREATER THAN DART LENGTH
            Else
                ' Draw LDart1 to give other side a polygon for marker
                Hip.X = DartPt1.X
                ' Deep flare drops both dart lines to the pivot levels the side block left in
                ' Hip.Y and SideHip.Y before their hem lines swing.
                SideHip.X = DartPt2.X
                AddLineBP(LDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                '-----------------------------------------------
                ' Rotate RDart2 marking for flare
                AddLineBP(RDart2, DartPt2)
                FilledRectangleMarking(DartPt2)
                '---------------------------------------------------
                AddLineBP(DartPt1, Hip)
                SideFrontHem.X = Hip.X
                SideFrontHem.Y = SideFrontHem.Y
                LegLength = LINELENGTH(Hip, SideFrontHem)
                LinePt(Hip, SideFrontHem, LegLength, dAngle, SideFrontHem)
                AddLineBP(Hip, SideFrontHem)
                '------------------------------------------------------
                AddLineBP(DartPt2, SideHip)
                FPanelHem.X = SideHip.X
                LegLength = LINELENGTH(SideHip, FPanelHem)
                LinePt(SideHip, FPanelHem, LegLength, -dAngle, FPanelHem)
                AddLineBP(SideHip, FPanelHem)
            End If
            Select Case udtStyle.LWaist
                Case 3, 12
                Case Else
                    AddLineBP(LDart1, RDart2)
            End Select
            ' The center panel waist, LDart1 to RDart2, is added to the running front waist total.
            gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, RDart2)
            dpP0.X = LDart1.X - 1.0#
            dpP0.Y = LDart1.Y - 2.0#
            dpP1.X = LDart1.X - 1.0#
            dpP1.Y = FSideHem.Y + 2.0#
            DrawGrainline(dpP0, dpP1)
            ' The panel hem is measured along an arc through a point 1 right of and an eighth inch
            ' below FPanelHem, and saved in dCenterHemLength.
            dpP1.X = FPanelHem.X + 1.0#
            dpP1.Y = FPanelHem.Y - 0.125
            DrawHemline(FPanelHem, SideFrontHem)
            dCenterHemLength = LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)
            dpP0.X = RDart2.X + 1 / 2
            dpP0.Y = CfWaistPT.Y - 4.0#
            gsPieceName = "Skirt Center Front"
            DrawText(dpP0, 109)
            '----------------------------------------------------------'
            GetLayer(iLayerNum, colLayerColor, 1)
            ' Casing waists set the side waist and all four dart legs again before the casing
            ' call, and garment type 3 gets only a straight line to RDart1. Codes 1, 2, 4, 6, 7,
            ' 13 and 15 draw that line and replace gdFWaistLength with the straight center-to-side
            ' distance.
            Select Case udtStyle.LWaist
                Case 3, 12
                    '-------------------------------------------------
                    ' Create front gored casing marking
                    FSideWaist.X = FSideHip.X
                    LDart1.X = DartPt1.X
                    RDart1.X = DartPt1.X
                    LDart2.X = DartPt2.X
                    RDart2.X = DartPt2.X
                    If giGarmentType = 3 Then
                        AddLineBP(CfWaistPt, RDart1)
                    Else
                        DrawSkirtTenGoredFrontCasing(CfWaistPt, FSideWaist, RDart1, RDart2, FSideHip)
                    End If
                Case 1, 2, 4, 6, 7, 13, 15
                    AddLineBP(CfWaistPt, RDart1)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            ' Every case then adds the center front to RDart1 distance, so for the listed codes it
            ' comes on top of the replaced total.
            gdFWaistLength = gdFWaistLength + LINELENGTH(CfWaistPt, RDart1)
            '----------------------------------------------------------
            ' Draw FCenterHem
            If udtSetting.FlareDepth = 0 Then
                ' The front piece's dart seam swings by -dAngle about DartPt1, or about the
                ' lowered Hip point when the flare is deep.
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(DartPt1, FCenterHem)
            Else
                AddLineBP(RDart1, DartPt1)
                FilledRectangleMarking(DartPt1)
                AddLineBP(DartPt1, Hip)
                FCenterHem.X = Hip.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(Hip, FCenterHem)
                LinePt(Hip, FCenterHem, LegLength, -dAngle, FCenterHem)
                AddLineBP(Hip, FCenterHem)
            End If
            dpP1.X = Hem.X - 3.0#
            dpP1.Y = Hem.Y
            DrawHemline(Hem, FCenterHem)
            ' The total front hem is the front arc through a point 3 left of Hem, plus the two
            ' panel arcs and gdFHemlineExt; for example, 6 + 5 + 4 + 0.5 gives 15.5.
            gdFHemline = LENGTHOFARC(Hem, dpP1, FCenterHem) + dSideHemLength + dCenterHemLength + gdFHemlineExt
            '------------------------------------------------
            ' Create text
            dpP0.X = -3.0#
            dpP0.Y = CfWaistPT.Y - 4.0#
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0.0# Then
                ' The allowance call gets the pivot points and the five hem points, and seams are
                ' added for all three pieces.
                DrawFlaredPrincessPanelFrontHemline(Hem, DartPt1, DartPt1, SideHip, PanelHip, FCenterHem, SideFrontHem, FSideHem, FPanelHem, Waist)
            End If
            If udtSetting.SeamAll > 0.0# Then
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)
            End If
            '----------------------------------------------------------------------
            ' Separate track only
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(109, dpP0)

            ' Piece 109 goes at the front offset and piece 110 five further left, on Y = 0.
            dpP0.X = dpP0.X - 5.0#
            dpP0.Y = 0.0#
            SeparatePieces(110, dpP0)
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the ten-gored front: the side back from DartPt2 to the side (layer 6,
    ''' piece 114), the center back panel between the darts (layer 8, piece 113), and the back from
    ''' the center to DartPt1 (layer 2, piece 112). Signs are reversed from the front, and the dart
    ''' points mostly get circle markings. Two back waist darts are written into udtStyle first.
    ''' There is no Try block.
    ''' </summary>
    Friend Sub FlaredTenGoredElasticSkirtBack()
        Dim lSideWaist As modStructures.Point2d
        Dim lSideHip As modStructures.Point2d
        Dim Waist As modStructures.Point2d
        Dim Hip As modStructures.Point2d

        ' WAIST CASING
        udtStyle.NumBWaistDarts = 2

        '---------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 2)
        '---------------------------------------------------------
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        '-----------------------------------------------------
        ' Draw DartPt1 and DartPt2
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        '---------------------------------------------------------
        ' Draw base Hemline
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        '---------------------------------------------------------
        ' Draw Back Extensions
        SkirtBackSeams(CbWaistPt, CbHem)
        '------------------------------------------------------
        GetLayer(iLayerNum, colLayerColor, 6)
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X
        RDart2.X = DartPt2.X
        LDart2.X = DartPt2.X

        BCenterHem.X = DartPt2.X
        BCenterHem.Y = 0.0#
        ' Initialize SideBackHem
        SideBackHem.X = DartPt2.X
        SideBackHem.Y = 0.0#
        Waist.X = DartPt2.X
        ' Waist, the hem end of the DartPt2 seam, starts at BSideHem's Y from
        ' CalcBackSkirtHemline, where the front starts it at 0.
        Waist.Y = BSideHem.Y
        '------------------------------------------------------
        Select Case udtStyle.LWaist
            Case 3, 12
                BSideWaist.X = BSideHip.X
        End Select

        ' IF FLARE IS 0
        If udtSetting.FlareDepth = 0 Then
            ' Get hip flare angle
            Hip.X = DartPt2.X
            ' With FlareDepth 0, the side hem swings about the side waist by +dAngle with no
            ' finished-length step, and the DartPt2 seam's end swings by -dAngle.
            Hip.Y = DartPt2.Y
            lSideWaist.X = BSideWaist.X
            lSideWaist.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = Waist.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
            ' Draw RDart2 to give other side a polygon for marker
            AddLineBP(RDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            ' Redraw BSideHem
            LegLength = LINELENGTH(BSideHem, BSideWaist)
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
            Select Case udtStyle.LWaist
                Case 15
                    BMidHip.X = BSideHip.X
                    BMidHip.Y = BSideHip.Y + 0.25
                    DrawArcMarkings(BSideWaist, BMidHip, BSideHip)
                    BackSidePlacketClosure(BSideWaist, BSideHip)
                    AddLineBP(BSideHip, BSideHem)
                Case Else
                    AddLineBP(BSideWaist, BSideHem)
            End Select
            ' Rotate LDart2 marking for flare
            LegLength = LINELENGTH(Hip, Waist)
            LinePt(Hip, Waist, LegLength, -dAngle, Waist)
            ' Draw LDart2 marking
            AddLineBP(Hip, Waist)
            ' IF FLARE LESS THAN HIPDEPTH
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            ' Get hip flare angle
            Hip.X = DartPt2.X
            Hip.Y = DartPt2.Y
            ' Shallow flare: LWaist 3 finds the pivot straight down the side, 15 draws the waist
            ' to RDart2 with a marked hip arc and a placket, and other codes find the pivot along
            ' the quarter-inch hip curve.
            Select Case udtStyle.LWaist
                Case 3
                    Locate(BSideWaist, BSideHip, udtSetting.FlareDepth, lSideWaist)
                    AddLineBP(BSideWaist, lSideWaist)
                Case 15
                    AddLineBP(BSideWaist, RDart2)
                    BMidHip.X = BSideHip.X
                    BMidHip.Y = BSideHip.Y + 0.25
                    DrawArcMarkings(BSideWaist, BMidHip, BSideHip)
                    BackSidePlacketClosure(BSideWaist, BSideHip)
                Case Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, lSideWaist)
                    ' Move back to curve the waist 1/4 inch
                    dpP1.X = lSideWaist.X
                    dpP1.Y = lSideWaist.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, lSideWaist)
            End Select
            dpP1.X = lSideWaist.X
            dpP1.Y = Waist.Y
            dAngle = INCHtoRAD(lSideWaist, dpP1, udtSetting.HemFlare / 5)
            ' Redraw BSideHem
            LegLength = LINELENGTH(lSideWaist, dpP1)
            LinePt(lSideWaist, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(lSideWaist, BSideHem)
            AddLineBP(RDart2, DartPt2)
            ' If FlareDepth is equal to or greater than LBDartLength
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                ' Rotate SideBackHem marking for flare
                Hip.X = DartPt2.X
                Hip.Y = DartPt2.Y
                LegLength = LINELENGTH(Hip, Waist)
                LinePt(Hip, Waist, LegLength, -dAngle, Waist)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(Hip, Waist)
                FilledCircleMarking(DartPt2)
                ' If FlareDepth is less than LBDartLength
            Else
                ' Rotate LDart2 marking for flare
                Hip.X = DartPt2.X
                Hip.Y = DartPt2.Y
                LegLength = LINELENGTH(Hip, Waist)
                LinePt(Hip, Waist, LegLength, -dAngle, Waist)
                ' Draw RDart2 marking
                AddLineBP(RDart2, DartPt2)
                ' Draw complete LDart2 marking
                AddLineBP(Hip, Waist)
                FilledCircleMarking(DartPt2)
            End If

            ' IF FLARE EQUAL HIPDEPTH
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' Get hip flare angle
            Hip.X = DartPt2.X
            Hip.Y = -udtSetting.LFDartLength
            lSideWaist.X = BSideHip.X
            lSideWaist.Y = BSideHip.Y
            Select Case udtStyle.LWaist
                Case 3
                    If udtStyle.LClosure = 21 Then
                        DrawMarkings(BSideWaist, BSideHip)
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select
            ' Equal flare pivots at the side hip. The DartPt2 line first drops to hip level when
            ' FlareDepth is at least LBDartLength.
            dpP1.X = BSideHip.X
            dpP1.Y = Waist.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
            ' Redraw BSideHem
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(BSideHip, BSideHem)
            '---------------------------------------------------------------
            ' If FlareDepth is equal to or greater than LBDartLength
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                ' Rotate SideBackHem marking for flare
                Hip.X = DartPt2.X
                Hip.Y = BSideHip.Y
                LegLength = LINELENGTH(Hip, Waist)
                LinePt(Hip, Waist, LegLength, -dAngle, Waist)
                AddLineBP(RDart2, DartPt2)
                AddLineBP(DartPt2, Hip)
                AddLineBP(Hip, Waist)
                FilledCircleMarking(DartPt2)
            Else
                ' Rotate RDart marking for flare
                Hip.Y = DartPt2.Y
                LegLength = LINELENGTH(Hip, Waist)
                LinePt(Hip, Waist, LegLength, -dAngle, Waist)
                'Draw complete RDart marking
                AddLineBP(RDart2, DartPt2)
                AddLineBP(Hip, Waist)
                FilledCircleMarking(DartPt2)
            End If
            '-----------------------------------------------------------
            ' If FlareDepth is greater than HipDepth
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            Select Case udtStyle.LWaist
                Case 3
                    If udtStyle.LClosure = 21 Then
                        DrawMarkings(BSideWaist, BSideHip)
                    Else
                        AddLineBP(BSideWaist, BSideHip)
                    End If
                Case 15
                    AddLineBP(BSideWaist, RDart2)
                    BMidHip.X = BSideHip.X
                    BMidHip.Y = BSideHip.Y + 0.25
                    DrawArcMarkings(BSideWaist, BMidHip, BSideHip)
                    BackSidePlacketClosure(BSideWaist, BSideHip)
                Case Else
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHip)
            End Select
            ' Deep flare pivots FlareDepth - HipDepth below the hip, and the DartPt2 line is
            ' carried down to that level.
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, lSideWaist)
            AddLineBP(BSideHip, lSideWaist)
            dpP1.X = lSideWaist.X
            dpP1.Y = Waist.Y
            dAngle = INCHtoRAD(lSideWaist, dpP1, udtSetting.HemFlare / 5)
            ' Redraw BSideHem
            LegLength = LINELENGTH(lSideWaist, dpP1)
            LinePt(lSideWaist, dpP1, LegLength, dAngle, BSideHem)
            AddLineBP(lSideWaist, BSideHem)
            ' Rotate RDart2 marking for flare
            AddLineBP(RDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            Hip.X = DartPt2.X
            Hip.Y = lSideWaist.Y
            AddLineBP(DartPt2, Hip)
            LegLength = LINELENGTH(Hip, Waist)
            LinePt(Hip, Waist, LegLength, -dAngle, Waist)
            AddLineBP(Hip, Waist)
        End If
        ' lSideHip takes the DartPt2 pivot for the hem allowance call at the end, while Hip is
        ' reused for DartPt1 below.
        lSideHip.X = Hip.X
        lSideHip.Y = Hip.Y
        '--------------------------------------------------------------
        dpP1.X = Waist.X + 3.0#
        dpP1.Y = 0.0#
        ' The side back hem is measured along an arc through a point 3 right of Waist on Y = 0,
        ' and saved in dSideHemLength.
        DrawHemline(BSideHem, Waist)
        dSideHemLength = LENGTHOFARC(BSideHem, dpP1, Waist)

        '------------------------'
        '     Draw  BCenterHem   '
        '------------------------'
        Select Case udtStyle.LWaist
            Case 3, 12
            Case Else
                AddLineBP(RDart2, BSideWaist)
        End Select
        ' The side back waist runs from RDart2 to the side waist; the grainline sits 1 right of
        ' RDart2 and the label half an inch right of it.
        gdBWaistLength = LINELENGTH(RDart2, BSideWaist)
        dpP0.X = RDart2.X + 1.0#
        dpP0.Y = RDart1.Y - 2.0#
        dpP1.X = RDart2.X + 1.0#
        dpP1.Y = BSideHem.Y + 2.0#
        DrawGrainline(dpP0, dpP1)
        dpP0.X = RDart2.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)
        '------------------------------------------------------------------
        ' Draw BCenterHem
        GetLayer(iLayerNum, colLayerColor, 8)
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0.0#
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0.0#
        '---------------------------------------------------------------
        ' If FLARE IS 0
        If udtSetting.FlareDepth = 0 Then
            ' Get hip flare angle
            Hip.X = DartPt1.X
            Hip.Y = DartPt1.Y
            lSideWaist.X = BSideWaist.X
            lSideWaist.Y = BSideWaist.Y
            dpP1.X = DartPt2.X
            dpP1.Y = BPanelHem.Y
            ' As on the front, only FlareDepth 0 recomputes dAngle for the center panel, from
            ' DartPt2 down to BPanelHem's Y. The DartPt2 edge turns by +dAngle and the DartPt1
            ' edge by -dAngle.
            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
            ' Draw RDart1 to give other side a polygon for marker
            AddLineBP(RDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            ' Redraw BCenterHem
            AddLineBP(LDart2, DartPt2)
            FilledCircleMarking(DartPt2)
            LegLength = LINELENGTH(BPanelHem, DartPt2)
            LinePt(DartPt2, BPanelHem, LegLength, +dAngle, BPanelHem)
            AddLineBP(DartPt2, BPanelHem)
            ' Rotate LDart1 marking for flare
            LegLength = LINELENGTH(Hip, SideBackHem)
            LinePt(Hip, SideBackHem, LegLength, -dAngle, SideBackHem)
            ' Draw LDart1 marking
            AddLineBP(Hip, SideBackHem)
            ' IF FLARE LESS THEN LFDartLength
        ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
            ' Draw RDart1 to give other side a polygon for marker
            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            '----------------------------------------------------
            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            '-----------------------------------------------------
            ' Rotate LDart1 marking for flare
            LegLength = LINELENGTH(DartPt1, SideBackHem)
            LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem)
            ' Redraw LSideHem   
            LegLength = LINELENGTH(DartPt2, BPanelHem)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            ' Draw LDart1 marking
            AddLineBP(DartPt1, SideBackHem)
            AddLineBP(DartPt2, BPanelHem)
            ' IF FLARE GREATER THEN LFDartLength
        Else
            ' Deep flare drops both dart lines to the pivot levels the side block left in Hip.Y
            ' and lSideWaist.Y.
            Hip.X = DartPt1.X
            lSideWaist.X = DartPt2.X
            ' Draw RDart1 to give other side a polygon for marker
            AddLineBP(RDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            '-----------------------------------------------------------
            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            '-----------------------------------------------------
            ' Rotate LDart1 marking for flare
            AddLineBP(DartPt1, Hip)
            SideBackHem.X = Hip.X
            SideBackHem.Y = SideBackHem.Y
            LegLength = LINELENGTH(Hip, SideBackHem)
            LinePt(Hip, SideBackHem, LegLength, -dAngle, SideBackHem)
            AddLineBP(Hip, SideBackHem)
            '--------------------------------------------------------
            ' Redraw LSideHem   
            AddLineBP(DartPt2, lSideWaist)
            BPanelHem.X = lSideWaist.X
            LegLength = LINELENGTH(lSideWaist, BPanelHem)
            LinePt(lSideWaist, BPanelHem, LegLength, dAngle, BPanelHem)
            AddLineBP(lSideWaist, BPanelHem)
        End If
        '----------------------------------------------------------------
        dpP1.X = SideBackHem.X + 3.0#
        dpP1.Y = 0.0#
        DrawHemline(BPanelHem, SideBackHem)
        ' dCenterHemLength is the arc through a point 3 right of the DartPt1 hem on Y = 0.
        dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)
        '------------------------------------------------------------------
        Select Case udtStyle.LWaist
            Case 3, 12
            Case Else
                AddLineBP(RDart1, LDart2)
        End Select
        gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, LDart2)
        dpP0.X = LDart2.X - 1.0#
        dpP0.Y = LDart2.Y - 2.0#
        dpP1.X = LDart2.X - 1.0#
        dpP1.Y = BSideHem.Y + 2.0#
        DrawGrainline(dpP0, dpP1)
        dpP0.X = LDart1.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 4.0#
        gsPieceName = "Skirt Center Back"
        DrawText(dpP0, 113)
        '-------------------------------------------------------------
        ' Draw waist casing lines
        GetLayer(iLayerNum, colLayerColor, 2)
        ' Casing waists set the dart legs again and add the center back to LDart1 distance to the
        ' total. The listed codes draw that line and replace gdBWaistLength with the straight
        ' center-to-side distance, without adding the center piece.
        Select Case udtStyle.LWaist
            Case 3, 12
                ' create back gored casing marking
                BSideWaist.X = BSideHip.X
                LDart1.X = DartPt1.X
                RDart1.X = DartPt1.X
                LDart2.X = DartPt2.X
                RDart2.X = DartPt2.X
                'casing vent markings
                If giGarmentType = 3 Then
                    AddLineBP(CbWaistPt, LDart1)
                Else
                    DrawSkirtTenGoredBackCasing(CbWaistPt, BSideWaist, LDart1, LDart2, BSideHip)
                End If
                gdBWaistLength = gdBWaistLength + LINELENGTH(CbWaistPt, LDart1)
            Case 1, 2, 4, 6, 7, 13, 15
                AddLineBP(CbWaistPt, LDart1)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        '--------------------------------------------------------------------
        ' Draw BCenterHem
        If udtSetting.FlareDepth = 0 Then
            ' The back piece's dart seam swings by +dAngle about DartPt1, or about the lowered Hip
            ' point when the flare is deep.
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
        ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(DartPt1, BCenterHem)
        Else
            AddLineBP(LDart1, DartPt1)
            FilledCircleMarking(DartPt1)
            Hip.X = DartPt1.X
            Hip.Y = Hip.Y
            AddLineBP(DartPt1, Hip)
            BCenterHem.X = Hip.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(Hip, BCenterHem)
            LinePt(Hip, BCenterHem, LegLength, dAngle, BCenterHem)
            AddLineBP(Hip, BCenterHem)
        End If
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        DrawHemline(CbHem, BCenterHem)
        ' The total back hem is the back arc through a point a quarter inch right of CbHem, plus
        ' both panel arcs and gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt

        '------------------------------------------------
        ' Create text
        dpP0.X = -(gdBodyWidth - 1.0#)
        dpP0.Y = CbWaistPT.Y - 4.0#
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)
        '------------------------------------------------------------
        If udtSetting.SeamAll > 0.0# Then
            ' The allowance call gets both pivots and all five hem points, and seams are added for
            ' pieces 112, 113 and 114.
            DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, lSideWaist, lSideHip, BCenterHem, SideBackHem, BSideHem, BPanelHem, Waist)
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If
        '----------------------------------------------------------------------
        ' Separate track only
        GetSeparatePiecesBackOffset(dpP0)
        ' The separated copies step left by 6 each: piece 114 at the offset X - 6, piece 113 at X
        ' - 12 and piece 112 at X - 18, the last two on Y = 0. An offset X of -10 puts them at
        ' -16, -22 and -28.
        dpP0.X = dpP0.X - 6.0#
        SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 6.0#
        dpP0.Y = 0.0#
        SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 6.0#
        dpP0.Y = 0.0#
        SeparatePieces(112, dpP0)
    End Sub
End Module
