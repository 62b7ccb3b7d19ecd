' Draws pants pattern pieces (a pull-on front with an inset panel, box-pleat fronts and backs) and
' a rectangular tie into the active CAD document. The routines share module-level points and
' values (CfWaistPt, FSideHip, Ss, Inseam, dpP0, dpP1, LegLength and others). GetPantDimensions,
' the pant-length routine and the knee-line routine fill these before anything is drawn. Each
' piece selects its layer and colour before adding geometry, since the drawing calls take no
' layer. Measured lengths are stored in gd* globals as each edge is drawn. Seam allowances are
' added per layer only when udtSetting.SeamAll is positive.
Imports System.Reflection
Imports vb = Microsoft.VisualBasic
Imports CADEngineCameo.Cameo

Imports CADEngineCameo.CameoConstants
Imports PLUSCollectionLibrary

Partial Module modSlackStyles

    ''' <summary>
    ''' Builds two pieces: the inset panel on layer 131 and the remaining front leg on layer 108.
    ''' Both share the curved top edge, which is drawn once on each layer. Any exception is reported
    ''' through GeneralError with this method's name.
    ''' </summary>
    Friend Sub PullOnPantsInsetPanelFront()
        'PullOnPantsInsetPanelFront Macro
        Dim Pos As Point2d
        ' Top edge of the inset at x = 0, placed below CfWaistPt by the yoke depth or by the leg
        ' length less 0.5.
        Dim TopLineSideWaistPt As Point2d
        Try

            'Get Pants Dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
            FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt,
            BCrotchExt, FDart, BDart, SDart)

            ' Ss and Inseam are then handed to GetFrontKneeLine, so the lengths are computed
            ' first.
            SlackFrontPantLength(Ss, Inseam)

            'Locate the knee line
            GetFrontKneeLine(FSideWaist, FSideHip, fcrotchpt, FGrain, fhem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            'Adjust sidewaist and hip if no dart
            Select Case udtStyle.LWaist
                ' Without a dart the side waist is pulled to the hip's x, so the side seam runs
                ' straight up from the hip.
                Case StyleWaist.NoDart
                    FSideWaist.x = FSideHip.x
                Case Else
            End Select

            ' Yoke depth above hip depth becomes hip depth minus 1 (9 with hip depth 8 gives 7).
            ' An equal value is kept. The change is written back into udtSetting, so later pieces
            ' see the clamped value.
            If udtSetting.LYokeDepth > udtSetting.HipDepth Then udtSetting.LYokeDepth = udtSetting.HipDepth - 1.0#

            'Draw the top of the pant inset(real waist)
            LegLength = LINELENGTH(CfWaistPt, FMidHip)
            ' LegLength here is the straight distance from CF waist to mid hip. Example: with
            ' LegLength 7 and yoke 6, the top line sits 6 below the waist and Locate gets 4. With
            ' yoke 8 the else branch runs instead: the top line sits 6.5 below and Locate gets
            ' 4.5.
            If LegLength > udtSetting.LYokeDepth Then
                TopLineSideWaistPt.x = 0.0#
                TopLineSideWaistPt.y = CfWaistPt.y - udtSetting.LYokeDepth
                Locate(FSideWaist, FSideHip, (udtSetting.LYokeDepth - 2.0#), Pos)
            Else
                TopLineSideWaistPt.x = 0.0#
                TopLineSideWaistPt.y = CfWaistPt.y - (LegLength - 0.5)
                Locate(FSideWaist, FSideHip, (LegLength - 2.5), Pos)
            End If

            'Set Layer/Color for Layout
            gActiveCAD.SetLayer((-1), 131)
            ' Layer 131 with colYFront holds the inset panel outline.
            gActiveCAD.SetColor((-1), colYFront)

            ' --- draw from ABUTTED WAIST - LEFT to Locate (or Position)

            Select Case udtStyle.LWaist
                ' FSideWaist.x was already set to the hip x above. The CF edge of a dartless inset
                ' goes through DrawCF, while other waists get a plain line.
                Case StyleWaist.NoDart
                    FSideWaist.x = FSideHip.x
                    DrawCF(CfWaistPt, TopLineSideWaistPt)
                Case Else
                    'straight line
                    AddLineBP(CfWaistPt, TopLineSideWaistPt)
            End Select

            Select Case udtStyle.LWaist
                ' When the CF waist and side waist are level, the waist is a straight line.
                ' Otherwise it is an arc through a point 3 to the left of CF at waist height.
                ' gdFWaistLength takes the matching line or arc length.
                Case StyleWaist.Dart
                    ' STRAIGHT DART WAIST - left to hip

                    If CfWaistPt.y = FSideWaist.y Then
                        'if no waist dart add line
                        AddLineBP(CfWaistPt, FSideWaist)
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Else
                        'Draw an arc
                        DPP1.x = CfWaistPt.x - 3.0#
                        DPP1.y = CfWaistPt.y

                        AddArcBP(CfWaistPt, dpP1, FSideWaist)

                        gdFWaistLength = LENGTHOFARC(CfWaistPt, dpP1, FSideWaist)
                    End If
                Case StyleWaist.NoDart
                    DrawMarkings(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    Dim temp As Double
                    ' Band height is two waistband widths plus seam allowance plus 1/8. For
                    ' example, 1.25*2 + 0.625 + 0.125 = 3.25. The three markings trace that band
                    ' from CF across to SeamAll inside the side hip, then back to side-waist
                    ' height.
                    temp = udtSetting.WaistbandWidth * 2.0# + udtSetting.SeamAll + 1.0# / 8.0#
                    dpP0.x = CfWaistPt.x
                    dpP0.y = CfWaistPt.y
                    dpP1.x = CfWaistPt.x
                    dpP1.y = CfWaistPt.y + temp
                    DrawMarkings(dpP0, dpP1)
                    dpP0.x = CfWaistPt.x
                    dpP0.y = CfWaistPt.y + temp
                    dpP1.x = FSideHip.x - udtSetting.SeamAll
                    dpP1.y = CfWaistPt.y + temp
                    DrawMarkings(dpP0, dpP1)
                    dpP0.x = FSideHip.x - udtSetting.SeamAll
                    dpP0.y = CfWaistPt.y + temp
                    dpP1.x = FSideHip.x - udtSetting.SeamAll
                    dpP1.y = FSideWaist.y
                    DrawMarkings(dpP0, dpP1)
            End Select

            ' Right edge of the inset, from side waist down to the located point Pos.
            AddLineBP(FSideWaist, Pos) 'right

            'back waist ARC

            dpP0.x = TopLineSideWaistPt.x - 1.0# / 4.0#
            dpP0.y = TopLineSideWaistPt.y
            ' Curved top of the inset: an arc from the top-line point, through a point 1/4 to its
            ' left, ending at Pos.
            AddArcBP(TopLineSideWaistPt, dpP0, Pos)

            'Add Seamline
            If udtSetting.SeamAll > 0 Then

                ' For a dartless waist, the CF line is extended SeamAll beyond the top line before
                ' seams are added.
                Select Case udtStyle.LWaist
                    Case StyleWaist.NoDart
                        dpP0.x = 0.0#
                        dpP0.y = TopLineSideWaistPt.y - udtSetting.SeamAll
                        DrawCF(TopLineSideWaistPt, dpP0)
                    Case Else
                End Select

                ' Seams for layer 131 are added while that layer is still current, before
                ' switching to 108.
                AddSeams(131, colYFront, True)
            End If

            'Set Layer/Color for Layout
            gActiveCAD.SetLayer((-1), 108)
            gActiveCAD.SetColor((-1), colLFront)

            'Draw the rest of pants front-left

            AddLineBP(Pos, FSideHip)    ' left hip point to waist
            ' Same arc as the inset's lower edge, redrawn on layer 108 so the front leg has a
            ' matching top.
            dpP0.x = TopLineSideWaistPt.x - 1.0# / 4.0#
            dpP0.y = TopLineSideWaistPt.y
            AddArcBP(TopLineSideWaistPt, dpP0, Pos)

            'Right side up 1- hipshape
            dpP1.x = FSideHip.x
            ' Side seam continues up from the hip by 1 plus HipShape; with HipShape 0.5 that is
            ' 1.5.
            dpP1.y = FSideHip.y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            FilledRectangleMarking(FSideHip)
            ' The knee line and gdFKneeWidth are produced only when the finished length reaches
            ' past knee depth minus crotch depth.
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' Grainline sits FGrain to the right of the side hip and runs from hip height to Ss.y
            ' + 2.
            DPP0.x = FSideHip.x + FGrain
            DPP0.y = FSideHip.y
            dpP1.x = FSideHip.x + FGrain
            'reg front hip w/grain
            dpP1.y = Ss.Y + 2.0#

            DrawGrainline(dpP0, dpP1)

            ' Crotch curve from mid hip through mid crotch to the crotch point. The next line
            ' joins it to the inset's top line, forming the front below the inset.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(TopLineSideWaistPt, FMidHip)

            'Calculate pant length - bottom point
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' An elastic-casing hem draws a rolled cuff, chosen by leg style. Leg styles other
            ' than the cuff and straight or boot legs draw no hem in this branch. Other hemlines
            ' use the ordinary front hemline.
            If (udtStyle.PantsHemline = StyleHemline.ElasticCasing) Then ' elastic casing
                Select Case udtStyle.PantLegStyle
                    Case StyleLeg.CuffBT
                        DPP0.x = FSideHip.x    ' inset
                        DPP0.y = FSideHip.y - (1 + udtSetting.HipShape)

                        ' Inner cuff point: x is the crotch extension less 3/4, and y is the
                        ' crotch point's y less the crotch extension.
                        DPP1.x = FCrotchExt - 3.0# / 4.0#
                        DPP1.y = FCrotchPt.y - FCrotchExt 'FRONT - INSEAM Y - less crotch extension on the inside leg

                        RolledCuff(DPP0, Ss, DPP1, Inseam)

                    Case StyleLeg.BootLeg, StyleLeg.Straight
                        ' knee depth + ss drop
                        dpP0.x = FSideHip.x + FGrain + FHem / 2.0# + udtSetting.KneeCir
                        ' Cuff reference point at knee depth below the side waist, raised by
                        ' SsDrop. Its x is the grain offset plus half the hem plus knee
                        ' circumference.
                        dpP0.y = FSideWaist.y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.x = FSideHip.x + FGrain + FHem / 2.0# + udtSetting.KneeCir
                        dpP1.y = FSideWaist.y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If


            'Seated figure
            If udtMeas.SeatedFigure = True Then
                'add the crotch tuck for bent leg joints - figure
                DrawPantsCrotchTuck(FMidHip, FSideHip)
            End If

            'Add Seamline
            If udtSetting.SeamAll > 0 Then
                ' Seams for the front-leg layer 108.
                AddSeams(108, colLFront, True)
            End If

            'Add style name
            dpP0.x = -4.0#
            dpP0.y = CfWaistPt.y - 1.0#
            ' gsPieceName is read by the text routine, so it is set just before each label call.
            gsPieceName = "Inset Panel"
            DrawText(dpP0, 131)

            dpP0.x = -4.0#
            dpP0.y = TopLineSideWaistPt.y - 4.0#
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

            dpP0.x = 0.0#
            dpP0.y = 3.0#
            ' Layer 131 is passed to SeparatePieces with offset (0, 3).
            SeparatePieces(131, dpP0)

        Catch ex As Exception
            ' The running method's name is given to GeneralError for reporting.
            Dim strProcName As String = $"{MethodBase.GetCurrentMethod().Name}"
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the tie as a rectangle 2 high with corners (0,0) and (width,2) on layer 131. Width is
    ''' twice the sum of the two values from GetHip; for example, 10 and 1 give 22.
    ''' </summary>
    Friend Sub WrapPantsTie()
        'DrawTie Macro

        gActiveCAD.SetLayer((-1), 131)
        gActiveCAD.SetColor((-1), colYFront)

        Dim Point1 As Point2d
        Dim Point2 As Point2d
        Dim Length, width As Double

        Dim hipwidth, unused As Double
        GetHip(hipwidth, unused)
        width = (hipwidth + unused) * 2
        Length = 2.0#

        Point1.x = 0.0#
        Point1.y = Length
        Point2.x = 0.0#
        Point2.y = 0.0#
        AddLineBP(Point1, Point2)

        Point1.x = 0.0#
        Point1.y = Length
        Point2.x = width
        Point2.y = Length
        AddLineBP(Point1, Point2)

        Point1.x = width
        Point1.y = Length
        Point2.x = width
        Point2.y = 0.0#
        AddLineBP(Point1, Point2)

        Point1.x = 0.0#
        Point1.y = 0.0#
        Point2.x = width
        Point2.y = 0.0#
        AddLineBP(Point1, Point2)

        '  Add the style name
        Point1.x = width / 2.0#
        Point1.y = 1.0#
        gsPieceName = "Pattern: Wrap Pants Tie"
        ' Labels are centred at half the width, at y 1 and then 3/8 lower.
        DrawTextToAngle(Point1, 0.0#)

        Point1.x = width / 2.0#
        Point1.y = Point1.y - 3.0# / 8.0#
        gsPieceName = "Cut 4"
        DrawTextToAngle(Point1, 0.0#)

        ' Add the seamline if selected
        If udtSetting.SeamAll > 0 Then
            ' Seams here pass False as the last argument, unlike the pants pieces.
            AddSeams(131, colYFront, False)
        End If

        ' Separate the pieces
        Point1.x = -(hipwidth + unused) * 2
        ' The offset point passed to SeparatePieces is the negative tie width in x and gdSideseam
        ' + 4 in y.
        Point1.y = gdSideseam + 4.0#

        SeparatePieces(131, Point1)
    End Sub

    ''' <summary>
    ''' Draws a box-pleated front on layer 108 by splitting the dart and inserting twice the pleat
    ''' width between its legs. The side waist, side hip and side seam end move left by that amount.
    ''' Errors go to GeneralError.
    ''' </summary>
    Friend Sub BoxPleatSlacks()
        Try
            ' draw the layer

            gActiveCAD.SetLayer((-1), 108)
            gActiveCAD.SetColor((-1), colLFront)

            'Get pant dimensions
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
            FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt,
            BCrotchExt, FDart, BDart, SDart)

            'Compute Pants lengths
            SlackFrontPantLength(Ss, Inseam)

            'Compute knee position
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

            ' RDart1, LDart1 and DartPt1 are filled here, and all pleat geometry is measured from
            ' them.
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)

            ' points marked in front:
            ' RDart1    - Right waist at dart
            ' LDart1    - Left waist adjacent to dart
            ' DartPt1   - bottom of dart

            'Calculate pleat width
            Dim PleatWidth As Double
            ' A box pleat folds twice, so the inserted width doubles the setting; 1.5 gives 3.
            PleatWidth = udtSetting.PleatWidth * 2.0#

            ' adjust by pleat
            FSideWaist.x = FSideWaist.x - PleatWidth
            FSideHip.x = FSideHip.x - PleatWidth
            Ss.x = Ss.x - PleatWidth
            ' --- draw from ABUTTED WAIST - LEFT to DART POINT
            AddLineBP(CfWaistPt, RDart1)
            ' LegLength first holds the CF-to-dart waist segment. It is later reused for the
            ' crotch arc length.
            LegLength = LINELENGTH(CfWaistPt, RDart1)
            AddLineBP(RDart1, DartPt1)
            dpP1.x = DartPt1.x
            dpP1.y = Ss.y
            DrawMarkings(DartPt1, dpP1)

            ' Left dart leg, shifted left by the pleat width. Fold markings run from each leg down
            ' to Ss.y, with the pleat centre halfway between.
            DPP0.x = DartPt1.x - PleatWidth
            DPP0.y = DartPt1.y
            DPP1.x = LDart1.x - PleatWidth
            DPP1.y = LDart1.y
            AddLineBP(DPP0, DPP1)

            DPP0.x = DartPt1.x - PleatWidth
            DPP0.y = DartPt1.y
            DPP1.x = DartPt1.x - PleatWidth
            DPP1.y = Ss.y
            DrawMarkings(DPP0, DPP1)

            DPP0.x = DartPt1.x - PleatWidth / 2.0#
            DPP0.y = DartPt1.y
            DPP1.x = DartPt1.x - PleatWidth / 2.0#
            DPP1.y = Ss.y
            DrawPleatCenter(DPP0, DPP1)

            ' draw the rest of pants front-right

            DPP0.x = DartPt1.x - PleatWidth
            DPP0.y = DartPt1.y
            AddLineBP(DPP0, DartPt1)

            DPP0.x = LDart1.x - PleatWidth
            DPP0.y = LDart1.y
            AddLineBP(DPP0, FSideWaist)

            ' Calculate waist length
            gdFWaistLength = LegLength + LINELENGTH(DPP0, FSideWaist)

            dpP1.x = FSideHip.x
            dpP1.y = FSideHip.y + 0.25
            ' Side seam from waist to hip is an arc through a point 0.25 above the hip.
            AddArcBP(FSideWaist, dpP1, FSideHip)

            FilledRectangleMarking(FSideHip)

            'Right side up 1
            dpP1.x = FSideHip.x
            dpP1.y = FSideHip.y - (1.0 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            ' Grainline placed 1 left of CF, running from hip height to Ss.y + 2.
            DPP0.x = CfWaistPt.x - 1.0#
            DPP0.y = FSideHip.y
            dpP1.x = CfWaistPt.x - 1.0#
            'reg front hip w/grain
            dpP1.y = Ss.Y + 2.0#

            DrawGrainline(DPP0, DPP1)

            'ADD ARC

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' Crotch arc length, added to the CF-to-mid-hip distance to give gdFCrotchLength.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            Select Case udtStyle.LClosure
                ' With a CF closure the centre front is only marked, and CutOnFlyFront later adds
                ' the fly shape.
                Case StyleClosure.CFClosure
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtStyle.LClosure = StyleClosure.ButtonFly Then
                FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            'Calculate pant length - bottom point
            DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            ' draw the hemline
            DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            If udtStyle.LClosure = StyleClosure.CFClosure Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If

            'Add Seamline
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' Add style name. Like "straight canvas slack pant"

            dpP0.x = FSideHip.x / 2.0#
            'center the string at 1/2 the leg width
            dpP0.y = CfWaistPt.y - (udtSetting.LFDartLength + 1.0)

            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim strProcName As String = $"{MethodBase.GetCurrentMethod().Name}"
            GeneralError(strProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Back counterpart of BoxPleatSlacks on layer 112, mirrored: pleat width is added rather than
    ''' subtracted, so side points move right. Unlike the front, it has no error handler.
    ''' </summary>
    Friend Sub BoxPleatSlacksBack()
        'DrawBackBox Macro

        gActiveCAD.SetLayer((-1), 112)
        gActiveCAD.SetColor((-1), colLBack)

        'Get the dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip,
        FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt,
        BCrotchExt, FDart, BDart, SDart)

        ' Compute Pants lengths
        SlackBackPantLength(Ss, Inseam)

        ' compute knee position
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)

        Dim PleatWidth As Double = udtSetting.PleatWidth * 2

        ' Calculate
        BSideWaist.x += PleatWidth
        BSideHip.x += PleatWidth
        Ss.x += PleatWidth

        ' Dart point height is reset to exactly LBDartLength below the CB waist, replacing the
        ' value from the dart routine.
        DartPt1.y = CbWaistPt.y - udtSetting.LBDartLength


        AddLineBP(CbWaistPt, LDart1)
        LegLength = LINELENGTH(CbWaistPt, LDart1)

        AddLineBP(LDart1, DartPt1)
        dpP1.x = DartPt1.x
        dpP1.y = Ss.y
        DrawMarkings(DartPt1, dpP1)

        ' Right dart leg shifted right by the pleat width. Markings and the pleat centre mirror
        ' the front.
        DPP0.x = DartPt1.x + PleatWidth
        DPP0.y = DartPt1.y
        DPP1.x = RDart1.x + PleatWidth
        DPP1.y = RDart1.y
        AddLineBP(DPP0, DPP1)

        DPP0.x = DartPt1.x + PleatWidth
        DPP0.y = DartPt1.y
        DPP1.x = DartPt1.x + PleatWidth
        DPP1.y = Ss.y
        DrawMarkings(DPP0, DPP1)

        DPP0.x = DartPt1.x + PleatWidth / 2.0#
        DPP0.y = DartPt1.y
        DPP1.x = DartPt1.x + PleatWidth / 2.0#
        DPP1.y = Ss.y
        DrawPleatCenter(DPP0, DPP1)

        ' draw the rest of pants backt-left
        DPP0.x = DartPt1.x + PleatWidth
        DPP0.y = DartPt1.y
        AddLineBP(DPP0, DartPt1)

        DPP0.x = RDart1.x + PleatWidth
        DPP0.y = RDart1.y
        AddLineBP(DPP0, BSideWaist)

        ' Calculate waist length
        gdBWaistLength = LegLength + LINELENGTH(DPP0, BSideWaist)

        dpP1.x = BSideHip.x
        dpP1.y = BSideHip.y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)

        FilledRectangleMarking(BSideHip)

        'Right side up 1
        dpP1.x = BSideHip.x
        dpP1.y = BSideHip.y - (1.0 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        ' Back grainline sits 1 right of CB.
        DPP0.x = CbWaistPt.x + 1.0#
        DPP0.y = BSideHip.Y
        dpP1.x = CbWaistPt.x + 1.0#
        'reg front hip w/grain
        dpP1.y = Ss.Y + 2.0#
        DrawGrainline(DPP0, DPP1)


        ' draw the knee line
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)

        ' Back crotch length is the CB-to-mid-hip line plus the back crotch arc.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        If udtStyle.LClosure = StyleClosure.ButtonFly Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If

        DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam)

        ' draw the hemline
        DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)

        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If


        ' add style name
        dpP0.x = -(gdBodyWidth - 2.0#)
        DPP0.y = CbWaistPt.Y - 4.0#
        gsPieceName = "Back"
        DrawText(DPP0, 112)

        ' The offset passed to SeparatePieces is the front side-hip x less 6, with y 0.
        DPP0.x = FSideHip.x - 6.0#
        DPP0.y = 0.0#
        SeparatePieces(112, DPP0)

    End Sub

End Module
