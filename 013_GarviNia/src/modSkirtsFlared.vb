' Drafts a family of flared skirt pattern pieces as outline lines, arcs and markings on drawing
' layers: darted, gathered, pleated, slinky, A-line, yoked, two-gored, ten-gored and curved-panel.
' A drafting routine selects a layer and reloads the waist, hip, hem and dart points into the
' module-level fields through modCalcSkirtDarts and modCalcSkirtLengths. It then turns the side
' seam, and sometimes the centre or dart lines, about a pivot by an angle built from a flare
' amount, and draws the outline. Along the way it stores waist and hemline lengths in global
' totals, then adds seams, text and piece separation. The fields are scratch state shared by every
' routine and by the two sideseam helpers, so each routine must fetch dimensions before reading
' them and overwrites whatever the previous call left. The gored back adds the front hemline total
' into gdHemLength, so that figure is only complete when the gored front has run first.
Option Strict Off
Option Explicit On
Imports CADEngineCameo.NET

Module modSkirtsFlared
    ''' <summary>
    ''' Filled by each GetLayer call below. The pleated back passes it on to SeparatePieces, so
    ''' there it holds the layer fetched at the top of that routine.
    ''' </summary>
    Private iLayerNum As Integer = -1

    ''' <summary>
    ''' Module-wide drafting points and lengths that are not kept per call. Every routine overwrites
    ''' them from GetSkirtDimensions and the hemline calculators, and the sideseam helpers receive
    ''' some of them ByRef. Their value at any moment is whatever the latest step wrote.
    ''' </summary>
    Private dpP0, dpP1, dpP2, LeftBot, RDart3, LDart3 As modStructures.Point2d, dSideHemLength, dCenterHemLength As Double
    Private SideFrontHem, SideBackHem, FCenterHem, FPanelHem, BCenterHem, BPanelHem As modStructures.Point2d, CfHem, CbHem As modStructures.Point2d
    Private FSideHem, BSideHem As modStructures.Point2d
    Private BSideWaist, FSideHip, BSideHip As modStructures.Point2d
    Private CfWaistPt, CbWaistPt, FMidHip, BMidHip As modStructures.Point2d
    ''' <summary>
    ''' Gathers is the width added at each side of the gathered piece. FWaist and BWaist are copied
    ''' into gdFWaistLength and gdBWaistLength. All six values are refreshed by GetSkirtDimensions
    ''' at the start of a routine.
    ''' </summary>
    Private Gathers, FWaist, BWaist, BCwd, BDart, FDart As Double

    ''' <summary>
    ''' LegLength is measured just before each LinePt call, so a turned point stays the same
    ''' distance from its pivot. dAngle holds the angle of whichever step set it last, and later
    ''' steps sometimes reuse it without recomputing it.
    ''' </summary>
    Private LegLength, dAngle, FCwd As Double, P0, P1, FSideWaist, CenterHem As modStructures.Point2d
    Private Int1, RDart1, RDart2, LDart1, LDart2, DartPt1, DartPt2 As modStructures.Point2d
    Private MidDart1 As modStructures.Point2d
    Private colLayerColor As System.Drawing.Color

    ''' <summary>
    ''' Point on the side seam where the flare begins. The seam above it keeps its shape, and the
    ''' line below it is turned by the flare angle.
    ''' </summary>
    Private FSidePivot, BSidePivot As modStructures.Point2d

    ''' <summary>
    ''' Drafts the darted flared front on layer 1. FlareDepth is compared with HipDepth to choose
    ''' the pivot: zero rotates the whole seam through CalcFrontFlaredSideseam, a smaller depth
    ''' pivots that far down the waist-to-hip curve, an equal depth pivots at the hip, and a larger
    ''' depth pivots on the straight seam below the hip. Waist shaping then follows the same zero or
    ''' non-zero split.
    ''' </summary>
    Friend Sub FlaredDartedSkirtFront()
        Try
            ' Selects layer 1 before any outline is drawn; later GetLayer calls in other routines
            ' change iLayerNum and colLayerColor again.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            ' Refreshes every shared waist, hip and dart field. The rest of this routine edits
            ' these copies, so this call must come before any of them is read.
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            ' Fills CfHem, FSideHip and FSideHem; FSideHem is replaced two lines below with the
            ' point straight under the hip.
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call modSkirtClosures.SkirtFrontSeams(CfWaistPt, CfHem)
            ' The front waist length is published before any later step moves the waist points.
            gdFWaistLength = FWaist
            ' FMidHip sits 1/4 above the hip point, toward the waist, and is passed as the middle
            ' point of the waist-to-hip arc.
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            ' The side hem starts straight below the hip at the centre-front hem level. This
            ' unflared vertical is the reference for the first angle.
            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y
            dAngle = INCHtoRAD(FSideHip, FSideHem, udtSetting.HemFlare)

            ' Example with HipDepth 8: FlareDepth 0 flares the whole side from the waist, 5 pivots
            ' 5 along the hip curve, 8 pivots at the hip, and 10 pivots 2 below the hip on the
            ' straight seam.
            If udtSetting.FlareDepth = 0 Then
                ' The helper takes the side points ByRef and rewrites FSideWaist, FSideHip,
                ' FMidHip and FSideHem in place. It also leaves the module's dAngle, LegLength,
                ' dpP0 and dpP1 changed.
                Call CalcFrontFlaredSideseam(CfWaistPt, FSideWaist, FSideHip, FMidHip, FSideHem, FWaist, DartPt1, RDart1, LDart1)
                ' LClosure 21 replaces the upper side curve with markings and jumps past the arc.
                ' The lower straight seam is drawn exactly once on either path.
                Select Case udtStyle.LClosure
                    Case 21
                        Call modMarkings.DrawMarkings(FSideWaist, FSideHip)
                        Call AddLineBP(FSideHip, FSideHem)
                        GoTo cntn
                    Case Else
                End Select
                Call AddArcBP(FSideWaist, FMidHip, FSideHip)
                Call AddLineBP(FSideHip, FSideHem)
cntn:
                ' Both closure paths meet here to mark the final hip point.
                Call modMarkings.FilledRectangleMarking(FSideHip)
                ' The crotch tuck is added only for a seated figure and uses the hip point left by
                ' the branch above.
                If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                ' dpP1, 1/4 above the hip, is the middle point of the waist-to-hip curve.
                ' LocatePtArc puts FSidePivot FlareDepth along that curve from the side waist.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FSidePivot)
                ' Above the pivot the seam is drawn as a straight line from the waist to the
                ' pivot.
                Call AddLineBP(FSideWaist, FSidePivot)
                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y
                ' The flare angle is taken on the vertical from the pivot to hem level, so it
                ' depends on both HemFlare and how high the pivot sits.
                dAngle = modCalc.INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(FSidePivot, dpP1)
                ' The hem point is turned by -dAngle about the pivot. The back routines use
                ' +dAngle, which flares the mirrored piece the other way.
                Call modCalc.LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)
                ' The hem is placed so the whole side totals FinLength - SsDrop. Example:
                ' FinLength 24, SsDrop 0.5 and a 4 waist-to-pivot leg put the hem 19.5 from the
                ' pivot.
                LegLength = LINELENGTH(FSideWaist, FSidePivot)
                Call Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, FSideHem)
                Call AddLineBP(FSidePivot, FSideHem)
                ' The hip mark moves onto the flared line, HipDepth - LegLength below the pivot;
                ' with HipDepth 8 and a leg of 4 that is 4.
                Call modCalc.Locate(FSidePivot, FSideHem, udtSetting.HipDepth - LegLength, FSideHip)
                Call modMarkings.FilledRectangleMarking(FSideHip)
                If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                ' At equal depth the pivot is the hip point itself, so the waist-to-hip curve
                ' keeps its original shape.
                FSidePivot.X = FSideHip.X
                FSidePivot.Y = FSideHip.Y
                ' Same closure 21 switch as in the zero-depth case. The label is cntn1 because a
                ' label name may appear only once in a method and cntn is already taken.
                Select Case udtStyle.LClosure
                    Case 21
                        Call modMarkings.DrawMarkings(FSideWaist, FSideHip)
                        GoTo cntn1
                    Case Else
                End Select
                Call AddArcBP(FSideWaist, FMidHip, FSideHip)
