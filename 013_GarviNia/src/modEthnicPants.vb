''' <summary>
''' Draws flat pattern pieces for a range of loose and fitted trouser styles, one Friend routine per
''' style. Each routine works out points from the body measurements in udtMeas, the settings in
''' udtSetting and globals such as gdCrotchDepth and gdBodyWidth. It then selects a layer and colour
''' and emits straight lines and three-point arcs through AddLineBP and AddArcBP. The points live in
''' module-level fields that every routine reuses, so each routine assigns the members it needs
''' before drawing with them. Within a routine the order is fixed: compute points, draw the outline,
''' run AddSeams on the finished layer, then call SeparatePieces where a layer has to be offset.
''' </summary>
Module modEthnicPants
    ''' <summary>
    ''' Point and length fields shared by all routines in this module, so any routine overwrites the
    ''' values another left behind. Routines such as AfghanPants, DhotiPants and HakeemPants declare
    ''' locals with the same names, which keeps the field values untouched while they run.
    ''' </summary>
    Dim FMidCrotch, BMidCrotch, CfWaistPt, BSideWaist As Point2d
    Dim BCrotchPt, FSideHem As Point2d
    ''' <summary>
    ''' Front and back waist, grain, hem and crotch-extension values are filled by
    ''' GetKnitPantDimensions for the Churidaar pieces. The other routines assign FCrotchExt and
    ''' BCrotchExt directly from the hip measurement.
    ''' </summary>
    Dim FWaist, BWaist As Double
    Dim FGrain, BGrain As Double
    Dim FHem, BHem As Double
    Dim FCrotchExt, BCrotchExt As Double
    Dim CbWaistPt, FSideWaist As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points that get reassigned many times within one routine, as
    ''' arc middles, grainline ends and text anchors. Ss and Inseam are set by the Boyfriend length
    ''' helpers and read by the Boyfriend seam drawing and the closing line after it.
    ''' </summary>
    Dim dpP0, dpP1, dpP2, Ss, Inseam As Point2d
    ''' <summary>
    ''' Holds the arc part of a crotch curve, which is then added to a straight segment to give the
    ''' published crotch length. SlimHaremPants first puts the hem span here and then overwrites it
    ''' with the arc length.
    ''' </summary>
    Dim LegLength As Double
    Dim FMidHip, BMidHip As Point2d
    Dim FCrotchPt, P0 As Point2d
    Dim FSideHip, BSideHip As Point2d

    ''' <summary>
    ''' Draws one combined Front/Back piece on layer 108. The side is at x = 0, the hem at y = 0,
    ''' and the crotch point three quarter-hips to the right. Example: HipCir 36 and HipEase 4 give
    ''' dpWaistLength 10, so CfWaistPt.X = 20 and FCrotchPt.X = 30.
    ''' </summary>
    Friend Sub AfghanPants()
        Try
            ' These locals shadow the module field BCrotchPt, so the shared BCrotchPt is not
            ' changed by this routine.
            Dim BSideHem As Point2d, BCrotchPt As Point2d
            Dim dpWaistLength As Double, dpWaistYLength As Double

            ' A quarter of the eased hip is the width unit for every horizontal offset below.
            dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            ' Waist height above the hem: finished length, plus crotch depth and ease, plus two
            ' waistband widths, minus SsDrop. Example: 40 + 11 + 1 + 2×1.5 − 0.5 = 54.5.
            dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2 - udtSetting.SsDrop

            ' Front and back get the same quarter-hip because a single piece serves as both.
            gdFWaistLength = dpWaistLength
            gdBWaistLength = gdFWaistLength

            CfWaistPt.X = dpWaistLength * 2
            CfWaistPt.Y = dpWaistYLength
            FSideWaist.X = 0
            FSideWaist.Y = CfWaistPt.Y
            BSideHem.X = FSideWaist.X
            BSideHem.Y = 0
            FCrotchPt.X = CfWaistPt.X + dpWaistLength
            ' The crotch point sits KneeDepth below the waist, not a crotch depth below it.
            FCrotchPt.Y = CfWaistPt.Y - udtSetting.KneeDepth
            FMidCrotch.X = BSideHem.X + udtSetting.PantHemCir / 2
            FMidCrotch.Y = udtSetting.FrontHemDepth
            BCrotchPt.X = BSideHem.X + udtSetting.PantHemCir / 2
            BCrotchPt.Y = 0
            ' BSideWaist lies a further quarter-hip left of the side and half a hip depth lower.
            ' The waist end therefore slopes down to the left before the edge drops to the hem at
            ' BSideHem.
            BSideWaist.X = FSideWaist.X - dpWaistLength
            BSideWaist.Y = FSideWaist.Y - udtSetting.HipDepth / 2

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' When LWaist is 3 or 12 the casing routine draws the waist edge; for any other value
            ' a plain line is drawn. FSideWaist is passed twice because this piece has no separate
            ' hip point.
            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideWaist)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select

            AddLineBP(FSideWaist, BSideWaist)
            AddLineBP(BSideWaist, BSideHem)
            AddLineBP(CfWaistPt, FCrotchPt)
            ' Builds the middle point of the curve from the crotch point to the hem. P0 is first
            ' placed 0.25 along FCrotchPt toward CfWaistPt, then reassigned by LinePt using
            ' gdRAngle.
            Locate(FCrotchPt, CfWaistPt, 0.25, P0)
            LinePt(FCrotchPt, P0, 0.25, gdRAngle, P0)
            AddArcBP(FCrotchPt, P0, BCrotchPt)
            AddLineBP(BSideHem, BCrotchPt)

            ' The label is anchored 4 left of and 2 below the centre-front waist.
            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)

            ' Seams are added only when SeamAll is positive, after the whole outline on layer 108
            ' has been drawn.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Front piece built from shared helpers. GetKnitPantDimensions fills the shared points and
    ''' lengths. BoyfriendFrontPantLength sets Ss and Inseam. DrawBoyfriendPantsFrontSSInseam draws
    ''' the leg seams that the final Ss–Inseam line closes.
    ''' </summary>
    Friend Sub ChuridaarPantFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' ChuridaarPantBack makes the same call with the same argument order, so the two
            ' pieces start from the same set of points.
            GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
            BoyfriendFrontPantLength(Ss, Inseam, FSideHip, FHem, FCrotchExt, FCrotchPt)
            ' The side waist is moved straight above the side hip, so the segment from waist to
            ' hip is vertical.
            FSideWaist.X = FSideHip.X
            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            AddLineBP(FSideWaist, FSideHip)
            FilledRectangleMarking(FSideHip)
            ' The grainline is FHem − 2 right of the side hip and runs from waist level to 2 below
            ' the hip. It is drawn at −45; the back piece uses +45.
            dpP0.X = FSideHip.X + (FHem - 2)
            dpP0.Y = CfWaistPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FSideHip.Y - 2
            DrawBiasGrainline(dpP0, dpP1, -45)

            ' FMidCrotch is reset to 0.25 directly below the centre-front waist. This makes the
            ' front crotch one arc, CfWaistPt → FMidCrotch → FCrotchPt, whose length alone becomes
            ' gdFCrotchLength.
            FMidCrotch.X = CfWaistPt.X
            FMidCrotch.Y = CfWaistPt.Y - 0.25
            AddArcBP(CfWaistPt, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(CfWaistPt, FMidCrotch, FCrotchPt)

            ' Must follow BoyfriendFrontPantLength, which supplies the Ss and Inseam points that
            ' this call and the next line use.
            DrawBoyfriendPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FHem, Ss, Inseam)
            AddLineBP(Ss, Inseam)

            ' Here seams come before the label, and the label is centred at half of FSideHip.X, 6
            ' below the waist.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 6
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of ChuridaarPantFront, drawn on layer 112 with the back helpers. It has no
    ''' Try block, so an exception here reaches the caller instead of GeneralError.
    ''' </summary>
    Friend Sub ChuridaarPantBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetKnitPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt)
        BoyfriendBackPantLength(Ss, Inseam, BSideHip, BHem, BSideWaist)
        ' The back side waist is aligned above the back side hip, mirroring the front.
        BSideWaist.X = BSideHip.X
        Select Case udtStyle.LWaist
            Case 3, 12
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
        End Select
        AddLineBP(BSideWaist, BSideHip)
        FilledRectangleMarking(BSideHip)

        ' The back grainline sits BHem − 2 left of the side hip and is drawn at +45, the opposite
        ' sign to the front.
        dpP0.X = BSideHip.X - (BHem - 2)
        dpP0.Y = CbWaistPt.Y
        dpP1.X = dpP0.X
        dpP1.Y = BSideHip.Y - 2
        DrawBiasGrainline(dpP0, dpP1, 45)

        ' The back crotch arc is shaped like the front one: its middle is 0.25 below the
        ' centre-back waist.
        BMidCrotch.X = CbWaistPt.X
        BMidCrotch.Y = CbWaistPt.Y - 0.25
        AddArcBP(CbWaistPt, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(CbWaistPt, BMidCrotch, BCrotchPt)

        DrawBoyfriendPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BHem, Ss, Inseam)
        AddLineBP(Ss, Inseam)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 6
        gsPieceName = "Back"
        ' The back label uses DrawText where the front uses DrawStyleText.
        DrawText(dpP0, 112)
        ' The offset handed to SeparatePieces is the side-hip X from this routine's
        ' GetKnitPantDimensions call, with zero vertical shift.
        dpP0.X = FSideHip.X
        dpP0.Y = 0
        SeparatePieces(112, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a low-waisted front on layer 108. The waist line sits HipDepth below gdSideseam, and
    ''' the side is pulled in by the LowWaist setting.
    ''' </summary>
    Friend Sub DhotiPants()
        Try
            'Draw waist and hip lines
            CfWaistPt.X = 0
            ' Example: gdSideseam 42 and HipDepth 8 put the waist line at y = 34.
            CfWaistPt.Y = gdSideseam - udtSetting.HipDepth
            ' The side waist is 3 less than LowWaist from centre front. FSideHip is the full
            ' LowWaist out and 3 lower.
            FSideWaist.X = -(udtSetting.LowWaist - 3)
            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = -udtSetting.LowWaist
            FSideHip.Y = CfWaistPt.Y - 3
            ' The crotch extension is (quarter-hip + 0.25) / 4 plus the FCrotchExt setting.
            ' Example: quarter-hip 10 and setting 1 give 10.25 / 4 + 1 = 3.5625.
            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4 + 0.25) / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = FCrotchExt
            ' The crotch point is crotch depth plus ease below the waist and one extension right
            ' of centre front.
            FCrotchPt.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            FMidCrotch.X = CfWaistPt.X
            ' FMidCrotch is on the centre-front line, one extension above crotch level, so the
            ' crotch curve turns through a square corner.
            FMidCrotch.Y = FCrotchPt.Y + FCrotchExt
            FSideHem.X = FSideWaist.X
            FSideHem.Y = 0
            ' This local shadows the module BCrotchPt and marks the hem point directly below the
            ' crotch point.
            Dim BCrotchPt As Point2d
            BCrotchPt.X = FCrotchExt
            BCrotchPt.Y = 0

            gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            gdBWaistLength = gdFWaistLength

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(CfWaistPt, FSideWaist)
            FilledCircleMarking(CfWaistPt)
            ' The side edge runs diagonally from the side waist straight to the hem point under
            ' the crotch.
            AddLineBP(FSideWaist, BCrotchPt)
            AddLineBP(FCrotchPt, BCrotchPt)
            ' The arc's middle point is a quarter extension right of centre front and a quarter
            ' extension above crotch level.
            dpP1.X = FCrotchExt / 4
            dpP1.Y = FCrotchPt.Y + FCrotchExt / 4
            AddArcBP(FMidCrotch, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidCrotch, dpP1, FCrotchPt)
            AddLineBP(CfWaistPt, FMidCrotch)
            ' Front crotch length is the straight centre-front drop plus the curved part.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidCrotch) + LegLength

            ' Each grainline end starts 2 in from an end of the side edge and is offset sideways.
            ' The second offset uses −gdRAngle because it is measured along the reversed
            ' direction.
            Locate(FSideWaist, BCrotchPt, 2, dpP0)
            Locate(BCrotchPt, FSideWaist, 2, dpP1)
            LinePt(FSideWaist, dpP0, 2, gdRAngle, dpP0)
            LinePt(BCrotchPt, dpP1, 2, -gdRAngle, dpP1)
            ' The ends are pulled 3 toward each other. The second Locate uses the already moved
            ' dpP0, so each end ends up 3 shorter.
            Locate(dpP0, dpP1, 3, dpP0)
            Locate(dpP1, dpP0, 3, dpP1)
            DrawGrainline(dpP0, dpP1)
            ' A circle mark is placed half the hem circumference from the hem corner along the hem
            ' toward the crotch point.
            Locate(BCrotchPt, FCrotchPt, udtSetting.PantHemCir / 2, dpP0)
            CircleMarking(dpP0)

            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws separate front (layer 108) and back (layer 112) pieces. The waist casing is drawn
    ''' regardless of LWaist, and the back piece is laid out to the left around centre back at
    ''' −gdBodyWidth.
    ''' </summary>
    Friend Sub HakeemPants()
        Try
            'Calculate
            Dim FSideHem As Point2d, BSideHem As Point2d
            Dim FInseamHem As Point2d, BInseamHem As Point2d
            ' Quarter of the eased hip; both waist globals take this value.
            Dim dpWaistLength As Double : dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength

            'Draw waist and hip lines
            CfWaistPt.X = 0 : CfWaistPt.Y = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2
            FSideWaist.X = -dpWaistLength : FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            FCrotchExt = dpWaistLength / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = FCrotchExt : FCrotchPt.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            FMidCrotch.X = CfWaistPt.X : FMidCrotch.Y = FCrotchPt.Y + FCrotchExt
            ' Side and inseam both drop vertically to y = 0. The front inseam hem lies directly
            ' below the crotch point, so the leg is as wide as the hip plus the extension.
            FSideHem.X = FSideWaist.X : FSideHem.Y = 0
            FInseamHem.X = FCrotchExt : FInseamHem.Y = 0

            'Draw waist and hip lines - Back
            CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = CfWaistPt.Y
            BSideWaist.X = CbWaistPt.X + dpWaistLength
            BSideWaist.Y = CbWaistPt.Y
            BSideHip.X = BSideWaist.X : BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
            BCrotchExt = dpWaistLength / 2 + udtSetting.BCrotchExt

            'Draws leg line and marking - Back
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt) : BCrotchPt.Y = CbWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            BMidCrotch.X = CbWaistPt.X : BMidCrotch.Y = BCrotchPt.Y + BCrotchExt
            BSideHem.X = BSideWaist.X : BSideHem.Y = 0
            BInseamHem.X = CbWaistPt.X - BCrotchExt : BInseamHem.Y = 0

            'Draw Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)

            AddLineBP(FSideWaist, FSideHem)
            AddLineBP(FInseamHem, FSideHem)
            AddLineBP(FCrotchPt, FInseamHem)
            ' The crotch arc's middle point is a quarter extension right of centre front and a
            ' quarter extension above crotch level.
            dpP1.X = FCrotchExt / 4
            dpP1.Y = FCrotchPt.Y + FCrotchExt / 4
            AddArcBP(FMidCrotch, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidCrotch, dpP1, FCrotchPt)
            AddLineBP(CfWaistPt, FMidCrotch)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidCrotch) + LegLength

            'Draws the grainline and print name
            dpP0.X = FSideWaist.X + 3
            dpP0.Y = FSideWaist.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            'Draw Back
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)

            AddLineBP(BSideWaist, BSideHem)
            AddLineBP(BInseamHem, BSideHem)
            AddLineBP(BCrotchPt, BInseamHem)
            ' Mirror of the front arc's middle point: the quarter-extension offset is subtracted
            ' from centre back.
            dpP1.X = CbWaistPt.X - BCrotchExt / 4
            dpP1.Y = BCrotchPt.Y + BCrotchExt / 4
            AddArcBP(BMidCrotch, dpP1, BCrotchPt)
            LegLength = LENGTHOFARC(BMidCrotch, dpP1, BCrotchPt)
            AddLineBP(CbWaistPt, BMidCrotch)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidCrotch) + LegLength

            'Draws the grainline and print name - Back
            dpP0.X = BSideWaist.X - 3
            dpP0.Y = BSideWaist.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = BInseamHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Seams for both layers are added only after both outlines are complete.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Back"
            DrawText(dpP0, 112)
            ' The back layer is offset by −8 horizontally.
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(112, dpP0)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a single Front/Back piece on layer 108. The side is at x = 0, and a straight
    ''' centre-front line drops to a crotch point three quarter-hips out, which curves down to a leg
    ''' hem at half the hem circumference. Example: quarter-hip 10 and PantHemCir 16 put the crotch
    ''' point at x = 30 and the leg hem at x = 8.
    ''' </summary>
    Friend Sub HaremPants()
        Try
            'Calculate
            'Draw waist and hip lines
            Dim dpWaistLength As Double : dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            ' Same waist height as AfghanPants: finished length, crotch depth and ease, and two
            ' waistband widths, less SsDrop.
            Dim dpWaistYLength As Double : dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2 - udtSetting.SsDrop
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength
            CfWaistPt.X = dpWaistLength * 2 : CfWaistPt.Y = dpWaistYLength
            FSideWaist.X = 0 : FSideWaist.Y = CfWaistPt.Y
            Dim dpSideHem As Point2d
            dpSideHem.X = FSideWaist.X : dpSideHem.Y = 0

            'Draws leg line and marking
            FCrotchPt.X = CfWaistPt.X + dpWaistLength
            ' The crotch point is KneeDepth below the waist.
            FCrotchPt.Y = CfWaistPt.Y - udtSetting.KneeDepth
            FMidCrotch.X = dpSideHem.X + udtSetting.PantHemCir / 2
            FMidCrotch.Y = udtSetting.FrontHemDepth
            Dim dpLegHem As Point2d
            dpLegHem.X = dpSideHem.X + udtSetting.PantHemCir / 2
            dpLegHem.Y = 0

            'Draw Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideWaist)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            AddLineBP(FSideWaist, dpSideHem)
            AddLineBP(CfWaistPt, FCrotchPt)

            'Add pressed front crease (.25) to center front
            Locate(FCrotchPt, CfWaistPt, 0.25, P0) : LinePt(FCrotchPt, P0, 0.25, gdRAngle, P0)
            AddArcBP(FCrotchPt, P0, dpLegHem)
            AddLineBP(dpSideHem, dpLegHem)

            'Draws the grainline and print name
            dpP0.X = CfWaistPt.X - 4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws front and back pieces whose outer leg bows out past the side through a knee point. Two
    ''' arcs join the side waist to the outer knee and the outer knee to the inner knee, and the hem
    ''' width is measured from the crotch point.
    ''' </summary>
    Friend Sub PatialaPants()
        Try
            Dim FSideHem As Point2d
            Dim BSideHem As Point2d
            Dim FInseamHem As Point2d
            Dim BInseamHem As Point2d
            Dim dpWaistLength As Double

            dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength

            'Draw waist and hip lines - Front
            CfWaistPt.X = 0 : CfWaistPt.Y = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2
            FSideWaist.X = -dpWaistLength : FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            FCrotchExt = dpWaistLength / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = FCrotchExt : FCrotchPt.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            FMidCrotch.X = CfWaistPt.X : FMidCrotch.Y = FCrotchPt.Y + FCrotchExt
            ' The hem runs from the crotch point back by half the hem circumference. Example:
            ' extension 3.5 and PantHemCir 16 give FSideHem.X = −4.5.
            FSideHem.X = FCrotchPt.X - udtSetting.PantHemCir / 2 : FSideHem.Y = 0
            FInseamHem.X = FCrotchExt : FInseamHem.Y = 0

            ' The inner knee is above the side hem at a third of KneeDepth. BKneeInside is
            ' declared here but filled only after BSideHem is known.
            Dim FKneeInside, FKneeOutside, BKneeInside As Point2d : FKneeInside.x = FSideHem.x : FKneeInside.y = udtSetting.KneeDepth / 3
            ' The outer knee is a full dpWaistLength further out than the side waist and a third
            ' of dpWaistLength below the waist. Example: 10 gives (−20, waist − 3.33).
            FKneeOutside.X = FSideWaist.X - dpWaistLength : FKneeOutside.Y = FSideWaist.Y - dpWaistLength / 3

            'Draw waist and hip lines - Back
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = CfWaistPt.Y
            BSideWaist.X = CbWaistPt.X + dpWaistLength
            BSideWaist.Y = CbWaistPt.Y
            BSideHip.X = BSideWaist.X : BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
            BCrotchExt = dpWaistLength / 2 + udtSetting.BCrotchExt

            'Draws leg line and marking
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
            BCrotchPt.Y = CbWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            BMidCrotch.X = CbWaistPt.X : BMidCrotch.Y = BCrotchPt.Y + BCrotchExt
            ' The back hem is measured to the right of the back crotch point, mirroring the front.
            BSideHem.X = BCrotchPt.X + udtSetting.PantHemCir / 2 : BSideHem.Y = 0
            BInseamHem.X = CbWaistPt.X - BCrotchExt : BInseamHem.Y = 0

            BKneeInside.x = BSideHem.x : BKneeInside.y = udtSetting.KneeDepth / 3
            ' The back outer knee is dpWaistLength right of the back side waist.
            Dim BKneeOutside As Point2d : BKneeOutside.x = BSideWaist.x + dpWaistLength : BKneeOutside.Y = BSideWaist.Y - dpWaistLength / 3

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            ' Each arc's middle is 0.25 off the outer knee: right of it for the upper arc, below
            ' it for the lower one.
            dpP0.X = FKneeOutside.X + 0.25
            dpP0.Y = FKneeOutside.Y
            AddArcBP(FSideWaist, dpP0, FKneeOutside)
            dpP0.X = FKneeOutside.X
            dpP0.Y = FKneeOutside.Y - 0.25
            AddArcBP(FKneeOutside, dpP0, FKneeInside)
            AddLineBP(FKneeInside, FSideHem)
            AddLineBP(FInseamHem, FSideHem)
            AddLineBP(FCrotchPt, FInseamHem)
            dpP1.X = FCrotchExt / 4
            dpP1.Y = FCrotchPt.Y + FCrotchExt / 4
            AddArcBP(FMidCrotch, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidCrotch, dpP1, FCrotchPt)
            AddLineBP(CfWaistPt, FMidCrotch)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidCrotch) + LegLength

            'Draws the grainline and print name
            dpP0.X = FCrotchPt.X - 2
            dpP0.Y = FCrotchPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
                Case Else
                    AddLineBP(CbWaistPt, BSideWaist)
            End Select
            ' The back arc middles use −0.25 in X, mirroring the front.
            dpP0.X = BKneeOutside.X - 0.25
            dpP0.Y = BKneeOutside.Y
            AddArcBP(BSideWaist, dpP0, BKneeOutside)
            dpP0.X = BKneeOutside.X
            dpP0.Y = BKneeOutside.Y - 0.25
            AddArcBP(BKneeOutside, dpP0, BKneeInside)
            AddLineBP(BKneeInside, BSideHem)
            AddLineBP(BInseamHem, BSideHem)

            AddLineBP(BCrotchPt, BInseamHem)
            dpP1.X = CbWaistPt.X - BCrotchExt / 4
            dpP1.Y = BCrotchPt.Y + BCrotchExt / 4
            AddArcBP(BMidCrotch, dpP1, BCrotchPt)
            LegLength = LENGTHOFARC(BMidCrotch, dpP1, BCrotchPt)
            AddLineBP(CbWaistPt, BMidCrotch)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidCrotch) + LegLength

            'Draws the grainline and print name - Back
            dpP0.X = BCrotchPt.X + 2
            dpP0.Y = BCrotchPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = BInseamHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Back"
            DrawText(dpP0, 112)
            ' The back offset scales with the hip: three quarter-hips to the left, for example −30
            ' for a quarter-hip of 10.
            dpP0.X = -(dpWaistLength * 3)
            dpP0.Y = 0
            SeparatePieces(112, dpP0)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one Front/Back piece on layer 108 whose top edge is at hip level. It has no waistband
    ''' allowance: the top is HipDepth below finished length plus crotch depth and ease.
    ''' </summary>
    Friend Sub PatiyalaSalwaarPants()
        Try
            'Calculate
            Dim dpWaistLength As Double : dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Dim dpWaistYLength As Double : dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength

            'Draws waist and hip lines for Left half (Front)
            CfWaistPt.X = 0 : CfWaistPt.Y = dpWaistYLength - udtSetting.HipDepth
            ' The side hip is two quarter-hips left of centre front. Example: quarter-hip 10 gives
            ' −20.
            FSideHip.X = CfWaistPt.X - (dpWaistLength * 2) : FSideHip.Y = CfWaistPt.Y
            FCrotchExt = dpWaistLength / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = CfWaistPt.X : FCrotchPt.Y = FSideHip.Y - gdCrotchDepth
            ' The crotch point drops straight below centre front by crotch depth without ease.
            ' FMidCrotch is dpWaistLength / 1.5 further down and to the left; for example 10 gives
            ' 6.67 in each direction.
            FMidCrotch.X = FCrotchPt.X - (dpWaistLength / 1.5) : FMidCrotch.Y = FCrotchPt.Y - (dpWaistLength / 1.5)
            FSideHem.X = FSideHip.X : FSideHem.Y = 0
            ' This local shadows the module BCrotchPt and marks the hem point at half the hem
            ' circumference right of the side.
            Dim BCrotchPt As Point2d
            BCrotchPt.X = FSideHip.X + udtSetting.PantHemCir / 2 : BCrotchPt.Y = 0

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(CfWaistPt, FCrotchPt)
            AddLineBP(FSideHip, CfWaistPt)
            FilledCircleMarking(CfWaistPt)
            FilledRectangleMarking(FSideHip)

            AddLineBP(FSideHip, FSideHem)
            dpP0.X = FSideHip.X + 3
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            ' The arc's middle point comes from Locate with a distance of −0.25 along the line
            ' FMidCrotch–BCrotchPt.
            Locate(FMidCrotch, BCrotchPt, -0.25, dpP0)
            AddArcBP(FMidCrotch, dpP0, FCrotchPt)
            ' Here the front crotch length is the arc alone, with no straight segment added.
            gdFCrotchLength = LENGTHOFARC(FMidCrotch, dpP0, FCrotchPt)
            AddLineBP(FMidCrotch, BCrotchPt)
            AddLineBP(FSideHem, BCrotchPt)
            ' End of left half drawing.

            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            ' Each AddSeams call depends only on SeamAll being positive.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

            ' The label call passes layer 108, placing it on the front layer after the other layer
            ' selections.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 6
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)
        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one Front/Back piece on layer 108. A straight centre front runs from the waist down to
    ''' FrontHemDepth, and the leg corner at FMidCrotch is rounded by a short arc.
    ''' </summary>
    Friend Sub PeggedHaremPants()
        Try
            'Calculate
            Dim BSideHem As Point2d, BCrotchPt As Point2d
            Dim dpWaistLength As Double : dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength

            'Draw waist and hip lines
            CfWaistPt.X = dpWaistLength * 2 : CfWaistPt.Y = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2 - udtSetting.SsDrop
            FSideWaist.X = 0 : FSideWaist.Y = CfWaistPt.Y
            BSideHem.X = FSideWaist.X : BSideHem.Y = 0
            ' The crotch point stays on the centre-front vertical, FrontHemDepth above the hem.
            FCrotchPt.X = CfWaistPt.X : FCrotchPt.Y = udtSetting.FrontHemDepth

            'Draws leg line and marking
            FMidCrotch.X = BSideHem.X + udtSetting.PantHemCir / 2 : FMidCrotch.Y = udtSetting.FrontHemDepth
            BCrotchPt.X = BSideHem.X + udtSetting.PantHemCir / 2 : BCrotchPt.Y = 0

            'Draw Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideWaist)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            AddLineBP(FSideWaist, BSideHem)

            'Add pressed front crease (.25) to center front
            AddLineBP(CfWaistPt, FCrotchPt)

            ' The corner is cut by an arc from 3 right of FMidCrotch to 3 below it, with its
            ' middle 0.25 inside the right end. Example: PantHemCir 16 puts FMidCrotch.X at 8, so
            ' the arc runs from x = 11 to the point (8, FrontHemDepth − 3).
            dpP0.X = FMidCrotch.X + 3 : dpP0.Y = FMidCrotch.Y
            dpP1.X = dpP0.X - 0.25 : dpP1.Y = dpP0.Y
            dpP2.X = FMidCrotch.X : dpP2.Y = FMidCrotch.Y - 3
            AddArcBP(dpP0, dpP1, dpP2)

            AddLineBP(BCrotchPt, dpP2)

            AddLineBP(dpP0, FCrotchPt)
            AddLineBP(BSideHem, BCrotchPt)

            'Draws the grainline and print name
            dpP0.X = CfWaistPt.X - 4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a single piece on layer 108 carrying both front and back crotch curves, a curved hem
    ''' dipping 2 below y = 0, and two darts rising from the hem to knee level.
    ''' </summary>
    Friend Sub SlimHaremPants()
        Try
            'Calculate
            'Draw waist and hip lines
            Dim dpWaistLength As Double : dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Dim dpWaistYLength As Double : dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2 - udtSetting.SsDrop
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength
            CfWaistPt.X = 0 : CfWaistPt.Y = dpWaistYLength
            FSideWaist.X = -dpWaistLength : FSideWaist.Y = CfWaistPt.Y
            FCrotchExt = dpWaistLength / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = FCrotchExt
            ' The crotch depth and ease terms cancel, leaving finished length plus two waistband
            ' widths. That is SsDrop above the waist height in dpWaistYLength, and the back crotch
            ' point uses the same Y.
            FCrotchPt.Y = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2 - (gdCrotchDepth + udtSetting.CrotchEase)
            FMidCrotch.X = CfWaistPt.X : FMidCrotch.Y = FCrotchPt.Y + FCrotchExt
            Dim dpSidePoint As Point2d
            dpSidePoint.X = FSideWaist.X : dpSidePoint.Y = 0
            Dim dpLegPoint As Point2d
            dpLegPoint.X = dpSidePoint.X + udtSetting.PantHemCir / 2 : dpLegPoint.Y = 0

            'Draw waist and hip lines - Back
            CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = CfWaistPt.Y
            BCrotchExt = dpWaistLength / 2 + udtSetting.BCrotchExt

            'Draws leg line and marking
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt) : BCrotchPt.Y = FCrotchPt.Y
            BMidCrotch.X = CbWaistPt.X : BMidCrotch.Y = BCrotchPt.Y + BCrotchExt
            Dim dpLegPoint2 As Point2d : dpLegPoint2.X = dpSidePoint.X - udtSetting.PantHemCir / 2 : dpLegPoint2.Y = 0
            Dim WBW As Double = udtSetting.WaistbandWidth * 2
            Dim dpKneeDepth As Double = CfWaistPt.Y - udtSetting.KneeDepth
            LegLength = LINELENGTH(dpLegPoint, dpLegPoint2)
            Dim DartWidth As Double = 2

            'Draw Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Select Case udtStyle.LWaist
                Case 3, 12
                    ' The waist runs from centre front to centre back at −gdBodyWidth, so one
                    ' waist edge covers both halves.
                    DrawPantsFrontCasing(CfWaistPt, CbWaistPt, CbWaistPt)
                Case Else
                    AddLineBP(CfWaistPt, CbWaistPt)
            End Select
            ' The side position is drawn with DrawMarkings rather than as an outline line.
            DrawMarkings(FSideWaist, dpSidePoint)
            AddLineBP(FCrotchPt, dpLegPoint)
            dpP1.X = FCrotchExt / 4
            dpP1.Y = FCrotchPt.Y + FCrotchExt / 4
            AddArcBP(FMidCrotch, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidCrotch, dpP1, FCrotchPt)
            AddLineBP(CfWaistPt, FMidCrotch)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidCrotch) + LegLength

            'Draw Back
            AddLineBP(BCrotchPt, dpLegPoint2)
            ' The back arc's middle is a quarter extension left of centre back, mirroring the
            ' front.
            dpP1.X = CbWaistPt.X - BCrotchExt / 4
            dpP1.Y = BCrotchPt.Y + BCrotchExt / 4
            AddArcBP(BMidCrotch, dpP1, BCrotchPt)
            LegLength = LENGTHOFARC(BMidCrotch, dpP1, BCrotchPt)
            AddLineBP(CbWaistPt, BMidCrotch)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidCrotch) + LegLength

            ' The hem curve dips to P0, which is 2 below the midpoint of dpLegPoint and a point
            ' 0.5 right of the side. Example: side −10 and PantHemCir 16 give dpLegPoint.X −2 and
            ' P0 (−5.75, −2).
            dpP0.X = dpSidePoint.X + DartWidth / 4 : dpP0.Y = dpSidePoint.Y
            LocateMid(dpLegPoint, dpP0, P0) : P0.Y = P0.Y - 2
            ' Each half of the hem is its own arc. The arc middles are 0.25 in from the leg point
            ' and 0.5 in from the side point.
            dpP0.X = dpLegPoint.X - 0.25 : dpP0.Y = dpLegPoint.Y
            AddArcBP(dpLegPoint, dpP0, P0)
            dpP0.X = dpSidePoint.X + 0.5 : dpP0.Y = dpSidePoint.Y
            AddArcBP(dpSidePoint, dpP0, P0)
            AddLineBP(dpSidePoint, dpLegPoint2)

            ' DartWidth / 4 gives legs 0.5 either side of the side point at the hem, meeting at
            ' the apex dpKneeDepth, which is KneeDepth below the waist.
            dpP0.X = dpSidePoint.X + (DartWidth / 4)
            dpP0.Y = dpSidePoint.Y : dpP1.X = dpSidePoint.X - (DartWidth / 4) : dpP1.Y = dpSidePoint.Y
            dpP2.X = dpSidePoint.X : dpP2.Y = dpKneeDepth
            DrawDartLeg(dpP2, dpP0) : DrawDartLeg(dpP2, dpP1)
            ' The second dart is centred midway between the side point and the back leg point and
            ' also gets a centre line.
            LocateMid(dpSidePoint, dpLegPoint2, P0)
            dpP0.X = P0.X + (DartWidth / 4) : dpP0.Y = P0.Y
            dpP1.X = P0.X - (DartWidth / 4) : dpP1.Y = P0.Y : dpP2.X = P0.X : dpP2.Y = dpKneeDepth
            DrawDartLeg(dpP2, dpP0) : DrawDartLeg(dpP2, dpP1)
            DrawDartCenter(dpP2, P0)

            dpP0.X = CfWaistPt.X - 4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Front/Back piece drawn with the same point layout as the front half of PatiyalaSalwaarPants,
    ''' using only layer 108. The layer is selected before any point is computed.
    ''' </summary>
    Friend Sub SalwaarPantFront()
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Calculate
            Dim dpWaistLength As Double : dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Dim dpWaistYLength As Double : dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase
            gdFWaistLength = dpWaistLength : gdBWaistLength = gdFWaistLength

            'Draws waist and hip lines for Left half (Front)
            CfWaistPt.X = 0 : CfWaistPt.Y = dpWaistYLength - udtSetting.HipDepth
            ' The side hip is two quarter-hips left of centre front at hip level.
            FSideHip.X = CfWaistPt.X - (dpWaistLength * 2) : FSideHip.Y = CfWaistPt.Y
            FCrotchExt = dpWaistLength / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = CfWaistPt.X : FCrotchPt.Y = FSideHip.Y - gdCrotchDepth
            ' FMidCrotch is dpWaistLength / 1.5 below and left of the crotch point. The arc
            ' through a point from Locate(−0.25) joins them, and that arc's length alone is
            ' gdFCrotchLength.
            FMidCrotch.X = FCrotchPt.X - (dpWaistLength / 1.5) : FMidCrotch.Y = FCrotchPt.Y - (dpWaistLength / 1.5)
            FSideHem.X = FSideHip.X : FSideHem.Y = 0
            Dim BCrotchPt As Point2d
            BCrotchPt.X = FSideHip.X + udtSetting.PantHemCir / 2 : BCrotchPt.Y = 0

            AddLineBP(CfWaistPt, FCrotchPt)
            AddLineBP(FSideHip, CfWaistPt)
            FilledCircleMarking(CfWaistPt)
            FilledRectangleMarking(FSideHip)

            AddLineBP(FSideHip, FSideHem)
            dpP0.X = FSideHip.X + 3
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = FSideHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            Locate(FMidCrotch, BCrotchPt, -0.25, dpP0)
            AddArcBP(FMidCrotch, dpP0, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(FMidCrotch, dpP0, FCrotchPt)
            AddLineBP(FMidCrotch, BCrotchPt)
            AddLineBP(FSideHem, BCrotchPt)
            ' End of left half drawing.

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 6
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)
        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws one piece made of a front half and a back half placed either side of x = 0, which
    ''' share the crotch point at the origin's X and a common lower point FSideHem.
    ''' </summary>
    Friend Sub TulipPants()
        Try
            'Calculate
            Dim FSideHem As Point2d, BSideHem As Point2d
            Dim B2SideHem As Point2d, P1 As Point2d
            Dim dpWaistLength As Double, dpWaistYLength As Double
            dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2
            ' Uses the same quarter-hip formula as dpWaistLength, so the waist globals equal it.
            gdFWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4 : gdBWaistLength = gdFWaistLength

            'Draw waist and hip lines - Front
            CfWaistPt.X = -(dpWaistLength / 2 + udtSetting.FCrotchExt)
            CfWaistPt.Y = dpWaistYLength
            FSideWaist.X = CfWaistPt.X - (dpWaistLength * 1.5) : FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            FCrotchExt = dpWaistLength / 4 + udtSetting.FCrotchExt

            'Draws leg line and marking
            FCrotchPt.X = 0
            FCrotchPt.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            ' FMidCrotch is two extensions above crotch level. The back reuses its Y at the
            ' mirrored X.
            FMidCrotch.X = CfWaistPt.X : FMidCrotch.Y = FCrotchPt.Y + FCrotchExt * 2
            BSideHem.X = -(udtSetting.PantHemCir / 2) : BSideHem.Y = 0
            ' FSideHem sits below the hem line at −FrontHemDepth, directly under the crotch point.
            FSideHem.X = 0 : FSideHem.Y = -udtSetting.FrontHemDepth

            'Draw waist and hip lines - Back
            CbWaistPt.X = -CfWaistPt.X : CbWaistPt.Y = CfWaistPt.Y
            BSideWaist.X = dpWaistLength / 2 + udtSetting.FCrotchExt + dpWaistLength * 2
            BSideWaist.Y = CbWaistPt.Y

            'Draws leg line and marking
            BMidCrotch.X = -CfWaistPt.X : BMidCrotch.Y = FMidCrotch.Y
            B2SideHem.X = udtSetting.PantHemCir / 2 : B2SideHem.Y = BSideHem.Y

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            AddLineBP(CfWaistPt, FSideWaist)

            ' The marking starts one quarter-hip along the waist from centre front and runs to
            ' FSideHem.
            Locate(CfWaistPt, FSideWaist, dpWaistLength, P0)
            DrawMarkings(P0, FSideHem)
            dpP0.X = FSideWaist.X : dpP0.Y = FSideWaist.Y - 1
            ' The outer edge is an arc from the side waist through a point 1 below it to the hem
            ' corner. LocatePtArc then finds P1 on that arc, and a second arc from FSideHem
            ' through P1 meets the same corner.
            AddArcBP(FSideWaist, dpP0, BSideHem)                ' create radii
            LocatePtArc(BSideHem, dpP0, FSideWaist, -0.25, P1) ' locate pressed CLs
            AddArcBP(FSideHem, P1, BSideHem)                   ' draw pressed CLs

            dpP1.X = FCrotchPt.X - ((FCrotchExt / 4) * 4) : dpP1.Y = FCrotchPt.Y + FCrotchExt / 4
            AddArcBP(FMidCrotch, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidCrotch, dpP1, FCrotchPt)
            AddLineBP(CfWaistPt, FMidCrotch)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidCrotch) + LegLength

            dpP1.X = (FCrotchExt / 4) * 4 : dpP1.Y = FCrotchPt.Y + FCrotchExt / 4
            AddArcBP(BMidCrotch, dpP1, FCrotchPt)

            AddLineBP(CbWaistPt, BMidCrotch)
            AddLineBP(CbWaistPt, BSideWaist)
            Locate(CbWaistPt, BSideWaist, dpWaistLength, P0)
            DrawMarkings(P0, FSideHem)
            dpP0.X = BSideWaist.X : dpP0.Y = BSideWaist.Y - 1
            AddArcBP(BSideWaist, dpP0, B2SideHem)       'create radii.
            LocatePtArc(B2SideHem, dpP0, BSideWaist, -0.25, P1) 'create pressed CLs
            AddArcBP(FSideHem, P1, B2SideHem)          'draw pressed CLs

            dpP0.X = 0 : dpP0.Y = FCrotchPt.Y - 2
            dpP1.X = dpP0.X : dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)

            ' Besides the style text, plain Front and Back labels are placed near each side waist.
            dpP0.X = FSideWaist.X + 2
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            AddText(dpP0, gsPieceName, 0, udtText.TextHeight)

            dpP0.X = BSideWaist.X - 5
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Back"
            AddText(dpP0, gsPieceName, 0, udtText.TextHeight)
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws three pieces: a left front on layer 108, a right front on layer 109 made by mirroring
    ''' the front points about x = 0, and a back on layer 112. Crotch seams are straight and their
    ''' lengths are straight-line distances.
    ''' </summary>
    Friend Sub WrapOverPants()
        Try
            'Calculate
            Dim FSideHem As Point2d, FInseamHem As Point2d
            Dim BSideHem As Point2d, BInseamHem As Point2d, dpWaistLength As Double, dpWaistYLength As Double
            dpWaistLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            dpWaistYLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2

            ' Unlike the other routines, the waist globals come from the eased waist
            ' circumference, while the drawing widths use the hip.
            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 : gdBWaistLength = gdFWaistLength

            'Draw waist and hip lines - Front
            CfWaistPt.X = 0 : CfWaistPt.Y = dpWaistYLength : FSideWaist.X = -dpWaistLength
            FSideWaist.Y = CfWaistPt.Y : FSideHip.X = FSideWaist.X : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            ' The extension here is a full quarter-hip plus the setting, and the crotch point is 4
            ' lower than crotch depth plus ease.
            FCrotchExt = dpWaistLength + udtSetting.FCrotchExt
            FCrotchPt.X = FCrotchExt
            FCrotchPt.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase + 4)

            'Draws leg line and marking
            FMidCrotch.X = CfWaistPt.X : FMidCrotch.Y = FCrotchPt.Y + FCrotchExt
            FSideHem.X = FSideWaist.X : FSideHem.Y = 0
            ' The inseam hem is half the hem circumference right of the side. Example: side −10
            ' and PantHemCir 16 give −2.
            FInseamHem.X = FSideWaist.X + udtSetting.PantHemCir / 2 : FInseamHem.Y = 0

            'Draw waist and hip lines - Back
            CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = CfWaistPt.Y
            BSideWaist.X = CbWaistPt.X + dpWaistLength : BSideWaist.Y = CbWaistPt.Y
            BSideHip.X = BSideWaist.X : BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
            BCrotchExt = dpWaistLength + udtSetting.BCrotchExt

            'Draws leg line and marking
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt) : BCrotchPt.Y = FCrotchPt.Y
            BMidCrotch.X = CbWaistPt.X : BMidCrotch.Y = BCrotchPt.Y + BCrotchExt
            BSideHem.X = BSideWaist.X : BSideHem.Y = 0
            BInseamHem.X = BSideHem.X - udtSetting.PantHemCir / 2 : BInseamHem.Y = 0

            'Draw Left Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(CfWaistPt, FSideWaist)

            'Add pressed front crease (.25) to center front
            AddLineBP(FSideWaist, FSideHem)
            AddLineBP(FInseamHem, FSideHem)
            dpP0.X = FInseamHem.X
            dpP0.Y = FInseamHem.Y + 0.25
            ' The inseam is an arc from the crotch point to the hem, with its middle 0.25 above
            ' the hem end.
            AddArcBP(FCrotchPt, dpP0, FInseamHem)

            AddLineBP(CfWaistPt, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FCrotchPt)

            'Draws the grainline and print name
            dpP0.X = FSideWaist.X + 3 : dpP0.Y = FSideWaist.Y - 2
            dpP1.X = dpP0.X : dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Left Front"
            DrawText(dpP0, 108)

            'Draw Right Front
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' Negating X mirrors the front. The added quarter-hip widens the right front's waist,
            ' so with dpWaistLength 10 the side moves from −10 to 20. These module fields keep the
            ' mirrored values after the routine returns.
            FSideWaist.X = -FSideWaist.X + dpWaistLength
            FSideHem.X = -FSideHem.X
            FCrotchPt.X = -FCrotchPt.X
            FInseamHem.X = -FInseamHem.X

            AddLineBP(CfWaistPt, FSideWaist)
            ' The right front side goes straight from the waist to a point a third of KneeDepth
            ' above the hem, then drops vertically to the hem.
            dpP0.X = FSideHem.X
            dpP0.Y = udtSetting.KneeDepth / 3
            AddLineBP(FSideWaist, dpP0)
            AddLineBP(dpP0, FSideHem)

            AddLineBP(FInseamHem, FSideHem)
            dpP0.X = FInseamHem.X
            dpP0.Y = FInseamHem.Y + 0.25
            AddArcBP(FCrotchPt, dpP0, FInseamHem)

            AddLineBP(CfWaistPt, FCrotchPt)

            dpP0.X = FSideHem.X - 2
            dpP0.Y = FSideWaist.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CfWaistPt.X + 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Right Front"
            DrawText(dpP0, 109)

            'Draw Back
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            AddLineBP(CbWaistPt, BSideWaist)

            'Add pressed back crease (.25) to center front
            AddLineBP(BSideWaist, BSideHem)
            AddLineBP(BInseamHem, BSideHem)
            dpP0.X = BInseamHem.X
            dpP0.Y = BInseamHem.Y + 0.25
            AddArcBP(BCrotchPt, dpP0, BInseamHem)

            AddLineBP(CbWaistPt, BCrotchPt)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BCrotchPt)

            dpP0.X = BSideWaist.X - 3
            dpP0.Y = BSideWaist.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = BInseamHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            dpP0.X = CbWaistPt.X + 2
            dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Back"
            DrawText(dpP0, 112)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
            ' The right front is offset 25 to the right and the back 8 to the left, each on its
            ' own layer.
            dpP0.X = 25
            dpP0.Y = 0
            SeparatePieces(109, dpP0)
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(112, dpP0)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the lower body of the garment on layer 108 and a yoke on layer 131 above it. Here
    ''' dpWaistLength is the waist quarter and dpWaistYLength the hip quarter, and the body's top is
    ''' lowered by LYokeDepth.
    ''' </summary>
    Friend Sub YokedHaremPants()
        Try
            'Calculate
            Dim FSideHem As Point2d, dpWaistLength As Double, dpWaistYLength As Double, BSideHem As Point2d
            ' Example: WaistCir 28, WaistEase 2, HipCir 36 and HipEase 4 give 7.5 and 10, so
            ' CfWaistPt.X = 12.5 and FSideWaist.X = −7.5.
            dpWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4 : dpWaistYLength = (udtMeas.HipCir + udtSetting.HipEase) / 4
            Dim dpLegLength As Double
            ' The body height is finished length plus crotch depth and ease, minus SsDrop and the
            ' yoke depth.
            dpLegLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase - udtSetting.SsDrop - udtSetting.LYokeDepth

            'Draw waist and hip lines
            CfWaistPt.X = dpWaistYLength * 2 - dpWaistLength : CfWaistPt.Y = dpLegLength
            FSideWaist.X = -dpWaistLength : FSideWaist.Y = CfWaistPt.Y
            FSideHem.X = FSideWaist.X : FSideHem.Y = 0
            FCrotchPt.X = CfWaistPt.X : FCrotchPt.Y = udtSetting.FrontHemDepth
            BSideHem.X = FSideHem.X + udtSetting.PantHemCir / 2 : BSideHem.Y = 0

            gdFWaistLength = dpWaistYLength : gdBWaistLength = gdFWaistLength

            'Draw Front
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The body's top runs from a point one yoke depth below the centre-front top to the
            ' side waist, so it slopes up toward the side.
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            AddLineBP(dpP0, FSideWaist)
            AddLineBP(dpP0, FCrotchPt)
            AddLineBP(FSideWaist, FSideHem)
            dpP1.X = FCrotchPt.X - 0.25
            dpP1.Y = FCrotchPt.Y
            ' The leg curve goes from the crotch point, FrontHemDepth up on the centre front, to
            ' the hem at half the hem circumference. Its middle is 0.25 left of the crotch point.
            AddArcBP(FCrotchPt, dpP1, BSideHem)
            AddLineBP(FSideHem, BSideHem)

            'Yoke
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' CfWaistPt, FSideWaist and BSideHem are reused for the yoke. From here on they hold
            ' yoke corners, and the yoke top sits a yoke depth above the body top.
            CfWaistPt.X = 0
            CfWaistPt.Y = dpLegLength + udtSetting.LYokeDepth

            FSideWaist.X = -dpWaistYLength : FSideWaist.Y = CfWaistPt.Y
            ' The lower centre point extends 3 below the yoke bottom. The local BSideWaist shadows
            ' the module field and marks the yoke's bottom side corner at the hip quarter.
            BSideHem.X = 0 : BSideHem.Y = CfWaistPt.Y - (udtSetting.LYokeDepth + 3)
            Dim BSideWaist As Point2d
            BSideWaist.X = FSideWaist.X : BSideWaist.Y = CfWaistPt.Y - udtSetting.LYokeDepth
            'DRAWING FRONT YOKE.
            Select Case udtStyle.LWaist
                Case 3, 12
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideWaist)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
            End Select
            DrawCF(CfWaistPt, BSideHem)
            AddLineBP(FSideWaist, BSideWaist)
            AddLineBP(BSideWaist, BSideHem)
            'DRAWING FRONT YOKE CENTER FRONT SEAMS
            '   drop center seams for left side yoke front/back
            If udtStyle.LWaist = 1 And udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(CfWaistPt, udtSetting.SeamAll, True, 1)
            '   drop center seams for right side yoke front/back
            If udtSetting.SeamAll > 0 Then DrawVerticalCenterSeams(BSideHem, udtSetting.SeamAll, False, 1)

            'writes text below the waistline only
            dpP0.X = CfWaistPt.X - 4
            ' The body label is placed yoke depth plus 5 below the yoke top; the yoke label is 2
            ' below it on layer 131.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LYokeDepth + 5)
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)
            dpP0.X = CfWaistPt.X - 4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Yoke"
            DrawText(dpP0, 131)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

            'SEPARATE YOKE PIECES
            dpP0.X = 0 : dpP0.Y = 4
            SeparatePieces(131, dpP0)

        Catch objException As System.Exception
            'Call the standard error message
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, objException)
        End Try
    End Sub
End Module
