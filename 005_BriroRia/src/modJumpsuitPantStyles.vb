''' <summary>
''' Drafts the lower-body pattern pieces for jumpsuit, coverall and overall styles: plain slacks,
''' waist-seamed slacks, princess-seamed, culotte, empire-line and gathered legs, each with a front
''' routine and a back routine. Every routine first calls GetPantDimensions (or
''' GetCulottePantDimensions) to refill the module-level points and measures, works out leg, knee,
''' dart and crotch points, and draws lines and arcs on the active CAD layer. It then hands the
''' layer to SeparatePieces, and in most routines to ChangeJumpsuitLayers and AddSeams. The private
''' fields are scratch state shared by all routines, and several globals pass values between them:
''' the culotte and gathered backs read gdFSideseamLength, which only their fronts set, so the front
''' should run first. Y falls from the waist toward the hem, front pieces lie at negative X from
''' center front at 0, and backs reach toward -gdBodyWidth.
''' </summary>
Module modJumpsuitPantStyles

    ''' <summary>
    ''' Filled by GetExtensions; the closure branches draw a placket rectangle this wide beside the
    ''' center line, or three times as wide for a triple placket.
    ''' </summary>
    Private FExtension As Double, BExtension As Double         'placket extensions
    Private FMidCrotch As Point2d, BMidCrotch As Point2d       'this is the point for the crotch/side hip intersection
    Private FMidHip As Point2d, BMidHip As Point2d             'translated midhip points
    Private BUDartPoint As Point2d
    Private BSideWaist As Point2d
    Private SsPivotPt As Point2d
    Private INPivotPt As Point2d
    Private InseamAtKnee As Point2d            'Location of In at KneeLine (Front)
    Private SsAtKnee As Point2d             'Location of Ss at KneeLine (Front)
    Private WaistRightDart As Point2d         'Right side of waist dart
    Private WaistLeftDart As Point2d          'Left side of waist dart
    ''' <summary>
    ''' BWDart is the back torso dart width, the back waist excess divided by NumBTorsoDarts;
    ''' InseamDiff holds a culotte's hem-to-crotch distance before it is cut down to the finished
    ''' length.
    ''' </summary>
    Private BWDart As Double, InseamDiff As Double
    Private CenterHem As Point2d
    Private FSideHem As Point2d, BSideHem As Point2d       'bottom of side seam
    ''' <summary>
    ''' Crotch is assigned only by the culotte routines (crotch depth plus ease), but the
    ''' cropped-cuff branches of other routines also read it, so they see whatever value was stored
    ''' last.
    ''' </summary>
    Private FHip As Double, FWaist As Double, BWaist As Double, SDart As Double, Crotch As Double
    ''' <summary>
    ''' dDartAngle comes from INCHtoRAD and goes to LinePt, either to swing a culotte side seam out
    ''' from the waist or to turn the upper points of a gathered leg about its knee pivots.
    ''' </summary>
    Private dDartAngle As Double, FGrain As Double, BGrain As Double, FHem As Double, BHem As Double, FDart As Double, BDart As Double
    Private FCrotchExt As Double, BCrotchExt As Double
    Private CbWaistPt As Point2d            'Back waist
    Private FSideWaist As Point2d          'Side waist point
    Private LDart1 As Point2d              'left dart location
    Private DartPt1 As Point2d             'Dart point before Base is added
    Private RDart1 As Point2d                'right dart location
    ''' <summary>
    ''' Scratch points reused by every routine. Some steps change only X and keep the previous Y, so
    ''' the order of assignments matters when editing.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private Ss As Point2d
    Private Inseam As Point2d
    ''' <summary>
    ''' Reused for arc lengths, center-line lengths and pivot-to-point distances; read it only right
    ''' after it is set.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Found by FindInt in the gathered routines, where a center or back line meets a line through
    ''' the crotch point.
    ''' </summary>
    Private CrotchInt As Point2d           'Intersection of seat and verticle line
    Private MidCrotch As Point2d           'the point between the end of the grain line and front crotch
    Private FCrotchPt As Point2d           'Front crotch point
    ''' <summary>
    ''' Scratch points used mostly by the gathered routines to hold rotated crotch and waist points.
    ''' </summary>
    Private P0 As Point2d, P1 As Point2d
    Private CfWaistPt As Point2d           'Center front waist point
    Private FSideHip As Point2d          'new side hip
    Private BSideHip As Point2d          'new side hip
    Private BCrotchPt As Point2d         'Back crotch point


    '*************************************************************************************************
    'Procedure:     JumpsuitSlacks()
    'Parameters:    none
    'Returns:       none
    'Description:   Draws Jumpsuit track pants front
    '*************************************************************************************************
    Friend Sub JumpsuitSlacks()
        ' Front failures are caught and passed to GeneralError with the method name taken from
        ' reflection, so whatever was already drawn stays on the layer and the call returns
        ' normally.
        Try

            ' Drawing starts on the lower-front layer; ChangeJumpsuitLayers moves the finished
            ' piece to uFront at the end.
            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Find Front and Back Center, Left and Right Waist, Crotch and Side Hip points
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Get Front Length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            'Set Jumpsuit Pants Waist
            Select Case udtStyle.WaistFit
                ' A regular waist fit joins side waist and side hip with a straight line.
                Case fREGULARWAIST
                    'Just draw the line
                    AddLineBP(FSideWaist, FSideHip)
                ' Any other fit bows the side through a point 0.25 above FSideHip, so the
                ' waist-to-hip curve rises slightly before meeting the hip mark.
                Case Else
                    'Draw an arc
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHip)
            End Select
            ' The hip mark is followed by a short plumb line from the side hip, 1 + HipShape long;
            ' with HipShape 0.5 it drops 1.5.
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Draw Knee Line and find the width of the knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            ' The grainline runs down the grain offset FGrain from the side hip, from hip level to
            ' 2 above Ss.Y.
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#
            DrawGrainline(dpP0, dpP1)
            ' No center-front line is drawn in this routine, so the stored front crotch length is
            ' the arc from FMidHip through FMidCrotch to FCrotchPt and nothing more.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            'set gdCrotchLength for Markings
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' Side seam and inseam are drawn from the hip and crotch points down to Ss and Inseam
            ' found earlier.
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' Cuffed hems depend on leg style. A cropped leg gets RolledCuff between the hip-mark
            ' end and a point 0.75 inside the crotch extension. Straight and flared legs get
            ' StraightLegRolledCuff. Any other style with a cuff gets no hem from here.
            If udtStyle.PantsHemline = fPANTCUFF Then
                Select Case udtStyle.PantLegStyle
                    Case fCROPPEDPANT
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FCrotchPt.Y - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case fSTRAIGHTLEG, fFLAREDPANT
                        ' The cuff starts at knee height lowered by SsDrop, on the outer side of
                        ' the grain: FSideHip.X + FGrain + FHem/2 + KneeCir. For example -9 + 4 +
                        ' 4 + 0.5 gives -0.5.
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                ' Without a cuff the plain front hemline closes the leg between Ss and Inseam.
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            ' The offset Y is the negated center-front waist height. AddSeams works on uFront, so
            ' it has to follow ChangeJumpsuitLayers.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLFront, dpP0)
            ChangeJumpsuitLayers(uLFront, uFront)
            If udtSetting.SeamAll > 0# Then AddSeams(uFront, colUFront, True)
            ' The waist height is kept in gdSloperYOffset for later placement of other pieces.
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitSlacksBack()
    'Parameters: None
    'Returns:   None
    'Description:   Draws Jumpsuit Slacks Back
    '*************************************************************************************************
    Friend Sub JumpsuitSlacksBack()

        ' The back routines have no Try block, so exceptions go to the caller instead of
        ' GeneralError.
        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Find Front and Back Center, Left and Right Waist, Crotch and Side Hip points
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get back length
        SlackBackPantLength(Ss, Inseam)
        'Calculate InseamAtKnee & SsAtKnee
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Both knee points sit KneeDepth below BSideWaist, centred on the back grain at BSideHip.X
        ' - BGrain and spaced BHem + 2 × KneeCir apart. With BHem 9 and KneeCir 0.5 the back knee
        ' is 10 wide.
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        'Draw Pants Closure
        Select Case udtStyle.ULength
            ' Only crotch-length and waist-length upper styles get a back waist line from center
            ' back to side waist here.
            Case fPANTCROTCH, fPANTWAIST
                AddLineBP(CbWaistPt, BSideWaist)
        End Select

        'Draw waist line
        Select Case udtStyle.WaistFit
            ' A regular fit uses a straight side from waist to hip, as on the front.
            Case fREGULARWAIST
                AddLineBP(BSideWaist, BSideHip)
            ' The back arc runs from hip to waist, the reverse of the front, and still bows
            ' through a point 0.25 above the side hip.
            Case Else
                'Draw an arc
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideHip, dpP1, BSideWaist)
        End Select
        ' Hip mark and plumb line of 1 + HipShape, matching the front so the side seams can be
        ' aligned.
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        ' The back grain is offset by subtracting BGrain, because the back piece extends the other
        ' way from its side hip.
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2#
        DrawGrainline(dpP0, dpP1)

        'Draw Knee Line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The back knee line uses the knee points worked out above; its length becomes the
            ' back knee width.
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'Draw Crotch
        If udtSetting.BCrotchHeight < 0 Then
            ' A negative BCrotchHeight puts BMidHip below the half-hip-depth point on the center
            ' back, so a straight segment joins that point to the top of the crotch arc.
            dpP0.X = BMidHip.X : dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth / 2.0#
            AddLineBP(dpP0, BMidHip)
        End If
        ' The back crotch length is the arc alone, because no center-back line is added to it
        ' here.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        'set gdCrotchLength for Markings
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)

        ' Back side seam and inseam from hip and crotch down to the lengths from
        ' SlackBackPantLength.
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        If udtStyle.PantsHemline = fPANTCUFF Then
            Select Case udtStyle.PantLegStyle
                Case fCROPPEDPANT
                    ' The cropped back cuff starts HipDepth + 1 below the side waist and ends at
                    ' the crotch point itself, with no 0.75 inset as on the front.
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case fSTRAIGHTLEG, fFLAREDPANT
                    ' The straight or flared back cuff starts at the inseam-side knee point
                    ' lowered by SsDrop; the mirrored signs keep it on the back's side of the
                    ' grain.
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            ' Without a cuff the plain back hemline closes the leg.
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If
        ' The back is moved by gdSloperXOffset across and by the negated front waist height down,
        ' so it lines up with the front pieces.
        dpP0.X = gdSloperXOffset : dpP0.Y = -CfWaistPt.Y

        SeparatePieces(uLBack, dpP0)
        ChangeJumpsuitLayers(uLBack, uBack)
        If udtSetting.SeamAll > 0 Then AddSeams(uBack, colUBack, True)

    End Sub
    '*************************************************************************************************
    'Procedure:     JumpsuitSlacksForWaist()
    'Parameters:    none
    'Returns:       none
    'Description:   Draws Jumpsuit track pants front
    '*************************************************************************************************
    Friend Sub JumpsuitSlacksForWaist()
        ' The waist-seam front catches errors like the other fronts and reports them through
        ' GeneralError.
        Try

            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Find Front and Back Center, Left and Right Waist, Crotch and Side Hip points
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Get Front Length
            SlackFrontPantLength(Ss, Inseam)
            'Get Extensions
            GetExtensions(FExtension, BExtension)
            'Draw Darts
            If udtStyle.NumFWaistDarts > 0 Then JumpsuitFrontWaistDarts(CfWaistPt)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            'Draw Pants Closure
            Select Case udtStyle.UClosure
                ' Seam, placket, slit and zipper closures draw the center front and a rectangle
                ' from X 0 out to FExtension, between waist and FMidHip. With FExtension 1.25 the
                ' rectangle is 1.25 wide.
                Case fCFSEAM, fCFPLACKET, fCFSLIT, fCFZIPPERED 'draw CF
                    DrawCF(CfWaistPt, FMidHip)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                ' A triple placket uses the same rectangle at three extension widths, so 1.25
                ' gives 3.75.
                Case fCFPLACKET3 'draw triple placket
                    DrawCF(CfWaistPt, FMidHip)
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                ' Without a closure the center front is one straight line from waist to FMidHip.
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            ' The waist-seam version draws the waist edge itself, from center front to side waist.
            AddLineBP(CfWaistPt, FSideWaist)
            ' The arc's middle point is set before the test so it is ready when the fit is not
            ' regular.
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            If udtStyle.WaistFit = fREGULARWAIST Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Draw Knee Line If shorter pants and find the width of the knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The knee line is drawn only for legs that reach past the knee, as in the plain
                ' slacks.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Draw Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            ' The grainline runs from hip level to 2 above the bottom of the side seam.
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#
            DrawGrainline(dpP0, dpP1)
            ' A negative FCrotchHeight lowers FMidHip below the half-hip-depth point, so a
            ' straight connector keeps the center front continuous down to the crotch arc.
            If udtSetting.FCrotchHeight < 0 Then
                dpP0.X = FMidHip.X : dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth / 2.0#
                AddLineBP(dpP0, FMidHip)
            End If
            ' Here the center-front line is part of the piece, so the crotch length adds its
            ' length to the arc length.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            'set gdCrotchLength for Markings
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt) + LINELENGTH(CfWaistPt, FMidHip)
            'Pant SS and Inseam
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' The cuff choice matches the plain slacks front.
            If udtStyle.PantsHemline = fPANTCUFF Then
                Select Case udtStyle.PantLegStyle
                    Case fCROPPEDPANT
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The cropped cuff end uses the shared Crotch field, which only the
                        ' culotte routines assign, less FCrotchExt.
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case fSTRAIGHTLEG, fFLAREDPANT
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                ' Without a cuff the plain front hemline is drawn.
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If
            'Add text
            dpP0.X = FSideHip.X / 2
            ' The label goes halfway across the piece and one below the front dart length.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            ' DrawText reads the global piece name, so it is set just before each call.
            gsPieceName = "Pants Front"
            DrawText(dpP0, uLFront)

            ' Seams are added on the lower-front layer before SeparatePieces, and there is no
            ' layer change, unlike the plain slacks.
            If udtSetting.SeamAll > 0 Then AddSeams(uLFront, colLFront, True)
            ' The piece is lowered 5 more than in the plain slacks, keeping it clear of the bodice
            ' drawn above.
            dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(uLFront, dpP0)
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitSlacksBackForWaist()
    'Parameters: None
    'Returns:   None
    'Description:   Draws Jumpsuit Slacks Back
    '*************************************************************************************************
    Friend Sub JumpsuitSlacksBackForWaist()

        ' Back drawing for the waist-seam version; without a Try, errors go to the caller.
        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Find Front and Back Center, Left and Right Waist, Crotch and Side Hip points
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get ss and inseam
        SlackBackPantLength(Ss, Inseam)
        'Get extensions
        GetExtensions(FExtension, BExtension)
        'Draw Darts
        If udtStyle.NumBWaistDarts > 0 Then JumpsuitBackWaistDarts(CbWaistPt)
        'GetBackKnee Line
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Knee points are centred on the back grain and spaced BHem + 2 × KneeCir apart, as in the
        ' other backs.
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' The back waist edge is always drawn here, whatever the upper length.
        AddLineBP(CbWaistPt, BSideWaist)
        Select Case udtStyle.BClosure
            ' A center-back seam gets DrawCB and a rectangle BExtension wide to the left of
            ' CbWaistPt, down to BMidHip.
            Case fCBSEAM
                DrawCB(CbWaistPt, BMidHip)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CfWaistPt.Y
                AddLineBP(CbWaistPt, dpP0)
                dpP0.X = CbWaistPt.X - BExtension : dpP0.Y = CbWaistPt.Y
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP1.X = CbWaistPt.X - BExtension : dpP1.Y = BMidHip.Y
                AddLineBP(BMidHip, dpP1)
            ' With no center-back seam, a single line joins waist and BMidHip.
            Case Else
                AddLineBP(CbWaistPt, BMidHip)
        End Select
        'draw waist line
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        ' Same side-hip curve rule as the other backs: straight for a regular fit, otherwise an
        ' arc 0.25 above the hip.
        If udtStyle.WaistFit = fREGULARWAIST Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideHip, dpP1, BSideWaist)
        End If
        ' Hip mark and plumb line, 1 + HipShape long.
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        ' Back grainline from hip level to 2 above the bottom of the side seam.
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2#
        DrawGrainline(dpP0, dpP1)
        'Draw Knee Line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The back knee is drawn only when the leg passes the knee.
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'Draw Crotch
        If udtSetting.BCrotchHeight < 0 Then
            ' A negative BCrotchHeight adds a straight connector from half hip depth to BMidHip.
            dpP0.X = BMidHip.X : dpP0.Y = CbWaistPt.Y - udtSetting.HipDepth / 2.0#
            AddLineBP(dpP0, BMidHip)
        End If
        ' The center-back line is drawn in this version, so its length is added to the arc.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        'set gdCrotchLength for Markings
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt) + LINELENGTH(CbWaistPt, BMidHip)

        ' Back side seam and inseam.
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        ' Cuff handling matches JumpsuitSlacksBack.
        If udtStyle.PantsHemline = fPANTCUFF Then
            Select Case udtStyle.PantLegStyle
                Case fCROPPEDPANT
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case fSTRAIGHTLEG, fFLAREDPANT
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If
        ' The plain hem is tested separately instead of with Else; the result is the same, a plain
        ' hem only when there is no cuff.
        If Not udtStyle.PantsHemline = fPANTCUFF Then DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        ' The label sits 2 inside the back center at -gdBodyWidth and 4 below the waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, uLBack)
        ' Seams are added on the lower-back layer before SeparatePieces, with no layer change.
        If udtSetting.SeamAll > 0 Then AddSeams(uLBack, colLBack, True)
        ' The back is lowered 5 more than the front waist height, matching the waist-seam front.
        dpP0.X = gdSloperXOffset : dpP0.Y = -(CfWaistPt.Y + 5)
        SeparatePieces(uLBack, dpP0)
    End Sub
    '*************************************************************************************************
    'Procedure:     CoverallSlacks()
    'Parameters:    none
    'Returns:       none
    'Description:   Draws Jumpsuit track pants front
    '*************************************************************************************************
    Friend Sub CoverallSlacks()
        ' The coverall front draws no waist edge or center front; those come from the parts it
        ' joins.
        Try

            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Find Front and Back Center, Left and Right Waist, Crotch and Side Hip points
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Get Front Length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Drawing starts at the hip mark and its plumb line of 1 + HipShape.
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Draw Knee Line and find the width of the knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The knee line and knee width are kept only for legs longer than the knee
                ' threshold.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Draw Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            ' Front grainline at FSideHip.X + FGrain, down to 2 above Ss.
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#
            DrawGrainline(dpP0, dpP1)

            ' The arc length is kept in LegLength so the center-front line length can be added to
            ' it.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            'set gdCrotchLength for Markings
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' Front side seam and inseam.
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' Cuffed hems follow the same leg-style choice as the plain slacks.
            If udtStyle.PantsHemline = fPANTCUFF Then
                Select Case udtStyle.PantLegStyle
                    Case fCROPPEDPANT
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The cropped cuff end again uses the shared Crotch field.
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case fSTRAIGHTLEG, fFLAREDPANT
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)

                End Select
            Else
                ' A plain hem is drawn only for straight, cropped and dropped-seat legs; a flared
                ' leg without a cuff gets no hemline from this routine.
                Select Case udtStyle.PantLegStyle
                    Case fSTRAIGHTLEG, fCROPPEDPANT, fDROPPEDSEATPANT
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                End Select
            End If
            ' The offset, layer change and seams follow the plain slacks front, with seams added
            ' on uFront after the move.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLFront, dpP0)
            ChangeJumpsuitLayers(uLFront, uFront)
            If udtSetting.SeamAll > 0# Then AddSeams(uFront, colUFront, True)
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: CoverallSlacksBack()
    'Parameters: None
    'Returns:   None
    'Description:   Draws Jumpsuit Slacks Back
    '*************************************************************************************************
    Friend Sub CoverallSlacksBack()

        ' Back coverall drawing without a Try block.
        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Find Front and Back Center, Left and Right Waist, Crotch and Side Hip points
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get back length
        SlackBackPantLength(Ss, Inseam)
        'Calculate InseamAtKnee & SsAtKnee
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Knee points: grain line ± (BHem/2 + KneeCir) at KneeDepth below the side waist.
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' The upper style is matched on its display text, not a numeric code.
        Select Case udtStyleText.UStyle
            ' Overalls skip the side hip mark and its plumb line; every other upper style gets
            ' both.
            Case "Overalls"
            Case Else
                FilledRectangleMarking(BSideHip)
                dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                AddLineBP(BSideHip, dpP1)
        End Select

        ' Back grainline from hip level to 2 above Ss.
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2#
        DrawGrainline(dpP0, dpP1)
        'Draw Knee Line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' Back knee line when the leg passes the knee.
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        'crotch
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' The arc length is kept so the center-back line length can be added to give the full back
        ' crotch length.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        ' Back side seam and inseam.
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)
        ' Cuffs as in the other backs: RolledCuff for cropped legs, StraightLegRolledCuff for
        ' straight and flared legs.
        If udtStyle.PantsHemline = fPANTCUFF Then
            Select Case udtStyle.PantLegStyle
                Case fCROPPEDPANT
                    dpP0.X = BSideHip.X : dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1)
                    dpP1.X = BCrotchPt.X : dpP1.Y = BCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case fSTRAIGHTLEG, fFLAREDPANT
                    dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        End If
        ' Without a cuff, only straight, cropped and dropped-seat legs get a plain back hemline,
        ' as on the coverall front.
        If Not udtStyle.PantsHemline = fPANTCUFF Then
            Select Case udtStyle.PantLegStyle
                Case fSTRAIGHTLEG, fCROPPEDPANT, fDROPPEDSEATPANT
                    DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            End Select
        End If
        ' The coverall back is placed by gdBackXOffset instead of gdSloperXOffset.
        dpP0.X = gdBackXOffset : dpP0.Y = -CfWaistPt.Y
        SeparatePieces(uLBack, dpP0)
        ChangeJumpsuitLayers(uLBack, uBack)
        If udtSetting.SeamAll > 0 Then AddSeams(uBack, colUBack, True)
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitPrincessSeamPantFront()
    'Parameters: None
    'Returns:   None
    'Description: Draws the front of the jumpsuit pant with a princess seam for the sheath
    '*************************************************************************************************
    Friend Sub JumpsuitPrincessSeamPantFront()
        ' Width of one front torso dart at the waist.
        Dim dWaistDifference As Double
        ' WaistDartCenter is the princess line's waist point from GetFrontDartPoint, later lowered
        ' to the dart tip.
        Dim WaistDartCenter As Point2d, BustDartPoint As Point2d
        ' Errors here go to GeneralError like the other fronts.
        Try
            'Get the dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Calculate the SS and Inseam pant length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            'Get the dart point for the center dart
            GetFrontDartPoint(BustDartPoint, WaistDartCenter)
            'Get the front dart width
            dWaistDifference = GetFrontDartWidth(FWaist, FHip)
            ' The side waist is moved 0.75 in from the side hip, which narrows the waist that the
            ' darts must take up.
            FSideWaist.X = FSideHip.X + 0.75
            ' With torso darts, the width is the excess of the moved side waist over FWaist,
            ' shared evenly. Side waist at X -8.75, FWaist 7.75 and two darts give (8.75 - 7.75) /
            ' 2 = 0.5 each.
            If udtStyle.NumFTorsoDarts > 0 Then dWaistDifference = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts
            ' The dart tip is LFDartLength below the center-front waist, on the dart's vertical
            ' line.
            WaistDartCenter.Y = CfWaistPt.Y - udtSetting.LFDartLength
            ' Each dart leg sits half the dart width either side of the center at waist height, so
            ' a 0.5 dart puts the legs 0.25 each side.
            WaistRightDart.X = WaistDartCenter.X + dWaistDifference / 2
            WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = WaistDartCenter.X - dWaistDifference / 2
            WaistLeftDart.Y = CfWaistPt.Y

            'draw center front
            gActiveCAD.SetLayer(-1, uLFront)
            ' The center-front piece is drawn on the lower-front layer and the side-front piece on
            ' uLSFront.
            gActiveCAD.SetColor(-1, colLFront)
            'Draw the waist dart
            AddLineBP(WaistRightDart, WaistDartCenter)
            'Draw the crotch
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Front crotch length is the center-front line plus the arc.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The princess line runs straight down from the dart tip to the level of Ss and forms
            ' the outer edge of the center-front piece.
            dpP1.X = WaistDartCenter.X : dpP1.Y = Ss.Y
            AddLineBP(WaistDartCenter, dpP1)
            ' The center piece's knee line runs from the inseam knee point to the princess line at
            ' knee height lowered by SsDrop.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = WaistDartCenter.X : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If

            'draw side front
            gActiveCAD.SetLayer(-1, uLSFront)
            ' Everything from here to the next layer change belongs to the side-front piece.
            gActiveCAD.SetColor(-1, colLSFront)
            'Draw the side front dart
            AddLineBP(WaistLeftDart, WaistDartCenter)
            'Draw the Side Hip to SS line
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' The side waist curve uses the moved side waist, so its top starts 0.75 inside the
            ' hip line.
            If udtStyle.WaistFit = fREGULARWAIST Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If
            ' Hip mark and plumb line on the side-front piece.
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            ' The same princess line is drawn again on the side layer so each piece has its own
            ' closed edge.
            dpP1.X = WaistDartCenter.X : dpP1.Y = Ss.Y
            AddLineBP(WaistDartCenter, dpP1)
            ' The side piece's knee segment runs from the princess line to SsAtKnee.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP1.X = WaistDartCenter.X : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                ' The knee width is the sum of both pieces' segments, so the value stored above is
                ' extended, not replaced.
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If
            'Now draw the rest of the pant
            DrawPrincessPantsFrontSSInseam(WaistDartCenter, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem,
                       Ss, Inseam, SsAtKnee.Y)
            ' The princess hem helper gets the dart point so it can split the hem at the princess
            ' line.
            DrawPrincessPantsFrontHemline(WaistDartCenter, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
            ' The center-front piece is moved by the negated waist height.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLFront, dpP0)
            ' GetSeparatePiecesFrontOffset supplies the side piece's X offset; its Y is set again
            ' on the next line so both pieces share the same vertical shift.
            GetSeparatePiecesFrontOffset(dpP0)
            dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLSFront, dpP0)
            ' In the princess routines the stored sloper offset is the negated waist height.
            gdSloperYOffset = -CfWaistPt.Y
            ' Both layers are moved to their final layers before seams are added on those final
            ' layers.
            ChangeJumpsuitLayers(uLFront, uFront)
            ChangeJumpsuitLayers(uLSFront, uSFront)

            If udtSetting.SeamAll > 0# Then AddSeams(uFront, colUFront, True)
            If udtSetting.SeamAll > 0# Then AddSeams(uSFront, colUSFront, True)
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitPrincessSeamPantBack()
    'Parameters: None
    'Returns:   None
    'Description: Draws the back of the jumpsuit slacks with a princess seam
    '*************************************************************************************************
    Friend Sub JumpsuitPrincessSeamPantBack()

        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the ss and inseam pant length
        SlackBackPantLength(Ss, Inseam)
        'Get the Back Dart Point
        GetBackDartPoint(BUDartPoint, dpP0)
        'Calculate InseamAtKnee & SsAtKnee
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Back knee points centred on the back grain, BHem + 2 × KneeCir apart.
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        'get the waist difference for the bodice and calculate the waist dart width
        BSideWaist.X = BSideHip.X - 0.75
        ' The back waist span from -gdBodyWidth to the moved side waist, less BWaist, is shared
        ' among the torso darts. With gdBodyWidth 20, BSideHip.X -10 and BWaist 7.75, one dart is
        ' 20 - 10 - 0.75 - 7.75 = 1.5 wide.
        If udtStyle.NumBTorsoDarts > 0 Then BWDart = (gdBodyWidth - Math.Abs(BSideHip.X) - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        ' The dart legs sit half the dart width either side of BUDartPoint at waist height, so 1.5
        ' puts them 0.75 each side.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2 : WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + BWDart / 2 : WaistRightDart.Y = CbWaistPt.Y
        'The back dart waist point + 1/2 the waist dart width= the waist dart
        Dim BDartPt2 As Point2d
        ' The back dart tip is LBDartLength below the center-back waist, directly under
        ' BUDartPoint.
        BDartPt2.X = BUDartPoint.X : BDartPt2.Y = CbWaistPt.Y - udtSetting.LBDartLength
        'draw the main part of the back
        gActiveCAD.SetLayer(-1, uLBack)
        ' The main back piece is drawn on the lower-back layer; the side back goes on uLSBack.
        gActiveCAD.SetColor(-1, colLBack)

        'Draw the waist dart
        AddLineBP(WaistLeftDart, BDartPt2)
        'Draw the crotch
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' Back crotch length is the center-back line plus the arc.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        ' The princess line runs straight down from the dart tip to the level of Ss.
        dpP1.X = BDartPt2.X : dpP1.Y = Ss.Y
        AddLineBP(BDartPt2, dpP1)
        ' The main piece's knee segment ends at the princess line, at knee height lowered by
        ' SsDrop.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP1.X = BDartPt2.X : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If
        'draw the side back
        gActiveCAD.SetLayer(-1, uLSBack)
        ' From here on the drawing belongs to the side-back piece.
        gActiveCAD.SetColor(-1, colLSBack)
        'Draw the Side Back dart
        AddLineBP(WaistRightDart, BDartPt2)
        'Draw the Side Hip to Ss line
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        ' The side-hip curve uses the side waist moved 0.75 toward center back.
        If udtStyle.WaistFit = fREGULARWAIST Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideHip, dpP1, BSideWaist)
        End If
        ' Hip mark and plumb line on the side-back piece.
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        ' The princess line is repeated on the side layer so the side back is closed along it.
        dpP1.X = BDartPt2.X : dpP1.Y = Ss.Y
        AddLineBP(BDartPt2, dpP1)
        ' The side-back knee segment is added to the main piece's knee width.
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            dpP0.X = BDartPt2.X : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If

        'Now draw the rest of the pant
        DrawPrincessPantsBackSSInseam(BDartPt2, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem,
            Ss, Inseam, SsAtKnee.Y)
        ' The princess back hem helper splits the hem at the dart point.
        DrawPrincessPantsBackHemline(BDartPt2, Ss, Inseam, BSideHip)

        ' Both back pieces share the same vertical shift, the negated center-back waist height.
        dpP0.X = gdBackXOffset : dpP0.Y = -CbWaistPt.Y
        SeparatePieces(uLBack, dpP0)
        ' Only X changes here, so the side back keeps the Y set just above.
        dpP0.X = gdSideBackXOffset
        SeparatePieces(uLSBack, dpP0)
        ' Layers change before seams, which are then added on the final layers.
        ChangeJumpsuitLayers(uLBack, uBack)
        ChangeJumpsuitLayers(uLSBack, uSBack)

        If udtSetting.SeamAll > 0# Then AddSeams(uBack, colUBack, True)
        If udtSetting.SeamAll > 0# Then AddSeams(uSBack, colUSBack, True)
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitCulottesFront()
    'Parameters: None
    'Returns:   None
    'Description: Draws the front of the jumpsuit culotte front
    '*************************************************************************************************
    Friend Sub JumpsuitCulottesFront()
        ' The culotte front catches errors and reports them through GeneralError.
        Try
            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Get the dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'calculate the dart point
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Extensions are needed before any closure branch draws a placket.
            GetExtensions(FExtension, BExtension)
            ' Crotch is crotch depth plus ease, for example 10 + 0.75 = 10.75; the culotte back
            ' and some cropped cuffs elsewhere read this field later.
            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' The center hem starts on the line Y 0 under the front crotch point.
            CenterHem.X = FCrotchPt.X : CenterHem.Y = 0
            ' The culotte sets its own FMidHip, half of Crotch below the waist adjusted by
            ' FCrotchHeight: a 30 waist with Crotch 10.75 and height 0 gives 24.625.
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - Crotch / 2 + udtSetting.FCrotchHeight
            gdFWaistLength = FWaist 'set for markings

            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y : dpP1.X = 0 : dpP1.Y = 0
            ' The flare is turned into an angle over the vertical from the center-front waist down
            ' to Y 0; LinePt uses it to swing the side seam out.
            dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

            'Draw Hemline
            InseamDiff = LINELENGTH(CenterHem, FCrotchPt)
            ' The center hem is moved toward the crotch point by the surplus over PantsFinLength.
            ' With a 28 drop and a finished length of 10 it moves 18, so 10 remains.
            Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)
            dpP0.X = FSideWaist.X : dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)
            ' The plumb line from the side waist to the hem level is turned by the negative flare
            ' angle to give the flared side hem. Its Y is then set to the center hem's Y so the
            ' hem stays level.
            LinePt(FSideWaist, dpP0, LegLength, -dDartAngle, FSideHem)
            FSideHem.Y = CenterHem.Y

            AddLineBP(FSideHem, FSideWaist)
            ' The front side seam length is saved globally; the culotte back uses it to match its
            ' side seam, so this front must run first.
            gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)
            'Add side dimension
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
            ' The hip mark lies HipDepth down the slanted side seam from the side waist.
            FilledRectangleMarking(dpP0)
            'Draw Grainline
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 2
            ' The grainline sits halfway between center front and side hip, from 2 below the waist
            ' to 2 above the hem.
            dpP1.X = FSideHip.X / 2 : dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            'jumpsuit culottes front draw crotch
            dpP1.X = FMidHip.X : dpP1.Y = FMidHip.Y - 0.25
            ' A shallow crotch arc dips 0.25 below FMidHip in place of the FMidCrotch control
            ' point used by the slacks.
            AddArcBP(FMidHip, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)
            ' Closure branches as in the waist-seam slacks; plain closures draw one center-front
            ' line.
            Select Case udtStyle.UClosure
                Case fCFSEAM, fCFPLACKET, fCFSLIT, fCFZIPPERED
                    DrawCF(CfWaistPt, FMidHip)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case fCFPLACKET3
                    DrawCF(CfWaistPt, FMidHip)
                    dpP0.X = FExtension * 3 : dpP0.Y = CfWaistPt.Y

                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension * 3 : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            ' The crotch length adds the center-front line to the shallow arc length stored just
            ' above.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The culotte inseam is one straight line from the center hem up to the crotch point.
            AddLineBP(CenterHem, FCrotchPt)
            AddLineBP(CenterHem, FSideHem)
            ' The straight hem length is kept globally.
            gdFHemline = LINELENGTH(CenterHem, FSideHem)

            'Draw Knee Line If shorter pants and find the width of the knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The knee line is drawn only for culottes longer than the knee threshold.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' The label sits 4 inside center front and 4 below the waist.
            dpP0.X = -4 : dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Pant Front" 'Sheath does not have an Overlay
            DrawText(dpP0, uLFront)

            ' The offset and layer change match the plain slacks front, with seams added after the
            ' move.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLFront, dpP0)
            ChangeJumpsuitLayers(uLFront, uFront)
            If udtSetting.SeamAll > 0# Then AddSeams(uFront, colUFront, True)
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitCulottesBack()
    'Parameters: None
    'Returns:   None
    'Description: Draws the back of the jumpsuit culotte front
    '*************************************************************************************************
    Friend Sub JumpsuitCulottesBack()
        ' The culotte back has no Try block.
        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'calculate the dart point
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        ' Crotch is worked out again here, so the back does not depend on the front for it.
        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' BMidHip lies BCrotchWidth from center back and half of Crotch below the waist, adjusted
        ' by BCrotchHeight.
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight
        gdBWaistLength = BWaist 'set for markings

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Back knee points, grain ± (BHem/2 + KneeCir).
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        dpP0.X = 0 : dpP0.Y = CfWaistPt.Y : dpP1.X = 0 : dpP1.Y = 0
        ' The same flare angle as the front, taken over the center-front waist height.
        dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)

        ' The back center hem starts on Y 0, BCrotchExt out from center back.
        CenterHem.X = CbWaistPt.X - BCrotchExt : CenterHem.Y = 0
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        ' The center hem is pulled toward the crotch point until PantsFinLength remains, as on the
        ' front.
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)
        dpP0.X = BSideWaist.X : dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)
        ' The back swings by the positive angle, the mirror of the front, because the back flares
        ' the other way.
        LinePt(BSideWaist, dpP0, LegLength, dDartAngle, BSideHem)
        BSideHem.Y = CenterHem.Y
        ' The side waist is moved along the seam until its distance from the hem equals the front
        ' side seam length, so both side seams match when sewn.
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BSideWaist, BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        ' The back hip mark is an open rectangle, HipDepth down the side seam.
        RectangleMarking(dpP0)
        ' Straight inseam from center hem to crotch point, then a straight hem to the side.
        AddLineBP(CenterHem, BCrotchPt)
        AddLineBP(BSideHem, CenterHem)
        gdBHemline = LINELENGTH(CenterHem, BSideHem)
        'Sheath pants back draw crotch
        AddLineBP(BMidHip, CbWaistPt)
        ' The center-back line length is kept for the crotch total.
        LegLength = LINELENGTH(BMidHip, CbWaistPt)
        dpP1.X = BMidHip.X : dpP1.Y = BMidHip.Y - 0.25
        ' The back crotch arc runs from the crotch point and dips 0.25 below BMidHip.
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength
        ' The grainline sits 2 in from center back, from 2 above the hem to 2 below the waist.
        dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2 : dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)
        'Draw Knee Line If shorter pants and find the width of the knee
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The back knee line is drawn only when the culotte passes the knee.
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        dpP0.X = CbWaistPt.X + 2 : dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Back" 'Sheath does not have overlay
        DrawText(dpP0, uLBack)
        ' The back is placed by gdSloperXOffset and the negated front waist height.
        dpP0.X = gdSloperXOffset : dpP0.Y = -CfWaistPt.Y
        SeparatePieces(uLBack, dpP0)
        ChangeJumpsuitLayers(uLBack, uBack)
        If udtSetting.SeamAll > 0# Then AddSeams(uBack, colUBack, True)
    End Sub
    '*************************************************************************************************
    'Procedure: EmpireJumpsuitSlacksFront()
    'Parameters: None
    'Returns:   None
    'Description: Draws the jumpsuit slack pant with an empire waistline
    '*************************************************************************************************
    Friend Sub EmpireJumpsuitSlacksFront()
        ' ExtensionPt and SidePoint lie on the raised empire line, at center front and at the side
        ' waist.
        Dim ExtensionPt As Point2d, SidePoint As Point2d
        Dim dFrontExtension As Double
        ' Errors are reported through GeneralError like the other fronts.
        Try
            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Get the dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Calculate the SS and Inseam pant length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' Only the front extension is needed here; it is kept in a local, not in FExtension.
            GetExtensions(dFrontExtension, BExtension)

            ' The empire line sits gdSideseam above the global front side waist: at X 0 for center
            ' front and at the side waist's X for SidePoint.
            ExtensionPt.X = 0 : ExtensionPt.Y = gdpFSideWaist.Y + gdSideseam
            SidePoint.X = gdpFSideWaist.X : SidePoint.Y = gdpFSideWaist.Y + gdSideseam
            ' Empire front darts are drawn only when there are torso darts.
            If udtStyle.NumFTorsoDarts > 0 Then JumpsuitEmpirePantFrontWaistDarts()
            ' The side seam is carried up from the pant side waist to the empire line, then along
            ' it to center front.
            AddLineBP(SidePoint, FSideWaist)
            AddLineBP(ExtensionPt, SidePoint)
            'draw closure
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y - udtSetting.HipDepth / 2.0#
            ' Elastic is treated like a seam here: the center front and placket run from FMidHip
            ' up to the empire line.
            Select Case udtStyle.UClosure
                ' The placket rectangle spans X 0 to the extension, between the empire line and
                ' FMidHip; its three edges are drawn separately.
                Case fCFSEAM, fCFPLACKET, fCFSLIT, fCFZIPPERED, fELASTIC
                    DrawCF(FMidHip, ExtensionPt)
                    dpP0.X = dFrontExtension : dpP0.Y = ExtensionPt.Y
                    dpP1.X = dFrontExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFrontExtension : dpP0.Y = ExtensionPt.Y
                    dpP1.X = 0 : dpP1.Y = ExtensionPt.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFrontExtension : dpP0.Y = FMidHip.Y
                    dpP1.X = 0 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                ' A triple placket uses three extension widths, with the same three edges.
                Case fCFPLACKET3
                    DrawCF(FMidHip, ExtensionPt)
                    dpP0.X = dFrontExtension * 3 : dpP0.Y = ExtensionPt.Y
                    dpP1.X = dpP0.X : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFrontExtension * 3 : dpP0.Y = ExtensionPt.Y
                    dpP1.X = 0 : dpP1.Y = ExtensionPt.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = dFrontExtension * 3 : dpP0.Y = FMidHip.Y
                    dpP1.X = 0 : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                ' Plain closures draw center front straight from FMidHip up to the empire line.
                Case Else
                    AddLineBP(FMidHip, ExtensionPt)
            End Select
            LegLength = LINELENGTH(CfWaistPt, FMidHip)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' The crotch length adds the waist-to-FMidHip center length to the arc.
            gdFCrotchLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt) + LegLength
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' The waist-to-hip side curve follows the usual fit rule.
            If udtStyle.WaistFit = fREGULARWAIST Then
                AddLineBP(FSideWaist, FSideHip)
            Else
                AddArcBP(FSideWaist, dpP1, FSideHip)
            End If
            ' Hip mark and plumb line.
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            'Draw Knee Line If shorter pants and find the width of the knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' Knee line only when the leg passes the knee threshold.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Draw Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            ' Front grainline from hip level to 2 above Ss.
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#
            DrawGrainline(dpP0, dpP1)

            ' Front side seam and inseam.
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' The cuff choice is as in the other fronts; without a cuff, only straight, cropped
            ' and dropped-seat legs get a hemline.
            If udtStyle.PantsHemline = fPANTCUFF Then
                Select Case udtStyle.PantLegStyle
                    Case fCROPPEDPANT
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The cropped cuff end uses the shared Crotch field.
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case fSTRAIGHTLEG, fFLAREDPANT
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Select Case udtStyle.PantLegStyle
                    Case fSTRAIGHTLEG, fCROPPEDPANT, fDROPPEDSEATPANT
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                End Select
            End If
            'Add text
            dpP0.X = FSideHip.X / 2
            ' The label goes halfway across and one below the dart length.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, uLFront)

            ' Seams are added on the lower-front layer before moving it, with no layer change.
            If udtSetting.SeamAll > 0 Then AddSeams(uLFront, colLFront, True)
            ' Both the piece and the stored offset are shifted 5 further down.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y - 5
            SeparatePieces(uLFront, dpP0)
            gdSloperYOffset = CfWaistPt.Y - 5
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: EmpireJumpsuitSlacksBack()
    'Parameters: None
    'Returns:   None
    'Description: Draws the back of the jumpsuit slack
    '*************************************************************************************************
    Friend Sub EmpireJumpsuitSlacksBack()
        ' Back empire line points: back center at -gdBodyWidth and the side waist's X.
        Dim ExtensionPt As Point2d, SidePoint As Point2d
        Dim dBackExtension As Double

        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get ss and inseam
        SlackBackPantLength(Ss, Inseam)
        ' Only the back extension is needed, kept in a local.
        GetExtensions(FExtension, dBackExtension)
        ' The back empire line sits gdSideseam above the global back side waist.
        ExtensionPt.X = -gdBodyWidth : ExtensionPt.Y = gdpBSideWaist.Y + gdSideseam
        SidePoint.X = gdpBSideWaist.X : SidePoint.Y = gdpBSideWaist.Y + gdSideseam
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Back knee points, grain ± (BHem/2 + KneeCir).
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        ' Empire back darts are drawn only when there is exactly one back torso dart.
        If udtStyle.NumBTorsoDarts = 1 Then JumpsuitEmpirePantBackWaistDarts()
        ' The back side is carried up to the empire line and across to the back center.
        AddLineBP(BSideWaist, SidePoint)
        AddLineBP(ExtensionPt, SidePoint)

        ' The closure runs up the back center at -gdBodyWidth from BMidHip height.
        dpP0.X = -gdBodyWidth : dpP0.Y = BMidHip.Y
        'draw closure
        Select Case udtStyle.BClosure
            Case fCBSEAM
                ' A center-back seam gets DrawCB plus a rectangle dBackExtension wide outside the
                ' back center; its three edges are drawn one by one.
                DrawCB(dpP0, ExtensionPt)
                dpP0.X = -gdBodyWidth : dpP0.Y = BMidHip.Y
                dpP1.X = -gdBodyWidth - dBackExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth - dBackExtension : dpP0.Y = ExtensionPt.Y
                dpP1.X = -gdBodyWidth - dBackExtension : dpP1.Y = BMidHip.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth : dpP0.Y = ExtensionPt.Y
                dpP1.X = -gdBodyWidth - dBackExtension : dpP1.Y = ExtensionPt.Y
                AddLineBP(dpP0, dpP1)
            ' Without a seam, one straight line runs up the back center.
            Case Else
                AddLineBP(dpP0, ExtensionPt)
        End Select
        ' The center-back length is the vertical rise from BMidHip to the empire line; the crotch
        ' arc length is added to it.
        LegLength = Math.Abs(ExtensionPt.Y - BMidHip.Y)
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        gdBCrotchLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt) + LegLength
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        ' Same side-hip curve rule as the other backs.
        If udtStyle.WaistFit = fREGULARWAIST Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            AddArcBP(BSideHip, dpP1, BSideWaist)
        End If
        ' Hip mark and plumb line.
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        ' Back grainline from hip level to 2 above Ss.
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2#
        DrawGrainline(dpP0, dpP1)
        'Draw Knee Line If shorter pants and find the width of the knee
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' Back knee line when the leg passes the knee threshold.
            DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        ' Back side seam and inseam.
        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        If udtStyle.PantsHemline = fPANTCUFF Then
            Select Case udtStyle.PantLegStyle
                Case fCROPPEDPANT
                    ' This cropped cuff takes its start height from the front side hip and ends at
                    ' the front crotch point.
                    dpP0.X = BSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FCrotchPt.X : dpP1.Y = FCrotchPt.Y
                    RolledCuff(dpP0, Ss, dpP1, Inseam)
                Case fSTRAIGHTLEG, fFLAREDPANT
                    ' These cuff points are at plain knee height with no SsDrop, and the ± signs
                    ' on BHem/2 and KneeCir are swapped compared with the other backs.
                    dpP0.X = BSideHip.X - BGrain + BHem / 2 - udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth
                    dpP1.X = BSideHip.X - BGrain - BHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth
                    StraightLegRolledCuff(dpP0, Ss, Inseam)
            End Select
        Else
            ' Without a cuff the plain back hemline is drawn.
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        End If
        ' The label sits 2 inside the back center and 4 below the waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, uLBack)
        ' Seams are added on the lower-back layer before moving it.
        If udtSetting.SeamAll > 0 Then AddSeams(uLBack, colLBack, True)
        ' The back is placed by gdBackXOffset and lowered 5 more than the waist height.
        dpP0.X = gdBackXOffset : dpP0.Y = -CfWaistPt.Y - 5
        SeparatePieces(uLBack, dpP0)

    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitGatheredPantFront()
    'Parameters: None
    'Returns:
    'Description:   Draws the Front of the gathered jumpsuit pant
    '*************************************************************************************************
    Friend Sub JumpsuitGatheredPantFront()
        ' flareCir and FlareDiff are the extra lengths added at the side and center so the raised
        ' top has room for gathers.
        Dim flareCir As Double, FlareDiff As Double
        ' Errors are reported through GeneralError.
        Try
            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Get the dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Calculate the SS and Inseam pant length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' Knee height is taken before the next line reassigns FSideWaist, so it still hangs
            ' KneeDepth below the original side waist, lowered by SsDrop.
            Dim BottomSsPoint As Double = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            Dim TopSsPoint As Point2d
            ' The side waist moves onto the hip line at height gdSideseam.
            FSideWaist.X = FSideHip.X : FSideWaist.Y = gdSideseam

            ' The raised center top sits RaiseWaist above gdSideseam on center front.
            TopSsPoint.X = 0 : TopSsPoint.Y = (udtSetting.RaiseWaist + gdSideseam)
            ' The global front side waist height is raised by gdSideseam in place, so later
            ' readers of it see the raised value.
            gdpFSideWaist.Y = (gdpFSideWaist.Y + gdSideseam)
            ' flareCir is the distance between the raised global side waist and the relocated
            ' FSideWaist.
            flareCir = LINELENGTH(gdpFSideWaist, FSideWaist)

            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - (udtSetting.HipDepth / 2)
            FlareDiff = LINELENGTH(dpP0, TopSsPoint)
            ' FlareDiff is the distance from the half-hip-depth point on center front to the
            ' raised top, less half the hip depth. With HipDepth 8, a measured 9 leaves 5.
            FlareDiff = FlareDiff - (udtSetting.HipDepth / 2)

            'now draw the pant
            'calculate SsPivotPt & INPivotPt
            SsPivotPt.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir : SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            ' The two knee-level pivots sit either side of the grain at FHem/2 + KneeCir; the
            ' upper leg turns about them.
            INPivotPt.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir : INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y : dpP1.X = 0 : dpP1.Y = FCrotchPt.Y
            P0.X = FCrotchExt - 0.25 : P0.Y = FCrotchPt.Y
            ' CrotchInt is where the center-front vertical meets the level line through the crotch
            ' point.
            FindInt(dpP0, dpP1, FCrotchPt, P0, CrotchInt)

            LocateMid(dpP1, CrotchInt, FMidHip)

            LocateMid(FCrotchPt, CrotchInt, MidCrotch)

            ' FMidHip is raised a third of the hip depth; with HipDepth 9 it goes up 3.
            FMidHip.Y = FMidHip.Y + udtSetting.HipDepth / 3
            'Draw the inseam
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#

            ' The spread angle comes from 4 units over the grain-line span, so the rotated top
            ' opens by about that amount.
            dDartAngle = INCHtoRAD(dpP1, dpP0, 4#)
            LegLength = LINELENGTH(SsPivotPt, FSideWaist)
            ' The side waist turns about the Ss-side pivot by the spread angle and keeps its
            ' distance from the pivot.
            LinePt(SsPivotPt, FSideWaist, LegLength, dDartAngle, FSideWaist)

            dpP1.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir : dpP1.Y = BottomSsPoint
            ' The side waist is moved along the seam line by the negative flareCir, lengthening
            ' the side seam.
            Locate(FSideWaist, dpP1, -flareCir, FSideWaist)
            AddLineBP(FSideWaist, dpP1)
            ' The front side seam length is saved; the gathered back forces its own side seam to
            ' this length, so this front must run first.
            gdFSideseamLength = LINELENGTH(FSideWaist, dpP1)

            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            LegLength = LINELENGTH(INPivotPt, dpP0)
            ' The center-front waist turns about the inseam pivot by the opposite angle, so the
            ' center and side spread apart.
            LinePt(INPivotPt, dpP0, LegLength, -dDartAngle, P0)

            ' The rotated center top is then moved by the negative FlareDiff along its line with
            ' FMidHip, adding length at the center.
            Locate(P0, FMidHip, -FlareDiff, P0)

            dpP0.X = P0.X - 0.25 : dpP0.Y = P0.Y + 0.05
            ' The top edge is a slight arc from the center top to the side waist through a point
            ' 0.25 in and 0.05 up.
            AddArcBP(P0, dpP0, FSideWaist)
            LegLength = LINELENGTH(INPivotPt, FMidHip)
            ' FMidHip turns about the same inseam pivot so the center front stays attached to the
            ' crotch.
            LinePt(INPivotPt, FMidHip, LegLength, -dDartAngle, FMidHip)
            AddLineBP(P0, FMidHip)

            dpP0.X = FCrotchExt : dpP0.Y = FCrotchPt.Y
            LegLength = LINELENGTH(INPivotPt, dpP0)
            ' The crotch extension point turns with the rest of the center side before the crotch
            ' arc is drawn through a point 0.25 in and 0.1 up.
            LinePt(INPivotPt, dpP0, LegLength, -dDartAngle, P0)
            P1.X = P0.X - 0.25 : P1.Y = P0.Y + 0.1
            AddArcBP(FMidHip, P1, P0)
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP1.Y = BottomSsPoint + 0.25
            dpP2.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP2.Y = BottomSsPoint
            ' The inseam curves from the rotated crotch point to the knee-level point, through a
            ' control point 0.25 above it.
            AddArcBP(P0, dpP1, dpP2)
            ' This gathered leg always gets a knee line, with no length check.
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            dpP0.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir : dpP0.Y = BottomSsPoint
            ' Below the knee, straight lines join the knee-level points to Ss and Inseam.
            AddLineBP(dpP0, Ss)
            dpP1.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP1.Y = BottomSsPoint
            AddLineBP(Inseam, dpP1)
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#
            ' The grainline is drawn after the rotations and stays on the unrotated grain
            ' position.
            DrawGrainline(dpP0, dpP1)

            ' A hemline is drawn only when the hemline style code is 0.
            If udtStyle.PantsHemline = 0 Then
                DrawHemline(Ss, Inseam)
            End If
            ' With seam allowance, a front hemline is drawn before seams are added on the
            ' lower-front layer.
            If udtSetting.SeamAll > 0# Then
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                AddSeams(uLFront, colLFront, True)
            End If
            'Add text
            dpP0.X = FSideHip.X / 2
            ' The label goes halfway across and one below the dart length.
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, uLFront)
            ' The piece is lowered 5 more than the waist height; the stored offset is the plain
            ' waist height.
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y - 5
            SeparatePieces(uLFront, dpP0)
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitGatheredPantBack()
    'Parameters: None
    'Returns: None
    'Description:   Draws the back of the gathered pant
    '*************************************************************************************************
    Friend Sub JumpsuitGatheredPantBack()
        ' The gathered back mirrors the front, turning points the opposite way about knee pivots.
        Dim flareCir As Double, flareDiff As Double
        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the ss and inseam pant length
        SlackBackPantLength(Ss, Inseam)
        ' The back side waist moves onto the hip line at gdSideseam, and knee height is taken from
        ' this moved point.
        BSideWaist.X = BSideHip.X : BSideWaist.Y = gdSideseam
        Dim BottomSsPoint As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        Dim TopSsPoint As Point2d
        ' The raised back top sits RaiseWaist above gdSideseam at the back center.
        TopSsPoint.X = -gdBodyWidth : TopSsPoint.Y = (udtSetting.RaiseWaist + gdSideseam)

        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Back knee points, grain ± (BHem/2 + KneeCir).
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth

        dpP1.X = BCrotchPt.X + 0.25 : dpP1.Y = BCrotchPt.Y
        dpP2.X = -gdBodyWidth : dpP2.Y = BSideHip.Y
        P0.X = -gdBodyWidth : P0.Y = BSideHip.Y - 0.25
        ' The intersection is found between a near-level line from the crotch point and a
        ' near-vertical line at the back center, each built with a 0.25 offset.
        FindInt(BCrotchPt, dpP1, dpP2, P0, CrotchInt)
        LocateMid(BCrotchPt, CrotchInt, MidCrotch)
        LocateMid(dpP2, CrotchInt, BMidHip)
        ' The crotch midpoint moves a third of the way back toward the crotch point, making the
        ' curve fuller.
        MidCrotch.X = MidCrotch.X + ((BCrotchPt.X - CrotchInt.X) / 3)
        ' The global back side waist is raised by gdSideseam in place.
        gdpBSideWaist.Y = (gdpBSideWaist.Y + gdSideseam)
        flareCir = LINELENGTH(gdpBSideWaist, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = CbWaistPt.Y - (udtSetting.HipDepth / 2)
        flareDiff = LINELENGTH(dpP0, TopSsPoint)
        ' flareDiff is the half-hip-depth distance to the raised back top, less half the hip
        ' depth, as on the front.
        flareDiff = flareDiff - (udtSetting.HipDepth / 2)
        'Calc Inseam point & In pivot point
        INPivotPt.X = BSideHip.X - BGrain - (BHem / 2) + udtSetting.KneeCir : INPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth
        ' The back pivots swap the sign of KneeCir compared with the knee points, so they sit
        ' KneeCir inside them.
        SsPivotPt.X = BSideHip.X - BGrain + (BHem / 2) - udtSetting.KneeCir : SsPivotPt.Y = FSideWaist.Y - udtSetting.KneeDepth
        ' The grain line endpoints give the span used to turn 4 units of spread into an angle.
        dpP0.X = BSideHip.X - BGrain : dpP0.Y = FSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2#
        'Now draw the back pant
        dDartAngle = INCHtoRAD(dpP1, dpP0, 4#)
        LegLength = LINELENGTH(SsPivotPt, BSideWaist)
        ' The back side waist turns by the negative angle, the mirror of the front.
        LinePt(SsPivotPt, BSideWaist, LegLength, -dDartAngle, BSideWaist)
        'Draw the SS & Inseam Line
        dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir : dpP1.Y = BottomSsPoint
        ' The side seam is first lengthened by flareCir, then set to the front side seam length,
        ' so the front's value decides the final position.
        Locate(BSideWaist, dpP1, -flareCir, BSideWaist)
        Locate(dpP1, BSideWaist, gdFSideseamLength, BSideWaist)
        AddLineBP(BSideWaist, dpP1)
        'Calc Inseam point & In pivot point
        dpP0.X = -gdBodyWidth : dpP0.Y = CbWaistPt.Y
        LegLength = LINELENGTH(INPivotPt, dpP0)
        ' The back center top turns about the inseam pivot by the positive angle.
        LinePt(INPivotPt, dpP0, LegLength, dDartAngle, P0)
        ' The back top is moved by the negative flareDiff along its line with BMidHip, adding
        ' center length.
        Locate(P0, BMidHip, -flareDiff, P0)
        dpP0.X = P0.X + 0.25 : dpP0.Y = P0.Y + 0.05
        ' The top edge arcs from the back center top to the side waist through a point 0.25 out
        ' and 0.05 up.
        AddArcBP(P0, dpP0, BSideWaist)
        LegLength = LINELENGTH(INPivotPt, BMidHip)
        ' BMidHip, MidCrotch and BCrotchPt each turn about the inseam pivot so the whole crotch
        ' curve moves with the center back.
        LinePt(INPivotPt, BMidHip, LegLength, dDartAngle, BMidHip)
        AddLineBP(P0, BMidHip)
        LegLength = LINELENGTH(INPivotPt, MidCrotch)
        LinePt(INPivotPt, MidCrotch, LegLength, dDartAngle, MidCrotch)
        P1.X = MidCrotch.X + 0.25 : P1.Y = MidCrotch.Y
        ' The upper crotch arc joins the rotated MidCrotch and BMidHip through a point 0.25 to the
        ' side of MidCrotch.
        AddArcBP(MidCrotch, P1, BMidHip)
        LegLength = LINELENGTH(INPivotPt, BCrotchPt)
        LinePt(INPivotPt, BCrotchPt, LegLength, dDartAngle, BCrotchPt)
        ' A straight line joins the rotated crotch point and MidCrotch.
        AddLineBP(BCrotchPt, MidCrotch)
        'Add back Knee
        dpP1.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + 0.2
        dpP2.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth
        ' The back inseam curves from the crotch point down to knee level through a point 0.2
        ' higher.
        AddArcBP(BCrotchPt, dpP1, dpP2)
        dpP0.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth
        ' Straight lines join the knee-level points to Ss and Inseam.
        AddLineBP(dpP0, Ss)
        dpP0.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth
        AddLineBP(dpP0, Inseam)
        ' The back knee line is always drawn here.
        DrawBackKneeline(InseamAtKnee, SsAtKnee)
        gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)

        dpP0.X = BSideHip.X - BGrain : dpP0.Y = FSideHip.Y
        dpP1.X = BSideHip.X - BGrain : dpP1.Y = Ss.Y + 2#
        ' The back grainline is drawn at the unrotated grain position.
        DrawGrainline(dpP0, dpP1)

        ' A hemline is drawn only when the hemline code is 0.
        If udtStyle.PantsHemline = 0 Then
            DrawHemline(Ss, Inseam)
        End If
        ' With seam allowance, the back hemline is drawn before seams are added on the lower-back
        ' layer.
        If udtSetting.SeamAll > 0# Then
            DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
            AddSeams(uLBack, colLBack, True)
        End If
        ' The label sits 2 inside the back center and 2 below the waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CfWaistPt.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, uLBack)

        ' The gathered back is moved 5 farther in X than gdBackXOffset and lowered 5 more than the
        ' waist height.
        dpP0.X = gdBackXOffset - 5
        dpP0.Y = -CfWaistPt.Y - 5
        SeparatePieces(uLBack, dpP0)

    End Sub
    '*************************************************************************************************
    'Procedure: OverallSlacksFront()
    'Parameters: None
    'Returns:
    'Description: Draws the Front of the Overall Slacks
    '*************************************************************************************************
    Friend Sub OverallSlacksFront()
        ' Overall front; errors go to GeneralError.
        Try
            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Get the dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Calculate the SS and Inseam pant length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            ' The side waist is set on the hip line, so the side rises plumb from the hip.
            FSideWaist.X = FSideHip.X
            'Draw Knee Line and find the width of the knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' Knee line and width only for legs past the knee threshold.
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            'Draw Grainline
            dpP0.X = FSideHip.X + FGrain : dpP0.Y = FSideHip.Y
            ' Front grainline from hip level to 2 above Ss.
            dpP1.X = FSideHip.X + FGrain : dpP1.Y = Ss.Y + 2#
            DrawGrainline(dpP0, dpP1)

            'Add Front Crotch
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' The arc length is kept to be added to the center-front line length.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            'Now draw the remainder of the pant
            Select Case udtStyle.UClosure
                ' Seam and zipper closures mark the center front with DrawMarkings; other closures
                ' get a plain line.
                Case fCFSEAM, fCFZIPPERED
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            'set gdCrotchLength for Markings
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' Front side seam and inseam.
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)
            ' Cuff handling matches the coverall front.
            If udtStyle.PantsHemline = fPANTCUFF Then
                Select Case udtStyle.PantLegStyle
                    Case fCROPPEDPANT
                        dpP0.X = FSideHip.X : dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        ' The cropped cuff end uses the shared Crotch field.
                        dpP1.X = FCrotchExt - 0.75 : dpP1.Y = FSideWaist.Y - Crotch - FCrotchExt
                        RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case fSTRAIGHTLEG, fFLAREDPANT
                        dpP0.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain - FHem / 2 + udtSetting.KneeCir : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                ' Without a cuff, only straight, cropped and dropped-seat legs get a hemline.
                Select Case udtStyle.PantLegStyle
                    Case fSTRAIGHTLEG, fCROPPEDPANT, fDROPPEDSEATPANT
                        DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
                End Select
            End If
            dpP0.X = 0 : dpP0.Y = -CfWaistPt.Y
            SeparatePieces(uLFront, dpP0)
            ChangeJumpsuitLayers(uLFront, uFront)
            ' The overall front passes False to AddSeams where the other pieces pass True.
            If udtSetting.SeamAll > 0# Then AddSeams(uFront, colUFront, False)
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitPrincessSeamPantFrontForWaist()
    'Parameters: None
    'Returns:   None
    'Description: Draws the front of the jumpsuit slack pant with a princess seam - Only for the waist.
    '*************************************************************************************************
    Friend Sub JumpsuitPrincessSeamPantFrontForWaist()

        ' Errors go to GeneralError.
        Try
            'Get the dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                 FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            'Calculate the SS and Inseam pant length
            SlackFrontPantLength(Ss, Inseam)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' The side waist moves 0.75 in from the side hip before the dart width is worked out.
            FSideWaist.X = FSideHip.X + 0.75
            ' With no torso darts, the GetFrontDartWidth result is kept. Example: a side waist at
            ' X -8.25 and FWaist 7.25 with one dart give (8.25 - 7.25) / 1 = 1.0.
            Dim dWaistDifference As Double = GetFrontDartWidth(FWaist, FHip)
            ' With torso darts the dart width is recalculated from the moved side waist.
            If udtStyle.NumFTorsoDarts > 0 Then dWaistDifference = (Math.Abs(FSideWaist.X) - FWaist) / udtStyle.NumFTorsoDarts
            ' The dart tip sits half the bust-point measure from center front, LFDartLength below
            ' the waist. A BustPoint of 7 puts it at X -3.5.
            DartPt1.X = -(udtMeas.BustPoint / 2) : DartPt1.Y = CfWaistPt.Y - udtSetting.LFDartLength
            ' The dart legs sit half the dart width either side of the tip's X at waist height.
            WaistRightDart.X = DartPt1.X + dWaistDifference / 2 : WaistRightDart.Y = CfWaistPt.Y
            WaistLeftDart.X = DartPt1.X - dWaistDifference / 2 : WaistLeftDart.Y = CfWaistPt.Y

            'draw center front
            gActiveCAD.SetLayer(-1, uLFront)
            ' The center-front piece is drawn on the lower-front layer; its closure branches match
            ' the waist-seam slacks.
            gActiveCAD.SetColor(-1, colLFront)
            Select Case udtStyle.UClosure
                Case fCFSEAM, fCFPLACKET, fCFSLIT, fCFZIPPERED 'draw CF
                    DrawCF(CfWaistPt, FMidHip)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case fCFPLACKET3 'draw triple placket
                    DrawCF(CfWaistPt, FMidHip)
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

            ' The center piece's waist runs from center front to the nearer dart leg, then down
            ' that leg to the dart tip.
            AddLineBP(CfWaistPt, WaistRightDart)
            AddLineBP(WaistRightDart, DartPt1)
            'Draw the crotch
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            ' The crotch length is the center-front line plus the arc.
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength
            ' The princess line runs straight down from the dart tip to the level of Ss.
            dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)
            ' The center piece's knee segment runs from the inseam knee point to the princess
            ' line.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                dpP0.X = DartPt1.X : dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(InseamAtKnee, dpP0)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, dpP0)
            End If
            ' The center piece's label sits 1 to the side of the dart tip and one below the dart
            ' length.
            dpP0.X = DartPt1.X + 1 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Pants Front"
            DrawText(dpP0, uLFront)

            ' The side-front piece goes on its own layer.
            gActiveCAD.SetLayer(-1, uLSFront)
            gActiveCAD.SetColor(-1, colLSFront)
            'Draw the Side Front dart
            AddLineBP(WaistLeftDart, FSideWaist)
            ' The side piece's waist runs from the side waist to the other dart leg, then down to
            ' the tip.
            AddLineBP(WaistLeftDart, DartPt1)
            'Draw the Side Hip to Ss line
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y + 0.25
            ' This side curve is always an arc, whatever the waist fit.
            AddArcBP(FSideWaist, dpP1, FSideHip)
            ' Hip mark and plumb line on the side front.
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X : dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            ' The princess line is repeated on the side layer.
            dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
            AddLineBP(DartPt1, dpP1)
            'Add front knee
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                ' The side piece's knee segment is added to the center piece's knee width.
                dpP1.X = DartPt1.X : dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP1, SsAtKnee)
                gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)
            End If
            'Now draw the rest of the pant
            DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem,
                        Ss, Inseam, SsAtKnee.Y)
            ' Only straight, cropped and dropped-seat legs get the princess hemline.
            Select Case udtStyle.PantLegStyle
                Case fSTRAIGHTLEG, fCROPPEDPANT, fDROPPEDSEATPANT
                    DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
            End Select
            'draw center front
            If udtSetting.SeamAll > 0# Then AddSeams(uLFront, colLFront, True)
            ' Seams are added on both lower layers before the pieces are moved.
            If udtSetting.SeamAll > 0# Then AddSeams(uLSFront, colLSFront, True)
            'draw Side Front
            'Add the text
            dpP0.X = FSideHip.X + 1 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            ' The side-front label sits 1 inside the side hip.
            gsPieceName = "Pants Side Front"
            DrawText(dpP0, uLSFront)
            ' Both front pieces are lowered 5 more than the waist height.
            dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(uLFront, dpP0)
            ' Only X changes, so the side front keeps the same Y shift and moves 4 sideways.
            dpP0.X = -4
            SeparatePieces(uLSFront, dpP0)
            gdSloperYOffset = -CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitPrincessSeamPantBackForWaist()
    'Parameters: None
    'Returns:   None
    'Description: Draws the back of the slack pant with a PrincessSeamPantDart - For the waist
    '*************************************************************************************************
    Friend Sub JumpsuitPrincessSeamPantBackForWaist()
        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Calculate the ss and inseam pant length
        SlackBackPantLength(Ss, Inseam)
        'Get the Back Dart Point
        GetBackDartPoint(BUDartPoint, dpP0)
        'Calculate InseamAtKnee & SsAtKnee
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Back knee points, grain ± (BHem/2 + KneeCir).
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        'get the waist difference for the slack and calculate the waist dart width
        BSideWaist.X = BSideHip.X - 0.75
        ' The dart width is the back waist span to the moved side waist, less BWaist, divided by
        ' NumBTorsoDarts. This version has no dart-count test around the division.
        BWDart = (gdBodyWidth - Math.Abs(BSideHip.X) - 0.75 - BWaist) / udtStyle.NumBTorsoDarts
        ' Dart legs sit half the width either side of BUDartPoint at waist height.
        WaistLeftDart.X = BUDartPoint.X - BWDart / 2 : WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + BWDart / 2 : WaistRightDart.Y = CbWaistPt.Y
        'The back dart waist point + 1/2 the waist dart width= the waist dart
        DartPt1.X = BUDartPoint.X : DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        'draw the main part of the back
        gActiveCAD.SetLayer(-1, uLBack)
        ' The main back piece goes on the lower-back layer.
        gActiveCAD.SetColor(-1, colLBack)
        'Draw the waist dart
        AddLineBP(CbWaistPt, WaistLeftDart)
        ' The main piece's waist runs from center back to the nearer dart leg, then down to the
        ' dart tip.
        AddLineBP(WaistLeftDart, DartPt1)
        'Draw the crotch
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' The arc length is stored, the center-back line is drawn, and both are summed into the
        ' back crotch length.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        ' The princess line drops straight from the dart tip to the level of Ss.
        dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        'Add back knee line & find the width of the knee
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The main piece's knee segment ends at the princess line, at knee height lowered by
            ' SsDrop.
            dpP1.X = DartPt1.X : dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(InseamAtKnee, dpP1)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, dpP1)
        End If
        'Add Text
        dpP0.X = CbWaistPt.X + 1 : dpP0.Y = CbWaistPt.Y - 4
        ' The main back label sits 1 past center back and 4 below the waist.
        gsPieceName = "Pants Back"
        DrawText(dpP0, uLBack)
        'draw the side part back
        gActiveCAD.SetLayer(-1, uLSBack)
        ' The side-back piece goes on its own layer.
        gActiveCAD.SetColor(-1, colLSBack)
        'Draw the Side Back dart
        AddLineBP(BSideWaist, WaistRightDart)
        ' The side piece's waist runs from the side waist to the far dart leg, then down to the
        ' tip.
        AddLineBP(WaistRightDart, DartPt1)
        'Draw the Side Back Hip to Ss line
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y + 0.25
        ' The side-back curve is always an arc here, whatever the fit.
        AddArcBP(BSideHip, dpP1, BSideWaist)
        ' Hip mark and plumb line on the side back.
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X : dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        ' The princess line is repeated on the side layer.
        dpP1.X = DartPt1.X : dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        'Now draw the rest of the slack
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            ' The side-back knee segment is added to the main piece's knee width.
            dpP0.X = DartPt1.X : dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawBackKneeline(dpP0, SsAtKnee)
            gdBKneeWidth = gdBKneeWidth + LINELENGTH(dpP0, SsAtKnee)
        End If
        ' The princess back helper draws the side seam and inseam on either side of the dart line.
        DrawPrincessPantsBackSSInseam(DartPt1, BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem,
            Ss, Inseam, SsAtKnee.Y)
        ' Only straight, cropped and dropped-seat legs get the princess back hemline.
        Select Case udtStyle.PantLegStyle
            Case fSTRAIGHTLEG, fCROPPEDPANT, fDROPPEDSEATPANT
                DrawPrincessPantsBackHemline(DartPt1, Ss, Inseam, BSideHip)
        End Select

        ' The side-back label sits 1 past the dart tip.
        dpP0.X = DartPt1.X + 1 : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Side Back"
        DrawText(dpP0, uLSBack)
        'draw side part of back
        If udtSetting.SeamAll > 0# Then AddSeams(uLBack, colLBack, True)
        ' Seams are added on both lower layers before moving.
        If udtSetting.SeamAll > 0# Then AddSeams(uLSBack, colLSBack, True)
        ' The main back moves 5 less than gdBackXOffset and is lowered 5 more than the waist
        ' height.
        dpP0.X = gdBackXOffset - 5 : dpP0.Y = -(CbWaistPt.Y + 5)
        SeparatePieces(uLBack, dpP0)
        ' Only X changes, so the side back keeps the Y shift from the line above.
        dpP0.X = gdSideBackXOffset - 7
        SeparatePieces(uLSBack, dpP0)

    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitCulottesFrontForWaist()
    'Parameters: None
    'Returns:   None
    'Description: Draws the Front of the jumpsuit pant of the culotte jumpsuit
    '*************************************************************************************************
    Friend Sub JumpsuitCulottesFrontForWaist()
        ' Errors go to GeneralError.
        Try
            gActiveCAD.SetLayer(-1, uLFront)
            gActiveCAD.SetColor(-1, colLFront)
            'Get the dimensions
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            ' The culotte dimensions supply no mid-hip point, so FMidHip is worked out here: half
            ' of crotch depth plus ease below the waist, adjusted by FCrotchHeight. A 30 waist
            ' with depth 10 and ease 1 gives 24.5.
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - (gdCrotchDepth + udtSetting.CrotchEase) / 2 + udtSetting.FCrotchHeight
            'calculate the dart point
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            'Get Extensions

            GetExtensions(FExtension, BExtension)
            ' Front waist darts are drawn only when there are any.
            If udtStyle.NumFWaistDarts > 0 Then JumpsuitFrontWaistDarts(CfWaistPt)
            'Calculate the Front Knee Line
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            dpP0.X = 0 : dpP0.Y = CfWaistPt.Y
            dpP1.X = 0 : dpP1.Y = 0
            ' This version spreads by HemFlare instead of PantFlare, over the height from the
            ' waist to Y 0.
            dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
            ' The center hem sits on Y 0 directly under the crotch point.
            CenterHem.X = FCrotchPt.X : CenterHem.Y = 0
            ' FHip is a module field, so adding 0.5 here builds on its value from earlier calls.
            FHip = FHip + 0.5

            ' Closure branches as in the waist-seam slacks front.
            Select Case udtStyle.UClosure
                Case fCFSEAM, fCFPLACKET, fCFSLIT, fCFZIPPERED
                    DrawCF(CfWaistPt, FMidHip)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    AddLineBP(CfWaistPt, dpP0)
                    dpP0.X = FExtension : dpP0.Y = CfWaistPt.Y
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(dpP0, dpP1)
                    dpP1.X = FExtension : dpP1.Y = FMidHip.Y
                    AddLineBP(FMidHip, dpP1)
                Case fCFPLACKET3
                    DrawCF(CfWaistPt, FMidHip)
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
            ' The center-front waist is levelled to the side waist after the closure is drawn, so
            ' the waist line drawn next is horizontal.
            CfWaistPt.Y = FSideWaist.Y
            AddLineBP(CfWaistPt, FSideWaist)
            dpP0.X = FSideWaist.X : dpP0.Y = 0
            LegLength = LINELENGTH(FSideWaist, dpP0)
            ' The plumb side line turns by the negative hem flare about the side waist to give the
            ' flared side hem.
            LinePt(FSideWaist, dpP0, LegLength, -dDartAngle, FSideHem)
            AddLineBP(FSideHem, FSideWaist)
            'Add side dimension
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, dpP0)
            ' The hip mark is HipDepth down the slanted side seam.
            FilledRectangleMarking(dpP0)
            'Draw Grainline
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - 2
            ' The grainline sits halfway to the side hip, from 2 below the waist to 2 above the
            ' hem.
            dpP1.X = FSideHip.X / 2 : dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)
            ' The inseam is a straight line from the center hem up to the crotch point.
            AddLineBP(CenterHem, FCrotchPt)

            LegLength = LINELENGTH(CfWaistPt, FMidHip)
            dpP1.X = FMidHip.X : dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)
            ' The crotch length is the shallow arc plus the center-front line length taken just
            ' above.
            gdFCrotchLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt) + LegLength

            dpP1.X = CenterHem.X - 1 : dpP1.Y = 0
            ' The hem curves from the flared side hem to the center hem through a point 1 in from
            ' the center hem on Y 0.
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            ' With seam allowance a flared hemline is drawn before seams are added on the
            ' lower-front layer.
            If udtSetting.SeamAll > 0# Then
                DrawFlaredFrontHemline(FSideHip, FSideHem, CenterHem)
                AddSeams(uLFront, colLFront, True)
            End If
            ' The label goes halfway across and one below the dart length.
            dpP0.X = FSideHip.X / 2 : dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)

            gsPieceName = "Pants Front"
            DrawText(dpP0, uLFront)
            ' The piece is lowered 5 more than the waist height.
            dpP0.X = 0 : dpP0.Y = -(CfWaistPt.Y + 5)
            SeparatePieces(uLFront, dpP0)
            gdSloperYOffset = CfWaistPt.Y
        Catch ex As Exception
            Dim strProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name()
            GeneralError(strProcName, ex)
        End Try
    End Sub
    '*************************************************************************************************
    'Procedure: JumpsuitCulottesBackForWaist()
    'Parameters: None
    'Returns:   None
    'Description: Draws the back of the jumpsuit pant of the culotte jumpsuit
    '*************************************************************************************************
    Friend Sub JumpsuitCulottesBackForWaist()

        ' The culotte back for a waist seam has no Try block.
        gActiveCAD.SetLayer(-1, uLBack)
        gActiveCAD.SetColor(-1, colLBack)
        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
             FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        'Get Extensions
        GetExtensions(FExtension, BExtension)
        'Draw Darts
        If udtStyle.NumBWaistDarts > 0 Then JumpsuitBackWaistDarts(CbWaistPt)
        'Calculate the Back Knee Line
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir : InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth
        ' Back knee points, grain ± (BHem/2 + KneeCir).
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir : SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth


        dpP0.X = 0 : dpP0.Y = CbWaistPt.Y
        dpP1.X = 0 : dpP1.Y = 0
        ' The hem flare angle is taken over the center-back waist height down to Y 0.
        dDartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.HemFlare)
        ' A center-back seam gets DrawCB and an extension rectangle beside CbWaistPt down to
        ' BMidHip; other closures get one straight line.
        Select Case udtStyle.BClosure
            Case fCBSEAM
                DrawCB(CbWaistPt, BMidHip)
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
        LegLength = LINELENGTH(BMidHip, CbWaistPt)
        ' The back waist edge runs from center back to side waist.
        AddLineBP(CbWaistPt, BSideWaist)
        dpP0.X = BSideWaist.X : dpP0.Y = 0
        LegLength = LINELENGTH(BSideWaist, dpP0)
        ' The back side seam swings by the positive angle, mirroring the front.
        LinePt(BSideWaist, dpP0, LegLength, dDartAngle, BSideHem)
        AddLineBP(BSideWaist, BSideHem)
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, dpP0)
        ' The open-rectangle hip mark lies HipDepth down the slanted side seam.
        RectangleMarking(dpP0)
        ' The back center hem sits BCrotchExt outside the back center at -gdBodyWidth, on Y 0.
        CenterHem.X = -(gdBodyWidth + BCrotchExt) : CenterHem.Y = 0
        dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = 0
        ' The hem curves from the center hem to the side hem through a point 0.25 inside the back
        ' center.
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        dpP0.X = -(gdBodyWidth + BCrotchExt) : dpP0.Y = 0
        dpP1.X = -(gdBodyWidth + BCrotchExt) : dpP1.Y = BSideWaist.Y - Crotch
        ' A straight inseam joins the center hem to the crotch point.
        AddLineBP(dpP0, BCrotchPt)
        dpP1.X = BMidHip.X : dpP1.Y = BMidHip.Y - 0.25
        ' The back crotch arc runs from the crotch point to BMidHip through a point 0.25 below
        ' BMidHip.
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(dpP0, dpP1, BMidHip)

        ' The grainline sits 2 inside the back center, from 2 above the hem to 2 below the waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = 2
        dpP1.X = -(gdBodyWidth - 2) : dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)
        ' The label sits 2 inside the back center and 4 below the waist.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Pants Back"
        DrawText(dpP0, uLBack)
        ' With seam allowance a flared back hemline is drawn before seams are added on the
        ' lower-back layer.
        If udtSetting.SeamAll > 0# Then
            DrawFlaredBackHemline(BSideHip, BSideHem, CenterHem)
            AddSeams(uLBack, colLBack, True)
        End If
        ' The back is placed by gdBackXOffset and lowered 5 more than the center-back waist
        ' height.
        dpP0.X = gdBackXOffset : dpP0.Y = -(CbWaistPt.Y + 5)
        SeparatePieces(uLBack, dpP0)
    End Sub
End Module
