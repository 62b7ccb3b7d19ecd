Option Strict Off
Option Explicit On

''' <summary>
''' Every point and length below is a module-level field shared by all the procedures here. Each
''' procedure refreshes most of them from GetCulottePantDimensions or GetPantDimensions, but a field
''' it reads before assigning still holds what the previous procedure left in it.
''' </summary>
Module modCulottes
    Private bReturnVal As Boolean
    Private FCrotchPt, InseamAtKnee, SsAtKnee, FMidCrotch, BMidCrotch As Point2d
    Private InseamDiff As Double
    Private FMidHip, BMidHip, FSideHip, BSideHip, BSideWaist As Point2d
    Private CfWaistPt, Ss, Inseam As Point2d
    Private BCrotchPt As Point2d
    Private dpP0, dpP1, dpP2, CenterHem, FSideHem, BSideHem As Point2d
    Private FWaist, BWaist, SDart As Double
    Private Crotch As Double
    Private FGrain, BGrain As Double
    Private FHem, BHem As Double
    Private FDart, BDart, FCrotchExt, BCrotchExt As Double
    Private CbWaistPt, FSideWaist As Point2d
    Private RDart1, RDart2, RDart3 As Point2d
    Private LDart1, LDart2, LDart3 As Point2d
    Private DartPt1, DartPt2, DartPt3, MidDart1 As Point2d
    Private DartAngle, LegLength As Double
    Private CrotchPt As Point2d

    Friend Sub DartedCulottes()
        Try

            ' PURPOSE: Draw a Culotte with Waist Darts
            ' INPUT: User specifications

            gActiveCAD.SetLayer(-1, 108)                               ' Set Layer and color
            gActiveCAD.SetColor(-1, colLFront)

            ' Get pattern dimensions
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, CrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)           ' Calc tuck point away from nib point

            '' GET PANT DIMENSIONS ''

            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' Get Center Hem point
            CenterHem.X = CrotchPt.X
            CenterHem.Y = 0

            ' Pattern Detail points
            FMidHip.X = udtSetting.FCrotchWidth
            ' FMidHip drops half the eased crotch depth below the waist, then moves by
            ' FCrotchHeight. Example: a waist Y of 30 with a crotch depth of 10 plus 1 ease gives
            ' Crotch 11, so Y is 24.5 + FCrotchHeight.
            FMidHip.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight

            '' DRAW CULOTTE FRONT ''

            gdFWaistLength = FWaist                                    ' Front Waist length
            dpP0.X = 0                                                 ' Get angle from point
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0                                                 ' Get angle to point
            dpP1.Y = 0
            ' DartAngle is derived from the vertical CF line, running from the waist to Y = 0,
            ' together with PantFlare. Front panels rotate by -DartAngle and back panels by
            ' +DartAngle.
            DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)    ' Calc pant Flare

            InseamDiff = LINELENGTH(CenterHem, CrotchPt)                                        ' Get length difference from BL to CrotchPt
            ' The step passed to Locate is InseamDiff minus PantsFinLength. Example: a crotch
            ' point 10 above Y = 0 and a finished length of 8 give a step of 2. If PantsFinLength
            ' is larger than InseamDiff, the step is negative.
            Locate(CenterHem, CrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)      ' Calc center Hem point

            '' DRAW FRONT PANEL ''

            ' Right dart leg line
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            AddLineBP(dpP0, RDart1)
            DrawDartLeg(RDart1, DartPt1)

            ' Left dart leg line
            DrawDartLeg(LDart1, DartPt1)

            ' Calc Fside waist point
            LegLength = LINELENGTH(FSideWaist, DartPt1)                                  ' Length of waist to dart
            ' LegLength is measured before the call because LinePt writes its result back into
            ' FSideWaist, the same variable it reads. The waist point keeps its distance from
            ' DartPt1 and only turns by the flare angle.
            LinePt(DartPt1, FSideWaist, LegLength, -DartAngle, FSideWaist)

            ' Left Dart Leg line
            AddLineBP(LDart1, FSideWaist)

            ' Calc side seam/hem point
            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            ' dpP0 lies straight below FSideWaist at hem level. Rotating it by the flare angle
            ' keeps the side seam as long as the vertical drop while moving the hem point out.
            LegLength = LINELENGTH(FSideWaist, dpP0)                                     ' Length of waist to dart
            LinePt(FSideWaist, dpP0, LegLength, -DartAngle, FSideHem)

            ' The side seam bends at FSideHip. Both segments are summed into gdFSideseamLength,
            ' which the back panel uses to size its own side seam.
            AddLineBP(FSideWaist, FSideHip)                                              ' Side seam
            AddLineBP(FSideHip, FSideHem)

            ' Total side seam length
            gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) + LINELENGTH(FSideWaist, FSideHip)

            ' Draw Add rectangle rep to width of hand
            FilledRectangleMarking(FSideHip)

            ' The grainline runs halfway across the hip width and stops 2 inside both the waist
            ' and the hem.
            dpP0.X = FSideHip.X / 2                                                     ' Draw the Front grainline
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Add Crotch Arc
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, CrotchPt)
            ' LegLength now holds the crotch arc length and must not be reused before
            ' gdFCrotchLength adds it to the straight CF segment.
            LegLength = LENGTHOFARC(FMidHip, dpP1, CrotchPt)

            ' LClosure 9 both turns the CF into a marking here and triggers CutOnFlyFront below.
            ' The two checks must stay in step.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)             ' Draw center Front. cutline
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' Draw inseam
            AddLineBP(CenterHem, CrotchPt)

            ' Add Front Closure to side Hem line 
            dpP1.X = CenterHem.X - 1
            dpP1.Y = CenterHem.Y
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            ' Draw front dart
            LocateMid(RDart1, LDart1, MidDart1)
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

            ' Calc knee line points if necessary
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                ' This is reached only when PantsFinLength exceeds KneeDepth minus gdCrotchDepth.
                ' Example: a knee depth of 22 and a crotch depth of 10 give 12, so a length of 14
                ' draws the knee line and a length of 12 does not. The line spans FHem/2 + KneeCir
                ' on each side of FSideHip.X + FGrain, so FHem 10 and KneeCir 1 give a width of
                ' 12.
                dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, dpP1)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If

            ' Add  closure
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            ' Add seams all around the pattern piece if requested
            If udtSetting.SeamAll > 0 Then
                ' The flared hem allowance is drawn before AddSeams, so it is in place when the
                ' seams are added around the piece.
                DrawPantFlaredFrontHemline(FSideHip, FSideHem, CenterHem)     ' Adds seam allowance to side Hem line if any
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            ' Inside the Catch, GetCurrentMethod names this procedure, so GeneralError reports
            ' where the failure happened.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the darted culotte back on layer 112. This procedure has no Try block, so an exception
    ''' here reaches the caller. It reads gdFSideseamLength, which a front procedure must already
    ''' have set.
    ''' </summary>
    Friend Sub DartedCulottesBack()

        gActiveCAD.SetLayer(-1, 112)                               ' Set Layer and color
        gActiveCAD.SetColor(-1, colLBack)

        ' Get pattern dimensions
        GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, CrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)            ' Calc tuck point away from nib point

        '' GET PANT DIMENSIONS ''

        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' Get Mid Hip point
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight

        '' DRAW CULOTTE BACK ''

        gdBWaistLength = BWaist                                     ' Back Waist length
        dpP0.X = 0                                                  ' Get angle from point
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0                                                  ' Get angle to point
        dpP1.Y = 0
        DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)     ' Calc pant Flare

        ' The back hem starts BCrotchExt left of CB at Y = 0, then is moved along the inseam to
        ' the finished length, as on the front.
        CenterHem.X = CbWaistPt.X - BCrotchExt                      ' Align hem to crotch
        CenterHem.Y = 0                                             ' Align hem to CL
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)                                        ' Get length difference from BL to CrotchPt
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)      ' Calc center Hem point

        ' Right dart leg line
        AddLineBP(CbWaistPt, LDart1)
        DrawDartLeg(LDart1, DartPt1)

        ' Left dart Leg line
        DrawDartLeg(RDart1, DartPt1)

        ' Calc Bside waist point
        LegLength = LINELENGTH(BSideWaist, DartPt1)                                  ' Length of waist to dart
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, BSideWaist)

        ' Calc side seam/hem point
        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)                                     ' Length of waist to dart
        LinePt(BSideWaist, dpP0, LegLength, DartAngle, BSideHem)    ' Calc Bside Hem point

        ' Add Side seam
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)    ' Locate waist point from Bside hem point and front side seam length measurement

        ' BSideWaist has just been moved along the side seam so that its distance from BSideHem
        ' equals gdFSideseamLength. That global is set by the front procedure, so the front panel
        ' must be drawn first. Otherwise the back side seam takes whatever length is already in
        ' the global.
        AddLineBP(BSideWaist, BSideHip)                             ' Side seam
        AddLineBP(BSideHip, BSideHem)
        AddLineBP(RDart1, BSideWaist)

        ' Add Hip rectangle
        RectangleMarking(BSideHip)

        ' Back Crotch line 
        AddLineBP(CenterHem, BCrotchPt)

        ' Add Back Closure to Hem line
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

        ' Draw back Low waist line
        AddLineBP(BMidHip, CbWaistPt)
        LegLength = LINELENGTH(BMidHip, CbWaistPt)
        dpP1.X = BMidHip.X
        dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        ' Draw back grainline
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        ' Draw back dart
        LocateMid(LDart1, RDart1, MidDart1)
        TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)

        ' Calc knee line points if necessary
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            ' This mirrors the front knee line: the centre is BSideHip.X minus BGrain, and the
            ' width is still BHem + 2 × KneeCir.
            dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP0, dpP1)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)                                   ' Sv back knee width
        End If

        If udtSetting.SeamAll > 0 Then
            DrawPantFlaredBackHemline(BSideHip, BSideHem, CenterHem)        ' Adds seam allowance to side Hem line if any
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' If separate view port separate pieces
        dpP0.X = -(4.5 * udtSetting.PantFlare)
        ' The back is offset in X by 4.5 times the flare. Example: a PantFlare of 2 moves the
        ' piece by -9.
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Box pleat front: the same construction as DartedCulottes, with the crotch shifted 5 right of
    ''' the CF line and extra high waist, CL and low waist markings added.
    ''' </summary>
    Friend Sub BoxPleatCulotteFront()
        Try

            ' PURPOSE: Draw a Box Pleat Culotte
            ' INPUT: User specifications

            gActiveCAD.SetLayer(-1, 108)                               ' Set Layer and color
            gActiveCAD.SetColor(-1, colLFront)

            ' Get pattern dimensions
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, CrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)           ' Calc tuck point away from nib point

            '' GET PANT DIMENSIONS ''

            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' Pattern Detail points
            FMidHip.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight

            ' Draw a Box Pleat Culotte ''

            ' Get Center Hem point
            CrotchPt.X = CrotchPt.X + 5
            ' CrotchPt has just been pushed 5 right, matching the 5 added to FMidHip.X, the dart
            ' start and the closure line. All of these have to move together or the crotch arc and
            ' inseam no longer meet.
            CenterHem.X = CrotchPt.X
            CenterHem.Y = 0

            '' DRAW CULOTTE FRONT ''

            gdFWaistLength = FWaist                                    ' Front Waist length
            dpP0.X = 0                                                 ' Get angle from point
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0                                                 ' Get angle to point
            dpP1.Y = 0
            DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)    ' Calc pant Flare

            CenterHem.X = CrotchPt.X
            CenterHem.Y = 0
            InseamDiff = LINELENGTH(CenterHem, CrotchPt)                                        ' Get length difference from BL to CrotchPt
            Locate(CenterHem, CrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)      ' Calc center Hem point

            '' DRAW FRONT PANEL ''

            ' Right dart leg line
            dpP0.X = 5
            dpP0.Y = CfWaistPt.Y
            AddLineBP(dpP0, RDart1)
            DrawDartLeg(RDart1, DartPt1)

            ' Left dart leg line
            DrawDartLeg(LDart1, DartPt1)

            ' Calc Fside waist point
            LegLength = LINELENGTH(FSideWaist, DartPt1)                                  ' Length of waist to dart
            LinePt(DartPt1, FSideWaist, LegLength, -DartAngle, FSideWaist)

            ' Left Dart Leg line
            AddLineBP(LDart1, FSideWaist)

            ' Calc side seam/hem point
            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)                                     ' Length of waist to dart
            LinePt(FSideWaist, dpP0, LegLength, -DartAngle, FSideHem)
            AddLineBP(FSideWaist, FSideHip)                                              ' Side seam
            AddLineBP(FSideHip, FSideHem)

            ' Total side seam length
            gdFSideseamLength = LINELENGTH(FSideHip, FSideHem) + LINELENGTH(FSideWaist, FSideHip)

            ' Draw Add rectangle rep to width of hand
            FilledRectangleMarking(FSideHip)

            ' Add Inseam
            AddLineBP(CenterHem, CrotchPt)

            ' Add Front Closure to side Hem line 
            dpP1.X = CenterHem.X - 1
            dpP1.Y = CenterHem.Y
            DrawHemlineCurve(FSideHem, dpP1, CenterHem)
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            ' Draw high waist line
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0
            dpP1.Y = CfWaistPt.Y - 4.5
            DrawMarkings(dpP0, dpP1)

            ' Last puts the handle of the marking just drawn into glEHandle0, and SetLineType
            ' follows at once so the style goes on that marking. Drawing anything in between would
            ' restyle a different entity.
            bReturnVal = gActiveCAD.Last(glEHandle0)
            SetLineType(18)               ' Draw the high waist line
            dpP0.X = 0
            dpP0.Y = CfWaistPt.Y - 4.5
            dpP1.X = 0
            dpP1.Y = CenterHem.Y
            DrawMarkings(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            SetLineType(26)               ' Draw the CL

            ' Draw low waist line
            dpP0.X = 5
            dpP0.Y = CfWaistPt.Y - (Crotch / 2)
            dpP1.X = 5
            dpP1.Y = CenterHem.Y
            DrawMarkings(dpP0, dpP1)

            bReturnVal = gActiveCAD.Last(glEHandle0)
            SetLineType(9)                ' Draw the low waist line

            ' The punch mark sits 4.5 below the CF waist, where the high waist marking ends and
            ' the CL marking starts.
            dpP1.X = 0                                       ' center Front punch marking
            dpP1.Y = CfWaistPt.Y - 4.5
            FilledCircleMarking(dpP1)

            ' Add Crotch Arc
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, CrotchPt)
            LegLength = LENGTHOFARC(FMidHip, dpP1, CrotchPt)

            ' Add  closure
            dpP0.X = CfWaistPt.X + 5
            dpP0.Y = CfWaistPt.Y
            dpP1.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
            dpP1.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight


            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(dpP0, dpP1)
                Case Else
                    AddLineBP(dpP0, dpP1)
            End Select

            ' LegLength still holds the crotch arc length at this point. The front crotch length
            ' is the straight closure segment plus that arc.
            gdFCrotchLength = LINELENGTH(dpP0, dpP1) + LegLength

            ' Draw front grainline
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Draw front dart
            LocateMid(RDart1, LDart1, MidDart1)
            TrueFirstFrontDart(RDart1, LDart1, MidDart1, DartPt1)

            ' Calc knee line points if necessary
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                DrawKneeline(dpP0, dpP1)
                gdFKneeWidth = LINELENGTH(dpP0, dpP1)
            End If

            ' Add cut on closure
            dpP0.X = CfWaistPt.X + 5
            dpP0.Y = CfWaistPt.Y
            dpP1.X = CfWaistPt.X + 5 + udtSetting.FCrotchWidth
            dpP1.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight
            If udtStyle.LClosure = 9 Then CutOnFlyFront(dpP0, dpP1)

            ' Add seams all around the pattern piece if requested
            If udtSetting.SeamAll > 0 Then
                DrawPantFlaredFrontHemline(FSideHip, FSideHem, CenterHem)     ' Adds seam allowance to side Hem line if any
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Box pleat back. The waist markers are drawn at the unshifted CB before CbWaistPt, CenterHem
    ''' and BCrotchPt move 5 left.
    ''' </summary>
    Friend Sub BoxPleatCulottesBack()

        gActiveCAD.SetLayer(-1, 112)                             ' Set Layer and color
        gActiveCAD.SetColor(-1, colLBack)

        ' Get pattern dimensions
        GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, CrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)        ' Calc tuck point away from nib point

        '' GET PANT DIMENSIONS ''

        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' Get Mid Hip point
        BMidHip.X = CbWaistPt.X - 5 + udtSetting.BCrotchWidth
        ' BMidHip.X already subtracts 5 because it is set before CbWaistPt shifts. It therefore
        ' ends at the shifted CbWaistPt.X plus BCrotchWidth, the same X the low waist line uses
        ' further down.
        BMidHip.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight

        '' DRAW CULOTTE BACK ''

        gdBWaistLength = BWaist                                     ' Back Waist length
        dpP0.X = 0                                                  ' Get angle from point
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0                                                  ' Get angle to point
        dpP1.Y = 0
        DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)     ' Calc pant Flare

        ' Get Center Hem level for the markers
        CenterHem.X = CbWaistPt.X - BCrotchExt
        CenterHem.Y = 0
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)

        ' Draw the Back waist markers
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - 4.5
        DrawMarkings(CbWaistPt, dpP0)
        ' Same Last/SetLineType pairing as on the front. The punch mark below reuses dpP0, so it
        ' lands where the high waist marking ends, 4.5 below the CB waist.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetLineType(18)               ' Draw the high waist line

        ' Draw center back punch marking
        FilledCircleMarking(dpP0)

        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y - 4.5
        dpP1.X = CbWaistPt.X
        dpP1.Y = CenterHem.Y
        DrawMarkings(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetLineType(26)               ' Draw the CL

        dpP0.X = CbWaistPt.X - 5
        dpP0.Y = CbWaistPt.Y - (Crotch / 2)
        dpP1.X = CbWaistPt.X - 5
        dpP1.Y = CenterHem.Y
        DrawMarkings(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        SetLineType(9)                ' Draw the low waist line

        ' Get Center Hem point
        CenterHem.X = CbWaistPt.X - BCrotchExt                      ' Align hem to crotch
        CenterHem.Y = 0                                             ' Align hem to CL

        ' Cross line with back horizontal
        CbWaistPt.X = CbWaistPt.X - 5
        ' CbWaistPt has just moved 5 left, onto the low waist marking drawn above. CenterHem and
        ' BCrotchPt move by the same 5 so the inseam keeps its shape. Example: CbWaistPt.X of -20
        ' puts the high waist and CL markings at -20 and the low waist line at -25, which becomes
        ' the new CB.
        CenterHem.X = CenterHem.X - 5
        BCrotchPt.X = BCrotchPt.X - 5

        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)                                        ' Get length difference from BL to CrotchPt
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)      ' Calc center Hem point

        ' Right dart leg line
        dpP0.X = CbWaistPt.X
        dpP0.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, LDart1)
        DrawDartLeg(LDart1, DartPt1)

        ' Left dart Leg line
        DrawDartLeg(RDart1, DartPt1)

        ' Calc Bside waist point
        LegLength = LINELENGTH(BSideWaist, DartPt1)                                  ' Length of waist to dart
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, BSideWaist)

        ' Calc side seam/hem point
        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)                                     ' Length of waist to dart
        LinePt(BSideWaist, dpP0, LegLength, DartAngle, BSideHem)    ' Calc Bside Hem point

        ' Add Side seam
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)    ' Locate waist point from Bside hem point and front side seam length measurement

        ' As in DartedCulottesBack, BSideWaist now sits gdFSideseamLength from BSideHem. This
        ' matches the back side seam to the box pleat front drawn earlier.
        AddLineBP(BSideWaist, BSideHip)                             ' Side seam
        AddLineBP(BSideHip, BSideHem)
        AddLineBP(RDart1, BSideWaist)

        ' Add Hip rectangle
        RectangleMarking(BSideHip)

        ' Back Crotch line 
        AddLineBP(CenterHem, BCrotchPt)

        ' Add Back Closure to Hem line
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        DrawHemlineCurve(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

        ' Draw back Low waist line
        dpP0.X = CbWaistPt.X + udtSetting.BCrotchWidth
        dpP0.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight
        AddLineBP(dpP0, CbWaistPt)
        LegLength = LINELENGTH(dpP0, CbWaistPt)
        dpP1.X = CbWaistPt.X + udtSetting.BCrotchWidth
        ' This guide point equals BMidHip lowered by 0.25, the same curve offset the other back
        ' crotch arcs use.
        dpP1.Y = CbWaistPt.Y - (Crotch / 2) - 0.25 + udtSetting.BCrotchHeight
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        ' Draw back grainline
        dpP0.X = CbWaistPt.X + 10
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 10
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        ' Draw back dart
        LocateMid(LDart1, RDart1, MidDart1)
        TrueFirstBackDart(RDart1, LDart1, MidDart1, DartPt1)

        ' Calc knee line points if necessary
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
            dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
            dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            DrawKneeline(dpP0, dpP1)
            gdBKneeWidth = LINELENGTH(dpP0, dpP1)                                    ' Sv back knee width
        End If

        ' Add seams all around the pattern piece if requested
        If udtSetting.SeamAll > 0 Then
            DrawPantFlaredBackHemline(BSideHip, BSideHem, CenterHem)        ' Adds seam allowance to side Hem line if any
            AddSeams(112, colLBack, True)
        End If

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' If separate view port separate pieces
        dpP0.X = -(4.5 * udtSetting.PantFlare)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Elastic waist front. There is no dart to draw here: DartPt1 is only the pivot for the side
    ''' seam flare, and the hip point is recomputed from HipDepth.
    ''' </summary>
    Friend Sub ElasticCulottesFront()
        Try
            ' Purpose: Draw a Culottes w/ Elastic Waist and Slack fitting
            ' Input: User specifications
            ' Draws the output
            ' Output: Pattern Diagram

            ' Set Layer and color
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Get pattern dimensions
            GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)     ' Calculate knee point

            '' GET PANT DIMENSIONS ''

            Crotch = gdCrotchDepth + udtSetting.CrotchEase

            ' Get center Hem point
            CenterHem.X = FCrotchPt.X
            CenterHem.Y = 0

            ' Pattern Detail points
            FMidHip.X = udtSetting.FCrotchWidth
            FMidHip.Y = CfWaistPt.Y - (Crotch / 2) + udtSetting.FCrotchHeight

            '' DRAW CULOTTE FRONT ''

            gdFWaistLength = FWaist                                    ' Front Waist length
            dpP0.X = 0                                                 ' Get angle from point
            dpP0.Y = CfWaistPt.Y
            dpP1.X = 0                                                 ' Get angle to point
            dpP1.Y = 0
            DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)    ' Calc pant Flare

            InseamDiff = LINELENGTH(CenterHem, FCrotchPt)                                        ' Get length difference from BL to FCrotchPt
            Locate(CenterHem, FCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)      ' Calc center Hem point

            '' DRAW FRONT PANEL ''

            ' Dart Tuck
            DartPt1.X = -udtSetting.FDartPosition
            ' The pivot sits FDartPosition left of the CF on the waist line, so the side waist
            ' turns about this point by the flare angle.
            DartPt1.Y = CfWaistPt.Y

            ' Locate FSideSideWaist from dart to calculate correct waist to hip difference
            LegLength = LINELENGTH(FSideWaist, DartPt1)                              ' Length of waist to dart
            LinePt(DartPt1, FSideWaist, LegLength, -DartAngle, FSideWaist)

            ' Calc side seam/hem point
            dpP0.X = FSideWaist.X
            dpP0.Y = CenterHem.Y
            LegLength = LINELENGTH(FSideWaist, dpP0)                                 ' Length of waist to dart
            LinePt(FSideWaist, dpP0, LegLength, -DartAngle, FSideHem)

            ' Add hip points
            Locate(FSideWaist, FSideHem, udtSetting.HipDepth, FSideHip)

            ' Check Waist style
            Select Case udtStyle.LWaist
                ' Only these LWaist values draw a waist line. For any other value nothing is drawn
                ' here and gdFWaistLength stays at FWaist.
                Case 2, 3, 5, 10
                    DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 1, 4, 7, 9, 12
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' Add Side seam
            Select Case udtStyle.LClosure
                ' LClosure 15 leaves the side seam above the hip as a marking only, and
                ' FrontSideButtonClosure adds the closure further down.
                Case 15
                    DrawMarkings(FSideWaist, FSideHip)
                    AddLineBP(FSideHip, FSideHem)
                Case Else
                    AddLineBP(FSideWaist, FSideHem)
            End Select
            ' The side seam is one straight line here, so its length is measured directly from
            ' waist to hem for the back panel to match.
            gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)

            ' Add Hip rectangle
            FilledRectangleMarking(FSideHip)

            dpP0.X = FSideHip.X / 2                                  ' Draw the Front grainline
            dpP0.Y = CfWaistPt.Y - 2
            dpP1.X = FSideHip.X / 2
            dpP1.Y = CenterHem.Y + 2
            DrawGrainline(dpP0, dpP1)

            ' Add Crotch Arc
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y - 0.25
            AddArcBP(FMidHip, dpP1, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, dpP1, FCrotchPt)

            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)             ' Draw center Front. cutline
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' Draw inseam
            AddLineBP(CenterHem, FCrotchPt)

            ' Add Front Closure to side Hem line 
            dpP1.X = CenterHem.X - 1
            dpP1.Y = CenterHem.Y
            AddArcBP(FSideHem, dpP1, CenterHem)
            gdFHemline = LENGTHOFARC(CenterHem, dpP1, FSideHem)

            ' Knee line 
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                DrawKneeline(SsAtKnee, InseamAtKnee)
                gdFKneeWidth = LINELENGTH(SsAtKnee, InseamAtKnee)
            End If

            ' Add crotch tuck line for seated figure
            If udtMeas.SeatedFigure Then DrawPantsCrotchTuck(CfWaistPt, FSideHip)

            ' Add waist closure, if Any
            Select Case udtStyle.LClosure
                Case 15
                    FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
                Case Else
            End Select

            ' This is an exact text match on LStyle, so any other spelling skips the placket.
            If udtStyleText.LStyle = "Side Placket" Then FrontSideseamPlacket(FSideWaist, FSideHem)

            ' Add  closure
            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            ' Add seams all around the pattern piece if requested
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)

            dpP0.X = -4                                          ' Label the front diagram
            dpP0.Y = CfWaistPt.Y - 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 108)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Elastic waist back. This has no Try block, and it needs gdFSideseamLength from
    ''' ElasticCulottesFront.
    ''' </summary>
    Friend Sub ElasticCulottesBack()

        ' Purpose: Draw a Culotte w/Elastic Waist and slack fitting
        ' Input: User specifications
        ' Draws the output
        ' Output: Pattern Diagram

        ' Set Layer and color
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Get pattern dimensions
        GetCulottePantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)                   ' Calculate knee point

        '' GET PANT DIMENSIONS ''

        Crotch = gdCrotchDepth + udtSetting.CrotchEase

        ' Pattern Detail points
        BMidHip.X = CbWaistPt.X + udtSetting.BCrotchWidth
        BMidHip.Y = CbWaistPt.Y - (Crotch / 2) + udtSetting.BCrotchHeight

        '' DRAW CULOTTE BACK ''

        gdBWaistLength = BWaist                                     ' Back Waist length
        dpP0.X = 0                                                  ' Get angle from point
        dpP0.Y = CfWaistPt.Y
        dpP1.X = 0                                                  ' Get angle to point
        dpP1.Y = 0
        DartAngle = INCHtoRAD(dpP0, dpP1, udtSetting.PantFlare)     ' Calc pant Flare

        ' Get center Hem point
        CenterHem.X = CbWaistPt.X - BCrotchExt                      ' Align hem to crotch
        CenterHem.Y = 0                                             ' Align hem to CL
        InseamDiff = LINELENGTH(CenterHem, BCrotchPt)               ' Get length difference from BL to BCrotchPt
        Locate(CenterHem, BCrotchPt, InseamDiff - udtSetting.PantsFinLength, CenterHem)       ' Calc center Hem point

        ' Tuck point
        DartPt1.X = -(gdBodyWidth - udtSetting.BDartPosition)
        ' The back pivot is measured from the far side of the body. Example: gdBodyWidth 20 and
        ' BDartPosition 4 put it at X -16.
        DartPt1.Y = CbWaistPt.Y

        ' Calc Bside waist point
        LegLength = LINELENGTH(BSideWaist, DartPt1)         ' Length of waist to dart
        LinePt(DartPt1, BSideWaist, LegLength, DartAngle, BSideWaist)

        ' Calc side seam/hem point
        dpP0.X = BSideWaist.X
        dpP0.Y = CenterHem.Y
        LegLength = LINELENGTH(BSideWaist, dpP0)                                     ' Length of waist to dart
        LinePt(BSideWaist, dpP0, LegLength, DartAngle, BSideHem)    ' Calc Bside Hem point

        ' Add Side seam
        Locate(BSideHem, BSideWaist, gdFSideseamLength, BSideWaist)    ' Locate waist point from Bside hem point and front side seam length measurement
        ' BSideWaist has just been matched to the front side seam length, and the hip point is
        ' then placed HipDepth from that new waist point. This replaces the BSideHip from the
        ' dimension call, so the order of these two Locate calls matters.
        Locate(BSideWaist, BSideHem, udtSetting.HipDepth, BSideHip)

        ' Check Waist style
        Select Case udtStyle.LWaist
            Case 2, 3, 5, 10
                DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
            ' This list matches the front list, so both panels draw their waist lines for the
            ' same LWaist values.
            Case 1, 4, 7, 9, 12
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        End Select

        ' Add Side seam
        Select Case udtStyle.LClosure
            Case 15
                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)
            Case Else
                AddLineBP(BSideWaist, BSideHem)
        End Select

        ' Add Hip rectangle
        RectangleMarking(BSideHip)

        ' Back Crotch line 
        AddLineBP(CenterHem, BCrotchPt)

        ' Add Back Closure to Hem line
        dpP1.X = CenterHem.X + 0.25
        dpP1.Y = CenterHem.Y
        AddArcBP(CenterHem, dpP1, BSideHem)
        gdBHemline = LENGTHOFARC(CenterHem, dpP1, BSideHem)

        ' Draw back Low waist line
        AddLineBP(BMidHip, CbWaistPt)
        LegLength = LINELENGTH(BMidHip, CbWaistPt)
        dpP1.X = BMidHip.X
        dpP1.Y = BMidHip.Y - 0.25
        AddArcBP(BCrotchPt, dpP1, BMidHip)
        gdBCrotchLength = LENGTHOFARC(BCrotchPt, dpP1, BMidHip) + LegLength

        ' Draw back grainline
        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CenterHem.Y + 2
        dpP1.X = CbWaistPt.X + 2
        dpP1.Y = CbWaistPt.Y - 2
        DrawGrainline(dpP0, dpP1)

        ' Knee line and if necessary
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            DrawKneeline(SsAtKnee, InseamAtKnee)
            gdBKneeWidth = LINELENGTH(SsAtKnee, InseamAtKnee)
        End If

        ' Add waist closure, if Any
        Select Case udtStyle.LClosure
            Case 15
                BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
            Case Else
        End Select

        If udtStyleText.LStyle = "Side Placket" Then BackSideseamPlacket(BSideWaist, BSideHem)

        ' Add seams all around the pattern piece if requested
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        dpP0.X = CbWaistPt.X + 2
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 112)

        ' If separate view port separate pieces
        dpP0.X = -(4.5 * udtSetting.PantFlare)
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the skort side panel on layer 111 from the pant dimensions, using the wrap edge and
    ''' hem shape chosen by SkirtWrapShape.
    ''' </summary>
    Friend Sub SkortFrontPanel()

        ' PURPOSE: Draw the side panel of a skort

        ' Set Layer and color
        gActiveCAD.SetLayer(-1, 111)
        gActiveCAD.SetColor(-1, colLCFront)

        ' Get pattern dimensions
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, CrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Calculate Slack lengths and set the Dimensions 
        SlackFrontPantLength(Ss, Inseam)

        '' DRAW PANTS FRONT ''

        ' Calc Dart Start Points 
        Select Case udtStyle.NumFWaistDarts
            ' Any other NumFWaistDarts value draws neither a waist line nor darts here.
            Case 0  ' Nodart style
                CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
                AddLineBP(CfWaistPt, FSideWaist)
                gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            Case 1
                DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)           ' Dart takes on full front
            Case 2
                DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
            Case 3
                DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
        End Select

        ' Draw Skirt front only style
        Dim dSideWrap As Double
        Dim FInseam, FSs As Point2d

        ' A shape not listed here leaves dSideWrap at 0. Example: an FDartPosition of 3 gives 8
        ' for Straight, 3 for Diagonal, Rounded, Scalloped or Curved, and 6 for Petal.
        Select Case udtStyleText.SkirtWrapShape
            Case "Straight"
                dSideWrap = udtSetting.FDartPosition * 2 + 2            ' Add 1cm to half stomach
            Case "Diagonal", "Rounded", "Scalloped", "Curved"
                dSideWrap = udtSetting.FDartPosition
            Case "Petal"
                dSideWrap = udtSetting.FDartPosition * 2
        End Select

        ' FSs and FInseam lie on the inseam level from SlackFrontPantLength, while the side panel
        ' hem uses Ss.Y.
        FSs.X = 0
        FSs.Y = Inseam.Y
        FInseam.X = FSideHip.X
        FInseam.Y = Inseam.Y

        ' Draw side seam
        dpP1.X = FSideHip.X
        ' The guide point is 0.25 above the hip, which gives the waist-to-hip side seam a slight
        ' curve.
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        ' Add Hip rectangle
        FilledRectangleMarking(FSideHip)
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y
        AddLineBP(FSideHip, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' The do-not-copy flag is set only when Last actually returned a handle.
        If bReturnVal Then SetDoNotCopyXData(glEHandle0)

        ' Draw CF
        dpP0.X = 0
        dpP0.Y = CfWaistPt.Y
        ' For a Petal wrap the CF stops half the knee depth below the waist instead of running to
        ' FSs.
        If udtStyleText.SkirtWrapShape = "Petal" Then
            dpP1.X = FSs.X
            dpP1.Y = CfWaistPt.Y - (udtSetting.KneeDepth / 2)
            DrawCF(dpP0, dpP1)
        Else
            DrawCF(dpP0, FSs)
        End If

        '' DRAW SKIRT FRONT ONLY ''

        ' Draw Front Hemline
        dpP0.X = 0                                                          ' CF marking
        dpP0.Y = CfWaistPt.Y
        dpP1.X = dSideWrap
        dpP1.Y = CfWaistPt.Y
        ' LWaist 3 draws the waist edge as a CF marking rather than a cut line.
        Select Case udtStyle.LWaist
            Case 3
                DrawCF(CfWaistPt, dpP1)
            Case Else
                AddLineBP(CfWaistPt, dpP1)
        End Select

        Select Case udtStyleText.SkirtWrapShape
            Case "Straight"
                dpP0.X = FSideHip.X                                     ' Draw Hemline as STRAIGHT Line 
                dpP0.Y = Ss.Y
                dpP1.X = 0
                dpP1.Y = Ss.Y
                DrawHemline(dpP0, dpP1)
                dpP1.X = dSideWrap
                dpP1.Y = FSs.Y
                DrawHemline(FSs, dpP1)
                dpP0.X = dSideWrap
                dpP0.Y = FSs.Y
                dpP1.X = dSideWrap
                dpP1.Y = CfWaistPt.Y
                AddLineBP(dpP0, dpP1)
            Case "Curved"
                dpP0.X = FSideHip.X                                  ' Draw Hemline as CURVE Line 
                dpP0.Y = Ss.Y
                dpP1.X = 0
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = dSideWrap
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dSideWrap
                dpP1.Y = CfWaistPt.Y - 0.25
                dpP2.X = 0
                dpP2.Y = FSs.Y
                AddArcBP(dpP0, dpP1, dpP2)
            Case "Petal"
                dpP0.X = dSideWrap                                  ' Draw Hemline as PETAL Line 
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dSideWrap
                dpP1.Y = CfWaistPt.Y - 0.25
                AddArcBP(dpP0, dpP1, FInseam)
            Case "Scalloped"
                ' Draw Hemline as SCALLOPED Line 
                LegLength = LINELENGTH(CfWaistPt, FSs)                      ' Get the Hemline length
                Dim dLengLeg As Double
                ' The wrap edge is split into 10 scallops, each bulging 0.5 outward. Example: a
                ' length of 20 gives scallops 2 tall with their peak 1 down.
                dLengLeg = LegLength / 10                                   ' Divide the Hemline into legs
                dpP0.X = dSideWrap                                          ' Start with the top Leg
                dpP0.Y = CfWaistPt.Y

                For i As Integer = 1 To 10
                    dpP1.X = dSideWrap + 0.5
                    dpP1.Y = dpP0.Y - (dLengLeg / 2)
                    dpP2.X = dSideWrap
                    dpP2.Y = dpP0.Y - dLengLeg
                    AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.Y = dpP0.Y - dLengLeg
                Next

                dpP0.X = FSideHip.X
                dpP0.Y = Ss.Y
                dpP1.X = 0
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = dSideWrap
                dpP0.Y = FSs.Y
                AddLineBP(FSs, dpP0)
            Case "Diagonal"
                dpP0.X = dSideWrap                                  ' Draw Hemline as DIAGONAL Line 
                dpP0.Y = CfWaistPt.Y
                dpP1.X = 0
                dpP1.Y = FSs.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = FSideHip.X
                dpP0.Y = Ss.Y
                dpP1.X = 0
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
            Case "Rounded"
                dpP0.X = FSideHip.X                                 ' Draw Hemline as ROUNDED Line 
                dpP0.Y = Ss.Y
                dpP1.X = 0
                dpP1.Y = Ss.Y
                AddLineBP(dpP0, dpP1)
                dpP0.X = dSideWrap
                dpP0.Y = CfWaistPt.Y
                dpP1.X = dSideWrap
                ' The wrap edge stops 3 above the hem. The arc then turns through a point 2.75
                ' above the hem and lands halfway across at the hem, and a line returns to FSs.
                dpP1.Y = FSs.Y + 3
                AddLineBP(dpP0, dpP1)

                dpP0.X = dSideWrap
                dpP0.Y = FSs.Y + 3
                dpP1.X = dSideWrap
                dpP1.Y = FSs.Y + 2.75
                dpP2.X = dSideWrap / 2
                dpP2.Y = FSs.Y
                AddArcBP(dpP0, dpP1, dpP2)
                AddLineBP(FSs, dpP2)
        End Select

        ' Numeric SkirtWrapShape is tested here while the cases above use the text value, so both
        ' must describe the same shape.
        If udtStyle.SkirtWrapShape = 6 Then
            dpP0.X = FSideHip.X + 1
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + 1
            dpP1.Y = FSs.Y + 3
        Else
            dpP0.X = FSideHip.X + FGrain                      ' Add front grainline
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = FSs.Y + 3
        End If

        DrawGrainline(dpP0, dpP1)

        If udtStyle.SkirtWrapShape = 1 Then                   ' Add CF center line
            dpP0.X = dSideWrap / 2
            dpP0.Y = FSs.Y
            dpP1.X = dSideWrap / 2
            dpP1.Y = CfWaistPt.Y
            DrawCF(dpP0, dpP1)
        End If

        ' Add hem seam lines for a straight wrap
        If udtSetting.SeamAll > 0 Then
            ' Only the Straight wrap gets these extra hem allowance lines, each HemWidth deep.
            If udtStyleText.SkirtWrapShape = "Straight" Then       ' Draw a right angle sdg sd of front
                dpP0.X = FSideHip.X - udtSetting.SeamAll           ' Draw sdg Hem seam 
                dpP0.Y = Ss.Y
                dpP1.X = FSideHip.X - udtSetting.SeamAll
                dpP1.Y = Ss.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FSideHip.X - udtSetting.SeamAll
                dpP0.Y = Ss.Y - udtSetting.HemWidth
                ' This works out to twice -RDart1.X plus SeamAll. Example: RDart1.X of -3 with
                ' SeamAll 1 gives 7.
                dpP1.X = -RDart1.X + -RDart1.X + udtSetting.SeamAll
                dpP1.Y = Ss.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = dSideWrap + udtSetting.SeamAll            ' Draw sdg side wrap 
                dpP0.Y = FSs.Y
                dpP1.X = dSideWrap + udtSetting.SeamAll
                dpP1.Y = FSs.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FSs.X                                     ' Draw sdg CF
                dpP0.Y = FSs.Y - udtSetting.HemWidth
                dpP1.X = dSideWrap + udtSetting.SeamAll
                dpP1.Y = FSs.Y - udtSetting.HemWidth
                DrawHemlineSeam(dpP0, dpP1)
            End If
        End If

        ' Add waist dart for seated figure
        If udtMeas.SeatedFigure Then DrawFrontHipDart(FSideWaist, FSideHip)

        ' Add seams all around the pattern piece if requested
        If udtSetting.SeamAll > 0 Then AddSeams(111, colLCFront, True)

        dpP0.X = -4                                                 ' Place label on Front diagram
        dpP0.Y = CfWaistPt.Y - 4
        gsPieceName = "Skort Side Panel"
        DrawText(dpP0, 111)

        ' If separate view port separate pieces
        dpP0.X = Math.Abs(FSideHip.X) + 8
        ' The panel is moved right by the hip width plus 8 so it clears the other pieces.
        dpP0.Y = 0
        SeparatePieces(111, dpP0)

        ' Create the Front Facing
        If udtStyle.SkirtWrapShape <> 1 And udtStyle.SkortPanel Then
            ' The facing is built only when the numeric shape is not 1 and SkortPanel is set.
            SkirtFrontFacing(CfWaistPt, FSs, FInseam, dSideWrap)
        End If
    End Sub
End Module
