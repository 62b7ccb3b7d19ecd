Option Strict Off
Option Explicit On
Imports DevExpress.RichEdit.Export.Rtf
Imports doLIB
Imports CADEngineCameo.NET

Partial Module modSlackStyles
    ' ********************************************************
    '  CQ-43
    Friend Sub TapPantsFront()
        Try
            ' This subroutine draws the front pant in a slacks sloper.
            '  Calls to: TapPantsBack,
            '  AddArcBP, AddLineBP, Locate
            Dim HalfHip As Double
            Dim WaistAllowance As Double
            'Initial values: Store sideseam pattern values
            Sideseam = udtSetting.HipDepth
            'base center front at waist
            'add waistline, seamallowances and add hipdepth
            Select Case udtStyle.LWaist
                ' WaistAllowance stays 0 for LWaist 1, because only cases 2 and 3 draw the
                ' allowance box.
                Case 1
                    CFront = Sideseam - (1 / 8)
                Case 3
                    'add 1/8 inch since there is no facing
                    CFront = Sideseam
                    'Add twice the waistband width plus
                    'the seam allowance and 1/8 for seaming
                    WaistAllowance = (udtSetting.WaistbandWidth * 2) + udtSetting.SeamAll + (1 / 8)
                Case Else 'ALL OTHER WAISTBANDS
                    CFront = Sideseam
                    ' Now add a top facing twice as wide as the
                    ' waistband width, the seam allowance
                    ' at the top and the seam allowance at the bottom.
                    WaistAllowance = (udtSetting.WaistbandWidth * 2) + 2 + udtSetting.SeamAll + 0.25
            End Select
            'ELEMENT 1
            'Half hips
            HalfHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
            'Crotch
            FCrotchExt = 3.5
            'side at waist
            'base back here plus half the waist.
            FSideWaist.X = -HalfHip
            ' Y uses Sideseam, not CFront, so for LWaist 1 the center front waist sits 1/8 below
            ' the side waist. y = 0 lies HipDepth below the side waist.
            FSideWaist.Y = Sideseam
            'slope to left
            'save center front (base)  point at waistline for sloper origin
            gdSloperYOffset = CFront
            'SWITCH TO FRONT PATTERN LAYER
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            'begin center front
            dpP0.X = 0
            dpP0.Y = 0.5
            'end view front base
            dpP1.X = 0
            dpP1.Y = CFront
            'tag: drafting: center front, slacks, slope
            AddLineBP(dpP0, dpP1)
            ' The center front line is vertical from y = 0.5, so LegLength = CFront - 0.5. For
            ' example, CFront 9 gives 8.5.
            LegLength = LINELENGTH(dpP0, dpP1)
            'side waist
            dpP1.X = -HalfHip
            dpP1.Y = 0
            'tag: drafting: sideline at waist, slacks front
            AddLineBP(FSideWaist, dpP1)
            'crotch
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = FCrotchExt
            ' With CFront 9 and gdCrotchDepth 10.5, the crotch point is (3.5, 9 - 11.25) = (3.5,
            ' -2.25).
            dpP1.Y = CFront - (gdCrotchDepth + 0.75)
            Locate(dpP1, dpP0, 0.25, P2)
            '
            'MID CURVE OF CROTCH
            '
            P2.Y = P2.Y - 0.15
            '
            'END MID CURVE OF CROTCH
            '
            '
            'CREATE CROTCH CURVE
            '
            'tag: drafting: crotch, front
            dpP0.X = 0
            ' This resets the start to y = 0.5 so the crotch arc begins where the center front
            ' line begins, not at the origin used for locating P2.
            dpP0.Y = 0.5
            AddArcBP(dpP0, P2, dpP1)
            ' LegLength still holds the center front line length from the LINELENGTH call after
            ' that line was drawn. This must run before the inseam step reassigns LegLength.
            gdFCrotchLength = LENGTHOFARC(dpP0, P2, dpP1) + LegLength
            Locate(dpP1, dpP0, 1.5, P0)
            LinePt(dpP1, P0, 1.5, gdRAngle, P0)
            ' This restores the crotch point so the inseam starts exactly where the crotch arc
            ' ends.
            dpP1.X = FCrotchExt
            dpP1.Y = CFront - (gdCrotchDepth + 0.75)
            'tag: drafting: inseam, slacks
            AddLineBP(dpP1, P0)
            '
            'CREATE INSEAM
            '
            dpP0.X = -HalfHip
            dpP0.Y = 0
            LegLength = LINELENGTH(dpP0, P0)
            ' Locate works by distance here, so half the line length gives the midpoint. Raising
            ' it 0.25 bows the arc.
            Locate(dpP0, P0, LegLength / 2, dpP1)
            dpP1.Y = dpP1.Y + 0.25
            AddArcBP(dpP0, dpP1, P0)
            '
            'END CREATE INSEAM
            '
            '
            'GRAIN LINE
            '
            dpP0.X = -1
            dpP0.Y = 0
            dpP1.X = -1
            dpP1.Y = Sideseam - 2
            DrawGrainline(dpP0, dpP1)
            '
            'BEGIN CREATE WAISTLINE
            '
            ' tag: marking: waistline (SOOM, nonelastic)
            Select Case udtStyle.LWaist
                Case 1
                    'TOP FACING
                    dpP0.X = 0
                    dpP0.Y = CFront
                    AddLineBP(dpP0, FSideWaist)
                    ' gdFWaistLength is set only for LWaist 1. Other waist styles leave its
                    ' previous value.
                    gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
                Case 2
                    dpP0.X = 0
                    dpP0.Y = CFront
                    DrawMarkings(dpP0, FSideWaist)
                    'draw perpendicular lines for top facing SOOM-1-1988
                    'Top perpendicular line
                    dpP0.X = udtSetting.SeamAll
                    dpP0.Y = CFront + WaistAllowance
                    ' FSideWaist.X is negative, so subtracting SeamAll moves outward. With HalfHip
                    ' 10 and SeamAll 0.625, the box runs from x = 0.625 to x = -10.625.
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = CFront + WaistAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    ' outside left perpendicular line
                    dpP0.X = udtSetting.SeamAll
                    dpP0.Y = CFront
                    dpP1.X = udtSetting.SeamAll
                    dpP1.Y = CFront + WaistAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    ' outside right perpendicular line
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = CFront
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = CFront + WaistAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case 3 'waistband with a seam
                    dpP0.X = 0
                    dpP0.Y = CFront
                    DrawMarkings(dpP0, FSideWaist)
                    'draw perpendicular lines for top facing SOOM-1-1988
                    'Top perpendicular line for the waistband
                    dpP0.X = udtSetting.SeamAll
                    dpP0.Y = CFront + (udtSetting.WaistbandWidth + 1 / 8)
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = CFront + (udtSetting.WaistbandWidth + 1 / 8)
                    DrawMarkings(dpP0, dpP1)
                    'Top perpendicular line for the facing
                    dpP0.X = udtSetting.SeamAll
                    ' The facing line sits 1 inch above the waistband line.
                    dpP0.Y = CFront + (udtSetting.WaistbandWidth + 1 / 8) + 1
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = CFront + (udtSetting.WaistbandWidth + 1 / 8) + 1
                    DrawMarkings(dpP0, dpP1)
                    'Bottom perpendicular line
                    dpP0.X = udtSetting.SeamAll
                    dpP0.Y = CFront + WaistAllowance
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = CFront + WaistAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    ' outside left perpendicular line
                    dpP0.X = udtSetting.SeamAll
                    dpP0.Y = CFront
                    dpP1.X = udtSetting.SeamAll
                    dpP1.Y = CFront + WaistAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    ' outside right perpendicular line
                    dpP0.X = FSideWaist.X - udtSetting.SeamAll
                    dpP0.Y = CFront
                    dpP1.X = FSideWaist.X - udtSetting.SeamAll
                    dpP1.Y = CFront + WaistAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
            '
            'LABEL FRONT PANT
            '
            dpP0.X = -4
            dpP0.Y = CFront - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)
            'ADD SEAMS
            'Modified 5/15/2011 to fix bug that added seams along the sideline.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            ' The back is drafted inside this Try, so an exception in TapPantsBack is reported
            ' under this procedure's name. Anything thrown earlier in the front skips the back
            ' entirely. TapPantsBack also leaves gdSloperYOffset at CBack and FSideWaist at the
            ' back side waist.
            TapPantsBack()
        Catch ex As Exception
            ' error handling code
            Dim procName As String
            'Stores the current procedure name
            'for the error message.
            procName = System.Reflection.MethodBase.GetCurrentMethod().Name
            'Name of current sub or function.
            GeneralError(procName, ex)
        End Try
    End Sub
    ' ********************************************************
    '  CQ-44
    Friend Sub TapPantsBack()
        'ELEMENT 1
        'begin center front
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Sideseam = udtSetting.HipDepth
        Dim WaistAllowance As Double
        'base center back at waist
        'add waistline, seamallow, and hipdepth
        Select Case udtStyle.LWaist
            'elastic drops 1/4 inch for the slide
            Case 1
                ' The back drops 1/4 for LWaist 1, against 1/8 on the front.
                CBack = Sideseam - (1 / 4)
            Case 3
                'add 1/8 inch since there is no facing
                CBack = Sideseam
                'Add twice the waistband width plus
                'the seam allowance and 1/8 for seaming
                WaistAllowance = (udtSetting.WaistbandWidth * 2) + udtSetting.SeamAll + (1 / 8)
            Case Else 'ALL OTHER WAISTBANDS
                CBack = Sideseam
                ' Now add a top facing twice as wide as the
                ' waistband width, the seam allowance
                ' at the top and the seam allowance at the bottom.
                WaistAllowance = (udtSetting.WaistbandWidth * 2) + 2 + udtSetting.SeamAll + 0.25
        End Select
        Dim HalfHip As Double
        'Half hips
        HalfHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        'Crotch
        BCrotchExt = 3.5
        'side at waist
        'base back here plus half the waist.
        FSideWaist.X = -(gdBodyWidth - HalfHip)
        FSideWaist.Y = Sideseam
        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0.5
        'end view Back BASE
        dpP1.X = -gdBodyWidth
        dpP1.Y = CBack
        'tag: drafting: center back, slacks, slope
        AddLineBP(dpP0, dpP1)
        ' The center back line leans 0.5 outward at the bottom. With CBack 9 its length is
        ' sqrt(0.5^2 + 8.5^2), about 8.515.
        LegLength = LINELENGTH(dpP0, dpP1)
        'side waist
        dpP1.X = -(gdBodyWidth - HalfHip)
        dpP1.Y = 0
        'tag: drafting: sideline at waist, slacks, sloping
        AddLineBP(FSideWaist, dpP1)
        'crotch
        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = CBack - (gdCrotchDepth + 2)
        ' The Locate distances are inches, not fractions: P0 is 0.25 and P1 is 0.5 from the center
        ' back base toward the crotch point.
        Locate(dpP0, dpP1, 0.25, P0)
        Locate(dpP0, dpP1, 0.5, P1)
        'CREATE CROTCH CURVE
        'tag: drafting: crotch, front=back
        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0.5
        AddArcBP(dpP0, P0, P1)
        ' Only the arc and the center back line are counted here. The straight segment from P1 to
        ' the crotch point, drawn next, is not part of gdBCrotchLength.
        gdBCrotchLength = LENGTHOFARC(dpP0, P0, P1) + LegLength
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = CBack - (gdCrotchDepth + 2)
        'tag: drafting: inseam, front and back slack patterns
        AddLineBP(P1, dpP1)
        dpP0.X = -(gdBodyWidth + 0.5)
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = CBack - (gdCrotchDepth + 2)
        Locate(dpP1, dpP0, 1.5, P0)
        'drafting: start back inseam at hem line
        LinePt(dpP1, P0, 1.5, -gdRAngle, P0)
        'tag: drafting: inseam, slacks
        AddLineBP(dpP1, P0)
        'CREATE INSEAM
        dpP0.X = -(gdBodyWidth - HalfHip)
        dpP0.Y = 0
        LegLength = LINELENGTH(dpP0, P0)
        Locate(dpP0, P0, LegLength / 2, dpP1)
        dpP1.Y = dpP1.Y + 0.25
        AddArcBP(dpP0, dpP1, P0)
        'GRAIN LINE
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = CBack - 2
        dpP1.X = -(gdBodyWidth - 1)
        dpP1.Y = 0
        DrawGrainline(dpP0, dpP1)
        'BEGIN CREATE WAISTLINE
        ' tag: marking: waistline (SOOM, nonelastic)
        Select Case udtStyle.LWaist
            Case 1
                'TOP FACING
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBack
                AddLineBP(dpP0, FSideWaist)
                ' gdBWaistLength is set only for LWaist 1. Other waist styles leave its previous
                ' value.
                gdBWaistLength = LINELENGTH(dpP0, FSideWaist)
            Case 2
                'DRAW OPEN WAIST
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBack
                DrawMarkings(dpP0, FSideWaist)
                'draw perpendicular lines for top facing SOOM-1-1988
                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + WaistAllowance
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack
                DrawMarkings(dpP0, dpP1)
                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + WaistAllowance
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack + WaistAllowance
                DrawMarkings(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + WaistAllowance
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack
                DrawMarkings(dpP0, dpP1)
            Case 3
                'DRAW OPEN WAIST
                dpP0.X = -gdBodyWidth
                dpP0.Y = CBack
                DrawMarkings(dpP0, FSideWaist)
                'draw perpendicular lines for top facing SOOM-1-1988
                'Top perpendicular line for the waistband
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + (udtSetting.WaistbandWidth + 1 / 8)
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack + (udtSetting.WaistbandWidth + 1 / 8)
                DrawMarkings(dpP0, dpP1)
                'Top perpendicular line for the facing
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + (udtSetting.WaistbandWidth + 1 / 8) + 1
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack + (udtSetting.WaistbandWidth + 1 / 8) + 1
                DrawMarkings(dpP0, dpP1)
                'Bottom perpendicular line
                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + WaistAllowance
                dpP1.X = FSideWaist.X + udtSetting.SeamAll
                dpP1.Y = CBack
                DrawHemlineSeam(dpP0, dpP1)
                'outside horizontal line
                dpP0.X = FSideWaist.X + udtSetting.SeamAll
                dpP0.Y = CBack + WaistAllowance
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack + WaistAllowance
                DrawHemlineSeam(dpP0, dpP1)
                'outside vertical line on the left or center back
                dpP0.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP0.Y = CBack + WaistAllowance
                dpP1.X = -(gdBodyWidth + udtSetting.SeamAll)
                dpP1.Y = CBack
                DrawHemlineSeam(dpP0, dpP1)
        End Select
        'LABEL BACK PANT
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CBack - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        'ADD SEAMS
        'Modified 5/15/2011 to fix the bug that added seams
        'along the side line.
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        'GROUP AND MOVE BACK PANT
        ' fix selections
        'group everything
        dpP0.X = -3
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        'fix globals
        gdSloperYOffset = CBack
    End Sub
    Friend Sub NoSideseamDartedSlacksFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' This fills most of the module fields used below, so it must run first.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' Find Ss and Inseam
            Call SlackFrontPantLength(Ss, Inseam)
            ' This depends on the Ss and Inseam points found on the previous line.
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' A PantsHemline of 1, 2 or above 3 uses the seam allowance as the hem depth. A value
            ' of 0, a negative value or 3 uses HemWidth.
            If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
                HemAllowance = udtSetting.SeamAll
            Else
                HemAllowance = udtSetting.HemWidth
            End If
            'ADJUSTED FOR A WIDER WAISTBAND
            '*****************************************************************************
            '****************************CQ-83-3***************************************
            '*****************************************************************************
            Select Case udtStyle.LWaist
                Case 8
                    'USER SELECTED A TOGGLE CLOSURE AND A ELASTIC WITHOUT AN OPENING AT SIDE
                    'CREATE A DART FOR EACH ELASTIC STYLE
                    'MODIFIED JANUARY 24, 2011
                    DrawElasticFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 7 'NO WAISTSLIDE OR WAISTBAND AT WAISTLINE
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    ' A NumFWaistDarts value outside 0 to 3 draws no front waistline at all.
                    Select Case udtStyle.NumFWaistDarts
                        Case 0  'WAIST WAS GATHERED OR EASED
                            'ADD WAISTLINE
                            AddLineBP(CfWaistPt, FSideWaist)
                            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                        Case 1
                            DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select
            '  ESTABLISH ARC FOR FRONT SIDE SEAM (HIP LEVEL)
            '  NOTE THAT THE TOE CAP IS DOWN~
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2, P0)
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2.25, P1)
            'draw all style markings at side seam
            Select Case udtStyle.PantLegStyle
                Case 4
                    'WIDE KNEE
                    DrawArcMarkings(FSideWaist, dpP1, FSideHip)
                    ' This draws a horizontal line at waist height out to the hip X, instead of
                    ' the curved side seam.
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP0)
                Case Else
                    AddArcBP(FSideWaist, P1, P0)
                    DrawMarkings(FSideHip, P0)
            End Select
            'ESTABLISH CROTCH CURVE
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            'add fly closure lines if using toggles or other closure
            'corrected 1/3/2011
            'Corrected waistline so it allows for a fly when using
            'style toggles
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else 'ALL OTHER CLOSURES
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            ' The front crotch length is recorded for both closures, whether the center front is
            ' drawn as a line or as markings.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'F HALF CROTCH LENGTH
            ' CREATE  CROTCH EXTENSION
            dpP1.X = (FCrotchExt - 1 / 2)
            dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
            dpP2.X = FCrotchExt - 3 / 4
            dpP2.Y = FCrotchPt.Y - (FCrotchExt)
            AddArcBP(FCrotchPt, dpP1, dpP2)
            dpP0.X = FCrotchExt - 3 / 4
            dpP0.Y = FCrotchPt.Y - (FCrotchExt)
            AddLineBP(dpP0, Inseam)
            ' LegLength is reassigned to the inseam length. gdFCrotchLength was already taken from
            ' the previous value.
            LegLength = LINELENGTH(dpP0, Inseam)
            Select Case udtStyle.PantLegStyle
                ' Find the inseam slashes (values in inches):
                Case 2
                    dpP0.X = Ss.X + 1
                    dpP0.Y = Ss.Y + (.05)
                    DrawHemlineCurve(Ss, dpP0, Inseam)
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = FCrotchExt - 3 / 4 + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt
                    ' P0 is HemAllowance along the inseam seam line, from the hem toward the end
                    ' of the crotch extension.
                    Locate(dpP0, dpP1, HemAllowance, P0)
                    dpP1.X = dpP0.X - HemAllowance
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    LinePt(dpP0, P0, HemAllowance, DartAngle * 2, InseamAtHem)
                    ' The seam-allowance hem is drawn only when SeamAll is positive. InseamAtHem
                    ' is still computed.
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Ss.X + 1
                        dpP0.Y = Ss.Y + (.05) - HemAllowance
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
                Case 4
                    ' InseamAtHem here sits straight below the seam-line hem point, HemAllowance
                    ' down.
                    InseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemline(Inseam, Ss)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        'Draw hemline seam curve
                        DrawHemlineSeam(dpP0, InseamAtHem)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - HemAllowance
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
            End Select
            'ADDED 4/8/2011
            'Added so the grid function only displays the hemline in the body of the pattern
            'rather than all along the drawing length.
            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y
            '*****************************************************************************
            '****************************CQ-76-3***************************************
            'ADDED 01/03/2011 line cut by fly if closures are toggles
            If udtStyle.LClosure = 9 Then
                'cut line at the fly if toggle closures
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If
            'APPEND THE BACK
            'AddSeams or seps the pattern
            '*****************************************************************************
            '****************************CQ-83-5***************************************
            'REFORMATED SEAM ALLOWANCE SO EVERYTHING WILL BE GROUPED BEFORE IT IS CUT
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            ' The front seams are added before the back is drafted. An exception escaping the back
            ' is reported under this procedure's name.
            NoSideseamDartedSlacksBack()
        Catch ex As Exception
            Dim procName As String
            'Stores the current procedure name
            'for the error message.
            procName = System.Reflection.MethodBase.GetCurrentMethod().Name
            'Name of current sub or function.
            GeneralError(procName, ex)
        End Try
    End Sub ' SLACKS
End Module