cntn1:
                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y
                dAngle = modCalc.INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(FSidePivot, dpP1)
                Call LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)
                ' The leg above the pivot is the straight waist-to-hip chord here. The deeper case
                ' below measures the curve instead.
                LegLength = LINELENGTH(FSideWaist, FSideHip)
                Call Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, FSideHem)
                Call AddLineBP(FSidePivot, FSideHem)
                Call FilledRectangleMarking(FSideHip)
                If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)

            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                ' The full waist-to-hip curve is drawn first. FSideHem still holds the unflared
                ' point below the hip, so Locate finds the pivot FlareDepth - HipDepth down that
                ' straight line, e.g. 10 - 8 = 2.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                Call Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FSidePivot)
                Call AddLineBP(FSideHip, FSidePivot)
                dpP1.X = FSidePivot.X
                dpP1.Y = FSideHem.Y
                dAngle = INCHtoRAD(FSidePivot, dpP1, udtSetting.HemFlare)
                LegLength = LINELENGTH(FSidePivot, dpP1)
                Call LinePt(FSidePivot, dpP1, LegLength, -dAngle, FSideHem)
                ' dpP1 is rebuilt because it was reused as the hem reference. The length above the
                ' pivot is the arc length plus the straight hip-to-pivot run.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LegLength = LENGTHOFARC(FSideWaist, dpP1, FSideHip) + LINELENGTH(FSideHip, FSidePivot)
                Call Locate(FSidePivot, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, FSideHem)
                Call AddLineBP(FSidePivot, FSideHem)
                Call modMarkings.FilledRectangleMarking(FSideHip)
                If udtMeas.SeatedFigure Then Call DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If
            ' With no flare depth, the side was already turned by the dart angle inside
            ' CalcFrontFlaredSideseam, so no dart is drawn and only the waist line remains.
            ' Otherwise the darts are drawn by style.
            If udtSetting.FlareDepth = 0 Then
                ' The waist arc's middle point sits 1/4 to the side of centre front at waist
                ' height.
                dpP1.X = -1 / 4
                dpP1.Y = CfWaistPt.Y
                ' LWaist 11 lowers the centre-front and side waist by WaistbandWidth and marks the
                ' lowered line instead of drawing a waist arc. The lowered CfWaistPt also moves
                ' the grainline and label placed below.
                If udtStyle.LWaist = 11 Then
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                    FSideWaist.Y = CfWaistPt.Y
                    Call modMarkings.DrawMarkings(CfWaistPt, FSideWaist)
                Else
                    Call AddArcBP(CfWaistPt, dpP1, FSideWaist)
                End If
            Else
                ' An elastic waist gets its own dart drawing from the side waist and dart points.
                ' Other waists draw one, two or three darts by NumFWaistDarts, and any other count
                ' draws none.
                Select Case udtStyle.LWaist
                    Case 8    'Elastic Waistline
                        Call modCalcSkirtDarts.DrawElasticFrontSkirtDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                    Case Else
                        If udtStyle.NumFWaistDarts = 1 Then
                            Call modCalcSkirtDarts.DrawOneFrontSkirtDart()
                        ElseIf udtStyle.NumFWaistDarts = 2 Then
                            Call modCalcSkirtDarts.DrawTwoFrontSkirtDarts()
                        ElseIf udtStyle.NumFWaistDarts = 3 Then
                            Call modCalcSkirtDarts.DrawThreeFrontSkirtDarts()
                        End If
                End Select
            End If
            ' The grainline runs halfway between centre front and the side hip, from 2 below the
            ' waist down to Y = 2.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            Call modMarkings.DrawGrainline(dpP0, dpP1)
            ' The bias line crosses hip level, from 3 above to 5 below it, at -gd45Angle; the back
            ' uses +gd45Angle.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = FSideHip.Y + 3
            dpP1.X = FSideHip.X / 2
            dpP1.Y = FSideHip.Y - 5
            Call modMarkings.DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
            ' The hem curve's middle point sits 1/4 to the side of the centre-front hem.
            dpP1.X = CfHem.X - 1 / 4
            dpP1.Y = CfHem.Y

            ' A Straight wrap uses the hemline-curve marking and the shaped wraps use a plain arc.
            ' Any other SkirtWrapShape text draws no hem here, yet gdFHemline is still computed
            ' from the same three points.
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    Call modMarkings.DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    Call AddArcBP(FSideHem, dpP1, CfHem)
            End Select
            ' The front hem arc length plus gdFHemlineExt is stored for later totals.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            ' For LWaist 11, LeftBot is found WaistbandWidth down the side curve, and the faced
            ' waist is drawn from the dart points, the lowered CF waist and that point.
            If udtStyle.LWaist = 11 Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                Call DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
            End If

            ' Seam allowances are drawn only when SeamAll is positive. The flared hem allowance is
            ' added first, and only when the numeric SkirtWrapShape is 1.
            If udtSetting.SeamAll > 0 Then
                If udtStyle.SkirtWrapShape = 1 Then
                    Call DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                End If
                Call modMarkings.AddSeams(108, colLFront, True)
            End If
            ' The label sits 4 left of centre front and 4 below the waist, which may have been
            ' lowered above.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"

            Call modText.DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' The error is passed to GeneralError with this method's name and not rethrown, so the
            ' caller carries on.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the darted front on layer 2. It uses the same four FlareDepth cases, but turns use
    ''' +dAngle and points are measured from CbWaistPt. There is no Try block, so any exception
    ''' reaches the caller. It ends by moving the piece by the back separation offset.
    ''' </summary>
    Friend Sub FlaredDartedSkirtBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        ' The dart outputs are passed as LDart1, RDart1, the reverse of the front call's order.
        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call modSkirtClosures.SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = BWaist

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        BSideHem.X = BSideHip.X
        BSideHem.Y = CbHem.Y

        ' The dart point is set HipDepth below the centre-back waist before any branch uses it.
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth

        ' First angle from the unflared side line. The zero-depth helper and each other branch
        ' compute their own angle.
        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
        If udtSetting.FlareDepth = 0 Then
            ' Unlike the front, the zero-depth back always draws the waist-to-hip arc; there is no
            ' closure 21 switch in this case.
            Call CalcBackFlaredSideseam(CbWaistPt, BSideWaist, BSideHip, BMidHip, BSideHem, BWaist, DartPt1, RDart1, LDart1)
            Call AddArcBP(BSideWaist, BMidHip, BSideHip)
            Call AddLineBP(BSideHip, BSideHem)
            Call modMarkings.FilledRectangleMarking(BSideHip)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BSidePivot)
            Call AddLineBP(BSideWaist, BSidePivot)

            dpP1.X = BSidePivot.X
            dpP1.Y = BSideHem.Y
            dAngle = modCalc.INCHtoRAD(BSidePivot, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(BSidePivot, dpP1)
            Call LinePt(BSidePivot, dpP1, LegLength, dAngle, BSideHem)

            LegLength = LINELENGTH(BSideWaist, BSidePivot)
            Call Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)
            Call AddLineBP(BSidePivot, BSideHem)
            ' The hip mark goes to dpP0 rather than BSideHip, so BSideHip keeps its unflared
            ' position for the grainline and LWaist 11 steps below.
            Call modCalc.Locate(BSidePivot, BSideHem, udtSetting.HipDepth - LegLength, dpP0)
            Call modMarkings.FilledRectangleMarking(dpP0)

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' At equal depth, BSidePivot is found on the curve HipDepth from the waist and is the
            ' base for the hem length. The hem angle itself is taken at BSideHip.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BSidePivot)

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            ' LClosure 21 marks the upper side instead of drawing the arc; dpP1 set on the two
            ' lines above is not read by either path.
            Select Case udtStyle.LClosure
                Case 21
                    Call modMarkings.DrawMarkings(BSideWaist, BSideHip)
                    GoTo cntn
                Case Else
            End Select
            Call AddArcBP(BSideWaist, BMidHip, BSideHip)
cntn:
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = modCalc.INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)

            LegLength = LINELENGTH(BSideHip, dpP1)
            Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            LegLength = LINELENGTH(BSideWaist, BSideHip)
            Call Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)
            Call AddLineBP(BSideHip, BSideHem)
            Call modMarkings.FilledRectangleMarking(BSideHip)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            ' The pivot is found FlareDepth - HipDepth down the straight seam below the hip, e.g.
            ' 11 - 8 = 3.
            Call Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BSidePivot)
            Call AddLineBP(BSideHip, BSidePivot)
            dpP1.X = BSidePivot.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSidePivot, dpP1, udtSetting.HemFlare)
            LegLength = LINELENGTH(BSidePivot, dpP1)
            Call LinePt(BSidePivot, dpP1, LegLength, dAngle, BSideHem)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            ' The side above the pivot is the waist-to-hip curve plus the straight hip-to-pivot
            ' run. For example, a curve of 8.2 and a run of 2 give 10.2, leaving FinLength -
            ' SsDrop - 10.2 below the pivot.
            LegLength = LENGTHOFARC(BSideWaist, dpP1, BSideHip) + LINELENGTH(BSideHip, BSidePivot)
            Call Locate(BSidePivot, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - LegLength, BSideHem)
            Call AddLineBP(BSidePivot, BSideHem)
            Call modMarkings.FilledRectangleMarking(BSideHip)
        End If
        ' For the no-flare back, LWaist 11 only levels the side waist with the CB waist and marks
        ' it. Unlike the front, the CB waist is not lowered by WaistbandWidth.
        If udtSetting.FlareDepth = 0 Then
            dpP1.X = CbWaistPt.X + 1 / 4
            dpP1.Y = CbWaistPt.Y
            If udtStyle.LWaist = 11 Then
                BSideWaist.Y = CbWaistPt.Y
                Call modMarkings.DrawMarkings(CbWaistPt, BSideWaist)
            Else
                Call AddArcBP(CbWaistPt, dpP1, BSideWaist)
            End If
        Else
            ' Same dart dispatch as the front, written as a Select Case on NumBWaistDarts. Counts
            ' outside 1 to 3 draw no dart.
            Select Case udtStyle.LWaist
                Case 8    'Elastic Waistline
                    Call modCalcSkirtDarts.DrawElasticBackSkirtDarts(BSideWaist)
                Case Else
                    Select Case udtStyle.NumBWaistDarts
                        Case 1
                            Call modCalcSkirtDarts.DrawOneBackSkirtDart()
                        Case 2
                            Call modCalcSkirtDarts.DrawTwoBackSkirtDarts()
                        Case 3
                            Call modCalcSkirtDarts.DrawThreeBackSkirtDarts()
                    End Select
            End Select
        End If
        ' The back grainline sits 3 right of centre back, from 2 below the waist to Y = 2. The
        ' bias line below sits 4 right of centre back.
        dpP0.X = CbWaistPt.X + 3
        dpP0.Y = CbWaistPt.Y - 2
        dpP1.X = CbWaistPt.X + 3
        dpP1.Y = 2
        Call modMarkings.DrawGrainline(dpP0, dpP1)

        dpP0.X = CbWaistPt.X + 4
        dpP0.Y = BSideHip.Y + 3
        dpP1.X = CbWaistPt.X + 4
        dpP1.Y = BSideHip.Y - 5
        Call modMarkings.DrawBiasGrainline(dpP0, dpP1, gd45Angle)
        ' The back hem always uses the hemline curve, with its middle point 1/4 right of centre
        ' back. There is no wrap-shape switch on the back.
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbHem.Y
        Call modMarkings.DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If

        ' With seams, the flared back hem allowance is always drawn, without the SkirtWrapShape
        ' test the front makes.
        If udtSetting.SeamAll > 0 Then
            Call DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            Call modMarkings.AddSeams(112, colLBack, True)
        End If
        ' Label X is -(gdBodyWidth - 2), e.g. -18 for a body width of 20.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"

        Call modText.DrawText(dpP0, 112)

        ' The offset lookup overwrites dpP0, so the label position is not what SeparatePieces
        ' receives.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(112, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts one gathered flared piece for both front and back, which is why both waist totals are
    ''' set. The side waist and hem are turned about the dart point by the dart angle, so no dart is
    ''' drawn and the hem widens. Then the side moves out by Gathers to add fullness. Extra text
    ''' tells the cutter the piece counts.
    ''' </summary>
    Friend Sub FlaredGatheredSkirt()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call modSkirtClosures.SkirtFrontSeams(CfWaistPt, CfHem)
            gdFWaistLength = FWaist
            gdBWaistLength = BWaist
            ' The gathered waist is split over four pieces: (WaistCir + WaistEase) doubled, then
            ' quartered. Example: (28 + 1) * 2 / 4 = 14.5 is added at the side.
            Gathers = ((udtMeas.WaistCir + udtSetting.WaistEase) * 2) / 4
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = 0
            dAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
            ' This replaces the angle from the line above. It is the opening angle of the first
            ' dart at DartPt1, and the turns below use it.
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            Call LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            ' The side hem starts straight below the hip at Y = 0 and is then turned with the
            ' waist about DartPt1.
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0
            LegLength = LINELENGTH(DartPt1, FSideHem)
            Call LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)
            ' The side length is set to FinLength from the turned waist, with no SsDrop deduction.
            Call Locate(FSideWaist, FSideHem, udtSetting.FinLength, FSideHem)
            ' Both side points move Gathers toward -X, so the piece widens by that amount at the
            ' waist and at the hem while the side seam keeps its slope.
            FSideWaist.X = FSideWaist.X - Gathers
            FSideHem.X = FSideHem.X - Gathers
            Call AddLineBP(FSideWaist, FSideHem)
            dpP1.X = -1 / 4
            dpP1.Y = CfWaistPt.Y
            dpP2.X = FSideWaist.X - Gathers
            dpP2.Y = FSideWaist.Y
            ' The waist arc bows 1/4 to the side of centre front and ends at the widened side
            ' waist.
            Call AddArcBP(CfWaistPt, dpP1, FSideWaist)
            dpP1.X = -1 / 4
            dpP1.Y = CfHem.Y

            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    Call modMarkings.DrawHemlineCurve(FSideHem, dpP1, CfHem)
                Case "Diagonal", "Rounded", "Curved", "Scalloped"
                    Call AddArcBP(FSideHem, dpP1, CfHem)
            End Select
            ' Hem length is the arc from the CF hem to the widened side hem plus gdFHemlineExt.
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt

            ' With seams, only the Straight wrap gets the flared hem allowance, which here starts
            ' from the side waist rather than the hip.
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyleText.SkirtWrapShape
                    Case "Straight"
                        Call DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, 0)
                End Select
                Call modMarkings.AddSeams(108, colLFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front and Back"

            Call modText.DrawStyleText(dpP0, 108)

            ' Two more text lines are stacked 3/8 apart below the style text and drawn at angle 0.
            gsPieceName = "Cut Two on Fold"
            dpP0.Y = dpP0.Y - 3 / 8

            Call modText.DrawTextToAngle(dpP0, 0)

            gsPieceName = "Or Four with Seams"
            dpP0.Y = dpP0.Y - 3 / 8

            Call modText.DrawTextToAngle(dpP0, 0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts a pleated flared front. The side part moves 6 toward the side, opening a 6-wide gap
    ''' between two copies of the first dart line. The gap's centre line, 3 in, is marked, and the
    ''' hem runs straight across it. The side seam flares by a fixed 5 instead of HemFlare.
    ''' </summary>
    Friend Sub FlaredPleatedSkirtFront()
        ' Fixed flare amount for this piece's side seam, used in place of udtSetting.HemFlare.
        Dim dPleatFlareAngle As Double = 5
        Dim dSideMove As Double
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call modSkirtClosures.SkirtFrontSeams(CfWaistPt, CfHem)
            gdFWaistLength = FWaist

            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4

            ' The second dart point goes HipDepth below the side waist. The side waist is turned
            ' about it by minus that dart's angle, so the second dart is not drawn.
            DartPt2.Y = FSideWaist.Y - udtSetting.HipDepth
            dAngle = CalcAngle(DartPt2, RDart2, LDart2)
            LegLength = LINELENGTH(FSideWaist, DartPt2)
            Call LinePt(DartPt2, FSideWaist, LegLength, -dAngle, FSideWaist)
            ' The side waist is re-placed FWaist - FCwd along a curve from the first dart's left
            ' leg, bowed 1/4 toward the side; e.g. 7.5 - 3 = 4.5.
            dpP1.X = LDart1.X - 1 / 4
            dpP1.Y = LDart1.Y
            Call LocatePtArc(LDart1, dpP1, FSideWaist, FWaist - FCwd, FSideWaist)
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = 0
            ' The 5 is turned into an angle over the vertical from waist height to Y = 0. The side
            ' hem is then swung about the side waist from the hip direction by that angle.
            dAngle = INCHtoRAD(dpP0, dpP1, dPleatFlareAngle)
            LegLength = LINELENGTH(FSideHip, FSideWaist)
            Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)

            ' The side length from waist to hem is FinLength - SsDrop.
            Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
            ' Every side point, hip mark included, moves 6 toward -X, so the piece gains exactly
            ' dSideMove of width for the pleat.
            dSideMove = 6

            FSideWaist.X = FSideWaist.X - dSideMove
            FMidHip.X = FMidHip.X - dSideMove
            FSideHip.X = FSideHip.X - dSideMove
            FSideHem.X = FSideHem.X - dSideMove
            ' The centre-front part stays in place: CF waist to the right dart leg, down to the
            ' dart point, then a marked line straight down to Y = 0.
            Call AddLineBP(CfWaistPt, RDart1)
            Call AddLineBP(RDart1, DartPt1)
            dpP1.X = DartPt1.X
            dpP1.Y = 0

            Call DrawMarkings(DartPt1, dpP1)
            ' The dart leg and the fold marking are repeated dSideMove toward the side to form the
            ' far edge of the pleat.
            dpP0.X = DartPt1.X - dSideMove
            dpP0.Y = DartPt1.Y
            dpP1.X = LDart1.X - dSideMove
            dpP1.Y = LDart1.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = DartPt1.X - dSideMove
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - dSideMove
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)

            ' The pleat centre is at half of dSideMove, 3 from the dart line.
            dpP0.X = DartPt1.X - 3
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - 3
            dpP1.Y = 0
            Call DrawPleatCenter(dpP0, dpP1)

            ' The top of the pleat is closed across at dart-point height, and the hem runs
            ' straight across the pleat at Y = 0.
            dpP0.X = DartPt1.X - dSideMove
            dpP0.Y = DartPt1.Y
            Call AddLineBP(dpP0, DartPt1)
            dpP0.X = DartPt1.X - dSideMove
            dpP0.Y = 0
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            Call DrawHemline(dpP0, dpP1)
            dpP0.X = LDart1.X - dSideMove
            dpP0.Y = LDart1.Y
            Call AddLineBP(dpP0, FSideWaist)

            Call AddLineBP(FSideWaist, FSideHem)
            ' The side hem curve runs from the flared side hem to CenterHem, the hem end of the
            ' shifted dart line, with its middle point 1/4 beyond it.
            dpP1.X = DartPt1.X - 1 / 4 - dSideMove

            dpP1.Y = 0
            CenterHem.X = DartPt1.X - dSideMove
            CenterHem.Y = 0
            Call DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            dpP0.X = DartPt1.X
            dpP0.Y = 0
            Call DrawHemline(dpP0, CfHem)

            ' LegLength now holds the straight hem from the dart line to the CF hem, and it is
            ' added into the hemline total.
            LegLength = LINELENGTH(dpP0, CfHem)

            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem) + gdFHemlineExt + LegLength

            ' A straight hem seam is drawn HemWidth below, from the shifted dart line to centre
            ' front. At the side, points SeamAll in from each end of the side seam are pushed
            ' SeamAll out at gdRAngle. The line through them, extended HemWidth past P0, gives
            ' Int1, where the hem allowance arc starts.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = DartPt1.X - dSideMove
                dpP0.Y = -udtSetting.HemWidth
                dpP1.X = 0
                dpP1.Y = -udtSetting.HemWidth
                Call DrawHemlineSeam(dpP0, dpP1)
                Call modCalc.Locate(FSideHem, FSideHip, udtSetting.SeamAll, P0)
                Call modCalc.LinePt(FSideHem, P0, udtSetting.SeamAll, gdRAngle, P0)
                Call modCalc.Locate(FSideHip, FSideHem, udtSetting.SeamAll, P1)
                Call modCalc.LinePt(FSideHip, P1, udtSetting.SeamAll, -gdRAngle, P1)
                Call modCalc.Locate(P0, P1, -udtSetting.HemWidth, Int1)
                Call DrawHemlineSeam(P0, Int1)
                dpP0.X = CenterHem.X
                dpP0.Y = CenterHem.Y - udtSetting.HemWidth
                dpP1.X = dpP0.X - 1 / 4
                dpP1.Y = dpP0.Y
                Call AddArcBP(Int1, dpP1, dpP0)
                Call modMarkings.AddSeams(108, colLFront, True)
            End If

            ' This label sits 6 below the waist, lower than the 4 used on most pieces.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 6
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the pleated front on layer 2, shifting the side part +6 and turning by +dAngle.
    ''' The side waist is set to BWaist - BCwd after the shift, the waist is a straight line, and
    ''' the hem total counts the 6 across the pleat. There is no Try block.
    ''' </summary>
    Friend Sub FlaredPleatedSkirtBack()
        Dim dPleatFlareAngle As Double = 5
        Dim dSideMove As Double

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call modSkirtClosures.SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = BWaist

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        ' The dart point goes HipDepth below the side waist, and the side waist is turned about it
        ' by +dAngle, the mirror of the front's turn.
        DartPt1.Y = BSideWaist.Y - udtSetting.HipDepth
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        Call LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        dpP0.X = 0
        dpP0.Y = CbWaistPt.Y
        dpP1.X = 0
        dpP1.Y = 0
        dAngle = INCHtoRAD(dpP0, dpP1, dPleatFlareAngle)
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

        dSideMove = 6

        BSideWaist.X = BSideWaist.X + dSideMove

        BMidHip.X = BMidHip.X + dSideMove
        BSideHip.X = BSideHip.X + dSideMove
        BSideHem.X = BSideHem.X + dSideMove

        ' DartPt1 then moves up to LBDartLength below the CB waist, so the pleat edges start at
        ' dart length. The side rotation above has already used the hip-depth position.
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        Call AddLineBP(CbWaistPt, LDart1)

        Call AddLineBP(LDart1, DartPt1)
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        Call DrawMarkings(DartPt1, dpP1)
        dpP0.X = DartPt1.X + dSideMove
        dpP0.Y = DartPt1.Y
        dpP1.X = RDart1.X + dSideMove
        dpP1.Y = RDart1.Y
        Call AddLineBP(dpP0, dpP1)
        dpP0.X = DartPt1.X + dSideMove
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + dSideMove
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = DartPt1.X + 3
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + 3
        dpP1.Y = 0
        Call DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPt1.X + dSideMove
        dpP0.Y = DartPt1.Y
        Call AddLineBP(dpP0, DartPt1)
        dpP0.X = DartPt1.X + dSideMove
        dpP0.Y = 0
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        Call DrawHemline(dpP0, dpP1)
        dpP0.X = RDart1.X + dSideMove
        dpP0.Y = RDart1.Y
        ' After the shift, the side waist is re-placed BWaist - BCwd along the straight line from
        ' the shifted dart leg, e.g. 7 - 2.5 = 4.5. The side hem is then placed FinLength - SsDrop
        ' from it, so both lengths are measured on the moved seam.
        Call Locate(dpP0, BSideWaist, BWaist - BCwd, BSideWaist)
        Call AddLineBP(dpP0, BSideWaist)
        Call Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
        Call AddLineBP(BSideWaist, BSideHem)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 2
        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = DartPt1.X
        dpP0.Y = 0
        Call DrawHemline(dpP0, CbHem)
        ' LegLength is the straight hem from the dart line to the CB hem.
        LegLength = LINELENGTH(dpP0, CbHem)
        dpP0.X = DartPt1.X + dSideMove
        dpP0.Y = 0
        dpP1.X = dpP0.X + 1 / 4
        dpP1.Y = 0
        Call DrawHemlineCurve(dpP0, dpP1, BSideHem)
        ' Back hem total is side curve + dSideMove across the pleat + the CB straight hem +
        ' gdBHemlineExt; e.g. 9 + 6 + 4 + 0 = 19.
        gdBHemline = LENGTHOFARC(dpP0, dpP1, BSideHem) + dSideMove + LegLength + gdBHemlineExt

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If

        If udtSetting.SeamAll > 0 Then
            dpP0.X = DartPt1.X + dSideMove
            dpP0.Y = -udtSetting.HemWidth
            dpP1.X = CbHem.X
            dpP1.Y = -udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)
            ' Same hem allowance construction as the front, with the gdRAngle signs reversed for
            ' the mirrored side.
            Call modCalc.Locate(BSideHem, BSideHip, udtSetting.SeamAll, P0)
            Call modCalc.LinePt(BSideHem, P0, udtSetting.SeamAll, -gdRAngle, P0)
            Call modCalc.Locate(BSideHip, BSideHem, udtSetting.SeamAll, P1)
            Call modCalc.LinePt(BSideHip, P1, udtSetting.SeamAll, gdRAngle, P1)
            Call modCalc.Locate(P0, P1, -udtSetting.HemWidth, Int1)
            Call DrawHemlineSeam(P0, Int1)
            dpP0.X = DartPt1.X + dSideMove
            dpP0.Y = CbHem.Y - udtSetting.HemWidth
            dpP1.X = dpP0.X + 1 / 4
            dpP1.Y = dpP0.Y
            Call AddArcBP(Int1, dpP1, dpP0)
            Call modMarkings.AddSeams(112, colLBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, 112)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(iLayerNum, dpP0)
    End Sub
    ''' <summary>
    ''' Drafts a fitted slinky front whose only grainline is the bias. The dart is absorbed by
    ''' turning the side about DartPt1, the hip turns by a fixed 2 flare, and the hem by 1.5 times
    ''' that angle. Centre front is straight to hip level and then angled out by the same enlarged
    ''' angle.
    ''' </summary>
    Friend Sub SlinkySkirtFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            gdFWaistLength = FWaist
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            ' The dart point goes HipDepth below the CF waist before the dart angle is taken.
            DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            Call LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)

            dpP1.X = 0
            dpP1.Y = 0
            ' The flare angle comes from a fixed 2 over the vertical from the CF waist to Y = 0.
            dAngle = INCHtoRAD(CfWaistPt, dpP1, 2)
            LegLength = LINELENGTH(FSideHip, DartPt1)
            Call LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = LINELENGTH(FMidHip, DartPt1)
            Call LinePt(DartPt1, FMidHip, LegLength, -dAngle, FMidHip)

            ' HipDepth + (10 - HipDepth) is always 10, so the hip mark lands 10 along the
            ' waist-to-hip curve whatever the hip depth is.
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.HipDepth + (10 - udtSetting.HipDepth), FSideHip)
            ' FMidHip goes HipDepth - 1/4 along the curve. If that lands above the side waist,
            ' with a larger Y, it is placed the same distance the other way instead.
            Call LocatePtArc(FSideWaist, FMidHip, FSideHip, udtSetting.HipDepth - 1 / 4, FMidHip)
            If FMidHip.Y > FSideWaist.Y Then
                Call LocatePtArc(FSideWaist, FMidHip, FSideHip, -(udtSetting.HipDepth - 1 / 4), FMidHip)
            End If
            ' The middle point moves 3/10 toward +X, that is toward centre front.
            FMidHip.X = FMidHip.X + 3 / 10
            ' The hem angle is half again the hip angle, e.g. 0.10 becomes 0.15.
            dAngle = dAngle * 3 / 2

            dpP0.X = FSideHip.X
            dpP0.Y = 0
            LegLength = LINELENGTH(DartPt1, dpP0)
            ' FSideHem is turned by -dAngle about DartPt1 twice in a row: first from the point
            ' below the hip, then again from that result.
            Call LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)
            LegLength = LINELENGTH(DartPt1, FSideHem)
            Call LinePt(DartPt1, FSideHem, LegLength, -dAngle, FSideHem)
            ' The hem sits FinLength - SsDrop - 10 from the hip mark, matching the fixed 10 used
            ' above; e.g. 26 - 0.5 - 10 = 15.5.
            Call Locate(FSideHip, FSideHem, udtSetting.FinLength - udtSetting.SsDrop - (udtSetting.HipDepth + (10 - udtSetting.HipDepth)), FSideHem)
            ' Centre front is straight from the waist to hip level. Below that it is turned by
            ' +dAngle about the hip-level point, and P0 is its hem end.
            dpP1.X = 0
            dpP1.Y = FSideHip.Y
            Call AddLineBP(CfWaistPt, dpP1)
            dpP0.X = 0
            dpP0.Y = FSideHip.Y
            dpP1.X = 0
            dpP1.Y = 0
            LegLength = LINELENGTH(dpP0, dpP1)
            Call LinePt(dpP0, dpP1, LegLength, dAngle, P0)

            Call AddLineBP(dpP0, P0)
            ' The side waist is re-placed FWaist along a curve from CF bowed 1/4 to the side,
            ' correcting the length after the dart rotation.
            dpP0.X = -1 / 4
            dpP0.Y = CfWaistPt.Y
            Call LocatePtArc(CfWaistPt, dpP0, FSideWaist, FWaist, FSideWaist)

            Call AddArcBP(CfWaistPt, dpP0, FSideWaist)
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            Call modMarkings.FilledRectangleMarking(FSideHip)

            dpP1.X = 0
            dpP1.Y = 0
            ' The hem arc runs from the side hem through (0, 0) to the flared CF hem end P0.
            Call AddArcBP(FSideHem, dpP1, P0)

            ' The bias line runs halfway to the side hip, from 8 below the waist to Y = 6.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 8
            dpP1.X = dpP0.X
            dpP1.Y = 6
            Call DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(108, colLFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of the slinky front on layer 2 with the angle signs reversed. The side waist is set
    ''' to BWaist twice: along the curve through LDart1 before the hip rotation, and along a CB
    ''' curve afterwards. There is no Try block.
    ''' </summary>
    Friend Sub SlinkySkirtBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        gdBWaistLength = BWaist
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        DartPt1.Y = CbWaistPt.Y - udtSetting.HipDepth
        dAngle = CalcAngle(DartPt1, RDart1, LDart1)
        LegLength = LINELENGTH(BSideWaist, DartPt1)
        Call LinePt(DartPt1, BSideWaist, LegLength, dAngle, BSideWaist)
        ' The side waist is re-placed BWaist along the curve from CB through the dart leg, before
        ' the hip points are turned.
        Call LocatePtArc(CbWaistPt, LDart1, BSideWaist, BWaist, BSideWaist)

        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0
        dpP1.Y = 0

        dAngle = INCHtoRAD(dpP0, dpP1, 2)
        LegLength = LINELENGTH(BSideHip, DartPt1)
        Call LinePt(DartPt1, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, DartPt1)
        Call LinePt(DartPt1, BMidHip, LegLength, dAngle, BMidHip)

        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.HipDepth + (10 - udtSetting.HipDepth), BSideHip)
        Call LocatePtArc(BSideWaist, BMidHip, BSideHip, udtSetting.HipDepth - 1 / 4, BMidHip)
        If BMidHip.Y > BSideWaist.Y Then
            Call LocatePtArc(BSideWaist, BMidHip, BSideHip, -(udtSetting.HipDepth - 1 / 4), BMidHip)
        End If

        ' -3/10 mirrors the front's +3/10 shift of the middle point.
        BMidHip.X = BMidHip.X - 3 / 10

        dAngle = dAngle * 3 / 2
        dpP0.X = BSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(DartPt1, dpP0)
        Call LinePt(DartPt1, dpP0, LegLength, dAngle, BSideHem)
        LegLength = LINELENGTH(DartPt1, BSideHem)
        Call LinePt(DartPt1, BSideHem, LegLength, dAngle, BSideHem)
        ' As on the front, the hem sits FinLength - SsDrop - 10 from the hip mark.
        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.SsDrop - (udtSetting.HipDepth + (10 - udtSetting.HipDepth)), BSideHem)
        dpP1.X = CbWaistPt.X
        dpP1.Y = BSideHip.Y
        Call AddLineBP(CbWaistPt, dpP1)

        ' The CB edge below hip level is turned by -dAngle, and P0 is its hem end.
        dpP0.X = CbWaistPt.X
        dpP0.Y = BSideHip.Y
        dpP1.X = CbWaistPt.X
        dpP1.Y = 0
        LegLength = LINELENGTH(dpP0, dpP1)
        Call LinePt(dpP0, dpP1, LegLength, -dAngle, P0)

        Call AddLineBP(dpP0, P0)
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbWaistPt.Y

        Call LocatePtArc(CbWaistPt, dpP1, BSideWaist, BWaist, BSideWaist)
        Call AddArcBP(CbWaistPt, dpP1, BSideWaist)
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        Call AddLineBP(BSideHip, BSideHem)
        Call modMarkings.FilledRectangleMarking(BSideHip)

        dpP0.X = CbWaistPt.X
        dpP0.Y = 0
        ' The hem arc runs from the flared CB hem end through the point on the CB line at Y = 0 to
        ' the side hem.
        Call AddArcBP(P0, dpP0, BSideHem)

        ' Bias line X is -(gdBodyWidth - |BSideHip.X / 2|); e.g. a body width of 20 and BSideHip.X
        ' of -12 give -14.
        dpP0.X = -(gdBodyWidth - Math.Abs(BSideHip.X / 2))
        dpP0.Y = CbWaistPt.Y - 8
        dpP1.X = dpP0.X
        dpP1.Y = 6

        Call DrawBiasGrainline(dpP0, dpP1, gd45Angle)

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(112, colLBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, 112)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts an A-line front on layer 1 with two dart points computed, though only the first dart
    ''' is drawn. Side waist, hip, middle point and hem are turned about P by the angle the first
    ''' dart's legs make at P. The dart is then trued or replaced by a faced waist, with an optional
    ''' crotch tuck and kick pleat.
    ''' </summary>
    Friend Sub ALineSkirtFront()
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            gdFWaistLength = FWaist
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 1 / 4
            ' P shares the first dart's X and sits HipDepth - SsDrop below the side waist, e.g. 8
            ' - 0.5 = 7.5.
            Dim P As New modStructures.Point2d
            P.X = DartPt1.X
            P.Y = FSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
            dAngle = modCalc.CalcAngle(P, RDart1, LDart1)
            LegLength = modCalc.LINELENGTH(FSideWaist, P)
            Call LinePt(P, FSideWaist, LegLength, -dAngle, FSideWaist)
            LegLength = modCalc.LINELENGTH(FSideHip, P)
            Call LinePt(P, FSideHip, LegLength, -dAngle, FSideHip)
            LegLength = modCalc.LINELENGTH(FMidHip, P)
            Call LinePt(P, FMidHip, LegLength, -dAngle, FMidHip)

            ' The side hem starts straight below the hip at Y = 0 and is turned about P with the
            ' same angle.
            dpP0.X = FSideHip.X
            dpP0.Y = 0

            LegLength = modCalc.LINELENGTH(P, dpP0)
            Call LinePt(P, dpP0, LegLength, -dAngle, FSideHem)

            ' Centre-front seams are added before the LWaist 11 lowering, so they use the original
            ' waist height.
            Call modSkirtClosures.SkirtFrontSeams(CfWaistPt, CfHem)
            If udtStyle.LWaist = 11 Then
                CfWaistPt.Y = CfWaistPt.Y - udtSetting.WaistbandWidth
                FSideWaist.Y = CfWaistPt.Y
            End If

            ' Waist from CF to the right dart leg, then both dart legs down to DartPt1.
            Call AddLineBP(CfWaistPt, RDart1)
            Call modMarkings.DrawDartLeg(RDart1, DartPt1)
            Call modMarkings.DrawDartLeg(LDart1, DartPt1)
            dpP1.X = LDart1.X - 1 / 4
            dpP1.Y = LDart1.Y


            ' For LWaist 11 the segment from the left leg to the side is marked. Otherwise it is
            ' an arc whose middle point lies 1/4 to the side of the left leg.
            If udtStyle.LWaist = 11 Then
                Call modMarkings.DrawMarkings(FSideWaist, LDart1)
            Else
                Call AddArcBP(LDart1, dpP1, FSideWaist)
            End If
            Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            Call AddLineBP(FSideHip, FSideHem)
            Call modMarkings.FilledRectangleMarking(FSideHip)
            dpP1.X = -1 / 4
            dpP1.Y = CfHem.Y
            Call DrawHemlineCurve(FSideHem, dpP1, CfHem)
            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            If udtStyle.LWaist = 11 Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4

                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.WaistbandWidth, LeftBot)
                Call DrawSkirtFrontFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CfWaistPt, FSideWaist, LeftBot)
            End If


            ' Without the faced waist, TrueFirstFrontDart gets both legs, their midpoint from
            ' LocateMid1 and the dart point.
            If udtStyle.LWaist <> 11 Then
                MidDart1 = LocateMid1(RDart1, LDart1)
                Call TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)
            End If

            If udtMeas.SeatedFigure Then DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            ' The hem allowance is drawn before AddSeams, under the same SeamAll test.
            If udtSetting.SeamAll > 0 Then
                Call DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
            End If
            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(108, colLFront, True)
            End If
            ' Garment types 3 and 16 test UClosure 3, other types LClosure 3. Either also needs
            ' HemlineTreatment 0 and FKickPleat set.
            Select Case giGarmentType
                Case 3, 16
                    If udtStyle.UClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        Call DrawFrontKickPleat(0)
                    End If
                Case Else
                    If udtStyle.LClosure = 3 And udtStyle.HemlineTreatment = 0 And udtStyle.FKickPleat = True Then
                        Call DrawFrontKickPleat(0)
                    End If
            End Select
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"

            Call modText.DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the A-line front on layer 2 with two back dart points, only the first drawn, and
    ''' angles turned by +dAngle. There is no Try block.
    ''' </summary>
    Friend Sub ALineSkirtBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        ' This local BCwd is the one GetSkirtDimensions fills here, so the module field BCwd is
        ' not updated by this routine.
        Dim BCwd As Double
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtDarts.CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call modSkirtClosures.SkirtBackSeams(CbWaistPt, CbHem)
        gdBWaistLength = BWaist
        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        Dim P1 As New Point2d
        P1.X = DartPt1.X
        ' P1 sits HipDepth - SsDrop below the side waist at the first dart's X.
        P1.Y = BSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        dAngle = CalcAngle(P1, RDart1, LDart1)

        LegLength = LINELENGTH(BSideWaist, P1)
        Call LinePt(P1, BSideWaist, LegLength, dAngle, BSideWaist)
        LegLength = LINELENGTH(BSideHip, P1)
        Call LinePt(P1, BSideHip, LegLength, dAngle, BSideHip)
        LegLength = LINELENGTH(BMidHip, P1)
        Call LinePt(P1, BMidHip, LegLength, dAngle, BMidHip)

        dpP0.X = BSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(P1, dpP0)
        Call LinePt(P1, dpP0, LegLength, dAngle, BSideHem)
        ' The side hem is placed FinLength - HipDepth below the hip along the turned line, e.g. 24
        ' - 8 = 16.
        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.HipDepth, BSideHem)
        ' LWaist 11 only levels the side waist with the CB waist; the CB waist is not lowered
        ' here.
        If udtStyle.LWaist = 11 Then
            BSideWaist.Y = CbWaistPt.Y
        End If
        Call AddLineBP(CbWaistPt, LDart1)
        Call DrawDartLeg(RDart1, DartPt1)
        Call DrawDartLeg(LDart1, DartPt1)

        dpP1.X = RDart1.X + 1 / 4
        dpP1.Y = RDart1.Y
        If udtStyle.LWaist = 11 Then
            Call DrawMarkings(RDart1, BSideWaist)
        Else
            Call AddArcBP(RDart1, dpP1, BSideWaist)
        End If
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        Call AddLineBP(BSideHip, BSideHem)

        Call modMarkings.FilledRectangleMarking(BSideHip)
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbHem.Y
        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        ' The grainline sits 4 left of the side hip X, from 2 below the waist to Y = 2.
        dpP0.X = BSideHip.X - 4
        dpP0.Y = CfWaistPt.Y - 2
        dpP1.X = BSideHip.X - 4
        dpP1.Y = 2
        Call modMarkings.DrawGrainline(dpP0, dpP1)

        If udtStyle.LWaist = 11 Then
            dpP1.X = BSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.WaistbandWidth, LeftBot)
            Call DrawSkirtBackFacedWaist(RDart1, LDart1, RDart2, LDart2, RDart3, LDart3, CbWaistPt, BSideWaist, LeftBot)
        End If

        ' Without the faced waist, the first back dart is trued from its legs, their midpoint and
        ' the dart point.
        If udtStyle.LWaist <> 11 Then
            Dim MidBackDart As modStructures.Point2d = LocateMid1(LDart1, RDart1)
            Call TrueFirstBackDart(RDart1, LDart1, MidBackDart, DartPt1)
        End If
        If udtSetting.SeamAll > 0 Then
            Call DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            Call modMarkings.AddSeams(112, colLBack, True)
        End If
        ' Garment types 3 and 16 test BClosure 1, other types LClosure 4. Either also needs
        ' HemlineTreatment 0 and BKickPleat.
        Select Case giGarmentType
            Case 3, 16
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat = True Then
                    Call DrawBackKickPleat(0)
                End If
        End Select

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, 112)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts the flared front below a yoke. The top dYokeDepth is cut away at centre front and
    ''' side, and the side below the yoke line is turned about the new side waist by HemFlare.
    ''' SkirtYokedWaistline, given the same depth, draws the yoke last.
    ''' </summary>
    Friend Sub FlaredYokeSkirtFront()
        Dim dYokeDepth As Double
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            ' The yoke depth is half the gap between hip depth and CfDrop, e.g. (8 - 0.5) / 2 =
            ' 3.75.
            dYokeDepth = (udtSetting.HipDepth - udtSetting.CfDrop) / 2

            ' P0 is the CF end of the yoke seam, so the centre-front seams start at the yoke
            ' rather than the waist.
            P0.X = CfWaistPt.X
            P0.Y = CfWaistPt.Y - dYokeDepth
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            Call modSkirtClosures.SkirtFrontSeams(P0, CfHem)
            gdFWaistLength = FWaist
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            ' The side waist moves dYokeDepth down the waist-to-hip curve to become the yoke
            ' seam's side end.
            Call LocatePtArc(FSideWaist, dpP1, FSideHip, dYokeDepth, FSideWaist)

            dpP1.X = FSideWaist.X
            dpP1.Y = 0
            ' The flare angle is taken on the vertical from the new side waist to Y = 0.
            dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - dYokeDepth
            Call AddLineBP(dpP0, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 1 / 4
            LegLength = LINELENGTH(FSideWaist, dpP1)
            ' The curve's middle point, the hip and the hem, straight below the hip, are each
            ' turned about the new side waist by -dAngle.
            Call LinePt(FSideWaist, dpP1, LegLength, -dAngle, dpP1)

            LegLength = LINELENGTH(FSideWaist, FSideHip)
            Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHip)
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0
            LegLength = LINELENGTH(FSideWaist, FSideHem)
            Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            Call AddArcBP(FSideWaist, dpP1, FSideHip)
            Call modMarkings.FilledRectangleMarking(FSideHip)

            Call AddLineBP(FSideHip, FSideHem)

            dpP1.X = -1 / 4
            dpP1.Y = CfHem.Y
            Call DrawHemlineCurve(FSideHem, dpP1, CfHem)

            gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
            If udtSetting.SeamAll > 0 Then
                DrawSheathFlaredFrontHemline(FSideHip, FSideHem, 0)
                Call modMarkings.AddSeams(108, colLFront, True)
            End If
            dpP0.X = -6
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)

            ' Runs after the front piece is complete and receives the same yoke depth.
            Call SkirtYokedWaistline(dYokeDepth)
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back piece below the yoke on layer 2, with the depth taken from CbDrop. The side below the
    ''' yoke is turned about the new side waist by dAngle, and the back seams start at the CB yoke
    ''' point. There is no Try block.
    ''' </summary>
    Friend Sub FlaredYokeSkirtBack()

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        gdBWaistLength = BWaist
        ' Example: HipDepth 8 and CbDrop 1 give (8 - 1) / 2 = 3.5.
        Dim dYokeDepth As Double = (udtSetting.HipDepth - udtSetting.CbDrop) / 2
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call modSkirtClosures.SkirtBackSeams(dpP0, CbHem)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 1 / 4
        ' The side waist moves dYokeDepth down the back waist-to-hip curve.
        Call LocatePtArc(BSideWaist, dpP1, BSideHip, dYokeDepth, BSideWaist)
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - dYokeDepth
        Call AddLineBP(dpP0, BSideWaist)

        BMidHip.X = BSideHip.X
        BMidHip.Y = BSideHip.Y + 1 / 4
        BSideHem.X = BSideHip.X
        BSideHem.Y = 0
        LegLength = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, BSideWaist)
        Call LinePt(BSideWaist, BMidHip, LegLength, dAngle, BMidHip)
        Call AddArcBP(BSideWaist, BMidHip, BSideHip)
        LegLength = LINELENGTH(DartPt1, BSideHem)
        Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
        Call AddLineBP(BSideHip, BSideHem)
        Call modMarkings.FilledRectangleMarking(BSideHip)
        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbHem.Y

        Call DrawHemlineCurve(CbHem, dpP1, BSideHem)
        ' The back hem arc length plus gdBHemlineExt is stored as the back hemline.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            Call DrawSheathFlaredBackHemline(BSideHip, BSideHem, 0)
            Call modMarkings.AddSeams(112, colLBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, 112)
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts two front gores split along the first dart line. The side-front gore goes on layer 7,
    ''' from the dart's left leg to the side seam, and the centre gore on layer 1, from CF to the
    ''' right leg. Each gore edge flares by a third of HemFlare. The two edges on the split line
    ''' turn in opposite directions, and FlareDepth sets where the flare starts, as in the darted
    ''' skirt.
    ''' </summary>
    Friend Sub FlaredGoredSkirtFront()
        ' P is where the split line starts to flare and Temp where the side seam does. Both are
        ' set per FlareDepth case, and P carries over into the centre gore.
        Dim P, Temp, MidHip As modStructures.Point2d
        Try
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            ' The CF hem point goes into the local MidHip rather than CfHem.
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(MidHip, FSideHip, FSideHem)
            Call modSkirtClosures.SkirtFrontSeams(CfWaistPt, MidHip)
            ' Switches to layer 7 for the side-front gore before any outline is drawn; layer 1 is
            ' selected again for the centre gore.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            gdFWaistLength = FWaist
            ' Both split-line hem points start straight below the dart point at Y = 0 and are
            ' turned later.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = 0
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0

            If udtSetting.FlareDepth = 0 Then
                P.X = DartPt1.X
                P.Y = DartPt1.Y
                Temp.X = FSideWaist.X
                Temp.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y

                ' A third of HemFlare per gore edge, e.g. 6 becomes 2 before INCHtoRAD turns it
                ' into an angle.
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)
                Call AddLineBP(LDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)

                LegLength = LINELENGTH(FSideHip, FSideWaist)
                Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
                Call AddLineBP(FSideWaist, FSideHem)

                LegLength = LINELENGTH(P, SideFrontHem)
                Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)
                Call AddLineBP(P, SideFrontHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                P.X = DartPt1.X
                P.Y = DartPt1.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                ' The side flare starts FlareDepth down the curve, and the curve above it is drawn
                ' with its middle point 1/4 above Temp.
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, Temp)
                dpP1.X = Temp.X
                dpP1.Y = Temp.Y + 1 / 4
                Call AddArcBP(FSideWaist, dpP1, Temp)

                dpP1.X = Temp.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 3)

                LegLength = LINELENGTH(Temp, dpP1)
                Call LinePt(Temp, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(Temp, FSideHem)
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    P.X = DartPt1.X
                    P.Y = DartPt1.Y

                    LegLength = LINELENGTH(P, SideFrontHem)
                    Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(P, SideFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt1)
                Else
                    P.X = DartPt1.X
                    P.Y = DartPt1.Y
                    LegLength = LINELENGTH(P, SideFrontHem)
                    Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(P, SideFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt1)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                ' P.Y starts at -LFDartLength, but each inner branch replaces it: with hip level
                ' when the flare depth reaches the dart length, otherwise with the dart point.
                P.X = DartPt1.X
                P.Y = -udtSetting.LFDartLength
                Temp.X = FSideHip.X
                Temp.Y = FSideHip.Y

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call AddArcBP(FSideWaist, dpP1, FSideHip)

                dpP1.X = Temp.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 3)

                LegLength = LINELENGTH(Temp, dpP1)

                Call LinePt(Temp, dpP1, LegLength, -dAngle, FSideHem)

                Call AddLineBP(Temp, FSideHem)

                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    P.Y = FSideHip.Y
                    LegLength = LINELENGTH(P, SideFrontHem)
                    Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(DartPt1, P)
                    Call AddLineBP(P, SideFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt1)
                Else
                    P.Y = DartPt1.Y

                    LegLength = LINELENGTH(P, SideFrontHem)
                    Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Call AddLineBP(LDart1, DartPt1)
                    Call AddLineBP(P, SideFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt1)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                ' Temp is FlareDepth - HipDepth down the straight side below the hip, e.g. 2 for
                ' 10 and 8.
                Call modCalc.Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, Temp)
                Call AddLineBP(FSideHip, Temp)
                dpP1.X = Temp.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 3)

                LegLength = LINELENGTH(Temp, dpP1)
                Call LinePt(Temp, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(Temp, FSideHem)
                Call AddLineBP(LDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                ' The split line runs straight from the dart point down to P at the flare-start
                ' height, then flares.
                P.X = DartPt1.X
                P.Y = Temp.Y
                Call AddLineBP(DartPt1, P)

                LegLength = LINELENGTH(P, SideFrontHem)
                Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)

                Call AddLineBP(P, SideFrontHem)
            End If

            ' The waist of the side-front gore runs from the dart's left leg to the side.
            Call AddLineBP(LDart1, FSideWaist)

            dpP0.X = LDart1.X - 2
            dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 2
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            dpP1.X = SideFrontHem.X - 3
            dpP1.Y = SideFrontHem.Y - 1 / 4
            Call DrawHemline(FSideHem, SideFrontHem)
            ' gdFHemline starts with the side-front gore's straight hem; the centre gore's hem is
            ' added below.
            gdFHemline = LINELENGTH(SideFrontHem, FSideHem)
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call AddLineBP(CfWaistPt, RDart1)
            ' The centre gore reuses dAngle from the case above with -dAngle, so its split-line
            ' edge turns opposite to the side-front gore's.
            If udtSetting.FlareDepth = 0 Then
                Call AddLineBP(RDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y

                LegLength = LINELENGTH(DartPt1, FCenterHem)

                Call LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)

                ' With two gores the CF edge also flares, turned about CfWaistPt by +dAngle.
                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, MidHip)
                    Call LinePt(CfWaistPt, MidHip, LegLength, dAngle, MidHip)
                    Call AddLineBP(CfWaistPt, MidHip)
                End If
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                Call AddLineBP(RDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)

                Call LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)

                If udtStyle.NumGores = 2 Then
                    LegLength = LINELENGTH(CfWaistPt, MidHip)
                    Call LinePt(CfWaistPt, MidHip, LegLength, dAngle, MidHip)
                    Call AddLineBP(CfWaistPt, MidHip)
                End If
            Else
                Call AddLineBP(RDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                Call AddLineBP(DartPt1, P)
                FCenterHem.X = P.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(P, FCenterHem)
                Call LinePt(P, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(P, FCenterHem)

                ' With two gores, CF is straight down to P's height and flares below it.
                If udtStyle.NumGores = 2 Then
                    dpP1.X = 0
                    dpP1.Y = P.Y
                    Call AddLineBP(CfWaistPt, dpP1)
                    LegLength = LINELENGTH(dpP1, MidHip)
                    Call LinePt(dpP1, MidHip, LegLength, dAngle, MidHip)
                    Call AddLineBP(dpP1, MidHip)
                End If
            End If

            ' A Straight wrap marks the centre gore's hem; other wraps draw it as an outline line.
            Select Case udtStyleText.SkirtWrapShape
                Case "Straight"
                    Call modMarkings.DrawMarkings(MidHip, FCenterHem)
                Case Else
                    Call AddLineBP(MidHip, FCenterHem)
            End Select
            ' The front hem total is the side-front hem + the centre hem + gdFHemlineExt.
            gdFHemline = gdFHemline + LINELENGTH(MidHip, FCenterHem) + gdFHemlineExt
            If udtSetting.SeamAll > 0 Then
                ' Hem allowances for both gores are drawn before their two AddSeams calls.
                Call DrawFlaredGoredFrontHemline(MidHip, DartPt1, DartPt1, FSideHip, FCenterHem, SideFrontHem, FSideHem)
                Call modMarkings.AddSeams(108, colLFront, True)
                Call modMarkings.AddSeams(109, colLSFront, True)
            End If

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"

            ' Only the side-front gore is moved apart; the centre gore stays where it was drafted.
            Call modText.DrawText(dpP0, 109)
            Call modMarkings.GetSeparatePiecesFrontOffset(dpP0)

            Call modMarkings.SeparatePieces(109, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirror of the two-gore front: the side-back gore goes on layer 8, the back gore on layer 2,
    ''' angles are reversed and circles mark the dart point. It also totals gdHemLength. There is no
    ''' Try block.
    ''' </summary>
    Friend Sub FlaredGoredSkirtBack()
        Dim P, Temp As modStructures.Point2d

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtDarts.CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call modSkirtClosures.SkirtBackSeams(CbWaistPt, CbHem)
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
        gdBWaistLength = BWaist
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        ' Same FlareDepth cases as the front, with HemFlare / 3 per edge and LBDartLength as the
        ' dart-length limit.
        If udtSetting.FlareDepth = 0 Then
            P.X = DartPt1.X
            P.Y = DartPt1.Y
            Temp.X = BSideWaist.X
            Temp.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
            Call AddLineBP(RDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)

            LegLength = LINELENGTH(BSideHip, BSideWaist)
            Call LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)
            Call Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)
            Call AddLineBP(BSideWaist, BSideHem)
            LegLength = LINELENGTH(P, SideBackHem)
            Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)
            Call AddLineBP(P, SideBackHem)

        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            P.X = DartPt1.X
            P.Y = DartPt1.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4

            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, Temp)

            dpP1.X = Temp.X
            dpP1.Y = Temp.Y + 1 / 4
            Call AddArcBP(BSideWaist, dpP1, Temp)
            dpP1.X = Temp.X
            dpP1.Y = SideBackHem.Y

            dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 3)
            LegLength = LINELENGTH(Temp, dpP1)

            ' The side hem turns +dAngle and the split-line hem -dAngle, the reverse of the front.
            Call LinePt(Temp, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(Temp, BSideHem)
            Call AddLineBP(RDart1, DartPt1)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                P.X = DartPt1.X
                P.Y = DartPt1.Y
                LegLength = LINELENGTH(P, SideBackHem)
                Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)

                Call AddLineBP(P, SideBackHem)
                Call modMarkings.FilledCircleMarking(DartPt1)
            Else
                P.X = DartPt1.X
                P.Y = DartPt1.Y
                LegLength = LINELENGTH(P, SideBackHem)
                Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)

                Call AddLineBP(P, SideBackHem)

            End If
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            ' At equal depth Temp is located on the curve, while the hem is still turned about
            ' BSideHip.
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, Temp)

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call AddArcBP(BSideWaist, dpP1, BSideHip)

            dpP1.X = BSideHip.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)

            LegLength = LINELENGTH(BSideHip, dpP1)
            Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(BSideHip, BSideHem)
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                P.X = DartPt1.X
                P.Y = BSideHip.Y
                LegLength = LINELENGTH(P, SideBackHem)
                Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)

                Call AddLineBP(RDart1, DartPt1)
                Call AddLineBP(DartPt1, P)
                Call AddLineBP(P, SideBackHem)
                Call modMarkings.FilledCircleMarking(DartPt1)
            Else
                P.X = DartPt1.X
                P.Y = DartPt1.Y
                LegLength = LINELENGTH(P, SideBackHem)
                Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)

                Call AddLineBP(RDart1, DartPt1)
                Call AddLineBP(P, SideBackHem)
                Call modMarkings.FilledCircleMarking(DartPt1)
            End If
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            Call modCalc.Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, Temp)
            Call AddLineBP(BSideHip, Temp)
            dpP1.X = Temp.X
            dpP1.Y = SideBackHem.Y
            dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 3)

            LegLength = LINELENGTH(Temp, dpP1)
            Call LinePt(Temp, dpP1, LegLength, dAngle, BSideHem)

            Call AddLineBP(Temp, BSideHem)
            Call AddLineBP(RDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            P.X = DartPt1.X
            P.Y = Temp.Y
            Call AddLineBP(DartPt1, P)

            LegLength = LINELENGTH(P, SideBackHem)
            Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)

            Call AddLineBP(P, SideBackHem)
        End If
        dpP1.X = SideBackHem.X + 3
        dpP1.Y = SideBackHem.Y - 1 / 4
        Call DrawHemline(BSideHem, SideBackHem)
        ' gdBHemline starts with the side-back gore's straight hem.
        gdBHemline = LINELENGTH(SideBackHem, BSideHem)

        Call AddLineBP(RDart1, BSideWaist)

        dpP0.X = LDart1.X + 2
        dpP0.Y = LDart1.Y - 2
        dpP1.X = LDart1.X + 2
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call AddLineBP(CbWaistPt, LDart1)
        ' The back gore reuses dAngle with +dAngle, opposite to the side-back gore's split-line
        ' edge.
        If udtSetting.FlareDepth = 0 Then
            Call AddLineBP(LDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(DartPt1, BCenterHem)

            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                Call AddLineBP(CbWaistPt, CbHem)
            End If
        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            Call AddLineBP(LDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(DartPt1, BCenterHem)

            If udtStyle.NumGores = 2 Then
                LegLength = LINELENGTH(CbWaistPt, CbHem)
                Call LinePt(CbWaistPt, CbHem, LegLength, -dAngle, CbHem)
                Call AddLineBP(CbWaistPt, CbHem)
            End If
        Else
            Call AddLineBP(LDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            ' P.X moves to the dart line while P.Y keeps the height set in the first section.
            P.X = DartPt1.X
            Call AddLineBP(DartPt1, P)
            BCenterHem.X = P.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(P, BCenterHem)
            Call LinePt(P, BCenterHem, LegLength, dAngle, BCenterHem)

            Call AddLineBP(P, BCenterHem)
            If udtStyle.NumGores = 2 Then
                dpP1.X = CbWaistPt.X
                dpP1.Y = P.Y
                Call AddLineBP(CbWaistPt, dpP1)
                LegLength = LINELENGTH(dpP1, CbHem)
                Call LinePt(dpP1, CbHem, LegLength, -dAngle, CbHem)

                Call AddLineBP(dpP1, CbHem)
            End If
        End If

        Call modMarkings.DrawHemline(CbHem, BCenterHem)
        gdBHemline = gdBHemline + LINELENGTH(CbHem, BCenterHem) + gdBHemlineExt
        ' gdHemLength totals both halves using gdFHemline as the last front routine left it.
        gdHemLength = gdFHemline + gdBHemline
        If udtSetting.SeamAll > 0 Then
            DrawFlaredGoredBackHemline(CbHem, DartPt1, DartPt1, Temp, BCenterHem, SideBackHem, BSideHem)
        End If

        If udtSetting.SeamAll > 0 Then
            Call modMarkings.AddSeams(112, colLBack, True)
            Call modMarkings.AddSeams(113, colLSBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, 112)
        ' Side-back label X is -(gdBodyWidth - (BCwd + BDart)) + 1/2, e.g. -(20 - (3 + 1)) + 0.5 =
        ' -15.5.
        dpP0.X = -(gdBodyWidth - (BCwd + BDart)) + 1 / 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        Call modText.DrawText(dpP0, 113)

        ' The side-back gore is separated at the offset and the back gore 5 further left, at Y =
        ' 0.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)

        Call modMarkings.SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 5
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts three front pieces from two darts: side front on layer 5 between the second dart and
    ''' the side, centre front panel on layer 7 between the darts, and front on layer 1 from CF to
    ''' the first dart. Each edge flares by a fifth of HemFlare. The three hem lengths are summed
    ''' into gdFHemline.
    ''' </summary>
    Friend Sub FlaredTenGoredSkirtFront()
        Dim P, Temp, dist As modStructures.Point2d
        Try
            ' Sets the shared style before the dart points are computed. The change remains after
            ' this routine returns, so later readers of udtStyle see two front darts.
            udtStyle.NumFWaistDarts = 2
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            ' The CF hem point goes into the local dist.
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(dist, FSideHip, FSideHem)
            Call modSkirtClosures.SkirtFrontSeams(CfWaistPt, dist)
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 5)
            gdFWaistLength = FWaist
            FCenterHem.X = DartPt2.X
            FCenterHem.Y = 0
            SideFrontHem.X = DartPt2.X
            SideFrontHem.Y = 0
            ' PFrontHem is the side-front piece's hem end on the second dart line; FPanelHem is
            ' the panel's end on the same line.
            Dim PFrontHem As New modStructures.Point2d
            PFrontHem.X = DartPt2.X
            PFrontHem.Y = 0
            If udtSetting.FlareDepth = 0 Then
                P.X = DartPt2.X
                P.Y = DartPt2.Y
                Temp.X = FSideWaist.X
                Temp.Y = FSideWaist.Y
                dpP1.X = FSideWaist.X
                dpP1.Y = PFrontHem.Y

                ' A fifth of HemFlare per edge, e.g. 5 becomes 1 before conversion to an angle.
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 5)
                Call AddLineBP(LDart2, DartPt2)
                Call modMarkings.FilledRectangleMarking(DartPt2)

                LegLength = LINELENGTH(FSideHip, FSideWaist)

                Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHem)
                Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
                Call AddLineBP(FSideWaist, FSideHem)

                LegLength = LINELENGTH(P, PFrontHem)
                Call LinePt(P, PFrontHem, LegLength, dAngle, PFrontHem)
                Call AddLineBP(P, PFrontHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
                P.X = DartPt2.X
                P.Y = DartPt2.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, Temp)
                dpP1.X = Temp.X
                dpP1.Y = Temp.Y + 1 / 4
                Call AddArcBP(FSideWaist, dpP1, Temp)

                dpP1.X = Temp.X
                dpP1.Y = PFrontHem.Y
                dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 5)

                LegLength = LINELENGTH(Temp, dpP1)
                Call LinePt(Temp, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(Temp, FSideHem)

                ' When FlareDepth reaches the dart length the second dart line flares from the
                ' dart point, and so does the other branch; both draw the same lines.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    P.X = DartPt2.X
                    P.Y = DartPt2.Y
                    LegLength = LINELENGTH(P, PFrontHem)
                    Call LinePt(P, PFrontHem, LegLength, dAngle, PFrontHem)
                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(P, PFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt2)
                Else
                    P.X = DartPt2.X
                    P.Y = DartPt2.Y
                    LegLength = LINELENGTH(P, PFrontHem)
                    Call LinePt(P, PFrontHem, LegLength, dAngle, PFrontHem)
                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(P, PFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt2)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
                P.X = DartPt2.X
                P.Y = -udtSetting.LFDartLength
                Temp.X = FSideHip.X
                Temp.Y = FSideHip.Y

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call AddArcBP(FSideWaist, dpP1, FSideHip)

                dpP1.X = Temp.X
                dpP1.Y = PFrontHem.Y
                dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 5)

                LegLength = LINELENGTH(Temp, dpP1)
                Call LinePt(Temp, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(Temp, FSideHem)

                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    P.X = DartPt2.X
                    P.Y = FSideHip.Y
                    LegLength = LINELENGTH(P, PFrontHem)
                    Call LinePt(P, PFrontHem, LegLength, dAngle, PFrontHem)
                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(DartPt2, P)
                    Call AddLineBP(P, PFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt2)
                Else
                    P.Y = DartPt2.Y
                    LegLength = LINELENGTH(P, PFrontHem)
                    Call LinePt(P, PFrontHem, LegLength, dAngle, PFrontHem)
                    Call AddLineBP(LDart2, DartPt2)
                    Call AddLineBP(P, PFrontHem)
                    Call modMarkings.FilledRectangleMarking(DartPt2)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 1 / 4
                Call AddArcBP(FSideWaist, dpP1, FSideHip)
                Call modCalc.Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, Temp)
                Call AddLineBP(FSideHip, Temp)
                dpP1.X = Temp.X
                dpP1.Y = PFrontHem.Y
                dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 5)

                LegLength = LINELENGTH(Temp, dpP1)
                Call LinePt(Temp, dpP1, LegLength, -dAngle, FSideHem)
                Call AddLineBP(Temp, FSideHem)
                Call AddLineBP(LDart2, DartPt2)
                Call modMarkings.FilledRectangleMarking(DartPt2)
                P.X = DartPt2.X
                P.Y = Temp.Y
                Call AddLineBP(DartPt2, P)

                LegLength = LINELENGTH(P, PFrontHem)
                Call LinePt(P, PFrontHem, LegLength, dAngle, PFrontHem)
                Call AddLineBP(P, PFrontHem)
            End If

            ' P1 copies P as the side-front section left it, for the hem allowance call; P itself
            ' is changed below.
            Dim P1 As New modStructures.Point2d
            P1.X = P.X
            P1.Y = P.Y

            dpP1.X = LDart2.X - 1 / 4
            dpP1.Y = LDart2.Y - 1 / 20
            Call AddLineBP(LDart2, FSideWaist)

            dpP0.X = LDart2.X - 2
            dpP0.Y = LDart2.Y - 2
            dpP1.X = LDart2.X - 2
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            dpP1.X = PFrontHem.X - 3
            dpP1.Y = PFrontHem.Y - 1 / 4

            Call DrawHemline(FSideHem, PFrontHem)

            ' The side-front hem length is measured along an arc through dpP1, 3 left of and 1/4
            ' below PFrontHem.
            dSideHemLength = LENGTHOFARC(FSideHem, dpP1, PFrontHem)

            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            Call modText.DrawText(dpP0, 110)

            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            SideFrontHem.X = DartPt1.X
            SideFrontHem.Y = 0
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = 0
            ' On the panel the first dart's left leg turns +dAngle and the second dart's right leg
            ' -dAngle. With a nonzero FlareDepth, dAngle comes from the side-front section.
            If udtSetting.FlareDepth = 0 Then
                P.X = DartPt1.X
                P.Y = DartPt1.Y
                Temp.X = DartPt2.X
                Temp.Y = DartPt2.Y
                dpP1.X = DartPt2.X
                dpP1.Y = FPanelHem.Y

                dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)

                Call AddLineBP(LDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                Call AddLineBP(RDart2, DartPt2)
                Call modMarkings.FilledRectangleMarking(DartPt2)
                LegLength = LINELENGTH(FPanelHem, DartPt2)
                Call LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)

                Call AddLineBP(DartPt2, FPanelHem)

                LegLength = LINELENGTH(P, SideFrontHem)
                Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)

                Call AddLineBP(P, SideFrontHem)

            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                Call AddLineBP(LDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)

                Call AddLineBP(RDart2, DartPt2)
                Call modMarkings.FilledRectangleMarking(DartPt2)

                LegLength = LINELENGTH(DartPt1, SideFrontHem)
                Call LinePt(DartPt1, SideFrontHem, LegLength, dAngle, SideFrontHem)
                LegLength = LINELENGTH(DartPt2, FPanelHem)
                Call LinePt(DartPt2, FPanelHem, LegLength, -dAngle, FPanelHem)

                Call AddLineBP(DartPt1, SideFrontHem)

                Call AddLineBP(DartPt2, FPanelHem)
            Else
                ' The flare starts at the heights P and Temp kept from the side-front section; P
                ' moves to the first dart's X and Temp to the second's.
                P.X = DartPt1.X
                Temp.X = DartPt2.X
                Temp.Y = Temp.Y
                FPanelHem.Y = FPanelHem.Y
                Call AddLineBP(LDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                Call AddLineBP(RDart2, DartPt2)
                Call modMarkings.FilledRectangleMarking(DartPt2)
                Call AddLineBP(DartPt1, P)
                SideFrontHem.X = P.X
                SideFrontHem.Y = SideFrontHem.Y
                LegLength = LINELENGTH(P, SideFrontHem)
                Call LinePt(P, SideFrontHem, LegLength, dAngle, SideFrontHem)

                Call AddLineBP(P, SideFrontHem)

                Call AddLineBP(DartPt2, Temp)
                FPanelHem.X = Temp.X

                LegLength = LINELENGTH(Temp, FPanelHem)
                Call LinePt(Temp, FPanelHem, LegLength, -dAngle, FPanelHem)

                Call AddLineBP(Temp, FPanelHem)
            End If
            dpP1.X = LDart1.X - 1 / 4
            dpP1.Y = LDart1.Y - 1 / 20
            ' The panel waist runs straight between the two darts.
            Call AddLineBP(LDart1, RDart2)
            dpP0.X = LDart1.X - 1
            dpP0.Y = LDart1.Y - 2
            dpP1.X = LDart1.X - 1
            dpP1.Y = FSideHem.Y + 2
            Call DrawGrainline(dpP0, dpP1)
            dpP1.X = FPanelHem.X + 1
            dpP1.Y = FPanelHem.Y - 1 / 8
            Call DrawHemline(FPanelHem, SideFrontHem)
            ' The panel hem length is measured along an arc bowed 1 right and 1/8 below FPanelHem.
            dCenterHemLength = LENGTHOFARC(FPanelHem, dpP1, SideFrontHem)

            dpP0.X = RDart2.X + 1 / 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Center Front"
            Call modText.DrawText(dpP0, 109)
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            Call AddLineBP(CfWaistPt, RDart1)
            ' The front piece flares its first-dart edge by -dAngle, matching the split logic of
            ' the two-gore front.
            If udtSetting.FlareDepth = 0 Then
                Call AddLineBP(RDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                Call LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)

            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then
                Call AddLineBP(RDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                FCenterHem.X = DartPt1.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(DartPt1, FCenterHem)
                Call LinePt(DartPt1, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(DartPt1, FCenterHem)
            Else
                Call AddLineBP(RDart1, DartPt1)
                Call modMarkings.FilledRectangleMarking(DartPt1)
                Call AddLineBP(DartPt1, P)
                FCenterHem.X = P.X
                FCenterHem.Y = FCenterHem.Y
                LegLength = LINELENGTH(P, FCenterHem)
                Call LinePt(P, FCenterHem, LegLength, -dAngle, FCenterHem)
                Call AddLineBP(P, FCenterHem)
            End If
            dpP1.X = dist.X - 3
            dpP1.Y = dist.Y - 1 / 10
            Call DrawHemline(dist, FCenterHem)
            ' The front hem total is the CF hem arc + the side-front hem + the panel hem +
            ' gdFHemlineExt.
            gdFHemline = LENGTHOFARC(dist, dpP1, FCenterHem) + dSideHemLength + dCenterHemLength + gdFHemlineExt

            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            Call modText.DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then
                ' The hem allowance gets the panel's Temp and the side-front flare start P1 along
                ' with every hem end.
                DrawFlaredPrincessPanelFrontHemline(dist, DartPt1, DartPt1, Temp, P1, FCenterHem, SideFrontHem, FSideHem, _
                                 FPanelHem, PFrontHem)
                Call modMarkings.AddSeams(108, colLFront, True)
                Call modMarkings.AddSeams(109, colLSFront, True)
                Call modMarkings.AddSeams(110, colLSSFront, True)
            End If

            ' The panel is separated at the offset and the side front 5 further left; the front
            ' piece stays in place.
            Call modMarkings.GetSeparatePiecesFrontOffset(dpP0)
            Call modMarkings.SeparatePieces(109, dpP0)
            dpP0.X = dpP0.X - 5
            dpP0.Y = 0
            Call modMarkings.SeparatePieces(110, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Mirror of the ten-gore front with three back pieces: the piece labelled Skirt Center Back on
    ''' layer 6 between the second dart and the side, Skirt Side Back on layer 8 between the darts,
    ''' and Skirt Back on layer 2. Angles are reversed, and all three pieces are separated. There is
    ''' no Try block.
    ''' </summary>
    Friend Sub FlaredTenGoredSkirtBack()
        Dim P, V, Temp As modStructures.Point2d

        ' Forces two back darts in the shared style before the dart points are computed; the
        ' change stays after the routine returns.
        udtStyle.NumBWaistDarts = 2
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        Call modCalcSkirtDarts.CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        Call modCalcSkirtLengths.CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call modSkirtClosures.SkirtBackSeams(CbWaistPt, CbHem)
        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 6)
        gdBWaistLength = BWaist
        BCenterHem.X = DartPt2.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt2.X
        SideBackHem.Y = 0
        Dim PBackHem As New modStructures.Point2d
        PBackHem.X = DartPt2.X
        PBackHem.Y = BSideHem.Y
        If udtSetting.FlareDepth = 0 Then
            P.X = DartPt2.X
            P.Y = DartPt2.Y
            Temp.X = BSideWaist.X
            Temp.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = PBackHem.Y
            ' A fifth of HemFlare per edge, as on the front.
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
            Call AddLineBP(RDart2, DartPt2)
            Call modMarkings.FilledCircleMarking(DartPt2)

            LegLength = LINELENGTH(BSideHip, BSideWaist)
            Call LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

            Call Locate(BSideWaist, BSideHem, udtSetting.FinLength - udtSetting.SsDrop, BSideHem)

            Call AddLineBP(BSideWaist, BSideHem)

            LegLength = LINELENGTH(P, PBackHem)
            Call LinePt(P, PBackHem, LegLength, -dAngle, PBackHem)
            Call AddLineBP(P, PBackHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then
            P.X = DartPt2.X
            P.Y = DartPt2.Y

            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, Temp)

            dpP1.X = Temp.X
            dpP1.Y = Temp.Y + 1 / 4

            Call AddArcBP(BSideWaist, dpP1, Temp)
            dpP1.X = Temp.X
            dpP1.Y = PBackHem.Y
            dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 5)

            LegLength = LINELENGTH(Temp, dpP1)
            Call LinePt(Temp, dpP1, LegLength, dAngle, BSideHem)

            Call AddLineBP(Temp, BSideHem)
            Call AddLineBP(RDart2, DartPt2)
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                P.X = DartPt2.X
                P.Y = DartPt2.Y

                LegLength = LINELENGTH(P, PBackHem)
                Call LinePt(P, PBackHem, LegLength, -dAngle, PBackHem)

                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(P, PBackHem)
                Call modMarkings.FilledCircleMarking(DartPt2)
            Else
                P.X = DartPt2.X
                P.Y = DartPt2.Y
                LegLength = LINELENGTH(P, PBackHem)
                Call LinePt(P, PBackHem, LegLength, -dAngle, PBackHem)
                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(P, PBackHem)
                Call modMarkings.FilledCircleMarking(DartPt2)
            End If
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            ' P.Y is replaced in both inner branches below.
            P.X = DartPt2.X
            P.Y = -udtSetting.LFDartLength
            Temp.X = BSideHip.X
            Temp.Y = BSideHip.Y


            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call AddArcBP(BSideWaist, dpP1, BSideHip)

            dpP1.X = BSideHip.X
            dpP1.Y = PBackHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5)
            LegLength = LINELENGTH(BSideHip, dpP1)
            Call LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(BSideHip, BSideHem)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                P.X = DartPt2.X
                P.Y = BSideHip.Y
                LegLength = LINELENGTH(P, PBackHem)
                Call LinePt(P, PBackHem, LegLength, -dAngle, PBackHem)
                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(DartPt2, P)
                Call AddLineBP(P, PBackHem)
                Call modMarkings.FilledCircleMarking(DartPt2)
            Else
                P.Y = DartPt2.Y
                LegLength = LINELENGTH(P, PBackHem)
                Call LinePt(P, PBackHem, LegLength, -dAngle, PBackHem)

                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(P, PBackHem)

                Call modMarkings.FilledCircleMarking(DartPt2)
            End If
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 1 / 4
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            Call modCalc.Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, Temp)
            Call AddLineBP(BSideHip, Temp)
            dpP1.X = Temp.X
            dpP1.Y = PBackHem.Y
            dAngle = INCHtoRAD(Temp, dpP1, udtSetting.HemFlare / 5)

            LegLength = LINELENGTH(Temp, dpP1)
            Call LinePt(Temp, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(Temp, BSideHem)
            Call AddLineBP(RDart2, DartPt2)
            Call modMarkings.FilledCircleMarking(DartPt2)
            P.X = DartPt2.X
            P.Y = Temp.Y
            Call AddLineBP(DartPt2, P)

            LegLength = LINELENGTH(P, PBackHem)
            Call LinePt(P, PBackHem, LegLength, -dAngle, PBackHem)
            Call AddLineBP(P, PBackHem)
        End If
        ' V keeps P as the first section left it, for the hem allowance call.
        V.X = P.X
        V.Y = P.Y

        dpP1.X = PBackHem.X + 3
        dpP1.Y = 0
        Call DrawHemline(BSideHem, PBackHem)
        ' The outer back piece's hem length is measured along an arc through dpP1, 3 right of
        ' PBackHem at Y = 0.
        dSideHemLength = LENGTHOFARC(BSideHem, dpP1, PBackHem)
        dpP1.X = RDart2.X + 1 / 4
        dpP1.Y = RDart2.Y - 1 / 20
        Call AddLineBP(RDart2, BSideWaist)

        dpP0.X = RDart2.X + 1
        dpP0.Y = RDart1.Y - 2
        dpP1.X = RDart2.X + 1
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = RDart2.X + 1 / 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Center Back"
        Call modText.DrawText(dpP0, 114)

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 8)
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0


        ' Between the darts, the first dart's right leg turns -dAngle and the second's left leg
        ' +dAngle.
        If udtSetting.FlareDepth = 0 Then
            P.X = DartPt1.X
            P.Y = DartPt1.Y

            Temp.X = BSideWaist.X
            Temp.Y = BSideWaist.Y
            dpP1.X = DartPt2.X
            dpP1.Y = BPanelHem.Y
            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5)
            Call AddLineBP(RDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)

            Call AddLineBP(LDart2, DartPt2)
            Call modMarkings.FilledCircleMarking(DartPt2)


            LegLength = LINELENGTH(BPanelHem, DartPt2)

            Call LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            Call AddLineBP(DartPt2, BPanelHem)

            LegLength = LINELENGTH(P, SideBackHem)
            Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)
            Call AddLineBP(P, SideBackHem)
        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            Call AddLineBP(RDart1, DartPt1)
            Call modMarkings.FilledRectangleMarking(DartPt1)

            Call AddLineBP(LDart2, DartPt2)
            Call modMarkings.FilledRectangleMarking(DartPt2)

            LegLength = LINELENGTH(DartPt1, SideBackHem)

            Call LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem)

            LegLength = LINELENGTH(DartPt2, BPanelHem)
            Call LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)

            Call AddLineBP(DartPt1, SideBackHem)
            Call AddLineBP(DartPt2, BPanelHem)
        Else
            ' The flare starts at the heights kept in P and Temp from the first section, moved to
            ' each dart's X.
            P.X = DartPt1.X
            Temp.X = DartPt2.X
            Temp.Y = Temp.Y

            Call AddLineBP(RDart1, DartPt1)
            Call modMarkings.FilledRectangleMarking(DartPt1)

            Call AddLineBP(LDart2, DartPt2)
            Call modMarkings.FilledRectangleMarking(DartPt2)

            Call AddLineBP(DartPt1, P)
            SideBackHem.X = P.X
            SideBackHem.Y = SideBackHem.Y
            LegLength = LINELENGTH(P, SideBackHem)
            Call LinePt(P, SideBackHem, LegLength, -dAngle, SideBackHem)

            Call AddLineBP(P, SideBackHem)

            Call AddLineBP(DartPt2, Temp)
            BPanelHem.X = Temp.X

            LegLength = LINELENGTH(Temp, BPanelHem)
            Call LinePt(Temp, BPanelHem, LegLength, dAngle, BPanelHem)

            Call AddLineBP(Temp, BPanelHem)
        End If
        dpP1.X = SideBackHem.X + 3
        dpP1.Y = 0
        Call DrawHemline(BPanelHem, SideBackHem)
        ' The between-darts hem length is measured along an arc through a point 3 right of
        ' SideBackHem.
        dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)

        dpP1.X = RDart1.X + 1 / 4
        dpP1.Y = RDart1.Y - 1 / 20
        Call AddLineBP(RDart1, LDart2)

        dpP0.X = LDart2.X - 1
        dpP0.Y = LDart2.Y - 2
        dpP1.X = LDart2.X - 1
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = LDart2.X - 1 / 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        Call modText.DrawText(dpP0, 113)

        Call modMarkings.GetLayer(iLayerNum, colLayerColor, 2)
        Call AddLineBP(CbWaistPt, LDart1)
        ' The back piece flares its first-dart edge by +dAngle.
        If udtSetting.FlareDepth = 0 Then
            Call AddLineBP(LDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(DartPt1, BCenterHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            Call AddLineBP(LDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(DartPt1, BCenterHem)
            Call LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(DartPt1, BCenterHem)
        Else
            Call AddLineBP(LDart1, DartPt1)
            Call modMarkings.FilledCircleMarking(DartPt1)
            P.X = DartPt1.X
            P.Y = P.Y
            Call AddLineBP(DartPt1, P)
            BCenterHem.X = P.X
            BCenterHem.Y = BCenterHem.Y
            LegLength = LINELENGTH(P, BCenterHem)
            Call LinePt(P, BCenterHem, LegLength, dAngle, BCenterHem)
            Call AddLineBP(P, BCenterHem)
        End If
        dpP1.X = CbHem.X + 1 / 4
        dpP1.Y = CbHem.Y
        Call DrawHemline(CbHem, BCenterHem)
        ' The back hem total is the CB hem arc + both other hem lengths + gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call modText.DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then
            DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, Temp, V, BCenterHem, SideBackHem, BSideHem, BPanelHem, PBackHem)
            Call modMarkings.AddSeams(112, colLBack, True)
            Call modMarkings.AddSeams(113, colLSBack, True)
            Call modMarkings.AddSeams(114, colLSSBack, True)
        End If

        ' Pieces are separated in the order 114, 113, 112, each 3 further left at Y = 0.
        Call modMarkings.GetSeparatePiecesBackOffset(dpP0)
        Call modMarkings.SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        Call modMarkings.SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Flares the front side seam in two turns. First the side points turn about VNotch, at the
    ''' first dart's X and HipDepth - SsDrop below the side waist, by the dart's angle. Then they
    ''' turn about the new side waist by the HemFlare angle, and the hem is set FinLength - HipDepth
    ''' below the hip. The ByVal and ByRef point parameters shadow the module fields, but dAngle,
    ''' LegLength, dpP0 and dpP1 are the module's, so callers see them changed.
    ''' </summary>
    Friend Sub CalcFrontFlaredSideseam(ByVal CfWaistPt As modStructures.Point2d, ByRef FSideWaist As modStructures.Point2d, ByRef FSideHip As modStructures.Point2d, _
        ByRef FMidHip As modStructures.Point2d, ByRef FSideHem As modStructures.Point2d, ByVal FWaist As Double, _
        ByVal DartPt1 As modStructures.Point2d, ByVal RDart1 As modStructures.Point2d, ByVal LDart1 As modStructures.Point2d)

        Dim VNotch As modStructures.Point2d
        ' dFlare holds HemFlare for the second turn below.
        Dim dFlare As Double = udtSetting.HemFlare


        VNotch.X = DartPt1.X
        VNotch.Y = FSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        dAngle = CalcAngle(VNotch, RDart1, LDart1)

        LegLength = LINELENGTH(FSideWaist, VNotch)
        Call LinePt(VNotch, FSideWaist, LegLength, -dAngle, FSideWaist)

        dpP1.X = -1 / 4
        dpP1.Y = CfWaistPt.Y
        ' After the first turn, the side waist is re-placed FWaist along the curve from CF bowed
        ' 1/4 to the side.
        Call LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)

        LegLength = LINELENGTH(FSideHip, VNotch)
        Call LinePt(VNotch, FSideHip, LegLength, -dAngle, FSideHip)

        LegLength = LINELENGTH(FMidHip, VNotch)
        Call LinePt(VNotch, FMidHip, LegLength, -dAngle, FMidHip)

        ' The side hem starts straight below the hip at Y = 0 and takes the same first turn.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(VNotch, dpP0)
        Call LinePt(VNotch, dpP0, LegLength, -dAngle, FSideHem)

        ' The second angle is taken on the line from the turned side waist to the turned hem.
        dAngle = INCHtoRAD(FSideWaist, FSideHem, dFlare)


        LegLength = LINELENGTH(FSideHip, FSideWaist)
        Call LinePt(FSideWaist, FSideHip, LegLength, -dAngle, FSideHip)

        LegLength = LINELENGTH(FMidHip, FSideWaist)
        Call LinePt(FSideWaist, FMidHip, LegLength, -dAngle, FMidHip)

        LegLength = LINELENGTH(FSideHem, FSideWaist)
        Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)

        ' Example: FinLength 24 and HipDepth 8 put the hem 16 below the hip along the flared line.
        Call Locate(FSideHip, FSideHem, udtSetting.FinLength - udtSetting.HipDepth, FSideHem)

    End Sub

    ''' <summary>
    ''' Mirror of the front helper for the back: both turns use +dAngle, and the side waist is
    ''' re-placed BWaist along a curve from CB bowed 1/4 in +X. It shares the module's dAngle,
    ''' LegLength, dpP0 and dpP1 in the same way.
    ''' </summary>
    Friend Sub CalcBackFlaredSideseam(ByVal CbWaistPt As modStructures.Point2d, ByRef BSideWaist As modStructures.Point2d, ByRef BSideHip As modStructures.Point2d, ByRef BMidHip As modStructures.Point2d, _
        ByRef BSideHem As modStructures.Point2d, ByVal BWaist As Double, ByVal DartPt1 As modStructures.Point2d, ByVal RDart1 As modStructures.Point2d, _
        ByVal LDart1 As modStructures.Point2d)

        Dim VNotch As modStructures.Point2d

        VNotch.X = DartPt1.X
        VNotch.Y = BSideWaist.Y + udtSetting.SsDrop - udtSetting.HipDepth
        dAngle = CalcAngle(VNotch, RDart1, LDart1)

        LegLength = LINELENGTH(BSideWaist, VNotch)
        Call LinePt(VNotch, BSideWaist, LegLength, dAngle, BSideWaist)

        dpP1.X = CbWaistPt.X + 1 / 4
        dpP1.Y = CbWaistPt.Y
        ' After the dart turn, the side waist is re-placed BWaist along the curve from the CB
        ' waist.
        Call LocatePtArc(CbWaistPt, dpP1, BSideWaist, BWaist, BSideWaist)

        LegLength = LINELENGTH(BSideHip, VNotch)
        Call LinePt(VNotch, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, VNotch)
        Call LinePt(VNotch, BMidHip, LegLength, dAngle, BMidHip)

        dpP0.X = BSideHip.X
        dpP0.Y = 0
        LegLength = LINELENGTH(VNotch, dpP0)
        Call LinePt(VNotch, dpP0, LegLength, dAngle, BSideHem)

        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)

        LegLength = LINELENGTH(BSideHip, BSideWaist)
        Call LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHip)

        LegLength = LINELENGTH(BMidHip, BSideWaist)
        Call LinePt(BSideWaist, BMidHip, LegLength, dAngle, BMidHip)

        LegLength = LINELENGTH(BSideHem, BSideWaist)

        Call LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)

        ' The hem is placed FinLength - HipDepth below the hip along the flared line.
        Call Locate(BSideHip, BSideHem, udtSetting.FinLength - udtSetting.HipDepth, BSideHem)
    End Sub


    ''' <summary>
    ''' Drafts a full-width front cut into four curved panels, one per layer (1, 3, 7 and 5), each
    ''' with its own grainline and a Cut 2 label. The flared side is mirrored across X = 0 for the
    ''' far edge. Panel seams run from points on the side line down to points along the hem arc, and
    ''' each shared seam is drawn on both neighbouring layers so every panel is closed.
    ''' </summary>
    Friend Sub CurvedPanelSkirt()
        Dim TempA, TempB, TempC, CfHip1, CfHip2, CfHip3 As modStructures.Point2d
        Dim MidHem As New modStructures.Point2d
        Dim MidHem1 As New modStructures.Point2d

        Try
            ' Forces LClosure 5 in the shared style before the dimensions are read; it stays set
            ' afterwards.
            udtStyle.LClosure = 5
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            Call modCalcSkirtDarts.CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            Call modCalcSkirtLengths.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            gdFWaistLength = FWaist

            Call LINELENGTH(CfWaistPt, CfHem)

            FSideHem.X = FSideHip.X
            FSideHem.Y = CfHem.Y
            ' The side waist turns about the dart point by the dart angle, and is then re-placed
            ' FWaist along the curve from CF.
            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            Call LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            dpP1.X = -1 / 4
            dpP1.Y = CfWaistPt.Y
            Call LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
            ' The side hem turns about the side waist by HemFlare and is placed FinLength - SsDrop
            ' from it. The hip mark sits HipDepth along the same line.
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            LegLength = LINELENGTH(FSideHem, FSideWaist)
            Call LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            Call Locate(FSideWaist, FSideHem, udtSetting.FinLength - udtSetting.SsDrop, FSideHem)
            Call Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)


            ' Negating X mirrors the waist, hip and hem across X = 0, giving the far edge.
            CfHip1.X = -FSideWaist.X
            CfHip1.Y = FSideWaist.Y
            CfHip2.X = -FSideHip.X
            CfHip2.Y = FSideHip.Y
            CfHip3.X = -FSideHem.X
            CfHip3.Y = FSideHem.Y
            ' Panel seams start on the side line at 25%, 50% and 75% of HipDepth from the waist,
            ' e.g. 2, 4 and 6 for HipDepth 8.
            Call Locate(FSideWaist, FSideHip, udtSetting.HipDepth * 0.25, MidHem)
            Call Locate(FSideWaist, FSideHip, udtSetting.HipDepth * 0.5, TempA)
            Call Locate(FSideWaist, FSideHip, udtSetting.HipDepth * 0.75, TempC)

            ' TempB and MidHem1 are 33% and 66% along the hem arc from CfHem to the mirrored hem,
            ' e.g. 9.9 and 19.8 on an arc of 30.
            dpP0.X = 1 / 4
            dpP0.Y = CfHem.Y
            LegLength = LENGTHOFARC(CfHem, dpP0, CfHip3)
            Call LocatePtArc(CfHem, dpP0, CfHip3, LegLength * 0.33, TempB)
            Call LocatePtArc(CfHem, dpP0, CfHip3, LegLength * 0.66, MidHem1)

            ' The layer 1 panel is bounded by the mirrored edge, the waist arc through CfWaistPt
            ' and the curved seam from MidHem to MidHem1.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 1)
            dpP0.X = CfHip2.X
            dpP0.Y = CfHip2.Y + 1 / 4
            Call AddLineBP(CfHip1, CfHip2)
            Call modMarkings.FilledRectangleMarking(CfHip2)
            Call AddLineBP(CfHip2, CfHip3)
            Call AddArcBP(FSideWaist, CfWaistPt, CfHip1)
            dpP0.X = MidHem1.X
            dpP0.Y = MidHem1.Y + 1 / 4
            Call AddArcBP(MidHem, dpP0, MidHem1)
            Call AddLineBP(MidHem1, CfHip3)
            Call AddLineBP(MidHem, FSideWaist)
            dpP0.X = MidHem1.X + 1
            dpP0.Y = 10
            dpP1.X = MidHem1.X + 1
            dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            ' The layer 3 panel lies between the MidHem to MidHem1 seam and the TempA to TempB
            ' seam.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 3)
            dpP0.X = MidHem1.X
            dpP0.Y = MidHem1.Y + 1 / 4
            Call AddArcBP(MidHem, dpP0, MidHem1)
            Call AddLineBP(TempB, MidHem1)
            dpP0.X = TempB.X
            dpP0.Y = TempB.Y + 1 / 4
            Call AddArcBP(TempA, dpP0, TempB)

            Call AddLineBP(TempA, MidHem)
            dpP0.X = TempB.X + 2
            dpP0.Y = 10
            dpP1.X = TempB.X + 2
            dpP1.Y = 3
            Call DrawGrainline(dpP0, dpP1)


            ' The layer 7 panel lies between the TempA to TempB seam and the CfHem to TempC seam.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 7)
            dpP0.X = TempB.X
            dpP0.Y = TempB.Y + 1 / 4
            Call AddArcBP(TempA, dpP0, TempB)
            Call AddLineBP(CfHem, TempB)

            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y + 1 / 4
            Call AddArcBP(CfHem, dpP0, TempC)
            Call AddLineBP(TempC, TempA)
            dpP0.X = 1
            dpP0.Y = 10
            dpP1.X = 1
            dpP1.Y = 3
            Call DrawGrainline(dpP0, dpP1)

            ' The layer 5 panel runs from the CfHem to TempC seam to the flared side, and the hem
            ' arc is bowed 1/4 to the side of CfHem.
            Call modMarkings.GetLayer(iLayerNum, colLayerColor, 5)
            Call AddLineBP(TempC, FSideHem)
            Call modMarkings.FilledRectangleMarking(FSideHip)
            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y + 1 / 4
            Call AddArcBP(CfHem, dpP0, TempC)
            dpP0.X = -1 / 4
            dpP0.Y = CfHem.Y
            Call AddArcBP(CfHem, dpP0, FSideHem)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = FSideHip.Y - 5
            dpP1.X = FSideHip.X + 2
            dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then
                Call modMarkings.AddSeams(108, colLFront, True)
                Call modMarkings.AddSeams(111, colLCFront, True)
                Call modMarkings.AddSeams(109, colLSFront, True)
                Call modMarkings.AddSeams(110, colLSSFront, True)
            End If
            ' Each panel label reads Cut 2 and sits inside its own panel.
            dpP0.X = 4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Right - Cut 2"
            Call modText.DrawStyleText(dpP0, 108)
            dpP0.X = TempB.X + 1
            dpP0.Y = 2
            gsPieceName = "Mid Right - Cut 2"
            Call modText.DrawText(dpP0, 111)
            dpP0.X = 1
            dpP0.Y = 2
            gsPieceName = "Mid Left Cut 2"
            Call modText.DrawText(dpP0, 109)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHip.Y - 4
            gsPieceName = "Left - Cut 2"
            Call modText.DrawText(dpP0, 110)

            ' Panels 108, 111 and 110 are separated at X = 20, 10 and FSideHip.X; panel 109 keeps
            ' its drafted place.
            dpP0.X = 20
            dpP0.Y = 0

            Call modMarkings.SeparatePieces(108, dpP0)
            dpP0.X = 10
            Call modMarkings.SeparatePieces(111, dpP0)

            dpP0.X = FSideHip.X
            Call modMarkings.SeparatePieces(110, dpP0)

        Catch ex As Exception
            ' Errors are passed to GeneralError with this method's name and not rethrown.
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
End Module
