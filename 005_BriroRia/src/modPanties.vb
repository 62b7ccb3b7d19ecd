Imports CADEngineCameo.NET
Imports CADEngineCameo.NET.CameoCADApplicationClass
''' <summary>
''' All sizes and points are module-level fields shared by every procedure here. Each procedure
''' reassigns what it uses, and any value it does not set is left over from an earlier call.
''' </summary>
Module modPanties

#Region "Panties"

    Dim FSideWaist As modStructures.Point2d
    Dim BSideWaist As modStructures.Point2d
    Dim TempLegLength As Double
    Dim BInseam As Double
    Dim dAngle As Double
    Dim BCrotch As Double
    Dim CBack As Double
    Dim P0 As modStructures.Point2d
    Dim P1 As modStructures.Point2d
    Dim LegLength As Double
    ''' <summary>
    ''' Y runs negative down the pattern. Front pieces extend left from center front at X 0. Back
    ''' pieces extend right from center back at X -gdBodyWidth.
    ''' </summary>
    Dim dpP0 As modStructures.Point2d
    Dim dpP1 As modStructures.Point2d
    Dim dpP2 As modStructures.Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim Crotch As Double
    Dim CFront As Double
    Dim nHipDepth As Double
    Dim FInseam As Double
    Dim nHipHeight As Double
    Dim SideAtHip As modStructures.Point2d
    Dim bReturnVal As Boolean


    ''' <summary>
    ''' This procedure is called from the Pattern procedure (Pattern.vb) and
    ''' draws the front portion of the panties.
    ''' </summary>
    Friend Sub PantiesFront()
        Try


            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetSwimwearWaist(FWaist, BWaist)
            Call GetSwimwearHip(FHip, BHip)

            ' When waist equals hip, the style 2 and 3 arc points below would all share one X and
            ' lie on a straight line, which no arc passes through. The extra 0.25 keeps them off
            ' that line.
            If FWaist = FHip Then FHip = FWaist + 0.25
            ' Half the crotch length less 1.25; a CrotchLength of 24 gives 10.75.
            Crotch = udtMeas.CrotchLength / 2 - 1.25
            ' Half the crotch width; 3 gives 1.5.
            FInseam = udtSetting.CrotchWidth / 2
            ' Hip depth is shortened by 2, so a HipDepth of 8 gives 6. Style 2 then passes 2 to
            ' LocatePtArc and style 3 passes 3.
            nHipDepth = udtSetting.HipDepth - 2

            Select Case udtStyle.LStyle
                Case 1
                    CFront = -udtSetting.CfDrop
                    SideAtHip.X = -FWaist
                    SideAtHip.Y = 0
                Case 2
                    nHipHeight = nHipDepth / 3

                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(nHipDepth - 0.25)
                    dpP2.X = -FHip
                    dpP2.Y = -nHipDepth

                    Call LocatePtArc(dpP0, dpP1, dpP2, nHipHeight, SideAtHip)

                    ' Taking the center front height from the side point makes the waist line
                    ' drawn next horizontal. Style 1 instead keeps the side at Y 0 and drops only
                    ' the center front, so its waist line slopes.
                    CFront = SideAtHip.Y
                Case 3
                    nHipHeight = nHipDepth / 2

                    dpP0.X = -FWaist
                    dpP0.Y = 0
                    dpP1.X = -FHip
                    dpP1.Y = -(nHipDepth - 0.5)
                    dpP2.X = -FHip
                    dpP2.Y = -(nHipDepth - 0.125)

                    Call LocatePtArc(dpP0, dpP1, dpP2, nHipHeight, SideAtHip)

                    CFront = SideAtHip.Y
            End Select

            dpP0.X = 0
            dpP0.Y = CFront

            Call AddLineBP(dpP0, SideAtHip)
            ' Recorded from the waist line alone, before FrontLegCut draws the leg.
            gdFWaistLength = LINELENGTH(dpP0, SideAtHip)
            Call FrontLegCut(SideAtHip, CFront, FWaist, FHip, nHipDepth, FInseam, Crotch)

            'Draw Identification marks & Label
            dpP0.X = -1
            dpP0.Y = SideAtHip.Y - 1
            dpP1.X = -FWaist + 1
            dpP1.Y = SideAtHip.Y - 1
            Call DrawDOGS(dpP0, dpP1)

            dpP0.X = -4
            dpP0.Y = SideAtHip.Y - 2
            gsPieceName = "Front"
            Call DrawText(dpP0, 108)

            ' A SeamAll of zero or less skips the allowance.
            If udtSetting.SeamAll > 0 Then
                Call AddSeams(108, colLFront, True)
            End If

            ' The back is drawn only from here. PantiesBack has no handler of its own, so an
            ' exception there is caught below and reported under this method's name.
            Call PantiesBack()

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' This procedure is called from the Panties. PantiesFront Sub and draws the Back portion of the 
    ''' Panties Pattern.
    ''' 
    ''' Jan 2022 most of the calculations were rewritten for C65.
    ''' </summary>


    Friend Sub PantiesBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Fetched again so the 0.25 the front may have added to FHip does not carry over.
        Call GetSwimwearWaist(FWaist, BWaist)
        Call GetSwimwearHip(FHip, BHip)

        ' Same guard as the front: equal waist and hip would put the style 2 arc points on one
        ' vertical line.
        If BWaist = BHip Then BHip = BWaist + 0.25
        Crotch = udtMeas.CrotchLength / 2 - 1.25
        BInseam = udtSetting.CrotchWidth / 2
        nHipDepth = udtSetting.HipDepth - 2

        Select Case udtStyle.LStyle
            Case 1
                CBack = -udtSetting.CbDrop
                ' The back piece starts at center back, X -gdBodyWidth. With gdBodyWidth 20 and
                ' BWaist 7 the side sits at X -13.
                SideAtHip.X = -(gdBodyWidth - BWaist)
                SideAtHip.Y = 0
            Case 2
                nHipHeight = nHipDepth / 3

                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.25)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -nHipDepth

                Call LocatePtArc(dpP0, dpP1, dpP2, nHipHeight, SideAtHip)
                CBack = SideAtHip.Y
            Case 3
                nHipHeight = nHipDepth / 2

                dpP0.X = -(gdBodyWidth - BWaist)
                dpP0.Y = 0
                dpP1.X = -(gdBodyWidth - BHip)
                dpP1.Y = -(nHipDepth - 0.5)
                dpP2.X = -(gdBodyWidth - BHip)
                dpP2.Y = -(nHipDepth - 0.125)

                Call LocatePtArc(dpP0, dpP1, dpP2, nHipHeight, SideAtHip)
                CBack = SideAtHip.Y
        End Select

        dpP0.X = -gdBodyWidth
        dpP0.Y = CBack

        Call AddLineBP(dpP0, SideAtHip)
        gdBWaistLength = LINELENGTH(dpP0, SideAtHip)
        Call BackLegCut(SideAtHip, CBack, BWaist, BHip, nHipDepth, BInseam, Crotch)

        'Draw Identification Dots and Labels
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = SideAtHip.Y - 1
        dpP1.X = -(gdBodyWidth - (BWaist - 1))
        dpP1.Y = SideAtHip.Y - 1
        Call DrawDOGS(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = SideAtHip.Y - 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
        End If

        ' Runs after AddSeams, so the seam allowance already exists on layer 112 when
        ' SeparatePieces is called.
        dpP0.X = -4
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

    ''' <summary>
    ''' This Procedure draws a conventional set of bloomers.
    ''' 
    ''' </summary>
    Friend Sub Bloomers()
        Try

            Dim Pa As modStructures.Point2d


            'Initialize.
            FHip = udtMeas.HipCir / 4 * udtSetting.StretchReduction
            ' Quarter hip scaled by the stretch setting; HipCir 40 with StretchReduction 0.9 gives
            ' 9.
            BHip = udtMeas.HipCir / 4 * udtSetting.StretchReduction
            Crotch = (gdCrotchDepth + 1.5) * udtSetting.StretchReduction
            BCrotch = (gdCrotchDepth + 2.75) * udtSetting.StretchReduction

            FSideWaist.X = -FHip
            FSideWaist.Y = 0

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5)

            ' The front uses -dAngle and the back +dAngle, so the side points of the two pieces
            ' swing in opposite directions about P0 and P1.
            dAngle = INCHtoRAD(dpP0, dpP1, 2)

            'Layer & Color of the Bloomer Front Pattern pieces.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Draw the center front line of the Bloomers pattern pieces.
            dpP0.X = 0
            ' The fold line runs SeamAll past both the waist and the crotch end, so it also
            ' crosses the seam allowance.
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch - 2.5) - udtSetting.SeamAll

            Call DrawCF(dpP0, dpP1)

            ' Must follow DrawCF directly, because the entity fetched by Last is the one tagged as
            ' the mirror line. The tag is skipped when Last returns False.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            'Do not understand why the " F O L D L I N E " text is placed where it is but
            'I don't have time, currently, to try to understand it so I'm just leaving it
            'as is.
            dpP0.X = -0.125
            dpP0.Y = -4
            Call DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = 0
            ' P0 and P1 sit one third and 0.67 of the way from center front to the side. With FHip
            ' 9 they are about 3 and 6.03 in.
            LegLength = LINELENGTH(FSideWaist, dpP0)
            Call Locate(dpP0, FSideWaist, (LegLength / 3), P0)
            Call Locate(dpP0, FSideWaist, (LegLength * 0.67), P1)

            LegLength = LINELENGTH(FSideWaist, P0)
            Call LinePt(P0, FSideWaist, LegLength, -dAngle, dpP1)
            LegLength = LINELENGTH(FSideWaist, P1)
            ' FSideWaist is replaced here by the moved side point. The waist arc and side line
            ' below use that point rather than (-FHip, 0).
            Call LinePt(P1, dpP1, LegLength, -dAngle, FSideWaist)

            Call AddArcBP(dpP0, P0, FSideWaist)
            ' The recorded front waist is the arc length, not the straight distance to the side.
            gdFrontWaist = LENGTHOFARC(dpP0, P0, FSideWaist)

            dpP0.X = -FHip
            dpP0.Y = -(udtSetting.HipDepth + 0.75)

            LegLength = LINELENGTH(dpP0, P0)
            Call LinePt(P0, dpP0, (udtSetting.HipDepth + 0.75), -dAngle, dpP0)
            LegLength = LINELENGTH(dpP0, P1)
            Call LinePt(P1, dpP0, (udtSetting.HipDepth + 0.75), -dAngle, Pa)

            Call AddLineBP(FSideWaist, Pa)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)

            ' The control point is nudged 0.25 toward the piece's own center line and 0.05 down.
            ' The back piece uses -0.25 for the same reason.
            dpP1.X = Pa.X + (0.25)
            dpP1.Y = Pa.Y - 0.05
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)

            Call AddArcBP(Pa, dpP1, dpP2)

            'Layer & Color of the Bloomer Back pattern pieces.
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            BSideWaist.X = -(gdBodyWidth - BHip)
            BSideWaist.Y = 0

            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.SeamAll
            dpP1.X = -gdBodyWidth
            dpP1.Y = -(BCrotch - 4) - udtSetting.SeamAll

            'Draw the center back fold line with seam allowance of the Petti Bloomers.
            Call DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            'Do not understand why the " F O L D L I N E " text is placed where it is but
            'I don't have time, currently, to try to understand it so I'm just leaving it
            'as is.
            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = -4
            Call DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            LegLength = LINELENGTH(BSideWaist, dpP0)
            Call Locate(dpP0, BSideWaist, (LegLength / 3), P0)
            Call Locate(dpP0, BSideWaist, (LegLength * 0.67), P1)

            LegLength = LINELENGTH(BSideWaist, P0)
            Call LinePt(P0, BSideWaist, LegLength, dAngle, dpP1)
            LegLength = LINELENGTH(BSideWaist, P1)
            Call LinePt(P1, dpP1, LegLength, dAngle, BSideWaist)

            Call AddArcBP(dpP0, P0, BSideWaist)
            gdBackWaist = LENGTHOFARC(dpP0, P0, BSideWaist)

            dpP0.X = -(gdBodyWidth - BHip)
            dpP0.Y = -(udtSetting.HipDepth + 0.75)
            LegLength = LINELENGTH(dpP0, P0)
            Call LinePt(P0, dpP0, (udtSetting.HipDepth + 0.75), dAngle, dpP0)
            LegLength = LINELENGTH(dpP0, P1)
            Call LinePt(P1, dpP0, (udtSetting.HipDepth + 0.75), dAngle, Pa)

            Call AddLineBP(BSideWaist, Pa)

            dpP0.X = -gdBodyWidth
            dpP0.Y = -(BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = -(BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2.5))
            dpP2.Y = -(BCrotch - 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP1.X = Pa.X - 0.25
            dpP1.Y = Pa.Y - 0.05
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth + 2.5))
            dpP2.Y = -(BCrotch - 3.625)

            Call AddArcBP(Pa, dpP1, dpP2)
            'Draw the Petti Bloomer Crotch pieces.
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5) + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = -(Crotch + 4) - udtSetting.SeamAll

            'Draw center front fold line and seam allowance of the Petti Bloomers.
            Call DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = -(Crotch + 3)
            Call DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = -(Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)

            ' Same three points as the front piece's crotch arc, so the panel edge matches the
            ' seam it joins.
            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = -Crotch
            dpP1.X = -udtSetting.CrotchWidth
            dpP1.Y = -Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth + 0.5)
            dpP2.Y = -(Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)

            ' Uses the back piece's crotch offsets (0.25 in, CrotchWidth + 2.5 across, 3.625 up),
            ' measured from X 0 instead of the center back.
            dpP0.X = 0
            dpP0.Y = -(Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = -(Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth + 2.5)
            dpP2.Y = -(Crotch + 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -udtSetting.CrotchWidth
            dpP0.Y = -Crotch
            dpP1.X = -(udtSetting.CrotchWidth + 0.125)
            dpP1.Y = -(Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth + 2.5)
            dpP2.Y = -(Crotch + 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)

            'Add the Bloomer Piece labels.
            dpP0.X = -3
            dpP0.Y = -2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = -2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            dpP0.X = -1.5
            dpP0.Y = -(Crotch + 1)
            gsPieceName = "Crotch Panel"
            Call DrawText(dpP0, 132)

            'Add Seam Allowances
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)

            'Fin
            dpP0.X = -8
            dpP0.Y = 0
            Call SeparatePieces(112, dpP0)
            dpP0.X = 0
            dpP0.Y = -2
            Call SeparatePieces(132, dpP0)

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' This procedure draws the Panties Pattern with the Waist Height taken from
    ''' the Conventional Waist Height setting.
    ''' 
    ''' Jan 2022 most of the calculations were rewritten for C65.
    ''' </summary>
    Friend Sub WaistHeightPanties()
        Try

            'Initialize
            Call GetSwimwearHip(FHip, BHip)
            CFront = -udtSetting.CfDrop
            CBack = -udtSetting.CbDrop
            ' Unlike Bloomers, these depths are not scaled by stretch. A crotch depth of 10 gives
            ' 11.5 front and 12.75 back.
            Crotch = gdCrotchDepth + 1.5
            BCrotch = gdCrotchDepth + 2.75
            ' One side point serves both pieces. The back waist line below also ends at
            ' FSideWaist, so front and back side seams meet at the same height.
            FSideWaist.X = -FHip
            FSideWaist.Y = -udtSetting.SsDrop

            'Set the layer & color of the Panties bottom pattern pieces.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            dpP0.X = 0
            dpP0.Y = CFront
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch - 2.5)

            Call DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)
            'Text is not correct placing just before either top or bottom seam line.
            dpP0.X = -0.125
            dpP0.Y = CFront - 4
            Call DrawFoldlineText(dpP0)

            'Draw in the front bottom pattern piece
            'Establish the waist to hip side seam line.
            dpP0.X = 0
            dpP0.Y = CFront
            Call AddLineBP(dpP0, FSideWaist)

            'The Hip Circ is returned from the GetSwimwearHip procedure as just 1/4
            'of the measurement taken under the dress form's hip bone (largest
            'circumference). The HipDepth setting determines the length of the hip-side seam line.
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            Call AddLineBP(FSideWaist, dpP0)

            'An arc from the Front waist to the crotch line creating the front crotch seam line.
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            ' Half the crotch width here, where Bloomers uses the full width.
            dpP2.Y = CFront - (Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)

            'The bottom piece side seam; an arc from the HipDepth line to the crotch line
            'using the original waist to hip side seam line value as the radius of the arc.
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP1.X = FSideWaist.X + 0.15
            dpP1.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)
            ' Kept for the leg total at gdFLegLength below.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            'Draw the back bottom pattern piece.
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            'Draw the center back line of the back bottom pattern piece.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack - (BCrotch - 4)

            Call DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CBack - 4
            Call DrawFoldlineText(dpP0)

            'Draw the back bottom pattern piece.
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack
            Call AddLineBP(dpP0, FSideWaist)
            gdBWaistLength = LINELENGTH(dpP0, FSideWaist)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            Call AddLineBP(FSideWaist, dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 2.5))
            dpP2.Y = CBack - (BCrotch - 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP1.X = FSideWaist.X - 0.25
            dpP1.Y = FSideWaist.Y - udtSetting.HipDepth
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 2.5))
            dpP2.Y = CBack - (BCrotch - 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)
            ' The back leg length is the side arc alone.
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            'Draw back Crotch pattern piece.
            gActiveCAD.SetLayer(-1, 132)
            gActiveCAD.SetColor(-1, colYBack)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch + 4)

            Call DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            dpP0.X = -0.125
            dpP0.Y = CFront - (Crotch + 3)
            Call DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch - 2.5)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2)
            dpP1.Y = CFront - Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 0.5)
            dpP2.Y = CFront - (Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)
            TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = 0
            dpP0.Y = CFront - (Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 2.5)
            dpP2.Y = CFront - (Crotch + 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
            dpP1.Y = CFront - (Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 2.5)
            dpP2.Y = CFront - (Crotch + 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)
            ' The front leg opening is the sum of three arcs: the front side arc, the panel's
            ' front edge and the panel's back edge. Arcs of 4.2, 2.3 and 3.1 give 9.6.
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength + TempLegLength

            'Pattern Piece identification
            dpP0.X = -6
            dpP0.Y = CFront - 2
            gsPieceName = "Front"
            Call DrawText(dpP0, 108)

            dpP0.X = -(gdBodyWidth - 4)
            dpP0.Y = CFront - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            dpP0.X = -1.5
            dpP0.Y = CFront - (Crotch + 1)
            gsPieceName = "Crotch Panel"
            Call DrawText(dpP0, 132)

            'Add Seam Allowances
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(132, colYBack, True)

            'Fin.
            dpP0.X = -FHip
            dpP0.Y = 0
            Call SeparatePieces(112, dpP0)
            dpP0.X = 0
            dpP0.Y = -2
            Call SeparatePieces(132, dpP0)
        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMethodName, ex)
        End Try
    End Sub


    ''' <summary>
    ''' This procedure is used for the Stringbikini Panties. The variables used in this procedure are:
    '''    CFront - This is the designers way of using the A2 value as the starting point
    '''             for figuring lengths of the Front side of the model.
    '''    CBack - This is the designers way of using the A2 value as the starting point
    '''            for figuring lengths of the Back side of the model.
    '''    Crotch - Variabe created in this procedure.
    '''    BCrotch - Variable created in this procedure.
    ''' </summary>
    Friend Sub StringBikiniPanties()
        Try

            ' Two thirds of the quarter hip. HipCir 40 with StretchReduction 0.9 gives about 6.03
            ' for both waist lines.
            FHip = udtMeas.HipCir / 4 * 0.67 * udtSetting.StretchReduction
            CFront = gdSideseam - udtSetting.CfDrop
            CBack = gdSideseam - udtSetting.CbDrop
            ' Shorter depths than the other styles; a crotch depth of 10 gives 7.625 front and
            ' 8.875 back.
            Crotch = gdCrotchDepth - 2.375
            BCrotch = gdCrotchDepth - 1.125

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'The center front line of the Sting Bikini Panties pattern pieces.
            dpP0.X = 0
            dpP0.Y = CFront - 0.75
            dpP1.X = 0
            dpP1.Y = CFront - (Crotch + 4)

            Call DrawCF(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            'Do not understand why the " F O L D L I N E " text is placed where it is but
            'I don't have time, currently, to try to understand it so I'm just leaving it
            'as is.
            dpP0.X = -0.125
            dpP0.Y = CFront - 0.75 - 4
            Call DrawFoldlineText(dpP0)

            dpP0.X = 0
            dpP0.Y = CFront - 0.75
            dpP1.X = -FHip
            dpP1.Y = CFront - 0.75

            Call AddLineBP(dpP0, dpP1)
            ' The line is horizontal, so the length recorded equals FHip.
            gdFWaistLength = LINELENGTH(dpP0, dpP1)
            'The Centerfront seam join to the Front Leg SeamLine.
            dpP0.X = -FHip
            dpP0.Y = CFront - 0.75
            dpP1.X = -(udtSetting.CrotchWidth / 2 + 0.125)
            dpP1.Y = CFront - (Crotch - 2.5)
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = CFront - (Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            'The front leg seamline join to crotchline.
            dpP0.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP1.Y = CFront - Crotch + 0.25
            dpP2.X = -(udtSetting.CrotchWidth / 2)
            dpP2.Y = CFront - (Crotch - 2.25)

            Call AddArcBP(dpP0, dpP1, dpP2)
            TempLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP0.Y = CFront - Crotch
            dpP1.X = -(udtSetting.CrotchWidth / 2 - 0.125)
            dpP1.Y = CFront - (Crotch + 0.25)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1.5)
            dpP2.Y = CFront - (Crotch + 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)
            ' Same three-arc total as WaistHeightPanties. Here the third arc belongs to the front
            ' piece itself, which runs down past the crotch because this style has no separate
            ' panel.
            gdFLegLength = LENGTHOFARC(dpP0, dpP1, dpP2) + LegLength + TempLegLength

            'Called the BackCrotch
            dpP0.X = 0
            dpP0.Y = CFront - (Crotch + 4)
            dpP1.X = -0.25
            dpP1.Y = CFront - (Crotch + 4)
            dpP2.X = -(udtSetting.CrotchWidth / 2 + 1.5)
            dpP2.Y = CFront - (Crotch + 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)
            'Set the Layer and Color of the back part of the Sting Bikini Pantie Pattern.
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            dpP0.X = -gdBodyWidth
            ' The back top edge is taken from CFront, so it sits 1.5 above the front top edge at
            ' CFront - 0.75.
            dpP0.Y = CFront + 0.75
            dpP1.X = -gdBodyWidth
            dpP1.Y = CBack - (BCrotch - 4)

            Call DrawCB(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

            dpP0.X = -(gdBodyWidth - 0.25)
            dpP0.Y = CBack - 2
            Call DrawFoldlineText(dpP0)

            dpP0.X = -gdBodyWidth
            dpP0.Y = CFront + 0.75
            dpP1.X = -(gdBodyWidth - FHip)
            dpP1.Y = CFront + 0.75

            Call AddLineBP(dpP0, dpP1)
            ' Horizontal as well, so this also equals FHip.
            gdBWaistLength = LINELENGTH(dpP0, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = CBack - (BCrotch - 4)
            dpP1.X = -(gdBodyWidth - 0.25)
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.5))
            dpP2.Y = CBack - (BCrotch - 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)

            dpP0.X = -(gdBodyWidth - FHip)
            dpP0.Y = CFront + 0.75
            dpP1.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.625))
            dpP1.Y = CBack - (BCrotch - 4)
            dpP2.X = -(gdBodyWidth - (udtSetting.CrotchWidth / 2 + 1.5))
            dpP2.Y = CBack - (BCrotch - 3.625)

            Call AddArcBP(dpP0, dpP1, dpP2)
            gdBLegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            'Callout the pattern pieces and add the appropriate labels to the Pattern.
            dpP0.X = -2
            dpP0.Y = CFront - 1.5
            gsPieceName = "Front"
            Call DrawText(dpP0, 108)

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = CFront
            gsPieceName = "Back"
            Call DrawText(dpP0, 112)

            'Add Seam Allowances
            If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(112, colLBack, True)

            'Fin.
            dpP0.X = 0
            ' Both layers are passed to SeparatePieces here, the front with -CFront in Y. This
            ' style draws no layer 132.
            dpP0.Y = -CFront
            Call SeparatePieces(108, dpP0)
            dpP0.X = -FHip
            dpP0.Y = -(CFront + 2)
            Call SeparatePieces(112, dpP0)

        Catch ex As Exception
            Dim strMethodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(strMethodName, ex)
        End Try
    End Sub


#End Region 'Pantie Procedures
End Module
