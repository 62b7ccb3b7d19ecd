' Draws the leg openings, centre seams and crotch edges of leotard and body shaper pattern pieces,
' using module-level points and measurements that the routines share. Each front or back routine
' first refreshes the waist and hip widths and recomputes Crotch and dHipDepth from the crotch
' length measurement. It then picks one of four leg curves by udtStyle.LeotardLegStyle and stores
' the leg-edge length in gdFLegLength or gdBLegLength. BackPanelLeotardLegStyle ends by calling
' CrotchPanel, which reads FInseamPt, Crotch and BCrotchLength left by the earlier front and back
' calls, so the front leotard panel must be drawn first. Y runs negative downward from the waist,
' front X runs negative from centre front at zero, and back X is measured from centre back at
' -gdBodyWidth.
#Region "Option Statements"

Option Explicit On
Option Infer Off

#End Region

#Region "Imports Statements"

Imports System.Math
Imports CADGlobals0

#End Region

Module modLeotardLegStyles

#Region "Front Leotard Leg Declarations"

    'Front Leotard - Leg
    'Points
    Private FInseamPt As Point2d
    ''' <summary>
    ''' FInseamPt, the front inseam corner, is set only by FrontPanelLeotardLegStyle and is reused
    ''' by CrotchPanel as the end of its front arcs; FCrotchPt is the bottom of the front centre
    ''' seam.
    ''' </summary>
    Private FCrotchPt As Point2d
    Private FHip As Double
    ''' <summary>
    ''' Scratch points overwritten by every routine and case, so no step may expect them to keep a
    ''' value from an earlier step or call.
    ''' </summary>
    Private dpP0 As Point2d,
            dpP1 As Point2d,
            dpP2 As Point2d

#End Region

#Region "Back Leotard Leg Declarations"

    'Leg
    'Variables
    Private BInseamPt As Point2d
    ''' <summary>
    ''' Filled either by GetHip or, for non-"Body Shaper" styles of garment type 10, by the
    ''' quarter-hip formula in BackPanelLeotardLegStyle.
    ''' </summary>
    Private BHip As Double
    'Points
    Private BCrotchPt As Point2d
    ''' <summary>
    ''' Scratch values for arc lengths and located points; P0 and P1 are recomputed in each case
    ''' before use.
    ''' </summary>
    Private LegLength As Double,
            P0 As Point2d,
            P1 As Point2d,
            TempLegLength As Double
    ''' <summary>
    ''' Length of the back panel's crotch arc, stored at the end of BackPanelLeotardLegStyle and
    ''' read by CrotchPanel to size the crotch panel's back edge.
    ''' </summary>
    Private BCrotchLength As Double

#End Region

#Region "Leotard Leg Declarations"

    ''' <summary>
    ''' Filled by reference through GetWaist; both sides are refreshed even when a routine only
    ''' needs one.
    ''' </summary>
    Private FWaist As Double, BWaist As Double
    ''' <summary>
    ''' Half the crotch width setting, the horizontal distance from the centre line to the inseam.
    ''' </summary>
    Private FInseam As Double, BInseam As Double
    ''' <summary>
    ''' Derived as Crotch / 2 - 1 and used as the depth of the hip control points in every leg
    ''' style.
    ''' </summary>
    Private dHipDepth As Double
    Private Crotch As Double

#End Region


