' Draws the paper-bag, panel and swirl skirt pattern pieces into the active CAD drawing, working
' through module-level points (waist, hip, hem and dart globals) that each routine refills from
' the skirt dimension helpers. The paper-bag front draws the centre front, two side-front pieces
' and a waist tab, each on its own layer, then calls the back routine, which reuses the casing
' width set by the front. Lengths such as gdFWaistLength, gdFHemline and gdBHemline are left in
' globals for later use. The panel routine ends by handing its four corner points to
' EightPanelFacing.
Imports System.Math

Imports CADEngineCameo.NET

Partial Module modSkirtStyles

#Region "PaperBag Skirt"
    ''' <summary>
    ''' Draws the front PaperBag skirt
    '''
    ''' <para>Called from: DrawSkirtBlock</para>
    ''' </summary>
    Friend Sub PaperBagSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, MyLayers.FrontPattern)
            gActiveCAD.SetColor(-1, colLFront)

            ' Garment types other than Trouser and SkirtCWD match neither case, so the dimension
            ' globals keep whatever values they already held.
            Select Case giGarmentType
                Case GarmentTypes.Trouser
                    GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
                Case GarmentTypes.SkirtCWD
                    GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            End Select

            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' Casing is module-level, and PaperBagSkirtBack reads it without setting it, so it
            ' must be assigned before the back is drawn.
            Casing = 5		'Width of Casing at Waist

            ' Both dart legs move to the apex X, so the dart closes to a single vertical seam that
            ' splits the centre front from the side front.
            RDart1.X = DartPt1.X
            RDart1.Y = RDart1.Y
            LDart1.X = DartPt1.X
            LDart1.Y = LDart1.Y
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' For closures 4 and 5 the centre-front casing edge is drawn with DrawCF as two
            ' segments, the second reaching one seam allowance past the casing; any other closure
            ' gets one plain line.
            Select Case udtStyle.LClosure
                Case 4, 5
                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension	 'Left folder
                    dpP1.Y = CfWaistPt.Y + Casing
                    DrawCF(dpP0, dpP1)
                    dpP0.X = FExtension
                    dpP0.Y = CfWaistPt.Y + Casing + udtSetting.SeamAll
                    dpP1.X = FExtension  'Fold Line representing the bottom of the fold
                    dpP1.Y = CfWaistPt.Y + Casing
                    DrawCF(dpP0, dpP1)

                Case Else
                    dpP0.X = FExtension					'Draw Fold Line representing the topstitching
                    dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y + Casing
                    AddLineBP(dpP0, dpP1)
            End Select

            ' Casing is drawn Casing units above the waist, from the front extension to the dart
            ' line.
            dpP0.X = FExtension
            dpP0.Y = CfWaistPt.Y + Casing
            dpP1.X = RDart1.X		   'Left folder
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = RDart1.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X	 'Fold Line representing the bottom of the fold
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            ' The waist seam is marked from X = 0 to the dart point RDart1.
            dpP0.X = 0				'Draw Waist Seam
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            DrawMarkings(dpP0, RDart1)

            dpP1.X = RDart1.X
            dpP1.Y = 0
            AddLineBP(RDart1, dpP1)		   'Draw Center Front

            dpP1.X = RDart1.X
            dpP1.Y = 0
            ' A HemlineTreatment above zero gives a plain hem line; zero or below uses
            ' DrawHemline.
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(CfHem, dpP1)		   'Draw Fold Line Extension to bottom of pattern
            Else
                DrawHemline(CfHem, dpP1)    'Draw Fold Line Extension to bottom of pattern
            End If

            ' gdHemLength keeps the centre-front hem width so it can be added to the side-front
            ' hem at gdFHemline; the back routine overwrites it later.
            gdHemLength = LINELENGTH(CfHem, dpP1)

            If udtStyle.FKickPleat = True Then
                DrawFrontKickPleat(0)
            End If

            dpP0.X = RDart1.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, MyLayers.FrontPattern)

            gActiveCAD.SetLayer(-1, MyLayers.LowerSideFront)
            gActiveCAD.SetColor(-1, colLCFront)			'Lower Side Front

            ' Setting the side waist X to the hip X makes the side seam vertical on the side-front
            ' pieces.
            FSideWaist.X = FSideHip.X
            ' FSideHip is reused here as the bottom of the first side piece, 13 units below the
            ' waist, and is moved again further down.
            FSideHip.Y = FSideWaist.Y - 13

            dpP0.X = FSideWaist.X					  'Draw Casing (waist extension)
            dpP0.Y = FSideWaist.Y + Casing
            dpP1.X = LDart1.X	   'Left folder
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = FSideWaist.X		  'Fold Line representing the bottom of the fold
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP0.X = LDart1.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = LDart1.X		  'Fold Line representing the bottom of the fold
            dpP1.Y = CfWaistPt.Y + Casing
            AddLineBP(dpP0, dpP1)

            dpP1.X = LDart1.X
            dpP1.Y = LDart1.Y - 13
            AddLineBP(LDart1, dpP1)
            DrawMarkings(LDart1, FSideWaist)
            ' The front waist is the centre piece width plus the side piece waist, with the dart
            ' left out; e.g. RDart1.X = -3 and a side waist of 5 give 8.
            gdFWaistLength = Abs(RDart1.X) + LINELENGTH(LDart1, FSideWaist)
            AddLineBP(FSideWaist, FSideHip)


            ' Matching notches 7 units below the waist join this piece to the next side-front
            ' piece: a square on the side seam, a circle on the dart line.
            dpP0.X = FSideHip.X
            dpP0.Y = FSideWaist.Y - 7
            dpP1.X = LDart1.X
            dpP1.Y = LDart1.Y - 7
            DrawMarkings(dpP0, dpP1)
            FilledRectangleMarking(dpP0)
            FilledCircleMarking(dpP1)

            ' The bottom edge lies 13 units below the waist, with triangle marks at both ends.
            dpP1.X = LDart1.X
            dpP1.Y = LDart1.Y - 13
            AddLineBP(dpP1, FSideHip)
            DrawTriangleMarking(dpP1)
            DrawTriangleMarking(FSideHip)
            dpP0.X = FSideHip.X + 3			  'Draw Grainline
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 3
            dpP1.Y = FSideHip.Y + 2
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 3.5
            dpP0.Y = CfWaistPt.Y - 3
            gsPieceName = "Upper Side Front and Pocket"
            DrawText(dpP0, MyLayers.LowerSideFront)

            gActiveCAD.SetLayer(-1, MyLayers.UpperSideFront)
            gActiveCAD.SetColor(-1, colLSFront)			  'Upper Side Front

            ' The next side-front piece starts at the 7-unit notch and runs down to the hem at Y =
            ' 0.
            dpP0.X = LDart1.X													'Draw Center Front
            dpP0.Y = LDart1.Y - 7
            dpP1.X = LDart1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            ' With a Front sweep the side hem point moves 1 unit in +X from the hip; otherwise the
            ' side seam stays straight.
            If udtStyle.HemlineSweep = HemsweepTypes.Front Then
                FSideHem.X = FSideHip.X + 1	 '1 inch increase at side seam
            Else
                FSideHem.X = FSideHip.X
            End If

            ' FSideHip moves to the 7-unit notch so that this piece's side seam begins there.
            FSideHip.Y = FSideWaist.Y - 7
            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)

            dpP0.X = LDart1.X
            dpP0.Y = LDart1.Y - 7
            DrawMarkings(FSideHip, dpP0)
            FilledRectangleMarking(FSideHip)
            FilledCircleMarking(dpP0)
            dpP0.X = FSideHip.X + 3			'Draw FoldLine
            dpP0.Y = LDart1.Y - 7.25
            gsPieceName = "Foldline"
            DrawTextToAngle(dpP0, 0)

            ' A box from 7 to 1 unit below the waist is marked with triangles at its lower corners
            ' and labelled as the fold line.
            dpP0.X = LDart1.X
            dpP0.Y = FSideHip.Y + 6
            dpP1.X = LDart1.X
            dpP1.Y = FSideHip.Y
            AddLineBP(dpP0, dpP1)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 6
            AddLineBP(FSideHip, dpP1)

            dpP0.X = LDart1.X
            dpP0.Y = FSideHip.Y + 6
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 6
            AddLineBP(dpP0, dpP1)
            DrawTriangleMarking(dpP1)
            DrawTriangleMarking(dpP0)

            dpP1.X = LDart1.X
            dpP1.Y = 0
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(FSideHem, dpP1)		  'Draw Hemline
            Else
                DrawHemline(FSideHem, dpP1)		  'Draw Hemline
            End If
            ' The total front hem is this side hem, plus the centre-front hem saved earlier, plus
            ' gdFHemlineExt.
            gdFHemline = LINELENGTH(FSideHem, dpP1) + gdHemLength + gdFHemlineExt
            ' LegLength now holds the side-piece hem width and sets the waist tab length below.
            LegLength = LINELENGTH(FSideHem, dpP1)

            dpP0.X = FSideHip.X + 3			  'Draw Grainline
            dpP0.Y = FSideWaist.Y - 3
            dpP1.X = FSideHip.X + 3
            dpP1.Y = 3
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 5
            gsPieceName = "Lower Side Front and Pocket"
            DrawText(dpP0, MyLayers.UpperSideFront)

            ' The waist tab is 1.5 units deep and starts at the side waist.
            gActiveCAD.SetLayer(-1, MyLayers.Tab)
            gActiveCAD.SetColor(-1, colYFront)

            dpP0.X = FSideWaist.X		  'Draw one layer  waist tab
            dpP0.Y = FSideWaist.Y + 1.5
            dpP1.X = FSideWaist.X + 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X + 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            ' The tab reaches twice the side hem width in -X; e.g. a 6-unit hem width gives a
            ' 12-unit tab.
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y + 1.5
            dpP1.X = FSideWaist.X - LegLength * 2
            dpP1.Y = FSideWaist.Y + 1.5
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X - LegLength * 2
            dpP1.Y = FSideWaist.Y
            AddLineBP(dpP0, dpP1)

            ' Each end of the tab comes to a point 1 unit out, at half the tab depth (0.75).
            dpP0.X = FSideWaist.X - LegLength * 2
            dpP0.Y = FSideWaist.Y + 1.5
            dpP1.X = FSideWaist.X - LegLength * 2 - 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X - LegLength * 2
            dpP0.Y = FSideWaist.Y
            dpP1.X = FSideWaist.X - LegLength * 2 - 1
            dpP1.Y = FSideWaist.Y + 0.75
            AddLineBP(dpP0, dpP1)

            dpP0.X = FSideWaist.X - LegLength
            dpP0.Y = FSideWaist.Y + 0.75
            gsPieceName = "Waist Tab"
            DrawText(dpP0, MyLayers.Tab)

            ' Seam allowances are added only when SeamAll is above zero, layer by layer, with the
            ' straight hem drawn for the front.
            If udtSetting.SeamAll > 0 Then 'Add seam allowances
                AddSeams(MyLayers.FrontPattern, colLFront, True)
                DrawStraightSideFrontHemline(RDart1.X, FSideHip, 0.0)
                AddSeams(MyLayers.LowerSideFront, colLCFront, True)
                AddSeams(MyLayers.UpperSideFront, colLSFront, True)
                AddSeams(MyLayers.Tab, colYFront, True)
            End If

            ' Each piece layer is shifted a fixed distance so the pieces do not overlap on the
            ' layout.
            dpP0.X = -3				 'Separate pattern pieces on layouts
            dpP0.Y = 0.0
            SeparatePieces(MyLayers.UpperSideFront, dpP0)

            dpP0.X = -3 * 4
            dpP0.Y = 0.0
            SeparatePieces(MyLayers.LowerSideFront, dpP0)

            dpP0.X = -3 * 6
            dpP0.Y = 4 * 2
            SeparatePieces(MyLayers.Tab, dpP0)

            ' The back is drawn inside this Try, so an exception raised there is reported under
            ' this method's name.
            PaperBagSkirtBack()


        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the back PaperBagskirt 
    ''' 
    ''' <para>Called from: PaperBagSkirtFront</para>
    ''' </summary>
    Friend Sub PaperBagSkirtBack()
        ' Draws the back pattern piece and the lower side back with casing, fold lines, hem and
        ' seam allowances. It has no handler of its own and depends on Casing having been set
        ' before it is called.
        gActiveCAD.SetLayer(-1, MyLayers.BackPattern)
        gActiveCAD.SetColor(-1, colLBack)

        ' Calling the dimension helpers again restores the side waist and hip points that the
        ' front routine changed.
        Select Case giGarmentType
            Case GarmentTypes.Trouser
                GetDressSkirtDimensions(FSideWaist, BSideWaist, CfWaistPt, CbWaistPt, FSideHip, BSideHip, FWaist, BWaist, FCwd, BCwd, FDart, BDart)
            Case GarmentTypes.SkirtCWD
                GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
        End Select

        ' The dart leg arguments go in the opposite order from the front call, so LDart1 lies on
        ' the centre-back side here.
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

        SkirtBackSeams(CbWaistPt, CbHem)

        ' This value is replaced further down once the side-back waist is known.
        gdBWaistLength = BWaist + BDart

        ' As on the front, both dart legs move to the apex X, which closes the dart into the seam
        ' between the two back pieces.
        RDart1.X = DartPt1.X 'Return right hand dartpoint move left
        LDart1.X = DartPt1.X

        ' For closure 4 the casing at centre back is one plain line; any other closure uses
        ' DrawCB, with a second segment reaching one seam allowance past the casing.
        Select Case udtStyle.LClosure
            Case 4 '	 Draw Fold Line Extension
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + Casing
                AddLineBP(CbWaistPt, dpP1)

            Case Else '										 Draw Fold Line Extension
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + Casing

                DrawCB(CbWaistPt, dpP1)

                dpP0.X = CbWaistPt.X
                dpP0.Y = CbWaistPt.Y + Casing + udtSetting.SeamAll
                dpP1.X = CbWaistPt.X
                dpP1.Y = CbWaistPt.Y + Casing
                DrawCB(dpP0, dpP1)
        End Select

        ' Casing line from centre back to the dart seam, Casing units above the waist.
        dpP0.X = CbWaistPt.X			 'Draw Waist Extension
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = LDart1.X		  'Return left hand dart point
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = LDart1.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = LDart1.X 'Left folder
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        DrawMarkings(CbWaistPt, LDart1)

        dpP0.X = LDart1.X
        dpP0.Y = 0
        AddLineBP(dpP0, LDart1)	   'Draw Center Back line

        ' The centre-back hem starts at the dart seam X on Y = 0; gdHemLength stores its length
        ' for gdBHemline.
        dpP0.X = DartPt1.X
        dpP0.Y = 0
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(dpP0, CbHem)		   'Draw Hemline line in con ventional way
        Else
            DrawHemline(dpP0, CbHem)    'Draw Hemline line in con ventional way
        End If

        gdHemLength = LINELENGTH(dpP0, CbHem)


        ' A back kick pleat is drawn only when the closure is 4 and BKickPleat is set.
        Select Case udtStyle.LClosure
            Case 4
                If udtStyle.BKickPleat = True Then
                    DrawBackKickPleat(0)
                End If
        End Select

        gActiveCAD.SetLayer(-1, MyLayers.LowerSideBack)
        gActiveCAD.SetColor(-1, colLSBack)  'Side Back Lower

        ' Straightens the side-back seam by matching the side waist X to the hip X.
        BSideWaist.X = BSideHip.X
        dpP0.X = BSideWaist.X			 'Draw Casing (waist extension)
        dpP0.Y = CbWaistPt.Y + Casing
        dpP1.X = RDart1.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = BSideWaist.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = BSideWaist.X 'Left folder
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP0.X = RDart1.X
        dpP0.Y = CbWaistPt.Y
        dpP1.X = RDart1.X
        dpP1.Y = CbWaistPt.Y + Casing
        AddLineBP(dpP0, dpP1)

        dpP1.X = LDart1.X
        dpP1.Y = 0
        AddLineBP(LDart1, dpP1)	  'Draw CB Foldline

        DrawMarkings(RDart1, BSideWaist)

        ' The centre-back waist is measured from X = -gdBodyWidth to the dart seam; e.g.
        ' gdBodyWidth 20 and LDart1.X -16 give 4, plus the side-back waist.
        gdBWaistLength = Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(RDart1, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25

        ' Closure 15 shows the back side seam as markings instead of a plain line.
        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)	  'Draw back Side Line
            Case Else
                AddLineBP(BSideWaist, BSideHip)	  'Draw back Side Line
        End Select

        ' Here the side hem moves 1 unit in -X, the opposite direction to the front's +1.
        If udtStyle.HemlineSweep = HemsweepTypes.Front Then
            BSideHem.X = BSideHip.X - 1	  '1 inch increase at side seam
        Else
            BSideHem.X = BSideHip.X
        End If

        BSideHem.Y = 0
        AddLineBP(BSideHip, BSideHem)


        FilledRectangleMarking(BSideHip)

        dpP1.X = LDart1.X
        dpP1.Y = 0
        If udtStyle.HemlineTreatment > 0 Then
            AddLineBP(BSideHem, dpP1) 'Draw CB Hemline line
        Else
            DrawHemline(BSideHem, dpP1)  'Draw CB Hemline line
        End If

        ' The total back hem is the side-back hem plus the centre-back hem plus gdBHemlineExt.
        gdBHemline = LINELENGTH(BSideHem, dpP1) + gdHemLength + gdBHemlineExt

        If udtSetting.SeamAll > 0 Then 'Add seam allowances
            AddSeams(MyLayers.BackPattern, colLBack, True)
            DrawStraightSideBackHemline(LDart1.X, BSideHip, 0.0)
            AddSeams(MyLayers.LowerSideBack, colLSBack, True)
        End If

        ' Labels are placed from gdBodyWidth, and the pieces are separated by offsets taken from
        ' the front side hip X.
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, MyLayers.BackPattern)

        dpP0.X = -(gdBodyWidth - 5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, MyLayers.LowerSideBack)

        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0

        SeparatePieces(MyLayers.LowerSideBack, dpP0)

        dpP0.X = FSideHip.X - 9
        dpP0.Y = 0

        SeparatePieces(MyLayers.BackPattern, dpP0)


    End Sub
    ''' <summary>
    ''' Draws the Panel skirt front.
    '''
    ''' <para>Called from: PanelSkirtBack, DrawSkirtBlock</para>
    ''' </summary>
    Friend Sub PanelSkirtFront()
        Try
            gActiveCAD.SetLayer(-1, MyLayers.FrontPattern)
            gActiveCAD.SetColor(-1, colLFront)

            Dim FinLen As Double
            FinLen = udtSetting.SkirtFinLength + 3
            ' Always uses the skirt dimensions, whatever the garment type.
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)

            ' The hip width is taken as the distance of the side hip from X = 0.
            FHip = Abs(FSideHip.X)
            ' For trousers with a fitted waist, or with no front or back torso darts, waist and
            ' hip both become the mean of the two straight waist lengths, so the panel has no hip
            ' spread.
            If giGarmentType = GarmentTypes.Trouser Then
                If udtStyle.WaistFit = WaistFitTypes.Fitted Then
                    FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
                    FHip = FWaist
                End If        'Set Hip to = waist if fitted pant

                If udtStyle.NumFTorsoDarts = 0 Or udtStyle.NumBTorsoDarts = 0 Then
                    FWaist = (gdFStWaistLen + gdBStWaistLen) / 2
                    FHip = FWaist
                End If       ' do not reinstate hip or side pleat if darts taken out
            End If

            ' DartPt1.Y has to be worked out from FSideWaist.Y before that point is moved on the
            ' next lines.
            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth
            ' Example: CfWaistPt.X 0, FWaist 8 and FHip 10 give side waist X -4, side hip X -5 and
            ' Tmp1.X +1, so the panel is 4 wide at the waist and 6 at the hip.
            FSideWaist.X = CfWaistPt.X - (FWaist / 2)
            FSideWaist.Y = CfWaistPt.Y
            FSideHip.X = FSideWaist.X - ((FHip - FWaist) / 2)
            Dim Tmp1 As Point2d
            ' Tmp1 takes FSideHip.Y before FSideHip is moved down to the hip depth, so the two hip
            ' points can sit at different heights.
            Tmp1.X = (FHip - FWaist) / 2
            Tmp1.Y = FSideHip.Y
            FSideHip.Y = DartPt1.Y
            ' Both hem corners flare out 2 units past their hip points.
            FSideHem.X = FSideHip.X - 2
            FSideHem.Y = 0
            Dim Tmp2 As Point2d
            Tmp2.X = Tmp1.X + 2
            Tmp2.Y = FSideHem.Y

            AddLineBP(CfWaistPt, FSideWaist)

            ' Last returns the handle of the waist line just drawn; it is tagged with a copy count
            ' of 7.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                SetNumCopiesXData(glEHandle0, 7)	  ' Side Seam = 7 Lines
            End If

            AddLineBP(FSideWaist, FSideHip)
            AddLineBP(Tmp1, CfWaistPt)
            AddLineBP(FSideHip, FSideHem)
            AddLineBP(Tmp1, Tmp2)

            FilledRectangleMarking(FSideHip)
            FilledRectangleMarking(Tmp1)
            ' The grainline runs at half the side waist X, from 2 units below the waist to the
            ' hem.
            dpP0.X = FSideWaist.X / 2 'Draw Grainline
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideWaist.X / 2
            dpP1.Y = FSideHem.Y
            DrawGrainline(dpP0, dpP1)
            ' The hem comes to a point 3 units below the hem line, joined to both hem corners.
            dpP0.X = FSideWaist.X / 2
            dpP0.Y = FSideHem.Y - 3
            AddLineBP(FSideHem, dpP0)
            AddLineBP(Tmp2, dpP0)
            FilledCircleMarking(FSideHem)	 'Xmark the hemline
            FilledCircleMarking(Tmp2)

            If udtSetting.SeamAll > 0 Then
                AddSeams(MyLayers.FrontPattern, colLFront, True)
            End If

            dpP0.X = FSideHip.X + 1@' Return point back To waistline
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Eight Panel"
            DrawStyleText(dpP0, MyLayers.FrontPattern)

            ' The facing is built from the panel's two hip points and two hem points.
            EightPanelFacing(FSideHip, FSideHem, Tmp1, Tmp2)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a swirl skirt
    ''' 
    ''' <para>Called from DrawSkirtBlock</para>
    ''' </summary>
    Friend Sub SwirlSkirt()
        Try
            gActiveCAD.SetLayer(-1, MyLayers.FrontPattern)
            gActiveCAD.SetColor(-1, colLFront)
            'Layouts for Flared Skirt
            Dim FinLen As Double
            ' FinLen is the finished skirt length plus 3; it sets how long the side seam is.
            FinLen = udtSetting.SkirtFinLength + 3

            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            ' The dart apex is placed HipDepth below the side waist.
            DartPt1.Y = FSideWaist.Y - udtSetting.HipDepth
            ' dAngle is the dart's opening angle at the apex; passing the current distance to
            ' LinePt keeps the side waist the same distance from DartPt1 while applying -dAngle.
            dAngle = CalcAngle(DartPt1, RDart1, LDart1)   'Center of dart
            LegLength = LINELENGTH(FSideWaist, DartPt1)
            LinePt(DartPt1, FSideWaist, LegLength, -dAngle, FSideWaist)
            dpP1.X = -0.25
            dpP1.Y = CfWaistPt.Y
            LocatePtArc(CfWaistPt, dpP1, FSideWaist, FWaist, FSideWaist)
            dpP1.X = 0
            dpP1.Y = 0
            ' A new angle from INCHtoRAD is then applied to both the hip point and the hem point
            ' about the dart apex.
            dAngle = INCHtoRAD(CfWaistPt, dpP1, 8)
            LegLength = LINELENGTH(FSideHip, DartPt1)
            LinePt(DartPt1, FSideHip, LegLength, -dAngle, FSideHip)
            ' Puts the side hip HipDepth along the line from the side waist.
            Locate(FSideWaist, FSideHip, udtSetting.HipDepth, FSideHip)
            dpP0.X = FSideHip.X
            dpP0.Y = 0
            LegLength = LINELENGTH(DartPt1, dpP0)
            LinePt(DartPt1, dpP0, LegLength, -dAngle, FSideHem)
            ' P0, 0.25 along from hip to hem, becomes the middle point of the side-seam arc.
            Locate(FSideHip, FSideHem, 0.25, P0)
            ' The hem point is turned a further 35 degrees about the hip to give the swirl.
            dAngle = DEG2RAD(35)
            LegLength = LINELENGTH(FSideHip, FSideHem)
            LinePt(FSideHip, FSideHem, LegLength, -dAngle, FSideHem)
            ' Example: a finished length of 24 and HipDepth 8 give FinLen 27 and 19 from hip to
            ' hem, so the side seam measures 27 from the waist.
            Locate(FSideHip, FSideHem, FinLen - udtSetting.HipDepth, FSideHem)
            ' P1 is half the waist along the line from hip toward waist, then turned by gdRAngle
            ' about the hip.
            Locate(FSideHip, FSideWaist, FWaist / 2, P1)
            LinePt(FSideHip, P1, FWaist / 2, -gdRAngle, P1)
            ' The centre-front waist point moves to halfway between it and the side waist.
            LocateMid(FSideWaist, CfWaistPt, CfWaistPt)
            ' This length is measured to the centre-front waist after it has been moved to the
            ' midpoint.
            LegLength = LINELENGTH(CfWaistPt, P1)
            AddLineBP(CfWaistPt, FSideWaist)
            ' P2 lies 0.25 past P1 on the line from the moved centre-front waist, and is the
            ' middle point of the arc from the hem to P1.
            Locate(CfWaistPt, P1, LegLength + 0.25, P2)
            AddLineBP(CfWaistPt, P1)
            AddLineBP(FSideWaist, FSideHip)
            AddArcBP(FSideHip, P0, FSideHem)
            FilledRectangleMarking(FSideHip)
            dpP0.X = FSideHip.X + 3
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X + 3
            dpP1.Y = CfWaistPt.Y - 6
            DrawGrainline(dpP0, dpP1)

            AddArcBP(FSideHem, P2, P1)

            If udtSetting.SeamAll > 0 Then
                AddSeams(MyLayers.FrontPattern, colLFront, True)
            End If

            dpP0.X = FSideHip.X + 1 'Return point back To waistline
            dpP0.Y = CfWaistPt.Y - 4	'Return point back To waistline
            gsPieceName = "Swirl Skirt"
            DrawStyleText(dpP0, MyLayers.FrontPattern)
        Catch ex As Exception
            Dim st As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(st, ex)
        End Try
    End Sub
#End Region

End Module
