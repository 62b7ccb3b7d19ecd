''' <summary>
''' Builds the front and back neckline facing pieces on CAD layers 129 (front, colFacingFront) and
''' 139 (back, colFacingBack), choosing shapes from the style codes in udtStyle, udtStyleText and
''' udtSetting. The three entry routines (SheathNecklineFacings, ShirtNecklineFacings and
''' NoDartNecklineFacings) first fill the module's shared fields with neck points, fin lengths and
''' closure extensions. They then call the front drawing chain in a fixed order: the neckline curve
''' (DrawFrontNeckline or PleatedFrontNeckFacing), DrawCenterFrontFacing,
''' DrawFacingFrontShoulderLine (which sets FShoulderPt and then calls DrawUpperOutsideEdge), and
''' DrawLowerOutsideEdge. FShoulderPt, FExtension and the scratch points dpP0 to dpP2 are module
''' fields, so later steps read what earlier steps left there, and that order must be kept. Some
''' neckline codes hand the whole job to separate routines and return early, and in some cases the
''' entry routines finish by moving facing layers apart with SeparatePieces.
''' </summary>
Module modNecklineFacings
    ''' <summary>
    ''' Scratch points shared by every routine here; each is written just before the drawing or
    ''' separation call that uses it, so no value should be relied on to carry over between calls.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' End point of the facing on the front shoulder line, set by DrawFacingFrontShoulderLine
    ''' through Locate and read by DrawUpperOutsideEdge, DrawLowerOutsideEdge and
    ''' TunicNecklineFrontFacing, which must therefore run after it; necklines 22 and 23 do not set
    ''' it.
    ''' </summary>
    Dim FShoulderPt As Point2d
    ''' <summary>
    ''' Filled by GetHip in DrawLowerOutsideEdge; only FHip is read, as the side X of the vee-front
    ''' hem.
    ''' </summary>
    Dim FHip As Double
    Dim BHip As Double
    ''' <summary>
    ''' How far the front and back facings reach past centre front or back, set by
    ''' GetFacingExtensions from the closure codes; the facing's side edge lies at negative X, so a
    ''' positive extension lies on the other side of centre.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' Filled by GetHemAllowance in the entry routines and replaced with SeamAll in
    ''' DrawCenterFrontFacing before it is passed to the closure routines.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Lower centre front end of the facing; its Y is worked out in DrawCenterFrontFacing and, for
    ''' NeckFinish 2 or a vee front, in DrawLowerOutsideEdge.
    ''' </summary>
    Dim CfHem As Point2d
    Dim FSideHem As Point2d
    ''' <summary>
    ''' Extent returned by GetCurrentZoomBP, used only to offset the separated pieces for garment
    ''' type 100.
    ''' </summary>
    Dim MaxZoom As Point2d
    Dim CfNeckPt As Point2d
    Dim FNeckPt As Point2d
    ''' <summary>
    ''' Facing lengths as Y values, usually negative: FinLength 6 gives -6, and a HipDepth of 8
    ''' gives -4 for the bodice sloper; RaiseWaist and the capelet formula supply other values.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    Dim CbNeckPt As Point2d
    'Purpose: Draws the front and back facings
    Friend Sub SheathNecklineFacings()
        GetCfNeckPoint(CfNeckPt)
        GetCbNeckPoint(CbNeckPt)
        GetHemAllowance(HemAllowance)
        ' Comfort-fit dresses take a negative FinLength for ULength 0, 1 and 4 and RaiseWaist
        ' otherwise; the back copies the front.
        Select Case giGarmentType
            Case 20  'dress-comfort fit
                Select Case udtStyle.ULength
                    Case 0, 1, 4
                        FrontFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = udtSetting.RaiseWaist
                End Select
                BackFinLength = FrontFinLength
            Case 5 'bodice-sloper
                FrontFinLength = -udtSetting.HipDepth / 2.0R
                BackFinLength = -udtSetting.HipDepth / 2.0R
            Case 3, 16  'dress, jacket
                Select Case udtStyle.FNeckline
                    Case 30, 59
                        FrontFinLength = udtSetting.RaiseWaist
                    Case Else
                        FrontFinLength = -udtSetting.FinLength
                End Select
                BackFinLength = -udtSetting.FinLength
            Case Else
                ' Other garment types get both lengths from GetSkirtFinLength, which is handed the
                ' module fields and the hem allowance fetched just above.
                GetSkirtFinLength(FrontFinLength, BackFinLength, 0.0R, 0.0R, HemAllowance)
        End Select
        ' Extensions are set before any drawing, because DrawCenterFrontFacing and
        ' DrawUpperOutsideEdge read FExtension.
        GetFacingExtensions(FExtension, BExtension)
        ' Both calculations run before any drawing; the drawing routines below read gdpFNeckPt,
        ' gdpFShldPt and related globals.
        CalcNeckline()
        CalcNeckShoulderPoints()

        ' These overrides come after the garment-type lengths and replace them: cropped styles get
        ' 0 for both lengths, and some peplum styles raise only the front to RaiseWaist, leaving
        ' the back length unchanged.
        Select Case udtStyleText.UStyle
            Case "Cropped", "Crop Top"
                FrontFinLength = 0
                BackFinLength = 0
            Case "Peplum"
                Select Case udtStyleText.PeplumStyle
                    Case "Straight", "Gathered", "Graduated", "Pleated"
                        ' Keeps the front length chosen above.
                        FrontFinLength = FrontFinLength
                    Case "Petal", "Circle", "Split", "Handkerchief", "Waistband"
                        FrontFinLength = udtSetting.RaiseWaist
                End Select
        End Select
        ' Yoked with Placket draws no front facing here but still reaches the back-facing and
        ' separation steps.
        Select Case udtStyleText.UStyle
            Case "Yoked with Placket"
            Case Else
                Select Case udtStyle.FNeckline
                    Case 37  'Tunic

                        ' Worked example: FinLength 6 and CfExtension 1 give FrontFinLength -6, so
                        ' -7 is passed as the facing length.
                        DrawFrontNeckline((FrontFinLength - udtSetting.CfExtension), 129, colFacingFront) 'facing
                        DrawCenterFrontFacing((FrontFinLength - udtSetting.CfExtension), FExtension)
                        DrawFacingFrontShoulderLine(CfNeckPt)
                        ' Runs after DrawFacingFrontShoulderLine because its arc starts at
                        ' FShoulderPt, and its last segment meets centre front at the same Y that
                        ' DrawCenterFrontFacing uses as the tunic hem.
                        TunicNecklineFrontFacing()
                        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)

                        DrawBackNeckline((BackFinLength - udtSetting.CbExtension), 139, colFacingBack)
                        DrawCenterBackFacing((BackFinLength - udtSetting.CbExtension), BExtension)
                        DrawFacingBackShoulderLine()
                        ' Both outside edges and the centre back get the length less CbExtension.
                        DrawBackUpperOutsideEdge(CbNeckPt, (BackFinLength - udtSetting.CbExtension))
                        DrawBackLowerOutsideEdge(CbNeckPt, (BackFinLength - udtSetting.CbExtension))
                        If udtSetting.SeamAll > 0 Then Call AddSeams(139, colFacingBack, True)
                        ' The tunic draws both facings itself, so the shared back-facing and
                        ' separation steps are skipped.
                        Exit Sub
                    Case 35 'Dress Shawl
                        ' Shawl and shelley necklines are drawn wholly by their own routines, and
                        ' the return skips everything below, including separation.
                        SallyNecklineFacing()
                        Exit Sub
                    Case 34, 100 'shelley
                        ShelleyNecklineFacing()
                        Exit Sub
                    Case 24
                        ' Replaces only the neckline curve; the shared centre front, shoulder and
                        ' lower-edge steps below still run.
                        PleatedFrontNeckFacing()
                    Case Else
                        DrawFrontNeckline((FrontFinLength - udtSetting.CfExtension), 129, colFacingFront) 'facing
                End Select
                ' Same order as the tunic branch: centre front first, then the shoulder line,
                ' which sets FShoulderPt before the lower edge reads it.
                DrawCenterFrontFacing((FrontFinLength - udtSetting.CfExtension), FExtension)
                DrawFacingFrontShoulderLine(CfNeckPt)
                ' The lower edge receives the length less CfExtension, matching the centre front.
                DrawLowerOutsideEdge(CfNeckPt, (FrontFinLength - udtSetting.CfExtension))
                If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
        End Select

        ' Only back neckline codes 8 and 9 get a separate back facing here.
        Select Case udtStyle.BNeckline
            Case 8, 9
                BackNecklineFacings()
        End Select
        Select Case giGarmentType
            ' For garment type 100 the drawing extent is read after selecting and zooming to
            ' everything, and both facing layers are given an X offset 25 past MaxZoom.X; a
            ' MaxZoom.X of 40 gives 65.
            Case 100
                gActiveCAD.SelectAll()
                gActiveCAD.ZoomSelectedTool()
                Call GetCurrentZoomBP(dpP1, MaxZoom)
                dpP0.X = MaxZoom.X + 25
                dpP0.Y = 0
                SeparatePieces(129, dpP0)
                ' Y is assigned again so the back layer's call does not depend on anything
                ' SeparatePieces may have done to the shared point.
                dpP0.Y = 0
                SeparatePieces(139, dpP0)
            Case Else
                ' Hem shapes 7 and 8 move only the back layer, by 3 units toward negative X.
                If udtStyle.HemShape = 7 Or udtStyle.HemShape = 8 Then
                    dpP0.X = -3
                    dpP0.Y = 0
                    SeparatePieces(139, dpP0)
                End If
        End Select
        ' With a combined facing the back layer is moved too; if hem shape 7 or 8 also applied,
        ' SeparatePieces is called twice for layer 139.
        If gbComboFacing = True Then
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(139, dpP0)
        End If
    End Sub
    ''' <summary>
    ''' Draws the neckline for front neckline code 24 as two arcs on the front facing layer that
    ''' meet at dpP2; CfNeckPt is fetched again so the routine does not depend on its caller. With
    ''' FNeckWidth and FNeckHeight at 0 and CfNeckPt.Y of 14, the junction is 0.6875 right of
    ''' gdpFNeckPt.X at Y 14.8125.
    ''' </summary>
    Friend Sub PleatedFrontNeckFacing()
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        GetCfNeckPoint(CfNeckPt)
        dpP1.X = gdpFNeckPt.X + 0.25
        dpP1.Y = CfNeckPt.Y + 1.75
        dpP2.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
        ' AddArcBP receives the junction, a guide point 0.25 right of the neck point and 1.75
        ' above the centre front neck level, and gdpFNeckPt.
        AddArcBP(dpP2, dpP1, gdpFNeckPt)
        dpP1.X = -0.25
        dpP1.Y = CfNeckPt.Y
        ' The junction is recomputed with the same formula so both arcs share this end point; any
        ' change must be made in both places.
        dpP2.X = gdpFNeckPt.X + 0.6875 + udtSetting.FNeckWidth
        dpP2.Y = CfNeckPt.Y + 0.8125 + udtSetting.FNeckHeight
        ' The second arc joins the centre front neck point to the junction through a guide point
        ' 0.25 past centre front at the same height.
        AddArcBP(CfNeckPt, dpP1, dpP2)
    End Sub
    'Purpose: Draws the front and back neckline facings, for the sleeveless shirt
    Friend Sub ShirtNecklineFacings()
        CalcNeckline()
        GetFacingExtensions(FExtension, BExtension)
        GetCfNeckPoint(CfNeckPt)
        GetCbNeckPoint(CbNeckPt)
        GetHemAllowance(HemAllowance)
        ' Lengths are set only for the listed garment types; any other type keeps whatever the
        ' module fields held from an earlier run.
        Select Case giGarmentType
            Case 2, 3, 4, 7  'shirt & dress
                FrontFinLength = -udtSetting.FinLength
                BackFinLength = -udtSetting.FinLength
            Case 5  'bodice-sloper
                FrontFinLength = -udtSetting.HipDepth / 2.0R
                BackFinLength = -udtSetting.HipDepth / 2.0R
        End Select

        Select Case udtStyle.FNeckline
            Case 35 'Dress Shawl
                SallyNecklineFacing()
                Exit Sub
            Case 34, 100 'shelley
                ShelleyNecklineFacing()
                Exit Sub
            Case 24
                PleatedFrontNeckFacing()
            Case Else
                DrawFrontNeckline((FrontFinLength - udtSetting.CfExtension), 129, colFacingFront) 'facing
        End Select
        ' Same chain as the sheath routine: centre front, the shoulder line (which sets
        ' FShoulderPt and draws the upper edge), then the lower edge.
        DrawCenterFrontFacing((FrontFinLength - udtSetting.CfExtension), FExtension)
        DrawFacingFrontShoulderLine(CfNeckPt)
        DrawLowerOutsideEdge(CfNeckPt, (FrontFinLength - udtSetting.CfExtension))
        If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)

        ' The back facing is drawn only when back neckline code 8 or 9 is paired with one of these
        ' three style names.
        Select Case udtStyle.BNeckline
            Case 8, 9
                Select Case udtStyleText.UStyle
                    Case "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top"
                        BackNecklineFacings()
                End Select
        End Select
    End Sub
    'Purpose: Draws the front neckline facing for the Hidden Placket Closure
    Friend Sub NoDartNecklineFacings()
        GetCfNeckPoint(CfNeckPt)
        GetCbNeckPoint(CbNeckPt)
        Select Case giGarmentType
            Case 5 'bodice-sloper
                FrontFinLength = -udtSetting.HipDepth / 2.0R
                BackFinLength = -udtSetting.HipDepth / 2.0R
                HemAllowance = udtSetting.SeamAll
            Case Else
                Select Case udtStyleText.UStyle
                    Case "Capelet"
                        ' Capelet sets only the front length: a Cf of 15 gives 15 / 3 * 2 - 2 = 8,
                        ' a positive Y, while the back keeps its earlier value.
                        FrontFinLength = udtMeas.Cf / 3 * 2 - 2
                    Case "Tie Front"
                        ' Tie Front uses a fixed short front length of -2 with the usual back
                        ' length.
                        FrontFinLength = -2
                        BackFinLength = -udtSetting.FinLength
                    Case Else
                        FrontFinLength = -udtSetting.FinLength
                        BackFinLength = -udtSetting.FinLength
                End Select
        End Select
        CalcNeckline()
        GetFacingExtensions(FExtension, BExtension)
        GetHemAllowance(HemAllowance)

        Select Case udtStyle.FNeckline
            Case 35 'Dress Shawl
                SallyNecklineFacing()
                Exit Sub
            Case 34, 100 'shelley
                ShelleyNecklineFacing()
                Exit Sub
            Case 24
                PleatedFrontNeckFacing()
            Case Else
                DrawFrontNeckline((FrontFinLength - udtSetting.CfExtension), 129, colFacingFront) 'facing
        End Select
        DrawCenterFrontFacing((FrontFinLength - udtSetting.CfExtension), FExtension)
        DrawFacingFrontShoulderLine(CfNeckPt)
        DrawLowerOutsideEdge(CfNeckPt, (FrontFinLength - udtSetting.CfExtension))
        ' Tie Front facings get no seam allowances on the front layer.
        If udtStyleText.UStyle <> "Tie Front" Then
            If udtSetting.SeamAll > 0 Then Call AddSeams(129, colFacingFront, True)
        End If

        Select Case udtStyle.BNeckline
            Case 8, 9
                Select Case udtStyleText.UStyle
                    Case "Kimono Yoke with Pleats", "Oversized Kimono", "Square Hemline Top"
                        BackNecklineFacings()
                End Select
        End Select
        ' A combined facing moves the back layer 3 units toward negative X, as in the sheath
        ' routine.
        If gbComboFacing = True Then
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(139, dpP0)
        End If
    End Sub
    'Purpose: Draws the front shoulder line of the facing
    Friend Sub DrawFacingFrontShoulderLine(ByVal CfNeckPt As Point2d)
        'front neck facing shoulder line

        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' FShoulderPt is placed by Locate on the line from gdpFNeckPt toward gdpFShldPt:
        ' FacingWidth along for most necklines, one less for neckline 7, and the full front
        ' shoulder length gdFShLth for a combined facing; FacingWidth 2.5 puts it 2.5 along, or
        ' 1.5 for neckline 7.
        Select Case udtStyle.FNeckline
            Case 7
                Locate(gdpFNeckPt, gdpFShldPt, (udtSetting.FacingWidth - 1), FShoulderPt)
                AddLineBP(gdpFNeckPt, FShoulderPt)
            ' Necklines 22 and 23 draw no shoulder line and leave FShoulderPt as it was; their
            ' upper-edge branches start from gdpFArmscyeInt or gdpFShldPt instead.
            Case 22, 23
                'do nothing
            Case Else
                If gbComboFacing = False Then
                    Locate(gdpFNeckPt, gdpFShldPt, udtSetting.FacingWidth, FShoulderPt)
                Else
                    Locate(gdpFNeckPt, gdpFShldPt, gdFShLth, FShoulderPt)
                End If
                AddLineBP(gdpFNeckPt, FShoulderPt)
        End Select
        ' The upper edge is drawn from here rather than by callers, so it always follows the
        ' setting of FShoulderPt; the CfNeckPt argument is passed on as received.
        DrawUpperOutsideEdge(CfNeckPt)
    End Sub
    'Purpose: To draw the upper outside edge of the front facing
    '         extends to the lower outside edge
    Friend Sub DrawUpperOutsideEdge(ByVal CfNeckPt As Point2d)
        Dim dpP3 As Point2d
        Dim i As Double
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' A combined facing is drawn by ComboSheathArmholeFacingFront and the neckline-specific
        ' edges below are skipped.
        If gbComboFacing = True Then
            ComboSheathArmholeFacingFront(129, colFacingFront)
            Exit Sub
        End If
        ' For these waist-level necklines every 'CfNeckPt.Y - i' below is measured from the centre
        ' front waist point instead of the neck point.
        Select Case udtStyle.FNeckline
            Case 41, 42, 43, 46, 47, 48, 52, 55
                CfNeckPt.X = gdpCfWaistPt.X
                CfNeckPt.Y = gdpCfWaistPt.Y
        End Select

        ' i is how far the facing reaches from centre front in X and below the reference point in
        ' Y; mock wrap 51 doubles it, so FacingWidth 2.5 gives 5.
        Select Case udtStyle.FNeckline
            Case 51
                i = udtSetting.FacingWidth * 2
            Case Else
                i = udtSetting.FacingWidth
        End Select

        ' Jeans with zipper type 3 ignore the neckline code: one arc from FShoulderPt to (-i,
        ' CfNeckPt.Y - i) with a guide point 0.25 further out at the same height; CfNeckPt.Y 14
        ' and i 2.5 put the end at (-2.5, 11.5).
        If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
            dpP0.X = -i
            dpP0.Y = CfNeckPt.Y - i
            dpP1.X = -(udtSetting.FacingWidth + 0.25)
            dpP1.Y = CfNeckPt.Y - i
            AddArcBP(FShoulderPt, dpP1, dpP0)
        Else

            Select Case udtStyle.FNeckline
                ' A straight edge joins the inner corner (-i, CfNeckPt.Y - i) to FShoulderPt.
                Case 11, 12, 34, 100 'crossover, derham
                    dpP0.X = -i
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, FShoulderPt)
                Case 1, 21, 24, 25
                    ' For these necklines the closure decides where the arc ends: at the side
                    ' corner (-i) for closures 1, 2 and 17 and for unlined dresses, otherwise at
                    ' FExtension, with the guide point 0.25 toward negative X from the end.
                    Select Case udtStyle.UClosure
                        Case 1, 2, 17 'single breasted
                            'facing arc
                            dpP0.X = -i
                            dpP0.Y = CfNeckPt.Y - i
                            dpP1.X = -(udtSetting.FacingWidth + 0.25)
                            dpP1.Y = CfNeckPt.Y - i
                            AddArcBP(FShoulderPt, dpP1, dpP0)
                        Case Else
                            If giGarmentType = 4 Then 'dress
                                If udtStyle.Lining = 2 Then  '  "unlined" 
                                    dpP0.X = -i
                                    dpP0.Y = CfNeckPt.Y - i
                                    dpP1.X = -(udtSetting.FacingWidth + 0.25)
                                    dpP1.Y = CfNeckPt.Y - i
                                    AddArcBP(FShoulderPt, dpP1, dpP0)
                                Else
                                    dpP0.X = (FExtension)
                                    dpP0.Y = CfNeckPt.Y - i
                                    dpP1.X = dpP0.X - 0.25
                                    dpP1.Y = CfNeckPt.Y - i
                                    AddArcBP(FShoulderPt, dpP1, dpP0)
                                End If

                            Else
                                dpP0.X = (FExtension)
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = dpP0.X - 0.25
                                dpP1.Y = CfNeckPt.Y - i
                                AddArcBP(FShoulderPt, dpP1, dpP0)
                            End If
                    End Select
                Case 13
                    ' Neckline 13 runs a straight line from FShoulderPt to the origin.
                    dpP1.X = 0
                    dpP1.Y = 0
                    AddLineBP(FShoulderPt, dpP1)
                Case 3, 16, 19, 28, 38, 53 'princess, empire, trap, fitted, 
                    dpP1.X = -i
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(FShoulderPt, dpP1)
                ' These necklines drop straight down from FShoulderPt to the facing depth, keeping
                ' its X.
                Case 41, 45, 46, 47, 48, 52, 54
                    dpP1.X = FShoulderPt.X
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(FShoulderPt, dpP1)
                ' These necklines build an inner corner dpP3 from a point dpP2 set 0.6875 right of
                ' the neck point and 1.8125 above the centre front neck level; closure 4 draws
                ' nothing.
                Case 2, 27, 40, 43, 58
                    Select Case udtStyle.UClosure
                        Case 1, 2, 17 'surplice closure
                            dpP0.X = 0
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = -0.25
                            dpP1.Y = CfNeckPt.Y
                            dpP2.X = gdpFNeckPt.X + 0.6875
                            dpP2.Y = CfNeckPt.Y + 1.8125
                            ' LocatePtArc is asked for a point 0.25 along the arc through dpP2,
                            ' dpP1 and dpP0; if the result lies above dpP2 it is retried with
                            ' -0.25 to take the point on the other side.
                            LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpP3)
                            If dpP3.Y > dpP2.Y Then
                                LocatePtArc(dpP2, dpP1, dpP0, -0.25, dpP3)
                            End If
                            ' LinePt with -gdRAngle and then Locate at FacingWidth from dpP2
                            ' produce the corner that the next line joins to FShoulderPt.
                            LinePt(dpP2, dpP3, 0.25, -gdRAngle, dpP3)
                            Locate(dpP2, dpP3, udtSetting.FacingWidth, dpP3)
                            AddLineBP(dpP3, FShoulderPt)
                            dpP0.X = -i
                            dpP0.Y = CfNeckPt.Y - i
                            ' The arc's guide point sits 0.05 right of and 0.25 below the corner,
                            ' and the arc ends at the inner corner (-i, CfNeckPt.Y - i).
                            dpP1.X = dpP3.X + 0.05
                            dpP1.Y = dpP3.Y - 0.25
                            AddArcBP(dpP3, dpP1, dpP0)
                        ' Closure 3 repeats the construction; dresses end the arc at the side
                        ' corner, other garments at (FExtension, CfNeckPt.Y - i).
                        Case 3
                            If giGarmentType = 4 Then 'dress
                                dpP0.X = 0
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = -0.25
                                dpP1.Y = CfNeckPt.Y
                                dpP2.X = gdpFNeckPt.X + 0.6875
                                dpP2.Y = CfNeckPt.Y + 1.8125
                                LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpP3)
                                If dpP3.Y > dpP2.Y Then
                                    LocatePtArc(dpP2, dpP1, dpP0, -0.25, dpP3)
                                End If
                                LinePt(dpP2, dpP3, 0.25, -gdRAngle, dpP3)
                                Locate(dpP2, dpP3, udtSetting.FacingWidth, dpP3)
                                AddLineBP(dpP3, FShoulderPt)

                                dpP0.X = -i
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = dpP3.X + 0.05
                                dpP1.Y = dpP3.Y - 0.25
                                AddArcBP(dpP3, dpP1, dpP0)
                            Else
                                dpP0.X = 0
                                dpP0.Y = CfNeckPt.Y
                                dpP1.X = -0.25
                                dpP1.Y = CfNeckPt.Y
                                dpP2.X = gdpFNeckPt.X + 0.6875
                                dpP2.Y = CfNeckPt.Y + 1.8125
                                LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpP3)
                                If dpP3.Y > dpP2.Y Then
                                    LocatePtArc(dpP2, dpP1, dpP0, -0.25, dpP3)
                                End If
                                LinePt(dpP2, dpP3, 0.25, -gdRAngle, dpP3)
                                Locate(dpP2, dpP3, udtSetting.FacingWidth, dpP3)
                                AddLineBP(dpP3, FShoulderPt)
                                dpP0.X = (FExtension)
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = dpP0.X - 0.25
                                dpP1.Y = CfNeckPt.Y - i
                                AddArcBP(dpP3, dpP1, dpP0)
                            End If
                        ' Closures 0 and 5 use the same corner and end at FExtension like
                        ' non-dress closure 3; the three copies of this corner construction have
                        ' to be changed together.
                        Case 0, 5
                            'drape closure
                            dpP0.X = 0
                            dpP0.Y = CfNeckPt.Y
                            dpP1.X = -0.25
                            dpP1.Y = CfNeckPt.Y
                            dpP2.X = gdpFNeckPt.X + 0.6875
                            dpP2.Y = CfNeckPt.Y + 1.8125
                            LocatePtArc(dpP2, dpP1, dpP0, 0.25, dpP3)
                            If dpP3.Y > dpP2.Y Then
                                LocatePtArc(dpP2, dpP1, dpP0, -0.25, dpP3)
                            End If
                            LinePt(dpP2, dpP3, 0.25, -gdRAngle, dpP3)
                            Locate(dpP2, dpP3, udtSetting.FacingWidth, dpP3)
                            AddLineBP(dpP3, FShoulderPt)
                            dpP0.X = (FExtension)
                            dpP0.Y = CfNeckPt.Y - i
                            dpP1.X = dpP0.X - 0.25
                            dpP1.Y = CfNeckPt.Y - i
                            AddArcBP(dpP3, dpP1, dpP0)
                        Case 4
                            'no closure
                    End Select
                Case 51 'mock wrap
                    dpP0.X = -i
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, FShoulderPt)
                Case 6, 26, 44, 49
                    ' Necklines 6, 26, 44 and 49 draw an L: a vertical edge from FShoulderPt down
                    ' to the facing depth, then across to (-i, CfNeckPt.Y - i).
                    dpP0.X = FShoulderPt.X
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, FShoulderPt)
                    dpP0.X = FShoulderPt.X
                    dpP0.Y = CfNeckPt.Y - i
                    dpP1.X = (-i)
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, dpP1)
                Case 5, 50, 55
                    ' The corner here sits 0.5 - i right of the neck point X and 1 above the
                    ' centre front neck level, so a FacingWidth of 2.5 puts it 2 left of
                    ' gdpFNeckPt.X.
                    dpP3.X = gdpFNeckPt.X + 0.5 - i
                    dpP3.Y = CfNeckPt.Y + 1.0
                    AddLineBP(dpP3, FShoulderPt)
                    dpP0.X = -i
                    dpP0.Y = CfNeckPt.Y - i
                    dpP1.X = dpP3.X + 0.05
                    dpP1.Y = dpP3.Y - 0.25
                    AddArcBP(dpP3, dpP1, dpP0)
                Case 4, 17
                    dpP0.X = -i
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, FShoulderPt)

                Case 7, 15
                    dpP1.X = -i
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(FShoulderPt, dpP1)

                ' Collarless bands arc from FShoulderPt to the inner corner, with the guide point
                ' 0.25 straight below FShoulderPt.
                Case 30, 59 ' collarless band
                    dpP0.X = -i
                    dpP0.Y = CfNeckPt.Y - i
                    dpP1.X = FShoulderPt.X
                    dpP1.Y = FShoulderPt.Y - 0.25
                    AddArcBP(FShoulderPt, dpP1, dpP0)
                Case 22
                    ' Neckline 22 starts at the armhole point gdpFArmscyeInt, drops straight to
                    ' the facing depth and runs across to -i.
                    dpP0.X = gdpFArmscyeInt.X
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(gdpFArmscyeInt, dpP0)

                    dpP1.X = -i
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, dpP1)
                Case 23
                    ' Neckline 23 starts at the shoulder point and moves 1 unit toward positive X
                    ' on its way down, then runs across to -i.
                    dpP0.X = gdpFShldPt.X + 1.0
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(gdpFShldPt, dpP0)
                    dpP1.X = -i
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, dpP1)
                Case 9, 10, 18, 42
                    dpP0.X = FShoulderPt.X
                    dpP0.Y = CfNeckPt.Y - i
                    AddLineBP(FShoulderPt, dpP0)
                    dpP1.X = -i
                    dpP1.Y = CfNeckPt.Y - i
                    AddLineBP(dpP0, dpP1)
                ' These neckline codes draw no upper edge here.
                Case 8
                Case 14
                Case 20
                Case 29 ' bateau
                Case 31
                Case 32
                Case 33
                Case 35
                Case 36
                Case 37
                Case 39
                Case 56
                Case 57 'hood
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Draws the lower and side edges of the front facing; FrontFinLength is the caller's length
    ''' already reduced by CfExtension, and the waist point replaces CfNeckPt for the same neckline
    ''' codes as in DrawUpperOutsideEdge. The closure code picks the outline, and for closures 0, 3
    ''' and 5 a zipper version of the hem shape is added at the end unless the jeans branch has
    ''' already returned.
    ''' </summary>
    Friend Sub DrawLowerOutsideEdge(ByVal CfNeckPt As Point2d, ByVal FrontFinLength As Double)
        Dim i As Double
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' GetHip fills FHip and BHip; only the vee-front branch reads FHip.
        GetHip(FHip, BHip)
        Select Case udtStyle.FNeckline
            Case 41, 42, 43, 46, 47, 48, 52, 55
                CfNeckPt.X = gdpCfWaistPt.X
                CfNeckPt.Y = gdpCfWaistPt.Y
        End Select

        Select Case udtStyle.FNeckline
            Case 51
                i = udtSetting.FacingWidth * 2
            Case Else
                i = udtSetting.FacingWidth
        End Select

        ' NeckFinish 2 makes a short facing ending 6 units below the facing depth, the same
        ' CfHem.Y that DrawCenterFrontFacing uses, so both must change together; CfNeckPt.Y 14 and
        ' i 2.5 put the hem at 5.5.
        Select Case udtStyle.NeckFinish
            Case 2
                CfHem.X = 0
                CfHem.Y = CfNeckPt.Y - i - 6
                dpP0.X = -i
                dpP0.Y = CfHem.Y
                AddLineBP(CfHem, dpP0)
                dpP0.X = -i
                dpP0.Y = CfHem.Y
                dpP1.X = -i
                dpP1.Y = CfNeckPt.Y - i
                AddLineBP(dpP0, dpP1)                                       'side facing edge
                ' The fold marking runs from 1 above the hem at centre front to 0.25 past centre
                ' front at SeamAll above the neck point.
                dpP0.X = CfHem.X
                dpP0.Y = CfHem.Y + 1
                dpP1.X = -0.25
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawMarkings(dpP0, dpP1)          'folder edge: facing fold line
                ' With seam allowances on and closure 0, a marking extends centre front SeamAll
                ' below the hem.
                If udtSetting.SeamAll > 0 Then
                    If udtStyle.UClosure = 0 Then
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y - udtSetting.SeamAll
                        DrawMarkings(CfHem, dpP0)
                    End If
                End If
            Case Else
                Select Case udtStyle.UClosure
                    ' Diagonal closure: the side edge runs from the inner corner down to the
                    ' facing length, then the hem runs across to centre front.
                    Case 12
                        dpP0.X = -i
                        dpP0.Y = CfNeckPt.Y - i
                        dpP1.X = -i
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = -i
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                    ' Vee front: GetFacingExtensions sets FExtension to BustPoint + 1, so a
                    ' BustPoint of 3.5 gives 4.5 and the slanted edge turns at X 1.5 (FExtension -
                    ' 3).
                    Case 11
                        Select Case giGarmentType
                            Case 2, 4, 7 'shirt, dress
                                Select Case udtStyleText.UStyle
                                    Case "Peplum"
                                        dpP0.X = 0
                                        dpP0.Y = FrontFinLength
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                        dpP0.X = FExtension - 3.0R
                                        dpP0.Y = CfNeckPt.Y
                                        AddLineBP(FShoulderPt, dpP0)
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                    Case Else
                                        ' Non-peplum vee fronts draw a hem from (-FExtension,
                                        ' FrontFinLength - FrontHemDepth) to the side at -FHip, a
                                        ' pointed outline through (FExtension - 3, 0) and
                                        ' (-(FExtension + 1), FrontFinLength), and a side rise 3
                                        ' units above the hem.
                                        CfHem.X = -FExtension
                                        CfHem.Y = FrontFinLength - udtSetting.FrontHemDepth
                                        FSideHem.X = -FHip
                                        FSideHem.Y = FrontFinLength
                                        AddLineBP(CfHem, FSideHem)
                                        dpP0.X = FExtension - 3.0R
                                        dpP0.Y = 0
                                        AddLineBP(FShoulderPt, dpP0)
                                        dpP1.X = -(FExtension + 1.0R)
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                        dpP0.X = FSideHem.X
                                        dpP0.Y = FrontFinLength + 3
                                        AddLineBP(FSideHem, dpP0)
                                        dpP1.X = -(FExtension + 1.0R)
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                        dpP0.X = FExtension
                                        dpP0.Y = 0
                                        AddLineBP(dpP0, CfHem)
                                End Select
                            Case 3, 5  'jacket, bodice-sloper
                                ' Jackets and slopers with ULength 4 turn the slanted edge at Y 0;
                                ' other lengths turn it FNeckDepth below the reference point.
                                Select Case udtStyle.ULength
                                    Case 4 ' normal
                                        dpP0.X = 0
                                        dpP0.Y = FrontFinLength
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                        dpP0.X = FExtension - 3.0R
                                        dpP0.Y = 0
                                        AddLineBP(FShoulderPt, dpP0)
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                    Case Else 'style Casual and normal
                                        dpP0.X = 0
                                        dpP0.Y = FrontFinLength
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                        dpP0.X = FExtension - 3.0R
                                        dpP0.Y = CfNeckPt.Y - udtSetting.FNeckDepth
                                        AddLineBP(FShoulderPt, dpP0)
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                End Select
                        End Select
                    Case 3
                        ' Jeans with zipper type 3 draw the side edge and hem and return, which
                        ' also skips the zipper hem shapes at the end of this routine.
                        If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
                            dpP0.X = -i
                            dpP0.Y = CfNeckPt.Y - i
                            dpP1.X = -i
                            dpP1.Y = FrontFinLength
                            AddLineBP(dpP0, dpP1)
                            dpP0.X = FExtension
                            dpP0.Y = FrontFinLength
                            dpP1.X = -i
                            dpP1.Y = FrontFinLength
                            AddLineBP(dpP0, dpP1)
                            Exit Sub
                        Else
                            Select Case udtStyle.FNeckline
                                Case 3, 5, 6, 16, 17, 22, 23, 26, 28, 44, 49, 50, 51, 53, 55
                                    ' Collar style 33 and dresses get a full-length facing (hem at
                                    ' FrontFinLength plus a side edge); other garments get only a
                                    ' short line across at the facing depth.
                                    Select Case udtStyle.CollarStyle
                                        Case 33
                                            dpP0.X = FExtension 'princess dress cardigan
                                            dpP0.Y = FrontFinLength
                                            dpP1.X = -i
                                            dpP1.Y = FrontFinLength
                                            AddLineBP(dpP0, dpP1)
                                            dpP0.X = -i
                                            dpP0.Y = CfNeckPt.Y - i
                                            dpP1.X = -i
                                            dpP1.Y = FrontFinLength
                                            AddLineBP(dpP0, dpP1)
                                        Case Else
                                            Select Case giGarmentType
                                                Case 4
                                                    dpP0.X = FExtension 'dress
                                                    dpP0.Y = FrontFinLength
                                                    dpP1.X = -i
                                                    dpP1.Y = FrontFinLength
                                                    AddLineBP(dpP0, dpP1)
                                                    dpP0.X = -i
                                                    dpP0.Y = CfNeckPt.Y - i
                                                    dpP1.X = -i
                                                    dpP1.Y = FrontFinLength
                                                    AddLineBP(dpP0, dpP1)
                                                Case Else
                                                    dpP0.X = FExtension 'princess dress cardigan
                                                    dpP0.Y = CfNeckPt.Y - i
                                                    dpP1.X = -i
                                                    dpP1.Y = CfNeckPt.Y - i
                                                    AddLineBP(dpP0, dpP1)
                                            End Select
                                    End Select
                                ' These necklines close with a line at the facing depth from
                                ' FExtension to FShoulderPt's X, meeting the vertical upper edge
                                ' drawn for them.
                                Case 45, 46, 47, 48, 52, 54
                                    dpP0.X = FExtension
                                    dpP0.Y = CfNeckPt.Y - i
                                    dpP1.X = FShoulderPt.X
                                    dpP1.Y = CfNeckPt.Y - i
                                    AddLineBP(dpP0, dpP1)
                                Case 4, 7, 9, 10, 15, 18, 42
                                    ' Dresses get a full-length facing; other garments close just
                                    ' below the neckline at the facing depth.
                                    If giGarmentType = 4 Then 'dress, sundress
                                        dpP0.X = FExtension
                                        dpP0.Y = FrontFinLength
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                        dpP0.X = -i
                                        dpP0.Y = CfNeckPt.Y - i
                                        dpP1.X = -i
                                        dpP1.Y = FrontFinLength
                                        AddLineBP(dpP0, dpP1)
                                    Else 'sleeveless shirt
                                        dpP0.X = FExtension
                                        dpP0.Y = CfNeckPt.Y - i
                                        dpP1.X = -i
                                        dpP1.Y = CfNeckPt.Y - i
                                        AddLineBP(dpP0, dpP1)
                                    End If
                            End Select
                        End If
                    ' With no closure, each listed neckline gets one horizontal line at the facing
                    ' depth starting from FExtension.
                    Case 0, 5 'crewneck,no closure
                        Select Case udtStyle.FNeckline
                            Case 3, 5, 6, 16, 17, 19, 22, 23, 26, 28, 38, 44, 49, 50, 51, 53, 55
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = -i
                                dpP1.Y = CfNeckPt.Y - i
                                AddLineBP(dpP0, dpP1)
                            Case 41, 45, 46, 47, 48, 52, 54
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = FShoulderPt.X
                                dpP1.Y = CfNeckPt.Y - i
                                AddLineBP(dpP0, dpP1)
                            Case 7 'hole in the wall bodice
                                ' Necklines 7 and 4 measure from the centre front length
                                ' udtMeas.Cf plus 1 or 0.5 rather than from CfNeckPt; Cf 15 and i
                                ' 2.5 give Y 13.5 and 13.
                                dpP0.X = FExtension
                                dpP0.Y = udtMeas.Cf + 1.0R - i
                                dpP1.X = -i
                                dpP1.Y = udtMeas.Cf + 1.0R - i
                                AddLineBP(dpP0, dpP1)
                            Case 4 'ladica bodice
                                dpP0.X = FExtension
                                dpP0.Y = udtMeas.Cf + 0.5R - i
                                dpP1.X = -i
                                dpP1.Y = udtMeas.Cf + 0.5R - i
                                AddLineBP(dpP0, dpP1)
                            Case 9, 10, 15, 18, 42  ' reverse & cutaway jacket 
                                dpP0.X = FExtension
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = -i
                                dpP1.Y = CfNeckPt.Y - i
                                AddLineBP(dpP0, dpP1)
                        End Select
                    Case 30, 59 'Collarless hoods
                        ' Hood closures 30 and 59 draw the side edge with DrawMarkings instead of
                        ' AddLineBP, then the hem across to centre front.
                        dpP0.X = -i
                        dpP0.Y = CfNeckPt.Y - i
                        dpP1.X = -i
                        dpP1.Y = FrontFinLength
                        DrawMarkings(dpP0, dpP1) 'front facing edge
                        dpP0.X = -i
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1) 'front hem of facing
                        ' A parallel marking sits SeamAll beyond the side edge, running from
                        ' SeamAll above the inner corner to SeamAll below the hem, with a short
                        ' line back to the side edge at that lower level.
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = -i - udtSetting.SeamAll
                            dpP0.Y = CfNeckPt.Y - i + udtSetting.SeamAll
                            dpP1.X = -i - udtSetting.SeamAll
                            dpP1.Y = FrontFinLength - udtSetting.SeamAll
                            DrawMarkings(dpP0, dpP1) 'side shoulder seam allowance
                            dpP0.X = -i
                            dpP0.Y = FrontFinLength - udtSetting.SeamAll
                            dpP1.X = -i - udtSetting.SeamAll
                            dpP1.Y = FrontFinLength - udtSetting.SeamAll
                            DrawMarkings(dpP0, dpP1)
                        End If
                    Case 1, 2, 17
                        ' Buttoned closures on necklines 4 and 7 get a full side edge and hem;
                        ' other necklines try hem shapes 3 or 8, 4 and 6 before the plain
                        ' outlines.
                        Select Case udtStyle.FNeckline
                            Case 4, 7
                                dpP0.X = -i
                                dpP0.Y = CfNeckPt.Y - i
                                dpP1.X = -i
                                dpP1.Y = FrontFinLength
                                AddLineBP(dpP0, dpP1) 'facing edge, shirt closure
                                dpP0.X = FExtension
                                dpP0.Y = FrontFinLength
                                dpP1.X = -i
                                dpP1.Y = FrontFinLength
                                AddLineBP(dpP0, dpP1)
                            Case Else
                                Select Case udtStyle.HemShape
                                    Case 3, 8
                                        DrawVFrontHemShape(FrontFinLength)
                                    Case 4
                                        DrawWeskitHemShape(FrontFinLength)
                                    Case 6
                                        DrawRoundFrontHemShape(FrontFinLength)
                                    Case Else
                                        ' Tie Front stops the side edge at Y 0 and runs the hem
                                        ' from FExtension only to centre front, so the two edges
                                        ' do not meet.
                                        If udtStyleText.UStyle = "Tie Front" Then
                                            dpP0.X = -i
                                            dpP0.Y = CfNeckPt.Y - i
                                            dpP1.X = -i
                                            dpP1.Y = 0
                                            AddLineBP(dpP0, dpP1)
                                            dpP0.X = FExtension
                                            dpP0.Y = FrontFinLength
                                            dpP1.X = 0
                                            dpP1.Y = FrontFinLength
                                            AddLineBP(dpP0, dpP1)
                                        Else
                                            Select Case udtStyle.FNeckline
                                                ' These necklines also close the top with a line
                                                ' from the inner corner to FShoulderPt's X.
                                                Case 45, 46, 47, 48, 52, 54
                                                    dpP0.X = -i
                                                    dpP0.Y = CfNeckPt.Y - i
                                                    dpP1.X = FShoulderPt.X
                                                    dpP1.Y = CfNeckPt.Y - i
                                                    AddLineBP(dpP0, dpP1)
                                                    dpP0.X = -i
                                                    dpP0.Y = CfNeckPt.Y - i
                                                    dpP1.X = -i
                                                    dpP1.Y = FrontFinLength
                                                    AddLineBP(dpP0, dpP1)
                                                    dpP0.X = FExtension
                                                    dpP0.Y = FrontFinLength
                                                    dpP1.X = -i
                                                    dpP1.Y = FrontFinLength
                                                    AddLineBP(dpP0, dpP1)
                                                Case Else
                                                    dpP0.X = -i
                                                    dpP0.Y = CfNeckPt.Y - i
                                                    dpP1.X = -i
                                                    dpP1.Y = FrontFinLength
                                                    AddLineBP(dpP0, dpP1)
                                                    dpP0.X = FExtension
                                                    dpP0.Y = FrontFinLength
                                                    dpP1.X = -i
                                                    dpP1.Y = FrontFinLength
                                                    AddLineBP(dpP0, dpP1)
                                            End Select
                                        End If
                                End Select
                        End Select
                    Case 13
                End Select
        End Select
        ' Runs after the outline for closures 0, 3 and 5 whatever NeckFinish was, adding the
        ' zipper version of the chosen hem shape.
        Select Case udtStyle.UClosure
            Case 0, 3, 5 'no zipper closure
                Select Case udtStyle.HemShape
                    Case 4
                        DrawWeskitHemShapeForZipper(FrontFinLength)
                    Case 3, 8
                        DrawVFrontHemShapeForZipper(FrontFinLength)
                    Case 7
                        DrawStraightFrontHemShapeForZipper(FrontFinLength)
                    Case 6
                        DrawRoundFrontHemShapeForZipper(FrontFinLength)
                End Select
        End Select
    End Sub
    'Purpose: Creates the center front facing.
    '         Starts from center waist extends to the center front neckpoint.
    Friend Sub DrawCenterFrontFacing(ByVal FrontFinLength As Double, ByVal FExtension As Double)
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' CfNeckPt here is the module field, refreshed on each call, while the parameters shadow
        ' the FrontFinLength and FExtension fields.
        GetCfNeckPoint(CfNeckPt)

        Select Case udtStyle.FNeckline
            Case 41, 42, 43, 46, 47, 48, 52, 55
                CfNeckPt.X = gdpCfWaistPt.X
                CfNeckPt.Y = gdpCfWaistPt.Y
        End Select
        ' FNeckPt copies the global neck point for the surplice closure, the only closure routine
        ' given it instead of CfNeckPt.
        FNeckPt.X = gdpFNeckPt.X
        FNeckPt.Y = gdpFNeckPt.Y
        ' CfHem starts at the facing length; NeckFinish 2 shortens it, and closures 0, 5, 14, 3
        ' and 100 then overwrite its Y again.
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        Select Case udtStyle.NeckFinish
            Case 2
                CfHem.Y = CfNeckPt.Y - udtSetting.FacingWidth - 6
        End Select
        ' The module's HemAllowance is replaced by SeamAll here, while the no-closure and zipper
        ' routines are passed 0 instead.
        HemAllowance = udtSetting.SeamAll
        Select Case udtStyle.UClosure
            Case 0, 5, 14 'none,slit
                Select Case udtStyle.FNeckline
                    Case 37 'Tunic
                        ' The tunic ends at half the neck depth: FNeckDepth 8 with CfNeckPt.Y 14
                        ' gives 10, the point TunicNecklineFrontFacing joins.
                        CfHem.Y = (CfNeckPt.Y) - (udtSetting.FNeckDepth / 2)
                    Case 51 'mock wrap
                        CfHem.X = 0
                        ' Mock wrap: FacingWidth 2.5 and FNeckHeight 0 with CfNeckPt.Y 14 give 14
                        ' - 2.5 - 2 = 9.5.
                        CfHem.Y = (CfNeckPt.Y) - (udtSetting.FacingWidth) - 2 + udtSetting.FNeckHeight
                    Case Else
                        CfHem.X = 0
                        CfHem.Y = (CfNeckPt.Y) - (udtSetting.FacingWidth)
                End Select
                DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, 0, 129, colFacingFront)
            Case 1, 2 'single breasted
                DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 3, 100 'cardigan, zipper
                ' Jeans with zipper type 3 restore the full facing length and use the
                ' single-breasted outline.
                If udtStyleText.UStyle = "Jeans" And udtSetting.ZipperType = 3 Then
                    CfHem.X = 0
                    CfHem.Y = FrontFinLength
                    DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
                Else
                    CfHem.X = 0
                    CfHem.Y = (CfNeckPt.Y) - (udtSetting.FacingWidth)
                    Select Case udtStyle.FNeckline
                        Case 51
                            CfHem.X = 0
                            CfHem.Y = (CfNeckPt.Y) - (udtSetting.FacingWidth) - 2 + udtSetting.FNeckHeight
                    End Select
                    DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, 0, 129, colFacingFront)
                End If
            Case 17 'double breasted
                DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 13 'surplice
                DrawSurpliceClosure(FExtension, FNeckPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 8 'button placket
                DrawButtonPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 7 'hidden placket
                DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
            Case 11 'veefront
                DrawVeeFrontClosure(FExtension, CfNeckPt, CfHem, 129, colFacingFront)
            Case 12 'diagonal closure
                DrawDiagonalClosure(FExtension, CfNeckPt, CfHem, HemAllowance, 129, colFacingFront)
            ' These closure codes draw no centre front edge here.
            Case 4, 6, 9, 10 'single button, double button
            Case 15, 16 'zipper closure
        End Select
        ' The label goes 0.25 inside the facing's side edge and 0.5 below the reference point;
        ' gsPieceName is set just before DrawText, which receives only the point and layer.
        dpP0.X = -(udtSetting.FacingWidth - 0.25)
        dpP0.Y = (CfNeckPt.Y) - 0.5
        gsPieceName = "Neck Facing Front"
        Call DrawText(dpP0, 129)
    End Sub
    'Purpose: Gets the facing extensions, based on closure selected 
    Friend Sub GetFacingExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
        ' iIncrease is 0.25 for buttons under 0.75 wide and 0.5 otherwise, plus 0.25 more for
        ' neckline 28.
        Dim iIncrease As Double
        If udtSetting.ButtonWidth < 0.75 Then iIncrease = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then iIncrease = 0.5
        If udtStyle.FNeckline = 28 Then
            iIncrease = iIncrease + 0.25
        End If
        ' Each closure sets both the facing extension and the global hemline extension; a 1.0
        ' button gives single breasted 0.5 + 0.5 = 1.0, or 1.25 on neckline 28.
        Select Case udtStyle.UClosure
            Case 1  'single breasted
                FExtension = (udtSetting.ButtonWidth / 2.0R + iIncrease)
                gdFHemlineExt = (udtSetting.ButtonWidth / 2.0R + iIncrease)
            Case 13 'surplice
                FExtension = (udtMeas.BustPoint + 1)
                gdFHemlineExt = (udtMeas.BustPoint - 0.25)
            Case 2  'double breasted
                ' Double breasted adds BustPoint - 1 to the button extension: BustPoint 3.5 with a
                ' 1.0 button gives 2.5 + 1.0 = 3.5.
                FExtension = (udtMeas.BustPoint - 1.0R + (udtSetting.ButtonWidth / 2.0R + iIncrease))
                gdFHemlineExt = (udtMeas.BustPoint - 1.0R + (udtSetting.ButtonWidth / 2.0R + iIncrease))
            Case 3, 17  'cardigan, double breasted
                FExtension = (0)
                gdFHemlineExt = (0)
            Case 7  'hidden placket
                ' The hidden placket facing is seven button extensions less 0.5: a 1.0 button
                ' gives (0.5 + 0.5) * 7 - 0.5 = 6.5, while the hemline keeps the single extension
                ' of 1.0.
                FExtension = ((udtSetting.ButtonWidth / 2.0R + iIncrease) * 7 - 0.5)
                gdFHemlineExt = (udtSetting.ButtonWidth / 2.0R + iIncrease)
            Case 12 'diagonal closure
                ' Diagonal and vee front reach BustPoint + 1 but give the hemline no extension.
                FExtension = (udtMeas.BustPoint + 1)
                gdFHemlineExt = (0)
            Case 11 'veefront
                FExtension = (udtMeas.BustPoint + 1)
                gdFHemlineExt = (0)
            Case Else
                FExtension = (0)
                gdFHemlineExt = (0)
        End Select
        ' The back extension follows BClosure separately: the jeans back closure uses the button
        ' extension, a back slit three quarters of half BWidth (BWidth 16 gives 6), and any other
        ' code 0.
        Select Case udtStyle.BClosure
            Case 3  'jeans back closure
                BExtension = (udtSetting.ButtonWidth / 2.0R + iIncrease)
                gdBHemlineExt = (udtSetting.ButtonWidth / 2.0R + iIncrease)
            Case 4 'back slit
                BExtension = (udtMeas.BWidth / 2.0R * 0.75)
                gdBHemlineExt = (0)
            Case Else
                BExtension = (0)
                gdBHemlineExt = (0)
        End Select
    End Sub
    'Purpose: Draws the tunic style front neckline
    Friend Sub TunicNecklineFrontFacing()
        ' dy is half the front neck depth, the depth at which the tunic facing meets centre front.
        Dim dy As Double
        dy = udtSetting.FNeckDepth / 2
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        ' FShoulderPt is read below, so DrawFacingFrontShoulderLine must have run first, as it
        ' does in SheathNecklineFacings.
        GetCfNeckPoint(CfNeckPt)
        Dim TPt0 As Point2d
        TPt0.X = CfNeckPt.X - 0.5 + udtSetting.FNeckWidth
        TPt0.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight
        Dim TPt1 As Point2d
        ' TPt1 is the outer corner, FacingWidth in from centre front and FacingWidth below Cf -
        ' 0.5 + FNeckHeight; Cf 15, FNeckHeight 0 and FacingWidth 2.5 give (-2.5, 12).
        TPt1.X = -udtSetting.FacingWidth
        TPt1.Y = udtMeas.Cf - 0.5 + udtSetting.FNeckHeight - udtSetting.FacingWidth

        dpP1.X = FShoulderPt.X
        dpP1.Y = FShoulderPt.Y - 0.25
        ' The arc runs from the shoulder point to the corner, with its guide point 0.25 straight
        ' below FShoulderPt.
        AddArcBP(FShoulderPt, dpP1, TPt1)

        dpP1.X = TPt1.X
        ' A vertical edge goes down from the corner to 1 above the centre front meeting point;
        ' FNeckDepth 8 with CfNeckPt.Y 14 ends it at Y 11.
        dpP1.Y = CfNeckPt.Y - ((dy * 1) - 1.0R)
        AddLineBP(TPt1, dpP1)

        ' The last segment slants from the centre front point at CfNeckPt.Y - dy (10 in the
        ' example) up to the lower end of the vertical edge.
        dpP0.X = CfNeckPt.X 'true point
        dpP0.Y = CfNeckPt.Y - (dy * 1)
        AddLineBP(dpP0, dpP1)

    End Sub
End Module
