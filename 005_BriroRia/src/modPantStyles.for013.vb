' modPantStyles routines of modPantStyles.vb that 013 also compile (linked).
Imports System.Reflection

Partial Module modPantStyles

    ''' <summary>
    ''' Draws a Dojo pant as two straight casing-topped pieces: the front on layer 108 and the back
    ''' on layer 112. They share one frame with the hem at Y 0, the centre front at X 0 and the
    ''' centre back at -gdBodyWidth. Afterwards it adds seam allowances and labels, moves the pieces
    ''' apart, and draws the gusset and placket pieces. Any exception goes to GeneralError with the
    ''' method name, and the remaining steps are skipped.
    ''' </summary>
    Friend Sub DojoPants()

        Try

            Dim B0, B1, B2, B3 As Point2d
            Dim FHalfHip As Double

            ' FHalfHip is a quarter of the eased hip and sets each piece's width. For example,
            ' HipCir 38 and HipEase 2 give 40 / 4 = 10.
            FHalfHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0

            'Draw Pants From Center
            CfWaistPt.X = 0.0 : CfWaistPt.Y = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2.0
            ' The waist line at CfWaistPt.Y lies finished length + crotch depth + crotch ease +
            ' two waistband widths above the hem, so the casing height is part of the piece.
            FSideWaist.X = -FHalfHip : FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X : FSideHip.Y = CfWaistPt.Y - udtSetting.HipDepth
            ' The front crotch extension is a quarter of FHalfHip plus the FCrotchExt setting: 10
            ' / 4 = 2.5 plus the setting in the example. The back uses half, 5 plus BCrotchExt,
            ' giving the back the longer crotch reach.
            FCrotchExt = (FHalfHip / 4.0) + udtSetting.FCrotchExt
            FCrotchPt.X = FCrotchExt : FCrotchPt.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            ' FMidCrotch is on the centre front, as far above the crotch level as the extension is
            ' long, so the crotch curve spans a square of side FCrotchExt.
            FMidCrotch.X = CfWaistPt.X : FMidCrotch.Y = FCrotchPt.Y + FCrotchExt
            ' B0 to B3 are hem points at Y 0. They sit under the front side, the front crotch
            ' extension, the back side and the back crotch extension, and the vertical side and
            ' inseam lines run down to them.
            B0.X = FSideWaist.X : B0.Y = 0.0
            B2.X = FCrotchExt : B2.Y = 0.0

            ' The back has its centre back at -gdBodyWidth, its side FHalfHip to the right, and
            ' its crotch reach BCrotchExt to the left.
            CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = CfWaistPt.Y
            BSideWaist.X = CbWaistPt.X + FHalfHip : BSideWaist.Y = CbWaistPt.Y
            BSideHip.X = BSideWaist.X : BSideHip.Y = CbWaistPt.Y - udtSetting.HipDepth
            BCrotchExt = (FHalfHip / 2) + udtSetting.BCrotchExt
            BCrotchPt.X = -(gdBodyWidth + BCrotchExt) : BCrotchPt.Y = CbWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase)
            BMidCrotch.X = CbWaistPt.X : BMidCrotch.Y = BCrotchPt.Y + BCrotchExt
            B1.X = BSideWaist.X : B1.Y = 0.0
            ' B3 is the back inseam hem point below the back crotch extension.
            B3.X = CbWaistPt.X - BCrotchExt : B3.Y = 0.0

            'Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            AddLineBP(FSideWaist, B0)
            FilledRectangleMarking(FSideHip)
            AddLineBP(B2, B0)

            '   Draw Crotch Seam
            AddLineBP(FCrotchPt, B2)
            ' The curve's middle point sits a quarter of the extension in from the centre and
            ' above the crotch level. LENGTHOFARC gives its length, which is added to the straight
            ' centre-front line to make gdFCrotchLength.
            dpP1.X = FCrotchExt / 4.0 : dpP1.Y = FCrotchPt.Y + FCrotchExt / 4.0
            AddArcBP(FMidCrotch, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidCrotch, dpP1, FCrotchPt)
            AddLineBP(CfWaistPt, FMidCrotch)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidCrotch) + LegLength
            ' The front grainline starts 3 in from the side and 2 below the waist, and runs down
            ' to 2 above the hem.
            dpP0.X = FSideWaist.X + 3 : dpP0.Y = FSideWaist.Y - 2
            dpP1.X = dpP0.X : dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            'Draw Back Casing
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            AddLineBP(BSideWaist, B1)
            FilledRectangleMarking(BSideHip)
            AddLineBP(B3, B1)

            '   Draw Crotch Seam
            AddLineBP(BCrotchPt, B3)
            dpP1.X = CbWaistPt.X - BCrotchExt / 4.0 : dpP1.Y = BCrotchPt.Y + BCrotchExt / 4.0
            AddArcBP(BMidCrotch, dpP1, BCrotchPt)
            LegLength = LENGTHOFARC(BMidCrotch, dpP1, BCrotchPt)
            AddLineBP(CbWaistPt, BMidCrotch)
            gdBCrotchLength = LINELENGTH(CbWaistPt, BMidCrotch) + LegLength
            dpP0.X = BSideWaist.X - 3 : dpP0.Y = BSideWaist.Y - 2
            dpP1.X = dpP0.X : dpP1.Y = B3.Y + 2
            DrawGrainline(dpP0, dpP1)

            'Add Seam Allowances
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)
            ' Each piece gets allowances only when SeamAll is positive, and before the pieces are
            ' moved apart.
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

            'Draw Pattern Pieces Name
            dpP0.X = CfWaistPt.X - 4 : dpP0.Y = CfWaistPt.Y - 2
            ' gsPieceName is set right before each text call, which takes only a position and a
            ' layer. The front uses DrawStyleText and the back uses DrawText.
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
            dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CbWaistPt.Y - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            '   Separate Pattern Pieces
            dpP0.X = 8 : dpP0.Y = 0
            Call SeparatePieces(109, dpP0)
            ' The back piece on layer 112 is moved 8 to the left.
            dpP0.X = -8 : dpP0.Y = 0
            Call SeparatePieces(112, dpP0)

            ' The gusset and placket pieces are drawn after the main pieces are placed. They take
            ' no arguments, so any sizes they need come from shared state.
            Call CrotchGusset()
            Call PantLegGusset()
            Call BiasPlacket()

        Catch ex As Exception
            ' The method name comes from reflection, so the error report names the routine that
            ' failed.
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a work-out pant as straight front and back pieces with a casing above the waist, in
    ''' the same frame as DojoPants. The sizes go into shared fields (SideLength, FHip, BHip and the
    ''' crotch extensions) that the drawing steps read. The crotch lengths are stored in
    ''' gdFCrotchLength and gdBCrotchLength.
    ''' </summary>
    Friend Sub WorkOutPants()

        Dim SeamTop As Double

        Try

            'Get Parameters
            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2.0
            ' CFront, CBack and Sideseam are all the full side length, so the centre and side
            ' waists are level.
            CFront = SideLength
            CBack = SideLength
            Sideseam = SideLength
            ' The front is a quarter of the eased hip plus 0.25 plus a further 5, and the back is
            ' a quarter minus 0.25. With a 40 eased hip that gives 15.25 front and 9.75 back.
            ' Waist equals hip, so the side seams are vertical.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 + 0.25 + 5.0
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 - 0.25
            FWaist = FHip
            BWaist = BHip
            ' The crotch extensions come from the quarters without the extra 5: a quarter of 10.25
            ' for the front and half of 9.75 for the back. That is 2.5625 and 4.875 before the
            ' settings are added.
            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4.0 + 0.25) / 4.0 + udtSetting.FCrotchExt
            BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4.0 - 0.25) / 2.0 + udtSetting.BCrotchExt
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' SeamTop is the height drawn above the waist. A jumpsuit gets just the seam
            ' allowance; other garments get two waistband widths + seam allowance + 0.125.
            Select Case giGarmentType
                Case eGarmentLayerType.Jumpsuit
                    SeamTop = udtSetting.SeamAll
                Case Else
                    SeamTop = udtSetting.WaistbandWidth * 2.0 + udtSetting.SeamAll + 0.125
            End Select

            '   Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            dpP0.X = 0.0 : dpP0.Y = CFront + SeamTop
            dpP1.X = -FWaist : dpP1.Y = SideLength + SeamTop
            AddLineBP(dpP0, dpP1)
            dpP0.X = 0.0 : dpP0.Y = CFront + SeamTop
            dpP1.X = 0.0 : dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)
            dpP0.X = -FWaist : dpP0.Y = CFront + SeamTop
            dpP1.X = -FWaist : dpP1.Y = CFront
            AddLineBP(dpP0, dpP1)
            ' These are marking lines near the front side, not cut edges. There is a vertical 5 in
            ' from the side, from the casing top to 5 below the waist; short 2-long verticals at 7
            ' and 9 in; and horizontals 2 below the waist.
            dpP0.X = -(FWaist - 5) : dpP0.Y = CFront + SeamTop
            dpP1.X = -(FWaist - 5) : dpP1.Y = CFront - 5.0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -(FWaist - 7) : dpP0.Y = CFront
            dpP1.X = -(FWaist - 7) : dpP1.Y = CFront - 2.0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -(FWaist - 5) : dpP0.Y = CFront - 2.0
            dpP1.X = -(FWaist - 7) : dpP1.Y = CFront - 2.0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -(FWaist - 9) : dpP0.Y = CFront
            dpP1.X = -(FWaist - 9) : dpP1.Y = CFront - 2.0
            DrawMarkings(dpP0, dpP1)
            dpP0.X = 0.0 : dpP0.Y = CFront - 2.0
            dpP1.X = -(FWaist - 9) : dpP1.Y = CFront - 2.0
            DrawMarkings(dpP0, dpP1)

            '   Draw Side Casing
            dpP0.X = 0.0 : dpP0.Y = CFront
            ' The waistline is only marked, because the casing above it continues the piece.
            dpP1.X = -FWaist : dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1)
            dpP0.X = -FWaist : dpP0.Y = SideLength
            ' The side seam runs straight down from waist to hem, because FWaist equals FHip.
            dpP1.X = -FHip : dpP1.Y = 0.0
            AddLineBP(dpP0, dpP1)
            dpP0.X = -FHip + FHip / 2.0 : dpP0.Y = SideLength - 2.0
            dpP1.X = -FHip + FHip / 2.0 : dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)

            '   Draw Hemline
            dpP0.X = -FHip : dpP0.Y = 0.0
            ' The hem runs from the side out to the crotch extension. The inseam then rises
            ' straight up to the crotch level, Sideseam - Crotch above the hem.
            dpP1.X = FCrotchExt : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = FCrotchExt : dpP0.Y = 0.0
            dpP1.X = FCrotchExt : dpP1.Y = Sideseam - Crotch
            Call AddLineBP(dpP0, dpP1)

            '   Draw Crotch Curve
            dpP0.X = 0.0 : dpP0.Y = Sideseam - Crotch + FCrotchExt
            ' The front crotch curve starts on the centre front FCrotchExt above the crotch level,
            ' passes a point a quarter of the extension in and up, and ends at the inseam top. Its
            ' length joins the straight centre-front line in gdFCrotchLength.
            dpP1.X = FCrotchExt / 4.0 : dpP1.Y = Sideseam - Crotch + FCrotchExt / 4.0
            dpP2.X = FCrotchExt : dpP2.Y = Sideseam - Crotch
            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '   Draw Crotch Seam
            dpP0.X = 0.0 : dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = 0.0 : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            'Draw Pattern Pieces Name
            dpP0.X = -FWaist / 2.0 : dpP0.Y = CFront - 5
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            '   Draw Back Casing
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            ' In the back casing, the side is at -(gdBodyWidth - BHip) and the centre back at
            ' -gdBodyWidth, with the same SeamTop height as the front.
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = SideLength + SeamTop
            dpP1.X = -gdBodyWidth : dpP1.Y = SideLength + SeamTop
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = SideLength + SeamTop
            dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -gdBodyWidth : dpP0.Y = SideLength + SeamTop
            dpP1.X = -gdBodyWidth : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            ' The back inseam is a vertical BCrotchExt beyond the centre back, from the hem up to
            ' the crotch level.
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = Sideseam - Crotch
            Call AddLineBP(dpP0, dpP1)

            '   Draw Crotch Curve
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = Sideseam - Crotch
            ' The back crotch curve leaves the inseam top toward a control point 0.25 inward at
            ' the same height. It ends on the centre back HipDepth below the waist, where a
            ' straight line continues to the waist.
            dpP1.X = -(gdBodyWidth + BCrotchExt) + 0.25 : dpP1.Y = Sideseam - Crotch
            dpP2.X = -gdBodyWidth : dpP2.Y = CBack - udtSetting.HipDepth
            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '   Draw Crotch Seam
            dpP0.X = -gdBodyWidth : dpP0.Y = CBack - udtSetting.HipDepth
            dpP1.X = -gdBodyWidth : dpP1.Y = CBack
            Call AddLineBP(dpP0, dpP1)
            gdBCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength
            dpP0.X = -gdBodyWidth : dpP0.Y = CBack
            dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = SideLength
            DrawMarkings(dpP0, dpP1)
            ' The back grainline is 7 left of the back side seam, from 5 below the waist to 2
            ' above the hem.
            dpP0.X = -(gdBodyWidth - BHip) - 7 : dpP0.Y = SideLength - 5
            dpP1.X = -(gdBodyWidth - BHip) - 7 : dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)

            '   Draw Hemline
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = 0.0
            ' The back side seam runs from hem to waist; the casing side lines drawn above carry
            ' it to the top.
            dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)

            'Add Seam Allowances
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

            'Draw Pattern Piece Name
            dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CFront - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            'Separate Pattern Pieces
            dpP0.X = -15.0 : dpP0.Y = 0.0
            ' Only the back is moved, 15 to the left; the front stays where it was drawn.
            Call SeparatePieces(112, dpP0)

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the same straight pieces as WorkOutPants, without the extra 5 on the front width. It
    ''' also records waist and hem lengths in gdFWaistLength, gdFrontWaist, gdFHemline and their
    ''' back counterparts for other code to read.
    ''' </summary>
    Friend Sub SweatPants()

        ' The local SeamAll is the casing height above the waist, not the seam allowance. The
        ' allowance checks further down still read udtSetting.SeamAll.
        Dim SeamAll As Double

        Try

            'Get Parameters
            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2.0
            CFront = SideLength
            CBack = SideLength
            Sideseam = SideLength
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 + 0.25
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 - 0.25
            FWaist = FHip
            BWaist = BHip
            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4.0 + 0.25) / 4.0 + udtSetting.FCrotchExt
            BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4.0 - 0.25) / 2.0 + udtSetting.BCrotchExt
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' Jumpsuits rise only one seam allowance above the waist; other garments rise two
            ' waistband widths.
            Select Case giGarmentType
                Case eGarmentLayerType.Jumpsuit
                    SeamAll = udtSetting.SeamAll
                Case Else
                    SeamAll = udtSetting.WaistbandWidth * 2.0
            End Select

            '   Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            dpP0.X = 0.0 : dpP0.Y = CFront + SeamAll
            dpP1.X = -FWaist : dpP1.Y = SideLength + SeamAll
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = 0.0 : dpP0.Y = CFront + SeamAll
            dpP1.X = 0.0 : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -FWaist : dpP0.Y = CFront + SeamAll
            dpP1.X = -FWaist : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            ' The front waistline is marked rather than cut, and its length is stored twice, as
            ' gdFWaistLength and gdFrontWaist.
            dpP0.X = 0.0 : dpP0.Y = CFront
            dpP1.X = -FWaist : dpP1.Y = SideLength
            Call DrawMarkings(dpP0, dpP1)
            gdFWaistLength = LINELENGTH(dpP0, dpP1)
            gdFrontWaist = gdFWaistLength

            '   Draw Side Casing
            dpP0.X = -FWaist : dpP0.Y = SideLength
            dpP1.X = -FHip : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -FHip + FHip / 2.0 : dpP0.Y = SideLength - 2.0
            dpP1.X = -FHip + FHip / 2.0 : dpP1.Y = 2.0
            Call DrawGrainline(dpP0, dpP1)

            '   Draw Hemline
            dpP0.X = -FHip : dpP0.Y = 0.0
            dpP1.X = FCrotchExt : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            ' gdFHemline runs from the side seam to the crotch extension. With a 40 eased hip and
            ' a zero FCrotchExt setting it is 10.25 + 2.5625 = 12.8125.
            gdFHemline = LINELENGTH(dpP0, dpP1)
            dpP0.X = FCrotchExt : dpP0.Y = 0.0
            dpP1.X = FCrotchExt : dpP1.Y = Sideseam - Crotch
            Call AddLineBP(dpP0, dpP1)

            '   Draw Crotch Curve
            dpP0.X = 0.0 : dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = FCrotchExt / 4.0 : dpP1.Y = Sideseam - Crotch + FCrotchExt / 4.0
            dpP2.X = FCrotchExt : dpP2.Y = Sideseam - Crotch
            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '   Draw Crotch Seam
            dpP0.X = 0.0 : dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = 0.0 : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            'Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CFront - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            '   Draw Back Casing
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = SideLength + SeamAll
            dpP1.X = -gdBodyWidth : dpP1.Y = SideLength + SeamAll
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = SideLength + SeamAll
            dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -gdBodyWidth : dpP0.Y = SideLength + SeamAll
            dpP1.X = -gdBodyWidth : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = Sideseam - Crotch
            Call AddLineBP(dpP0, dpP1)

            '   Draw Crotch Curve
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = Sideseam - Crotch
            dpP1.X = -(gdBodyWidth + BCrotchExt) + 0.25 : dpP1.Y = Sideseam - Crotch
            dpP2.X = -gdBodyWidth : dpP2.Y = CBack - udtSetting.HipDepth
            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '   Draw Crotch Seam
            dpP0.X = -gdBodyWidth : dpP0.Y = CBack - udtSetting.HipDepth
            dpP1.X = -gdBodyWidth : dpP1.Y = CBack
            Call AddLineBP(dpP0, dpP1)
            gdBCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            dpP0.X = -gdBodyWidth : dpP0.Y = CBack
            dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = SideLength
            Call DrawMarkings(dpP0, dpP1)
            ' The back waist length is measured along the marked waistline, from the centre back
            ' to the back side.
            gdBWaistLength = LINELENGTH(dpP0, dpP1)
            gdBackWaist = gdBWaistLength

            dpP0.X = -(gdBodyWidth - BHip) - 7 : dpP0.Y = SideLength - 5
            dpP1.X = -(gdBodyWidth - BHip) - 7 : dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            '   Draw Hemline
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - BHip) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            ' gdBHemline spans from the back side to the back inseam, so it is BHip + BCrotchExt
            ' long.
            gdBHemline = LINELENGTH(dpP0, dpP1)

            'Add Seam Allowances
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

            'Draw Pattern Piece Name
            dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CFront - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            'Separate Pattern Pieces
            dpP0.X = -8 : dpP0.Y = 0.0
            ' The back is moved 8 to the left.
            Call SeparatePieces(112, dpP0)

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the front of a split-leg pant as two pieces. The upper front on layer 108 is cut off
    ''' at a shorts length; the lower front on layer 109 runs from that split down to the full hem.
    ''' Both use the split points ShortsSS and ShortsInseam, which stay in shared state.
    ''' ShortsHem.Y, set here, is read by SplitLegPantsBack for its split height.
    ''' </summary>
    Friend Sub SplitLegPantsFront()

        Try

            'Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' GetPantDimensions fills the shared front and back body points. SlackFrontPantLength
            ' then gives the hem points Ss and Inseam, and GetFrontKneeLine uses them to give the
            ' knee points, so the three run in this order.
            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                   FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            Call SlackFrontPantLength(Ss, Inseam)
            Call GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' The shorts inseam length is reset from the defaults on each call, overwriting any
            ' value in udtSetting.
            udtSetting.ShortsInseamLength = udtDefault.PantShortsLen
            ' The front placket is two button widths + 0.375 + a seam allowance. For example, 2 ×
            ' 0.75 + 0.375 + 0.5 = 2.375.
            dFPlacketWidth = udtSetting.ButtonWidth * 2.0 + 0.375 + udtSetting.SeamAll
            FMidSideHip.X = FSideHip.X : FMidSideHip.Y = FSideHip.Y + 0.25
            Select Case udtStyle.PantLegStyle
                ' For leg styles 2 and 4 the split is measured down the side seam. P0 is where the
                ' side seam crosses the crotch level, and ShortsSS lies ShortsInseamLength further
                ' toward Ss. ShortsInseam is where the line from a point just inside the crotch
                ' extension to the inseam hem meets the level of ShortsSS.
                Case 2, 4
                    dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                    dpP1.X = dpP0.X : dpP1.Y = FCrotchPt.Y
                    Call FindInt(dpP0, Ss, FCrotchPt, dpP1, P0)
                    Call Locate(P0, Ss, udtSetting.ShortsInseamLength, ShortsSS)
                    dpP0.X = FCrotchExt - 0.5 : dpP0.Y = FCrotchPt.Y - FCrotchExt / 2.0
                    dpP2.X = ShortsSS.X + 1 : dpP2.Y = ShortsSS.Y
                    Call FindInt(dpP0, Inseam, ShortsSS, dpP2, ShortsInseam)
                    ShortsInseam.Y = ShortsSS.Y
                ' Other leg styles measure along the inseam. If the knee is above the split, the
                ' crotch-to-knee arc length is subtracted and the rest is measured from the knee
                ' toward the hem. Otherwise the split is placed on the crotch-to-knee arc itself.
                ' ShortsSS is then where the side seam crosses the level of ShortsInseam.
                Case Else
                    If InseamAtKnee.Y > ShortsInseam.Y Then
                        dpP1.X = InseamAtKnee.X : dpP1.Y = InseamAtKnee.Y + 0.25
                        ' For example, ShortsInseamLength 9 with a 6-long crotch-to-knee arc
                        ' leaves 3 to measure from InseamAtKnee toward Inseam.
                        LegLength = LENGTHOFARC(FCrotchPt, dpP1, InseamAtKnee)
                        Call Locate(InseamAtKnee, Inseam, udtSetting.ShortsInseamLength - LegLength, ShortsInseam)
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                        dpP1.X = ShortsInseam.X - 1 : dpP1.Y = ShortsInseam.Y
                        Call FindInt(SsAtKnee, Ss, ShortsInseam, dpP1, ShortsSS)
                        ShortsSS.Y = ShortsInseam.Y
                    Else
                        dpP1.X = InseamAtKnee.X : dpP1.Y = InseamAtKnee.Y + 0.25
                        Call LocatePtArc(FCrotchPt, dpP1, InseamAtKnee, udtSetting.ShortsInseamLength, ShortsInseam)
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                        dpP1.X = ShortsInseam.X - 1 : dpP1.Y = ShortsInseam.Y
                        Call FindInt(dpP0, SsAtKnee, ShortsInseam, dpP1, ShortsSS)
                        ShortsSS.Y = ShortsInseam.Y
                    End If
            End Select
            ' The split height is stored for SplitLegPantsBack.
            ShortsHem.Y = ShortsSS.Y

            ' Waist styles 3 and 10 use a casing; the others draw the waistline with 0 to 3 front
            ' darts.
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    Select Case udtStyle.NumFWaistDarts
                        Case 0
                            ' A seated figure with a centre-front drop gets a waistline of two
                            ' arcs meeting at its midpoint, each bowed 0.25 at its outer end.
                            ' gdFWaistLength is the sum of both arc lengths.
                            If udtMeas.SeatedFigure And udtSetting.CfDrop > 0.0 Then
                                Call LocateMid(CfWaistPt, FSideWaist, dpP0)
                                dpP1.X = FSideWaist.X + 0.25 : dpP1.Y = FSideWaist.Y
                                Call AddArcBP(FSideWaist, dpP1, dpP0)
                                gdFWaistLength = LENGTHOFARC(FSideWaist, dpP1, dpP0)
                                dpP1.X = CfWaistPt.X - 0.25 : dpP1.Y = CfWaistPt.Y
                                Call AddArcBP(CfWaistPt, dpP1, dpP0)
                                gdFWaistLength = gdFWaistLength + LENGTHOFARC(CfWaistPt, dpP1, dpP0)
                            Else
                                Call AddLineBP(CfWaistPt, FSideWaist)
                                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                            End If
                        Case 1
                            Call DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                        Case 2
                            Call DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                        Case 3
                            Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
                    End Select
            End Select

            ' With WaistFit 3 the side from waist to hip is straight, and it is only marked when
            ' the closure is a button. Otherwise it is an arc bowed 0.25 above the hip point.
            Select Case udtStyle.WaistFit
                Case 3
                    If udtStyle.LClosure <> eClosureLineBuilder.Button Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        DrawMarkings(FSideWaist, FSideHip)
                    End If
                Case Else
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            ' Seated figures get a crotch tuck, button closures get the front side closure, and
            ' the hip point gets a filled rectangle mark.
            If udtMeas.SeatedFigure Then Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtStyle.LClosure = eClosureLineBuilder.Button Then Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            FilledRectangleMarking(FSideHip)
            ' Below the hip, the side seam continues 1 + HipShape down. For Side Placket it is
            ' only marked, and the cut edge is the placket line drawn dFPlacketWidth further out.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(FSideHip, dpP1)
            Else
                AddLineBP(FSideHip, dpP1)
            End If
            ' The front crotch seam is the arc from mid hip through FMidCrotch to the crotch
            ' point, plus the straight centre-front line. With a zip the line is only marked, and
            ' CutOnFlyFront runs later.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                Case eClosureLineBuilder.Zip
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The upper inseam is an arc from the crotch point to the split, bowed 0.25 above the
            ' split point.
            dpP1.X = ShortsInseam.X : dpP1.Y = ShortsInseam.Y + 0.25
            AddArcBP(FCrotchPt, dpP1, ShortsInseam)
            ' With a gusset, a filled circle marks the point half of gdGussetLength along this arc
            ' from the crotch point, and the crotch point gets an open circle.
            If udtStyle.PantGusset Then
                Call LocatePtArc(FCrotchPt, dpP1, ShortsInseam, gdGussetLength / 2, P0)
                FilledCircleMarking(P0)
                CircleMarking(FCrotchPt)
            End If
            dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            ' When the knee is above the split, leg styles other than 2 and 4 draw the side seam
            ' as two lines through the knee point. Otherwise it is one line from below the hip to
            ' the split.
            If InseamAtKnee.Y > ShortsInseam.Y Then
                Select Case udtStyle.PantLegStyle
                    Case 4
                        If udtStyleText.LStyle = "Side Placket" Then
                            DrawMarkings(dpP0, ShortsSS)
                        Else
                            AddLineBP(dpP0, ShortsSS)
                        End If
                    Case 2
                        AddLineBP(dpP0, ShortsSS)
                    Case Else
                        AddLineBP(dpP0, SsAtKnee)
                        AddLineBP(ShortsSS, SsAtKnee)
                End Select
            Else
                If udtStyleText.LStyle = "Side Placket" Then
                    DrawMarkings(dpP0, ShortsSS)
                Else
                    AddLineBP(dpP0, ShortsSS)
                End If
            End If

            '   Draw Front Placket
            If udtStyleText.LStyle = "Side Placket" Then
                ' The placket edge runs dFPlacketWidth outside the side seam, from the waist to
                ' the split height, with a marking line at half that width.
                dpP0.X = FSideWaist.X - dFPlacketWidth : dpP0.Y = FSideWaist.Y
                dpP1.X = Ss.X - dFPlacketWidth : dpP1.Y = ShortsSS.Y
                Call AddLineBP(dpP0, dpP1)
                dpP0.X = FSideWaist.X - dFPlacketWidth / 2.0 : dpP0.Y = FSideWaist.Y
                dpP1.X = dpP0.X : dpP1.Y = ShortsSS.Y
                Call DrawMarkings(dpP0, dpP1)
                dpP1.X = Ss.X - dFPlacketWidth : dpP1.Y = ShortsSS.Y
                If udtStyleText.LStyle = "Split Leg" Then Call AddLineBP(ShortsSS, dpP1)
            End If

            ' Convertible fronts get a finished hem at the split; other styles close the upper
            ' piece with a straight line.
            Select Case udtStyleText.LStyle
                Case "Convertible"
                    Select Case udtStyle.PantLegStyle
                        Case 3
                            DrawHemline(ShortsSS, ShortsInseam)
                            If udtSetting.SeamAll > 0.0 Then Call DrawPantFrontHemAllowance(ShortsSS, ShortsInseam, FSideHip)
                        Case Else
                            If udtMeas.SeatedFigure Then
                                DrawHemline(ShortsSS, ShortsInseam)
                                If udtSetting.SeamAll > 0.0 Then Call DrawPantFrontHemAllowance(ShortsSS, ShortsInseam, FSideHip)
                            Else
                                dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
                                ' HemWidth is set to 2 in udtSetting itself, so every later reader
                                ' of the setting sees 2, not the user value.
                                udtSetting.HemWidth = 2.0
                                Call DrawPantsFrontHemline(ShortsSS, dpP0, FSideWaist, ShortsInseam)
                            End If
                    End Select
                Case Else
                    AddLineBP(ShortsSS, ShortsInseam)
            End Select
            ' gdFHemline is the straight split width, even when a shaped hem was drawn.
            gdFHemline = LINELENGTH(ShortsSS, ShortsInseam)
            If InseamAtKnee.Y > ShortsInseam.Y Then
                DrawMarkings(InseamAtKnee, SsAtKnee)
            End If
            ' The grainline sits FGrain from the side hip and stops 2 above the split.
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = dpP0.X : dpP1.Y = ShortsSS.Y + 2
            Call DrawGrainline(dpP0, dpP1)

            ' The hip dart, the fly and the seam allowances are added only after all upper-front
            ' outlines exist.
            If udtMeas.SeatedFigure Then Call DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyle.LClosure = eClosureLineBuilder.Zip Then CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

            '   Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            '    Draw Split Leg
            gActiveCAD.SetLayer(-1, 109)
            ' The lower front is drawn on layer 109 in its own colour.
            gActiveCAD.SetColor(-1, colLSFront)
            If udtStyle.KneePleat Then
                ShortsInseam.X = ShortsInseam.X + 1
                ShortsSS.X = ShortsSS.X - 1
                Call LocateMid(ShortsSS, ShortsInseam, P0)
                Call Locate(P0, ShortsSS, 1.0, P1)
                Call Locate(P0, ShortsInseam, 1.0, P2)
                dpP0.X = P1.X : dpP0.Y = P1.Y - 2.0
                Call DrawMarkings(P1, dpP0)
                dpP0.X = P2.X : dpP0.Y = P2.Y - 2.0
                Call DrawMarkings(P2, dpP0)
                dpP0.X = P0.X : dpP0.Y = P0.Y - 2.0
                DrawPleatCenter(dpP0, P0)
            End If
            AddLineBP(ShortsSS, ShortsInseam)
            ' A knee below the split belongs to the lower piece, so its marking is drawn here
            ' instead of on the upper front.
            If InseamAtKnee.Y < ShortsInseam.Y Then
                DrawMarkings(InseamAtKnee, SsAtKnee)
            End If
            ' The lower side seam and inseam run from the split down to the full-length hem points
            ' Ss and Inseam, which also set the lower hemline.
            Call DrawPantsSplitFrontSSInseam(FSideHip, FSideWaist, FCrotchPt, FGrain, FHem, Ss, Inseam, ShortsSS, ShortsInseam)
            Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = ShortsSS.Y - 2.0
            dpP1.X = dpP0.X : dpP1.Y = Ss.Y + 2.0
            Call DrawGrainline(dpP0, dpP1)
            dpP0.X = -3 : dpP0.Y = ShortsSS.Y - 2
            gsPieceName = "Lower Front"
            Call DrawText(dpP0, 109)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(109, colLSFront, True)
            ' The lower front is moved 10 down, away from the upper front.
            dpP0.X = 0.0 : dpP0.Y = -10.0
            Call SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of SplitLegPantsFront: the upper back goes on layer 112 and the lower back
    ''' on layer 113. It has no error handler, so an exception reaches the caller. For leg styles
    ''' other than 2 and 4 the split height comes from ShortsHem.Y, so SplitLegPantsFront has to run
    ''' first.
    ''' </summary>
    Friend Sub SplitLegPantsBack()

        '   Draw Back Casing
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, BSideHip, BSideHip, BCrotchPt, BCrotchPt,
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, BCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Call SlackBackPantLength(Ss, Inseam)
        Call GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        ' BNewBtnPos is the control point 0.25 above the side hip for the curved side above the
        ' hip.
        Dim BNewBtnPos As Point2d : BNewBtnPos.X = BSideHip.X : BNewBtnPos.Y = BSideHip.Y + 0.25
        ' The back placket is one button width + 0.375 + a seam allowance, narrower than the
        ' front's two button widths.
        dBPlacketWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        udtSetting.ShortsInseamLength = udtDefault.PantShortsLen
        Select Case udtStyle.PantLegStyle
            Case 2, 4
                dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
                dpP1.X = dpP0.X : dpP1.Y = BCrotchPt.Y
                Call FindInt(dpP0, Ss, BCrotchPt, dpP1, P0)
                Call Locate(P0, Ss, udtSetting.ShortsInseamLength, ShortsSS)
                dpP2.X = ShortsSS.X - 1 : dpP2.Y = ShortsSS.Y
                ' For leg styles 2 and 4, the back inseam split is where the line from the crotch
                ' point to the inseam hem meets the level of ShortsSS.
                Call FindInt(BCrotchPt, Inseam, ShortsSS, dpP2, ShortsInseam)
                ShortsInseam.Y = ShortsSS.Y
            Case Else
                If InseamAtKnee.Y > ShortsInseam.Y Then
                    dpP1.X = InseamAtKnee.X : dpP1.Y = InseamAtKnee.Y + 0.25
                    LegLength = LENGTHOFARC(BCrotchPt, dpP1, InseamAtKnee)
                    Call Locate(InseamAtKnee, Inseam, udtSetting.ShortsInseamLength - LegLength, ShortsInseam)
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
                    dpP1.X = ShortsInseam.X + 1 : dpP1.Y = ShortsInseam.Y
                    Call FindInt(SsAtKnee, Ss, ShortsInseam, dpP1, ShortsSS)
                    ' The split height is then taken from the front's ShortsHem.Y rather than the
                    ' point just found, so both pieces split at the same height.
                    ShortsInseam.Y = ShortsHem.Y : ShortsSS.Y = ShortsInseam.Y
                Else
                    dpP1.X = InseamAtKnee.X : dpP1.Y = InseamAtKnee.Y + 0.25
                    Call LocatePtArc(BCrotchPt, dpP1, InseamAtKnee, udtSetting.ShortsInseamLength, ShortsInseam)
                    dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
                    dpP1.X = ShortsInseam.X - 1 : dpP1.Y = ShortsInseam.Y
                    Call FindInt(dpP0, SsAtKnee, ShortsInseam, dpP1, ShortsSS)
                    ShortsInseam.Y = ShortsHem.Y : ShortsSS.Y = ShortsInseam.Y
                End If
        End Select

        ' Waist styles 3 and 10 use a casing, and 4 and 12 a plain straight waist. The rest use 1
        ' to 3 back darts, drawn the wild-cut way when WildCut is set.
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case 4, 12
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case Else
                Select Case udtStyle.NumBWaistDarts
                    Case 1
                        If Not udtStyle.WildCut Then
                            Call DrawOneBackPantDart()
                        Else
                            Call DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        End If
                    Case 2
                        If Not udtStyle.WildCut Then
                            Call DrawTwoBackPantDarts()
                        Else
                            Call DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        End If
                    Case 3
                        If Not udtStyle.WildCut Then
                            Call DrawThreeBackPantDarts(BSideWaist)
                        Else
                            Call DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        End If
                End Select
        End Select

        ' A seated figure gets a back hip dart before the side from waist to hip is drawn.
        If udtMeas.SeatedFigure Then Call DrawBackHipDart(BSideWaist, BSideHip)
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.WaistFit
                        Case 3
                            If udtStyle.LClosure <> eClosureLineBuilder.Button Then
                                AddLineBP(BSideWaist, BSideHip)
                            Else
                                DrawMarkings(BSideWaist, BSideHip)
                            End If
                        Case Else
                            AddArcBP(BSideWaist, BNewBtnPos, BSideHip)
                    End Select
                Case Else
                    AddArcBP(BSideWaist, BNewBtnPos, BSideHip)
            End Select
        End If
        ' After the side closure, a notch pointing 0.25 toward lower X marks the side hip.
        If udtStyle.LClosure = eClosureLineBuilder.Button Then Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        dpP1.X = BSideHip.X - 0.25 : dpP1.Y = BSideHip.Y
        Call DrawNotch(BSideHip, dpP1)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        If udtStyleText.LStyle = "Side Placket" Then
            Call DrawMarkings(BSideHip, dpP1)
        Else
            AddLineBP(BSideHip, dpP1)
        End If

        '   Draw Back Placket
        If udtStyleText.LStyle = "Side Placket" Then
            ' The back placket lies dBPlacketWidth beyond the side seam at higher X, with a
            ' marking line at half that width.
            dpP0.X = BSideWaist.X + dBPlacketWidth : dpP0.Y = BSideWaist.Y
            dpP1.X = Ss.X + dBPlacketWidth : dpP1.Y = ShortsSS.Y
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = BSideWaist.X + dBPlacketWidth / 2.0 : dpP0.Y = BSideWaist.Y
            dpP1.X = dpP0.X : dpP1.Y = ShortsSS.Y
            Call DrawMarkings(dpP0, dpP1)
            dpP1.X = Ss.X + dBPlacketWidth : dpP1.Y = ShortsSS.Y
            If udtStyleText.LStyle = "Split Leg" Then Call AddLineBP(ShortsSS, dpP1)
        End If

        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = ShortsSS.Y + 2
        Call DrawGrainline(dpP0, dpP1)
        ' The back crotch seam length is the mid-hip to crotch arc plus the straight line up to
        ' the centre back.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        dpP1.X = ShortsInseam.X : dpP1.Y = ShortsInseam.Y + 0.25
        AddArcBP(BCrotchPt, dpP1, ShortsInseam)
        If udtStyle.PantGusset Then
            Call LocatePtArc(BCrotchPt, dpP1, ShortsInseam, gdGussetLength / 2, P0)
            FilledCircleMarking(P0)
            CircleMarking(BCrotchPt)
        End If
        dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        If InseamAtKnee.Y > ShortsInseam.Y Then
            Select Case udtStyle.PantLegStyle
                Case 2, 4
                    If udtStyleText.LStyle = "Side Placket" Then
                        DrawMarkings(dpP0, ShortsSS)
                    Else
                        AddLineBP(dpP0, ShortsSS)
                    End If
                Case Else
                    AddLineBP(dpP0, SsAtKnee)
                    AddLineBP(ShortsSS, SsAtKnee)
            End Select
        Else
            If udtStyleText.LStyle = "Side Placket" Then
                DrawMarkings(dpP0, ShortsSS)
            Else
                AddLineBP(dpP0, ShortsSS)
            End If
        End If

        ' Convertible backs follow the front's hem choice, again setting HemWidth to 2 in
        ' udtSetting for the non-seated shaped hem.
        Select Case udtStyleText.LStyle
            Case "Convertible"
                Select Case udtStyle.PantLegStyle
                    Case 3
                        DrawHemline(ShortsSS, ShortsInseam)
                        If udtSetting.SeamAll > 0.0 Then Call DrawPantBackHemAllowance(ShortsSS, ShortsInseam, BSideHip)
                    Case Else
                        If udtMeas.SeatedFigure Then
                            DrawHemline(ShortsSS, ShortsInseam)
                            If udtSetting.SeamAll > 0.0 Then Call DrawPantBackHemAllowance(ShortsSS, ShortsInseam, BSideHip)
                        Else
                            dpP0.X = BSideHip.X : dpP0.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
                            udtSetting.HemWidth = 2.0
                            Call DrawPantsBackHemline(ShortsSS, ShortsInseam, dpP0, BSideWaist)
                        End If
                End Select
            Case Else
                AddLineBP(ShortsSS, ShortsInseam)
        End Select
        ' gdBHemline is the straight back split width.
        gdBHemline = LINELENGTH(ShortsSS, ShortsInseam)
        If InseamAtKnee.Y > ShortsInseam.Y Then
            DrawMarkings(InseamAtKnee, SsAtKnee)
        End If

        ' Allowances for the upper back are added before drawing moves to layer 113.
        If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

        '   Draw Pattern Piece Name
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        '   Draw Split Leg
        gActiveCAD.SetLayer(-1, 113)
        ' The lower back gets the split line and the knee line when it falls below the split. It
        ' also gets a grainline from 2 above the hem to 2 below the split, the lower seams and the
        ' full-length hemline.
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(ShortsSS, ShortsInseam)
        If InseamAtKnee.Y < ShortsInseam.Y Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
        End If
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = Ss.Y + 2
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = ShortsSS.Y - 2
        DrawGrainline(dpP0, dpP1)
        Call DrawPantsSplitBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BGrain, BHem, Ss, Inseam, ShortsSS, ShortsInseam)
        Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        If udtSetting.SeamAll > 0.0 Then Call AddSeams(113, colLSBack, True)

        dpP0.X = ShortsSS.X - 4 : dpP0.Y = ShortsSS.Y - 2
        gsPieceName = "Lower Back"
        Call DrawText(dpP0, 113)

        '   Separate Pattern Pieces
        dpP0.X = FSideHip.X : dpP0.Y = -10.0
        ' The lower back moves by FSideHip.X sideways and 10 down; the upper back then moves by
        ' the same X with no vertical shift.
        Call SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X : dpP0.Y = 0.0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a brief front on layer 108 that ends just below the crotch, then places it for
    ''' jumpsuits. Inseam is 2 inside and 3 below the crotch point. The leg opening runs from a side
    ''' point 0.5 inside the hip, at crotch height, to that inseam point.
    ''' </summary>
    Friend Sub BriefsFront()

        Try

            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                   FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            FMidSideHip.X = FSideHip.X : FMidSideHip.Y = FSideHip.Y + 0.25
            Inseam.X = FCrotchPt.X - 2 : Inseam.Y = FCrotchPt.Y - 3
            Ss.X = FSideHip.X + 0.5 : Ss.Y = FCrotchPt.Y
            ' Side Placket keeps the leg opening at the hip line X, so the side seam below the hip
            ' is vertical.
            If udtStyleText.LStyle = "Side Placket" Then
                Ss.X = FSideHip.X
            End If

            '   Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Select Case udtStyle.WaistFit
                Case 3
                    If udtStyle.LClosure <> eClosureLineBuilder.Button Then
                        AddLineBP(FSideWaist, FSideHip)
                    Else
                        DrawMarkings(FSideWaist, FSideHip)
                    End If
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select
            dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - 1.0
            AddLineBP(FSideHip, Ss)
            dpP0.X = FSideHip.X + 3 : dpP0.Y = FSideWaist.Y - 2
            dpP1.X = FSideHip.X + 3 : dpP1.Y = Ss.Y + 1
            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' Closure 9 leaves the centre front as a marking.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The short inseam arc goes from the inseam point to the crotch point, bowed toward a
            ' point 0.5 in and 0.25 down. The leg opening arc runs from Ss to the inseam point
            ' through a point 0.25 past Ss.
            dpP1.X = FCrotchPt.X - 0.5 : dpP1.Y = FCrotchPt.Y - 0.25
            AddArcBP(Inseam, dpP1, FCrotchPt)
            dpP1.X = Ss.X + 0.25 : dpP1.Y = Ss.Y
            AddArcBP(Ss, dpP1, Inseam)
            ' Seated figures get the crotch tuck and front hip dart. Side Placket adds its placket
            ' from the waist to Ss, and button and zip closures add their own parts before the
            ' seam allowances.
            If udtMeas.SeatedFigure Then Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtMeas.SeatedFigure Then Call DrawFrontHipDart(FSideWaist, FSideHip)
            If udtStyleText.LStyle = "Side Placket" Then Call FrontSideseamPlacket(FSideWaist, Ss)
            If udtStyle.LClosure = eClosureLineBuilder.Button Then Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            If udtStyle.LClosure = eClosureLineBuilder.Zip Then Call CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

            '   Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            ' Jumpsuits pass an offset of minus the waist height, 3 more for upper length 1, and
            ' record that height in gdSloperYOffset. Only the plain Jumpsuit moves the piece to
            ' layer 100; other garment types are not moved.
            Select Case giGarmentType
                Case eGarmentLayerType.Jumpsuit
                    Select Case udtStyle.ULength
                        Case 1
                            dpP0.X = 0.0 : dpP0.Y = -(CfWaistPt.Y + 3)
                        Case Else
                            dpP0.X = 0.0 : dpP0.Y = -CfWaistPt.Y
                    End Select
                    Call SeparatePieces(108, dpP0)
                    Call ChangeJumpsuitLayers(108, 100)
                    gdSloperYOffset = CfWaistPt.Y

                Case eGarmentLayerType.VertJumpsuit
                    Select Case udtStyle.ULength
                        Case 1
                            dpP0.X = 0.0 : dpP0.Y = -(CfWaistPt.Y + 3)
                        Case Else
                            dpP0.X = 0.0 : dpP0.Y = -CfWaistPt.Y
                    End Select
                    Call SeparatePieces(108, dpP0)
                    gdSloperYOffset = CfWaistPt.Y

            End Select

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of BriefsFront on layer 112, mirrored in X, with no error handler. Its leg
    ''' opening sits at the front crotch height, FCrotchPt.Y.
    ''' </summary>
    Friend Sub BriefsBack()

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Inseam.X = BCrotchPt.X + 2 : Inseam.Y = BCrotchPt.Y - 3
        Ss.X = BSideHip.X - 0.5 : Ss.Y = FCrotchPt.Y
        BMidSideHip.X = BSideHip.X : BMidSideHip.Y = BSideHip.Y + 0.25
        If udtStyleText.LStyle = "Side Placket" Then
            Ss.X = BSideHip.X
        End If

        'Draw Back Casing
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        ' Closure 15 leaves the side from waist to hip as a marking, whether that side is the
        ' wild-cut line or the WaistFit 3 line.
        If udtStyle.WildCut Then
            Select Case udtStyle.LClosure
                Case 15
                    DrawMarkings(BSideWaist, BSideHip)
                Case Else
                    AddLineBP(BSideWaist, BSideHip)
            End Select
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    Select Case udtStyle.LClosure
                        Case 15
                            DrawMarkings(BSideWaist, BSideHip)
                        Case Else
                            AddLineBP(BSideWaist, BSideHip)
                    End Select
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If
        If udtMeas.SeatedFigure Then Call DrawBackHipDart(BSideWaist, BSideHip)
        AddLineBP(BSideHip, Ss)
        dpP0.X = BSideHip.X - 3 : dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3 : dpP1.Y = Ss.Y + 1
        DrawGrainline(dpP0, dpP1)
        ' The short inseam arc bows 0.25 in from the crotch point; the leg opening arc bows 0.5
        ' beyond Ss.
        dpP1.X = BCrotchPt.X + 0.25 : dpP1.Y = BCrotchPt.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, Inseam)
        dpP1.X = Ss.X - 0.5 : dpP1.Y = Ss.Y
        AddArcBP(Inseam, dpP1, Ss)

        '   Draw Crotch Seam
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = eClosureLineBuilder.Button Then Call BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        If udtStyleText.LStyle = "Side Placket" Then Call BackSideseamPlacket(BSideWaist, Ss)

        If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

        '   Draw Pattern Pieces Name
        dpP0.X = -(gdBodyWidth - 2.0) : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' Jumpsuits place the back at gdBackXOffset and minus the waist height (3 more for upper
        ' length 1), and the plain Jumpsuit also moves to layer 104. Other garments move by
        ' FSideHip.X.
        Select Case giGarmentType
            Case eGarmentLayerType.Jumpsuit
                Select Case udtStyle.ULength
                    Case 1
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select
                dpP0.X = gdBackXOffset
                Call SeparatePieces(112, dpP0)
                Call ChangeJumpsuitLayers(112, 104)

            Case eGarmentLayerType.VertJumpsuit
                Select Case udtStyle.ULength
                    Case 1
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select
                dpP0.X = gdBackXOffset
                Call SeparatePieces(112, dpP0)

            Case Else
                dpP0.X = FSideHip.X : dpP0.Y = 0.0
                Call SeparatePieces(112, dpP0)

        End Select

    End Sub

    ''' <summary>
    ''' Draws boxer shorts as three pieces: the front on layer 108, a side back on layer 112, and a
    ''' centre back placed on the fold on layer 132. The side back and centre back meet along a
    ''' seam. Its length is measured on the side back as BCrotchPtAngle and used to place the centre
    ''' back's side point.
    ''' </summary>
    Friend Sub BoxerShorts()

        Try

            Dim InseamLength, BackInseamLength, InseamAngle As Double
            Dim PlacketWidth, BackPlacketWidth, FWaistDepth As Double
            Dim BCrotchPtAngle As Double
            Dim NewFCrotchPt, CrotchPt As Point2d

            'Set Parameters
            If udtSetting.PantsFinLength > 10 Then
                ' Finished lengths over 10 are replaced by 3. So a length of 12 gives 3 + crotch
                ' depth + 2, while 8 gives 8 + crotch depth + 2.
                SideLength = 3.0
            Else
                SideLength = udtSetting.PantsFinLength
            End If
            SideLength = SideLength + gdCrotchDepth + 2.0
            ' SSMove shifts the side seam between front and back without changing their sum. Both
            ' crotch extensions come from the front width: a quarter and a half of FHip + 0.25.
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 - udtSetting.SSMove
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 + udtSetting.SSMove
            FCrotchExt = (FHip + 0.25) / 4.0
            BCrotchExt = (FHip + 0.25) / 2.0
            Crotch = gdCrotchDepth + 2.0
            ' Each waist point is lowered by its own drop: CfDrop at the centre front, CbDrop at
            ' the centre back and SsDrop at both sides.
            CfWaistPt.X = 0.0 : CfWaistPt.Y = SideLength - udtSetting.CfDrop
            CbWaistPt.X = -gdBodyWidth : CbWaistPt.Y = SideLength - udtSetting.CbDrop
            FSideWaist.X = -FHip : FSideWaist.Y = SideLength - udtSetting.SsDrop
            BSideWaist.X = -(gdBodyWidth - BHip) : BSideWaist.Y = SideLength - udtSetting.SsDrop
            FCrotchPt.X = FCrotchExt : FCrotchPt.Y = SideLength - Crotch
            ' The front placket is two button widths wide and the back placket one, each plus
            ' 0.375 and a seam allowance.
            PlacketWidth = udtSetting.ButtonWidth * 2.0 + 0.375 + udtSetting.SeamAll
            BackPlacketWidth = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll

            '   Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The front hem points are at Y 0: the side directly below the side waist, and the
            ' inseam at the crotch extension.
            Ss.X = FSideWaist.X : Ss.Y = 0.0
            Inseam.X = FCrotchExt : Inseam.Y = 0.0
            Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            DrawMarkings(CfWaistPt, FSideWaist)
            If udtStyle.LClosure = eClosureLineBuilder.Button Then
                DrawMarkings(FSideWaist, Ss)
            Else
                AddLineBP(FSideWaist, Ss)
            End If
            If udtStyle.LClosure = eClosureLineBuilder.Button Then Call FrontSideButtonClosure(CfWaistPt, FSideWaist, Ss)
            If udtStyleText.LStyle = "Side Placket" Then
                dpP0.X = FSideWaist.X - PlacketWidth : dpP0.Y = FSideWaist.Y
                dpP1.X = Ss.X - PlacketWidth : dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FSideWaist.X - PlacketWidth / 2.0 : dpP0.Y = FSideWaist.Y
                dpP1.X = dpP0.X : dpP1.Y = Ss.Y
                DrawMarkings(dpP0, dpP1)
                dpP0.X = FSideWaist.X - PlacketWidth : dpP0.Y = Ss.Y
                AddLineBP(Ss, dpP0)
            End If
            '   Draw Side Casing
            dpP0.X = -FHip + FHip / 2.0 : dpP0.Y = SideLength - 2.0
            dpP1.X = -FHip + FHip / 2.0 : dpP1.Y = 2.0
            DrawGrainline(dpP0, dpP1)
            AddLineBP(Inseam, Ss)

            '   Draw Crotch Seam
            AddLineBP(Inseam, FCrotchPt)
            ' InseamLength keeps the front inseam length for matching the back later. InseamAngle
            ' here holds the crotch arc length, not an angle.
            InseamLength = LINELENGTH(Inseam, FCrotchPt)
            dpP0.X = 0.0 : dpP0.Y = FCrotchPt.Y + FCrotchExt
            dpP1.X = FCrotchExt - 0.25 : dpP1.Y = FCrotchPt.Y
            AddArcBP(dpP0, dpP1, FCrotchPt)
            InseamAngle = LENGTHOFARC(dpP0, dpP1, FCrotchPt)
            dpP0.X = 0.0 : dpP0.Y = FCrotchPt.Y + FCrotchExt
            AddLineBP(dpP0, CfWaistPt)
            gdFCrotchLength = LINELENGTH(dpP0, CfWaistPt) + InseamAngle

            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

            '   Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            '   Draw Back Casing
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Ss.X = BSideWaist.X : Ss.Y = 0.0
            Inseam.X = -(gdBodyWidth + BCrotchExt + 1.25) : Inseam.Y = 0.0
            ' InseamAngle now holds the back waist length.
            InseamAngle = LINELENGTH(CbWaistPt, BSideWaist)
            ' The side back's centre edge starts two thirds of the waist length from the side
            ' toward the centre back. For example, a 9-long waist puts NewFCrotchPt 6 from the
            ' side.
            Call Locate(BSideWaist, CbWaistPt, InseamAngle / 3.0 * 2.0, NewFCrotchPt)
            Call DrawPantsBackCasing(NewFCrotchPt, BSideWaist, Ss)
            Call DrawWaistline(NewFCrotchPt, BSideWaist)
            If udtStyle.LClosure = eClosureLineBuilder.Button Then Call BackSideButtonClosure(CbWaistPt, BSideWaist, Ss)

            ' That edge runs down to a point 0.75 further out at hip depth. Its length,
            ' FWaistDepth, is the upper part of the seam shared with the centre back.
            dpP1.X = NewFCrotchPt.X - 0.75 : dpP1.Y = CbWaistPt.Y - udtSetting.HipDepth
            AddLineBP(NewFCrotchPt, dpP1)
            FilledCircleMarking(NewFCrotchPt)
            FWaistDepth = LINELENGTH(NewFCrotchPt, dpP1)
            Call Locate(dpP1, NewFCrotchPt, -0.25, P2)

            '   Draw Crotch Seam
            dpP1.X = -(gdBodyWidth + BCrotchExt + 1.25) : dpP1.Y = FCrotchPt.Y
            ' The back inseam sits 1.25 beyond the back crotch extension, and CrotchPt is marked
            ' halfway from the hem to the crotch level. The curve from CrotchPt to the bottom of
            ' the hip seam completes the seam, so BCrotchPtAngle is the whole seam length.
            InseamAngle = LINELENGTH(Inseam, dpP1)
            Call Locate(Inseam, dpP1, InseamAngle / 2.0, CrotchPt)
            AddLineBP(Inseam, CrotchPt)
            BackInseamLength = LINELENGTH(Inseam, CrotchPt)
            dpP2.X = NewFCrotchPt.X - 0.75 : dpP2.Y = CbWaistPt.Y - udtSetting.HipDepth
            P2.X = CrotchPt.X + 0.25 : P2.Y = CrotchPt.Y
            AddArcBP(CrotchPt, P2, dpP2)
            FilledCircleMarking(CrotchPt)
            BCrotchPtAngle = LENGTHOFARC(CrotchPt, P2, dpP2) + FWaistDepth

            dpP0.X = -FHip - 2 : dpP0.Y = SideLength - 5
            dpP1.X = dpP0.X : dpP1.Y = 2
            DrawGrainline(dpP0, dpP1)
            If udtStyle.LClosure = eClosureLineBuilder.Button Then
                DrawMarkings(BSideWaist, Ss)
            Else
                AddLineBP(BSideWaist, Ss)
            End If
            If udtStyleText.LStyle = "Side Placket" Then
                dpP0.X = BSideWaist.X + BackPlacketWidth : dpP0.Y = BSideWaist.Y
                dpP1.X = Ss.X + BackPlacketWidth : dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = BSideWaist.X + BackPlacketWidth / 2.0 : dpP0.Y = BSideWaist.Y
                dpP1.X = dpP0.X : dpP1.Y = Ss.Y
                DrawMarkings(dpP0, dpP1)
                dpP0.X = BSideWaist.X + BackPlacketWidth : dpP0.Y = Ss.Y
                AddLineBP(Ss, dpP0)
            End If

            AddLineBP(Inseam, Ss)

            dpP0.X = CbWaistPt.X + 4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

            '   Draw Center Back Casing
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            ' The centre back is 2 taller than the other pieces, and its side waist and centre
            ' point are rebuilt.
            SideLength = SideLength + 2.0
            BSideWaist.X = -(gdBodyWidth - BHip) : BSideWaist.Y = SideLength
            InseamAngle = LINELENGTH(CbWaistPt, BSideWaist)
            ' CbWaistPt is both the start of the measure and its result, so the centre back lands
            ' halfway along the waist line. Its height is then reset to the raised length less
            ' CbDrop.
            Call Locate(BSideWaist, CbWaistPt, InseamAngle / 2.0, CbWaistPt)
            CbWaistPt.Y = SideLength - udtSetting.CbDrop
            ' The centre back's seam starts 1.5 below the hem, offset from the centre by the front
            ' inseam length minus the back one. LocatePtArc moves BSideWaist BCrotchPtAngle along
            ' the arc through a point 0.15 across and 0.25 up, so this seam matches the side
            ' back's length.
            dpP0.X = CbWaistPt.X + (InseamLength - BackInseamLength) : dpP0.Y = -1.5
            dpP1.X = dpP0.X + 0.15 : dpP1.Y = -1.25
            Call LocatePtArc(dpP0, dpP1, BSideWaist, BCrotchPtAngle, BSideWaist)
            ' With no centre-back or side drop, the centre-back waist is levelled to the new side
            ' point.
            If udtSetting.CbDrop = 0.0 And udtSetting.SsDrop = 0.0 Then CbWaistPt.Y = BSideWaist.Y
            DrawWaistline(CbWaistPt, BSideWaist)
            Call DrawSkirtBackCasing(CbWaistPt, BSideWaist, Ss)

            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = -1.5
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = FCrotchPt.Y
            InseamAngle = LINELENGTH(dpP0, dpP1)
            dpP0.X = CbWaistPt.X + (InseamLength - BackInseamLength) : dpP0.Y = -1.5
            dpP1.X = CbWaistPt.X : dpP1.Y = -1.5
            AddLineBP(dpP0, dpP1)
            dpP0.X = CbWaistPt.X + (InseamLength - BackInseamLength) : dpP0.Y = -1.5
            dpP1.X = dpP0.X + 0.15 : dpP1.Y = -1.25
            AddArcBP(dpP0, dpP1, BSideWaist)
            FilledCircleMarking(dpP0)
            FilledCircleMarking(BSideWaist)
            InseamAngle = LENGTHOFARC(dpP0, dpP1, BSideWaist)
            dpP1.X = CbWaistPt.X : dpP1.Y = -1.5
            ' The centre-back line is tagged as a mirror line through its entity handle when
            ' gActiveCAD.Last finds it, and the place-on-fold text goes 0.5 inside it.
            DrawCB(CbWaistPt, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)
            dpP1.X = CbWaistPt.X + 0.5 : dpP1.Y = 1.5
            Call DrawPlaceOnFoldText(dpP1, gdRAngle)

            gdBCrotchLength = LINELENGTH(CbWaistPt, dpP1) + InseamAngle
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(132, colYBack, True)

            '   Draw Pattern Pieces Name
            dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Center Back"
            Call DrawText(dpP0, 132)

            '   Separate Pattern Pieces
            dpP0.X = -FHip : dpP0.Y = 0
            ' The side back moves by -FHip, and the centre back moves 20 further left.
            Call SeparatePieces(112, dpP0)
            dpP0.X = dpP0.X - 20 : dpP0.Y = 0
            Call SeparatePieces(132, dpP0)

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds straight pant pieces like SweatPants, with a side panel taken out. The front (layer
    ''' 108) and back (layer 112) each lose half of PantPanelWidth at the side. A separate side
    ''' panel (layer 113), PantPanelWidth wide, starts at the front's side and extends outward. The
    ''' front crotch extension here is half of the front quarter, not a quarter.
    ''' </summary>
    Friend Sub PanelPants()

        Dim SeamAll As Double

        Try

            'Get Parameters
            SideLength = udtSetting.PantsFinLength + gdCrotchDepth + udtSetting.CrotchEase + udtSetting.WaistbandWidth * 2.0
            CFront = SideLength
            CBack = SideLength
            Sideseam = SideLength
            FHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 + 0.25
            BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4.0 - 0.25
            FWaist = FHip
            BWaist = BHip
            FCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4.0 + 0.25) / 2.0 + udtSetting.FCrotchExt
            BCrotchExt = ((udtMeas.HipCir + udtSetting.HipEase) / 4.0 - 0.25) / 2.0 + udtSetting.BCrotchExt
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            Select Case giGarmentType
                Case eGarmentLayerType.Jumpsuit
                    SeamAll = udtSetting.SeamAll
                Case Else
                    SeamAll = udtSetting.WaistbandWidth * 2.0
            End Select

            '   Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            dpP0.X = 0.0 : dpP0.Y = CFront + SeamAll
            ' For example, FWaist 10.25 and PantPanelWidth 4 put the front side at -8.25; the
            ' panel then spans from -8.25 to -12.25.
            dpP1.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = SideLength + SeamAll
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = 0.0 : dpP0.Y = CFront + SeamAll
            dpP1.X = 0.0 : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = CFront + SeamAll
            dpP1.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)

            '   Draw Front Waistline
            dpP0.X = 0.0 : dpP0.Y = CFront
            dpP1.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = SideLength
            Call DrawMarkings(dpP0, dpP1)

            '   Draw Front Sideseam Casing
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = SideLength
            dpP1.X = -(FHip - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0 - 2) : dpP0.Y = SideLength - 2.0
            dpP1.X = -(FWaist - udtSetting.PantPanelWidth / 2.0 - 2) : dpP1.Y = 2.0
            Call DrawGrainline(dpP0, dpP1)

            '   Draw Front Hemline
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = 0.0
            dpP1.X = FCrotchExt : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = FCrotchExt : dpP0.Y = 0.0
            dpP1.X = FCrotchExt : dpP1.Y = Sideseam - Crotch
            Call AddLineBP(dpP0, dpP1)

            '   Draw Front Crotch Seam
            dpP0.X = 0.0 : dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = FCrotchExt / 4.0 : dpP1.Y = Sideseam - Crotch + FCrotchExt / 4.0
            dpP2.X = FCrotchExt : dpP2.Y = Sideseam - Crotch
            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '   Draw Crotch Seam
            dpP0.X = 0.0 : dpP0.Y = Sideseam - Crotch + FCrotchExt
            dpP1.X = 0.0 : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            'Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CFront - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            '   Draw Side Panel Casing
            gActiveCAD.SetLayer(-1, 113)
            ' The panel reuses the front casing height and the hem level, and its outer edge runs
            ' straight from hem to waist.
            gActiveCAD.SetColor(-1, colLSBack)

            '   Draw Front Casing
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = CFront + SeamAll
            dpP1.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP1.Y = SideLength + SeamAll
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = CFront + SeamAll
            dpP1.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = CFront
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP0.Y = SideLength + SeamAll
            dpP1.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = CFront
            dpP1.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP1.Y = SideLength
            Call DrawMarkings(dpP0, dpP1)

            ' The panel's inner edge repeats the front's side line.
            dpP0.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP0.Y = SideLength
            dpP1.X = -(FHip - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP0.Y = 0.0
            dpP1.X = -(FWaist - udtSetting.PantPanelWidth / 2.0) : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP0.Y = 0.0
            dpP1.X = -(FWaist + udtSetting.PantPanelWidth / 2.0) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(FWaist + udtSetting.PantPanelWidth / 2.0 - 1) : dpP0.Y = CFront - 2
            gsPieceName = "Side Panel"
            Call DrawText(dpP0, 113)

            '   Draw Back Casing
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            ' The back side sits at -(gdBodyWidth - (BHip - PantPanelWidth / 2)). For example,
            ' BHip 9.75 and a width of 4 put it 7.75 from the centre back.
            dpP0.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP0.Y = SideLength + SeamAll
            dpP1.X = -gdBodyWidth : dpP1.Y = SideLength + SeamAll
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP0.Y = SideLength + SeamAll
            dpP1.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -gdBodyWidth : dpP0.Y = SideLength + SeamAll
            dpP1.X = -gdBodyWidth : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = Sideseam - Crotch
            Call AddLineBP(dpP0, dpP1)

            '   Draw Back Crotch Seam
            dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = Sideseam - Crotch
            dpP1.X = -(gdBodyWidth + BCrotchExt) + 0.25 : dpP1.Y = Sideseam - Crotch
            dpP2.X = -gdBodyWidth : dpP2.Y = CBack - udtSetting.HipDepth
            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            '   Draw Crotch Seam
            dpP0.X = -gdBodyWidth : dpP0.Y = CBack - udtSetting.HipDepth
            dpP1.X = -gdBodyWidth : dpP1.Y = CBack
            Call AddLineBP(dpP0, dpP1)
            gdBCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            dpP0.X = -gdBodyWidth : dpP0.Y = CBack
            dpP1.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP1.Y = SideLength
            Call DrawMarkings(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0 - 2)) : dpP0.Y = SideLength - 5
            dpP1.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0 - 2)) : dpP1.Y = 2
            Call DrawGrainline(dpP0, dpP1)

            '   Draw Back Sideseam Casing
            dpP0.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP1.Y = SideLength
            Call AddLineBP(dpP0, dpP1)
            dpP0.X = -(gdBodyWidth - (BHip - udtSetting.PantPanelWidth / 2.0)) : dpP0.Y = 0.0
            dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = 0.0
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CFront - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            ' Allowances are added to all three layers before the back moves 12 and the panel 5 to
            ' the left.
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(113, colLSBack, True)

            '   Separate Pattern Pieces
            dpP0.X = -12.0 : dpP0.Y = 0.0
            Call SeparatePieces(112, dpP0)

            dpP0.X = -5.0 : dpP0.Y = 0.0
            Call SeparatePieces(113, dpP0)

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a running-shorts front on layer 108 ending 2 below the crotch point. Inseam is 0.5
    ''' inside the crotch point, and Ss is 0.5 inside the side hip at the same height. They are
    ''' joined by a leg opening arc bowed 0.5 above them at its midpoint. Only jumpsuits are moved
    ''' and relayered.
    ''' </summary>
    Friend Sub RunningShortsFront()

        Try

            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                   FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            FMidSideHip.X = FSideHip.X : FMidSideHip.Y = FSideHip.Y + 0.25
            Inseam.X = FCrotchPt.X - 0.5 : Inseam.Y = FCrotchPt.Y - 2
            Ss.X = FSideHip.X + 0.5 : Ss.Y = Inseam.Y

            'Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select
            AddLineBP(FSideHip, Ss)
            dpP0.X = FSideHip.X + 3 : dpP0.Y = FSideWaist.Y - 2
            dpP1.X = FSideHip.X + 3 : dpP1.Y = Ss.Y + 1
            DrawGrainline(dpP0, dpP1)
            ' The crotch seam length is the mid-hip arc plus the centre-front line; a zip closure
            ' only marks that line and later adds CutOnFlyFront.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case eClosureLineBuilder.Zip
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The inseam drops 2 and moves 0.5 in, so this straight line is about 2.06 long.
            AddLineBP(Inseam, FCrotchPt)
            Call LocateMid(Inseam, Ss, P0)
            dpP1.X = P0.X : dpP1.Y = Ss.Y + 0.5
            AddArcBP(Ss, dpP1, Inseam)
            If udtStyle.LClosure = eClosureLineBuilder.Zip Then Call CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)

            '   Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            ' Jumpsuits offset the front by minus the waist height: 3 more for upper lengths 1 and
            ' 3, and 7 more for length 2. The piece then moves to layer 100, and the height is
            ' stored in gdSloperYOffset.
            Select Case giGarmentType
                Case eGarmentLayerType.Jumpsuit
                    Select Case udtStyle.ULength
                        Case 1, 3
                            dpP0.Y = -(CfWaistPt.Y + 3)
                        Case 2
                            dpP0.Y = -(CfWaistPt.Y + 7)
                        Case Else
                            dpP0.Y = -CfWaistPt.Y
                    End Select
                    dpP0.X = 0.0
                    Call SeparatePieces(108, dpP0)
                    Call ChangeJumpsuitLayers(108, 100)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of RunningShortsFront on layer 112, with no error handler. Its leg opening
    ''' arc dips 1.5 below the midpoint of Inseam and Ss instead of rising.
    ''' </summary>
    Friend Sub RunningShortsBack()

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Inseam.X = BCrotchPt.X + 0.5 : Inseam.Y = BCrotchPt.Y - 2
        Ss.X = BSideHip.X - 0.5 : Ss.Y = Inseam.Y
        BMidSideHip.X = BSideHip.X : BMidSideHip.Y = BSideHip.Y + 0.25

        '   Draw Back Casing
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If

        AddLineBP(BSideHip, Ss)
        dpP0.X = BSideHip.X - 3 : dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3 : dpP1.Y = Ss.Y + 1
        DrawGrainline(dpP0, dpP1)
        ' The back inseam is the same short 0.5 across, 2 down line, mirrored toward higher X.
        AddLineBP(BCrotchPt, Inseam)
        Call LocateMid(Inseam, Ss, P0)
        dpP1.X = P0.X : dpP1.Y = P0.Y - 1.5
        AddArcBP(Inseam, dpP1, Ss)

        '   Draw Crotch Seam
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)

        '   Draw Pattern Pieces Name
        dpP0.X = -(gdBodyWidth - 2.0) : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        ' Jumpsuit backs take the same vertical offsets as the front, move sideways by
        ' gdBackXOffset, and go to layer 104. Other garments shift by FSideHip.X.
        Select Case giGarmentType
            Case eGarmentLayerType.Jumpsuit
                Select Case udtStyle.ULength
                    Case 1, 3
                        dpP0.Y = -(CfWaistPt.Y + 3)
                    Case 2
                        dpP0.Y = -(CfWaistPt.Y + 7)
                    Case Else
                        dpP0.Y = -CfWaistPt.Y
                End Select
                dpP0.X = gdBackXOffset
                Call SeparatePieces(112, dpP0)
                Call ChangeJumpsuitLayers(112, 104)
            Case Else
                dpP0.X = FSideHip.X : dpP0.Y = 0
                Call SeparatePieces(112, dpP0)
        End Select

    End Sub

    ''' <summary>
    ''' Draws a wrap-shorts front. The original side waist and hip are marked and used for any
    ''' detached casing. Then the side is moved 1 to lower X, and the outline is drawn from the
    ''' moved points, giving a 1-wide overlap past the marks.
    ''' </summary>
    Friend Sub WrapShortsFront()

        Try

            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                                   FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            FMidSideHip.X = FSideHip.X : FMidSideHip.Y = FSideHip.Y + 0.25
            Inseam.X = FCrotchPt.X - 0.5 : Inseam.Y = FCrotchPt.Y - 2
            Ss.X = FSideHip.X + 0.5 : Ss.Y = Inseam.Y
            ' The waist length is measured before the side is moved, so it excludes the 1 overlap.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            'Draw Front Casing
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' These markings stay at the original side positions, 1 inside the moved side drawn
            ' below.
            CircleMarking(FSideWaist) : RectangleMarking(FSideHip)
            Select Case udtStyle.LWaist
                Case 3, 10
                    Call DrawDetachedFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    CircleMarking(FSideWaist)
            End Select

            ' The shift changes the shared FSideWaist, FSideHip, FMidSideHip and Ss, so every
            ' later reader of them sees the moved points.
            FSideWaist.X = FSideWaist.X - 1 : FSideHip.X = FSideHip.X - 1 : FMidSideHip.X = FSideHip.X
            Ss.X = Ss.X - 1
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            AddLineBP(CfWaistPt, FSideWaist)
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)
            End Select
            AddLineBP(FSideHip, Ss)
            dpP0.X = FSideHip.X + 3 : dpP0.Y = FSideWaist.Y - 2
            dpP1.X = FSideHip.X + 3 : dpP1.Y = Ss.Y + 1
            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                Case eClosureLineBuilder.Zip
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            AddLineBP(Inseam, FCrotchPt)
            Call LocateMid(Inseam, Ss, P0)
            dpP1.X = P0.X : dpP1.Y = Ss.Y + 0.5
            AddArcBP(Ss, dpP1, Inseam)
            If udtStyle.LClosure = eClosureLineBuilder.Zip Then Call CutOnFlyFront(CfWaistPt, FMidHip)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0.0 Then Call AddSeams(109, colLSFront, True)

            '   Draw Pattern Pieces Name
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
            ' Layer 109 is moved 4 up.
            dpP0.X = 0.0 : dpP0.Y = 4.0
            Call SeparatePieces(109, dpP0)

        Catch ex As Exception
            Dim Tb = MethodBase.GetCurrentMethod().Name
            GeneralError(Tb, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of WrapShortsFront with no error handler. The marks and casing go at the
    ''' original side, then the side moves 1 toward higher X, and the waist length is taken before
    ''' the shift.
    ''' </summary>
    Friend Sub WrapShortsBack()

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                               FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        Inseam.X = BCrotchPt.X + 0.5 : Inseam.Y = BCrotchPt.Y - 2
        Ss.X = BSideHip.X - 0.5 : Ss.Y = Inseam.Y
        BMidSideHip.X = BSideHip.X : BMidSideHip.Y = BSideHip.Y + 0.25
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        '   Draw Back Casing
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        CircleMarking(BSideWaist) : RectangleMarking(BSideHip)
        Select Case udtStyle.LWaist
            Case 3, 10
                Call DrawDetachedBackCasing(CbWaistPt, BSideWaist, BSideHip)
                CircleMarking(BSideWaist)
        End Select

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        BSideWaist.X = BSideWaist.X + 1 : BSideHip.X = BSideHip.X + 1 : BMidSideHip.X = BSideHip.X
        Ss.X = Ss.X + 1
        AddLineBP(CbWaistPt, BSideWaist)
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If

        AddLineBP(BSideHip, Ss)
        dpP0.X = BSideHip.X - 3 : dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 3 : dpP1.Y = Ss.Y + 1
        DrawGrainline(dpP0, dpP1)
        AddLineBP(BCrotchPt, Inseam)
        Call LocateMid(Inseam, Ss, P0)
        dpP1.X = P0.X : dpP1.Y = P0.Y - 1.5
        AddArcBP(Inseam, dpP1, Ss)

        '   Draw Crotch Seam
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtSetting.SeamAll > 0.0 Then Call AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0.0 Then Call AddSeams(113, colLSBack, True)

        '   Draw Pattern Pieces Name
        dpP0.X = -(gdBodyWidth - 2.0) : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)
        ' The back moves 3 left, and layer 113 moves 3 left and 4 up.
        dpP0.X = -3.0 : dpP0.Y = 0
        Call SeparatePieces(112, dpP0)
        dpP0.X = -3.0 : dpP0.Y = 4.0
        Call SeparatePieces(113, dpP0)

    End Sub

End Module