#Region "Front Leotard Functions"

    '***********************************************************************
    ' Subroutine Name		 : FrontPanelLeotardLegStyle
    ' Description		     : Draws the Front Leg Panel
    '***********************************************************************
    Friend Sub FrontPanelLeotardLegStyle(ByVal FSideWaist As Point2d, CfWaistPt As Point2d)

        ' Both front and back widths come back through the two calls; the back values are ignored
        ' here.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Use Meas.CrotchLength
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction

        ' With CrotchLength 30 and StretchReduction 0.9, Crotch is (15 - 1.25) * 0.9 = 12.375, so
        ' dHipDepth is 12.375 / 2 - 1 = 5.1875.
        dHipDepth = Crotch / 2 - 1

        FInseam = udtSetting.CrotchWidth / 2

        '**** Draw Front Inseam Point ****
        FCrotchPt.X = 0
        ' The front crotch point sits on centre front 2.5 above the crotch depth. The inseam point
        ' is 0.25 lower and 0.5 wider than half the crotch width: with Crotch 12.375 and
        ' CrotchWidth 3 these are (0, -9.875) and (-2, -10.125).
        FCrotchPt.Y = -(Crotch - 2.5)
        FInseamPt.X = -(udtSetting.CrotchWidth / 2 + 0.5)
        FInseamPt.Y = -(Crotch - 2.25)

        '**** Draw Front Legs Leg ****
        Select Case udtStyle.LeotardLegStyle
            ' Straight leg: a side arc runs from the side waist down to hip depth at -FHip, then
            ' the leg arc runs from that hip point to the inseam point, with dpP1 set 0.25 inward
            ' at the same height to shape its start.
            Case 1
                '----- Straight Leg -----
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(FSideWaist, dpP1, dpP2)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -(FHip - 0.25)
                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, FInseamPt)

                ' Only the leg arc is counted here; CrotchPanel later adds the crotch panel's leg
                ' edge to gdFLegLength.
                gdFLegLength = LENGTHOFARC(dpP0, dpP1, FInseamPt)

            ' The waist-to-hip curve is measured from (-FWaist, 0), and P0 is taken at half its
            ' length with P1 0.25 before it, so the side seam stops halfway down and the leg
            ' opening starts there.
            Case 2
                '----- Ribbed Tied Leg -----
                dpP0.X = -FWaist
                dpP0.Y = 0

                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P0)
                ' A control point 0.25 inward at P0's height sets the direction in which the leg
                ' arc leaves the side seam.
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                AddArcBP(P0, dpP1, FInseamPt)

                gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)

            ' Same split as case 2, but the curve is measured from FSideWaist itself and cut at a
            ' quarter of its length, so the leg opening starts higher on the side.
            Case 3
                '----- Bell Bottom Tiple Leg ------
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)

                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                AddArcBP(P0, dpP1, FInseamPt)

                gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)

            Case 4
                '----- Tiple Leg -----
                dpP0.X = -FWaist
                dpP0.Y = 0

                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                ' P0 and P1 are placed on the line through dpP2 and dpP1 at distances taken from
                ' gdCrotchDepth minus the HipDepth setting, 0.25 apart, instead of at a fraction
                ' of an arc length.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(FSideWaist, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y
                AddArcBP(P0, dpP1, FInseamPt)

                gdFLegLength = LENGTHOFARC(P0, dpP1, FInseamPt)

        End Select

        'Use Seam all variable
        dpP0.X = CfWaistPt.X
        ' The centre front line is extended by SeamAll past both the waist and the crotch point so
        ' that it also spans the seam allowance.
        dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
        dpP1.X = FCrotchPt.X
        dpP1.Y = FCrotchPt.Y - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        ' The short front crotch curve uses a control point 0.25 toward the inseam at the crotch
        ' point's height; CrotchPanel redraws the same curve.
        dpP1.X = -0.25
        dpP1.Y = -(Crotch - 2.5)
        AddArcBP(FCrotchPt, dpP1, FInseamPt)

    End Sub

#End Region

