''' <summary>
''' Draws the pant part of jumpsuit, coverall and overall patterns on the shared CAD drawing, one
''' routine per style and side: open-leg slacks, waisted slacks, princess-seam, culotte, empire,
''' gathered, overall and historic variants. Each routine first refills the module-level points and
''' sizes from GetPantDimensions (or its culotte or historic counterpart) and then sets leg length
''' and kneeline points. It then draws seamlines, hip marking, grainline, crotch arc, legs and hem
''' on a working layer: 108 or 109 for front pieces, 112 or 113 for back pieces. Finally it shifts
''' that layer with SeparatePieces, sometimes moves it to an unfinished layer with
''' ChangeJumpsuitLayers, and adds seam allowance when udtSetting.SeamAll is positive. The fields
''' hold whatever the last routine wrote, and front routines publish lengths in globals that back
''' routines read, such as gdFSideseamLength, so a front must run before its matching culotte or
''' gathered back.
''' </summary>
Module modJumpsuitPantStyles
    ''' <summary>
    ''' Extension widths filled by GetExtensions; the front one is used as the X of the center-front
    ''' extension edge and is tripled for the extra-large closure.
    ''' </summary>
    Private FExtension As Double
    Private BExtension As Double
    ''' <summary>
    ''' Middle points of the front and back crotch arcs as delivered by GetPantDimensions; AddArcBP
    ''' passes through them and LENGTHOFARC measures the same three points.
    ''' </summary>
    Private FMidCrotch, BMidCrotch As Point2d
	Private FMidHip, BMidHip As Point2d
	Private BUDartPoint As Point2d
	Private BSideWaist, SsPivotPt, INPivotPt As Point2d
    Private InseamAtKnee, SsAtKnee As Point2d
    Private WaistRightDart, WaistLeftDart As Point2d
	''' <summary>
	''' BWDart is the back waist dart width, split half to each side of the dart point; InseamDiff
	''' holds the culotte distance from the starting center hem point to the crotch point.
	''' </summary>
	Private BWDart, InseamDiff As Double
    Private CenterHem, FSideHem As Point2d
    Private BSideHem As Point2d
    ''' <summary>
    ''' Crotch is assigned only in the two culotte routines, as gdCrotchDepth plus CrotchEase; the
    ''' rolled-cuff branches of other routines read it with whatever value the last culotte call
    ''' left, or zero if none ran.
    ''' </summary>
    Private FHip, FWaist, BWaist, SDart, Crotch As Double
    ''' <summary>
    ''' dDartAngle holds a rotation in radians from INCHtoRAD; the culotte routines use it as hem
    ''' flare and the gathered routines as the leg pivot angle.
    ''' </summary>
    Private dDartAngle, FGrain, BGrain, FHem, BHem As Double
    Private FDart, BDart, FCrotchExt, BCrotchExt As Double
    Private CbWaistPt As Point2d
    Private FSideWaist As Point2d
    Private LDart1, DartPt1, RDart1 As Point2d
    ''' <summary>
    ''' Scratch points reused by nearly every step; each use sets the coordinates it needs just
    ''' before the drawing call, so no value should be relied on across steps.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As Point2d
    Private Ss As Point2d
    Private Inseam As Point2d
    ''' <summary>
    ''' Scratch length reused for arc lengths, straight distances and LinePt radii; several routines
    ''' add it to a crotch arc length just after setting it.
    ''' </summary>
    Private LegLength As Double
    Private CrotchInt As Point2d
    Private MidCrotch As Point2d
    Private FCrotchPt, P0, P1 As Point2d
    Private CfWaistPt As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d
    Private BCrotchPt As Point2d

    ''' <summary>
    ''' Draws the open-leg jumpsuit front on layer 108: side seam from waist to hip, hip marking,
    ''' optional kneeline, grainline, crotch arc, legs and hem. No waistline or center-front line is
    ''' drawn here, which is why the stored crotch length is the arc alone. Errors are caught and
    ''' passed to GeneralError with the method name.
    ''' </summary>
    Friend Sub JumpsuitSlacks()
        'Where:    SLACKS (Open Leg Style)
        'Purpose:  Create Slacks pattern for Front
        'Calls:  GetPantDimensions -> SlackFrontPantLength -> GetFrontKneeline -> DrawMarkings -> GetPantDartSize ->
        'DrawFrontDarts() -> DrawKneeline -> DartMarking
        'Revised: 06/24/17 for Version 8.0
        Try
            ' Every AddLineBP and AddArcBP call that follows lands on layer 108 until the layer is
            ' changed, and SeparatePieces(108, ...) later moves that whole layer.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Get Pants dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'Set Front Slacks Length
            SlackFrontPantLength(Ss, Inseam)

            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Add Seamline
            Select Case udtStyle.WaistFit
                ' A contoured fit takes the side waist X from the global gdpFSideWaist instead of
                ' the value GetPantDimensions produced; other fits keep the pant value.
                Case Is = eWaistFit.Contoured
                    FSideWaist.X = gdpFSideWaist.X

            End Select
            ' Contoured fits get a straight side seam; other fits get an arc through a point 0.25
            ' above the hip point, which bows the seam between waist and hip.
            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)
            ' Short side-seam segment below the hip of length 1 + HipShape; with HipShape 0.5 it
            ' runs 1.5 down from the hip point.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'Add Kneeline
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'add Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Only the arc is measured because this piece has no straight center-front segment;
            ' the waisted variants add that segment.
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            'Add legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            If udtStyle.PantsHemline = eBottomment.RolledCuff Then
                Select Case udtStyle.PantLegStyle
                    ' Style 2 passes the bottom of the hip segment and a point at the crotch
                    ' extension less 0.75, placed FCrotchExt below the crotch point, as the upper
                    ' ends of the cuff.
                    Case 2
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    ' Straight-leg styles pass only dpP0, the side-seam point at knee height
                    ' raised by SsDrop, together with the hem points Ss and Inseam.
                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' Y offset is the negated waist height; the front uses X 0 while the back routines use
            ' an X offset, so the two pieces end up apart.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)
            ' After moving, the piece goes from working layer 108 to layer 100, and seam allowance
            ' is then built on layer 100 in the unfinished-front colour.
            ChangeJumpsuitLayers(108, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' Publishes the front waist height in a global that is read outside this module.
            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'jumpsuit slacks

    ''' <summary>
    ''' Back counterpart of JumpsuitSlacks on layer 112. It has no Try block, so any exception
    ''' reaches the caller. The kneeline comes from GetBackKneeLine, and the CB-to-side waistline is
    ''' drawn only for ULength 1 or 2.
    ''' </summary>
    Friend Sub JumpsuitSlacksBack()
        'Where:    PANTS
        'Purpose:  Create Slacks pattern for Back
        'Calls:  GetBackDartPoint ->  SlackBackPantLength    ->  GetBackKneeLine -> DrawMarkings ->  WaistDart ->
        'SeparatePieces -> GrainLine -> GetPantDartSize ->  DrawBackDarts() -> DrawSSbackInseam -> DrawBackLeg ->  DrawBackHemline
        'Revised: 06/24/17 for Version 8.0

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'get od (open leg style) back slacks length on horizontal
        SlackBackPantLength(Ss, Inseam)

        'Get the points of the kneelines
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        'add side seams
        Select Case udtStyle.WaistFit
            ' The side waist sits over the hip for a contoured fit and otherwise 0.75 further
            ' toward center back, for example hip X -9 gives side waist X -9.75.
            Case Is = eWaistFit.Contoured
                BSideWaist.X = BSideHip.X
            Case Else
                BSideWaist.X = BSideHip.X - 0.75
        End Select
        BSideWaist.Y = BSideWaist.Y

        ' The back waistline is drawn only for ULength 1 or 2; other lengths leave the top edge
        ' open.
        Select Case udtStyle.ULength
            Case 1, 2
                AddLineBP(CbWaistPt, BSideWaist)
        End Select
        ' Arc and line here are given hip first, the reverse of the front, with the same 0.25 bow
        ' point above the hip for non-contoured fits.
        Select Case udtStyle.WaistFit
            Case Is = eWaistFit.Contoured
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideHip, dpP1, BSideWaist)
        End Select

        'filled rectangle
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'draw grain line
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'if greater than knee depth, draw knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'start crotch at a nice angle
        If udtSetting.BCrotchHeight < 0 Then
            dpP0.X = BMidHip.X : dpP0.Y = CbWaistPt.Y - 0.5 * udtSetting.HipDepth
            AddLineBP(dpP0, BMidHip)
        End If

        'DRAW CROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'add back legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        If udtStyle.PantsHemline = eBottomment.RolledCuff Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    ' Style 2 uses a point HipDepth + 1 below the side waist and the crotch point
                    ' itself as the cuff's upper ends, unlike the front, which offsets from the
                    ' crotch extension.
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        'move new CutLayer to sloper
        dpP0.X = gdSloperXOffset : dpP0.Y = -CfWaistPt.Y
        SeparatePieces(112, dpP0)

        'move legs to unfinished
        ChangeJumpsuitLayers(112, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

    End Sub 'jumpsuit slacks back

    ''' <summary>
    ''' Waisted front: adds waist darts through JumpsuitFrontWaistDarts, the center front with any
    ''' closure extension, the waistline, the side seam and a piece label. The piece stays on layer
    ''' 108, gets seams there and is moved 5 further down than in JumpsuitSlacks.
    ''' </summary>
    Friend Sub JumpsuitSlacksForWaist()
        'Where:    SLACKS 
        'Purpose:  Create Slacks pattern for Front
        'Calls:  GetPantDimensions -> SlackFrontPantLength -> GetFrontKneeline ->  JumpsuitFrontWaistDarts -> GetFrontDartWidth -> DrawMarkings -> GrainLine ->  GetPantDartSize -> FrontDarts -> DrawKneeline  -> DartMarking
        'Revised: 06/24/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Get Pants dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            'Set Front Slacks Length
            SlackFrontPantLength(Ss, Inseam)

            ' Darts are added after the length and before the kneeline, using the CF waist point
            ' just filled by GetPantDimensions.
            JumpsuitFrontWaistDarts(CfWaistPt)

            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'get front and back extensions based on style
            GetExtensions(FExtension, BExtension)

            'Add Seamline
            Select Case udtStyle.WaistFit
                ' For a contoured fit the side waist is set straight over the hip so the side seam
                ' above the hip is vertical.
                Case Is = eWaistFit.Contoured
                    FSideWaist.X = FSideHip.X
            End Select
            'draw CF
            Select Case udtStyle.UClosure
                Case Is = eUClosure.KeyHole, eUClosure.ZipperYoke, eUClosure.CenterSeam, eUClosure.SpecialCF
                    DrawCF(CfWaistPt, FMidHip)
                    'draw extension
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                ' The extra-large closure uses three times the extension; 1.25 becomes an edge at
                ' X 3.75.
                Case Is = eUClosure.XLargeExt
                    DrawCF(CfWaistPt, FMidHip)
                    'draw extension
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                ' Closures without an extension get a plain line from CF waist to FMidHip.
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' The waistline is drawn after any contoured adjustment, so it ends at the adjusted
            ' side waist X.
            AddLineBP(CfWaistPt, FSideWaist)
            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select

            'filled rectangle
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'add Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' A negative FCrotchHeight adds a straight lead-in from half HipDepth below the CF
            ' waist to FMidHip, as the back routines do with BCrotchHeight.
            If udtSetting.FCrotchHeight < 0 Then
                dpP0.X = FMidHip.X : dpP0.Y = CfWaistPt.Y - 0.5 * udtSetting.HipDepth
                AddLineBP(dpP0, FMidHip)
            End If

            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Here the crotch length includes the straight CF segment from waist to FMidHip,
            ' because this piece has a waistline.
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt) + LINELENGTH(CfWaistPt, FMidHip)

            'add legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            If udtStyle.PantsHemline = eBottomment.RolledCuff Then
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' Unlike JumpsuitSlacks, the cuff point's Y is measured from the side
                        ' waist using the Crotch field rather than from FCrotchPt.
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' The label sits at half the hip X, one below the dart length under the waist.
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, 108)

            ' Seams are built on layer 108 itself before the move; this routine does not change
            ' layers.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The extra 5 in the Y offset places this piece lower than the open-leg version.
            dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(108, dpP0)

            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'jumpsuit slacks for waist

    ''' <summary>
    ''' Waisted back on layer 112 with back waist darts, a CB line with optional extension,
    ''' waistline and label. It has no Try block. Kneeline points are computed inline without
    ''' SsDrop, unlike GetBackKneeLine in the open-leg back.
    ''' </summary>
    Friend Sub JumpsuitSlacksBackForWaist()
        'Where:    SLACKS
        'Purpose:  Create Slacks pattern for Back
        'Calls:  GetBackDartPoint ->  SlackBackPantLength    ->  GetBackKneeLine -> DrawMarkings ->  WaistDart ->
        'SeparatePieces -> GrainLine -> GetPantDartSize ->  DrawBackDarts() -> DrawSSbackInseam -> DrawBackLeg ->  DrawBackHemline
        'Revised: 06/24/17 for Version 8.0

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'get od (open leg style) back slacks length on horizontal
        SlackBackPantLength(Ss, Inseam)

        'get front and back extension
        GetExtensions(FExtension, BExtension)

        'add back waist darts
        JumpsuitBackWaistDarts(CbWaistPt)

        'Get the points of the kneelines
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        'add side seams
        Select Case udtStyle.WaistFit
            Case Is = eWaistFit.Contoured
                BSideWaist.X = BSideHip.X
            Case Else
                BSideWaist.X = BSideHip.X - 0.75
        End Select
        BSideWaist.Y = BSideWaist.Y

        ' Only a center-back seam closure gets an extension, a rectangle BExtension to the left of
        ' the CB X from waist down to BMidHip; other closures get a plain CB line.
        Select Case udtStyle.BClosure
            Case Is = eBClosure.CenterBackSeam
                'draw CB
                DrawCB(CbWaistPt, BMidHip)
                'draw extension
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CfWaistPt.Y
                AddLineBP(CbWaistPt, dpP0)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = BMidHip.Y
                AddLineBP(BMidHip, dpP1)
            Case Else
                AddLineBP(CbWaistPt, BMidHip)
        End Select

        AddLineBP(CbWaistPt, BSideWaist)
        Select Case udtStyle.WaistFit
            Case Is = eWaistFit.Contoured
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideHip, dpP1, BSideWaist)
        End Select

        'filled rectangle
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'draw grain line
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'if greater than knee depth, draw knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'start crotch at a nice angle
        If udtSetting.BCrotchHeight < 0 Then
            dpP0.X = BMidHip.X : dpP0.Y = CbWaistPt.Y - 0.5 * udtSetting.HipDepth
            AddLineBP(dpP0, BMidHip)
        End If

        'DRAW CROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' Back crotch length adds the straight CB segment from the waist to BMidHip to the arc.
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt) + LINELENGTH(CbWaistPt, BMidHip)

        'add back legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        If udtStyle.PantsHemline = eBottomment.RolledCuff Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        ' Label placed 2 inside the CB X, which these routines treat as -gdBodyWidth, and 4 below
        ' the waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'move new CutLayer to sloper
        dpP0.X = gdSloperXOffset : dpP0.Y = -(CfWaistPt.Y + 5)
        SeparatePieces(112, dpP0)

    End Sub 'jumpsuit slacks for waist back

    ''' <summary>
    ''' Coverall front: draws the hip marking, kneeline, grainline, crotch arc, legs and hem but no
    ''' waistline, center front or side seam above the hip. The stored crotch length still adds the
    ''' CF segment from waist to FMidHip.
    ''' </summary>
    Friend Sub CoverallSlacks()
        'Where:    PANTS
        'Purpose:  Create Slacks pattern for Front
        'Calls:  GetPantDimensions -> SlackFrontPantLength -> GetFrontKneeline -> DrawMark -> GetPantDartSize -> GrainLine ->
        'DrawFrontDarts() -> DrawKneeline -> DrawSSInseamJoin -> DrawFrontLeg -> DrawFrontHemline -> SeparatePieces
        'Revised: 06/24/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Get Pants dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Set Front Pant Slacks Length
            SlackFrontPantLength(Ss, Inseam)
            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'fill rectangle
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'if greater than knee depth, draw knee line 
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'grain line
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength keeps the arc so it can be added to the straight CF distance for the total
            ' crotch length.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            'add legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)


            'draw hemline
            If udtStyle.PantsHemline = eBottomment.RolledCuff Then
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'CoverallsSlacksFront

    ''' <summary>
    ''' Coverall back with no Try block. Knee points are computed inline without SsDrop, and the hip
    ''' marking is skipped for the overalls style.
    ''' </summary>
    Friend Sub CoverallSlacksBack()
        'Where:    PANTS
        'Purpose:  Create Slacks pattern for Back
        'Call to TendingToHipLine, not BackSideKneeline, RectangleMarking (size same as hip), GrainLine, Waistdart, draw vertical to waist, not SeparateBackLegs, Hemline, SeperatePieces
        'Revised: 06/24/17 for Version 8.0

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'get od (open leg style) back slacks length on horizontal
        SlackBackPantLength(Ss, Inseam)

        'Get the points of the kneelines
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        'Overalls hipline has no flaring
        Select Case udtStyleText.UStyle
            Case "Overalls"
            Case Else
                'add filled rectangle
                FilledRectangleMarking(BSideHip)
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                AddLineBP(BSideHip, dpP1)
        End Select
        'draw grainline
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'if greater than knee depth, draw knee line 
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'DRAW CROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        'add back legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        If udtStyle.PantsHemline = eBottomment.RolledCuff Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)

                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        'move new CutLayer to sloper
        dpP0.X = gdBackXOffset : dpP0.Y = -CfWaistPt.Y
        SeparatePieces(112, dpP0)

        'move legs to unfinished
        ChangeJumpsuitLayers(112, 104)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

    End Sub 'coverallSlacksBack

    ''' <summary>
    ''' Splits the front into a center piece on layer 108 and a side piece on layer 109 along a
    ''' vertical panel line from the dart point down to hem level. Each layer gets its own dart leg,
    ''' panel edge and kneeline part. The two kneeline lengths are summed into gdFKneeWidth, and
    ''' each layer is moved separately and then renamed to layers 100 and 102.
    ''' </summary>
    Friend Sub JumpsuitPrincessSeamPantFront()
        'Where:  modJumpsuit
        'Purpose:  add princess seam
        'Callers:  PantsFront
        'Calls:  GetPantDartPoint, DartWidth, GetPantDartSize, DrawFront, DrawSideFront, TendingToHipLine, 
        'DrawMarkings, FrontKneeline, HorizontalGrainline, GenericBack, SpecialMiscBack, HorizontalGrainline, SeparatePieces
        'Revised:  02/01/17 for Version 8.0
        Dim ptRightDart, ptDartPt As Point2d
        Try
            'Get Pants dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Get Dart and Waist Points
            GetFrontDartPoint(ptRightDart, ptDartPt)
            ' The default dart width comes from GetFrontDartWidth. When front torso darts exist,
            ' it is replaced by the side waist X distance beyond FWaist shared among them, for
            ' example |FSideWaist.X| 8.5 and FWaist 6.5 with one dart give 2.
            Dim dDartWidth As Double = GetFrontDartWidth(FWaist, FHip)
            If udtStyle.NumFTorsoDarts > 0 Then
                ' FSideWaist.X here is still the value from GetPantDimensions, because the fit
                ' adjustment below runs after this width is taken.
                dDartWidth = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts
            End If
            ' Only the dart point's height is replaced, LFDartLength below the waist; its X stays
            ' as GetFrontDartPoint returned it.
            ptDartPt.Y = CfWaistPt.Y - udtSetting.LFDartLength
            WaistRightDart.X = ptDartPt.X + 0.5 * dDartWidth : WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = ptDartPt.X - 0.5 * dDartWidth : WaistLeftDart.Y = CfWaistPt.Y
            ' A contoured fit moves both side waist and side hip to the global gdpFSideWaist X;
            ' other fits put the side waist 0.75 toward the CF from the hip.
            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    FSideWaist.X = gdpFSideWaist.X : FSideHip.X = FSideWaist.X
                Case Else
                    FSideWaist.X = FSideHip.X + 0.75
            End Select
            ' Geometry is set up before any drawing, and only then is the center-front layer made
            ' current.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'draw dart leg
            AddLineBP(WaistRightDart, ptDartPt)
            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The panel line from the dart point to the hem height Ss.Y is drawn on both layers,
            ' because each piece needs its own edge after separation.
            dpP1.X = ptDartPt.X : dpP1.Y = Ss.Y
            AddLineBP(ptDartPt, dpP1)
            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = ptDartPt.X : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If

            'SSFront
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            AddLineBP(WaistLeftDart, ptDartPt)
            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    FSideWaist.X = FSideHip.X
            End Select

            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            dpP1.X = ptDartPt.X : dpP1.Y = Ss.Y
            AddLineBP(ptDartPt, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = ptDartPt.X : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                ' The side part of the kneeline is added to the center part, so gdFKneeWidth holds
                ' the full front knee width only when both parts ran.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            'draw legs
            DrawPrincessPantsFrontSSInseam(ptDartPt, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    DrawPrincessPantsFrontHemline(ptDartPt, Ss, Inseam)
            End Select

            'separate center front and side front legs
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)
            GetSeparatePiecesFrontOffset(dpP0)
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(109, dpP0)
            ' This routine stores the negated waist height, while the non-princess fronts store
            ' the positive value.
            gdSloperYOffset = -CfWaistPt.Y

            'move legs to unfinished
            ChangeJumpsuitLayers(108, 100)
            ChangeJumpsuitLayers(109, 102)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'JumpsuitPrincessSeamPantFront

    ''' <summary>
    ''' Princess back: the center-back piece goes on layer 112 and the side back on 113, split by a
    ''' vertical panel line through the back dart point. It has no Try block. Kneeline parts are
    ''' summed into gdBKneeWidth.
    ''' </summary>
    Friend Sub JumpsuitPrincessSeamPantBack()
        Dim BHip As Double

        'Get Pants dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Set Back Slacks Length
        SlackBackPantLength(Ss, Inseam)

        'Set Back Dart and Waist
        GetBackDartPoint(BUDartPoint, dpP0)
        BWDart = GetBackDartWidth(BWaist, BHip)

        'Get the points of the kneelines
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' With back torso darts, the dart width becomes the back waist excess shared among them:
        ' gdBodyWidth 18, BSideHip.X -9, BWaist 7 and two darts give (18 - 9 - 0.75 - 7) / 2 =
        ' 0.625.
        If udtStyle.NumBTorsoDarts > 0 Then BWDart = (gdBodyWidth - Math.Abs(BSideHip.X) - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        ' The left leg, toward center back, goes to the back piece and the right leg to the side
        ' back.
        WaistLeftDart.X = BUDartPoint.X - 0.5 * BWDart : WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + 0.5 * BWDart : WaistRightDart.Y = CbWaistPt.Y

        Dim ptDartPt As Point2d
        ptDartPt.X = BUDartPoint.X
        ' Dart point X from GetBackDartPoint; its height is LBDartLength below the CB waist.
        ptDartPt.Y = CbWaistPt.Y - udtSetting.LBDartLength
        'Add Seamline    
        Select Case udtStyle.WaistFit
            ' A contoured fit moves side waist and side hip to the global gdpBSideWaist X; other
            ' fits put the side waist 0.75 toward CB from the hip.
            Case Is = eWaistFit.Contoured
                BSideWaist.X = gdpBSideWaist.X : BSideHip.X = BSideWaist.X
            Case Else
                BSideWaist.X = BSideHip.X - 0.75
        End Select

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        AddLineBP(WaistLeftDart, ptDartPt)

        'DRAW BACK CROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        ' The panel line from the dart point to hem height is drawn on layer 112 here and again on
        ' layer 113 below, so both pieces keep the edge.
        dpP1.X = ptDartPt.X : dpP1.Y = Ss.Y
        AddLineBP(ptDartPt, dpP1)
        ' The back piece's kneeline ends at the panel line X; the side-back part is added later
        ' into the same width.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = ptDartPt.X : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If

        'Side Back Center Back Seam
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(WaistRightDart, ptDartPt)

        'add side seam marking
        Select Case udtStyle.WaistFit
            Case Is = eWaistFit.Contoured
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideHip, dpP1, BSideWaist)
        End Select
        'add filled rectangle
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        dpP1.X = ptDartPt.X : dpP1.Y = Ss.Y
        AddLineBP(ptDartPt, dpP1)

        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = ptDartPt.X : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        'DRAW BACK LEGS
        DrawPrincessPantsBackSSInseam(ptDartPt, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPrincessPantsBackHemline(ptDartPt, Ss, Inseam)
        End Select

        'place all pattern pieces in their proper place
        dpP0.X = gdBackXOffset : dpP0.Y = -CbWaistPt.Y
        SeparatePieces(112, dpP0)
        dpP0.X = gdSideBackXOffset
        SeparatePieces(113, dpP0)

        'move legs to unfinished
        ChangeJumpsuitLayers(112, 104)
        ChangeJumpsuitLayers(113, 105)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

    End Sub 'JumpsuitPrincessSeamPantBack 

    ''' <summary>
    ''' Culotte front: instead of a fitted leg, the side seam is a straight line from the side
    ''' waist, tilted outward by the PantFlare angle, to a horizontal hem. The center hem is found
    ''' by moving along the inseam to the finished length. It records side seam, hem and crotch
    ''' lengths in globals, and JumpsuitCulottesBack later matches its side seam to
    ''' gdFSideseamLength.
    ''' </summary>
    Friend Sub JumpsuitCulottesFront()
        'Where:  JumpsuitCulottesFront
        'Purpose:  replaces the sub CulottesFront(dGW As Double) in modPants
        'Callers:  
        'Calls:  GetFrontDartWidth, DrawMarkings, CalcOneFrontPantDartPoint
        'DartMarking, LegPivotPoints, GrainLine, seamlines, text
        'Revised:  02/01/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'where:  Pants
            'purpose:  Create Pants pattern for front
            'Revised: 11jan05

            'get pant dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Calc  Pant DartPoint
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            GetExtensions(FExtension, BExtension)

            'from  lines 1-5 in PantssCulottesFront
            Crotch = gdCrotchDepth + udtSetting.CrotchEase
            ' CenterHem starts at Y 0 directly under the crotch point and is moved to the hem
            ' level below.
            CenterHem.X = FCrotchPt.X : CenterHem.Y = 0

            'get front waist
            gdFWaistLength = FWaist
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            dpP1.X = 0 : dpP1.Y = 0
            ' INCHtoRAD gets the vertical span from the CF waist height down to 0 and the flare in
            ' inches, and returns the angle used to tilt the side seam.
            dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

            ' hemline ( CenterHem is at the waist level here, but we will change that)
            InseamDiff = (LINELENGTH(CenterHem, FCrotchPt))
            Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)
            dpP0.X = FSideWaist.X : dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)
            ' LinePt gives a point LegLength from the side waist with the direction toward the
            ' point below it turned by the negated flare angle; the front uses the negative sign
            ' and the back the positive.
            LinePt(FSideWaist, dpP0, LegLength, -dDartAngle, FSideHem) 'sideseam waistPt
            'fsidehem.y = center hem.y
            FSideHem.Y = CenterHem.Y
            ' seamline
            AddLineBP(FSideHem, FSideWaist)
            ' Stored for JumpsuitCulottesBack, which sets its own side seam length to this value.
            gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)
            ' filled rectangle
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
            FilledRectangleMarking(dpP0)

            'from PantsFrontHemline
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2 : dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            'add seamlines
            dpP1.X = FMidHip.X : dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            AddLineBP(CenterHem, FCrotchPt)
            AddLineBP(CenterHem, FSideHem)
            gdFHemline = LINELENGTH(CenterHem, FSideHem)

            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' text
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Pants Front"
            DrawText(dpP0, 108)

            'separate center front and side front legs
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'JumpsuitCulottesFront

    ''' <summary>
    ''' Culotte back with no Try block. It recomputes BMidHip, tilts the side seam by the same flare
    ''' angle in the opposite rotation, and re-places the side waist so the back side seam has the
    ''' front's length. It marks the hip with an outline rectangle rather than a filled one.
    ''' </summary>
    Friend Sub JumpsuitCulottesBack()
        'where:  JumpsuitDrawCulottesBack
        'purpose:  Create Pants pattern for back
        'Calls:  GetPantDimensions -> CalcOneBackPantDartPoint -> TendDropToHipLine ->  GrainLine  -> SeparatePieces -> BackSideKneeline
        'DartMarking  -> HemlineCurve -> drawseamline -> text
        'Revised: 11jan05
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'from  lines 31-38 in PantssCulottesBack
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)
        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' BMidHip lies BCrotchWidth right of the CB waist and half the eased crotch depth below
        ' it, shifted by BCrotchHeight: CbWaistPt.Y 10, Crotch 11 and BCrotchHeight 0.5 give Y 5.
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth : BMidHip.Y = CbWaistPt.Y - 0.5 * Crotch + udtSetting.BCrotchHeight

        ' get side back waist length
        gdBWaistLength = BWaist

        'from PantsBackKneeline
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        ' find flare at back hemline 
        dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
        dpP1.X = 0 : dpP1.Y = 0
        dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare) 'same as front

        ' from  PantsBackHemLine
        CenterHem.X = CbWaistPt.X - BCrotchExt : CenterHem.Y = 0
        InseamDiff = (LINELENGTH(CenterHem, BCrotchPt))
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)
        dpP0.X = BSideWaist.X : dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)
        ' The positive angle rotates the back side seam opposite to the front's negative one.
        LinePt(BSideWaist, dpP0, LegLength, dDartAngle, BSideHem)
        BSideHem.Y = CenterHem.Y
        ' BSideWaist is re-placed gdFSideseamLength from the hem along the seam, so
        ' JumpsuitCulottesFront must already have stored that length.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
        'seamline
        AddLineBP(BSideWaist, BSideHem)
        ' filled rectangle
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        RectangleMarking(dpP0)

        'Flared Legs so no DrawBackHemline
        AddLineBP(CenterHem, BCrotchPt)
        AddLineBP(BSideHem, CenterHem)
        gdBHemline = LINELENGTH(CenterHem, BSideHem)

        ' from  DrawPantsBackDartPoint
        AddLineBP(BMidHip, CbWaistPt)
        ' LegLength holds the straight CB distance so the crotch arc length can be added to it.
        LegLength = LINELENGTH(BMidHip, CbWaistPt)

        'add back crotch seam
        dpP1.X = BMidHip.X : dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        ' add grain line 
        dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2 : dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        'if greater than knee depth, draw knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        ' text
        dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' Placed with gdSloperXOffset and the negated front waist height, then moved to layer 104
        ' before seams.
        dpP0.X = gdSloperXOffset : dpP0.Y = -CfWaistPt.Y
        SeparatePieces(112, dpP0)
        ChangeJumpsuitLayers(112, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

    End Sub 'JumpsuitDrawCulottesBack

    ''' <summary>
    ''' Empire front: the center line runs from FMidHip up to a top edge at height gdpFSideWaist.Y +
    ''' gdSideseam instead of stopping at the pant waist. The side seam runs from the pant side
    ''' waist up to the same height, and any closure extension spans that full height. Waist darts
    ''' are added only when NumFTorsoDarts is positive.
    ''' </summary>
    Friend Sub EmpireJumpsuitSlacksFront()
        'Where:   modJumpsuit  
        'Purpose: Call low waist or not, waist darts 
        'Calls:   GetPantDartSize -> DrawMarkings -> GetFrontDartPoint ->  TendCFLineToWaist -> GrainLine  -> JumpsuitEmpirePantFrontWaistDarts -> OKenlargeWaistline
        'DrawFrontDarts() ->SeparatePieces
        'Revised: 03/11/17

        'Create Slacks pattern for Front
        Dim ptFHemline, ptFSideSeam As Point2d
        Dim dFExtension As Double
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'get pant dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            'get front kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            GetExtensions(dFExtension, BExtension)

            ' Both top corners share the raised height; X 0 is the CF and gdpFSideWaist.X is the
            ' side, and the line between them is the top edge.
            ptFHemline.X = 0
            ptFHemline.Y = gdpFSideWaist.Y + gdSideseam
            ptFSideSeam.X = gdpFSideWaist.X
            ptFSideSeam.Y = gdpFSideWaist.Y + gdSideseam

            If udtStyle.NumFTorsoDarts > 0 Then
                JumpsuitEmpirePantFrontWaistDarts()
            End If

            AddLineBP(ptFSideSeam, FSideWaist)
            AddLineBP(ptFHemline, ptFSideSeam)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - 0.5 * udtSetting.HipDepth
            Select Case udtStyle.UClosure
                ' This list also gives the Decorative closure an extension, which the other fronts
                ' in this module do not.
                Case Is = eUClosure.KeyHole, eUClosure.ZipperYoke, eUClosure.CenterSeam, eUClosure.Decorative, eUClosure.SpecialCF
                    DrawCF(FMidHip, ptFHemline)
                    'draw extension
                    dpP0.X = dFExtension : dpP0.Y = ptFHemline.Y
                    dpP1.X = dFExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFExtension : dpP0.Y = ptFHemline.Y
                    dpP1.X = 0 : dpP1.Y = ptFHemline.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFExtension : dpP0.Y = FMidHip.Y
                    dpP1.X = 0 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                Case Is = eUClosure.XLargeExt
                    DrawCF(FMidHip, ptFHemline)
                    'draw extension
                    dpP0.X = dFExtension * 3 : dpP0.Y = ptFHemline.Y
                    dpP1.X = dpP0.X : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFExtension * 3 : dpP0.Y = ptFHemline.Y
                    dpP1.X = 0 : dpP1.Y = ptFHemline.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFExtension * 3 : dpP0.Y = FMidHip.Y
                    dpP1.X = 0 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                Case Else
                    AddLineBP(FMidHip, ptFHemline)
            End Select
            ' The straight part of the crotch length is measured from CfWaistPt to FMidHip, not
            ' from the raised top corner.
            LegLength = LINELENGTH(CfWaistPt, FMidHip)

            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt) + LegLength

            ' The side seam from waist to hip is always the bowed arc here; there is no
            ' contoured-fit branch.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'add filled rectangle
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'add Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'add legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            If udtStyle.PantsHemline = eBottomment.RolledCuff Then
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, 108)

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            ' The piece moves to the negated waist height less 5, and the same shift is reflected
            ' in the stored sloper offset.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y - 5
            SeparatePieces(108, dpP0)
            gdSloperYOffset = CfWaistPt.Y - 5

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'EmpireJumpsuitSlacksFront 

    ''' <summary>
    ''' Empire back with no Try block: the CB line rises from BMidHip to a top edge at
    ''' gdpBSideWaist.Y + gdSideseam, the side seam rises from the pant side waist to the same
    ''' height, and waist darts are added only for exactly one back torso dart.
    ''' </summary>
    Friend Sub EmpireJumpsuitSlacksBack()
        'Where:   PANTS
        'Purpose: Create Slacks pattern for Back
        'Calls:    EmpireBackWaistdarts(), extensions, GrainLine, OKenlargekneebackline
        'Called from: PantsBack
        'Revised: 03/11/17
        Dim dBExtension As Double

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        'get front and back extension
        GetExtensions(FExtension, dBExtension)
        ' The side waist is always 0.75 toward CB from the hip; this routine has no fit branch.
        BSideWaist.X = BSideHip.X - 0.75
        Dim ptBseam, ptCBseam As Point2d
        ' The top corners sit at the CB X -gdBodyWidth and at the global side waist X, both at the
        ' raised height.
        ptCBseam.X = -gdBodyWidth
        ptCBseam.Y = gdpBSideWaist.Y + gdSideseam
        ptBseam.X = gdpBSideWaist.X
        ptBseam.Y = gdpBSideWaist.Y + gdSideseam
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        'add waistdarts here
        If udtStyle.NumBTorsoDarts = 1 Then
            JumpsuitEmpirePantBackWaistDarts()
        End If

        AddLineBP(BSideWaist, ptBseam)
        AddLineBP(ptCBseam, ptBseam)

        ' dpP0 is the CB point at BMidHip height, the lower end of the center-back line.
        dpP0.X = -gdBodyWidth : dpP0.Y = BMidHip.Y
        Select Case udtStyle.BClosure
            Case Is = eBClosure.CenterBackSeam
                'draw CB
                DrawCB(dpP0, ptCBseam)
                'draw extension 
                dpP0.X = -gdBodyWidth : dpP0.Y = BMidHip.Y
                ' The center-back extension is a rectangle dBExtension to the left of the CB,
                ' spanning from BMidHip up to the top edge.
                dpP1.X = -gdBodyWidth - dBExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth - dBExtension : dpP0.Y = ptCBseam.Y
                dpP1.X = -gdBodyWidth - dBExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth : dpP0.Y = ptCBseam.Y
                dpP1.X = -gdBodyWidth - dBExtension : dpP1.Y = ptCBseam.Y
                AddLineBP(dpP0, dpP1)
            Case Else
                AddLineBP(dpP0, ptCBseam)
        End Select
        ' Only the vertical rise from BMidHip to the top edge is added to the crotch arc, since
        ' the CB line is vertical.
        LegLength = Math.Abs(ptCBseam.Y - BMidHip.Y)
        'add back crotch seam
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt) + LegLength

        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        'add filled rectangle
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'draw grain line
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'if greater than knee depth, draw knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        'add back legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        If udtStyle.PantsHemline = eBottomment.RolledCuff Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        ' Label 2 inside the CB and 4 below the CB waist, then seams on layer 112 before the move.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'move new CutLayer to sloper
        dpP0.X = gdBackXOffset : dpP0.Y = -CfWaistPt.Y - 5
        SeparatePieces(112, dpP0)

    End Sub 'EmpireJumpsuitSlacksBack

    ''' <summary>
    ''' Gathered front: the upper leg is swung outward by an angle from INCHtoRAD, the side points
    ''' about the outer knee pivot and the center points about the inner one. Waist points are then
    ''' lifted by side and center raises, giving extra width for gathers. The routine changes the
    ''' global gdpFSideWaist.Y and sets gdFSideseamLength, which JumpsuitGatheredPantBack reads.
    ''' </summary>
    Friend Sub JumpsuitGatheredPantFront()
        'Where:  JumpsuitGatheredPantFront
        'Purpose:  replaces the sub JumpsuitGatheredPantFront(dGW As Double) in modPants
        'Callers:  WaistPants
        'Calls:  GetFrontDartWidth, DrawMarkings, GrainLine, DartMarking, PantsFrontHemline
        'Revised:  02/01/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'get pant dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            Dim dCenterRaise, dSideRaise As Double
            Dim WaistDart As Point2d
            ' Knee height is captured before FSideWaist is reset below, so it uses the side waist
            ' height from GetPantDimensions.
            Dim dKneeLineY As Double = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            ' x and y shift to origin
            FSideWaist.X = FSideHip.X
            FSideWaist.Y = gdSideseam
            WaistDart.X = 0
            WaistDart.Y = udtSetting.RaiseWaist + gdSideseam

            ' The global is changed in place, so every call adds gdSideseam to it again.
            gdpFSideWaist.Y = gdpFSideWaist.Y + gdSideseam
            ' dSideRaise is the distance from the shifted global side waist to the reset pant side
            ' waist.
            dSideRaise = LINELENGTH(gdpFSideWaist, FSideWaist)
            ' The center raise is the CF distance from half HipDepth below the waist up to
            ' WaistDart, less that half: CfWaistPt.Y 10, HipDepth 8, RaiseWaist 1 and gdSideseam
            ' 12 give 13 - 6 - 4 = 3.
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y - 0.5 * udtSetting.HipDepth
            dCenterRaise = LINELENGTH(dpP0, WaistDart)
            dCenterRaise = dCenterRaise - 0.5 * udtSetting.HipDepth

            'pivot points at the kneeline
            SsPivotPt.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir
            SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            INPivotPt.X = FSideHip.X + FGrain - 0.5 * FHem - udtSetting.KneeCir
            INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            'find crotch points
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            dpP1.X = 0 : dpP1.Y = FCrotchPt.Y
            P0.X = FCrotchExt - 0.25 : P0.Y = FCrotchPt.Y
            FindInt(dpP0, dpP1, FCrotchPt, P0, CrotchInt)
            LocateMid(dpP1, CrotchInt, FMidHip)
            LocateMid(FCrotchPt, CrotchInt, MidCrotch)
            FMidHip.Y = FMidHip.Y + udtSetting.HipDepth / 3

            'pivot angle
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            dDartAngle = INCHtoRAD(dpP1, dpP0, 4)

            'sideseam
            LegLength = LINELENGTH(SsPivotPt, FSideWaist)
            LinePt(SsPivotPt, FSideWaist, LegLength, dDartAngle, FSideWaist)
            dpP1.X = FSideHip.X + FGrain - 0.5 * FHem - udtSetting.KneeCir : dpP1.Y = dKneeLineY
            Locate(FSideWaist, dpP1, -dSideRaise, FSideWaist)
            AddLineBP(FSideWaist, dpP1)
            ' Stored for JumpsuitGatheredPantBack, which gives its side seam this same length.
            gdFSideseamLength = LINELENGTH(FSideWaist, dpP1)

            'waistline
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            LegLength = LINELENGTH(INPivotPt, dpP0)
            LinePt(INPivotPt, dpP0, LegLength, -dDartAngle, P0)
            Locate(P0, FMidHip, -dCenterRaise, P0)
            dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y + 0.05
            AddArcBP(P0, dpP0, FSideWaist)

            'CF to fold pivot
            LegLength = LINELENGTH(INPivotPt, FMidHip)
            LinePt(INPivotPt, FMidHip, LegLength, -dDartAngle, FMidHip)
            AddLineBP(P0, FMidHip)

            'crotch seam
            dpP0.X = FCrotchExt : dpP0.Y = FCrotchPt.Y
            LegLength = LINELENGTH(INPivotPt, dpP0)
            LinePt(INPivotPt, dpP0, LegLength, -dDartAngle, P0)
            P1.X = P0.X - 0.25 : P1.Y = P0.Y + 0.1
            AddArcBP(FMidHip, P1, P0)

            'inseam to kneeline
            dpP1.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = dKneeLineY + 0.25
            dpP2.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP2.Y = dKneeLineY
            AddArcBP(P0, dpP1, dpP2)

            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'add Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'add legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            If udtStyle.PantsHemline = eBottomment.RolledCuff Then
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            'add fold
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

            'cut on fly
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, 108)

            'separate center front and side front legs
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y - 5
            SeparatePieces(108, dpP0)
            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'JumpsuitGatheredPantFront

    ''' <summary>
    ''' Gathered back with no Try block, mirroring the front with the rotation signs reversed. The
    ''' side waist is moved onto the front's gathered side seam length, so JumpsuitGatheredPantFront
    ''' must run first. The routine also adds gdSideseam again to the global gdpBSideWaist.Y.
    ''' </summary>
    Friend Sub JumpsuitGatheredPantBack()
        'Where:  JumpsuitGatheredPantFront
        'Purpose:  replaces the sub JumpsuitGatheredPantFront(dGW As Double) in modPants
        'Callers:  PantsBack
        'Calls:  GetFrontDartWidth, DrawMarkings, GrainLine, DartMarking, PantsFrontHemline
        'Revised:  06/24/17 for Version 8.0

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        'Get the points of the kneelines
        BSideWaist.X = BSideHip.X : BSideWaist.Y = gdSideseam
        Dim dSideRaise, dCenterRaise As Double
        ' Unlike the front, the knee height is taken after the reset, so it is gdSideseam -
        ' KneeDepth + SsDrop.
        Dim dKneeLineY As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        Dim WaistDart As Point2d

        ' The CB waist target lies at the CB X, RaiseWaist above gdSideseam.
        WaistDart.X = -gdBodyWidth : WaistDart.Y = udtSetting.RaiseWaist + gdSideseam

        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        'find crotch points
        dpP1.X = BCrotchPt.X + 0.25 : dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth : dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth : P0.Y = BSideHip.Y - 0.25
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        ' BMidHip is the midpoint between the CB hip point and that intersection.
        LocateMid(dpP2, CrotchInt, BMidHip)
        MidCrotch.X = MidCrotch.X + (BCrotchPt.X - CrotchInt.X) / 3

        gdpBSideWaist.Y = gdpBSideWaist.Y + gdSideseam
        dSideRaise = LINELENGTH(gdpBSideWaist, BSideWaist)

        ' Same center raise as the front, measured on the CB vertical from half HipDepth below the
        ' waist to the raised CB target.
        dpP0.X = -gdBodyWidth : dpP0.Y = CbWaistPt.Y - 0.5 * udtSetting.HipDepth
        dCenterRaise = LINELENGTH(dpP0, WaistDart)
        dCenterRaise = dCenterRaise - 0.5 * udtSetting.HipDepth

        'pivot points at the kneeline
        INPivotPt.X = BSideHip.X - BGrain - 0.5 * BHem + udtSetting.KneeCir
        INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth
        SsPivotPt.X = BSideHip.X - BGrain + 0.5 * BHem - udtSetting.KneeCir
        SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth

        'pivot angle and side seam
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = FSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        dDartAngle = INCHtoRAD(dpP1, dpP0, 4)
        LegLength = LINELENGTH(SsPivotPt, BSideWaist)
        ' The back side waist swings by the negated angle, the opposite of the front's rotation.
        LinePt(SsPivotPt, BSideWaist, LegLength, -dDartAngle, BSideWaist)
        dpP1.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP1.Y = dKneeLineY
        Locate(BSideWaist, dpP1, -dSideRaise, BSideWaist)
        ' The side waist is re-placed gdFSideseamLength from the knee point, so front and back
        ' gathered side seams have equal length.
        Locate(dpP1, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BSideWaist, dpP1)

        'waistline
        dpP0.X = -gdBodyWidth : dpP0.Y = CbWaistPt.Y
        LegLength = LINELENGTH(INPivotPt, dpP0)
        LinePt(INPivotPt, dpP0, LegLength, dDartAngle, P0)
        Locate(P0, BMidHip, -dCenterRaise, P0)
        dpP0.X = P0.X + 0.25 : dpP0.Y = P0.Y + 0.05
        AddArcBP(P0, dpP0, BSideWaist)
        LegLength = LINELENGTH(INPivotPt, BMidHip)
        LinePt(INPivotPt, BMidHip, LegLength, dDartAngle, BMidHip)
        AddLineBP(P0, BMidHip)

        'seamline 
        LegLength = LINELENGTH(INPivotPt, MidCrotch)
        LinePt(INPivotPt, MidCrotch, LegLength, dDartAngle, MidCrotch)
        P1.X = MidCrotch.X + 0.25 : P1.Y = MidCrotch.Y
        AddArcBP(MidCrotch, P1, BMidHip)
        LegLength = LINELENGTH(INPivotPt, BCrotchPt)
        LinePt(INPivotPt, BCrotchPt, LegLength, dDartAngle, BCrotchPt)
        AddLineBP(BCrotchPt, MidCrotch)

        'addseamline
        dpP1.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + 0.2
        dpP2.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth
        AddArcBP(BCrotchPt, dpP1, dpP2)
        dpP0.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth
        AddLineBP(dpP0, Ss)

        'draw grain line
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'if greater than knee depth, draw knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        ' A button-out closure adds buttons on the back side between the CB waist, side waist and
        ' hip.
        If udtStyle.LClosure = eLClosure.ButtonOutLayer Then BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)

        If udtMeas.SeatedFigure Then DrawBackHipDart(BSideWaist, BSideHip)

        'add back legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        If udtStyle.PantsHemline = eBottomment.RolledCuff Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case 1, 4
                    dpP0.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 112)
        'move new CutLayer to sloper
        dpP0.X = gdBackXOffset - 5 : dpP0.Y = -CfWaistPt.Y - 5
        SeparatePieces(112, dpP0)

    End Sub 'JumpsuitGatheredPantBack

    ''' <summary>
    ''' Overall front on layer 100 after the move: kneeline, grainline, crotch arc, a center front
    ''' that is marked rather than drawn for keyhole and zipper-yoke closures, legs and hem. The
    ''' side waist X is aligned over the hip, but no side seam above the hip or hip marking is
    ''' drawn.
    ''' </summary>
    Friend Sub OverallSlacksFront()
        'Where:    PANTS
        'Purpose:  Create Slacks pattern for Front
        'Calls:  GetPantDimensions -> SlackFrontPantLength -> GetFrontKneeline -> GrainLine -> DrawMarkings -> GetPantDartSize ->
        'DrawFrontDarts() -> DrawKneeline -> AddSeams-> DrawFrontLeg -> DrawFrontHemline -> SeparatePieces
        'Revised: 06/24/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Get Pants dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Set Front Pant Slacks Length
            SlackFrontPantLength(Ss, Inseam)
            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Only the X is aligned; it affects the hemline call and the cuff points that read
            ' FSideWaist.
            FSideWaist.X = FSideHip.X

            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            'add Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            'draw center front
            Select Case udtStyle.UClosure
                ' Keyhole and zipper-yoke closures get the CF as markings from DrawMarkings; every
                ' other closure gets a seam line.
                Case Is = eUClosure.KeyHole, eUClosure.ZipperYoke
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            'add legs
            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            If udtStyle.PantsHemline = eBottomment.RolledCuff Then
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)

                    Case 1, 4
                        dpP0.X = FSideHip.X + FGrain + 0.5 * FHem + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - 0.5 * FHem + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'OverallSlacksFront

    ''' <summary>
    ''' Waisted princess front: the center piece on layer 108 gets the CF with any extension, the
    ''' waist to the right dart leg and the panel line, while the side piece on 109 gets the waist
    ''' from the left dart leg, the side seam and the hip marking. Seams are added on the working
    ''' layers before both are moved down together.
    ''' </summary>
    Friend Sub JumpsuitPrincessSeamPantFrontForWaist()
        'Where:  modJumpsuit
        'Purpose:  add princess seam
        'Callers:  PrincessSeamPantFront
        'Calls:  GetPantDartPoint, DartWidth, GetPantDartSize, DrawFront, DrawSideFront, TendingToHipLine, 
        'DrawMarkings, FrontKneeline, HorizontalGrainline, GenericBack, SpecialMiscBack, HorizontalGrainline, SeparatePieces
        'Revised:  06/23/17 for Version 8.0
        Try
            'Get Pants dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            'Get kneeline
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            GetExtensions(FExtension, BExtension)

            'Get Dart and Waist Points
            FSideWaist.X = FSideHip.X + 0.75
            ' With NumFTorsoDarts at 0, the width from GetFrontDartWidth is kept. The width is
            ' taken after FSideWaist moved 0.75 from the hip and before a Contoured fit resets it,
            ' so both fits get the same dart width. E.g. FSideHip.X -9 makes FSideWaist.X -8.25,
            ' and FWaist 6.25 with two darts gives (8.25 - 6.25) / 2 = 1.
            Dim dDartWidth As Double = GetFrontDartWidth(FWaist, FHip)
            If udtStyle.NumFTorsoDarts > 0 Then dDartWidth = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts
            ' The dart point X is a fixed setting, DartPtHorz left of the CF, and its height is
            ' LFDartLength below the waist.
            DartPt1.X = -udtSetting.DartPtHorz : DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
            WaistRightDart.X = DartPt1.X + 0.5 * dDartWidth : WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = DartPt1.X - 0.5 * dDartWidth : WaistLeftDart.Y = CfWaistPt.Y
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'DRAW CF
            Select Case udtStyle.UClosure
                Case Is = eUClosure.KeyHole, eUClosure.ZipperYoke, eUClosure.CenterSeam, eUClosure.SpecialCF
                    DrawCF(CfWaistPt, FMidHip)
                    'draw extension    
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case Is = eUClosure.XLargeExt
                    DrawCF(CfWaistPt, FMidHip)
                    'draw extension    
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            ' The center piece's waist runs from the CF to the right dart leg, then down the leg
            ' to the dart point.
            AddLineBP(CfWaistPt, WaistRightDart)
            AddLineBP(WaistRightDart, DartPt1)
            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)
            'if greater than knee depth, draw knee line
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If

            dpP0.X = DartPt1.X : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, 108)

            'SSFront
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            ' The side piece's waist runs from the left dart leg to FSideWaist while it is still
            ' 0.75 in from the hip, before any contoured reset.
            AddLineBP(WaistLeftDart, FSideWaist)
            AddLineBP(WaistLeftDart, DartPt1)
            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    FSideWaist.X = FSideHip.X
            End Select

            Select Case udtStyle.WaistFit
                Case Is = eWaistFit.Contoured
                    AddLineBP(FSideWaist, FSideHip)
                Case Else
                    dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)

            ' The side part of the kneeline runs from the panel line X to the outer knee point and
            ' is added to the center part.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = DartPt1.X : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If

            'draw legs
            DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

            'draw hemline
            Select Case udtStyle.PantLegStyle
                Case 1, 2, 5
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, Inseam)
            End Select

            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

            ' Side-front label placed 1 right of the hip X, at the same height as the center-front
            ' label.
            dpP0.X = FSideHip.X + 1 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Side Front"
            DrawText(dpP0, 109)

            'separate center front and side front legs
            dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(108, dpP0)
            dpP0.X = -4
            SeparatePieces(109, dpP0)
            gdSloperYOffset = -CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'JumpsuitPrincessSeamPantFrontforWaist

    ''' <summary>
    ''' Waisted princess back with no Try block: the back piece on layer 112 gets the waist from CB
    ''' to the left dart leg, the CB line and the panel line, and the side back on 113 gets the
    ''' waist from the right dart leg, the side seam and the hip marking. Placement depends on the
    ''' BDarts style code.
    ''' </summary>
    Friend Sub JumpsuitPrincessSeamPantBackForWaist()
        'Get Pants dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Set Back Slacks Length
        SlackBackPantLength(Ss, Inseam)
        'Set Back Dart and Waist
        GetBackDartPoint(BUDartPoint, dpP0)
        'Get the points of the kneelines
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        BSideWaist.X = BSideHip.X - 0.75
        ' The dart width is always recomputed here: gdBodyWidth 18, BSideHip.X -9, BWaist 7 and
        ' one dart give 18 - 9 - 0.75 - 7 = 1.25.
        BWDart = (gdBodyWidth - Math.Abs(BSideHip.X) - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        ' A contoured fit puts the side waist back over the hip after the width was taken from the
        ' hip X.
        Select Case udtStyle.WaistFit
            Case Is = eWaistFit.Contoured
                BSideWaist.X = BSideHip.X
        End Select
        WaistLeftDart.X = BUDartPoint.X - 0.5 * BWDart : WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + 0.5 * BWDart : WaistRightDart.Y = CbWaistPt.Y
        DartPt1.X = BUDartPoint.X : DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        'DRAW BACK
        AddLineBP(CbWaistPt, WaistLeftDart)
        AddLineBP(WaistLeftDart, DartPt1)

        'DRAW BACK CROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        ' The CB line here is a plain line for every closure, and its straight length is added to
        ' the arc.
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = DartPt1.X : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If
        dpP0.X = CbWaistPt.X + 1 : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, 112)

        'Side Back Center Back Seam
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        AddLineBP(BSideWaist, WaistRightDart)
        AddLineBP(WaistRightDart, DartPt1)
        'add side seam marking
        Select Case udtStyle.WaistFit
            Case Is = eWaistFit.Contoured
                AddLineBP(BSideWaist, BSideHip)
            Case Else
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideHip, dpP1, BSideWaist)
        End Select
        'add filled rectangle
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = DartPt1.X : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        'DRAW BACK LEGS
        DrawPrincessPantsBackSSInseam(DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hemline
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam)
        End Select

        dpP0.X = DartPt1.X : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Side Back"
        DrawText(dpP0, 113)
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(113, colLSBack, True)

        'place all pattern pieces in their proper place
        Select Case udtStyle.BDarts
            Case 5 To 8
                dpP0.X = gdBackXOffset - 5 : dpP0.Y = -(CbWaistPt.Y + 5)
                SeparatePieces(112, dpP0)
                dpP0.X = gdSideBackXOffset - 7 : SeparatePieces(113, dpP0)
            Case Else
                dpP0.X = -15 : dpP0.Y = -(CbWaistPt.Y + 5)
                SeparatePieces(112, dpP0)
                dpP0.X = -10 : SeparatePieces(113, dpP0)
        End Select

    End Sub 'JumpsuitPrincessSeamPantBackForWaist

    ''' <summary>
    ''' Waisted culotte front: after the CF with any extension, the CF waist is leveled to the side
    ''' waist height. The side seam is tilted by HemFlare, the hem is a curve from side hem to
    ''' center hem, and the flared hem allowance is drawn only when seams are added.
    ''' </summary>
    Friend Sub JumpsuitCulottesFrontForWaist()
        'Where:  modJumpsuit
        'Purpose:  Create Pants pattern for front
        'Called by:  
        'Calls:  GetPantDimensions ->CalcOneFrontPantDartPoint -> JumpsuitFrontWaistDarts -> GetFrontDartWidth -> DrawMarkings -> 
        'GrainLine -> GrainLine -> PantsHemLine ->AddSeams -> SeparatePieces
        'Revised: 06/24/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' The culotte dimension call does not supply FMidHip, so it is set here: with
            ' CfWaistPt.Y 10, gdCrotchDepth 10, CrotchEase 1 and FCrotchHeight 0, FMidHip.Y is 10
            ' - 5.5 = 4.5.
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase) / 2 + udtSetting.FCrotchHeight

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            'Find extensions on front center lines
            GetExtensions(FExtension, BExtension)
            JumpsuitFrontWaistDarts(CfWaistPt)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Get hem flare
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            dpP1.X = 0 : dpP1.Y = 0
            ' This variant uses the HemFlare setting, while the non-waisted culottes use
            ' PantFlare.
            dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)  'opposite is negative angle
            CenterHem.X = FCrotchPt.X : CenterHem.Y = 0
            FHip = FHip + 0.5

            Select Case udtStyle.UClosure
                Case Is = eUClosure.KeyHole, eUClosure.ZipperYoke, eUClosure.CenterSeam, eUClosure.SpecialCF
                    DrawCF(CfWaistPt, FMidHip)
                    'draw extension
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case Is = eUClosure.XLargeExt
                    DrawCF(CfWaistPt, FMidHip)
                    'draw extension
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' The CF waist is leveled to the side waist height after the CF line was drawn, so the
            ' waistline is horizontal and all later offsets use the new height.
            CfWaistPt.Y = FSideWaist.Y

            'draw front waistline and flare
            AddLineBP(CfWaistPt, FSideWaist)
            'hemline marking
            dpP0.X = FSideWaist.X : dpP0.Y = 0
            LegLength = LINELENGTH(FSideWaist, dpP0)
            ' The side hem keeps the Y that the rotation gives; unlike the non-waisted culotte, it
            ' is not snapped to the hem level.
            LinePt(FSideWaist, dpP0, LegLength, -dDartAngle, FSideHem)
            'sideseam marking
            AddLineBP(FSideHem, FSideWaist)
            'filled rectangle
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
            FilledRectangleMarking(dpP0)
            'from PantsFrontHemline
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2 : dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            'add seamlines
            AddLineBP(CenterHem, FCrotchPt)
            LegLength = LINELENGTH(CfWaistPt, FMidHip)
            dpP1.X = FMidHip.X : dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt) + LegLength
            ' The hem curve bends through a point 1 in from the center hem at Y 0.
            dpP1.X = CenterHem.X - 1 : dpP1.Y = 0
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)

            ' The flared hemline and seams are added together, only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, 108)

            'separate center and side legs
            dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(108, dpP0)

            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'JumpsuitCulottesFrontForWaist

    ''' <summary>
    ''' Waisted culotte back with no Try block: back waist darts, CB with optional extension, a side
    ''' seam tilted by the same HemFlare angle, a hem curve, and a crotch seam running up from the
    ''' hem to the crotch point and curving to BMidHip.
    ''' </summary>
    Friend Sub JumpsuitCulottesBackForWaist()
        'Where:  JumpsuitDrawCulottesBack
        'Purpose:  replaces the sub PantsDrawCulottesBack in Pants
        'Callers:  PantsBack
        'Calls:  
        'Revised:  06/24/17 for Version 8.0
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'Find extensions on front center lines
        GetExtensions(FExtension, BExtension)

        'add back waist darts
        JumpsuitBackWaistDarts(CbWaistPt)

        'Get the points of the kneelines
        InseamAtKnee.X = BSideHip.X - BGrain - 0.5 * BHem - udtSetting.KneeCir
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        SsAtKnee.X = BSideHip.X - BGrain + 0.5 * BHem + udtSetting.KneeCir
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        'Get hem flare
        dpP0.X = 0 : dpP0.Y = CbWaistPt.Y
        dpP1.X = 0 : dpP1.Y = 0
        dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare) 'same as front

        Select Case udtStyle.BClosure
            Case Is = eBClosure.CenterBackSeam
                'draw CB
                DrawCB(CbWaistPt, BMidHip)
                'draw extension 
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CfWaistPt.Y
                AddLineBP(CbWaistPt, dpP0)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = BMidHip.Y
                AddLineBP(BMidHip, dpP1)
            Case Else
                AddLineBP(CbWaistPt, BMidHip)
        End Select
        ' This value is replaced before it is read, so the stored back crotch length below is the
        ' arc alone.
        LegLength = LINELENGTH(BMidHip, CbWaistPt)

        'add back side seam
        AddLineBP(CbWaistPt, BSideWaist)
        'hemline marking
        dpP0.X = BSideWaist.X : dpP0.Y = 0
        LegLength = LINELENGTH(BSideWaist, dpP0)
        LinePt(BSideWaist, dpP0, LegLength, dDartAngle, BSideHem)
        AddLineBP(BSideWaist, BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        RectangleMarking(dpP0)

        'add hemline
        CenterHem.X = -(gdBodyWidth + BCrotchExt) : CenterHem.Y = 0
        dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = 0
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        'add crotchseam
        dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = BCrotchPt.Y
        ' The crotch seam rises straight from the center hem to the crotch point before curving
        ' through a point 0.25 below BMidHip.
        AddLineBP(dpP0, BCrotchPt)
        dpP1.X = BMidHip.X : dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip)

        ' add grain line 
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = 2
        dpP1.X = -(gdBodyWidth - 2) : dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        'text
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, 112)

        If udtSetting.SeamAll > 0 Then
            DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = gdBackXOffset : dpP0.Y = -(CbWaistPt.Y + 5)
        SeparatePieces(112, dpP0)

    End Sub 'JumpsuitCulottesBackForWaist

    ''' <summary>
    ''' Historic front: uses HistoricGetPantDimensions, draws the side seam arc, hip marking,
    ''' grainline, crotch arc, legs and a straight hem between Ss and Inseam. There is no kneeline
    ''' and no cuff option. SsAtKnee is not set here, so the Y passed to the leg call is whatever an
    ''' earlier routine left.
    ''' </summary>
    Friend Sub HistoricJumpsuitSlacks()
        'Where:    PANTS
        'Purpose:  Create Slacks pattern for Front
        'Calls:  HistoricGetPantDimensions -> SlackFrontPantLength -> GetFrontKneeline ->  HippWH -> GrainLine -> GetPantDartSize ->
        'DrawFrontDarts() -> HistoricDrawKneeline -> HistoricDrawFrontLeg -> DrawFrontHemline
        'Revised: 06/24/17 for Version 8.0
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            'Get Pants dimensions
            HistoricGetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Set Front Pant Slacks Length
            SlackFrontPantLength(Ss, Inseam)

            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            'add filled rectangle
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            'add Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)

            'DRAW CROTCH ARC
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)
            'hem extension
            AddLineBP(Ss, Inseam)

            ' Seams are added on 108 before the move and before the layer change, and this routine
            ' passes False as the last argument where the others pass True.
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, False)

            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(108, dpP0)
            ChangeJumpsuitLayers(108, 100)

            gdSloperYOffset = CfWaistPt.Y

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub 'HistoricJumpsuitSlacks

    ''' <summary>
    ''' Historic back with no Try block: the side seam arc, hip marking, grainline, crotch arc,
    ''' crotch markings, legs and a straight hem, with no kneeline. Seams go on layer 112 before the
    ''' move to layer 104.
    ''' </summary>
    Friend Sub HistoricJumpsuitSlacksBack()
        'Where:    PANTS
        'Purpose:  Create Slacks pattern for Back
        'Calls:  HistoricGetPantDimensions -> SlackBackPantLength ->  HippWH ->  GrainLine -> TendingtoHipLine -> HistoricDrawKneeline - >
        'GetPantDartSize -> DrawBackDarts() -> DrawSSbackInseam -> HistoricDrawBackLeg -> DrawBackHemline
        'Revised: 06/24/17 for Version 8.0

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        HistoricGetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        'get od (open leg style) back slacks length on horizontal
        SlackBackPantLength(Ss, Inseam)

        'Get side waist
        BSideWaist.X = BSideHip.X - 0.75
        BSideWaist.Y = BSideWaist.Y

        'add filled rectangle
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideHip, dpP1, BSideWaist)
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        'draw grain line
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        'DRAW CROTCH ARC
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        'start crotch at a nice angle
        dpP0.X = BSideWaist.X - 2 : dpP0.Y = BMidHip.Y - 1
        DrawMarkings(BMidHip, dpP0)
        dpP1.X = dpP0.X : dpP1.Y = BCrotchPt.Y
        DrawMarkings(dpP0, dpP1)

        'add back legs
        DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)

        'draw hem extension
        AddLineBP(Ss, Inseam)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, False)

        dpP0.X = gdSloperXOffset : dpP0.Y = -CfWaistPt.Y
        SeparatePieces(112, dpP0)
        ChangeJumpsuitLayers(112, 104)

    End Sub 'HistoricJumpsuitSlacksBack

End Module
