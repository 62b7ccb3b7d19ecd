''' <summary>
''' Draws the front and back slack pieces of a men's jumpsuit, each on its own working layer (8
''' front, 9 back), then moves each to a user layer (0 and 1). Both routines pass the same
''' module-level points and widths to GetPantDimensions and SlackFront/BackPantLength, and every
''' later step reads those values. The back is a mirror of the front: offsets that go right of the
''' side hip on the front go left on the back. JumpsuitSlacks catches its own errors;
''' JumpsuitSlacksBack has no handler, so its exceptions reach its caller.
''' </summary>
Module modMensJumpsuitPants

#Region "Variables"
    Private FMidCrotch As Point2d, BMidCrotch As Point2d, FMidHip As Point2d, BMidHip As Point2d, BSideWaist As Point2d
    Private FWaist As Double, BWaist As Double, SDart As Double, FGrain As Double, BGrain As Double, FHem As Double, BHem As Double
    Private FDart As Double, BDart As Double, FCrotchExt As Double, BCrotchExt As Double
    Private CbWaistPt As Point2d, FSideWaist As Point2d, dpP0 As Point2d, dpP1 As Point2d
    Private Ss As Point2d, Inseam As Point2d, CrotchPt As Point2d, CfWaistPt As Point2d, FSideHip As Point2d, BSideHip As Point2d, BCrotchPt As Point2d
#End Region

#Region "Main Code"

    Friend Sub JumpsuitSlacks()
        Try
            ' Draw the Front pattern for the slacks
            gActiveCAD.SetLayer(-1, 8)
            gActiveCAD.SetColor(-1, colLFront)

            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            dpP0.X = FSideHip.X
            ' Starts the side line half the hip depth above the mid-hip level and runs it down to
            ' the side hip point.
            dpP0.Y = FMidHip.Y + udtSetting.HipDepth / 2
            AddLineBP(dpP0, FSideHip)

            ' Add side hip slope 
            dpP0.X = FSideHip.X + 0.25
            dpP0.Y = FSideHip.Y
            ' The notch runs from a point 0.25 to the right of the side hip back to the side hip.
            DrawNotch(dpP0, FSideHip)

            dpP1.X = FSideHip.X
            ' For example, with HipShape 0.5 the line drops 1.5 below the side hip.
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape) 'Move the Sidehip down 1" plus setting value
            AddLineBP(FSideHip, dpP1)

            'Add Knee Marking
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawMarkings(dpP0, dpP1)
            End If

            'Front Grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' The grainline runs from side hip level to 2 above the side seam end point Ss.
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' The centre front line starts at X 0, at the same height as the side line.
            dpP0.X = 0
            dpP0.Y = FMidHip.Y + udtSetting.HipDepth / 2
            AddLineBP(dpP0, FMidHip)

            ' The crotch curve goes from mid hip through mid crotch to the crotch point.
            AddArcBP(FMidHip, FMidCrotch, CrotchPt)

            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, CrotchPt, FGrain, FHem, Ss, Inseam)

            AddLineBP(Ss, Inseam)

            If udtSetting.SeamAll > 0 Then AddSeams(8, colLFront, True)

            dpP0.X = 0
            dpP0.Y = -CfWaistPt.Y
            ' Shifts layer 8 down by the centre-front waist height.
            SeparatePieces(8, dpP0)

            ' Keeps that shift in a global so other code can use the same vertical offset.
            gdSloperYOffset = CfWaistPt.Y

            'This line of code changes to the user layers after the drawing has been completed
            ChangeSelectedLayer(8, 0, colUFront)

        Catch ex As Exception
            Dim source As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(source, ex)
        End Try

    End Sub

    Friend Sub JumpsuitSlacksBack()
        'Draw the back pattern for the slacks
        gActiveCAD.SetLayer(-1, 9)
        ' Back piece, drawn on working layer 9 with the back colour; any exception goes to the
        ' caller.
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        'Add Sidehip line
        dpP0.X = BSideHip.X
        dpP0.Y = BMidHip.Y + udtSetting.HipDepth / 2
        AddLineBP(dpP0, BSideHip)

        'Add side hip slope 
        dpP1.X = BSideHip.X - 0.25
        dpP1.Y = BSideHip.Y
        DrawNotch(BSideHip, dpP1)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape) 'Move the Sidehip down 1" plus setting value
        AddLineBP(BSideHip, dpP1)

        'Grain
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        ' Same knee test as the front, but the back knee line is placed without SsDrop.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth
            dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth
            DrawMarkings(dpP0, dpP1)
        End If

        ' The centre back line starts at minus gdBodyWidth, the left edge of the body width.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BMidHip.Y + udtSetting.HipDepth / 2

        AddLineBP(dpP0, BMidHip)

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BGrain, BHem, Ss, Inseam)

        AddLineBP(Ss, Inseam)

        If udtSetting.SeamAll > 0 Then AddSeams(9, colLBack, True)

        ' The back is shifted across by gdBackXOffset as well as down by the front waist height.
        dpP0.X = gdBackXOffset
        dpP0.Y = -CfWaistPt.Y
        SeparatePieces(9, dpP0)

        'Change layer information
        ChangeSelectedLayer(9, 1, colUBack)
    End Sub

#End Region


End Module