#Region "Back Leotard Functions"

    '============================================
    '   SUBROUTINE: BackPanelLeotardLegStyle
    '   This subroutine draws the back panel for
    '   the Leotard pattern
    '============================================
    Friend Sub BackPanelLeotardLegStyle(BSideWaist As Point2d, CbWaistPt As Point2d)

        ' Garment type 10 with style text "Body Shaper" uses the standard widths. Other styles of
        ' that type use a quarter of the circumference scaled by PantyStretchReduction, e.g.
        ' WaistCir 28 with 0.9 gives BWaist 6.3.
        If giGarmentType = 10 Then 'Body Shaper
            If udtStyleText.UStyle = "Body Shaper" Then
                GetWaist(FWaist, BWaist)
                GetHip(FHip, BHip)
            Else
                BWaist = udtMeas.WaistCir / 4 * udtSetting.PantyStretchReduction
                BHip = udtMeas.HipCir / 4 * udtSetting.PantyStretchReduction
            End If
        Else
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
        End If

        'Use Meas.CrotchLength
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction

        dHipDepth = Crotch / 2 - 1

        BInseam = udtSetting.CrotchWidth / 2

        ' The back crotch point starts on centre back 4 above the crotch depth; it is moved later
        ' when the back has a centre back indent.
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -(Crotch - 4)

        Select Case udtStyle.LeotardLegStyle
            Case 1
                '----- Straight Leg -----
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(BSideWaist, dpP1, dpP2)     '---- side waist 

                ' These three points define a guide curve from below the hip to just above the
                ' inseam. Measuring 5 along it from the inseam end gives BInseamPt, and 5.25 gives
                ' the control point for the leg arc.
                dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                dpP0.Y = -(dHipDepth + 2.75)
                dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                dpP1.Y = -(Crotch - 0.5)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -(Crotch - 0.25)

                LocatePtArc(dpP2, dpP1, dpP0, 5, BInseamPt)    ' to locate inseam points 
                LocatePtArc(dpP2, dpP1, dpP0, 5.25, dpP1)

                dpP0.X = -(gdBodyWidth - BHip)
                dpP0.Y = -(dHipDepth - 0.125)

                ' dpP0 is reset to the hip point so that the drawn leg arc starts where the side
                ' arc ended.
                AddArcBP(dpP0, dpP1, BInseamPt)

                gdBLegLength = LENGTHOFARC(dpP0, dpP1, BInseamPt)

            Case 2
                '----- Ribbed Tied Leg -----
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0

                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(BSideWaist, P1, P0)
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                ' P1 is replaced by the midpoint between the inseam corner at crotch depth and the
                ' side waist, and it becomes the middle point of the leg arc.
                LocateMid(dpP0, BSideWaist, P1)


                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                ' BInseamPt is taken 4.5 along the curve that starts at the inseam corner and
                ' heads toward P1, so the leg arc ends on the inseam above the crotch depth.
                LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)
                AddArcBP(P0, P1, BInseamPt)

                gdBLegLength = LENGTHOFARC(P0, P1, BInseamPt)

            Case 3
                '----- Bell Bottom Tiple Leg ------
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0

                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)
                ' Same as case 2 except the curve is measured from BSideWaist and cut at a quarter
                ' of its length; the leg arc then ends the same way.
                LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(BSideWaist, P1, P0)

                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = 0 - Crotch
                LocateMid(dpP0, BSideWaist, P1)

                dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -(gdBodyWidth - BInseam)
                dpP2.Y = -Crotch
                LocatePtArc(dpP2, dpP1, P1, 4.5, BInseamPt)
                AddArcBP(P0, P1, BInseamPt)

                gdBLegLength = LENGTHOFARC(P0, P1, BInseamPt)

            Case 4
                '----- Tiple Leg -----
                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0

                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(dHipDepth - 0.125)

                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(BSideWaist, P1, P0)
                dpP0.X = -(gdBodyWidth - BInseam)
                dpP0.Y = -Crotch
                ' BInseamPt becomes the midpoint between the inseam corner at crotch depth and P0.
                ' The arc is drawn from the inseam up to P0, with a control point 0.25 left of and
                ' below P0.
                LocateMid(dpP0, P0, BInseamPt)
                dpP1.X = P0.X - 0.25
                dpP1.Y = P0.Y - 0.25
                AddArcBP(BInseamPt, dpP1, P0)
                gdBLegLength = LENGTHOFARC(BInseamPt, dpP1, P0)

        End Select

        ' With an indent, BCrotchPt is moved to a point located from (-gdBodyWidth, -Crotch)
        ' toward the centre back waist at distance 4, and a plain line is drawn. Without one,
        ' Regular and Bust20to22 bodies get a DrawCB line extended by SeamAll at both ends, and
        ' other bodies get a plain line.
        If gdCbIndent > 0 Then 'if back has CB indent depth
            dpP1.X = -gdBodyWidth
            dpP1.Y = -Crotch
            Locate(dpP1, CbWaistPt, 4, BCrotchPt)
            AddLineBP(CbWaistPt, BCrotchPt)
        Else 'does not have an indent
            Select Case udtGlobal.BodyType
                Case eBodyType.Regular, eBodyType.Bust20to22
                    'Use Seam all variable
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                Case Else
                    'Use Seam all variable
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                    AddLineBP(CbWaistPt, BCrotchPt)
            End Select
        End If

        ' The back crotch arc starts horizontally from BCrotchPt, and its length is kept so that
        ' CrotchPanel can match the panel's back edge to it.
        dpP1.X = BCrotchPt.X + 0.25
        dpP1.Y = BCrotchPt.Y
        AddArcBP(BCrotchPt, dpP1, BInseamPt)

        BCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BInseamPt)

        ' Must run last, because it reads Crotch, FInseamPt and BCrotchLength set above and by the
        ' front routine.
        Call CrotchPanel()

    End Sub

    '============================================
    '   SUBROUTINE: CrotchPanel
    '   This subroutine draws the crotch panel for
    '   the Leotard pattern
    '============================================
    Friend Sub CrotchPanel()

        '***** Crotch Panel *****
        gActiveCAD.SetLayer(-1, 7)
        ' Layer and piece number 7 are also passed to DrawText, AddSeams and SeparatePieces, so
        ' all four must stay in step.
        gActiveCAD.SetColor(-1, colUCBack)

        '### Draw Centre Fold Line ###
        dpP0.X = 0
        ' The fold line runs on X = 0 from the front crotch height down to 4 below the crotch
        ' depth, extended by SeamAll at both ends, with its label 0.125 to the left.
        dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        dpP0.X = -0.125
        dpP0.Y = -(Crotch + 3)
        DrawFoldlineText(dpP0)

        dpP0.X = 0
        dpP0.Y = -(Crotch - 2.5)
        dpP1.X = -0.25
        dpP1.Y = -(Crotch - 2.5)
        ' These are the same points as the front panel's crotch curve, so the crotch panel's top
        ' edge matches the front panel's seam.
        AddArcBP(dpP0, dpP1, FInseamPt)

        dpP0.X = -(udtSetting.CrotchWidth / 2)
        dpP0.Y = -Crotch
        dpP1.X = -(udtSetting.CrotchWidth / 2)
        dpP1.Y = -Crotch + 0.25
        ' The crotch panel's front leg edge rises from the crotch-width corner at crotch depth to
        ' FInseamPt. Its length is added to the front leg arc to give the full front leg opening.
        AddArcBP(dpP0, dpP1, FInseamPt)

        gdFLegLength = gdFLegLength + LENGTHOFARC(dpP0, dpP1, FInseamPt)

        dpP0.X = 0
        dpP0.Y = -(Crotch + 4)

        dpP1.X = -0.25
        dpP1.Y = -(Crotch + 4)
        BInseamPt.X = -(udtSetting.CrotchWidth / 2 + 2.5)
        BInseamPt.Y = -(Crotch + 3.625)

        ' BInseamPt first holds a guide end point, then is moved along the arc to distance
        ' BCrotchLength, so the panel's back edge equals the back panel's crotch arc.
        LocatePtArc(dpP0, dpP1, BInseamPt, BCrotchLength, BInseamPt)
        AddArcBP(dpP0, dpP1, BInseamPt)

        dpP0.X = -(udtSetting.CrotchWidth / 2)
        dpP0.Y = -Crotch
        dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
        dpP1.Y = -(Crotch + 0.25)
        AddArcBP(dpP0, dpP1, BInseamPt)

        ' The back leg edge from the crotch-width corner to the relocated BInseamPt is added to
        ' the back panel's leg length.
        gdBLegLength = gdBLegLength + LENGTHOFARC(dpP0, dpP1, BInseamPt)

        '**** Place Panel Text ****
        dpP0.X = -1.5
        dpP0.Y = -(Crotch + 1)
        ' gsPieceName is set before DrawText, which places the label for piece 7.
        gsPieceName = "Crotch Panel"
        DrawText(dpP0, 7)

        ' Seam allowances are added only when SeamAll is positive; a zero setting leaves the net
        ' outline.
        If udtSetting.SeamAll > 0 Then
            AddSeams(7, colUCBack, True)
        End If

        ' One Shoulder and Ballerina, in either style field, move the separated panel by (18, 15);
        ' all other styles move it by (8, 8).
        If udtStyleText.UStyle = "One Shoulder" Or udtStyleText.UStyle = "Ballerina" Or udtStyleText.LeotardStyle = "One Shoulder" Or udtStyleText.LeotardStyle = "Ballerina" Then
            dpP0.X = 18
            dpP0.Y = 15
        Else
            dpP0.X = 8
            dpP0.Y = 8
        End If
        SeparatePieces(7, dpP0)

    End Sub

