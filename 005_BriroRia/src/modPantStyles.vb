' Drafts a front and a back pants pattern piece onto CAD layers 108 and 112. It works from the
' eased hip girth, hip depth and crotch depth, and stores the waist and crotch seam lengths in
' globals. Both subs build their points in the module-level Point2d and Double fields, which they
' use as shared scratch and overwrite on each call. The front is laid out with centre front on X =
' 0. The back is mirrored and shifted left by gdBodyWidth. Each piece gets a waist or casing, a
' centre line, a curved crotch, a leg curve, a grainline, a label and an optional seam allowance.
' After the back, SeparatePieces runs on layer 112 and the waist height is kept in
' gdSloperYOffset.
Imports System.Reflection

Module modPantStyles

    ''' <summary>
    ''' Module-level scratch for the drawing subs: TapPantsFront and TapPantsBack both reassign
    ''' dpP0, dpP1, P0 and LegLength, so no field here should be assumed to hold a value from an
    ''' earlier call.
    ''' </summary>
    Private bReturnVal As Boolean
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d

    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private CfWaistPt As Point2d
    Private BSideWaist As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private BCrotchPt As Point2d
    Private dBPlacketWidth, dFPlacketWidth As Double
    Private InseamAtKnee As Point2d
    Private SsAtKnee As Point2d
    Private ShortsHem As Point2d
    Private FHip, BHip, FWaist, BWaist, SDart, Sideseam, CFront, CBack, Crotch As Double
    Private FGrain, BGrain, FHem, BHem, FDart, BDart, FCrotchExt, BCrotchExt As Double
    Private CbWaistPt, FSideWaist As Point2d
    Private DartPt3, LDart1, DartPt1, RDart1, RDart2, LDart2, DartPt2 As Point2d
    Private LDart3, RDart3, dpP0, dpP1, dpP2 As Point2d
    Private SideLength As Double
    Private Ss, Inseam As Point2d
    Private LegLength As Double
    Private FCrotchPt As Point2d
    Private P0, P1, P2 As Point2d
    Private FMidSideHip, BMidSideHip As Point2d
    Private ShortsSS, ShortsInseam As Point2d

    '****************************************************************************************************
    '*   Draw Dojo Pants Casing                                                                         *
    '****************************************************************************************************

    '****************************************************************************************************
    '*   Draw Work Pants Casing                                                                         *
    '****************************************************************************************************

    '****************************************************************************************************
    '*   Draw Sweat Pants Casing                                                                        *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Slack's Split Leg Pants Casing - Front
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Slack's Split Leg Pants Casing - Back
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Brief's Front Casings                                                                      *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Brief's Back Casings                                                                      *
    '****************************************************************************************************

    '****************************************************************************************************
    '*   Draw Boxer Shorts Pants Casing                                                                         *
    '****************************************************************************************************

    '****************************************************************************************************
    '*   Draw Panel Pants Casing                                                                         *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Running Casings                                                                      *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Back Running Casings                                                                      *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Wrap Shorts Casings                                                                      *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Back Wrap Shorts Casings                                                                      *
    '****************************************************************************************************

    '****************************************************************************************************
    '   Draw Tap Pants Casings                                                                      *
    '****************************************************************************************************

    Friend Sub TapPantsFront()

        Try

            CfWaistPt.X = 0.0 : CfWaistPt.Y = udtSetting.HipDepth
            ' A quarter of the eased hip girth is the width of one piece: HipCir 38 and HipEase 2
            ' give 40 / 4 = 10, so the side seam sits at X = -10.
            Dim HalfHip As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4.0
            FCrotchExt = 3.5
            FSideWaist.X = -HalfHip : FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X : FSideHip.Y = 0.0

            '   Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Waist styles 3 and 10 get a casing drawn by DrawPantsFrontCasing from the waist and
            ' side hip points; every other style gets a plain waist line, whose length goes into
            ' gdFWaistLength.
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select
            dpP0.X = 0.0 : dpP0.Y = 0.5
            ' Centre front runs from 0.5 above the hip line up to the waist; LegLength holds its
            ' length here only so it can be added to the crotch arc below.
            AddLineBP(dpP0, CfWaistPt)
            LegLength = LINELENGTH(dpP0, CfWaistPt)
            dpP1.X = -HalfHip : dpP1.Y = 0.0
            AddLineBP(FSideWaist, dpP1)

            '   Draw Crotch Seam
            dpP0.X = 0.0 : dpP0.Y = 0.0
            ' Crotch point: 3.5 past centre front and 0.75 below the crotch depth measured down
            ' from the waist, e.g. HipDepth 9 and gdCrotchDepth 10 give Y = 9 - 10.75 = -1.75.
            dpP1.X = FCrotchExt : dpP1.Y = CfWaistPt.Y - (gdCrotchDepth + 0.75)
            ' P2 is taken 0.25 from the crotch point toward the origin and then lowered 0.15, so
            ' the three-point arc bows instead of lying flat along the chord.
            Call Locate(dpP1, dpP0, 0.25, P2)   'Get Normal Point
            P2.Y = P2.Y - 0.15
            dpP0.X = 0.0 : dpP0.Y = 0.5
            AddArcBP(dpP0, P2, dpP1)
            ' The front crotch seam length is the arc plus the straight centre front length held
            ' in LegLength.
            gdFCrotchLength = LENGTHOFARC(dpP0, P2, dpP1) + LegLength
            ' The pivot starts 1.5 from the crotch point toward the origin, then LinePt replaces
            ' it with a point 1.5 off that line at gdRAngle; the crotch point is set again before
            ' the line is drawn to the pivot.
            Call Locate(dpP1, dpP0, 1.5, P0)    'Get Crotch Pivot Point
            Call LinePt(dpP1, P0, 1.5, gdRAngle, P0)
            dpP1.X = FCrotchExt : dpP1.Y = CfWaistPt.Y - (gdCrotchDepth + 0.75)
            AddLineBP(dpP1, P0)
            dpP0.X = -HalfHip : dpP0.Y = 0.0
            ' LegLength is reused for the side-hip-to-pivot distance; the arc's middle point is
            ' the halfway point raised 0.25, which curves the leg opening.
            LegLength = LINELENGTH(dpP0, P0)
            Call Locate(dpP0, P0, LegLength / 2.0, dpP1)
            dpP1.Y = dpP1.Y + 0.25
            AddArcBP(dpP0, dpP1, P0)

            ' Grainline parallel to centre front and offset 1 from it, running from the hip line
            ' to 2 below the waist.
            dpP0.X = -1.0 : dpP0.Y = 0.0
            dpP1.X = -1.0 : dpP1.Y = CfWaistPt.Y - 2.0
            DrawGrainline(dpP0, dpP1)

            '   Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
            ' Seam allowance is added on layer 108 only when SeamAll is positive; zero or a
            ' negative value leaves the net outline.
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

        Catch ex As Exception
            ' Any exception in the front is reported through GeneralError under this sub's name
            ' and is not passed to the caller.
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    '****************************************************************************************************
    '   Draw Tap Pants Back Casing                                                                      *
    '****************************************************************************************************

    Friend Sub TapPantsBack()

        '   Draw Back Casing
        gActiveCAD.SetLayer(-1, 112)
        ' This sub has no Try block, so a failure in any drawing call here reaches the caller.
        gActiveCAD.SetColor(-1, colLBack)
        ' The back mirrors the front, shifted left by gdBodyWidth. Centre back sits at X =
        ' -gdBodyWidth and the side seam HalfHip to its right: gdBodyWidth 24 and HalfHip 10 put
        ' them at -24 and -14.
        CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = udtSetting.HipDepth
        Dim HalfHip As Double = (udtMeas.HipCir + udtSetting.HipEase) / 4.0
        BCrotchExt = 3.5
        BSideWaist.X = -(gdBodyWidth - HalfHip) : BSideWaist.Y = udtSetting.HipDepth
        BSideHip.X = BSideWaist.X : BSideHip.Y = 0.0

        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        ' Centre back slants 0.5 outward at its lower end; its length is kept in LegLength for the
        ' crotch total.
        dpP0.X = -(gdBodyWidth + 0.5) : dpP0.Y = 0.5
        AddLineBP(dpP0, CbWaistPt)
        LegLength = LINELENGTH(dpP0, CbWaistPt)
        dpP1.X = -(gdBodyWidth - HalfHip) : dpP1.Y = 0.0
        AddLineBP(BSideWaist, dpP1)

        '   Draw Crotch Seam
        dpP0.X = -(gdBodyWidth + 0.5) : dpP0.Y = 0.0
        ' The back crotch point lies 3.5 beyond centre back and 2.0 below the crotch depth, deeper
        ' than the front's 0.75; HipDepth 9 and gdCrotchDepth 10 give Y = -3.
        dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = CbWaistPt.Y - (gdCrotchDepth + 2.0)
        ' P0 and P1 lie 0.25 and 0.5 along the line from the centre back foot toward the crotch
        ' point. The arc runs through P0 to P1, and a straight line from P1 finishes the curve to
        ' the crotch point.
        Call Locate(dpP0, dpP1, 0.25, P0)     'Get Normal Point
        Call Locate(dpP0, dpP1, 0.5, P1)     'Get Normal Point
        dpP0.X = -(gdBodyWidth + 0.5) : dpP0.Y = 0.5
        AddArcBP(dpP0, P0, P1)
        ' gdBCrotchLength sums the arc and the centre back length; the straight piece from P1 to
        ' the crotch point is not part of it.
        gdBCrotchLength = LENGTHOFARC(dpP0, P0, P1) + LegLength
        dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = CbWaistPt.Y - (gdCrotchDepth + 2.0)
        AddLineBP(P1, dpP1)
        dpP0.X = -(gdBodyWidth + 0.5) : dpP0.Y = 0.0
        dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = CbWaistPt.Y - (gdCrotchDepth + 2.0)
        ' The pivot uses the same construction as the front, but with -gdRAngle, so the offset
        ' turns the opposite way on the mirrored piece.
        Call Locate(dpP1, dpP0, 1.5, P0)     'Get Crotch Pivot Point
        Call LinePt(dpP1, P0, 1.5, -gdRAngle, P0)
        AddLineBP(dpP1, P0)
        dpP0.X = -(gdBodyWidth - HalfHip) : dpP0.Y = 0.0
        LegLength = LINELENGTH(dpP0, P0)
        Call Locate(dpP0, P0, LegLength / 2.0, dpP1)
        dpP1.Y = dpP1.Y + 0.25
        AddArcBP(dpP0, dpP1, P0)

        ' Grainline offset 1 inside centre back, running from 2 below the waist down to the hip
        ' line, the reverse direction of the front's.
        dpP0.X = -(gdBodyWidth - 1.0) : dpP0.Y = CbWaistPt.Y - 2.0
        dpP1.X = -(gdBodyWidth - 1.0) : dpP1.Y = 0.0
        DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        ' The back label is placed with DrawText, where the front uses DrawStyleText.
        Call DrawText(dpP0, 112)
        If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)
        ' SeparatePieces is called with layer 112 and the point (-3, 0) only once the back outline
        ' and its seams are complete.
        dpP0.X = -3.0 : dpP0.Y = 0.0
        Call SeparatePieces(112, dpP0)

        ' The waist height, which equals HipDepth, is kept in the global gdSloperYOffset.
        gdSloperYOffset = CbWaistPt.Y

    End Sub

End Module
