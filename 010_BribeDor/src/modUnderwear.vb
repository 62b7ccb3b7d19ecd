''' <summary>
''' Drafts flat underwear patterns by drawing lines, arcs, fold lines, labels and seams into the
''' active CAD drawing, with the front piece on layer 108, the back on layer 112 and, where there is
''' one, a crotch panel on layer 132. Each routine reads body measurements from udtMeas and style
''' options from udtSetting, and works out its sizes in the module-level fields. The front fold lies
''' at X = 0 and the back fold at X = -gdBodyWidth, and Y falls toward the crotch. The module fields
''' are scratch state that every routine overwrites, so a value such as LegLength or dpP0 holds only
''' until its next assignment. Seams are added per layer only when udtSetting.SeamAll is positive,
''' then pieces are handed to SeparatePieces with an offset; some routines also store waist and leg
''' lengths in globals such as gdFLegLength.
''' </summary>
Module modUnderwear
    ''' <summary>
    ''' Result of gActiveCAD.Last; when it is False the fold line just drawn gets no mirror data.
    ''' </summary>
    Dim bReturnVal As Boolean

    Dim TempLegLength As Double
    Dim BInseam As Double, dAngle As Double
    Dim BCrotch As Double
    Dim CBack As Double
    Dim SideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim LegLength As Double
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim Crotch As Double
    Dim CFront As Double
    Dim nHipDepth As Double
    Dim FInseam As Double
    ''' <summary>
    ''' Side-seam point shared by the panties routines; Bloomers declares a local of the same name,
    ''' so its values never reach this field.
    ''' </summary>
    Dim SideAtHip As Point2d

    ''' <summary>
    ''' Draws the front of the basic panties on layer 108, then the back through PantiesBack, so
    ''' this one call yields both pieces. Crotch is half the crotch length less 1.25, e.g. a crotch
    ''' length of 26 gives 11.75; the hip depth is shortened by 2 before it goes to FrontLegCut.
    ''' </summary>
    Friend Sub PantiesFront()
        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            FHip = udtMeas.HipCir / 4
            FWaist = udtMeas.WaistCir / 4
            Crotch = udtMeas.CrotchLength / 2 - 1.25
            FInseam = udtSetting.CrotchWidth / 2
            nHipDepth = udtSetting.HipDepth - 2
            CFront = -udtSetting.CfDrop

            ' The side sits a quarter waist out from centre front on Y = 0, so the waist line
            ' slopes up from the dropped centre front; a waist of 28 puts the side at X = -7.
            SideAtHip.X = -FWaist
            SideAtHip.Y = 0

            dpP0.X = 0
            dpP0.Y = CFront
            AddLineBP(dpP0, SideAtHip)
            ' Measures the sloped waist edge, so it is longer than FWaist whenever CfDrop is not
            ' zero.
            gdFWaistLength = LINELENGTH(dpP0, SideAtHip)
            ' The leg and crotch outline below the waist comes from this call, which gets the side
            ' point and every derived size.
            FrontLegCut(SideAtHip, CFront, FWaist, FHip, nHipDepth, FInseam, Crotch)

            dpP0.X = -4
            dpP0.Y = SideAtHip.Y - 2
            gsPieceName = "Front"
            DrawText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' Runs only if every front step succeeded; an exception inside PantiesBack, which has
            ' no handler, lands in this Catch and is reported under this method's name.
            Call PantiesBack()

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the front on layer 112: the back fold sits at X = -gdBodyWidth and the side is a
    ''' quarter waist back toward X = 0. It has no Try block and relies on its caller for error
    ''' handling.
    ''' </summary>
    Friend Sub PantiesBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        BWaist = udtMeas.WaistCir / 4
        BHip = udtMeas.HipCir / 4
        Crotch = udtMeas.CrotchLength / 2 - 1.25
        BInseam = udtSetting.CrotchWidth / 2
        nHipDepth = udtSetting.HipDepth - 2
        CBack = -udtSetting.CbDrop

        ' Example: gdBodyWidth 20 and a waist of 28 give BWaist 7, so the side lands at X = -13,
        ' seven units in from the back fold.
        SideAtHip.X = -(gdBodyWidth - BWaist)
        SideAtHip.Y = 0

        dpP0.X = -gdBodyWidth
        dpP0.Y = CBack
        AddLineBP(dpP0, SideAtHip)
        gdBWaistLength = LINELENGTH(dpP0, SideAtHip)
        BackLegCut(SideAtHip, CBack, BWaist, BHip, nHipDepth, BInseam, Crotch)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = SideAtHip.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        dpP0.X = -4
        dpP0.Y = 0
        ' Only the back layer gets the offset (-4, 0); the front stays where it was drawn.
        SeparatePieces(112, dpP0)
    End Sub


    ''' <summary>
    ''' Draws bloomers as a front on layer 108, a back on 112 and a crotch panel on 132. With
    ''' gdCrotchDepth 10, Crotch is 11.5 and the front fold runs Crotch - 2.5 = 9 units down from
    ''' the centre front.
    ''' </summary>
    Friend Sub Bloomers()
        ' This local hides the module field, so side points found here are not seen by the other
        ' routines.
        Dim SideAtHip As Point2d
        Try
            FHip = udtMeas.HipCir / 4 + 0.25
            CFront = -udtSetting.CfDrop
            CBack = -udtSetting.CbDrop
            Crotch = gdCrotchDepth + 1.5
            BCrotch = gdCrotchDepth + 2.75

            SideWaist.X = -FHip
            SideWaist.Y = -udtSetting.SsDrop

            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch - 2.5)
            ' dAngle comes from the front fold segment and the value 2; the front is turned by
            ' -dAngle and the back by +dAngle, so the two pieces turn in opposite directions.
            dAngle = INCHtoRAD(dpP0, dpP1, 2)

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch - 2.5)
            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = CFront - 4
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = CFront
            LegLength = LINELENGTH(SideWaist, dpP0)
            ' Pivots a third and 0.67 of the way from centre front toward the side waist.
            Locate(dpP0, SideWaist, LegLength / 3, P0)
            Locate(dpP0, SideWaist, LegLength * 0.67, P1)

            LegLength = LINELENGTH(SideWaist, P0)
            ' Order matters: the first call writes dpP1 from P0, the second reads that dpP1 and
            ' overwrites SideWaist, so the waist arc ends at the moved side point.
            LinePt(P0, SideWaist, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(SideWaist, P1)
            LinePt(P1, dpP1, LegLength, -dAngle, SideWaist)
            AddArcBP(dpP0, P0, SideWaist)

            dpP0.X = -FHip
            dpP0.Y = gdSideseam - (udtSetting.HipDepth + 0.75)
            LegLength = LINELENGTH(dpP0, P0)
            ' The hip point, HipDepth + 0.75 below gdSideseam, is turned through the same two
            ' pivots to give SideAtHip; LinePt is passed that fixed length.
            LinePt(P0, dpP0, udtSetting.HipDepth + 0.75, -dAngle, dpP0)
            LegLength = LINELENGTH(dpP0, P1)
            LinePt(P1, dpP0, udtSetting.HipDepth + 0.75, -dAngle, SideAtHip)
            AddLineBP(SideWaist, SideAtHip)

            ' Front crotch curve from the fold foot, with its middle point 0.25 in at the same
            ' height, to a point CrotchWidth + 0.5 out and 0.25 higher, where the leg arc below
            ' also ends.
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            ' Leg arc from the turned hip point, its middle point 0.25 toward centre and 0.05
            ' lower, to the crotch end point.
            dpP1.X = SideAtHip.X + 0.25
            dpP1.Y = SideAtHip.Y - 0.05
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(SideAtHip, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            ' Reset because the front rotations overwrote SideWaist; the back takes its height
            ' from gdSideseam, not -SsDrop.
            SideWaist.X = -FHip
            SideWaist.Y = gdSideseam

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            ' With gdCrotchDepth 10, BCrotch is 12.75 and the back fold runs 8.75 below CBack.
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack - (BCrotch - 4)
            DrawCB(dpP0, dpP1)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CBack - 4
            DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            LegLength = LINELENGTH(SideWaist, dpP0)
            Locate(dpP0, SideWaist, LegLength / 3, P0)
            Locate(dpP0, SideWaist, LegLength * 0.67, P1)

            LegLength = LINELENGTH(SideWaist, P0)
            ' Same pivot sequence as the front, using +dAngle.
            LinePt(P0, SideWaist, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(SideWaist, P1)
            LinePt(P1, dpP1, LegLength, dAngle, SideWaist)
            AddArcBP(dpP0, P0, SideWaist)

            dpP0.X = -FHip
            dpP0.Y = gdSideseam - (udtSetting.HipDepth + 0.75)
            LegLength = LINELENGTH(dpP0, P0)
            LinePt(P0, dpP0, udtSetting.HipDepth + 0.75, dAngle, dpP0)
            LegLength = LINELENGTH(dpP0, P1)
            LinePt(P1, dpP0, udtSetting.HipDepth + 0.75, dAngle, SideAtHip)
            AddLineBP(SideWaist, SideAtHip)


            ' Back crotch curve ends CrotchWidth + 2.5 in from the back fold and 0.375 above the
            ' fold foot; the back leg arc shares this end.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = SideAtHip.X - 0.25
            dpP1.Y = SideAtHip.Y - 0.05
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(SideAtHip, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            ' The panel fold starts where the front fold ends and runs 6.5 further, from Crotch -
            ' 2.5 to Crotch + 4 below centre front.
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch + 4)
            DrawCF(dpP0, dpP1)

            dpP0.X = -0.125
            dpP0.Y = CFront - (Crotch + 3)
            DrawFoldlineText(dpP0)

            ' The panel's top edge repeats the front crotch arc point for point, so both sides of
            ' that seam match.
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            ' Both side arcs meet at (-CrotchWidth, CFront - Crotch), one rising to the front seam
            ' end and one falling to the bottom edge.
            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = CFront - Crotch
            dpP1.X = -udtSetting.CrotchWidth
            dpP1.Y = CFront - Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth + 2.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth + 0.125)
            dpP1.Y = CFront - (Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth + 2.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -6
            dpP0.Y = CFront - 2
            gsPieceName = "Front"
            DrawText(dpP0, 108)

            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = CFront - 2
            gsPieceName = "Back"
            DrawText(dpP0, 112)

            dpP0.X = -1.5
            dpP0.Y = CFront - (Crotch + 1)
            gsPieceName = "Crotch Panel"
            DrawText(dpP0, 132)

            'Seams and Symbols
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

            ' Only the back and panel are offset: the back by (-8, 0), the panel by (0, -2).
            dpP0.X = -8
            dpP0.Y = 0
            SeparatePieces(112, dpP0)

            dpP0.X = 0
            dpP0.Y = -2
            SeparatePieces(132, dpP0)

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws waist-height panties as front, back and crotch panel on layers 108, 112 and 132, with
    ''' straight waist and side lines and half the crotch width at the crotch points. It also stores
    ''' gdBWaistLength, gdBLegLength and gdFLegLength.
    ''' </summary>
    Friend Sub WaistHeightPanties()
        Try
            FHip = udtMeas.HipCir / 4 + 0.25
            CFront = -udtSetting.CfDrop
            CBack = -udtSetting.CbDrop
            Crotch = gdCrotchDepth + 1.5
            BCrotch = gdCrotchDepth + 2.75

            SideWaist.X = -FHip
            SideWaist.Y = -udtSetting.SsDrop

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch - 2.5)
            DrawCF(dpP0, dpP1)

            ' Fetched right after the fold is drawn; on success the handle in glEHandle0 is passed
            ' to SetMirrorLineXData, otherwise the fold stays untagged.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = CFront - 4
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = CFront
            ' Straight waist to the side, then a straight side line HipDepth long.
            AddLineBP(dpP0, SideWaist)
            dpP0.X = SideWaist.X
            dpP0.Y = SideWaist.Y - udtSetting.HipDepth
            AddLineBP(SideWaist, dpP0)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch - 2.5)
            ' With a crotch width of 3 this end point is 2 out from the fold; the front leg arc
            ' below ends there too.
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = SideWaist.X
            dpP0.Y = SideWaist.Y - udtSetting.HipDepth
            dpP1.X = SideWaist.X + 0.15
            dpP1.Y = SideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            ' LegLength must stay untouched until gdFLegLength is summed further down; reassigning
            ' it in between changes that total.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack - (BCrotch - 4)
            DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CBack - 4
            DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            AddLineBP(dpP0, SideWaist)
            ' Taken before dpP0 is reused for the side line.
            gdBWaistLength = LINELENGTH(dpP0, SideWaist)
            dpP0.X = SideWaist.X
            dpP0.Y = SideWaist.Y - udtSetting.HipDepth
            AddLineBP(SideWaist, dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 2.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = SideWaist.X
            dpP0.Y = SideWaist.Y - udtSetting.HipDepth
            ' Middle point 0.25 left of the side, where the front used 0.15 right.
            dpP1.X = SideWaist.X - 0.25
            dpP1.Y = SideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 2.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            ' The back leg arc length is stored here.
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch + 4)
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = CFront - (Crotch + 3)
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2)
            dpP1.Y = CFront - Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            ' Upper panel side arc; like LegLength it must keep its value until the sum below.
            TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 2.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            ' This arc's points are still in dpP0 to dpP2 when the total is taken, so it must be
            ' the last arc drawn before that line.
            dpP0.X = -(udtSetting.CrotchWidth / 2)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
            dpP1.Y = CFront - (Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 2.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            ' Front leg total is the sum of the front leg arc and both crotch panel side arcs.
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength + TempLegLength

            dpP0.X = -6
            dpP0.Y = CFront - 2
            gsPieceName = "Front"
            DrawText(dpP0, 108)

            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = CFront - 2
            gsPieceName = "Back"
            DrawText(dpP0, 112)

            dpP0.X = -1.5
            dpP0.Y = CFront - (Crotch + 1)
            gsPieceName = "Crotch Panel"
            DrawText(dpP0, 132)

            'Seams and Symbols
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

            ' The back is offset by -FHip across, the panel by 2 down.
            dpP0.X = -FHip
            dpP0.Y = 0
            SeparatePieces(112, dpP0)
            dpP0.X = 0
            dpP0.Y = -2
            SeparatePieces(132, dpP0)

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub


    ''' <summary>
    ''' Draws a string bikini as a front on 108 and a back on 112 with no separate panel; the front
    ''' fold reaches Crotch + 4, so the front carries the crotch area. FHip is 0.67 of a quarter
    ''' hip, e.g. a hip of 40 gives 6.7.
    ''' </summary>
    Friend Sub StringBikiniPanties()

        Try
            FHip = udtMeas.HipCir / 4 * 0.67
            CFront = -udtSetting.CfDrop
            CBack = -udtSetting.CbDrop
            Crotch = gdCrotchDepth - 2.375
            BCrotch = gdCrotchDepth - 1.125

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The front waist sits 0.75 below the centre-front drop.
            dpP0.X = 0
            dpP0.Y = CFront - 0.75
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch + 4)
            DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = CFront - 0.75 - 4
            DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = CFront - 0.75
            dpP1.X = -FHip
            dpP1.Y = CFront - 0.75
            AddLineBP(dpP0, dpP1)
            ' The waist is horizontal, so this equals FHip.
            gdFWaistLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = -FHip
            dpP0.Y = CFront - 0.75
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            ' LegLength keeps the leg arc length, from waist side to CrotchWidth / 2 out, for the
            ' total below.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP1.Y = CFront - Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = CFront - (Crotch - 2.25)
            AddArcBP(dpP0, dpP1, dpP2)
            TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP1.Y = CFront - (Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            ' Sums the three front edge arcs in the order drawn, so none of the three may be moved
            ' after this line.
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength + TempLegLength

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1.5)
            dpP2.Y = CFront - (Crotch + 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            ' The back waist is at CFront + 0.75, 1.5 above the front waist, while the fold foot
            ' comes from CBack; with CfDrop 1 the back waist is at Y = -0.25.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CFront + 0.75
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack - (BCrotch - 4)
            DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal Then SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CBack - 2
            DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CFront + 0.75
            dpP1.X = -(gdBodyWidth - FHip)
            dpP1.Y = CFront + 0.75
            AddLineBP(dpP0, dpP1)
            ' Horizontal as well, so this also equals FHip.
            gdBWaistLength = LINELENGTH(dpP0, dpP1)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(gdBodyWidth - FHip)
            dpP0.Y = CFront + 0.75
            dpP1.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.625))
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.5))
            dpP2.Y = CBack - (BCrotch - 3.625)
            AddArcBP(dpP0, dpP1, dpP2)
            ' Only the back leg arc, from waist side to the crotch curve end, makes up
            ' gdBLegLength.
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -2
            dpP0.Y = CFront - 1.5
            gsPieceName = "Front"
            DrawText(dpP0, 108)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = CFront
            gsPieceName = "Back"
            DrawText(dpP0, 112)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

            dpP0.X = 0
            ' -CFront equals CfDrop, so the front is offset (0, CfDrop) and the back (-FHip,
            ' CfDrop - 2).
            dpP0.Y = -CFront
            SeparatePieces(108, dpP0)

            dpP0.X = -FHip
            dpP0.Y = -(CFront + 2)
            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Module