#End Region

#Region "Body Shaper Functions"

    '============================================
    '   SUBROUTINE: FrontLeotardLegStyle
    '   This subroutine draws the front panel for
    '   the Body Shaper Hipster pattern
    '============================================
    Friend Sub FrontLeotardLegStyle(ByVal FSideWaist As Point2d, CfWaistPt As Point2d)

        ' Body shaper front: same setup as the leotard front, but the leg ends at half the crotch
        ' width on the crotch line, with no separate crotch panel.
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Use Meas.CrotchLength
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction

        dHipDepth = Crotch / 2 - 1

        FInseam = udtSetting.CrotchWidth / 2

        '### Draw Front Legs ###
        Select Case udtStyle.LeotardLegStyle
            ' The leg arc ends at (-FInseam, -Crotch) with its control point 0.25 directly above,
            ' so it meets the crotch line vertically.
            Case 1
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                AddArcBP(FSideWaist, dpP1, dpP2)

                dpP0.X = -FHip
                dpP0.Y = -(dHipDepth - 0.125)
                dpP1.X = -FInseam
                dpP1.Y = -Crotch + 0.25
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(dpP0, dpP1, dpP2)

                gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' Half-length split of the waist-to-hip curve as in the leotard front, with the leg
            ' ending at the inseam corner.
            Case 2
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2, P0)
                LocatePtArc(dpP0, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P0)
                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)

                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

            ' Quarter-length split measured from FSideWaist, ending at the same inseam corner.
            Case 3
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                LegLength = LENGTHOFARC(FSideWaist, dpP1, dpP2)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4, P0)
                LocatePtArc(FSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                AddArcBP(FSideWaist, P1, P0)
                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)

                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

            Case 4
                dpP0.X = -FWaist
                dpP0.Y = 0
                dpP1.X = -FHip
                dpP1.Y = -(dHipDepth - 0.5)
                dpP2.X = -FHip
                dpP2.Y = -(dHipDepth - 0.125)
                ' Line-based placement of P0 and P1 as in the leotard front, then a leg arc to the
                ' inseam corner.
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                AddArcBP(FSideWaist, P1, P0)
                dpP1.X = P0.X + 0.25
                dpP1.Y = P0.Y - 0.05
                dpP1.X = -FInseam
                dpP1.Y = -(Crotch - 0.25)
                dpP2.X = -FInseam
                dpP2.Y = -Crotch
                AddArcBP(P0, dpP1, dpP2)
                gdFLegLength = LENGTHOFARC(P0, dpP1, dpP2)

        End Select

        'Use Seam all variable
        dpP0.X = CfWaistPt.X
        ' The centre front line stops at crotch depth plus SeamAll, and a straight line from
        ' centre front to -FInseam then closes the crotch.
        dpP0.Y = CfWaistPt.Y + udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = -(Crotch + udtSetting.SeamAll)
        DrawCF(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -Crotch
        dpP1.X = -FInseam
        dpP1.Y = -Crotch
        AddLineBP(dpP0, dpP1)

    End Sub

    '============================================
    '   SUBROUTINE: BackLeotardLegStyle
    '   This subroutine draws the back panel for
    '   the Body Shaper Hipster pattern
    '============================================
    Friend Sub BackLeotardLegStyle(ByVal BSideWaist As Point2d, CbWaistPt As Point2d)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Use Meas.CrotchLength
        Crotch = ((udtMeas.CrotchLength / 2) - 1.25) * udtSetting.StretchReduction

        dHipDepth = Crotch / 2 - 1

        BInseam = udtSetting.CrotchWidth / 2

        ' Both crotch points sit at crotch depth, on centre back and at half the crotch width; the
        ' final line joins them.
        BCrotchPt.X = -gdBodyWidth
        BCrotchPt.Y = -Crotch

        BInseamPt.X = -(gdBodyWidth - BInseam)
        BInseamPt.Y = -Crotch

        ' Only the eSide.Seam branch draws anything; for other giBBodySide values no leg curve is
        ' drawn and gdBLegLength keeps its previous value.
        Select Case udtStyle.LeotardLegStyle
            Case 1
                Select Case giBBodySide
                    Case eSide.Side
                        'Not used

                    Case eSide.Seam

                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        AddArcBP(BSideWaist, dpP1, dpP2)

                        ' The leg is built from two arcs and a 0.25 vertical line to the crotch
                        ' depth, so gdBLegLength is LegLength + TempLegLength + 0.25.
                        dpP0.X = -(gdBodyWidth - BHip)
                        dpP0.Y = -(dHipDepth - 0.125)
                        dpP1.X = -(gdBodyWidth - (BHip - 1.75))
                        dpP1.Y = -(dHipDepth + 2.25)
                        dpP2.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP2.Y = -(dHipDepth + 2.75)
                        AddArcBP(dpP0, dpP1, dpP2)
                        LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

                        dpP0.X = -(gdBodyWidth - (BHip - 2.75))
                        dpP0.Y = -(dHipDepth + 2.75)
                        dpP1.X = -(gdBodyWidth - BInseam - 0.25)
                        dpP1.Y = -(Crotch - 0.5)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -(Crotch - 0.25)
                        AddArcBP(dpP0, dpP1, dpP2)
                        TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        dpP1.X = -(gdBodyWidth - BInseam)
                        dpP1.Y = -(Crotch - 0.25)
                        AddLineBP(dpP0, dpP1)
                        gdBLegLength = LegLength + TempLegLength + 0.25

                    Case eSide.Back
                        'Not used

                End Select

            Case 2
                Select Case giBBodySide
                    Case eSide.Side
                        'Not used

                    Case eSide.Seam

                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        ' Half-length split measured from BSideWaist, with the leg arc ending at
                        ' the inseam corner at crotch depth.
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 2 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        AddArcBP(P0, dpP1, dpP2)

                        gdBLegLength = LENGTHOFARC(P0, dpP1, dpP2)

                    Case eSide.Back
                        'Not used

                End Select

            Case 3
                Select Case giBBodySide
                    Case eSide.Side
                        'Not used

                    Case eSide.Seam

                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        ' Quarter-length split measured from BSideWaist; dpP0 above does not enter
                        ' these arcs.
                        LegLength = LENGTHOFARC(BSideWaist, dpP1, dpP2)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4, P0)
                        LocatePtArc(BSideWaist, dpP1, dpP2, LegLength / 4 - 0.25, P1)
                        AddArcBP(BSideWaist, P1, P0)

                        dpP1.X = -(gdBodyWidth - (BInseam + 0.125))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        AddArcBP(P0, dpP1, dpP2)

                        gdBLegLength = LENGTHOFARC(P0, dpP1, dpP2)

                    Case eSide.Back
                        'Not used

                End Select

            Case 4
                Select Case giBBodySide
                    Case eSide.Side
                        'Not used

                    Case eSide.Seam
                        dpP0.X = -(gdBodyWidth - BWaist)
                        dpP0.Y = 0
                        dpP1.X = -(gdBodyWidth - BHip)
                        dpP1.Y = -(dHipDepth - 0.5)
                        dpP2.X = -(gdBodyWidth - BHip)
                        dpP2.Y = -(dHipDepth - 0.125)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth), P0)
                        Locate(dpP2, dpP1, -(gdCrotchDepth - udtSetting.HipDepth - 0.25), P1)
                        AddArcBP(BSideWaist, P1, P0)
                        dpP0.X = -(gdBodyWidth - BInseam)
                        dpP0.Y = -Crotch
                        ' P1 is replaced by the midpoint between the inseam corner and P0. Two
                        ' arcs run from it, one up to P0 and one down to the inseam corner, and
                        ' their lengths are summed.
                        LocateMid(dpP0, P0, P1)
                        dpP1.X = P0.X - 0.25
                        dpP1.Y = P0.Y - 0.25
                        AddArcBP(P1, dpP1, P0)
                        TempLegLength = LENGTHOFARC(P1, dpP1, P0)
                        dpP1.X = -(gdBodyWidth - (BInseam + 0.25))
                        dpP1.Y = -(Crotch - 0.25)
                        dpP2.X = -(gdBodyWidth - BInseam)
                        dpP2.Y = -Crotch
                        AddArcBP(P1, dpP1, dpP2)
                        LegLength = LENGTHOFARC(P1, dpP1, dpP2)
                        gdBLegLength = LegLength + TempLegLength

                    Case eSide.Back
                        'Not used

                End Select

        End Select

        '** Draw Back Crotch **
        If gdCbIndent > 0 Then
            AddLineBP(CbWaistPt, BCrotchPt)
        Else
            Select Case udtGlobal.BodyType
                Case eBodyType.Regular, eBodyType.Bust20to22
                    'Use Seam all variable
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll
                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)

                Case Else

                    'Use Seam all variable
                    dpP0.X = CbWaistPt.X
                    dpP0.Y = CbWaistPt.Y + udtSetting.SeamAll

                    dpP1.X = BCrotchPt.X
                    dpP1.Y = BCrotchPt.Y - udtSetting.SeamAll

                    AddLineBP(CbWaistPt, BCrotchPt)

            End Select

        End If

        ' Straight back crotch edge from centre back to the inseam corner, both at crotch depth.
        AddLineBP(BCrotchPt, BInseamPt)

    End Sub

#End Region

End Module
