' Draws the front and back pattern pieces of straight skirts with a casing or elastic waist,
' including variants with a stepped side inset, with one vertical split into a centre and side
' piece, and with two splits into three panels. Each routine takes a layer from GetLayer,
' refreshes the shared module points through GetSkirtDimensions, then draws the centre seam,
' waist, side and hem with AddLineBP and AddArcBP, and stores waist and hem lengths in global
' totals. It then adds seam allowance, writes piece names and moves split pieces apart with
' SeparatePieces. The hem lies on Y = 0, the front centre on X = 0 and the back centre on X =
' -gdBodyWidth.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System
''' <summary>
''' Every point and measure is a module field rather than a local, so values survive from one
''' drawing routine to the next. A routine that does not set a field itself reads whatever the
''' previous routine left there, which is why ElasticInsetPleatsSkirtSideBack must run after
''' ElasticInsetPleatsSkirtSideFront.
''' </summary>
Module modSkirtsStraightElastic
    ''' <summary>
    ''' Layer handle that each routine passes to GetLayer together with the layer colour. It starts
    ''' at -1 before any routine has run, and StraightCasingSkirtBack hands it to DrawText where the
    ''' other back routines pass the fixed 112.
    ''' </summary>
    Private iLayerNum As Integer = -1
    Private colLayerColor As System.Drawing.Color
    Private FCenterHem As modStructures.Point2d
    Private FPanelHem As modStructures.Point2d
    Private BCenterHem As modStructures.Point2d
    Private BPanelHem As modStructures.Point2d
    Private CfHem As modStructures.Point2d
    Private CbHem As modStructures.Point2d
    ''' <summary>
    ''' Scratch points reused for arc middle points, line ends, text anchors and separation offsets;
    ''' their values only matter within the few lines that set and use them.
    ''' </summary>
    Private dpP0 As modStructures.Point2d
    Private dpP1 As modStructures.Point2d
    Private BSideWaist As modStructures.Point2d
    Private FSideHip As modStructures.Point2d
    Private BSideHip As modStructures.Point2d
    ''' <summary>
    ''' Width of the horizontal inset line at panel height. It is measured in
    ''' ElasticInsetPleatsSkirtSideFront and read by ElasticInsetPleatsSkirtSideBack to shift the
    ''' separated back piece.
    ''' </summary>
    Private FInsetLength As Double
    Private BDartPt1 As modStructures.Point2d
    ''' <summary>
    ''' Height of the side inset above the hem. It is set only in ElasticInsetPleatsSkirtSideFront,
    ''' from the kick pleat height capped at the side hip height, and the back inset routine draws
    ''' at the same height.
    ''' </summary>
    Private dPanelHeight As Double
    ''' <summary>
    ''' FCwd, BCwd and the two dart widths are passed to GetSkirtDimensions with the points and
    ''' later place the vertical inset and split lines, e.g. DartPt1.X = -(FCwd + FDart).
    ''' </summary>
    Private FCwd As Double
    Private BCwd As Double
    Private FWaist As Double
    Private BWaist As Double
    Private CfWaistPt As modStructures.Point2d
    Private CbWaistPt As modStructures.Point2d
    Private FMidHip As modStructures.Point2d
    Private BMidHip As modStructures.Point2d
    Private FSideHem As modStructures.Point2d
    Private BSideHem As modStructures.Point2d
    Private BDart As Double
    Private FDart As Double
    Private SDart As Double
    Private FSideWaist As modStructures.Point2d
    Private LDart1 As modStructures.Point2d
    Private DartPt1 As modStructures.Point2d
    Private RDart1 As modStructures.Point2d
    Private RDart2 As modStructures.Point2d
    Private LDart2 As modStructures.Point2d
    Private DartPt2 As modStructures.Point2d

    ''' <summary>
    ''' Builds the hem points first, because the centre seam, side seam and hem shape all end on
    ''' them. It then draws waist and hip, the side line, the hem shape, the seated-figure and
    ''' closure additions, seam allowance and the label. Any exception is handed to GeneralError
    ''' instead of leaving the routine.
    ''' </summary>
    Friend Sub StraightCasingSkirtFront()

        Try
            '*******************************************************************
            '*** Get the next Layer component
            '*******************************************************************
            GetLayer(iLayerNum, colLayerColor, 1)

            '*******************************************************************
            '*** Get the skirt dimensions
            '*******************************************************************
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '*******************************************************************
            '*** Draw the front hemlines
            '*******************************************************************
            Select Case udtStyle.HemShape
                ' Only HemShape 8 gets its hem points from GetFrontFishTailHem. Every other value
                ' builds CfHem and FSideHem from the side hip point, so both exist before the seam
                ' lines that end on them are drawn.
                Case 8 'Fish Tail Hemline
                    GetFrontFishTailHem(CfHem, FSideHem)
                Case Else
                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            End Select

            ' Draws the centre front seam from the waist down to the hem point just computed, so
            ' it has to follow the hem step.
            SkirtFrontSeams(CfWaistPt, CfHem)

            '*******************************************************************
            '*** Draw the side front waist and hip
            '*******************************************************************
            Select Case udtStyle.LWaist
                ' LWaist 3 and 12 pull the side waist to the hip X so the side runs straight up,
                ' draw the casing, and use a straight side line instead of a hip curve. 15 draws
                ' the waist but only marks the hip curve and adds a side placket. Any other value
                ' draws the real curve.
                Case Is = 3, 12
                    FSideWaist.X = FSideHip.X
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    AddLineBP(FSideWaist, FSideHip)
                Case Is = 15
                    AddLineBP(CfWaistPt, FSideWaist)
                    ' The hip curve passes through a point 0.25 above the side hip at the same X.
                    ' With FSideHip at (-10, 16) that is (-10, 16.25), giving AddArcBP three
                    ' points for a shallow curve from side waist to hip.
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    DrawArcMarkings(FSideWaist, FMidHip, FSideHip)
                    FrontSidePlacketClosure(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            ' Marks the side hip point with a filled rectangle after the waist and hip lines are
            ' in place.
            FilledRectangleMarking(FSideHip)

            '*******************************************************************
            '*** Draw the side front shape
            '*******************************************************************
            If udtStyle.SsBoxPleat Then
                ' With a side box pleat the pleat routine replaces the straight side seam from hip
                ' to hem.
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            '*******************************************************************
            '*** Draw the front hemshape
            '*******************************************************************
            Select Case udtStyle.TrainStyle
                ' TrainStyle 1 passes both hem points to the cut-on-train routine; every other
                ' value shapes the hem with SkirtFrontHemShapes.
                Case 1   'Cut On Train
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select

            ' Sets the side waist straight above the hip for every waist style. The casing branch
            ' has already done this, but the 15 and default branches have not, and the closure and
            ' seated-figure dart below need the vertical side.
            FSideWaist.X = FSideHip.X
            ' A seated figure gets both a crotch tuck here and a side hip dart further down; the
            ' two If blocks test the same flag.
            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            '*******************************************************************
            '*** Draw the front side closure
            '*******************************************************************
            If udtStyle.LClosure = 21 Then FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)

            If udtMeas.SeatedFigure Then
                'Insert a dart in the Front side for the seated figure
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            '*******************************************************************
            '*** Draw the Kick Pleat
            '*******************************************************************
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

            '*******************************************************************
            '*** Add the seam allowance, if needed
            '*******************************************************************
            If udtSetting.SeamAll > 0 Then
                ' Seam allowance is added only for a positive SeamAll, using the same 108 under
                ' which the front label is written.
                AddSeams(108, colLFront, True)
            End If

            '*******************************************************************
            '*** Write the text
            '*******************************************************************
            dpP0.X = -4
            ' The label sits 4 below the waist and 4 to the left of the front centre, e.g. a waist
            ' at Y = 28 puts it at (-4, 24).
            dpP0.Y = CfWaistPt.Y - 4
            ' gsPieceName is a shared global set just before each text call, so the name must be
            ' assigned immediately before DrawStyleText or DrawText.
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            ' Reports the failure with the name of the running method taken through reflection.
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors the casing front for the back, then moves the finished piece away from the front
    ''' with SeparatePieces. There is no Try block here, so exceptions pass to the caller.
    ''' </summary>
    Friend Sub StraightCasingSkirtBack()
        '*******************************************************************
        '*** Get the next Layer component
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 2)

        '*******************************************************************
        '*** Get the skirt dimensions
        '*******************************************************************
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        '*******************************************************************
        '*** Draw the back hemlines
        '*******************************************************************
        Select Case udtStyle.HemShape
            ' The hem choice matches the front: HemShape 8 uses the back fish tail routine and any
            ' other value is built from the back side hip.
            Case 8 'Fish Tail Hemline
                GetBackFishTailHem(CbHem, BSideHem)
            Case Else
                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        End Select

        ' The centre back seam runs from the back waist point to the hem point computed just
        ' above.
        SkirtBackSeams(CbWaistPt, CbHem)

        '*******************************************************************
        '*** Draw the side back waist and hip
        '*******************************************************************
        Select Case udtStyle.LWaist
            ' Same waist branches as the front: 3 and 12 draw a casing with a straight side, 15
            ' marks the hip curve and adds a back placket, and other values draw the curve through
            ' a point 0.25 above the hip.
            Case Is = 3, 12
                BSideWaist.X = BSideHip.X
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
                AddLineBP(BSideWaist, BSideHip)
            Case Is = 15
                AddLineBP(CbWaistPt, BSideWaist)
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                DrawArcMarkings(BSideWaist, BMidHip, BSideHip)
                BackSidePlacketClosure(BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select

        '*******************************************************************
        '*** Draw the side back shape
        '*******************************************************************
        If udtStyle.SsBoxPleat Then
            ' With a side box pleat the pleat routine replaces the straight side line.
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        ' The back marks the side hip after the side line, where the front marks it before.
        FilledRectangleMarking(BSideHip)

        '*******************************************************************
        '*** Draw the back hemshape
        '*******************************************************************
        Select Case udtStyle.TrainStyle
            ' TrainStyle 1 uses the cut-on-train back routine; other values shape the hem with
            ' SkirtBackHemShapes.
            Case 1   'Cut On Train
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        ' Straightens the side waist above the hip before the closure and seated-figure dart use
        ' it.
        BSideWaist.X = BSideHip.X

        '*******************************************************************
        '*** Draw the side back closure
        '*******************************************************************
        If udtStyle.LClosure = 21 Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        ' On the back a seated figure gets only the hip dart, with no crotch tuck.
        If udtMeas.SeatedFigure Then
            'Insert a dart in the Back side for the seated figure
            DrawBackHipDart(BSideWaist, BSideHip)
        End If

        '*******************************************************************
        '*** Add the seam allowance, if needed
        '*******************************************************************
        If udtSetting.SeamAll > 0 Then
            ' Seam allowance is added before the kick pleat here, the reverse of the front order.
            AddSeams(112, colLBack, True)
        End If

        '*******************************************************************
        '*** Draw the Kick Pleat
        '*******************************************************************
        Select Case giGarmentType
            ' A back kick pleat needs the hem treatment 0 and the BKickPleat flag. For garment
            ' types 3 and 16 it also needs back closure 1; for all other types it needs LClosure
            ' 4.
            Case 3, 16 ' 3 = Skirt;  16 = 1/4 Length Wrap Shorts
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
        End Select

        '*******************************************************************
        '*** Write the text
        '*******************************************************************
        dpP0.X = -(gdBodyWidth - 2)
        ' The label sits 2 inside the back centre and 4 below the waist, e.g. gdBodyWidth 20 and
        ' waist Y 28 give (-18, 24).
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        ' The layer handle from GetLayer is passed here, where the other back routines pass 112.
        DrawText(dpP0, iLayerNum)

        '******************************************************************
        '*** Separate the pieces
        '*******************************************************************
        GetSeparatePiecesBackOffset(dpP0)
        ' SeparatePieces gets dpP0 after GetSeparatePiecesBackOffset has received it, not the
        ' label anchor set above.
        SeparatePieces(iLayerNum, dpP0)
    End Sub

    ''' <summary>
    ''' Elastic-waist front. Unlike the casing version, it curves the waist from the centre, draws
    ''' its own hem line, and records both the waist arc length and the hem length in the global
    ''' totals.
    ''' </summary>
    Friend Sub StraightSkirtElasticFront()

        Try
            '*******************************************************************
            '*** Get the next Layer component
            '*******************************************************************
            GetLayer(iLayerNum, colLayerColor, 1)

            '*******************************************************************
            '*** Get the skirt dimensions
            '*******************************************************************
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '*******************************************************************
            '*** Draw the front hemlines
            '*******************************************************************
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' The waist arc's middle point is 0.25 left of X = 0 and 0.01 below the waist, e.g.
            ' (-0.25, 27.99) for a waist at 28. This gives a nearly flat curve from centre front
            ' to side waist, and LENGTHOFARC measures the same three points for gdFWaistLength.
            dpP0.X = -0.25
            dpP0.Y = CfWaistPt.Y - 0.01
            AddArcBP(CfWaistPt, dpP0, FSideWaist)
            gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP0, FSideWaist)
            ' The hip curve again bends through a point 0.25 above the side hip at its X.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            FilledRectangleMarking(FSideHip)
            ' HemlineSweep 3 adds 1 to the side hem X: a side hip at X = -10 gives a hem point at
            ' -9. Any other sweep keeps the side seam vertical.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            ' The side hem always lands on the hem line Y = 0.
            FSideHem.Y = 0
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If


            ' No hem line is drawn here for TrainStyle 1, which goes to CutOnTrainStraightFront
            ' below. A positive HemlineTreatment gets a plain line, and 0 gets the DrawHemline
            ' treatment.
            If udtStyle.TrainStyle <> 1 Then
                If udtStyle.HemlineTreatment > 0 Then
                    AddLineBP(FSideHem, CfHem)
                Else
                    DrawHemline(FSideHem, CfHem)
                End If
            End If
            ' The hem length adds the extension to the straight distance. With FSideHem at (-10,
            ' 0) and CfHem at (0, 0) it is 10 + gdFHemlineExt, and it is stored even when the hem
            ' line itself was skipped.
            gdFHemline = LINELENGTH(FSideHem, CfHem) + gdFHemlineExt

            Select Case udtStyle.TrainStyle
                Case 1   'Cut On Train
                    CutOnTrainStraightFront(CfHem, FSideHem)
                Case Else
                    SkirtFrontHemShapes(CfHem, FSideHem)
            End Select
            ' The crotch tuck and the hip dart are both added for a seated figure, each in its own
            ' If block.
            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If
            If udtMeas.SeatedFigure Then
                'Insert a dart in the Front side for the seated figure
                DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            '*******************************************************************
            '*** Draw the Kick Pleat
            '*******************************************************************
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

            '*******************************************************************
            '*** Add the seam allowance, if needed
            '*******************************************************************
            If udtSetting.SeamAll > 0 Then
                ' Seam allowance is added only when SeamAll is positive.
                AddSeams(108, colLFront, True)
            End If

            '*******************************************************************
            '*** Write the text
            '*******************************************************************
            dpP0.X = -6
            ' The label is 6 left of the front centre here, where the casing front uses 4.
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Elastic-waist back. It follows the elastic front but also calls CalcSkirtDartUptake with the
    ''' three dart fields before drawing, and it ends by separating piece 112.
    ''' </summary>
    Friend Sub StraightSkirtElasticBack()
        '*******************************************************************
        '*** Get the next Layer component
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 2)

        '*******************************************************************
        '*** Get the skirt dimensions
        '*******************************************************************
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        '*******************************************************************
        '*** Get the dart uptake
        '*******************************************************************
        CalcSkirtDartUptake(FDart, BDart, SDart)

        '*******************************************************************
        '*** Draw the back hemlines
        '*******************************************************************
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        ' The back arc's middle point is taken relative to the back centre, 0.25 toward the side
        ' and 0.01 below the waist, e.g. (-19.75, 27.99) for a centre at X = -20. gdBWaistLength
        ' is the arc length through the same points.
        dpP0.X = CbWaistPt.X + 0.25
        dpP0.Y = CbWaistPt.Y - 0.01
        AddArcBP(CbWaistPt, dpP0, BSideWaist)
        gdBWaistLength = LENGTHOFARC(CbWaistPt, dpP0, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)
        ' HemlineSweep 3 subtracts 1 from the back side hem X, the mirror of the front's +1.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        ' The side hip is marked after the side line, as in the casing back.
        FilledRectangleMarking(BSideHip)
        ' The hem is drawn from the side to the centre, skipped for TrainStyle 1, and plain when a
        ' hem treatment is set.
        If udtStyle.TrainStyle <> 1 Then
            If udtStyle.HemlineTreatment > 0 Then
                AddLineBP(BSideHem, CbHem)
            Else
                DrawHemline(BSideHem, CbHem)
            End If
        End If

        ' The back hem length is the straight side-to-centre distance plus gdBHemlineExt.
        gdBHemline = LINELENGTH(BSideHem, CbHem) + gdBHemlineExt

        Select Case udtStyle.TrainStyle
            Case 1   'Cut On Train
                CutOnTrainStraightBack(CbHem, BSideHem)
            Case Else
                SkirtBackHemShapes(CbHem, BSideHem)
        End Select

        '*******************************************************************
        '*** Add the seam allowance, if needed
        '*******************************************************************
        If udtSetting.SeamAll > 0 Then
            ' Seam allowance comes before the kick pleat, as in the casing back.
            AddSeams(112, colLBack, True)
        End If

        '*******************************************************************
        '*** Draw the Kick Pleat
        '*******************************************************************
        Select Case giGarmentType
            ' Same kick pleat test as the casing back: hem treatment 0 and BKickPleat, plus back
            ' closure 1 for types 3 and 16 or LClosure 4 for other types.
            Case 3, 16 ' 3 = Skirt;  16 = 1/4 Length Wrap Shorts
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
        End Select

        '*******************************************************************
        '*** Write the text
        '*******************************************************************
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        ' The label goes 2 inside the back centre and 4 below the waist, under 112.
        DrawText(dpP0, 112)

        '******************************************************************
        '*** Separate the pieces
        '*******************************************************************
        GetSeparatePiecesBackOffset(dpP0)
        ' dpP0 goes through GetSeparatePiecesBackOffset before SeparatePieces uses it for 112.
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Replaces the front side seam with a step. It drops from the hip to the panel height, runs
    ''' across to the inset X, then goes straight down to the hem, and the hem runs from there to
    ''' the centre. It also stores the panel height and inset width that the back inset routine
    ''' reads.
    ''' </summary>
    Friend Sub ElasticInsetPleatsSkirtSideFront()

        Try
            '*******************************************************************
            '*** Get the next Layer component
            '*******************************************************************
            GetLayer(iLayerNum, colLayerColor, 1)

            '*******************************************************************
            '*** Get the skirt dimensions
            '*******************************************************************
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '*******************************************************************
            '*** Calculate the points
            '*******************************************************************
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' The inset's vertical line sits at the centre width plus the dart width from the
            ' front centre, e.g. FCwd 5 and FDart 1 give X = -6.
            DartPt1.X = -(FCwd + FDart)

            ' The inset height is the kick pleat height capped at the side hip height. A kick
            ' pleat height of 20 with the hip at 16 gives 16, so the step never starts above the
            ' hip.
            dPanelHeight = udtSetting.KickPleatHeight
            If dPanelHeight > FSideHip.Y Then dPanelHeight = FSideHip.Y

            '*******************************************************************
            '*** Draw the waist and hip
            '*******************************************************************
            Select Case udtStyle.LWaist
                ' Waist values 3 and 12 draw a casing with a straight side; any other value draws
                ' the waist line and the hip curve.
                Case Is = 3, 12
                    FSideWaist.X = FSideHip.X
                    DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)
                    FMidHip.X = FSideHip.X
                    FMidHip.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select
            ' gdFWaistLength here is the straight distance from centre waist to side waist, not an
            ' arc length.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            '*******************************************************************
            '*** Draw the inset lines
            '*******************************************************************
            dpP0.X = FSideHip.X
            ' Three lines form the step: side hip down to panel height, across at panel height to
            ' the inset X, then down to the hem at Y = 0.
            dpP0.Y = dPanelHeight
            AddLineBP(dpP0, FSideHip)
            dpP0.X = FSideHip.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = dPanelHeight
            AddLineBP(dpP0, dpP1)
            ' FInsetLength is the width of the step, e.g. FSideHip.X = -10 and an inset X of -6
            ' give 4. ElasticInsetPleatsSkirtSideBack uses it to shift the back piece.
            FInsetLength = LINELENGTH(dpP0, dpP1)
            dpP0.X = DartPt1.X
            dpP0.Y = dPanelHeight
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            '*******************************************************************
            '*** Draw the side front shape
            '*******************************************************************
            FSideHem.X = DartPt1.X
            ' The front hem now starts at the inset X instead of the side hip, so the piece is
            ' narrower below the step.
            FSideHem.Y = 0
            DrawHemline(FSideHem, CfHem)
            ' gdHemLength keeps the bare hem distance, and gdFHemline adds gdFHemlineExt to it.
            gdHemLength = LINELENGTH(FSideHem, CfHem)
            gdFHemline = gdHemLength + gdFHemlineExt
            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            '*******************************************************************
            '*** Draw the Kick Pleat
            '*******************************************************************
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

            '*******************************************************************
            '*** Add the seam allowance, if needed
            '*******************************************************************
            If udtSetting.SeamAll > 0 Then
                ' The straight hemline and the seams sit in two If blocks with the same SeamAll
                ' test, so the hemline is always drawn before AddSeams runs.
                DrawStraightFrontHemline(FSideHem)
            End If
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            '*******************************************************************
            '*** Write the text
            '*******************************************************************
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of the stepped inset. It does not set dPanelHeight or FInsetLength and uses
    ''' the values left by ElasticInsetPleatsSkirtSideFront; run alone, both are still 0.
    ''' </summary>
    Friend Sub ElasticInsetPleatsSkirtSideBack()
        '*******************************************************************
        '*** Get the next Layer component
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 2)

        '*******************************************************************
        '*** Get the skirt dimensions
        '*******************************************************************
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        ' The back inset X is measured from the back centre by the centre width plus half the
        ' dart, e.g. gdBodyWidth 20, BCwd 6 and BDart 1 give -(20 - 6.5) = -13.5.
        BDartPt1.X = -(gdBodyWidth - (BCwd + BDart / 2))

        '*******************************************************************
        '*** Draw the side back waist and hip
        '*******************************************************************
        Select Case udtStyle.LWaist
            Case Is = 3, 12
                BSideWaist.X = BSideHip.X
                DrawSkirtBackCasing(CbWaistPt, BSideWaist, BSideHip)
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                AddLineBP(CbWaistPt, BSideWaist)
                BMidHip.X = BSideHip.X
                BMidHip.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, BMidHip, BSideHip)
        End Select
        ' gdBWaistLength is the straight waist distance, as on the inset front.
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        '*******************************************************************
        '*** Draw the inset lines
        '*******************************************************************
        dpP0.X = BSideHip.X
        ' The same three-line step as the front, at the panel height taken over from the front
        ' routine.
        dpP0.Y = dPanelHeight
        AddLineBP(BSideHip, dpP0)
        dpP0.X = BSideHip.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = dPanelHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = BDartPt1.X
        dpP0.Y = dPanelHeight
        dpP1.X = BDartPt1.X
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        '*******************************************************************
        '*** Draw the side back shape
        '*******************************************************************
        BSideHem.X = BDartPt1.X
        ' The back hem starts at the inset X, at Y = 0.
        BSideHem.Y = 0
        ' The back hem is drawn from the centre to the side, and its length adds gdBHemlineExt.
        DrawHemline(CbHem, BSideHem)
        gdBHemline = LINELENGTH(CbHem, BSideHem) + gdBHemlineExt
        ' The straight back hemline is drawn before AddSeams, inside one If for a positive
        ' SeamAll.
        If udtSetting.SeamAll > 0 Then
            DrawStraightBackHemline(BSideHem)
            AddSeams(112, colLBack, True)
        End If

        '*******************************************************************
        '*** Draw the Kick Pleat
        '*******************************************************************
        Select Case giGarmentType
            Case 3, 16 ' 3 = Skirt;  16 = 1/4 Length Wrap Shorts
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
        End Select
        '*******************************************************************
        '*** Write the text
        '*******************************************************************
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        '******************************************************************
        '*** Separate the pieces
        '*******************************************************************
        dpP0.X = -(FInsetLength + (5 * udtSetting.PleatWidth))
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        SideseamInsetPanel()
    End Sub

    ''' <summary>
    ''' Splits the front at one vertical line through the dart point into a centre piece and a side
    ''' piece. The centre piece is drawn on the first layer, then GetLayer switches to another
    ''' component before the side piece's lines are added, and only the side piece is separated.
    ''' </summary>
    Friend Sub InsetPleatsElasticSkirtFront()

        Try
            '*******************************************************************
            '*** Get the next Layer component
            '*******************************************************************
            GetLayer(iLayerNum, colLayerColor, 1)

            '*******************************************************************
            '*** Get the skirt dimensions
            '*******************************************************************
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '*******************************************************************
            '*** Draw the front hemlines
            '*******************************************************************
            CalcOneFrontSkirtDartPoint(RDart1, LDart1, DartPt1)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' Giving RDart1 the dart point's X makes the split line vertical. The centre piece's
            ' waist then runs along the waist height from X = 0 to that line.
            RDart1.X = DartPt1.X
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            ' The split runs from the waist straight down to the hem at the dart point's X.
            AddLineBP(RDart1, dpP1)

            dpP0.X = DartPt1.X
            ' The marking sits LFDartLength below the waist on the split, e.g. waist 28 and length
            ' 4 give Y = 24.
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0)
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            ' The centre piece's hem runs from the centre hem point to the foot of the split line.
            DrawHemline(CfHem, dpP1)
            ' Lines after this call belong to the side piece, so the split line is drawn again
            ' here and each piece gets its own edge.
            GetLayer(iLayerNum, colLayerColor, 7)
            FSideWaist.X = FSideHip.X
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            AddLineBP(dpP1, RDart1)

            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart1, FSideWaist)
            ' The waist total is the centre piece width |RDart1.X| plus the side piece's waist,
            ' e.g. RDart1.X = -6 and a 4-long side waist give 10.
            gdFWaistLength = Math.Abs(RDart1.X) + LINELENGTH(RDart1, FSideWaist)
            ' LClosure 21 gets markings between side waist and hip instead of a drawn line.
            Select Case udtStyle.LClosure
                Case Is = 21
                    DrawMarkings(FSideWaist, FSideHip)
                Case Else
                    AddLineBP(FSideWaist, FSideHip)
            End Select
            ' HemlineSweep 3 adds 1 to the side hem X; otherwise the side seam is vertical.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)
            FilledRectangleMarking(FSideHip)  'The drill hole
            dpP1.X = DartPt1.X
            dpP1.Y = 0
            ' The side piece hem runs from the side hem point to the foot of the split.
            DrawHemline(FSideHem, dpP1)
            If udtMeas.SeatedFigure Then
                DrawSkirtCrotchTuck(CfWaistPt, FSideHip)
            End If

            '*******************************************************************
            '*** Add the seam allowance, if needed
            '*******************************************************************
            If udtSetting.SeamAll > 0 Then
                ' Seams for the centre piece are added, then the straight side-front hemline, then
                ' seams for the side piece, each only for a positive SeamAll.
                AddSeams(108, colLFront, True)
                DrawStraightSideFrontHemline(DartPt1.X, FSideHip, 0)
                AddSeams(109, colLSFront, True)
            End If

            '*******************************************************************
            '*** Write the text
            '*******************************************************************
            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)
            dpP0.X = FSideHip.X + 2
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 109)

            '******************************************************************
            '*** Separate the pieces
            '*******************************************************************
            GetSeparatePiecesFrontOffset(dpP0)
            ' Only the side piece, under 109, is moved by the front offset.
            SeparatePieces(109, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back version of the single split. The centre back seam stops at the kick pleat height and is
    ''' closed across to the split line. The side piece goes on a separate layer, and both pieces
    ''' are separated, side first.
    ''' </summary>
    Friend Sub InsetPleatsElasticSkirtBack()
        '*******************************************************************
        '*** Get the next Layer component
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 2)

        '*******************************************************************
        '*** Get the skirt dimensions
        '*******************************************************************
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        '*******************************************************************
        '*** Draw the back hemlines
        '*******************************************************************
        CalcOneBackSkirtDartPoint(LDart1, RDart1, DartPt1)
        ' Giving LDart1 the dart point's X makes the back split vertical.
        LDart1.X = DartPt1.X
        dpP1.X = CbWaistPt.X
        ' The centre back line runs from the waist down only to the kick pleat height, not to the
        ' hem.
        dpP1.Y = udtSetting.KickPleatHeight
        DrawCB(CbWaistPt, dpP1)
        AddLineBP(CbWaistPt, LDart1)
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        ' The split line on the centre piece also stops at the kick pleat height, and a cross line
        ' at that height closes the piece to the centre back.
        AddLineBP(dpP0, LDart1)
        FilledRectangleMarking(DartPt1)
        dpP0.X = DartPt1.X
        dpP0.Y = udtSetting.KickPleatHeight
        dpP1.X = CbWaistPt.X
        dpP1.Y = udtSetting.KickPleatHeight
        AddLineBP(dpP0, dpP1)
        ' With seam allowance, short centre back lines at X = -gdBodyWidth extend SeamAll above
        ' the waist and SeamAll below the kick pleat height.
        If udtSetting.SeamAll > 0 Then
            dpP1.X = -gdBodyWidth
            dpP1.Y = CbWaistPt.Y + udtSetting.SeamAll
            DrawCB(CbWaistPt, dpP1)
            dpP0.X = -gdBodyWidth
            dpP0.Y = udtSetting.KickPleatHeight
            dpP1.X = -gdBodyWidth
            dpP1.Y = udtSetting.KickPleatHeight - udtSetting.SeamAll
            DrawCB(dpP0, dpP1)
        End If

        ' Lines after this call belong to the back side piece; the split line is drawn again for
        ' it, this time down to the hem.
        GetLayer(iLayerNum, colLayerColor, 8)
        BSideWaist.X = BSideHip.X
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        AddLineBP(LDart1, dpP1)
        FilledRectangleMarking(DartPt1)
        AddLineBP(LDart1, BSideWaist)
        ' The waist total is the centre piece width from -gdBodyWidth to the split plus the side
        ' waist, e.g. gdBodyWidth 20 and LDart1.X = -16 give 4 before the side part.
        gdBWaistLength = Math.Abs(-gdBodyWidth - LDart1.X) + LINELENGTH(LDart1, BSideWaist)
        Select Case udtStyle.LClosure
            Case Is = 21
                DrawMarkings(BSideWaist, BSideHip)
            Case Else
                AddLineBP(BSideWaist, BSideHip)
        End Select
        ' HemlineSweep 3 subtracts 1 from the back side hem X; otherwise the side stays vertical.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        AddLineBP(BSideHip, BSideHem)
        FilledRectangleMarking(BSideHip)  'The drill hole
        dpP1.X = DartPt1.X
        dpP1.Y = 0
        DrawHemline(BSideHem, dpP1)

        '*******************************************************************
        '*** Add the seam allowance, if needed
        '*******************************************************************
        If udtSetting.SeamAll > 0 Then
            ' The centre piece seams come first, then the straight side-back hemline, then the
            ' side piece seams.
            AddSeams(112, colLBack, True)
            DrawStraightSideBackHemline(DartPt1.X, BSideHip, 0)
            AddSeams(113, colLSBack, True)
        End If

        '*******************************************************************
        '*** Write the text
        '*******************************************************************
        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        ' The side back label sits 1 beyond the split, e.g. gdBodyWidth 20, BCwd 6 and BDart 1
        ' give X = -(20 - 7.5) = -12.5.
        dpP0.X = -(gdBodyWidth - (BCwd + BDart / 2 + 1))
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        '******************************************************************
        '*** Separate the pieces
        '******************************************************************
        GetSeparatePiecesBackOffset(dpP0)
        ' The side piece 113 moves by the back offset and the centre piece 112 by 3 more to the
        ' left; BackInsetPanel is called after both are placed.
        SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
        BackInsetPanel()
    End Sub

    ''' <summary>
    ''' Splits the front at two vertical lines into a centre, a middle and a side piece, each on its
    ''' own layer. gdFWaistLength adds up the three waist segments in turn, and all the hem points
    ''' go to SkirtFrontPrincessPanelHemShapes.
    ''' </summary>
    Friend Sub StraightTenGoredElasticSkirtFront()

        Try
            '*******************************************************************
            '*** Get the next Layer component
            '*******************************************************************
            GetLayer(iLayerNum, colLayerColor, 1)

            '*******************************************************************
            '*** Get the skirt dimensions
            '*******************************************************************
            GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            '*******************************************************************
            '*** Calculate the points
            '*******************************************************************
            CalcTwoFrontSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            SkirtFrontSeams(CfWaistPt, CfHem)
            ' The centre hem is reset to the origin after the seam is drawn, so the panel hem
            ' points below lie on Y = 0.
            CfHem.X = 0
            CfHem.Y = 0

            ' The hem points of the centre and middle panels sit at the X of the two dart points.
            FCenterHem.X = DartPt1.X
            FCenterHem.Y = CfHem.Y
            FPanelHem.X = DartPt2.X
            FPanelHem.Y = CfHem.Y

            '*******************************************************************
            '*** Draw the princess darts
            '*******************************************************************
            RDart1.X = DartPt1.X
            LDart1.X = DartPt1.X
            RDart2.X = DartPt2.X
            LDart2.X = DartPt2.X

            '*******************************************************************
            '*** Draw the front center panel
            '*******************************************************************
            AddLineBP(CfWaistPt, RDart1)
            ' The waist total starts with the centre piece and is extended below by the middle and
            ' side pieces.
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            dpP0.X = DartPt1.X
            dpP0.Y = CfWaistPt.Y - udtSetting.LFDartLength
            FilledRectangleMarking(dpP0)
            ' The front kick pleat is drawn while the centre piece layer is current.
            If udtStyle.FKickPleat Then DrawFrontKickPleat(0.0#)

            dpP0.X = DartPt1.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Front"
            DrawStyleText(dpP0, 108)

            ' Lines after this call form the middle piece, between the first and second split.
            GetLayer(iLayerNum, colLayerColor, 7)
            AddLineBP(LDart1, DartPt1)
            FilledRectangleMarking(DartPt1)
            AddLineBP(RDart2, DartPt2)
            FilledRectangleMarking(DartPt2)
            AddLineBP(LDart1, RDart2)
            ' Adds the middle piece's waist, from the first split to the second.
            gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, RDart2)
            dpP0.X = DartPt2.X + 0.5
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Center Front"
            DrawText(dpP0, 109)

            dpP0.X = DartPt2.X + 1
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = DartPt2.X + 1
            dpP1.Y = 1
            ' The middle piece grainline runs 1 inside the second split, from 1 below the side
            ' waist to 1 above the hem.
            DrawGrainline(dpP0, dpP1)

            '*******************************************************************
            '*** Draw the front side panel
            '*******************************************************************
            GetLayer(iLayerNum, colLayerColor, 5)
            ' The side piece, on the layer taken just above, starts with its own copy of the
            ' second split line.
            AddLineBP(LDart2, DartPt2)
            FilledRectangleMarking(DartPt2)

            ' LWaist 3 draws a straight waist to a side pulled vertical above the hip. Other
            ' values curve the waist through a point 0.25 toward the side and 0.01 below the
            ' split, then draw the hip curve, and the arc length is added to the waist total.
            Select Case udtStyle.LWaist
                Case Is = 3
                    FSideWaist.X = FSideHip.X
                    AddLineBP(LDart2, FSideWaist)
                    gdFWaistLength = gdFWaistLength + LINELENGTH(LDart2, FSideWaist)
                    Select Case udtStyle.LClosure
                        Case Is = 21
                            DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    dpP1.X = LDart2.X - 0.25
                    dpP1.Y = LDart2.Y - 0.01
                    AddArcBP(LDart2, dpP1, FSideWaist)
                    gdFWaistLength = gdFWaistLength + LENGTHOFARC(LDart2, dpP1, FSideWaist)
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            ' HemlineSweep 3 adds 1 to the side hem X; otherwise the side hangs straight.
            If udtStyle.HemlineSweep = 3 Then
                FSideHem.X = FSideHip.X + 1
            Else
                FSideHem.X = FSideHip.X
            End If
            FSideHem.Y = 0

            '*******************************************************************
            '*** Draw the side front shape
            '*******************************************************************
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If

            dpP1.X = FSideHip.X + 0.25
            dpP1.Y = FSideHip.Y
            ' Marks the side hip, then places the side grainline 1.5 inside the hip X from 1 below
            ' the waist to 1 above the hem.
            FilledRectangleMarking(FSideHip)
            dpP0.X = FSideHip.X + 1.5
            dpP0.Y = FSideWaist.Y - 1
            dpP1.X = FSideHip.X + 1.5
            dpP1.Y = 1
            DrawGrainline(dpP0, dpP1)
            dpP0.X = FSideHip.X + 1
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Skirt Side Front"
            DrawText(dpP0, 110)

            SkirtFrontPrincessPanelHemShapes(CfHem, FCenterHem, FPanelHem, RDart1, LDart1, RDart2, LDart2, DartPt1, DartPt2, FSideHem)

            '*******************************************************************
            '*** Add the seam allowance, if needed
            '*******************************************************************
            If udtSetting.SeamAll > 0 Then
                ' Seams are added to all three front pieces when SeamAll is positive.
                AddSeams(108, colLFront, True)
                AddSeams(109, colLSFront, True)
                AddSeams(110, colLSSFront, True)
            End If

            '*******************************************************************
            '*** Separate the pieces
            '******************************************************************
            GetSeparatePiecesFrontOffset(dpP0)
            ' The middle piece 109 moves by the front offset and the side piece 110 by 3 more to
            ' the left.
            SeparatePieces(109, dpP0)
            dpP0.X = dpP0.X - 3
            dpP0.Y = 0
            SeparatePieces(110, dpP0)
        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back version of the two splits. The centre piece, then the middle and side pieces, are each
    ''' drawn on their own layer, and the waist total is built up across them. All three pieces are
    ''' separated, outermost first.
    ''' </summary>
    Friend Sub StraightTenGoredElasticSkirtBack()
        '*******************************************************************
        '*** Get the next Layer component
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 2)

        '*******************************************************************
        '*** Get the skirt dimensions
        '*******************************************************************
        GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        '*******************************************************************
        '*** Draw the back hemlines
        '*******************************************************************
        CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        SkirtBackSeams(CbWaistPt, CbHem)
        ' The centre back hem is set under the back waist point on Y = 0, and the panel hem points
        ' go under each dart point.
        CbHem.X = CbWaistPt.X
        CbHem.Y = 0
        BCenterHem.X = DartPt1.X
        BCenterHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0

        '*******************************************************************
        '*** Draw the back waist, hip, grainline and princess darts
        '*******************************************************************
        RDart1.X = DartPt1.X
        LDart1.X = DartPt1.X
        RDart2.X = DartPt2.X
        LDart2.X = DartPt2.X

        '*******************************************************************
        '*** Draw the back center panel
        '*******************************************************************
        AddLineBP(CbWaistPt, LDart1)
        ' The back waist total starts with the centre piece, from the centre back to the first
        ' split.
        gdBWaistLength = LINELENGTH(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        ' The back kick pleat test is made while the centre piece layer is current: hem treatment
        ' 0 and BKickPleat, plus back closure 1 for types 3 and 16 or LClosure 4 for other types.
        Select Case giGarmentType
            Case 3, 16 ' 3 = Skirt;  16 = 1/4 Length Wrap Shorts
                If udtStyle.BClosure = 1 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
            Case Else
                If udtStyle.LClosure = 4 And udtStyle.HemlineTreatment = 0 And udtStyle.BKickPleat Then DrawBackKickPleat(0.0#)
        End Select

        dpP0.X = -(gdBodyWidth - 0.5)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        DrawText(dpP0, 112)

        '*******************************************************************
        '*** Draw the back side panel
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 8)
        ' The middle piece draws its own copies of both splits, and its waist segment is added to
        ' the total.
        AddLineBP(RDart1, DartPt1)
        FilledRectangleMarking(DartPt1)
        AddLineBP(LDart2, DartPt2)
        FilledRectangleMarking(DartPt2)
        AddLineBP(RDart1, LDart2)
        gdBWaistLength = gdBWaistLength + LINELENGTH(RDart1, LDart2)
        dpP0.X = DartPt1.X + 1
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = DartPt1.X + 1
        dpP1.Y = 1
        ' The middle piece grainline runs 1 inside the first split, from 1 below the side waist to
        ' 1 above the hem.
        DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 113)

        '*******************************************************************
        '*** Draw the back side shape
        '*******************************************************************
        GetLayer(iLayerNum, colLayerColor, 6)
        ' The side piece starts with its copy of the second split on the layer just taken.
        AddLineBP(RDart2, DartPt2)
        FilledRectangleMarking(DartPt2)
        ' LWaist 3 gives a straight waist and a straightened side. Other values curve the waist
        ' through a point 0.25 toward the side and 0.01 below the split, and the arc length is
        ' added to the back waist total.
        Select Case udtStyle.LWaist
            Case Is = 3
                BSideWaist.X = BSideHip.X
                AddLineBP(RDart2, BSideWaist)
                gdBWaistLength = gdBWaistLength + LINELENGTH(RDart2, BSideWaist)
                Select Case udtStyle.LClosure
                    Case Is = 21
                        DrawMarkings(BSideWaist, BSideHip)
                    Case Else
                        AddLineBP(BSideWaist, BSideHip)
                End Select
            Case Else
                dpP1.X = RDart2.X + 0.25
                dpP1.Y = RDart2.Y - 0.01
                AddArcBP(RDart2, dpP1, BSideWaist)
                gdBWaistLength = gdBWaistLength + LENGTHOFARC(RDart2, dpP1, BSideWaist)
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
        End Select
        ' HemlineSweep 3 subtracts 1 from the back side hem X; otherwise the side stays vertical.
        If udtStyle.HemlineSweep = 3 Then
            BSideHem.X = BSideHip.X - 1
        Else
            BSideHem.X = BSideHip.X
        End If
        BSideHem.Y = 0
        If udtStyle.SsBoxPleat Then
            DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
        Else
            AddLineBP(BSideHip, BSideHem)
        End If
        FilledRectangleMarking(BSideHip)
        ' The side piece grainline sits 2 inside the side hip X, from 1 below the waist to 1 above
        ' the hem.
        dpP0.X = BSideHip.X - 2
        dpP0.Y = BSideWaist.Y - 1
        dpP1.X = BSideHip.X - 2
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)
        dpP0.X = DartPt2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Side Back"
        DrawText(dpP0, 114)

        '*******************************************************************
        '*** Draw the back hemshapes
        '*******************************************************************
        SkirtBackPrincessPanelHemShapes(CbHem, BCenterHem, BPanelHem, LDart1, RDart1, RDart2, LDart2, DartPt1, DartPt2, BSideHem)

        '*******************************************************************
        '*** Add the seam allowance, if needed
        '*******************************************************************
        If udtSetting.SeamAll > 0 Then
            ' Seams are added to all three back pieces when SeamAll is positive.
            AddSeams(112, colLBack, True)
            AddSeams(113, colLSBack, True)
            AddSeams(114, colLSSBack, True)
        End If

        '*******************************************************************
        '*** Separate the pieces
        '*******************************************************************
        GetSeparatePiecesBackOffset(dpP0)
        ' Each later piece moves 3 further left than the one before, e.g. an offset X of -8 puts
        ' 114 at -8, 113 at -11 and 112 at -14.
        SeparatePieces(114, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(113, dpP0)
        dpP0.X = dpP0.X - 3
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

End Module
