''' <summary>
''' Drafts infant bottom pattern pieces (sweat pants, pantaloons, panel pants, sheath skirt hems,
''' crawler crotch openings and slack leg lengths) onto the active CAD drawing, and stores their
''' measured lengths in shared gd globals for later use. Every drafter uses one frame. Centre front
''' is at X = 0 and centre back at X = -gdBodyWidth. The hem is at Y = 0 and the waist at Y =
''' SideLength, with crotch extensions reaching beyond the front and back edges. Module-level points
''' and lengths serve as scratch state handed from a drafting method to the hemline or seam helper
''' it calls. Some back routines read values left by their front counterparts, so those pairs must
''' run front first. Each method sets its layer and colour on gActiveCAD before drawing, and the
''' pant drafters call AddSeams only after a layer's outline is finished.
''' </summary>
Module modInfantBottoms
    ''' <summary>
    ''' Scratch points rewritten before each use by almost every method here; after a method returns
    ''' they hold whatever its last drawing step left in them.
    ''' </summary>
    Dim dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Dim FWaist As Double, BWaist As Double, FExtension As Double, BExtension As Double, dAngle As Double
    ''' <summary>
    ''' The sheath skirt setters fill FSideHem, BSideHem, HemAllowance and the fin lengths, then
    ''' pass them as arguments to the matching hemline helper.
    ''' </summary>
    Dim FSideHem As Point2d, BSideHem As Point2d, HemAllowance As Double, FrontFinLength As Double, BackFinLength As Double
    Dim CfHem As Point2d, CbHem As Point2d
    ''' <summary>
    ''' Written only by InfantPanelPants; the sweat pants and pantaloons drafters declare a local
    ''' SideLength, so this field keeps the last panel pants value.
    ''' </summary>
    Dim SideLength As Double
    Dim FHip As Double
    Dim BHip As Double
    Dim FMidCrotch As Point2d
    Dim BMidCrotch As Point2d
    Dim CfWaistPt As Point2d, BSideWaist As Point2d
    Dim BCrotchPt As Point2d
    Dim CbWaistPt As Point2d
    Dim Crotch As Double
    Dim FGrain As Double
    Dim BGrain As Double
    Dim FHem As Double
    Dim BHem As Double
    ''' <summary>
    ''' Written by the three pant drafters and also passed to GetInfantPantDimensions by the slack
    ''' length routines, so its value depends on which of these ran last.
    ''' </summary>
    Dim FCrotchExt As Double, BCrotchExt As Double
    Dim SideWaist As Point2d
    Dim FInseam As Point2d, BInseam As Point2d
    ''' <summary>
    ''' Reused as a scratch length: arc lengths in the pant drafters, and the straight side-seam
    ''' length in the flared skirt setters.
    ''' </summary>
    Dim LegLength As Double
    Dim FMidHip As Point2d
    Dim BMidHip As Point2d
    Dim CrotchPt As Point2d
    ''' <summary>
    ''' Receive the results of Locate, LinePt, LocatePtArc and FindInt; each routine overwrites them
    ''' before reading them.
    ''' </summary>
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d
    Dim FSideHip As Point2d, BSideHip As Point2d

    ''' <summary>
    ''' Draws front and back sweat pants as one piece on layer 108: a waistband on top, a single
    ''' straight hem across both legs, and curved crotch seams at each end. It records waist, hem
    ''' and crotch lengths in the gd globals.
    ''' </summary>
    Friend Sub InfantSweatPants()
        Try

            'Define Waist
            Dim dSideWaist As Double
            ' Example: PantsFinLength 10, gdCrotchDepth 6 and CrotchEase 0.5 give 16.5. Crotch
            ' below uses the same depth plus ease, so both crotch points land at Y = 10, exactly
            ' PantsFinLength above the hem.
            Dim SideLength As Double = (udtSetting.PantsFinLength) + gdCrotchDepth + udtSetting.CrotchEase

            'di Cf & Cb WaistPt
            CfWaistPt.X = 0
            CfWaistPt.Y = SideLength
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = SideLength
            ' A quarter of chest plus ease, e.g. (18 + 2) / 4 = 5. FWaist places the grainline at
            ' X = -5.
            Dim FWaist As Double = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            Dim BWaist As Double = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            ' With the same quarter of 5 and a zero setting: (5 + 0.25) / 4 = 1.3125 of front
            ' crotch extension beyond X = 0.
            FCrotchExt = (((((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 0.25) / 4) + udtSetting.FCrotchExt)
            ' Same quarter: (5 - 0.25) / 2 = 2.375, so the back extension beyond X = -gdBodyWidth
            ' is nearly twice the front one.
            BCrotchExt = ((((((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - 0.25) / 2)) + udtSetting.BCrotchExt)
            Crotch = gdCrotchDepth + udtSetting.CrotchEase
            ' The waistband rises twice the band width above the waist; the marking drawn at half
            ' that height splits it into two equal halves.
            dSideWaist = udtSetting.WaistbandWidth * 2

            'Draw Inseam
            FInseam.X = (FCrotchExt - 1)
            FInseam.Y = (0)
            BInseam.X = -(gdBodyWidth + (BCrotchExt - 1))
            BInseam.Y = (0)

            'define crotch point
            CrotchPt.X = FCrotchExt
            CrotchPt.Y = SideLength - Crotch
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
            BCrotchPt.Y = SideLength - Crotch

            'define hips
            FMidHip.X = CfWaistPt.X
            FMidHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            BMidHip.X = CbWaistPt.X
            BMidHip.Y = CbWaistPt.Y - udtSetting.HipDepth

            'Draw Pants
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Waist at CF
            DrawMarkings(CfWaistPt, CbWaistPt)
            ' Both waist points share the same Y, so the span is gdBodyWidth; half of it is stored
            ' as both front and back waist, e.g. a width of 10 gives 5 each.
            gdFWaistLength = (LINELENGTH(CfWaistPt, CbWaistPt)) / 2
            gdBWaistLength = gdFWaistLength
            gdFrontWaist = gdFWaistLength
            gdBackWaist = gdBWaistLength

            'draw a line from the waist
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + dSideWaist
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y + dSideWaist
            AddLineBP(dpP0, dpP1)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + (dSideWaist / 2)
            dpP1.X = CbWaistPt.X
            dpP1.Y = dpP0.Y
            DrawMarkings(dpP0, dpP1)

            ' Closes the CF end of the band; the CB end is closed in the back section with the
            ' same offset.
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + dSideWaist
            AddLineBP(dpP0, CfWaistPt)

            'Draw Centerfront
            dpP0.X = -FWaist
            dpP0.Y = SideLength - 2
            dpP1.X = -FWaist
            dpP1.Y = (2)
            DrawGrainline(dpP0, dpP1)

            'Draw line From Front Inseam - Front Median
            AddLineBP(FInseam, BInseam)
            gdFHemline = LINELENGTH(FInseam, BInseam)
            gdBHemline = 0
            'Front Inseam Pt
            dpP1.X = FInseam.X
            dpP1.Y = FInseam.Y + 0.25
            AddArcBP(FInseam, dpP1, CrotchPt)

            'Find the Mid Crotch - by the Hip plus 1/4"
            Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
            FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
            FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight

            'Bend the Front Leg at the Knee with an Arc
            AddArcBP(FMidHip, FMidCrotch, CrotchPt)

            'Add Front Inseam
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, CrotchPt)


            AddLineBP(CfWaistPt, FMidHip)
            ' Front crotch length is the straight CF segment from waist to hip plus the curve just
            ' measured.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            '-----------------------------------------------------------
            'BACK PANTS
            '-----------------------------------------------------------


            'CB Waist to CB Waist + 1"
            dpP0.X = -(gdBodyWidth)
            dpP0.Y = SideLength + dSideWaist
            AddLineBP(dpP0, CbWaistPt)

            'Back Inseam
            dpP1.X = BInseam.X
            dpP1.Y = BInseam.Y + 0.25
            AddArcBP(BInseam, dpP1, BCrotchPt)

            'bend the back leg at the knee with an arc
            'Locate the Midback Crotch Pt - by the mid hip plus 1/4"
            Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth
            BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight
            'bend the back leg at the knee with an arc

            AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
            LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
            'Draw the Back Inseam
            AddLineBP(CbWaistPt, BMidHip)
            ' Back crotch length uses the same sum as the front: straight CB segment plus curve.
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

            '-----------------------------------------------------------
            'ADD SEAMS
            '-----------------------------------------------------------
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            '-----------------------------------------------------------
            'ADD PIECE NAME
            '-----------------------------------------------------------
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            ' The method name is taken by reflection for GeneralError; anything already drawn
            ' before the exception stays on the layer.
            Dim sProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Short-legged variant of the sweat pants draft on one layer 108. The leg length is a fixed 2
    ''' instead of PantsFinLength, and the CF waist sits 0.5 below CB. The crotch point is used
    ''' without the width and height settings. It does not set gdFrontWaist, gdBackWaist or either
    ''' hemline global.
    ''' </summary>
    Friend Sub InfantPantaloons()
        Try

            'Define Waist
            Dim dSideWaist As Double
            ' With gdCrotchDepth 6 and CrotchEase 0.5 this gives 8.5, so both crotch points land
            ' at Y = 2.
            Dim SideLength As Double = 2 + gdCrotchDepth + udtSetting.CrotchEase

            'di Cf & Cb WaistPt
            CfWaistPt.X = 0
            ' Dropping CF by 0.5 tilts the waist; the waistband lines and fold marking below
            ' follow that slope because they are offset from each end point separately.
            CfWaistPt.Y = SideLength - 0.5
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = SideLength
            Dim FWaist As Double = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            Dim BWaist As Double = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            FCrotchExt = (((((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 0.25) / 4) + udtSetting.FCrotchExt)
            BCrotchExt = ((((((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - 0.25) / 2)) + udtSetting.BCrotchExt)
            Crotch = gdCrotchDepth + udtSetting.CrotchEase
            dSideWaist = udtSetting.WaistbandWidth * 2

            'Draw Inseam
            FInseam.X = (FCrotchExt - 1)
            FInseam.Y = (0)
            BInseam.X = -(gdBodyWidth + (BCrotchExt - 1))
            BInseam.Y = (0)

            'define crotch point
            CrotchPt.X = FCrotchExt
            CrotchPt.Y = SideLength - Crotch
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
            BCrotchPt.Y = SideLength - Crotch

            'define hips
            FMidHip.X = CfWaistPt.X
            FMidHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            BMidHip.X = CbWaistPt.X
            BMidHip.Y = CbWaistPt.Y - udtSetting.HipDepth

            'Draw Pants
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Waist at CF
            DrawMarkings(CfWaistPt, CbWaistPt)
            ' Because the ends differ by 0.5 in height, this half-length is not simply gdBodyWidth
            ' / 2.
            gdFWaistLength = (LINELENGTH(CfWaistPt, CbWaistPt)) / 2
            gdBWaistLength = gdFWaistLength

            'draw a line from the waist
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + dSideWaist
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y + dSideWaist
            AddLineBP(dpP0, dpP1)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + (dSideWaist / 2)
            dpP1.X = CbWaistPt.X
            dpP1.Y = CbWaistPt.Y + (dSideWaist / 2)
            DrawMarkings(dpP0, dpP1)

            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + dSideWaist
            AddLineBP(dpP0, CfWaistPt)

            'Draw Centerfront
            dpP0.X = -FWaist
            dpP0.Y = SideLength - 2
            dpP1.X = -FWaist
            dpP1.Y = (2)
            DrawGrainline(dpP0, dpP1)

            'Draw line From Front Inseam - Front Median
            AddLineBP(FInseam, BInseam)
            'Front Inseam Pt
            dpP1.X = FInseam.X
            dpP1.Y = FInseam.Y + 0.25
            AddArcBP(FInseam, dpP1, CrotchPt)

            'Find the Mid Crotch - by the Hip plus 1/4"
            Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)

            'bend the Front leg at the knee
            'Bend the Front Leg at the Knee with an Arc
            AddArcBP(FMidHip, FMidCrotch, CrotchPt)
            'Add Front Inseam
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, CrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            '-----------------------------------------------------------
            'BACK PANTS
            '-----------------------------------------------------------
            'CB Waist to CB Waist + 1"
            dpP0.X = -(gdBodyWidth)
            dpP0.Y = SideLength + dSideWaist
            AddLineBP(dpP0, CbWaistPt)
            'Back Inseam
            dpP1.X = BInseam.X
            dpP1.Y = BInseam.Y + 0.25
            AddArcBP(BInseam, dpP1, BCrotchPt)
            'bend the back leg at the knee with an arc
            'Locate the Midback Crotch Pt - by the mid hip plus 1/4"
            Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            'bend the back leg at the knee with an arc
            AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
            LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
            'Draw the Back Inseam
            AddLineBP(CbWaistPt, BMidHip)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

            '-----------------------------------------------------------
            'ADD SEAMS
            '-----------------------------------------------------------
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            '-----------------------------------------------------------
            'ADD PIECE NAME
            '-----------------------------------------------------------
            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            ' The single piece serves as both front and back, which the label reflects.
            gsPieceName = "Front/Back"
            DrawStyleText(dpP0, 108)


        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Drafts panel pants as three pieces: a front on layer 108, a side panel on 113 and a back on
    ''' 112. It then adds seams to each layer and hands the side and back layers to SeparatePieces.
    ''' The waist length sums front and side panel; the back hem includes the side panel width.
    ''' </summary>
    Friend Sub InfantPanelPants()
        Try

            'Define Waist
            SideLength = (udtSetting.PantsFinLength) + gdCrotchDepth + udtSetting.CrotchEase

            'di Cf & Cb WaistPt
            CfWaistPt.X = 0
            CfWaistPt.Y = SideLength
            CbWaistPt.X = -gdBodyWidth
            CbWaistPt.Y = SideLength
            FHip = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            BHip = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
            FCrotchExt = (((((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 0.25) / 4) + udtSetting.FCrotchExt)
            BCrotchExt = ((((((udtMeas.ChestCir + udtSetting.ChestEase) / 4) - 0.25) / 2)) + udtSetting.BCrotchExt)
            Crotch = gdCrotchDepth + udtSetting.CrotchEase
            Dim dSideWaist As Double = udtSetting.WaistbandWidth * 2


            Dim dArmDepth As Double
            ' Width of the side panel. Example: FHip 5 gives 1.6667, so the front edge of the
            ' panel is at X = -(5 - 0.8333) = -4.1667 and its back edge at -5.8333.
            dArmDepth = FHip / 3
            'Draw Inseam
            FInseam.X = (FCrotchExt - 1)
            FInseam.Y = (0)
            BInseam.X = -(gdBodyWidth + (BCrotchExt - 1))
            BInseam.Y = (0)

            'Locate crotch point

            CrotchPt.X = FCrotchExt
            CrotchPt.Y = SideLength - Crotch
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt)
            BCrotchPt.Y = SideLength - Crotch

            'Define Hips
            FMidHip.X = CfWaistPt.X
            FMidHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            BMidHip.X = CbWaistPt.X
            BMidHip.Y = CbWaistPt.Y - udtSetting.HipDepth

            'Side Panel
            Dim FArmDepth As Point2d
            Dim BArmDepth As Point2d
            Dim FrontSideHip As Point2d
            Dim BackSideHip As Point2d

            'Front side armhole
            FArmDepth.X = -(FHip - (dArmDepth / 2))
            FArmDepth.Y = SideLength

            FrontSideHip.X = -(FHip - (dArmDepth / 2))
            FrontSideHip.Y = 0

            BArmDepth.X = -(FHip + (dArmDepth / 2))
            BArmDepth.Y = 0

            'Back side armhole
            BackSideHip.X = -(FHip + (dArmDepth / 2))
            BackSideHip.Y = SideLength

            'Draw Front Pants
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Front waistband: top edge, then the CF end and the panel-side end, each dSideWaist
            ' tall.
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y + dSideWaist
            dpP1.X = -(FHip - (dArmDepth / 2))
            dpP1.Y = SideLength + dSideWaist
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y + dSideWaist
            dpP1.X = 0
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FHip - (dArmDepth / 2))
            dpP0.Y = CfWaistPt.Y + dSideWaist
            dpP1.X = -(FHip - (dArmDepth / 2))
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = -(FHip - (dArmDepth / 2))
            dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1)
            ' Starts the front waist total with the front piece only; the side panel's waist is
            ' added once that piece is drawn.
            gdFWaistLength = LINELENGTH(dpP0, dpP1)
            AddLineBP(FArmDepth, FrontSideHip)

            'draw grainline
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            'Draw Inseam
            AddLineBP(FrontSideHip, FInseam)
            gdFHemline = LINELENGTH(FInseam, FrontSideHip)


            'Inseam Pt
            dpP1.X = FInseam.X
            dpP1.Y = FInseam.Y + 0.25
            AddArcBP(FInseam, dpP1, CrotchPt)

            'Find the Mid Crotch - by the Hip plus 1/4"
            Locate(FMidHip, CfWaistPt, -0.25, FMidCrotch)
            FMidCrotch.X = FMidCrotch.X + udtSetting.FCrotchWidth
            FMidCrotch.Y = FMidCrotch.Y + udtSetting.FCrotchHeight


            'bend the Front leg at the knee
            AddArcBP(FMidHip, FMidCrotch, CrotchPt)

            'Bend the Front Leg at the Knee with an Arc
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, CrotchPt)


            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'Add Piece Name and Notes
            dpP0.X = -3
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            '------------------------------------------------------------
            ' SB PANTS
            '-------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)

            dpP0.X = FArmDepth.X
            dpP0.Y = BackSideHip.Y + dSideWaist
            dpP1.X = BackSideHip.X
            dpP1.Y = BackSideHip.Y + dSideWaist
            AddLineBP(dpP0, dpP1)

            dpP0.X = FArmDepth.X
            dpP0.Y = FArmDepth.Y + dSideWaist
            AddLineBP(dpP0, FArmDepth)

            dpP0.X = BackSideHip.X
            dpP0.Y = BackSideHip.Y + dSideWaist
            AddLineBP(dpP0, BackSideHip)

            'draw side back waist to crotch
            DrawMarkings(FArmDepth, BackSideHip)
            ' Front waist length now covers front piece plus side panel, e.g. 4.1667 + 1.6667 =
            ' 5.8333 in the running example.
            gdFWaistLength = gdFWaistLength + (LINELENGTH(FArmDepth, BackSideHip))


            'Draw armhole
            AddLineBP(FArmDepth, FrontSideHip)
            AddLineBP(FrontSideHip, BArmDepth)
            AddLineBP(BackSideHip, BArmDepth)

            ''Draw grainline

            dpP0.X = FArmDepth.X - 1
            dpP0.Y = FArmDepth.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            'Add piece name and notes
            dpP0.X = BackSideHip.X + .5
            dpP0.Y = BackSideHip.Y - 2
            gsPieceName = "Side Panel"
            ' The panel is labelled with DrawText, not DrawStyleText as the front is.
            DrawText(dpP0, 113)

            '------------------------------------------------------------
            'BACK PANTS
            '-------------------------------------------------------------

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            'The back length is the same as the front
            dpP0.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP0.Y = SideLength + dSideWaist

            dpP1.X = -gdBodyWidth
            dpP1.Y = SideLength + dSideWaist

            AddLineBP(dpP0, dpP1)


            dpP0.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP0.Y = SideLength + dSideWaist
            dpP1.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP1.Y = SideLength

            AddLineBP(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = SideLength + dSideWaist
            dpP1.X = -gdBodyWidth
            dpP1.Y = SideLength

            AddLineBP(dpP0, dpP1)

            '-----------------------------------------------------------
            'BACK HALF
            '-----------------------------------------------------------
            '  arc iSideWaist.X So the Waist is the same length as the front

            dpP1.X = BInseam.X
            dpP1.Y = BInseam.Y + 0.25
            AddArcBP(BInseam, dpP1, BCrotchPt)

            'Find the Mid Crotch - by the Hip plus 1/4"
            Locate(BMidHip, CbWaistPt, -0.25, BMidCrotch)
            BMidCrotch.X = BMidCrotch.X + udtSetting.BCrotchWidth
            BMidCrotch.Y = BMidCrotch.Y + udtSetting.BCrotchHeight

            'bend the back leg at the knee with an arc
            AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

            LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

            AddLineBP(CbWaistPt, BMidHip)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
            ' Back waist runs from CB to the back piece's inner edge, e.g. 4.1667 in the example.
            dpP1.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP1.Y = SideLength
            'Measure Back Waist: iSideWaist.X
            DrawMarkings(CbWaistPt, dpP1)

            gdBWaistLength = LINELENGTH(CbWaistPt, dpP1)


            'draw grainline
            dpP0.X = BackSideHip.X - 2
            dpP0.Y = BackSideHip.Y - 2
            dpP1.X = dpP0.X
            dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            'Draw Inseam
            dpP0.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP0.Y = 0
            dpP1.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP1.Y = SideLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - (BHip - (dArmDepth / 2)))
            dpP0.Y = 0
            AddLineBP(dpP0, BInseam)
            ' Adding dArmDepth counts the side panel's bottom width with the back hem.
            gdBHemline = LINELENGTH(dpP0, BInseam) + dArmDepth


            'Add Piece Name and Notes
            dpP0.X = -gdBodyWidth + 2
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Back"
            DrawText(dpP0, 112)

            '-----------------------------------------------------------
            'ADD SEAMS
            '-----------------------------------------------------------
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)
            '-----------------------------------------------------------
            'SEPERATE PIECES
            '-----------------------------------------------------------
            dpP0.X = -5
            dpP0.Y = 0
            SeparatePieces(112, dpP0)
            dpP0.X = -2
            dpP0.Y = 0
            SeparatePieces(113, dpP0)

        Catch ex As Exception
            Dim sProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Draws the straight front skirt hem between the CF hem and the side hem and records its
    ''' length plus gdFHemlineExt. For HemlineTreatment 0 only, it also outlines the hem allowance
    ''' inside the seam allowance.
    ''' </summary>
    Friend Sub DrawInfantSheathStraightFrontHemline(ByVal CfHem As Point2d, ByVal FSideHem As Point2d, ByVal HemAllowance As Double)

        'draw the hemline
        If udtStyle.HemlineTreatment = 0 Or udtStyle.HemlineTreatment = 6 Then
            DrawHemline(CfHem, FSideHem)
        Else
            AddLineBP(CfHem, FSideHem)
        End If
        gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt
        If udtSetting.SeamAll > 0 Then
            If udtStyle.HemlineTreatment = 0 Then
                'draw the special hemline seam
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y
                dpP1.X = FSideHem.X - udtSetting.SeamAll
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = CfHem.X
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Mirror of the front helper for the back, with an extra branch for closure 6 that carries the
    ''' hem seam past CB.
    ''' </summary>
    Friend Sub DrawInfantSheathStraightBackHemline(ByVal CbHem As Point2d, ByVal BSideHem As Point2d, ByVal HemAllowance As Double)
        ' BExtension, as GetExtensions leaves it, sets how far the closure 6 hem seam reaches
        ' beyond CB.
        GetExtensions(FExtension, BExtension)
        If udtStyle.HemlineTreatment = 0 Or udtStyle.HemlineTreatment = 6 Then
            DrawHemline(CbHem, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If
        gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then
            If udtStyle.HemlineTreatment = 0 Then
                'draw the special hemline seam
                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y
                dpP1.X = BSideHem.X + udtSetting.SeamAll
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
                ' Closure 6 runs the allowance line past CB by BExtension plus SeamAll and closes
                ' it there. Otherwise it stops at CB and closes with a vertical at CB.
                If udtStyle.UClosure = 6 Then
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y - HemAllowance
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Else
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws a curved front hem for a flared skirt and records its arc length. With seams on, it
    ''' shifts the side seam outward by SeamAll and draws the hem allowance along it and across the
    ''' curve.
    ''' </summary>
    Friend Sub DrawInfantSheathFlaredFrontHemline(ByVal CfHem As Point2d, ByVal FArmDepth As Point2d, ByVal FSideHem As Point2d, ByVal HemAllowance As Double)

        ' The control point lies 3 toward the side from CF on the hem line, so the curve meets CF
        ' nearly flat.
        dpP1.X = CfHem.X - 3
        dpP1.Y = CfHem.Y
        DrawHemlineCurve(FSideHem, dpP1, CfHem)
        gdFHemline = LENGTHOFARC(FSideHem, dpP1, CfHem) + gdFHemlineExt
        If udtSetting.SeamAll > 0 Then

            'find the intersections
            Locate(FArmDepth, FSideHem, udtSetting.SeamAll, P0)
            Locate(FSideHem, FArmDepth, udtSetting.SeamAll, P1)

            'move p0 and p1
            LinePt(FArmDepth, P0, udtSetting.SeamAll, -gdRAngle, FArmDepth)
            LinePt(FSideHem, P1, udtSetting.SeamAll, gdRAngle, FSideHem)

            ' A negative distance places P0 HemAllowance past FSideHem along the shifted seam; the
            ' allowance curve ends there.
            Locate(FSideHem, FArmDepth, -HemAllowance, P0)
            DrawHemlineSeam(FSideHem, P0)

            'draw the special hemline seam
            dpP0.X = CfHem.X
            dpP0.Y = CfHem.Y - HemAllowance
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y - HemAllowance
            ' The allowance curve starts HemAllowance below CF and uses a control point 0.25
            ' toward the side.
            DrawHemlineSeamCurve(dpP0, dpP1, P0)
        End If

    End Sub
    ''' <summary>
    ''' Back mirror of the flared front helper. The control point is 3 toward +X from CB, the
    ''' shifted seam uses the opposite right-angle signs, and closure 6 adds the extension outline.
    ''' </summary>
    Friend Sub DrawInfantSheathFlaredBackHemline(ByVal CbHem As Point2d, ByVal BArmDepth As Point2d, ByVal BSideHem As Point2d, ByVal HemAllowance As Double)
        GetExtensions(FExtension, BExtension)
        dpP1.X = CbHem.X + 3
        dpP1.Y = CbHem.Y
        DrawHemlineCurve(CbHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
        If udtSetting.SeamAll > 0 Then

            'find the intersections
            Locate(BArmDepth, BSideHem, udtSetting.SeamAll, P0)
            Locate(BSideHem, BArmDepth, udtSetting.SeamAll, P1)

            LinePt(BArmDepth, P0, udtSetting.SeamAll, gdRAngle, BArmDepth)
            LinePt(BSideHem, P1, udtSetting.SeamAll, -gdRAngle, BSideHem)

            Locate(BSideHem, BArmDepth, -HemAllowance, P0)
            DrawHemlineSeam(BSideHem, P0)


            ' Both cases draw the same curved allowance. Closure 6 adds a box past CB of width
            ' BExtension plus SeamAll; other closures close with a vertical at CB.
            Select Case udtStyle.UClosure
                Case 6
                    'draw the special hemline seam
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X + 0.25
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, P0)

                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = CbHem.X - BExtension - udtSetting.SeamAll
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case Else
                    'draw the special hemline seam
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y - HemAllowance
                    dpP1.X = CbHem.X + 0.25
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeamCurve(dpP0, dpP1, P0)
                    dpP0.X = CbHem.X
                    dpP0.Y = CbHem.Y
                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
            End Select
        End If

    End Sub


    ''' <summary>
    ''' Sets the front skirt hem height and hem allowance from the style, draws the straight side
    ''' seam down from FArmDepth, then passes the hem points to the straight hemline helper.
    ''' </summary>
    Friend Sub InfantSheathStraightSkirtFront(ByVal FArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Select Case udtStyleText.UStyle
            Case "Yoked Dress"
                ' CInt rounds to the nearest whole number and sends halves to the even one.
                ' FArmDepth.Y 7.8 gives CInt(7.3) = 7; 7 gives CInt(6.5) = 6.
                FrontFinLength = CInt(FArmDepth.Y - 0.5)
                HemAllowance = udtSetting.SeamAll
            Case "Two Piece Dress"
                FrontFinLength = 0
                HemAllowance = udtSetting.SeamAll
            Case Else
                ' For other styles the hem lies FinLength below Y = 0. HemWidth is used only for
                ' treatment 0, the case where the helper draws the special hem seam.
                FrontFinLength = -udtSetting.FinLength
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        'Draw Side Fin
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        FSideHem.X = FArmDepth.X
        FSideHem.Y = FrontFinLength
        AddLineBP(FArmDepth, FSideHem)

        DrawInfantSheathStraightFrontHemline(CfHem, FSideHem, HemAllowance)


    End Sub
    ''' <summary>
    ''' Back mirror of the straight front setter; CbHem sits at X = -gdBodyWidth, and the layer and
    ''' colour are the back ones.
    ''' </summary>
    Friend Sub InfantSheathStraightSkirtBack(ByVal BArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 104)

        gActiveCAD.SetColor(-1, colUBack)


        Select Case udtStyleText.UStyle
            Case "Yoked Dress"
                BackFinLength = CInt(BArmDepth.Y - 0.5)
                HemAllowance = udtSetting.SeamAll
            Case "Two Piece Dress"
                BackFinLength = 0
                HemAllowance = udtSetting.SeamAll
            Case Else
                BackFinLength = -udtSetting.FinLength
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If
        End Select

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        AddLineBP(BArmDepth, BSideHem)

        DrawInfantSheathStraightBackHemline(CbHem, BSideHem, HemAllowance)
    End Sub

    ''' <summary>
    ''' Sets the front flared skirt's hem level and allowance, swings the side hem point outward by
    ''' the HemFlare angle about FArmDepth, then calls the flared hemline helper.
    ''' </summary>
    Friend Sub InfantSheathFlaredSkirtFront(ByVal FArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        'Set defaults
        If udtSetting.HemFlare = 0 Then udtSetting.HemFlare = 2  ' 2" is default
        FrontFinLength = -udtSetting.FinLength
        If udtStyle.HemlineTreatment > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        'Draw Side Fin
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        FSideHem.X = FArmDepth.X
        FSideHem.Y = FrontFinLength
        ' The angle comes from INCHtoRAD for the HemFlare distance along this seam. LinePt keeps
        ' the seam length and rotates by -dAngle; the back uses +dAngle to mirror it.
        dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(FArmDepth, FSideHem)
        LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
        AddLineBP(FArmDepth, FSideHem)

        DrawInfantSheathFlaredFrontHemline(CfHem, FArmDepth, FSideHem, HemAllowance)

    End Sub
    ''' <summary>
    ''' Back mirror of the flared front setter. It reads HemFlare as the shared settings hold it,
    ''' without the zero-to-2 default.
    ''' </summary>
    Friend Sub InfantSheathFlaredSkirtBack(ByVal BArmDepth As Point2d)

        gActiveCAD.SetLayer(-1, 104)

        gActiveCAD.SetColor(-1, colUBack)


        BackFinLength = -udtSetting.FinLength
        If udtStyle.HemlineTreatment > 0 Then
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
        LegLength = LINELENGTH(BArmDepth, BSideHem)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        AddLineBP(BArmDepth, BSideHem)

        DrawInfantSheathFlaredBackHemline(CbHem, BArmDepth, BSideHem, HemAllowance)


    End Sub

    ''' <summary>
    ''' Draws the front crawler crotch finish below the fin line: a 1.5 CF extension, a curved leg
    ''' edge from a third of the way to the side up to the side seam, and a hemline with a band 0.5
    ''' deep beneath it.
    ''' </summary>
    Friend Sub InfantCrawlerFront(ByVal FrontFinLength As Double, ByVal FArmDepth As Point2d)


        dpP0.X = 0
        dpP0.Y = FrontFinLength
        dpP1.X = 0
        dpP1.Y = FrontFinLength - 1.5
        ' Closure 0 draws the extension in CF style; any other closure gets a plain line.
        Select Case udtStyle.UClosure
            Case 0
                DrawCF(dpP0, dpP1)

            Case Else
                AddLineBP(dpP0, dpP1)
        End Select

        'Draw Hemline
        '-----------------------------------------------------------
        dpP0.X = (FArmDepth.X) / 3
        dpP0.Y = FrontFinLength - 1
        dpP1.X = FArmDepth.X + 0.25
        dpP1.Y = FrontFinLength
        dpP2.X = FArmDepth.X
        dpP2.Y = FrontFinLength
        AddArcBP(dpP0, dpP1, dpP2)
        ' P0 is the point LocatePtArc gives on that arc for 1; its X sets where the band's bottom
        ' edge ends.
        LocatePtArc(dpP0, dpP1, dpP2, 1, P0)
        dpP1.X = FArmDepth.X
        dpP1.Y = FrontFinLength
        AddLineBP(FArmDepth, dpP1)

        ' Hemline from CF to the arc's start, then the band's short side down to P0.X at 1.5 below
        ' and its bottom edge back to CF.
        dpP0.X = 0
        dpP0.Y = FrontFinLength - 1
        dpP1.X = (FArmDepth.X) / 3
        dpP1.Y = FrontFinLength - 1
        DrawHemline(dpP0, dpP1)


        dpP0.X = (FArmDepth.X) / 3
        dpP0.Y = FrontFinLength - 1
        dpP1.X = P0.X
        dpP1.Y = FrontFinLength - 1.5
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FrontFinLength - 1.5
        dpP1.X = P0.X
        dpP1.Y = FrontFinLength - 1.5
        AddLineBP(dpP0, dpP1)

    End Sub
    Friend Sub InfantCrawlerBack(ByVal BackFinLength As Double, ByVal BArmDepth As Point2d)

        Dim LSideCrotchPt As Point2d, RSideCrotchPt As Point2d  'These points are used to set the length of the back crotch better match the length of the front crotch

        LSideCrotchPt.X = -gdBodyWidth
        LSideCrotchPt.Y = BackFinLength - 3
        ' Measured from CB toward the side. With gdBodyWidth 10 and BArmDepth.X -6 this is -(10 -
        ' 2) = -8.
        RSideCrotchPt.X = -(gdBodyWidth - Math.Abs((BArmDepth.X) / 3))
        RSideCrotchPt.Y = BackFinLength - 3

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        dpP1.X = LSideCrotchPt.X
        dpP1.Y = LSideCrotchPt.Y - 0.5
        ' CB edge from the fin line down to 0.5 below the crotch line.
        DrawCB(dpP0, dpP1)

        dpP1.X = BArmDepth.X - 0.25
        dpP1.Y = BackFinLength
        dpP2.X = BArmDepth.X
        dpP2.Y = BackFinLength
        ' The control point 0.25 from the side toward CB makes the curve meet the side level, as
        ' on the front.
        AddArcBP(RSideCrotchPt, dpP1, dpP2)
        LocatePtArc(RSideCrotchPt, dpP1, dpP2, 1, P0)
        dpP1.X = BArmDepth.X
        dpP1.Y = BackFinLength
        AddLineBP(BArmDepth, dpP1)

        DrawMarkings(LSideCrotchPt, RSideCrotchPt)

        dpP0.X = LSideCrotchPt.X
        dpP0.Y = LSideCrotchPt.Y - 0.5
        dpP1.X = P0.X
        dpP1.Y = RSideCrotchPt.Y - 0.5
        ' Bottom edge of the band, 0.5 below the crotch line, from CB to the X of the arc point
        ' P0; the next line closes it up to RSideCrotchPt.
        DrawCB(dpP0, dpP1)

        AddLineBP(RSideCrotchPt, dpP1)

    End Sub


    ''' <summary>
    ''' Finds the front slack leg's hem points. The inseam end lies on a vertical just inside the
    ''' crotch extension. The side seam end is where a horizontal hem through it meets the line from
    ''' the raised side hip down to the grain point at hem level. Both points are returned through
    ''' the ByRef arguments.
    ''' </summary>
    Friend Sub InfantSlackFrontPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        ' Passes the module points and lengths to GetInfantPantDimensions, which supplies the
        ' values the following lines read.
        GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
     FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt) 'find the Crotch ext by finding P0 and P1
        'LOCATE PT FCrotchExt between FMidHip and CrotchPt
        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = CrotchPt.Y - FCrotchExt
        dpP1.X = FCrotchExt - 0.75
        dpP1.Y = 0
        Locate(dpP0, dpP1, (udtSetting.PantsFinLength) - FCrotchExt, Inseam)
        ' P2 lies 20 to the left at the same height, making Inseam–P2 a horizontal hem line long
        ' enough to cross the side seam line.
        P2.X = Inseam.X - 20
        P2.Y = Inseam.Y
        P0.X = FSideHip.X
        P0.Y = (SideWaist.Y) + udtSetting.SsDrop
        'find point directly below the SideHip  at hem level to draw the Grain Line
        P1.X = FSideHip.X + FGrain + FHem / 2
        P1.Y = 0
        FindInt(Inseam, P2, P0, P1, Ss)

        ' Side seam length from the raised hip point to Ss; the back routine does not set this
        ' global.
        gdPantSsLength = LINELENGTH(P0, Ss)

    End Sub

    ''' <summary>
    ''' Back mirror of the front slack length finder. The vertical sits at the back crotch
    ''' extension, and Inseam is moved 0.75 toward +X after Locate.
    ''' </summary>
    Friend Sub InfantSlackBackPantLength(ByRef Ss As Point2d, ByRef Inseam As Point2d)
        GetInfantPantDimensions(CfWaistPt, CbWaistPt, SideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, _
        FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt) 'find the Crotch ext by finding P0 and P1
        'LOCATE PT FCrotchExt between FMidHip and CrotchPt
        dpP0.X = -(gdBodyWidth + BCrotchExt)
        ' The top of this vertical uses CrotchPt.Y and FCrotchExt as the front does, so both
        ' inseam points come out at the same height.
        dpP0.Y = CrotchPt.Y - FCrotchExt
        dpP1.X = -(gdBodyWidth + BCrotchExt)
        dpP1.Y = 0
        Locate(dpP0, dpP1, (udtSetting.PantsFinLength) - FCrotchExt, Inseam)
        Inseam.X = Inseam.X + 0.75
        P2.X = Inseam.X - 20
        P2.Y = Inseam.Y

        P0.X = BSideHip.X
        P0.Y = (BSideWaist.Y) + udtSetting.SsDrop

        'find point directly below the SideHip  at hem level -BGrain to draw the Grain Line
        P1.X = BSideHip.X - BGrain + BHem / 2
        P1.Y = 0

        FindInt(Inseam, P2, P0, P1, Ss)

    End Sub

    ''' <summary>
    ''' Draws a straight front hem between the given points and stores its length as gdFHemline.
    ''' </summary>
    Friend Sub DrawInfantPantsFrontHemline(ByVal Ss As Point2d, ByVal Inseam As Point2d)
        AddLineBP(Ss, Inseam)
        gdFHemline = LINELENGTH(Ss, Inseam)

    End Sub

    ''' <summary>
    ''' Draws a straight back hem between the given points and stores its length as gdBHemline.
    ''' </summary>
    Friend Sub DrawInfantPantsBackHemline(ByVal Ss As Point2d, ByVal Inseam As Point2d)
        AddLineBP(Ss, Inseam)
        gdBHemline = LINELENGTH(Ss, Inseam)

    End Sub

    ''' <summary>
    ''' Draws the front slack leg's side seam, inseam curve and hem, and records the hem length.
    ''' </summary>
    Friend Sub DrawInfantPantsFrontSSInseam(ByVal FSideHip As Point2d, ByVal FCrotchExt As Double, ByVal CrotchPt As Point2d, ByVal Ss As Point2d, ByVal Inseam As Point2d)
        ' The straight side seam is skipped for the "Pants" style.
        If udtStyleText.UStyle <> "Pants" Then AddLineBP(FSideHip, Ss)
        ' The inseam curve runs from the crotch extension at crotch height to Inseam, via a
        ' control point 0.25 above Inseam so it reaches the hem nearly vertically.
        dpP0.X = FCrotchExt
        dpP0.Y = CrotchPt.Y
        dpP1.X = Inseam.X
        dpP1.Y = Inseam.Y + 0.25
        AddArcBP(dpP0, dpP1, Inseam)

        'add the hemline
        Select Case udtStyle.PantsHemline
            Case 0
                DrawHemline(Ss, Inseam)
            Case 2
                AddLineBP(Ss, Inseam)
        End Select

        gdFHemline = LINELENGTH(Ss, Inseam)

    End Sub

    ''' <summary>
    ''' Back mirror of the front side seam and inseam routine. It also totals both hems into
    ''' gdRuffleLength.
    ''' </summary>
    Friend Sub DrawInfantPantsBackSSInseam(ByVal BSideHip As Point2d, ByVal BCrotchPt As Point2d, ByVal Ss As Point2d, ByVal Inseam As Point2d)

        If udtStyleText.UStyle <> "Pants" Then AddLineBP(BSideHip, Ss)

        dpP1.X = Inseam.X
        dpP1.Y = Inseam.Y + 0.25
        ' The back curve is drawn from Inseam toward BCrotchPt, opposite to the front's direction,
        ' with the same 0.25 control offset.
        AddArcBP(Inseam, dpP1, BCrotchPt)

        Select Case udtStyle.PantsHemline
            Case 0
                DrawHemline(Ss, Inseam)
            Case 2
                AddLineBP(Ss, Inseam)
        End Select

        gdBHemline = LINELENGTH(Ss, Inseam)
        ' Reads gdFHemline, so DrawInfantPantsFrontSSInseam must run first for the ruffle length
        ' to include the current front hem.
        gdRuffleLength = gdFHemline + gdBHemline

    End Sub

End Module
