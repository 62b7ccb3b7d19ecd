''' <summary>
''' Places the hem ends of pant-leg pattern pieces for the requested finished length, then draws the
''' side seams, crotch curves, inseams, hemlines, hem and seam allowances, cuffs, stirrups and
''' gusset pieces through the modCalculations, modFunctionCalls and modMarkings helpers. The
''' *PantLength methods set the ByRef Ss and Inseam hem points. Each front one stores
''' gdPantSsLength, which the matching back one reads so that both side seams get the same length,
''' so the front call must come first. SlackFrontPantLength and SlackBackPantLength pass the
''' module's dimension fields to GetPantDimensions, and later drawing methods such as
''' DrawPantsFrontHemline, DrawPantFrontHemAllowance and DrawSideGusset read those fields. Front hem
''' drawing stores gdFHemline and resets the seated extensions; the back then adds gdBHemline into
''' gdRuffleLength. Many methods share the module scratch points dpP0–dpP2 and P0–P2 and the
''' HemAllowance field, and each rewrites them as it goes.
''' </summary>
Module modPantLengths

    ''' <summary>
    ''' Receives the True/False result of gActiveCAD.Last in PantGusset; SetDoNotCopyXData is
    ''' applied to glEHandle0 only when it is True.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Crotch, hip, waist and side points passed to GetPantDimensions at the start of both
    ''' Slack*PantLength methods. Methods that take no such parameters read the values these fields
    ''' hold afterwards, for example DrawSideGusset reads CfWaistPt and DrawPantFrontHemAllowance
    ''' reads FCrotchPt.
    ''' </summary>
    Private FMidCrotch, BMidCrotch As modStructures.Point2d
    Private FMidHip, BMidHip As modStructures.Point2d
    Private CfWaistPt, CbWaistPt As modStructures.Point2d
    Private FSideWaist, BSideWaist As modStructures.Point2d
    ''' <summary>
    ''' Depth of the turned-up hem. Most drawing methods choose it again from PantsHemline or
    ''' HemlineTreatment as SeamAll or HemWidth. The DrawStraight*Hemline(Point2d) overloads leave
    ''' it unchanged for garment types 5 and 6, so there it keeps the value set by the previous
    ''' method.
    ''' </summary>
    Private HemAllowance As Double
    ''' <summary>
    ''' Copy of Ss taken by the princess leg methods before the peg-top and straight cases turn Ss,
    ''' so the peg-top hem arcs are drawn at the hem height from before the turn.
    ''' </summary>
    Private MidFlarePt As modStructures.Point2d
    Private FCrotchPt, BCrotchPt As modStructures.Point2d
    ''' <summary>
    ''' FHip and BHip are written only by GetHip in the wrap-pants branches and by the bodysuit
    ''' length methods. DrawPantsBackSSInseam reads BHip in case 4, and the bodysuit methods derive
    ''' crotch extension, grain and hem from them.
    ''' </summary>
    Private FHip, BHip, FWaist, BWaist As Double
    ''' <summary>
    ''' Crotch is assigned only by the bodysuit methods, as gdCrotchDepth scaled by
    ''' StretchReduction. SlackBackPantLength case 4 reads it, so there it holds the last bodysuit
    ''' value, or 0 if no bodysuit method has run.
    ''' </summary>
    Private SDart, Crotch As Double
    ''' <summary>
    ''' dAngle holds either the flare turn from INCHtoRAD or the angle from CalcAngle that the cuff
    ''' and hem-allowance code doubles. DartAngle plays the same role in DrawPantFrontHemAllowance.
    ''' </summary>
    Private DartAngle, dAngle As Double
    ''' <summary>
    ''' Distance kept when LinePt turns a hem end about its knee point; in BodysuitFrontPantLength
    ''' it is the leg length below the knee.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Grain offset, hem width and crotch extension for front and back, passed to
    ''' GetPantDimensions. Hem ends are set at FSideHip.X + FGrain ± FHem/2 on the front and at
    ''' BSideHip.X - BGrain ± BHem/2 on the back.
    ''' </summary>
    Private FGrain, BGrain As Double
    Private FHem, BHem As Double
    Private FCrotchExt, BCrotchExt As Double
    ''' <summary>
    ''' Scratch points used by most methods. Each method sets the coordinates it needs just before a
    ''' helper call, so between calls they carry only whatever the last method left.
    ''' </summary>
    Private dpP0, dpP1, dpP2, P0, P1, P2 As modStructures.Point2d
    ''' <summary>
    ''' In this module FDart, BDart and SDart are only passed to GetPantDimensions.
    ''' </summary>
    Private FDart, BDart As Double
    ''' <summary>
    ''' Hem and knee midpoints, rewritten by each stirrup method to place the middle point of the
    ''' stirrup arc.
    ''' </summary>
    Private MidHem, MidKnee As modStructures.Point2d
    ''' <summary>
    ''' Side hip points passed to GetPantDimensions. The wrap-pants branches of the slack length
    ''' methods move their X, and the moved values stay in the fields afterwards.
    ''' </summary>
    Private FSideHip, BSideHip As modStructures.Point2d

    ' Get the front and back pant darts
    Friend Sub SlackFrontPantLength(ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
        ' The module's dimension fields are passed here first. Every point computed below, and
        ' DrawPantsFrontHemline, DrawPantFrontHemAllowance and DrawSideGusset afterwards, read
        ' these fields, so this call has to come before them.
        Call modCalcPantDarts.GetPantDimensions(CfWaistPt, _
                                                CbWaistPt, _
                                                FSideWaist, _
                                                BSideWaist, _
                                                FMidHip, _
                                                BMidHip, _
                                                FSideHip, _
                                                BSideHip, _
                                                FCrotchPt, _
                                                BCrotchPt, _
                                                FMidCrotch, _
                                                BMidCrotch, _
                                                FWaist, _
                                                BWaist, _
                                                FGrain, _
                                                BGrain, _
                                                FHem, _
                                                BHem, _
                                                FCrotchExt, _
                                                BCrotchExt, _
                                                FDart, _
                                                BDart, _
                                                SDart)

        ' Threshold example: KneeDepth 23 and gdCrotchDepth 10 give 23 - 10 + 5 = 18, so a
        ' finished length of 18 or less turns leg styles 1 and 3 into style 2 unless LStyle is
        ' Culottes or Peg Top. The change is written into udtStyle and udtStyleText, so every
        ' later drawing method also sees style 2.
        If (udtSetting.PantsFinLength <= (udtSetting.KneeDepth - gdCrotchDepth) + 5) Then
            ' Without this IF statement, the program will change the pants style without asking as the finished pants length decreases
            If udtStyleText.LStyle <> "Culottes" And udtStyleText.LStyle <> "Peg Top" Then
                Select Case udtStyle.PantLegStyle
                    Case 1, 3 ' ... If the pants are flared or pegged...
                        udtStyle.PantLegStyle = 2 ' ... Change to tapered.
                        udtStyleText.PantLegStyle = "Tapered"
                End Select
            End If
        End If

        ' Style 5 becomes style 2 when the finished length is more than 3 shorter than giInseam;
        ' for example, giInseam 30 switches it for lengths below 27. Both checks run before the
        ' Select below, so the hem points are computed for the adjusted style.
        If (udtSetting.PantsFinLength < giInseam - 3) Then
            ' Without this IF statement, the program will change the pants style without asking as the finished pants get SHORTER
            Select Case udtStyle.PantLegStyle
                Case 5
                    udtStyle.PantLegStyle = 2
                    udtStyleText.PantLegStyle = "Tapered"
            End Select
        End If

        Select Case udtStyle.PantLegStyle
            Case 2 ' ... If the pants are tapered...
                ' Case 2: dpP0 is the lower end of the crotch curve that DrawPantsFrontSSInseam
                ' draws, and dpP1 is at Y 0 above the inseam hem edge. Inseam is located along
                ' that line at the finished length less FCrotchExt. Example: FCrotchExt 2 and
                ' FCrotchPt.Y -10 give dpP0 (1.25, -12) and a located distance of PantsFinLength -
                ' 2.
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + (FHem / 2)
                dpP1.Y = 0
                Call modCalculations.Locate(dpP0, dpP1, _
                                            udtSetting.PantsFinLength - FCrotchExt, _
                                            Inseam)
                ' P2 is 20 to the left at Inseam's height, so Inseam–P2 is a horizontal line.
                ' FindInt intersects it with the P0–P1 side line, which puts Ss level with Inseam.
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                ' P0 is on the side line HipDepth + 1 below FSideWaist.Y, shifted by SsDrop.
                ' gdPantSsLength is measured from here, and the back side seam is laid out from
                ' the matching back point.
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - (FHem / 2)
                P1.Y = 0
                Call modCalculations.FindInt(Inseam, P2, P0, P1, _
                                             Ss)
                ' After the intersection only the Y values are kept. Both X values are reset to
                ' FGrain ± FHem/2 from FSideHip.X, so the hem spans exactly FHem. Example:
                ' FSideHip.X 9, FGrain 3 and FHem 8 give Inseam.X 16 and Ss.X 8.
                Inseam.X = FSideHip.X + FGrain + (FHem / 2)
                Ss.X = FSideHip.X + FGrain - (FHem / 2)
                ' Wrap pants: the side hip and waist X move to -(|FSideHip.X| + FHip/2), using
                ' FHip after GetHip, and Ss follows to that X. For example, 9 with FHip 20 gives
                ' -19. The moved X stays in the module fields for later methods.
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call modDartCalculations.GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                ' gdPantSsLength is the length from P0 to Ss. SlackBackPantLength locates the back
                ' Ss this same distance from its own start point, so it has to run after this
                ' method.
                gdPantSsLength = modCalculations.LINELENGTH(P0, Ss)
            Case 1, 3, 5 ' ... If the pants are flared, pegged, balloon...
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FSideHip.X + FGrain + (FHem / 2)
                dpP1.Y = 0
                Call modCalculations.Locate(dpP0, dpP1, _
                                            udtSetting.PantsFinLength - FCrotchExt, _
                                            Inseam)
                ' For styles 1, 3 and 5, P0 is at knee height (KneeDepth below FSideWaist.Y,
                ' shifted by SsDrop) and KneeCir beyond the Ss hem edge X, so gdPantSsLength
                ' covers only the leg below the knee. The Locate and FindInt steps are otherwise
                ' the same as in case 2.
                P0.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                P0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                P1.X = FSideHip.X + FGrain - (FHem / 2)
                P1.Y = 0
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                Call modCalculations.FindInt(Inseam, P2, P0, P1, _
                                             Ss)
                Inseam.X = FSideHip.X + FGrain + (FHem / 2)
                Ss.X = FSideHip.X + FGrain - (FHem / 2)
                gdPantSsLength = modCalculations.LINELENGTH(P0, Ss)
            Case 4
                ' Case 4 measures the curved crotch segment first. AbvStretchKneeLength is the arc
                ' length from FCrotchPt through dpP1 to the curve's lower end, and only the rest
                ' of the finished length is laid along the line below it.
                dpP1.X = FCrotchExt - 0.5
                dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                dpP2.X = FCrotchExt - 0.75
                dpP2.Y = FCrotchPt.Y - FCrotchExt
                Dim AbvStretchKneeLength As Double = modCalculations.LENGTHOFARC(FCrotchPt, dpP1, dpP2)
                dpP0.X = FCrotchExt - 0.75
                dpP0.Y = FCrotchPt.Y - FCrotchExt
                dpP1.X = FCrotchExt - 0.75
                dpP1.Y = 0
                ' dpP0 and dpP1 share X = FCrotchExt - 0.75, so Inseam lands directly below the
                ' curve end; its X is not reset afterwards in this case.
                Call modCalculations.Locate(dpP0, dpP1, udtSetting.PantsFinLength - AbvStretchKneeLength, Inseam)
                P2.X = Inseam.X - 20
                P2.Y = Inseam.Y
                P0.X = FSideHip.X
                P0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                ' Ss is placed straight below FSideHip at Inseam's height, with no intersection
                ' step.
                Ss.X = FSideHip.X
                Ss.Y = Inseam.Y
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call modDartCalculations.GetHip(FHip, BHip)
                    FSideHip.X = -(Math.Abs(FSideHip.X) + (FHip / 2))
                    FSideWaist.X = FSideHip.X
                    Ss.X = FSideHip.X
                End If
                ' P0 here has no SsDrop shift, so without wrap pants gdPantSsLength is the
                ' straight drop from the hip point to the hem. For example, P0.Y -9 and Ss.Y -40
                ' give 31.
                gdPantSsLength = modCalculations.LINELENGTH(P0, Ss)
        End Select
        ' Styles 1 and 2 shift both hem ends by PantHemMove in -X, and SlackBackPantLength shifts
        ' its ends by the same amount in +X. The knee points in DrawPantsFrontSSInseam carry the
        ' same shift.
        Select Case udtStyle.PantLegStyle
            Case 1, 2
                Ss.X -= udtSetting.PantHemMove
                Inseam.X -= udtSetting.PantHemMove
        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of SlackFrontPantLength, with X mirrored (BSideHip.X - BGrain instead of
    ''' FSideHip.X + FGrain). It does not repeat the length checks that change the leg style; it
    ''' uses udtStyle as the front call left it. It reads gdPantSsLength, so the front method has to
    ''' run first.
    ''' </summary>
    Friend Sub SlackBackPantLength(ByRef Ss As modStructures.Point2d, ByRef Inseam As modStructures.Point2d)
        Call modCalcPantDarts.GetPantDimensions(CfWaistPt, _
                                                CbWaistPt, _
                                                FSideWaist, _
                                                BSideWaist, _
                                                FMidHip, _
                                                BMidHip, _
                                                FSideHip, _
                                                BSideHip, _
                                                FCrotchPt, _
                                                BCrotchPt, _
                                                FMidCrotch, _
                                                BMidCrotch, _
                                                FWaist, _
                                                BWaist, _
                                                FGrain, _
                                                BGrain, _
                                                FHem, _
                                                BHem, _
                                                FCrotchExt, _
                                                BCrotchExt, _
                                                FDart, _
                                                BDart, _
                                                SDart)

        Select Case udtStyle.PantLegStyle
            Case 2 ' Tapered
                ' Case 2: Ss is located gdPantSsLength from the back hip point toward the Ss
                ' hem-edge point at Y 0, which makes the back side seam as long as the front one.
                ' Inseam is then found level with Ss, on the line from the back crotch point
                ' -(gdBodyWidth + BCrotchExt) to the inseam hem edge.
                dpP0.X = BSideHip.X
                dpP0.Y = BSideWaist.Y - (udtSetting.HipDepth + 1) + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2)
                dpP1.Y = 0
                Call modCalculations.Locate(dpP0, dpP1, _
                                            gdPantSsLength, _
                                            Ss)
                ' P2 is 20 to the right of Ss at the same height, giving FindInt a horizontal line
                ' through Ss.
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - (BHem / 2)
                P1.Y = 0
                Call modCalculations.FindInt(Ss, P2, P0, P1, _
                                             Inseam)
                ' The X values are reset to BGrain ± BHem/2 from BSideHip.X, mirroring the front.
                ' Example: BSideHip.X -30, BGrain 3 and BHem 8 give Inseam.X -37 and Ss.X -29.
                Inseam.X = BSideHip.X - BGrain - (BHem / 2)
                Ss.X = BSideHip.X - BGrain + (BHem / 2)
                ' Wrap pants: BSideHip.X becomes -(|BSideHip.X| - BHip/2); for example, -30 with
                ' BHip 20 gives -20. The back side moves toward X 0 by half the back hip, while
                ' the front moved away by half the front hip.
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call modDartCalculations.GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
            Case 1, 3, 5 ' Flared, pegged, balloon
                ' Styles 1, 3 and 5 measure the back side length from the back knee point. Its X
                ' is KneeCir less than the Ss hem edge X, mirroring the front's +KneeCir, so both
                ' side seams measure the leg below the knee.
                dpP0.X = BSideHip.X - BGrain + (BHem / 2) - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2)
                dpP1.Y = 0
                Call modCalculations.Locate(dpP0, dpP1, _
                                            gdPantSsLength, _
                                            Ss)
                P0.X = -(gdBodyWidth + BCrotchExt)
                P0.Y = BCrotchPt.Y
                P1.X = BSideHip.X - BGrain - (BHem / 2)
                P1.Y = 0
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                Call modCalculations.FindInt(Ss, P2, P0, P1, _
                                             Inseam)
                Inseam.X = BSideHip.X - BGrain - (BHem / 2)
                Ss.X = BSideHip.X - BGrain + (BHem / 2)
            Case 4
                ' Case 4 locates Ss straight down the vertical X = BSideHip.X. Its start height is
                ' taken from FSideWaist.Y, not BSideWaist.Y.
                dpP0.X = BSideHip.X
                dpP0.Y = FSideWaist.Y - (udtSetting.HipDepth + 1)
                dpP1.X = BSideHip.X
                dpP1.Y = 0
                Call modCalculations.Locate(dpP0, dpP1, _
                                            gdPantSsLength, _
                                            Ss)
                P2.X = Ss.X + 20
                P2.Y = Ss.Y
                ' P0 and P1 form the vertical X = -(gdBodyWidth + BCrotchExt - 1), the same X as
                ' the back balloon inseam in DrawPantsBackSSInseam. FindInt with the horizontal
                ' through Ss gives Inseam's height, and Inseam.X is then set to that X directly.
                ' P0.Y uses the Crotch field.
                P0.X = -(gdBodyWidth + BCrotchExt - 1)
                P0.Y = FSideWaist.Y - Crotch
                P1.X = -(gdBodyWidth + BCrotchExt - 1)
                P1.Y = 0
                Call modCalculations.FindInt(Ss, P2, P0, P1, _
                                             Inseam)
                Inseam.X = -(gdBodyWidth + BCrotchExt - 1)
                If udtStyleText.LStyle = "Wrap Pants" Then
                    Call modDartCalculations.GetHip(FHip, BHip)
                    BSideHip.X = -(Math.Abs(BSideHip.X) - (BHip / 2))
                    BSideWaist.X = BSideHip.X
                    Ss.X = BSideHip.X
                End If
        End Select
        ' Mirror of the front shift: for styles 1 and 2, PantHemMove moves both back hem ends in
        ' +X.
        Select Case udtStyle.PantLegStyle
            Case 1, 2
                Ss.X += udtSetting.PantHemMove
                Inseam.X += udtSetting.PantHemMove
        End Select
    End Sub

    ''' <summary>
    ''' The parameters FSideHip, FHem, FCrotchExt and FCrotchPt have the same names as module fields
    ''' and hide them inside this method, so the caller's values are used, not the fields.
    ''' </summary>
    Friend Sub BoyfriendFrontPantLength(ByRef Ss As modStructures.Point2d, _
                                        ByRef Inseam As modStructures.Point2d, _
                                        FSideHip As modStructures.Point2d, _
                                        FHem As Double, _
                                        FCrotchExt As Double, _
                                        FCrotchPt As modStructures.Point2d)

        ' As in SlackFrontPantLength case 4, the crotch curve's arc length is subtracted. The
        ' finished length is measured along the curve and then straight down X = FCrotchExt -
        ' 0.75.
        dpP1.X = FCrotchExt - 0.5
        dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
        dpP2.X = FCrotchExt - 0.75
        dpP2.Y = FCrotchPt.Y - FCrotchExt
        Dim AbvStretchKneeLength As Double = modCalculations.LENGTHOFARC(FCrotchPt, dpP1, dpP2)
        dpP0.X = FCrotchExt - 0.75
        dpP0.Y = FCrotchPt.Y - FCrotchExt
        dpP1.X = FCrotchExt - 0.75
        dpP1.Y = 0
        Call modCalculations.Locate(dpP0, dpP1, udtSetting.PantsFinLength - AbvStretchKneeLength, Inseam)
        ' Ss is level with Inseam, directly below FSideHip. Inseam.X is then set FHem to the right
        ' of Ss, so the hem is horizontal and exactly FHem wide.
        Ss.X = FSideHip.X
        Ss.Y = Inseam.Y
        Inseam.X = Ss.X + FHem
        ' The stored side length is 1 less than the FSideHip-to-Ss distance. For example, FSideHip
        ' (8, -9) and Ss (8, -40) give 31 - 1 = 30, which BoyfriendBackPantLength lays down from
        ' its own start point.
        gdPantSsLength = modCalculations.LINELENGTH(FSideHip, Ss) - 1

    End Sub

    ''' <summary>
    ''' Boyfriend back: takes its side points as parameters and reads gdPantSsLength, so
    ''' BoyfriendFrontPantLength has to run first.
    ''' </summary>
    Friend Sub BoyfriendBackPantLength(ByRef Ss As modStructures.Point2d, _
                                       ByRef Inseam As modStructures.Point2d, _
                                       BSideHip As modStructures.Point2d, _
                                       BHem As Double, _
                                       BSideWaist As modStructures.Point2d)

        dpP0.X = BSideHip.X
        ' The start point is HipDepth + 1 below BSideWaist.Y and shifted back by SsDrop. For
        ' example, BSideWaist.Y 0, HipDepth 8 and SsDrop 0.5 give -8.5.
        dpP0.Y = BSideWaist.Y - ((udtSetting.HipDepth + 1) - udtSetting.SsDrop)

        dpP1.X = BSideHip.X
        dpP1.Y = 0

        ' dpP0 and dpP1 share X, so Ss is located straight down at gdPantSsLength from the start.
        ' Ss.X is then set again, and Inseam is placed BHem to the left at the same height.
        Call modCalculations.Locate(dpP0, dpP1, gdPantSsLength, Ss)
        Ss.X = BSideHip.X
        Inseam.X = Ss.X - BHem
        Inseam.Y = Ss.Y

    End Sub

    ''' <summary>
    ''' Parameters are ByVal copies, so nothing done to Ss or Inseam here reaches the caller. The
    ''' method reads the module FGrain and FHem, and through DrawPantFrontHemAllowance also
    ''' FCrotchExt and FCrotchPt, so SlackFrontPantLength must have run. The hem length lands in
    ''' gdFHemline for DrawPantsBackHemline to sum.
    ''' </summary>
    Friend Sub DrawPantsFrontHemline(ByVal Ss As modStructures.Point2d, _
                                     ByVal FSideHip As modStructures.Point2d, _
                                     ByVal FSideWaist As modStructures.Point2d, _
                                     ByVal Inseam As modStructures.Point2d)
        Dim Temp As modStructures.Point2d
        Dim HemlineSeam As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' Side Placket widens the side offset. For example, ButtonWidth 0.5 and SeamAll
                ' 0.625 give 2 × 0.5 + 0.375 + 0.625 = 2.0; every other style uses SeamAll alone.
                HemlineSeam = ((udtSetting.ButtonWidth * 2) + 0.375) + udtSetting.SeamAll
            Case Else
                HemlineSeam = udtSetting.SeamAll
        End Select
        ' Any nonzero PantsHemline gives a SeamAll-deep hem, and 0 gives HemWidth. The result goes
        ' into the shared HemAllowance field that the lines below read.
        If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth

        Temp.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
        Temp.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' Both seated extensions start at 0 on each front call. DrawPantsBackHemline sets
        ' CbExtension only when it is still 0, so after a seated front panel it keeps the 1 set
        ' below.
        udtSetting.CfExtension = 0
        udtSetting.CbExtension = 0
        Select Case udtStyleText.LStyle
            Case "Side Panel", "Panel"
                ' Seated Side Panel or Panel styles, except garment type 5, replace the hem with
                ' an arc through the hem midpoint moved 1 in -Y, then return at once. This path
                ' produces no hemline length, stirrups or hem allowance.
                If udtMeas.SeatedFigure And giGarmentType <> 5 Then
                    udtSetting.CfExtension = 1
                    udtSetting.CbExtension = 1
                    Call modCalculations.LocateMid(Ss, Inseam, P0)
                    P0.Y -= udtSetting.CfExtension
                    Call modFunctionCalls.AddArcBP(Ss, P0, Inseam)
                    Exit Sub
                End If
        End Select

        ' Boyfriend styles with seam allowance draw their own allowance outline and return,
        ' leaving gdFHemline unchanged here; DrawBoyfriendPantsFrontSSInseam stores it for a
        ' standing figure. With SeamAll 0 only gdFHemline is stored, and drawing continues by leg
        ' style.
        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.PantsHemline
                    ' Hemline codes 2 and 4 get a plain cut line from Ss to Inseam instead of an
                    ' allowance.
                    Case 2, 4
                        Call modFunctionCalls.AddLineBP(Ss, Inseam)
                    Case Else
                        If udtStyleText.LStyle <> "No Ss Boyfriend" And udtStyleText.LStyle <> "Side Placket" Then
                            ' Allowance outline: a vertical at Ss.X - HemlineSeam and one at
                            ' Inseam.X + SeamAll, each HemAllowance deep, joined by a line between
                            ' their lower ends. The Ss-side vertical is skipped for the two LStyle
                            ' values tested here.
                            dpP0.X = Ss.X - HemlineSeam
                            dpP0.Y = Ss.Y - HemAllowance
                            dpP1.X = Ss.X - HemlineSeam
                            dpP1.Y = Ss.Y
                            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Ss.X - HemlineSeam
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End Select
                Exit Sub
            Else
                gdFHemline = modCalculations.LINELENGTH(Ss, Inseam)
            End If
        End If


        ' Leg styles 2, 1 and 5 draw a hemline only when the hemline text is None, but they record
        ' gdFHemline in every case.
        Select Case udtStyle.PantLegStyle
            Case 2 ' Tapered
                Select Case udtStyleText.PantsHemline
                    Case "None"
                        Call modMarkings.DrawHemline(Ss, Inseam)
                End Select
                gdFHemline = modCalculations.LINELENGTH(Ss, Inseam)
            Case 1, 5 ' Flared or Straight
                Select Case udtStyleText.PantsHemline
                    Case "None"
                        Call modMarkings.DrawHemline(Ss, Inseam)
                End Select
                gdFHemline = modCalculations.LINELENGTH(Ss, Inseam)
            Case 3 ' Peg Top
                ' Style 3 replaces the hem with an arc from Ss to Inseam through a point 1 left of
                ' Inseam and 0.25 lower in Y. gdFHemline is not updated for this style.
                dpP1.X = Inseam.X - 1
                dpP1.Y = Inseam.Y - 0.25
                Call modFunctionCalls.AddArcBP(Ss, dpP1, Inseam)
            Case 4 ' Balloon
                Select Case udtStyle.PantsHemline
                    ' Cuff: verticals at both hem ends run 2 × PantCuffWidth in -Y and are closed
                    ' across, and the fold is drawn at one PantCuffWidth. For example,
                    ' PantCuffWidth 1.5 gives a 3-deep extension with the fold at 1.5.
                    Case 5 ' Cuff
                        Call modMarkings.DrawMarkings(Ss, Inseam)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X
                        dpP1.Y = (Ss.Y - (udtSetting.PantCuffWidth * 2))
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = Inseam.X
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X
                        dpP1.Y = (Inseam.Y - (udtSetting.PantCuffWidth * 2))
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = (Ss.Y - (udtSetting.PantCuffWidth * 2))
                        dpP1.X = Inseam.X
                        dpP1.Y = (Inseam.Y - (udtSetting.PantCuffWidth * 2))
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = (Ss.Y - (udtSetting.PantCuffWidth))
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                    Case 2, 4 ' It and No Hem
                        Call modFunctionCalls.AddLineBP(Ss, Inseam)
                    Case Else
                        ' Other hemline codes draw the hemline and, with seam allowance, a turn-up
                        ' line HemAllowance lower from Inseam.X + SeamAll to Ss.X - SeamAll, plus
                        ' end verticals. Side Placket omits the Ss vertical and No Inseam omits
                        ' the inseam one.
                        Call modMarkings.DrawHemline(Ss, Inseam)
                        If udtSetting.SeamAll > 0 Then
                            dpP0.X = Inseam.X + udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - HemAllowance
                            dpP1.X = Ss.X - udtSetting.SeamAll
                            dpP1.Y = Inseam.Y - HemAllowance
                            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                            If udtStyleText.LStyle <> "Side Placket" Then
                                dpP0.X = Ss.X - udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X - udtSetting.SeamAll
                                dpP1.Y = Ss.Y - HemAllowance
                                Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                            End If
                            If udtStyleText.LStyle <> "No Inseam" Then
                                dpP0.X = Inseam.X + udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X + udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - HemAllowance
                                Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                End Select
                ' gdFHemline is the plain Ss–Inseam distance; the allowance lines drawn above do
                ' not change it.
                gdFHemline = modCalculations.LINELENGTH(Ss, Inseam)
        End Select
        ' A second pass on PantsHemline adds stirrups, a plain hem line for codes 2 and 4, or the
        ' separate hem allowance. The allowance is drawn only for leg styles 1, 2 and 5 when there
        ' is seam allowance and the garment type is not 1.
        Select Case udtStyle.PantsHemline
            Case 1 ' Stirrups
                ' Stirrup knee points at knee height: dpP0 is KneeCir from the Ss hem edge toward
                ' the grain line X = FSideHip.X + FGrain, and dpP1 is KneeCir from the inseam hem
                ' edge toward it. dpP1 is passed as the knee inseam point and dpP0 as the knee Ss
                ' point.
                dpP0.X = FSideHip.X + FGrain - (FHem / 2) + udtSetting.KneeCir
                dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = FSideHip.X + FGrain + (FHem / 2) - udtSetting.KneeCir
                dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                Call StirrupsFront(Ss, Inseam, dpP1, dpP0)
            Case 2, 4
                Call modFunctionCalls.AddLineBP(Ss, Inseam)
            Case Else
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5
                        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                            Call DrawPantFrontHemAllowance(Ss, Inseam, FSideHip)
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Back counterpart of DrawPantsFrontHemline with the X offsets mirrored. It has to follow the
    ''' front call, because it adds gdFHemline into gdRuffleLength and keeps the CbExtension that
    ''' the front call set.
    ''' </summary>
    Friend Sub DrawPantsBackHemline(ByVal Ss As modStructures.Point2d, _
                         ByVal Inseam As modStructures.Point2d, _
                         ByVal BSideHip As modStructures.Point2d, _
                         ByVal BSideWaist As modStructures.Point2d)
        Dim Temp As modStructures.Point2d
        Dim HemlineSeam As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' The back placket offset uses one ButtonWidth and two SeamAll. For example, 0.5
                ' and 0.625 give 0.5 + 0.375 + 1.25 = 2.125.
                HemlineSeam = udtSetting.ButtonWidth + 0.375 + (udtSetting.SeamAll * 2)
            Case Else
                HemlineSeam = udtSetting.SeamAll
        End Select
        If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        Select Case udtStyleText.LStyle
            ' Sailor also takes the seated arc here. CbExtension becomes 1 only if it is still 0,
            ' and the hem midpoint moves in +Y, the opposite direction to the front.
            Case "Side Panel", "Panel", "Sailor"
                If udtMeas.SeatedFigure And giGarmentType <> 5 Then
                    If udtSetting.CbExtension = 0 Then udtSetting.CbExtension = 1
                    Call modCalculations.LocateMid(Ss, Inseam, P0)
                    P0.Y += udtSetting.CbExtension
                    Call modFunctionCalls.AddArcBP(Ss, P0, Inseam)
                    Exit Sub
                End If

        End Select

        Temp.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
        Temp.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        ' Unlike the front, the boyfriend return path here records gdBHemline and gdRuffleLength
        ' before leaving.
        If udtStyleText.LStyle = "Boyfriend" Or udtStyleText.LStyle = "No Ss Boyfriend" Then
            If udtSetting.SeamAll > 0 Then
                Select Case udtStyle.PantsHemline
                    Case 2, 4
                        Call modFunctionCalls.AddLineBP(Ss, Inseam)
                    Case Else
                        If udtStyleText.LStyle <> "No Ss Boyfriend" And udtStyleText.LStyle <> "Side Placket" Then
                            dpP0.X = Ss.X + HemlineSeam
                            dpP0.Y = Ss.Y - HemAllowance
                            dpP1.X = Ss.X + HemlineSeam
                            dpP1.Y = Ss.Y
                            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        End If
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - HemAllowance
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Ss.X + HemlineSeam
                        dpP0.Y = Ss.Y - HemAllowance
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - HemAllowance
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                End Select
                gdBHemline = modCalculations.LINELENGTH(Ss, Inseam)
                gdRuffleLength = gdFHemline + gdBHemline
                Exit Sub
            End If
        End If
        ' The back compares the numeric PantsHemline with 0, where the front compared the hemline
        ' text with None.
        Select Case udtStyle.PantLegStyle
            Case 2 ' Tapered
                Select Case udtStyle.PantsHemline
                    Case 0
                        Call modMarkings.DrawHemline(Ss, Inseam)
                End Select
                gdBHemline = modCalculations.LINELENGTH(Ss, Inseam)
            Case 1, 5 ' Flared or Straight
                Select Case udtStyle.PantsHemline
                    Case 0
                        Call modMarkings.DrawHemline(Ss, Inseam)
                End Select
                gdBHemline = modCalculations.LINELENGTH(Ss, Inseam)
            Case 3 ' Peg Top
                ' The peg-top arc passes through a point 1 right of Inseam, mirroring the front's
                ' 1 to the left.
                dpP1.X = Inseam.X + 1
                dpP1.Y = Inseam.Y - 0.25
                Call modFunctionCalls.AddArcBP(Ss, dpP1, Inseam)
            Case 4 ' Balloon
                Select Case udtStyle.PantsHemline
                    Case 5 ' Cuff
                        Call modMarkings.DrawMarkings(Ss, Inseam)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X
                        dpP1.Y = (Ss.Y - (udtSetting.PantCuffWidth * 2))
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = Inseam.X
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X
                        dpP1.Y = (Inseam.Y - (udtSetting.PantCuffWidth * 2))
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = (Ss.Y - (udtSetting.PantCuffWidth * 2))
                        dpP1.X = Inseam.X
                        dpP1.Y = (Inseam.Y - (udtSetting.PantCuffWidth * 2))
                        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                        dpP0.X = Ss.X
                        dpP0.Y = (Ss.Y - (udtSetting.PantCuffWidth))
                        dpP1.X = Inseam.X
                        dpP1.Y = Inseam.Y - udtSetting.PantCuffWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                    Case 2, 4
                        Call modFunctionCalls.AddLineBP(Ss, Inseam)
                    Case Else
                        Call modMarkings.DrawHemline(Ss, Inseam)
                        If udtSetting.SeamAll > 0 Then
                            ' The back turn-up line runs from Inseam.X - SeamAll to Ss.X +
                            ' HemlineSeam, so for Side Placket it reaches the wider placket
                            ' offset.
                            dpP0.X = Inseam.X - udtSetting.SeamAll
                            dpP0.Y = Inseam.Y - HemAllowance
                            dpP1.X = Ss.X + HemlineSeam
                            dpP1.Y = Inseam.Y - HemAllowance
                            Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                            If udtStyleText.LStyle <> "Side Placket" Then
                                dpP0.X = Ss.X + udtSetting.SeamAll
                                dpP0.Y = Ss.Y
                                dpP1.X = Ss.X + udtSetting.SeamAll
                                dpP1.Y = Ss.Y - HemAllowance
                                Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                            End If
                            If udtStyleText.LStyle <> "No Inseam" Then
                                dpP0.X = Inseam.X - udtSetting.SeamAll
                                dpP0.Y = Inseam.Y
                                dpP1.X = Inseam.X - udtSetting.SeamAll
                                dpP1.Y = Inseam.Y - HemAllowance
                                Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                            End If
                        End If
                End Select
                gdBHemline = modCalculations.LINELENGTH(Ss, Inseam)
        End Select

        ' Total hem length of both pieces. For leg style 3, gdBHemline is not refreshed above, so
        ' the sum uses whatever value it already held.
        gdRuffleLength = gdFHemline + gdBHemline

        Select Case udtStyle.PantsHemline
            Case 1 ' Stirrups
                ' Back stirrup knee points are KneeCir outside the hem edges (grain - BHem/2 -
                ' KneeCir and grain + BHem/2 + KneeCir). They are passed as the knee inseam and
                ' knee Ss points.
                dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                Call StirrupsBack(Ss, Inseam, dpP0, dpP1)
            Case 2, 4
                Call modFunctionCalls.AddLineBP(Ss, Inseam)
            Case Else
                Select Case udtStyle.PantLegStyle
                    Case 1, 2, 5
                        If udtSetting.SeamAll > 0 And giGarmentType <> 1 Then
                            Call DrawPantBackHemAllowance(Ss, Inseam, BSideHip)
                        End If
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Ss and Inseam are ByRef: styles 3 and 5 turn them by the flare angle, and the caller
    ''' receives the moved hem ends. Gusset marks use gdGussetLength, which PantGusset sets.
    ''' </summary>
    Friend Sub DrawPantsFrontSSInseam(ByVal FSideHip As modStructures.Point2d, _
                                      ByVal FSideWaist As modStructures.Point2d, _
                                      ByVal FCrotchExt As Double, _
                                      ByVal FCrotchPt As modStructures.Point2d, _
                                      ByVal FGrain As Double, _
                                      ByVal FHem As Double, _
                                      ByRef Ss As modStructures.Point2d, _
                                      ByRef Inseam As modStructures.Point2d)

        ' Example: FSideWaist.Y 0, KneeDepth 23 and SsDrop 0.5 put the knee line at -22.5.
        Dim KneeLine As Double = (FSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
        Dim KneeSS, KneeIns As modStructures.Point2d

        ' Knee side point: Panel adds half of PantPanelWidth and other styles subtract
        ' PantHemMove. Example: FSideHip.X 9, FGrain 3, FHem 8 and KneeCir 0.5 give a base of 9 +
        ' 3 - 4 - 0.5 = 7.5, so PantHemMove 1 gives 6.5.
        Select Case udtStyleText.LStyle
            Case "Panel"
                Dim PanelOffset As Double = (udtSetting.PantPanelWidth / 2)
                KneeSS.X = (FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir) + PanelOffset
            Case Else
                KneeSS.X = (FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir) - udtSetting.PantHemMove
        End Select
        KneeSS.Y = KneeLine

        ' The knee inseam point is KneeCir beyond the inseam hem edge, less PantHemMove; with the
        ' same numbers it is 16.5 - 1 = 15.5.
        KneeIns.X = (FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir) - udtSetting.PantHemMove
        KneeIns.Y = KneeLine

        ' Knee points are used only when the finished length exceeds KneeDepth - gdCrotchDepth
        ' (for example 23 - 10 = 13). Otherwise the leg runs from the crotch straight to the hem.
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Tapered
                    ' Garment type 6 with No Sideseam draws no side seam. In every other case the
                    ' side seam starts 1 + HipShape below FSideHip.
                    Select Case giGarmentType
                        Case 6
                            If udtStyleText.LStyle = "No Sideseam" Then
                            Else
                                dpP0.X = FSideHip.X
                                dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                Call modFunctionCalls.AddLineBP(dpP0, Ss)
                            End If
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    End Select
                    ' The crotch curve ends at (FCrotchExt - 0.75, FCrotchPt.Y - FCrotchExt), the
                    ' point SlackFrontPantLength located Inseam from, so the inseam line continues
                    ' straight on from the curve.
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        ' Gusset: a filled circle at gdGussetLength / 2 along the crotch curve
                        ' from FCrotchPt, and an open circle at FCrotchPt itself.
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 1 'Flared
                    ' FGrain is a ByVal copy, so lowering it by PantHemMove only affects dpP1.X
                    ' below. That makes dpP1.X equal to KneeIns.X (both carry -PantHemMove), so
                    ' the arc's middle point sits 0.25 straight above its end.
                    FGrain -= udtSetting.PantHemMove
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    ' The side runs from the hip to the knee to the hem as two straight lines.
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    Call modFunctionCalls.AddLineBP(KneeSS, Ss)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = KneeLine + 0.25
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      KneeIns, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    Call modFunctionCalls.AddLineBP(KneeIns, Inseam)
                Case 3 ' Peg Top
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' Peg top: dAngle comes from half of PantFlare, and LinePt recomputes Ss at
                    ' the same distance from the knee point, turned by -dAngle. The inseam below
                    ' uses +dAngle, so the two hem ends turn in mirrored directions.
                    dAngle = modCalculations.INCHtoRAD(Ss, dpP0, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Ss, dpP0)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    ' The arc runs from FCrotchPt to the knee inseam point through a point 0.25
                    ' above knee height at the same X.
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      KneeIns, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(Inseam, _
                                                       dpP1, _
                                                       (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Inseam, dpP1)
                    Call modCalculations.LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(Inseam, dpP1)
                Case 4 ' Balloon
                    ' Balloon side: for Side Placket the side edge is drawn as a marking line
                    ' instead of a cut line.
                    Select Case giGarmentType
                        Case 6
                            If udtStyleText.LStyle = "No Sideseam" Then
                            Else
                                dpP0.X = FSideHip.X
                                dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                                If udtStyleText.LStyle = "Side Placket" Then
                                    Call modMarkings.DrawMarkings(dpP0, Ss)
                                Else
                                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                                End If
                            End If
                        Case Else
                            dpP0.X = FSideHip.X
                            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                            If udtStyleText.LStyle = "Side Placket" Then
                                Call modMarkings.DrawMarkings(dpP0, Ss)
                            Else
                                Call modFunctionCalls.AddLineBP(dpP0, Ss)
                            End If
                    End Select
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 5 ' Straight
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = KneeLine
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = KneeLine
                    ' Straight style: the hem ends are turned about the knee points as in the peg
                    ' top, then joined to the knee by a line or a shallow arc.
                    dAngle = modCalculations.INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(Ss, dpP0)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = KneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25

                    ' When the knee point and the turned Ss agree in X to one decimal (for example
                    ' 7.46 and 7.54 both round to 7.5), a straight line is drawn. Otherwise an arc
                    ' is drawn through a point 0.25 above Ss.
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Ss)
                    End If

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = KneeLine + 0.25
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)

                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      KneeIns, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = KneeLine

                    ' Inseam is turned by +dAngle about the knee inseam point, opposite to Ss.
                    dAngle = modCalculations.INCHtoRAD(Inseam, dpP1, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Inseam, dpP1)
                    Call modCalculations.LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = KneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            ' The hemline is so high that there is no knee hemline...
            Select Case giGarmentType
                Case 6
                    If udtStyleText.LStyle = "No Sideseam" Then
                    Else
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    End If
                Case Else
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
            End Select
            ' Short leg: after the side seam, a single arc runs from (FCrotchExt, FCrotchPt.Y) to
            ' the hem through a point 0.25 above Inseam.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
            ' The gusset distance is measured along this short arc, but the open circle is still
            ' placed on FCrotchPt.
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(dpP0, _
                                                  dpP1, _
                                                  Inseam, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(FCrotchPt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Back mirror of DrawPantsFrontSSInseam. The hem ends are ByRef and are moved for styles 3 and
    ''' 5, and the knee offsets subtract where the front adds.
    ''' </summary>
    Friend Sub DrawPantsBackSSInseam(ByVal BSideHip As modStructures.Point2d, _
                              ByVal BSideWaist As modStructures.Point2d, _
                              ByVal BCrotchExt As Double, _
                              ByVal BCrotchPt As modStructures.Point2d, _
                              ByVal BGrain As Double, _
                              ByVal BHem As Double, _
                              ByRef Ss As modStructures.Point2d, _
                              ByRef Inseam As modStructures.Point2d)

        Dim KneeLine As Double = (BSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
        Dim KneeSS, KneeIns As modStructures.Point2d

        ' Panel moves the knee side point by half of PantPanelWidth in -X, and other styles move
        ' it by PantHemMove in +X. The knee inseam point always gets +PantHemMove.
        Select Case udtStyleText.LStyle
            Case "Panel"
                KneeSS.X = (BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir) - (udtSetting.PantPanelWidth / 2)
            Case Else
                KneeSS.X = (BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir) + udtSetting.PantHemMove
        End Select
        KneeIns.X = (BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir) + udtSetting.PantHemMove

        KneeIns.Y = (BSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
        KneeSS.Y = (BSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Tapered
                    Select Case giGarmentType
                        Case 6
                            If udtStyleText.LStyle = "No Sideseam" Then
                            Else
                                dpP0.X = BSideHip.X
                                dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                Call modFunctionCalls.AddLineBP(dpP0, Ss)
                            End If
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    End Select
                    ' The tapered back inseam is a single straight line from the hem to BCrotchPt,
                    ' so the gusset mark is located along that line instead of along an arc.
                    Call modFunctionCalls.AddLineBP(Inseam, BCrotchPt)
                    If udtStyle.PantGusset = True Then
                        Call modCalculations.Locate(BCrotchPt, Inseam, gdGussetLength / 2, P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(BCrotchPt)
                    End If
                    ' Garment type 5 with UStyle 6 and seam allowance: each side-seam end is
                    ' stepped SeamAll along the seam, then SeamAll sideways. The hip end turns by
                    ' gdRAngle and the Ss end by -gdRAngle because their base directions are
                    ' reversed, so both land on one line parallel to the seam.
                    If giGarmentType = 5 Then
                        If udtStyle.UStyle = 6 Then
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = BSideHip.X
                                dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                'Display seam for darts which is added in line calc in BackSideline LineCalculations
                                Call modCalculations.Locate(dpP0, Ss, _
                                                       udtSetting.SeamAll, P0)
                                Call modCalculations.Locate(Ss, dpP0, udtSetting.SeamAll, P1)
                                Call modCalculations.LinePt(dpP0, P0, udtSetting.SeamAll, _
                                                            gdRAngle, P0)
                                Call modCalculations.LinePt(Ss, P1, udtSetting.SeamAll, _
                                                            -gdRAngle, P1)
                                Call modFunctionCalls.AddLineBP(P0, P1)
                            End If
                        End If
                    End If

                Case 1 ' Flared
                    BGrain -= udtSetting.PantHemMove
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, KneeSS)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(KneeSS, Ss)
                    ' The arc runs from the knee inseam point, through a point 0.25 above it, to
                    ' BCrotchPt. The lower inseam then runs straight to the hem.
                    dpP1.X = KneeIns.X
                    dpP1.Y = KneeIns.Y + 0.25
                    Call modFunctionCalls.AddArcBP(KneeIns, dpP1, BCrotchPt)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                      dpP1, KneeIns, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(BCrotchPt)
                    End If
                    Call modFunctionCalls.AddLineBP(Inseam, KneeIns)
                Case 3 ' Peg Top
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' The back peg top turns Ss by +dAngle and Inseam by -dAngle, the reverse of
                    ' the front signs, because X is mirrored.
                    dAngle = modCalculations.INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(dpP0, Ss)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, KneeIns)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                      dpP1, _
                                                      KneeIns, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(BCrotchPt)
                    End If
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(dpP0, Inseam, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(dpP0, Inseam)
                    Call modCalculations.LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 4 ' Balloon
                    Select Case giGarmentType
                        Case 6
                            If udtStyleText.LStyle = "No Sideseam" Then
                            Else
                                dpP0.X = BSideHip.X
                                dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                If udtStyleText.LStyle = "Side Placket" Then
                                    Call modMarkings.DrawMarkings(dpP0, Ss)
                                Else
                                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                                End If
                            End If
                        Case Else
                            dpP0.X = BSideHip.X
                            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                            If udtStyleText.LStyle = "Side Placket" Then
                                Call modMarkings.DrawMarkings(dpP0, Ss)
                            Else
                                Call modFunctionCalls.AddLineBP(dpP0, Ss)
                            End If
                    End Select
                    ' Balloon back inseam on the fixed X -(gdBodyWidth + BCrotchExt - 1), matching
                    ' SlackBackPantLength case 4. An arc runs from BCrotchPt to knee height on
                    ' that line, then a straight line runs down to Inseam.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(BCrotchPt)
                    End If
                    Call modFunctionCalls.AddLineBP(Inseam, dpP2)
                    If giGarmentType = 5 Then
                        If udtStyle.UStyle = 6 Then
                            If udtSetting.SeamAll > 0 Then
                                ' Type 5 with UStyle 6: a line from X -(gdBodyWidth - BHip -
                                ' SeamAll) at hip height to SeamAll right of Ss. BHip is the
                                ' module field.
                                P0.X = -(gdBodyWidth - BHip - udtSetting.SeamAll)
                                P0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                                'Display seam for darts which is added in line calc in BackSideline LineCalculations
                                P1.X = Ss.X + udtSetting.SeamAll
                                P1.Y = Ss.Y
                                Call modFunctionCalls.AddLineBP(P0, P1)
                            End If
                        End If
                    End If
                Case 5 ' Straight
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = KneeLine
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = KneeLine
                    ' Straight back: the same turn-and-join as the front, with the angle signs
                    ' reversed.
                    dAngle = modCalculations.INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(dpP0, Ss)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = KneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Ss)
                    End If
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(BCrotchPt)
                    End If

                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(dpP0, Inseam, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(dpP0, Inseam)
                    Call modCalculations.LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)

                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = KneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            Select Case giGarmentType
                Case 6
                    If udtStyleText.LStyle = "No Sideseam" Then
                    Else
                        dpP0.X = BSideHip.X
                        dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                        Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    End If
                Case Else
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
            End Select
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            ' Short back leg: an arc from the hem to BCrotchPt through a point 0.25 above Inseam,
            ' with no knee point.
            Call modFunctionCalls.AddArcBP(Inseam, dpP1, BCrotchPt)
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                  dpP1, _
                                                  Inseam, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(BCrotchPt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The length test uses &lt;, so a finished length equal to KneeDepth - gdCrotchDepth takes the
    ''' knee branch here, while DrawPantsFrontSSInseam would take its short branch. The side line is
    ''' skipped for No Ss Boyfriend and drawn as a marking for Side Placket.
    ''' </summary>
    Friend Sub DrawBoyfriendPantsFrontSSInseam(ByVal FSideHip As modStructures.Point2d, _
                                        ByVal FSideWaist As modStructures.Point2d, _
                                        ByVal FCrotchExt As Double, _
                                        ByVal FCrotchPt As modStructures.Point2d, _
                                        ByVal FHem As Double, _
                                        ByRef Ss As modStructures.Point2d, _
                                        ByRef Inseam As modStructures.Point2d)
        If udtSetting.PantsFinLength < udtSetting.KneeDepth - gdCrotchDepth Then
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    Call modMarkings.DrawMarkings(FSideHip, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(FSideHip, Ss)
                End If
            End If
            ' Short: one arc from (FCrotchExt, FCrotchPt.Y) to the hem, through a point 0.25 above
            ' Inseam.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(dpP0, _
                                                  dpP1, _
                                                  Inseam, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(FCrotchPt)
            End If
        Else
            Dim KneeLine As Double = (FSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    Call modMarkings.DrawMarkings(FSideHip, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(FSideHip, Ss)
                End If
            End If
            Dim KneeIns As modStructures.Point2d
            ' KneeIns.X = Ss.X + FHem equals the Inseam.X set by BoyfriendFrontPantLength, so the
            ' inseam is vertical below the knee. For example, Ss.X 8 and FHem 8 put both at 16.
            KneeIns.X = Ss.X + FHem
            KneeIns.Y = KneeLine

            dpP1.X = KneeIns.X
            dpP1.Y = KneeLine + 0.25
            Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, KneeIns)
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                  dpP1, _
                                                  KneeIns, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(FCrotchPt)
            End If

            Call modFunctionCalls.AddLineBP(KneeIns, Inseam)
        End If
        ' For a standing figure the hem is drawn and gdFHemline stored; with Ss and Inseam level,
        ' that length equals FHem.
        If Not udtMeas.SeatedFigure Then
            Call modMarkings.DrawHemline(Ss, Inseam)
            gdFHemline = modCalculations.LINELENGTH(Ss, Inseam)
        End If
    End Sub

    ''' <summary>
    ''' Boyfriend back seams, mirroring the front, with KneeIns BHem left of Ss. There is no
    ''' FSideWaist parameter, so the knee line reads FSideWaist.Y from the module field.
    ''' </summary>
    Friend Sub DrawBoyfriendPantsBackSSInseam(ByVal BSideHip As modStructures.Point2d, _
                                       ByVal BCrotchPt As modStructures.Point2d, _
                                       ByVal BHem As Double, _
                                       ByRef Ss As modStructures.Point2d, _
                                       ByRef Inseam As modStructures.Point2d)
        If udtSetting.PantsFinLength < udtSetting.KneeDepth - gdCrotchDepth Then
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    Call modMarkings.DrawMarkings(BSideHip, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(BSideHip, Ss)
                End If
            End If
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            ' Short back: an arc from Inseam through a point 0.25 above it to BCrotchPt; the
            ' gusset distance is measured from BCrotchPt along it.
            Call modFunctionCalls.AddArcBP(Inseam, dpP1, BCrotchPt)
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                  dpP1, _
                                                  Inseam, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(BCrotchPt)
            End If
        Else
            Dim KneeLine As Double = (FSideWaist.Y - udtSetting.KneeDepth) + udtSetting.SsDrop
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    Call modMarkings.DrawMarkings(BSideHip, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(BSideHip, Ss)
                End If
            End If
            Dim KneeIns As modStructures.Point2d
            ' KneeIns.X = Ss.X - BHem matches the Inseam.X set by BoyfriendBackPantLength, giving
            ' a vertical lower inseam.
            KneeIns.X = Ss.X - BHem
            KneeIns.Y = KneeLine

            dpP1.X = KneeIns.X
            dpP1.Y = KneeLine + 0.25
            Call modFunctionCalls.AddArcBP(KneeIns, dpP1, BCrotchPt)
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                  dpP1, _
                                                  KneeIns, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(BCrotchPt)
            End If

            Call modFunctionCalls.AddLineBP(Inseam, KneeIns)
        End If
        ' As on the front, gdBHemline is stored only for a standing figure.
        If Not udtMeas.SeatedFigure Then
            Call modMarkings.DrawHemline(Ss, Inseam)
            gdBHemline = modCalculations.LINELENGTH(Ss, Inseam)
        End If

    End Sub

    ''' <summary>
    ''' Like DrawPantsFrontSSInseam, but the side seam starts 1 below FSideHipNew while the knee
    ''' points still use FSideHip. All parameters are ByRef, so the style 1 change to FGrain reaches
    ''' the caller.
    ''' </summary>
    Friend Sub DrawPleatedPantsFrontSSInseam(ByRef FSideHip As modStructures.Point2d, _
                                             ByRef FSideHipNew As modStructures.Point2d, _
                                      ByRef FSideWaist As modStructures.Point2d, _
                                      ByRef FCrotchExt As Double, _
                                      ByRef FCrotchPt As modStructures.Point2d, _
                                      ByRef FGrain As Double, _
                                      ByRef FHem As Double, _
                                      ByRef Ss As modStructures.Point2d, _
                                      ByRef Inseam As modStructures.Point2d)
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Tapered
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - 1
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 1 ' Flared
                    ' FGrain is ByRef here, so each call for leg style 1 lowers the caller's
                    ' FGrain by PantHemMove, and the knee points below use the reduced value.
                    FGrain -= udtSetting.PantHemMove
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - 1
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If

                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 3 ' Peg Top
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - 1
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(Ss, dpP0)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(Inseam, dpP1, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Inseam, dpP1)
                    Call modCalculations.LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(Inseam, dpP1)
                Case 4 ' Balloon
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - 1
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 5 ' Straight
                    dpP0.X = FSideHipNew.X
                    dpP0.Y = FSideHipNew.Y - 1
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    ' The straight style here always uses an arc from the knee to Ss through a
                    ' point 0.25 above Ss, with no flare turn and no straight-line alternative.
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, Ss)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If
                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
            End Select
        Else
            ' Short pleated leg: a straight side from FSideHipNew and an arc from FCrotchPt to the
            ' hem through a point 0.25 above Inseam.
            dpP0.X = FSideHipNew.X
            dpP0.Y = FSideHipNew.Y - 1
            Call modFunctionCalls.AddLineBP(dpP0, Ss)
            dpP1.X = Inseam.X
            dpP1.Y = Inseam.Y + 0.25
            Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, Inseam)
            If udtStyle.PantGusset = True Then
                Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                  dpP1, _
                                                  Inseam, _
                                                  gdGussetLength / 2, _
                                                  P0)
                Call modMarkings.FilledCircleMarking(P0)
                Call modMarkings.CircleMarking(FCrotchPt)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each hem end is extended 2 past the hem on the far side from its knee point, a 1-long leg is
    ''' turned off it, and the two legs are joined by an arc. The local P0 hides the module P0;
    ''' MidHem and MidKnee are module fields rewritten here.
    ''' </summary>
    Friend Sub StirrupsFront(ByVal Ss As modStructures.Point2d, _
                                    ByVal Inseam As modStructures.Point2d, _
                             ByVal FKneeInseam As modStructures.Point2d, _
                             ByVal FKneeSs As modStructures.Point2d)
        Dim StirrupIns, StirrupSS, SmallMidIns, SmallMidSS, P0 As modStructures.Point2d

        Call modCalculations.LocateMid(Inseam, Ss, MidHem)
        Call modCalculations.LocateMid(FKneeInseam, FKneeSs, MidKnee)
        ' The arc's middle point is 5/8 (0.625) from the hem midpoint toward the knee midpoint, so
        ' the curve bows toward the knee.
        Call modCalculations.Locate(MidHem, MidKnee, 5 / 8, P0)
        ' A distance of -2 places StirrupIns 2 away on the opposite side of Inseam from the knee
        ' inseam point.
        Call modCalculations.Locate(Inseam, FKneeInseam, -2, StirrupIns)
        ' SmallMidIns starts 1 back toward Inseam and is then set at length 1 from StirrupIns,
        ' turned by gdRAngle. The Ss side uses -gdRAngle, so the two legs are mirrored.
        Call modCalculations.Locate(StirrupIns, Inseam, 1, SmallMidIns)
        Call modCalculations.LinePt(StirrupIns, SmallMidIns, 1, _
                                    gdRAngle, SmallMidIns)
        Call modFunctionCalls.AddLineBP(Inseam, StirrupIns)
        Call modFunctionCalls.AddLineBP(StirrupIns, SmallMidIns)
        Call modCalculations.Locate(Ss, FKneeSs, -2, StirrupSS)
        Call modCalculations.Locate(StirrupSS, Ss, 1, SmallMidSS)
        Call modCalculations.LinePt(StirrupSS, SmallMidSS, 1, _
                                    -gdRAngle, SmallMidSS)
        Call modFunctionCalls.AddLineBP(Ss, StirrupSS)
        Call modFunctionCalls.AddLineBP(StirrupSS, SmallMidSS)
        ' The arc joins the two turned legs through P0.
        Call modFunctionCalls.AddArcBP(SmallMidIns, P0, SmallMidSS)
    End Sub

    ''' <summary>
    ''' Back stirrup: same construction as StirrupsFront, with the gdRAngle signs swapped for the
    ''' mirrored X.
    ''' </summary>
    Friend Sub StirrupsBack(ByVal Ss As modStructures.Point2d, _
                                    ByVal Inseam As modStructures.Point2d, _
                             ByVal BKneeInseam As modStructures.Point2d, _
                             ByVal BKneeSs As modStructures.Point2d)
        Dim StirrupIns, StirrupSS, SmallMidIns, SmallMidSS, P0 As modStructures.Point2d
        Call modCalculations.LocateMid(Inseam, Ss, MidHem)
        Call modCalculations.LocateMid(BKneeInseam, BKneeSs, MidKnee)
        Call modCalculations.Locate(MidHem, MidKnee, 5 / 8, P0)
        Call modCalculations.Locate(Inseam, BKneeInseam, -2, StirrupIns)
        Call modCalculations.Locate(StirrupIns, Inseam, 1, SmallMidIns)
        Call modCalculations.LinePt(StirrupIns, SmallMidIns, 1, _
                                    -gdRAngle, SmallMidIns)
        Call modFunctionCalls.AddLineBP(Inseam, StirrupIns)
        Call modFunctionCalls.AddLineBP(StirrupIns, SmallMidIns)
        Call modCalculations.Locate(Ss, BKneeSs, -2, StirrupSS)
        Call modCalculations.Locate(StirrupSS, Ss, 1, SmallMidSS)
        Call modCalculations.LinePt(StirrupSS, SmallMidSS, 1, _
                                    gdRAngle, SmallMidSS)
        Call modFunctionCalls.AddLineBP(Ss, StirrupSS)
        Call modFunctionCalls.AddLineBP(StirrupSS, SmallMidSS)
        Call modFunctionCalls.AddArcBP(SmallMidIns, P0, SmallMidSS)
    End Sub
    ''' <summary>
    ''' Draws a rolled cuff below a leg hem from its two edge lines, LeftTop–LeftBot and
    ''' RightTop–RightBot, with the fold, turn-up and cuff lines. The Hiking style replaces part of
    ''' this with plain cut lines.
    ''' </summary>
    Friend Sub RolledCuff(ByVal LeftTop As modStructures.Point2d, _
                                  ByVal LeftBot As modStructures.Point2d, _
                                  ByVal RightTop As modStructures.Point2d, _
                                  ByVal RightBot As modStructures.Point2d)
        Dim CuffWidth As Double
        ' Garment type 6 uses PantCuffWidth, and all other types use SleeveCuffWidth.
        If giGarmentType = 6 Then
            CuffWidth = udtSetting.PantCuffWidth
        Else
            CuffWidth = udtSetting.SleeveCuffWidth
        End If
        ' P0 is CuffWidth up the left edge, and dAngle is the angle at LeftBot between that edge
        ' and the horizontal to its left. P1 is CuffWidth from LeftBot, turned by 2 × dAngle from
        ' the edge direction, so the cuff's side edge mirrors the leg edge across LeftBot's
        ' horizontal.
        Call modCalculations.Locate(LeftBot, LeftTop, CuffWidth, P0)
        dpP1.X = LeftBot.X - CuffWidth
        dpP1.Y = LeftBot.Y
        dAngle = modCalculations.CalcAngle(LeftBot, P0, dpP1)
        Call modCalculations.LinePt(LeftBot, P0, CuffWidth, _
                                dAngle * 2, P1)
        Call modFunctionCalls.AddLineBP(LeftBot, P1)
        ' A line joins P1 to (LeftBot.X, P1.Y - CuffWidth). Except for Hiking, another line runs
        ' from there to (P1.X, P1.Y - 2 × CuffWidth).
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        Call modFunctionCalls.AddLineBP(dpP0, P1)
        If udtStyleText.LStyle <> "Hiking" Then
            dpP0.X = LeftBot.X
            dpP0.Y = P1.Y - CuffWidth
            dpP1.X = P1.X
            dpP1.Y = P1.Y - (CuffWidth * 2)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        End If


        Call modCalculations.Locate(RightBot, RightTop, CuffWidth, P0)
        dpP1.X = dpP0.X - CuffWidth
        dpP1.Y = RightBot.Y
        dAngle = modCalculations.CalcAngle(RightBot, P0, dpP1)
        Call modCalculations.LinePt(RightBot, P0, CuffWidth, _
                                dAngle * 2, P2)
        ' P2.Y is forced to P1.Y so both cuff corners are level even when the two edges slope
        ' differently.
        P2.Y = P1.Y
        Call modFunctionCalls.AddLineBP(RightBot, P2)
        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        Call modFunctionCalls.AddLineBP(dpP0, P2)
        ' Hemlines mark the cuff edge P1–P2 and the line CuffWidth lower. Hiking draws that lower
        ' line as a cut line instead and skips the right-side and bottom lines.
        Call modMarkings.DrawHemline(P1, P2)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = RightBot.X
        dpP1.Y = P2.Y - CuffWidth
        If udtStyleText.LStyle = "Hiking" Then
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Else
            Call modMarkings.DrawHemline(dpP0, dpP1)
            dpP0.X = RightBot.X
            dpP0.Y = P2.Y - CuffWidth
            dpP1.X = P2.X
            dpP1.Y = P2.Y - (CuffWidth * 2)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
            dpP0.X = P1.X
            dpP0.Y = P1.Y - (CuffWidth * 2)
            dpP1.X = P2.X
            dpP1.Y = P2.Y - (CuffWidth * 2)
            Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        End If
        ' The hem LeftBot–RightBot is drawn last, as a hemline.
        Call modMarkings.DrawHemline(LeftBot, RightBot)
    End Sub

    ''' <summary>
    ''' Straight-leg cuff with no angle fold: each cuff corner sits 1/8 outside its hem end and
    ''' CuffWidth lower. Example: LeftBot (2, -30) and CuffWidth 1.5 give P1 (1.875, -31.5), with
    ''' further lines at Y -33 and -34.5.
    ''' </summary>
    Friend Sub StraightLegRolledCuff(ByVal LeftTop As modStructures.Point2d, _
                                  ByVal LeftBot As modStructures.Point2d, _
                                  ByVal RightBot As modStructures.Point2d)
        Dim CuffWidth As Double
        If giGarmentType = 6 Then
            CuffWidth = udtSetting.PantCuffWidth
        Else
            CuffWidth = udtSetting.SleeveCuffWidth
        End If
        Call modCalculations.Locate(LeftBot, LeftTop, CuffWidth, P0)
        P1.X = LeftBot.X - (1 / 8)
        P1.Y = LeftBot.Y - CuffWidth
        Call modFunctionCalls.AddLineBP(LeftBot, P1)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        Call modFunctionCalls.AddLineBP(dpP0, P1)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = P1.X
        dpP1.Y = P1.Y - (CuffWidth * 2)
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        P2.X = RightBot.X + (1 / 8)
        P2.Y = RightBot.Y - CuffWidth
        Call modFunctionCalls.AddLineBP(RightBot, P2)
        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        Call modFunctionCalls.AddLineBP(dpP0, P2)
        dpP0.X = RightBot.X
        dpP0.Y = P2.Y - CuffWidth
        dpP1.X = P2.X
        dpP1.Y = P2.Y - (CuffWidth * 2)
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Call modMarkings.DrawHemline(P1, P2)
        dpP0.X = LeftBot.X
        dpP0.Y = P1.Y - CuffWidth
        dpP1.X = RightBot.X
        dpP1.Y = P2.Y - CuffWidth
        ' Fold lines run along P1–P2 and CuffWidth below it, the cut edge runs 2 × CuffWidth
        ' below, and the hem LeftBot–RightBot is drawn as a hemline.
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = P1.X
        dpP0.Y = P1.Y - (CuffWidth * 2)
        dpP1.X = P2.X
        dpP1.Y = P2.Y - (CuffWidth * 2)
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Call modMarkings.DrawHemline(LeftBot, RightBot)
    End Sub

    ''' <summary>
    ''' Hem allowance for a flared front. It follows both the curved hem near CenterHem and the
    ''' sloped side seam, offset by the allowance.
    ''' </summary>
    Friend Sub DrawFlaredFrontHemline(ByVal SideHip As modStructures.Point2d, _
                                      ByVal SideHem As modStructures.Point2d, _
                                      ByVal CenterHem As modStructures.Point2d)
        Dim P0, TopSideHem, FarSideHem As modStructures.Point2d
        ' HemlineTreatment > 0 gives a SeamAll-deep hem; otherwise the depth is HemWidth.
        If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        dpP1.X = CenterHem.X - 3
        dpP1.Y = CenterHem.Y
        ' P0 is HemAllowance along the hem arc (SideHem, then 3 left of CenterHem, then
        ' CenterHem). It is then recomputed HemAllowance from SideHem, turned -gdRAngle off that
        ' direction.
        Call modFunctionCalls.LocatePtArc(SideHem, dpP1, CenterHem, HemAllowance, P0)
        Call modCalculations.LinePt(SideHem, P0, HemAllowance, -gdRAngle, P0)
        ' SideHip and SideHem are each moved SeamAll off the side seam. The two LinePt calls use
        ' opposite angles because their base directions are reversed. These are ByVal parameters,
        ' so the caller's points are unchanged.
        Call modCalculations.Locate(SideHip, SideHem, _
                        udtSetting.SeamAll, TopSideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        udtSetting.SeamAll, FarSideHem)
        Call modCalculations.LinePt(SideHip, TopSideHem, _
                                    udtSetting.SeamAll, -gdRAngle, SideHip)
        Call modCalculations.LinePt(SideHem, FarSideHem, _
                                    udtSetting.SeamAll, gdRAngle, SideHem)
        ' A distance of -HemAllowance extends the offset seam past SideHem, away from SideHip, to
        ' TopSideHem; that segment is the seam across the allowance.
        Call modCalculations.Locate(SideHem, SideHip, _
                        -HemAllowance, TopSideHem)
        Call modMarkings.DrawHemlineSeam(SideHem, TopSideHem)
        ' The allowance line starts HemAllowance below CenterHem, curves through a point 3 toward
        ' the side to P0, then runs straight to TopSideHem.
        dpP0.X = CenterHem.X
        dpP0.Y = CenterHem.Y - HemAllowance
        dpP1.X = CenterHem.X - 3
        dpP1.Y = CenterHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, P0)
        Call modMarkings.DrawHemline(P0, TopSideHem)
    End Sub

    ''' <summary>
    ''' Back version of the flared hem allowance, with +3 instead of -3 and the gdRAngle signs
    ''' swapped.
    ''' </summary>
    Friend Sub DrawFlaredBackHemline(ByVal SideHip As modStructures.Point2d, _
                               ByVal SideHem As modStructures.Point2d, _
                               ByVal CenterHem As modStructures.Point2d)
        Dim P0, TopSideHem, FarSideHem As modStructures.Point2d
        If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        dpP1.X = CenterHem.X + 3
        dpP1.Y = CenterHem.Y
        Call modFunctionCalls.LocatePtArc(SideHem, dpP1, CenterHem, HemAllowance, P0)
        Call modCalculations.LinePt(SideHem, P0, HemAllowance, gdRAngle, P0)
        Call modCalculations.Locate(SideHip, SideHem, _
                        udtSetting.SeamAll, TopSideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        udtSetting.SeamAll, FarSideHem)
        Call modCalculations.LinePt(SideHip, TopSideHem, _
                                    udtSetting.SeamAll, gdRAngle, SideHip)
        Call modCalculations.LinePt(SideHem, FarSideHem, _
                                    udtSetting.SeamAll, -gdRAngle, SideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        -HemAllowance, TopSideHem)
        Call modMarkings.DrawHemlineSeam(SideHem, TopSideHem)
        dpP0.X = CenterHem.X
        dpP0.Y = CenterHem.Y - HemAllowance
        dpP1.X = CenterHem.X + 3
        dpP1.Y = CenterHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, P0)
        Call modMarkings.DrawHemline(P0, TopSideHem)
    End Sub

    ''' <summary>
    ''' Gored front hem allowance drawn on two layers: the centre front piece gets a straight
    ''' allowance to X 0, and the side front piece gets a curved one.
    ''' </summary>
    Friend Sub DrawFlaredGoredFrontHemline(ByVal SideHip As modStructures.Point2d, _
                                      ByVal SideFrontHem As modStructures.Point2d, _
                                      ByVal SideHem As modStructures.Point2d)
        Dim P0, TopSideHem, FarSideHem As modStructures.Point2d

        ' Component flag 2 draws on the facing layers with a SeamAll-deep allowance for the centre
        ' piece. Other flags use the main layers and the HemlineTreatment rule.
        Select Case giComponentFlag
            Case 2
                gActiveCAD.SetLayer(-1, 129)
                gActiveCAD.SetColor(-1, colFacingFront)
                HemAllowance = udtSetting.SeamAll
            Case Else
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        End Select

        dpP0.X = SideFrontHem.X - udtSetting.SeamAll
        dpP0.Y = SideFrontHem.Y - HemAllowance
        dpP1.X = 0
        dpP1.Y = SideFrontHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = SideFrontHem.X - udtSetting.SeamAll
        dpP0.Y = SideFrontHem.Y
        dpP1.X = SideFrontHem.X - udtSetting.SeamAll
        dpP1.Y = SideFrontHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
        Select Case giComponentFlag
            Case 2
                gActiveCAD.SetLayer(-1, 177)
                gActiveCAD.SetColor(-1, colFacingSideFront)
            Case Else
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
        End Select

        ' HemAllowance is chosen again from HemlineTreatment regardless of the component flag. For
        ' a facing, the side-front piece can therefore use HemWidth while the centre piece used
        ' SeamAll.
        If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll _
        Else HemAllowance = udtSetting.HemWidth
        dpP1.X = SideFrontHem.X - 3
        dpP1.Y = SideFrontHem.Y
        Call modFunctionCalls.LocatePtArc(SideHem, dpP1, SideFrontHem, HemAllowance, P0)
        Call modCalculations.LinePt(SideHem, P0, HemAllowance, -gdRAngle, P0)
        Call modCalculations.Locate(SideHip, SideHem, _
                        udtSetting.SeamAll, TopSideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        udtSetting.SeamAll, FarSideHem)
        Call modCalculations.LinePt(SideHip, TopSideHem, _
                                    udtSetting.SeamAll, -gdRAngle, SideHip)
        Call modCalculations.LinePt(SideHem, FarSideHem, _
                                    udtSetting.SeamAll, gdRAngle, SideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        -HemAllowance, TopSideHem)
        Call modMarkings.DrawHemlineSeam(SideHem, TopSideHem)
        ' This curve starts SeamAll beyond SideFrontHem, and a final vertical hemline closes the
        ' allowance at SideFrontHem.X + SeamAll.
        dpP0.X = SideFrontHem.X + udtSetting.SeamAll
        dpP0.Y = SideFrontHem.Y - HemAllowance
        dpP1.X = SideFrontHem.X - 3
        dpP1.Y = SideFrontHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, P0)
        Call modMarkings.DrawHemline(P0, TopSideHem)
        dpP0.X = SideFrontHem.X + udtSetting.SeamAll
        dpP0.Y = SideFrontHem.Y
        dpP1.X = SideFrontHem.X + udtSetting.SeamAll
        dpP1.Y = SideFrontHem.Y - HemAllowance
        Call modMarkings.DrawHemline(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back gored hem allowance: the centre back piece is drawn to X = -gdBodyWidth on layer 139 or
    ''' 104, then the side back on layer 105 whatever the flag. HemAllowance comes from
    ''' HemlineTreatment only.
    ''' </summary>
    Friend Sub DrawFlaredGoredBackHemline(ByVal SideHip As modStructures.Point2d, _
                                      ByVal SideBackHem As modStructures.Point2d, _
                                      ByVal SideHem As modStructures.Point2d)
        Dim P0, TopSideHem, FarSideHem As modStructures.Point2d

        Select Case giComponentFlag
            Case 2
                gActiveCAD.SetLayer(-1, 139)
                gActiveCAD.SetColor(-1, colFacingBack)
            Case Else
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
        End Select

        If udtStyle.HemlineTreatment > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth

        dpP0.X = SideBackHem.X + udtSetting.SeamAll
        dpP0.Y = SideBackHem.Y - HemAllowance
        dpP1.X = -gdBodyWidth
        dpP1.Y = SideBackHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
        dpP0.X = SideBackHem.X + udtSetting.SeamAll
        dpP0.Y = SideBackHem.Y
        dpP1.X = SideBackHem.X + udtSetting.SeamAll
        dpP1.Y = SideBackHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        dpP1.X = SideBackHem.X + 3
        dpP1.Y = SideBackHem.Y
        Call modFunctionCalls.LocatePtArc(SideHem, dpP1, SideBackHem, HemAllowance, P0)
        Call modCalculations.LinePt(SideHem, P0, HemAllowance, gdRAngle, P0)
        Call modCalculations.Locate(SideHip, SideHem, _
                        udtSetting.SeamAll, TopSideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        udtSetting.SeamAll, FarSideHem)
        Call modCalculations.LinePt(SideHip, TopSideHem, _
                                    udtSetting.SeamAll, gdRAngle, SideHip)
        Call modCalculations.LinePt(SideHem, FarSideHem, _
                                    udtSetting.SeamAll, -gdRAngle, SideHem)
        Call modCalculations.Locate(SideHem, SideHip, _
                        -HemAllowance, TopSideHem)
        Call modMarkings.DrawHemlineSeam(SideHem, TopSideHem)
        dpP0.X = SideBackHem.X - udtSetting.SeamAll
        dpP0.Y = SideBackHem.Y - HemAllowance
        dpP1.X = SideBackHem.X + 3
        dpP1.Y = SideBackHem.Y - HemAllowance
        Call modMarkings.DrawHemlineSeamCurve(dpP0, dpP1, P0)
        Call modMarkings.DrawHemline(P0, TopSideHem)
        dpP0.X = SideBackHem.X - udtSetting.SeamAll
        dpP0.Y = SideBackHem.Y
        dpP1.X = SideBackHem.X - udtSetting.SeamAll
        dpP1.Y = SideBackHem.Y - HemAllowance
        Call modMarkings.DrawHemline(dpP0, dpP1)
    End Sub


    ''' <summary>
    ''' Draws the side-front seam on layer 109 and the front inseam on layer 108, then the hem from
    ''' each of them to DartPt1.X. Ss and Inseam are ByRef, and styles 3 and 5 turn them. dKneeLine
    ''' is used only by the straight style.
    ''' </summary>
    Friend Sub DrawPrincessPantsFrontSSInseam(ByVal DartPt1 As modStructures.Point2d, _
                                       ByVal FSideHip As modStructures.Point2d, _
                                       ByVal FSideWaist As modStructures.Point2d, _
                                       ByVal FCrotchExt As Double, _
                                       ByVal FCrotchPt As modStructures.Point2d, _
                                       ByVal FGrain As Double, _
                                       ByVal FHem As Double, _
                                       ByRef Ss As modStructures.Point2d, _
                                       ByRef Inseam As modStructures.Point2d, _
                                       ByVal dKneeLine As Double)

        ' MidFlarePt keeps the hem height from before any turn, for the peg-top hem arcs at the
        ' end.
        MidFlarePt.X = Ss.X
        MidFlarePt.Y = Ss.Y

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2
                    ' Each seam switches layer and colour first, so the side-front and front
                    ' pieces stay on separate layers.
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 1 'Flared
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    ' The flared and peg-top inseam curves start at (FCrotchExt, FCrotchPt.Y)
                    ' instead of at FCrotchPt.
                    dpP0.X = FCrotchExt
                    dpP0.Y = FCrotchPt.Y
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 3 ' Peg Top
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(Ss, dpP0, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(Ss, dpP0)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP0.X = FCrotchExt
                    dpP0.Y = FCrotchPt.Y
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(Inseam, _
                                                       dpP1, _
                                                       (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Inseam, dpP1)
                    Call modCalculations.LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(Inseam, dpP1)
                Case 4 ' Balloon
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP0.X = FCrotchExt
                    dpP0.Y = FCrotchPt.Y
                    dpP1.X = FCrotchExt - 0.5
                    dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
                    dpP2.X = FCrotchExt - 0.75
                    dpP2.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, dpP2)
                    dpP0.X = FCrotchExt - 0.75
                    dpP0.Y = FCrotchPt.Y - FCrotchExt
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 5 ' Straight
                    gActiveCAD.SetLayer(-1, 109)
                    gActiveCAD.SetColor(-1, colLSFront)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = modCalculations.INCHtoRAD(Ss, dpP0, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Ss, dpP0)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, -dAngle, Ss)
                    dpP0.X = FSideHip.X + FGrain - (FHem / 2) - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Ss)
                    End If

                    gActiveCAD.SetLayer(-1, 108)
                    gActiveCAD.SetColor(-1, colLFront)
                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP2.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(FCrotchPt, dpP1, dpP2)

                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(FCrotchPt, _
                                                      dpP1, _
                                                      dpP2, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(FCrotchPt)
                    End If

                    dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP1.Y = dKneeLine

                    dAngle = modCalculations.INCHtoRAD(Inseam, dpP1, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(Inseam, dpP1)
                    Call modCalculations.LinePt(dpP1, Inseam, LegLength, dAngle, Inseam)

                    dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            gActiveCAD.SetLayer(-1, 109)
            gActiveCAD.SetColor(-1, colLSFront)
            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call modFunctionCalls.AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' Short princess leg: a straight inseam from (FCrotchExt, FCrotchPt.Y) to the hem,
            ' with no curve.
            dpP0.X = FCrotchExt
            dpP0.Y = FCrotchPt.Y
            Call modFunctionCalls.AddLineBP(dpP0, Inseam)
        End If

        ' Hem: styles 1, 2 and 5 draw hemlines from Ss and from Inseam to DartPt1.X, each at its
        ' own height. Style 4 adds an allowance outline unless PantsHemline is 2, and style 3 uses
        ' arcs.
        Select Case udtStyle.PantLegStyle

            Case 1, 2, 5

                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                Call modMarkings.DrawHemline(Ss, dpP0)


                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                Call modMarkings.DrawHemline(Inseam, dpP0)
            Case 4
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                If udtStyle.PantsHemline = 2 Then
                    Call modFunctionCalls.AddLineBP(Ss, dpP0)
                Else
                    Call modMarkings.DrawHemline(Ss, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        ' Side-front allowance: verticals at DartPt1.X + SeamAll and Ss.X -
                        ' SeamAll, HemWidth deep, joined at the bottom. HemWidth is used directly
                        ' here, not HemAllowance.
                        dpP0.X = DartPt1.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X + udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Ss.X - udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = DartPt1.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y - udtSetting.HemWidth
                        dpP1.X = Ss.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If

                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                If udtStyle.PantsHemline = 2 Then
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Else
                    Call modMarkings.DrawHemline(Inseam, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        ' The front piece's dart-side vertical is placed at Ss.Y, not at Inseam.Y.
                        dpP0.X = DartPt1.X - udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - udtSetting.HemWidth
                        dpP1.X = DartPt1.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
                ' gdFHemline is set only for style 4, and it spans the whole Ss–Inseam distance
                ' across both pieces.
                gdFHemline = modCalculations.LINELENGTH(Ss, Inseam)
            Case 3
                gActiveCAD.SetLayer(-1, 109)
                gActiveCAD.SetColor(-1, colLSFront)
                ' Peg top: each piece ends in an arc that meets DartPt1.X at the original hem
                ' height, passing through a point 1 to its own side of DartPt1.X.
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X - 1
                dpP1.Y = MidFlarePt.Y
                Call modFunctionCalls.AddArcBP(Ss, dpP1, dpP0)
                gActiveCAD.SetLayer(-1, 108)
                gActiveCAD.SetColor(-1, colLFront)
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X + 1
                dpP1.Y = MidFlarePt.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
        End Select
    End Sub

    ''' <summary>
    ''' Princess back leg, mirroring the front on layers 113 and 112.
    ''' </summary>
    Friend Sub DrawPrincessPantsBackSSInseam(ByVal DartPt1 As modStructures.Point2d, _
                                      ByVal BSideHip As modStructures.Point2d, _
                                      ByVal BSideWaist As modStructures.Point2d, _
                                      ByVal BCrotchExt As Double, _
                                      ByVal BCrotchPt As modStructures.Point2d, _
                                      ByVal BGrain As Double, _
                                      ByVal BHem As Double, _
                                      ByRef Ss As modStructures.Point2d, _
                                      ByRef Inseam As modStructures.Point2d, _
                                      ByVal dKneeLine As Double)

        MidFlarePt.X = Ss.X
        MidFlarePt.Y = Ss.Y

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Select Case udtStyle.PantLegStyle
                Case 2 ' Tapered
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    ' The tapered back inseam is one straight line from the hem to BCrotchPt.
                    Call modFunctionCalls.AddLineBP(Inseam, BCrotchPt)
                Case 1 'Flared
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, BCrotchPt)
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(Inseam, dpP1)
                Case 3
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(dpP0, Ss, udtSetting.PantFlare / 2)
                    LegLength = modCalculations.LINELENGTH(dpP0, Ss)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, dAngle, Ss)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, dpP2)
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dAngle = modCalculations.INCHtoRAD(dpP0, Inseam, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(dpP0, Inseam)
                    Call modCalculations.LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Case 4 ' Balloon
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    ' The balloon back inseam uses the fixed X -(gdBodyWidth + BCrotchExt - 1),
                    ' the same X as the other back balloon code.
                    dpP1.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    dpP2.X = -(gdBodyWidth + BCrotchExt - 1)
                    dpP2.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddArcBP(BCrotchPt, dpP1, dpP2)
                    Call modFunctionCalls.AddLineBP(Inseam, dpP2)
                Case 5
                    gActiveCAD.SetLayer(-1, 113)
                    gActiveCAD.SetColor(-1, colLSBack)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
                    dpP1.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = modCalculations.INCHtoRAD(dpP0, Ss, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(dpP0, Ss)
                    Call modCalculations.LinePt(dpP0, Ss, LegLength, dAngle, Ss)

                    dpP0.X = BSideHip.X - BGrain + (BHem / 2) + udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Ss)
                    End If

                    gActiveCAD.SetLayer(-1, 112)
                    gActiveCAD.SetColor(-1, colLBack)
                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir

                    dpP0.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                    dpP1.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP1.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop + 0.25
                    Call modFunctionCalls.AddArcBP(dpP0, dpP1, BCrotchPt)

                    ' In the princess legs, gusset marks are drawn only for the straight style.
                    If udtStyle.PantGusset = True Then
                        Call modFunctionCalls.LocatePtArc(BCrotchPt, _
                                                      dpP1, _
                                                      dpP0, _
                                                      gdGussetLength / 2, _
                                                      P0)
                        Call modMarkings.FilledCircleMarking(P0)
                        Call modMarkings.CircleMarking(BCrotchPt)
                    End If

                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dAngle = modCalculations.INCHtoRAD(dpP0, Inseam, (udtSetting.PantFlare / 2))
                    LegLength = modCalculations.LINELENGTH(dpP0, Inseam)
                    Call modCalculations.LinePt(dpP0, Inseam, LegLength, -dAngle, Inseam)

                    dpP0.X = BSideHip.X - BGrain - (BHem / 2) - udtSetting.KneeCir
                    dpP0.Y = dKneeLine
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(dpP0.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
                    End If
            End Select
        Else
            gActiveCAD.SetLayer(-1, 113)
            gActiveCAD.SetColor(-1, colLSBack)
            dpP0.X = BSideHip.X
            dpP0.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Call modFunctionCalls.AddLineBP(dpP0, Ss)
            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)
            Call modFunctionCalls.AddLineBP(Inseam, BCrotchPt)
        End If

        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5

                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                Call modMarkings.DrawHemline(Ss, dpP0)


                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                Call modMarkings.DrawHemline(Inseam, dpP0)
            Case 4
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Ss.Y
                If udtStyle.PantsHemline = 2 Then
                    Call modFunctionCalls.AddLineBP(Ss, dpP0)
                Else
                    ' The back style-4 allowance lines are drawn with DrawHemline, not
                    ' DrawHemlineSeam.
                    Call modMarkings.DrawHemline(Ss, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = DartPt1.X - udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X - udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemline(dpP0, dpP1)
                        dpP0.X = Ss.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = Ss.X + udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemline(dpP0, dpP1)
                        dpP0.X = DartPt1.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - udtSetting.HemWidth
                        dpP1.X = Ss.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemline(dpP0, dpP1)
                    End If
                End If

                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                dpP0.X = DartPt1.X
                dpP0.Y = Inseam.Y
                If udtStyle.PantsHemline = 2 Then
                    Call modFunctionCalls.AddLineBP(dpP0, Inseam)
                Else
                    Call modMarkings.DrawHemline(Inseam, dpP0)
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        dpP1.X = Inseam.X - udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemline(dpP0, dpP1)
                        dpP0.X = DartPt1.X + udtSetting.SeamAll
                        dpP0.Y = Ss.Y
                        dpP1.X = DartPt1.X + udtSetting.SeamAll
                        dpP1.Y = Ss.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemline(dpP0, dpP1)
                        dpP0.X = Inseam.X - udtSetting.SeamAll
                        dpP0.Y = Inseam.Y - udtSetting.HemWidth
                        dpP1.X = DartPt1.X + udtSetting.SeamAll
                        dpP1.Y = Inseam.Y - udtSetting.HemWidth
                        Call modMarkings.DrawHemline(dpP0, dpP1)
                    End If

                End If
                ' Only style 4 stores gdBHemline here.
                gdBHemline = modCalculations.LINELENGTH(Ss, Inseam)
            Case 3
                gActiveCAD.SetLayer(-1, 113)
                gActiveCAD.SetColor(-1, colLSBack)
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X + 1
                dpP1.Y = MidFlarePt.Y
                Call modFunctionCalls.AddArcBP(Ss, dpP1, dpP0)
                gActiveCAD.SetLayer(-1, 112)
                gActiveCAD.SetColor(-1, colLBack)
                dpP0.X = DartPt1.X
                dpP0.Y = MidFlarePt.Y
                dpP1.X = DartPt1.X - 1
                dpP1.Y = MidFlarePt.Y
                Call modFunctionCalls.AddArcBP(dpP0, dpP1, Inseam)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the side end of the hem turn-up and the turn-up line to X 0. FSideHip is ByRef, so
    ''' with HemlineSweep 3 the caller's FSideHip.X grows by 1.
    ''' </summary>
    Friend Sub DrawStraightFrontHemline(ByRef FSideHip As modStructures.Point2d, _
                                        ByRef FinLength As Double)
        Dim FHemX As Double
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        ' Sweep 3 example: FSideHip.X 10 gives FHemX 10.85 and FSideHip.X 11. With SeamAll 0.5 the
        ' side end runs from (10.5, FinLength) to (10.35, FinLength - HemWidth), leaning 0.15
        ' toward X 0. With any other sweep the side end is vertical.
        If udtStyle.HemlineSweep = 3 Then
            FHemX = FSideHip.X + 0.85
            FSideHip.X += 1 'Move left leg over
        Else
            FHemX = FSideHip.X
        End If
        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = FHemX - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = FHemX - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back version: sweep 3 shifts the other way (BHemX = X - 0.85 and BSideHip.X - 1), and the
    ''' turn-up runs to -gdBodyWidth. No layer is set, so it draws on the current layer.
    ''' </summary>
    Friend Sub DrawStraightBackHemline(ByRef BSideHip As modStructures.Point2d, _
                                        ByRef FinLength As Double)
        Dim BHemX As Double
        If udtStyle.HemlineSweep = 3 Then
            BHemX = BSideHip.X - 0.85
            BSideHip.X -= 1
        Else
            BHemX = BSideHip.X
        End If
        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = BHemX + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = BHemX + udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' For a front split at SidePt: the front piece on layer 108 gets a vertical at SidePt -
    ''' SeamAll and a turn-up to X 0. The side-front piece on layer 109 gets a vertical at SidePt +
    ''' SeamAll, a turn-up to FHemX and the slanted side end. SidePt is ByRef but is not changed.
    ''' </summary>
    Friend Sub DrawStraightSideFrontHemline(ByRef SidePt As Double, _
                                            ByRef FSideHip As modStructures.Point2d, _
                                        ByRef FinLength As Double)
        Dim FHemX As Double
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = 0
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        If udtStyle.HemlineSweep = 3 Then
            FHemX = FSideHip.X + 0.85
            FSideHip.X += 1 'Move left leg over
        Else
            FHemX = FSideHip.X
        End If
        dpP0.X = SidePt + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = FHemX
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = FSideHip.X - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = FHemX - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = FHemX - udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = FHemX
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
    End Sub

    ''' <summary>
    ''' Back split version; No Sideseam skips the centre-back piece's lines on layer 112.
    ''' </summary>
    Friend Sub DrawStraightSideBackHemline(ByRef SidePt As Double, _
                                            ByRef BSideHip As modStructures.Point2d, _
                                        ByRef FinLength As Double)
        Dim BHemX As Double
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        If udtStyleText.LStyle <> "No Sideseam" Then
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = SidePt + udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            Call modMarkings.DrawHemline(dpP0, dpP1)
            dpP0.X = SidePt + udtSetting.SeamAll
            dpP0.Y = FinLength - udtSetting.HemWidth
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - udtSetting.HemWidth
            Call modMarkings.DrawHemline(dpP0, dpP1)
        End If

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        If udtStyle.HemlineSweep = 3 Then
            BHemX = BSideHip.X - 0.85
            BSideHip.X -= 1
        Else
            BHemX = BSideHip.X
        End If
        dpP0.X = SidePt - udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = BHemX + udtSetting.SeamAll
        dpP0.Y = FinLength - udtSetting.HemWidth
        dpP1.X = SidePt - udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
        dpP0.X = BSideHip.X + udtSetting.SeamAll
        dpP0.Y = FinLength
        dpP1.X = BHemX + udtSetting.SeamAll
        dpP1.Y = FinLength - udtSetting.HemWidth
        Call modMarkings.DrawHemline(dpP0, dpP1)
    End Sub
    ''' <summary>
    ''' On layer 108 the front piece gets a dart-side vertical and a turn-up line that meets the
    ''' inseam allowance folded along the inseam. On layer 109 the side-front piece gets the same
    ''' construction at its side seam.
    ''' </summary>
    Friend Sub DrawPrincessPantsFrontHemline(ByVal DartPt1 As modStructures.Point2d, _
                                    ByVal Ss As modStructures.Point2d, _
                                         ByVal FSideHip As modStructures.Point2d, _
                                         ByVal Inseam As modStructures.Point2d, _
                                         ByVal FCrotchExt As Double, _
                                         ByVal FCrotchPt As modStructures.Point2d)

        If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        If udtSetting.SeamAll > 0 Then
            'Calc seam / hemline
            P1.X = DartPt1.X - udtSetting.SeamAll
            P1.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, P1)
            ' The inseam's seam-allowance line runs from (Inseam.X + SeamAll, Ss.Y) to the
            ' crotch-curve end shifted by SeamAll, and P0 is HemAllowance along it.
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
            dpP1.Y = FCrotchPt.Y - FCrotchExt
            Call modCalculations.Locate(dpP0, dpP1, HemAllowance, P0)
            dpP1.X = dpP0.X - HemAllowance
            dpP1.Y = Ss.Y
            ' dAngle is the angle at dpP0 between that seam line and the horizontal. Turning by 2
            ' × dAngle gives P2, the seam direction mirrored across the hem line, where the
            ' turn-up line meets the seam.
            dAngle = modCalculations.CalcAngle(dpP0, P0, dpP1)
            Call modCalculations.LinePt(dpP0, P0, HemAllowance, dAngle * 2, P2)
            Call modMarkings.DrawHemlineSeam(P1, P2)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, P2)
        End If
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            ' The same fold construction is applied on the side seam, aimed at the hip point 1 +
            ' HipShape below FSideHip and shifted SeamAll.
            Call modCalculations.Locate(dpP0, dpP1, HemAllowance, P0)
            dpP1.X = dpP0.X - HemAllowance
            dpP1.Y = Ss.Y
            dAngle = modCalculations.CalcAngle(dpP0, P0, dpP1)
            Call modCalculations.LinePt(dpP0, P0, HemAllowance, dAngle * 2, P1)
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, P1)
            P2.X = DartPt1.X + udtSetting.SeamAll
            P2.Y = Ss.Y - HemAllowance
            Call modMarkings.DrawHemlineSeam(P1, P2)
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, P2)
        End If
    End Sub
    ''' <summary>
    ''' On the back, the inseam end of the turn-up is simply 1 left of Inseam at the turn-up height;
    ''' only the side seam uses the fold construction.
    ''' </summary>
    Friend Sub DrawPrincessPantsBackHemline(ByVal DartPt1 As modStructures.Point2d, _
                                     ByVal Ss As modStructures.Point2d, _
                                     ByVal Inseam As modStructures.Point2d, _
                                     ByVal BSideHip As modStructures.Point2d)


        If udtStyle.PantsHemline > 0 Then HemAllowance = udtSetting.SeamAll Else HemAllowance = udtSetting.HemWidth
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        Dim tP1, tP3 As modStructures.Point2d

        If udtSetting.SeamAll > 0 Then
            tP1.X = DartPt1.X + udtSetting.SeamAll
            tP1.Y = Ss.Y - HemAllowance
            dpP0.X = DartPt1.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, tP1)
            tP3.X = Inseam.X - 1
            tP3.Y = tP1.Y
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            Call modMarkings.DrawHemlineSeam(dpP0, tP3)
            Call modMarkings.DrawHemlineSeam(tP1, tP3)
        End If
        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)
        If udtSetting.SeamAll > 0 Then
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Call modCalculations.Locate(dpP0, dpP1, HemAllowance, P0)
            dpP1.X = dpP0.X - HemAllowance
            dpP1.Y = Ss.Y
            dAngle = modCalculations.CalcAngle(dpP0, P0, dpP1)
            Call modCalculations.LinePt(dpP0, P0, HemAllowance, dAngle * 2, tP1)
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, tP1)
            tP3.X = DartPt1.X - udtSetting.SeamAll
            tP3.Y = tP1.Y
            dpP0.X = DartPt1.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            Call modMarkings.DrawHemlineSeam(dpP0, tP3)
            Call modMarkings.DrawHemlineSeam(tP1, tP3)
        End If
    End Sub
    ''' <summary>
    ''' Dimensions come from HipCir and PantHemCir scaled by StretchReduction, and they overwrite
    ''' the module fields FHip, FCrotchExt, FGrain, Crotch and FHem that later methods read.
    ''' </summary>
    Friend Sub BodysuitFrontPantLength(ByRef Ss As modStructures.Point2d, _
                                 ByRef Inseam As modStructures.Point2d)
        Dim MidKneePt As modStructures.Point2d
        ' The scaling compounds. HipCir 40 and 0.9 give FHip 9, FCrotchExt 9/3 × 0.9 = 2.7 and
        ' FGrain (9 + 2.7)/2 × 0.9 = 5.265; PantHemCir 16 gives FHem (8 - 0.25) × 0.9 = 6.975.
        FHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
        FCrotchExt = (FHip / 3) * udtSetting.StretchReduction
        FGrain = ((FHip + FCrotchExt) / 2) * udtSetting.StretchReduction
        Crotch = gdCrotchDepth * udtSetting.StretchReduction
        FHem = ((udtSetting.PantHemCir / 2) - 0.25) * udtSetting.StretchReduction

        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            ' The two knee points lie at ±(FHem/2 + KneeCir) around X = -(FHip - FGrain), so
            ' MidKneePt.X is exactly -(FHip - FGrain); for example, -(9 - 5.265) = -3.735.
            dpP0.X = -(FHip - FGrain + (FHem / 2) + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(FHip - FGrain - (FHem / 2) - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            Call modCalculations.LocateMid(dpP0, dpP1, MidKneePt)
            dpP0.X = MidKneePt.X
            ' dpP0 is straight below the knee midpoint at Y -45, giving Locate a vertical
            ' direction.
            dpP0.Y = -45
            ' Example: PantsFinLength 30, KneeDepth 23 and Crotch 9 give 30 - (23 - 9) = 16 below
            ' the knee.
            LegLength = (udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch))   'Lower portion of stretch leg
            Call modCalculations.Locate(MidKneePt, dpP0, LegLength, P0)
            ' The hem ends are FHem/2 either side of P0, with Inseam to the right and Ss to the
            ' left. gdPantSsLength then runs from the side knee point to Ss.
            Inseam.X = P0.X + (FHem / 2)
            Inseam.Y = P0.Y
            Ss.X = Inseam.X - FHem
            Ss.Y = Inseam.Y
            dpP0.X = -(FHip - FGrain + (FHem / 2) + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            gdPantSsLength = modCalculations.LINELENGTH(dpP0, Ss)
        Else
            ' Short leg: Inseam is PantsFinLength along the arc from the crotch point (FCrotchExt,
            ' -Crotch), through a point 0.25 above the knee, to the knee inseam point. Ss is level
            ' with it at the knee side X. gdPantSsLength is not set on this path.
            dpP0.X = FCrotchExt
            dpP0.Y = -Crotch
            dpP1.X = -(FHip - FGrain - (FHem / 2) - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth + 0.25
            dpP2.X = -(FHip - FGrain - (FHem / 2) - udtSetting.KneeCir)
            dpP2.Y = -udtSetting.KneeDepth
            Call modFunctionCalls.LocatePtArc(dpP0, dpP1, dpP2, _
                                              udtSetting.PantsFinLength, _
                                              Inseam)
            Ss.X = -(FHip - FGrain + (FHem / 2) + udtSetting.KneeCir)
            Ss.Y = Inseam.Y
        End If
    End Sub

    ''' <summary>
    ''' Bodysuit back counterpart; it does not set gdPantSsLength.
    ''' </summary>
    Friend Sub BodysuitBackPantLength(ByRef Ss As modStructures.Point2d, _
                                        ByRef Inseam As modStructures.Point2d)
        Dim MidKneePt As modStructures.Point2d
        BHip = (udtMeas.HipCir / 4) * udtSetting.StretchReduction
        ' BCrotchExt = (BHip/3 + 0.75) × StretchReduction. BGrain reduces to (BHip/3 + BHip)/2 ×
        ' StretchReduction because gdBodyWidth cancels; BHip 9 and 0.9 give 6 × 0.9 = 5.4.
        BCrotchExt = ((BHip / 3) + 0.75) * udtSetting.StretchReduction
        BGrain = (((gdBodyWidth + (BHip / 3)) - (gdBodyWidth - BHip)) / 2) * udtSetting.StretchReduction
        Crotch = gdCrotchDepth * udtSetting.StretchReduction
        ' Before scaling, the back hem is 0.5 wider than the front: +0.25 here against -0.25 on
        ' the front.
        BHem = ((udtSetting.PantHemCir / 2) + 0.25) * udtSetting.StretchReduction
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = -(gdBodyWidth - BHip + BGrain + (BHem / 2) + udtSetting.KneeCir)
            dpP0.Y = -udtSetting.KneeDepth
            dpP1.X = -(gdBodyWidth - BHip + BGrain - (BHem / 2) - udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth
            Call modCalculations.LocateMid(dpP0, dpP1, MidKneePt)
            dpP0.X = MidKneePt.X
            dpP0.Y = -45
            Call modCalculations.Locate(MidKneePt, dpP0, _
            udtSetting.PantsFinLength - (udtSetting.KneeDepth - Crotch), P0)
            ' Inseam is BHem/2 left of P0 and Ss is BHem to its right, mirroring the front.
            Inseam.X = P0.X - (BHem / 2)
            Inseam.Y = P0.Y
            Ss.X = Inseam.X + BHem
            Ss.Y = Inseam.Y
        Else
            ' Short leg: an arc from the back crotch point -(gdBodyWidth + BCrotchExt) at -Crotch,
            ' through a point 0.25 above the knee, to knee height. Ss is level with Inseam at the
            ' other knee X.
            dpP0.X = -(gdBodyWidth + BCrotchExt)
            dpP0.Y = -Crotch
            dpP1.X = -(gdBodyWidth - BHip + BGrain + (BHem) / 2 + udtSetting.KneeCir)
            dpP1.Y = -udtSetting.KneeDepth + 0.25
            dpP2.X = -(gdBodyWidth - BHip + BGrain + (BHem) / 2 + udtSetting.KneeCir)
            dpP2.Y = -udtSetting.KneeDepth
            Call modFunctionCalls.LocatePtArc(dpP0, dpP1, dpP2, _
                                              udtSetting.PantsFinLength, _
                                              Inseam)
            Ss.X = -(gdBodyWidth - BHip + BGrain - (BHem / 2) - udtSetting.KneeCir)
            Ss.Y = Inseam.Y
        End If
    End Sub

    ''' <summary>
    ''' Continues the leg from the shorts hem points (ShortsSS, ShortsInseam) down to the pants hem,
    ''' using knee points from GetFrontKneeLine. Ss and Inseam are ByRef and change for styles 3, 4
    ''' and 5.
    ''' </summary>
    Friend Sub DrawPantsSplitFrontSSInseam(ByVal FSideHip As modStructures.Point2d, _
                                    ByVal FSideWaist As modStructures.Point2d, _
                                    ByVal FCrotchPt As modStructures.Point2d, _
                                    ByVal FGrain As Double, _
                                    ByVal FHem As Double, _
                                    ByRef Ss As modStructures.Point2d, _
                                    ByRef Inseam As modStructures.Point2d, _
                                    ByVal ShortsSS As modStructures.Point2d, _
                                    ByVal ShortsInseam As modStructures.Point2d)
        Dim Knee1, Knee2 As modStructures.Point2d
        Dim PlacketWidth As Double
        Call modSlackStyles.GetFrontKneeLine(FSideWaist, _
                                FSideHip, _
                                FCrotchPt, _
                                FGrain, _
                                FHem, _
                                Ss, _
                                Inseam, _
                                Knee1, _
                                Knee2)
        ' Same width as the front side-placket hem offset; for example, ButtonWidth 0.5 and
        ' SeamAll 0.625 give 2.0.
        PlacketWidth = ((udtSetting.ButtonWidth * 2) + 0.375) + udtSetting.SeamAll
        Select Case udtStyle.PantLegStyle
            Case 2 ' Tapered
                Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
            Case 1 ' Flared
                ' When Knee2.Y is greater than ShortsInseam.Y, the knee line is nearer Y 0 than
                ' the shorts hem, so the lower leg is drawn straight from the shorts hem.
                ' Otherwise it goes through the knee points.
                If Knee2.Y > ShortsInseam.Y Then
                    Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                    Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Knee1)
                    Call modFunctionCalls.AddLineBP(Knee1, Ss)
                    dpP1.X = Knee2.X
                    dpP1.Y = Knee2.Y + 0.25
                    Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Knee2)
                    Call modFunctionCalls.AddLineBP(Knee2, Inseam)
                End If
            Case 3 ' Peg Top
                ' Peg top turns both hem ends about the knee points before drawing, as in
                ' DrawPantsFrontSSInseam.
                dAngle = modCalculations.INCHtoRAD(Ss, Knee1, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Ss, Knee1)
                Call modCalculations.LinePt(Knee1, Ss, LegLength, -dAngle, Ss)
                dAngle = modCalculations.INCHtoRAD(Inseam, Knee2, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Inseam, Knee2)
                Call modCalculations.LinePt(Knee2, Inseam, LegLength, dAngle, Inseam)
                If Knee2.Y > ShortsInseam.Y Then
                    Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
                    Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Knee1)
                    Call modFunctionCalls.AddLineBP(Knee1, Ss)
                    dpP1.X = Knee2.X
                    dpP1.Y = Knee2.Y + 0.25
                    Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Knee2)
                    Call modFunctionCalls.AddLineBP(Inseam, Knee2)
                End If

            Case 4 ' Balloon
                ' Balloon: the hem ends take the shorts X values, so the lower leg hangs straight
                ' down.
                Ss.X = ShortsSS.X
                Inseam.X = ShortsInseam.X
                If udtStyleText.LStyle = "Side Placket" Then
                    Call modMarkings.DrawMarkings(ShortsSS, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                End If

                If udtStyleText.LStyle = "Side Placket" Then
                    ' Side Placket: a parallel edge PlacketWidth away in -X, a marking at half
                    ' that width and a top line across. The bottom line is drawn only for a seated
                    ' figure.
                    dpP0.X = ShortsSS.X - PlacketWidth
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = Ss.X - PlacketWidth
                    dpP1.Y = Ss.Y
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = ShortsSS.X - (PlacketWidth / 2)
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = Ss.Y
                    Call modMarkings.DrawMarkings(dpP0, dpP1)
                    dpP1.X = ShortsSS.X - PlacketWidth
                    dpP1.Y = ShortsSS.Y
                    Call modFunctionCalls.AddLineBP(ShortsSS, dpP1)
                    dpP1.X = Ss.X - PlacketWidth
                    dpP1.Y = Ss.Y
                    If udtMeas.SeatedFigure Then Call modFunctionCalls.AddLineBP(Ss, dpP1)
                End If
                Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
            Case 5 ' Straight
                dAngle = modCalculations.INCHtoRAD(Knee1, Ss, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Knee1, Ss)
                Call modCalculations.LinePt(Knee1, Ss, LegLength, -dAngle, Ss)
                dAngle = modCalculations.INCHtoRAD(Knee2, Inseam, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Knee2, Inseam)
                Call modCalculations.LinePt(Knee2, Inseam, LegLength, dAngle, Inseam)
                If Knee2.Y > ShortsInseam.Y Then
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    ' The ends are joined by a line when their X values match to one decimal, and
                    ' otherwise by an arc through a point 0.25 above the hem end.
                    If Math.Round(ShortsSS.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(ShortsSS, dpP1, Ss)
                    End If
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(ShortsInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Inseam)
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Knee1)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(Knee1.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(Knee1, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(Knee1, dpP1, Ss)
                    End If
                    dpP1.X = Knee2.X
                    dpP1.Y = Knee2.Y + 0.25
                    Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Knee2)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(Knee2.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(Knee2, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(Knee2, dpP1, Inseam)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Back mirror of the split-leg front. All side and crotch parameters are ByRef and are passed
    ''' to GetBackKneeLine.
    ''' </summary>
    Friend Sub DrawPantsSplitBackSSInseam(ByRef BSideHip As modStructures.Point2d, _
                                            ByRef BSideWaist As modStructures.Point2d, _
                                            ByRef BCrotchPt As modStructures.Point2d, _
                                            ByRef BGrain As Double, _
                                            ByRef BHem As Double, _
                                            ByRef Ss As modStructures.Point2d, _
                                            ByRef Inseam As modStructures.Point2d, _
                                            ByVal ShortsSS As modStructures.Point2d, _
                                            ByVal ShortsInseam As modStructures.Point2d)
        Dim Knee1, Knee2 As modStructures.Point2d
        Dim PlacketWidth As Double
        Call modSlackStyles.GetBackKneeLine(BSideWaist, _
                            BSideHip, _
                            BCrotchPt, _
                            BGrain, _
                            BHem, _
                            Ss, _
                            Inseam, _
                            Knee1, _
                            Knee2)
        ' The back placket width uses one ButtonWidth; for example, 0.5 + 0.375 + 0.625 = 1.5.
        PlacketWidth = (udtSetting.ButtonWidth + 0.375) + udtSetting.SeamAll
        Select Case udtStyle.PantLegStyle
            Case 2 ' Tapered
                Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                Call modFunctionCalls.AddLineBP(Inseam, ShortsInseam)
            Case 1 ' Flared
                If Knee2.Y > ShortsInseam.Y Then
                    Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                    Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Knee1)
                    Call modFunctionCalls.AddLineBP(Knee1, Ss)
                    dpP1.X = Knee2.X
                    dpP1.Y = Knee2.Y + 0.25
                    Call modFunctionCalls.AddArcBP(Knee2, dpP1, ShortsInseam)
                    Call modFunctionCalls.AddLineBP(Inseam, Knee2)
                End If
            Case 3 ' Peg Top
                dAngle = modCalculations.INCHtoRAD(Knee1, Ss, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Knee1, Ss)
                Call modCalculations.LinePt(Knee1, Ss, LegLength, dAngle, Ss)
                dAngle = modCalculations.INCHtoRAD(Knee2, Inseam, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Knee2, Inseam)
                Call modCalculations.LinePt(Knee2, Inseam, LegLength, -dAngle, Inseam)
                If Knee2.Y > ShortsInseam.Y Then
                    Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                    Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Knee1)
                    Call modFunctionCalls.AddLineBP(Knee1, Ss)
                    dpP1.X = Knee2.X
                    dpP1.Y = Knee2.Y + 0.25
                    Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Knee2)
                    Call modFunctionCalls.AddLineBP(Knee2, Inseam)
                End If
            Case 4 ' Balloon
                Ss.X = ShortsSS.X
                Inseam.X = ShortsInseam.X
                If udtStyleText.LStyle = "Side Placket" Then
                    Call modMarkings.DrawMarkings(ShortsSS, Ss)
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                End If

                If udtStyleText.LStyle = "Side Placket" Then
                    dpP0.X = ShortsSS.X + PlacketWidth
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = Ss.X + PlacketWidth
                    dpP1.Y = Ss.Y
                    Call modFunctionCalls.AddLineBP(dpP0, dpP1)
                    dpP0.X = ShortsSS.X + (PlacketWidth / 2)
                    dpP0.Y = ShortsSS.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = Ss.Y
                    Call modMarkings.DrawMarkings(dpP0, dpP1)
                    dpP1.X = ShortsSS.X + PlacketWidth
                    dpP1.Y = ShortsSS.Y
                    Call modFunctionCalls.AddLineBP(ShortsSS, dpP1)
                    dpP1.X = Ss.X + PlacketWidth
                    dpP1.Y = Ss.Y
                    If udtMeas.SeatedFigure Then Call modFunctionCalls.AddLineBP(Ss, dpP1)
                End If
                ' Balloon back adds an arc from ShortsInseam down to Knee2's height at the same X,
                ' then the straight inseam to the hem.
                dpP1.X = ShortsInseam.X
                dpP1.Y = Knee2.Y + 0.25
                dpP2.X = ShortsInseam.X
                dpP2.Y = Knee2.Y
                Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, dpP2)
                Call modFunctionCalls.AddLineBP(Inseam, ShortsInseam)
            Case 5 ' Straight
                dAngle = modCalculations.INCHtoRAD(Knee1, Ss, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Knee1, Ss)
                Call modCalculations.LinePt(Knee1, Ss, LegLength, dAngle, Ss)
                dAngle = modCalculations.INCHtoRAD(Knee2, Inseam, (udtSetting.PantFlare / 2))
                LegLength = modCalculations.LINELENGTH(Knee2, Inseam)
                Call modCalculations.LinePt(Knee2, Inseam, LegLength, -dAngle, Inseam)
                If Knee2.Y > ShortsInseam.Y Then
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(ShortsSS.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(ShortsSS, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(ShortsSS, dpP1, Ss)
                    End If
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(ShortsInseam.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(ShortsInseam, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Inseam)
                    End If
                Else
                    Call modFunctionCalls.AddLineBP(ShortsSS, Knee1)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y + 0.25
                    If Math.Round(Knee1.X, 1) = Math.Round(Ss.X, 1) Then
                        Call modFunctionCalls.AddLineBP(Knee1, Ss)
                    Else
                        Call modFunctionCalls.AddArcBP(Knee1, dpP1, Ss)
                    End If
                    dpP1.X = Knee2.X
                    dpP1.Y = Knee2.Y + 0.25
                    Call modFunctionCalls.AddArcBP(ShortsInseam, dpP1, Knee2)
                    dpP1.X = Inseam.X
                    dpP1.Y = Inseam.Y + 0.25
                    If Math.Round(Knee2.X, 1) = Math.Round(Inseam.X, 1) Then
                        Call modFunctionCalls.AddLineBP(Knee2, Inseam)
                    Else
                        Call modFunctionCalls.AddArcBP(Knee2, dpP1, Inseam)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Front hem turn-up called from DrawPantsFrontHemline for leg styles 1, 2 and 5. It reads the
    ''' module fields FCrotchExt and FCrotchPt for the inseam direction.
    ''' </summary>
    Friend Sub DrawPantFrontHemAllowance(ByVal Ss As modStructures.Point2d, _
                                    ByVal Inseam As modStructures.Point2d, _
                                    ByVal FSideHip As modStructures.Point2d)
        Dim HemlineSs, HemlineIns As modStructures.Point2d
        Dim HemlineSeam As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                ' Side Placket example: ButtonWidth 0.5 and SeamAll 0.625 give 2.0.
                HemlineSeam = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll
            Case Else
                HemlineSeam = udtSetting.SeamAll
        End Select
        ' Seated Side Placket: a rectangular turn-up HemWidth deep from Ss.X - (HemlineSeam +
        ' SeamAll) to Inseam.X + SeamAll, with a hemline across the placket at the hem.
        If udtMeas.SeatedFigure And udtStyleText.LStyle = "Side Placket" Then
            HemlineSs.Y = Ss.Y - udtSetting.HemWidth
            HemlineIns.Y = HemlineSs.Y
            HemlineSs.X = Ss.X - (HemlineSeam + udtSetting.SeamAll)
            HemlineIns.X = Inseam.X + udtSetting.SeamAll
            dpP0.X = HemlineSs.X
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, HemlineSs)
            dpP0.X = Ss.X - HemlineSeam
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemline(dpP0, Ss)
            Call modMarkings.DrawHemlineSeam(HemlineSs, HemlineIns)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            Call modMarkings.DrawHemlineSeam(dpP0, HemlineIns)
        Else
            ' Otherwise the side seam's allowance line, SeamAll out from Ss up to the hip point,
            ' is folded about the hem. P0 is HemWidth up that line, and for a sloped seam
            ' HemlineSs is found by turning through twice DartAngle.
            dpP0.X = Ss.X - udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            Call modCalculations.Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            ' For a vertical seam, where P0.X equals dpP0.X, HemlineSs is placed directly HemWidth
            ' lower in Y than the seam end.
            If P0.X - dpP0.X <> 0 Then
                DartAngle = modCalculations.CalcAngle(dpP0, P0, dpP1)
                Call modCalculations.LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, HemlineSs)
            Else
                HemlineSs.X = dpP0.X
                HemlineSs.Y = dpP0.Y - udtSetting.HemWidth
            End If
            ' No Sideseam draws no side end for the turn-up.
            If udtStyleText.LStyle <> "No Sideseam" Then
                dpP0.X = Ss.X - udtSetting.SeamAll
                dpP0.Y = Ss.Y
                Call modMarkings.DrawHemlineSeam(dpP0, HemlineSs)
            End If
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            dpP1.X = FCrotchExt - 0.75 + udtSetting.SeamAll
            dpP1.Y = FCrotchPt.Y - FCrotchExt
            Call modCalculations.Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            If P0.X - dpP0.X <> 0 Then
                DartAngle = modCalculations.CalcAngle(dpP0, P0, dpP1)
                Call modCalculations.LinePt(dpP0, P0, udtSetting.HemWidth, DartAngle * 2, HemlineIns)
            Else
                HemlineIns.X = dpP0.X
                HemlineIns.Y = dpP0.Y - udtSetting.HemWidth
            End If

            ' The inseam end of the turn-up is placed 1 right of Inseam and level with HemlineSs,
            ' so the turn-up line is horizontal.
            HemlineIns.X = Inseam.X + 1
            HemlineIns.Y = HemlineSs.Y
            Call modMarkings.DrawHemlineSeam(HemlineSs, HemlineIns)
            dpP0.X = Inseam.X + udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            Call modMarkings.DrawHemlineSeam(dpP0, HemlineIns)
        End If
    End Sub

    ''' <summary>
    ''' Back turn-up, mirroring DrawPantFrontHemAllowance; it is called from DrawPantsBackHemline.
    ''' </summary>
    Friend Sub DrawPantBackHemAllowance(ByVal Ss As modStructures.Point2d, _
                                        ByVal Inseam As modStructures.Point2d, _
                                        ByVal BSideHip As modStructures.Point2d)
        Dim HemlineSs, HemlineIns As modStructures.Point2d
        Dim HemlineSeam As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                HemlineSeam = udtSetting.ButtonWidth + 0.375 + (udtSetting.SeamAll * 2)
            Case Else
                HemlineSeam = udtSetting.SeamAll
        End Select
        If udtMeas.SeatedFigure And udtStyleText.LStyle = "Side Placket" Then
            HemlineSs.Y = Ss.Y - udtSetting.HemWidth
            HemlineIns.Y = HemlineSs.Y
            ' Seated back Side Placket: the turn-up starts HemlineSeam right of Ss, and the hem
            ' marking spans HemlineSeam - SeamAll.
            HemlineSs.X = Ss.X + HemlineSeam
            HemlineIns.X = Inseam.X - udtSetting.SeamAll
            dpP0.X = HemlineSs.X
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemlineSeam(dpP0, HemlineSs)
            dpP0.X = Ss.X + (HemlineSeam - udtSetting.SeamAll)
            dpP0.Y = Ss.Y
            Call modMarkings.DrawHemline(dpP0, Ss)
            Call modMarkings.DrawHemlineSeam(HemlineSs, HemlineIns)
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            Call modMarkings.DrawHemlineSeam(dpP0, HemlineIns)
        Else
            ' The side fold is built as on the front with the offset in +X, and the inseam end
            ' sits 1 left of Inseam, level with HemlineSs.
            dpP0.X = Ss.X + udtSetting.SeamAll
            dpP0.Y = Ss.Y
            dpP1.X = BSideHip.X + udtSetting.SeamAll
            dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
            Call modCalculations.Locate(dpP0, dpP1, udtSetting.HemWidth, P0)
            dpP1.X = dpP0.X - udtSetting.HemWidth
            dpP1.Y = Ss.Y
            If P0.X - dpP0.X <> 0 Then
                dAngle = modCalculations.CalcAngle(dpP0, P0, dpP1)
                Call modCalculations.LinePt(dpP0, P0, udtSetting.HemWidth, _
                                            dAngle * 2, HemlineSs)
            Else
                HemlineSs.X = dpP0.X
                HemlineSs.Y = dpP0.Y - udtSetting.HemWidth
            End If

            If udtStyleText.LStyle <> "No Sideseam" Then
                dpP0.X = Ss.X + udtSetting.SeamAll
                dpP0.Y = Ss.Y
                Call modMarkings.DrawHemlineSeam(dpP0, HemlineSs)
            End If

            HemlineIns.X = Inseam.X - 1
            HemlineIns.Y = HemlineSs.Y
            dpP0.X = Inseam.X - udtSetting.SeamAll
            dpP0.Y = Inseam.Y
            Call modMarkings.DrawHemlineSeam(dpP0, HemlineIns)
            Call modMarkings.DrawHemlineSeam(HemlineSs, HemlineIns)
        End If
    End Sub

    ''' <summary>
    ''' Triangular side gusset: the apex is at the origin and two sides of length HipDepth run
    ''' toward (±3, HipDepth), joined by a base. The piece is then labelled, given seams if SeamAll
    ''' &gt; 0, and moved aside.
    ''' </summary>
    Friend Sub DrawSideGusset()
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        Dim GussetWidth As Double = 6

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(GussetWidth / 2)
        dpP1.Y = udtSetting.HipDepth
        dpP2.X = GussetWidth / 2
        dpP2.Y = udtSetting.HipDepth
        ' Locate with the endpoint as its own output rescales each side to length HipDepth. For
        ' example, with HipDepth 8 the point (-3, 8) lies √73 ≈ 8.54 from the origin and is pulled
        ' in to 8.
        Call modCalculations.Locate(dpP0, dpP1, udtSetting.HipDepth, dpP1)
        Call modCalculations.Locate(dpP0, dpP2, udtSetting.HipDepth, dpP2)
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Call modFunctionCalls.AddLineBP(dpP0, dpP2)
        Call modFunctionCalls.AddLineBP(dpP1, dpP2)

        dpP0.X = -0.5
        dpP0.Y = dpP1.Y - 1
        gsPieceName = "Side Gusset"
        Call modText.DrawText(dpP0, 143)
        If udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(143, colStraps, True)
        ' WaistFit 3 places the piece at (10, gdSideseam - 5); other fits place it 20 right of the
        ' module field CfWaistPt.
        Select Case udtStyle.WaistFit
            Case 3
                dpP0.X = 10
                dpP0.Y = gdSideseam - 5
            Case Else
                dpP0.X = CfWaistPt.X + 20
                dpP0.Y = 0
        End Select
        Call modMarkings.SeparatePieces(143, dpP0)
    End Sub

    ''' <summary>
    ''' Lens-shaped gusset: two arcs from the origin to (0, GussetCir) through points ±Radius/2 at
    ''' mid height. For example, CrotchLength 28 gives GussetCir 7, Radius 3.5 and arc middles at
    ''' (±1.75, 3.5).
    ''' </summary>
    Friend Sub PantGusset()
        Dim GussetCir As Double = udtMeas.CrotchLength / 4
        Dim Radius As Double = GussetCir / 2
        Dim P1 As modStructures.Point2d
        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = GussetCir
        dpP2.X = -(Radius / 2)
        dpP2.Y = Radius
        P1.X = Radius / 2
        P1.Y = Radius
        Call modFunctionCalls.AddArcBP(dpP0, dpP2, dpP1)
        Call modFunctionCalls.AddArcBP(dpP0, P1, dpP1)
        ' gActiveCAD.Last fills glEHandle0 after the second arc; SetDoNotCopyXData is applied to
        ' that handle only when Last returns True.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then Call modConvertXData.SetDoNotCopyXData(glEHandle0)
        ' gdGussetLength is the arc length of one side. The leg seam methods place their gusset
        ' marks at half of it, so this has to run before them for the marks to match.
        gdGussetLength = modCalculations.LENGTHOFARC(dpP0, dpP2, dpP1)

        Call modMarkings.CircleMarking(dpP2)
        Call modMarkings.CircleMarking(P1)
        Call modMarkings.FilledCircleMarking(dpP0)
        Call modMarkings.FilledCircleMarking(dpP1)
        If udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(114, colLSSBack, True)
        dpP0.X = -0.5
        dpP0.Y = 2
        gsPieceName = "Gusset"
        Call modText.DrawText(dpP0, 114)
        dpP0.X = 5
        dpP0.Y = 10
        Call modMarkings.SeparatePieces(114, dpP0)
    End Sub

    ''' <summary>
    ''' Six-sided gusset: verticals of PanelSize 5 at X 0 and X 10, each top joined to the peak (5,
    ''' 7.5) and each bottom to the point (5, -2.5). The ends of both verticals get filled circles.
    ''' </summary>
    Friend Sub CrotchGusset()
        Dim PanelSize As Double = 5
        Dim GussetWidth As Double = 10

        gActiveCAD.SetLayer(-1, 200)
        gActiveCAD.SetColor(-1, colBlock1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = PanelSize
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Call modMarkings.FilledCircleMarking(dpP0)
        Call modMarkings.FilledCircleMarking(dpP1)

        dpP0.X = GussetWidth / 2
        dpP0.Y = PanelSize + (PanelSize / 2)
        dpP1.X = 0
        dpP1.Y = PanelSize
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)


        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = GussetWidth / 2
        dpP1.Y = -(PanelSize / 2)
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        dpP0.X = GussetWidth
        dpP0.Y = 0
        dpP1.X = GussetWidth
        dpP1.Y = PanelSize
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Call modMarkings.FilledCircleMarking(dpP0)
        Call modMarkings.FilledCircleMarking(dpP1)

        dpP0.X = GussetWidth / 2
        dpP0.Y = PanelSize + (PanelSize / 2)
        dpP1.X = GussetWidth
        dpP1.Y = PanelSize
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)


        dpP0.X = GussetWidth
        dpP0.Y = 0
        dpP1.X = GussetWidth / 2
        dpP1.Y = -(PanelSize / 2)
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(200, colBlock1, True)

        dpP0.X = 2
        dpP0.Y = 2
        gsPieceName = "Crotch Gusset"
        Call modText.DrawText(dpP0, 200)
        dpP0.X = 10
        dpP0.Y = 18
        Call modMarkings.SeparatePieces(200, dpP0)
    End Sub

    ''' <summary>
    ''' Triangular leg gusset: a base of 5 along Y 0 from X 0 to 5, with the apex at (2.5,
    ''' KneeDepth/2); for example, KneeDepth 23 puts the apex at 11.5.
    ''' </summary>
    Friend Sub PantLegGusset()
        Dim PanelSize As Double = (udtSetting.KneeDepth / 2)
        Dim GussetWidth As Double = 5
        ' This gusset was used for Carpenter Pants.  Modifications would be necessary for other applications.

        gActiveCAD.SetLayer(-1, 201)
        gActiveCAD.SetColor(-1, colBlock2)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = GussetWidth
        dpP1.Y = 0
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        Call modMarkings.FilledCircleMarking(dpP0)
        Call modMarkings.FilledCircleMarking(dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = GussetWidth / 2
        dpP1.Y = PanelSize
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        dpP0.X = GussetWidth
        dpP0.Y = 0
        dpP1.X = GussetWidth / 2
        dpP1.Y = PanelSize
        Call modFunctionCalls.AddLineBP(dpP0, dpP1)
        ' AddSeams is passed False here, where the other gusset pieces pass True.
        If udtSetting.SeamAll > 0 Then Call modMarkings.AddSeams(201, colBlock2, False)
        dpP0.X = 1
        dpP0.Y = 2
        gsPieceName = "Leg Gusset"
        Call modText.DrawText(dpP0, 201)
        dpP0.X = 12
        dpP0.Y = 30
        Call modMarkings.SeparatePieces(201, dpP0)
    End Sub


    ' (taken from 005, which 010's version lacks) modSkirtLengths.vb
    ''' <summary>
    ''' Draws the side seam edge and the hem allowance line of a straight front. HemAllowance is
    ''' chosen from garment type, style and component, then drawn from the side seam to X = 0.
    ''' </summary>
    Friend Sub DrawStraightFrontHemline(ByVal FSideHem As Point2d)

        ' Types 2, 4, 7 and 14 use SeamAll for a Sweatshirt and otherwise the HemlineTreatment
        ' rule. Types 3 and 8 use HemWidth for component 5, and for components 1 and 2 when
        ' ULength is 0. Types 5, 6 and any others leave HemAllowance as it was.
        Select Case giGarmentType
            Case 2, 4, 7, 14
                Select Case udtStyleText.UStyle
                    Case "Sweatshirt"
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                            HemAllowance = udtSetting.SeamAll
                        Else
                            HemAllowance = udtSetting.HemWidth
                        End If
                End Select
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2
                        If udtStyle.ULength = 0 Then
                            HemAllowance = udtSetting.HemWidth
                        Else
                            HemAllowance = udtSetting.SeamAll
                        End If
                    Case 5
                        HemAllowance = udtSetting.HemWidth
                End Select
            Case 5

            Case 6

        End Select
        '**********************************************************************************************
        Select Case giFBodySide
            ' Body side 0 offsets the side end by SeamAll in -X and side 1 in +X; any other
            ' giFBodySide value draws nothing.
            Case 0

                If udtStyle.SsBoxPleat Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = FSideHem.X - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                ' The turn-up runs at FSideHem.Y - HemAllowance to X 0, and it is drawn even when
                ' the side end is skipped.
                dpP0.X = FSideHem.X - udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = 0
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case 1

                If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = FSideHem.X + udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X + udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = FSideHem.X + udtSetting.SeamAll
                dpP0.Y = FSideHem.Y - HemAllowance
                dpP1.X = 0
                dpP1.Y = FSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ' (taken from 005, which 010's version lacks) modSkirtLengths.vb
    ''' <summary>
    ''' Back counterpart of DrawStraightFrontHemline, ending at centre back X = -gdBodyWidth. Type 1
    ''' is handled here as well.
    ''' </summary>
    Friend Sub DrawStraightBackHemline(ByVal BSideHem As Point2d)

        ' The back rule adds type 1, a SeamAll hem for component 2, and SeamAll for HemShape 3 or
        ' 4. For component 5 of types 3 and 8, SeamAll is used only for HemShape 3.
        Select Case giGarmentType
            Case 1, 2, 4, 7, 14
                Select Case udtStyleText.UStyle
                    Case "Sweatshirt"
                        HemAllowance = udtSetting.SeamAll
                    Case Else
                        If udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
                            HemAllowance = udtSetting.SeamAll
                        Else
                            If giComponentFlag = 2 Then
                                HemAllowance = udtSetting.SeamAll
                            Else
                                Select Case udtStyle.HemShape
                                    Case 3, 4
                                        HemAllowance = udtSetting.SeamAll
                                    Case Else
                                        HemAllowance = udtSetting.HemWidth
                                End Select
                            End If
                        End If
                End Select
            Case 3, 8
                Select Case giComponentFlag
                    Case 1, 2
                        If udtStyle.ULength = 0 Then
                            HemAllowance = udtSetting.HemWidth
                        Else
                            HemAllowance = udtSetting.SeamAll
                        End If
                    Case 5
                        Select Case udtStyle.HemShape
                            Case 3
                                HemAllowance = udtSetting.SeamAll
                            Case Else
                                HemAllowance = udtSetting.HemWidth
                        End Select
                End Select
            Case 5

            Case 6

            Case Else   'single skirt
        End Select
        '**********************************************************************************************
        Select Case giBBodySide
            ' The side offsets mirror the front: body side 0 goes in +X and body side 1 in -X, and
            ' the turn-up ends at -gdBodyWidth.
            Case 0

                If udtStyle.SsBoxPleat Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = BSideHem.X + udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X + udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = BSideHem.X + udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            Case 1

                If udtStyle.SsBoxPleat Or udtStyleText.LStyle = "Side Placket" Or udtStyleText.UStyle = "Side Placket" Then
                    'No need to draw seam yet
                Else
                    dpP0.X = BSideHem.X - udtSetting.SeamAll
                    dpP0.Y = BSideHem.Y
                    dpP1.X = BSideHem.X - udtSetting.SeamAll
                    dpP1.Y = BSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

                dpP0.X = BSideHem.X - udtSetting.SeamAll
                dpP0.Y = BSideHem.Y - HemAllowance
                dpP1.X = -gdBodyWidth
                dpP1.Y = BSideHem.Y - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
        End Select

    End Sub

    ' (taken from 005, which 010's version lacks) modSkirtLengths.vb
    ''' <summary>
    ''' Draws the centre gore, then the side front gore. Each seam allowance end is found from the
    ''' hem and hip points of its seam, and all ends share one level.
    ''' </summary>
    Friend Sub DrawFlaredGoredFrontHemline(ByRef CfHem As Point2d, ByRef CenterHip As Point2d, ByRef SideFrontHip As Point2d, ByRef SideHip As Point2d, ByRef CenterHem As Point2d, ByRef SideFrontHem As Point2d, ByRef SideHem As Point2d)

        Dim HemEnd As Point2d, SeamHip As Point2d, SeamHem As Point2d

        ' Layer and colour are set only for component flags 1 and 5; other flags draw on whatever
        ' layer is current.
        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UFRONT)
                gActiveCAD.SetColor(-1, colUFront)
            Case 5
                gActiveCAD.SetLayer(-1, LFRONT)
                gActiveCAD.SetColor(-1, colLFront)
        End Select

        ' Not binds after =, so this reads Not (HemShape = 1). Any hem shape other than 1, or a
        ' treatment above 0, gives SeamAll; shape 1 with treatment 0 gives HemWidth.
        If Not udtStyle.HemShape = 1 Or udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        ' SeamHem and SeamHip are the centre seam's ends, each moved SeamAll along the seam and
        ' then SeamAll sideways. The turn signs are opposite because their directions are
        ' reversed, so both points lie on one offset line.
        Locate(CenterHem, CenterHip, udtSetting.SeamAll, SeamHem)
        LinePt(CenterHem, SeamHem, udtSetting.SeamAll, gdRAngle, SeamHem)

        Locate(CenterHip, CenterHem, udtSetting.SeamAll, SeamHip)
        LinePt(CenterHip, SeamHip, udtSetting.SeamAll, -gdRAngle, SeamHip)

        ' A distance of -HemAllowance extends that offset line past the hem end to HemEnd.
        Locate(SeamHem, SeamHip, -HemAllowance, HemEnd)
        Select Case giGarmentType
            Case 8
                ' Garment type 8 with two gores: the centre-front end extends by HemAllowance from
                ' SeamAll right of CfHem, away from the point 10 up at X 0, and that short seam is
                ' drawn only for SkirtWrapShape 1. Otherwise P0 is HemAllowance straight down in Y
                ' from CfHem.
                If udtStyle.NumGores = 2 Then
                    dpP0.X = 0
                    dpP0.Y = CfHem.Y + 10
                    dpP1.X = CfHem.X + udtSetting.SeamAll
                    dpP1.Y = CfHem.Y
                    Locate(dpP1, dpP0, -HemAllowance, P0)
                    If udtStyle.SkirtWrapShape = 1 Then DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CfHem.X
                    P0.Y = CfHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CfHem.X
                P0.Y = CfHem.Y - HemAllowance
        End Select

        ' HemEnd takes P0's height so the centre piece's turn-up is level; that turn-up is drawn
        ' only for SkirtWrapShape 1.
        HemEnd.Y = P0.Y

        If udtStyle.SkirtWrapShape = 1 Then
            DrawHemlineSeam(SeamHem, HemEnd)
            DrawHemlineSeam(P0, HemEnd)
        End If
        '*******************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USFRONT)
                gActiveCAD.SetColor(-1, colUSFront)
            Case 5
                gActiveCAD.SetLayer(-1, LSFRONT)
                gActiveCAD.SetColor(-1, colLSFront)
        End Select

        Locate(SideFrontHem, SideFrontHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideFrontHem, SeamHem, udtSetting.SeamAll, -gdRAngle, SeamHem)

        Locate(SideFrontHip, SideFrontHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideFrontHip, SeamHip, udtSetting.SeamAll, gdRAngle, SeamHip)

        ' Int1 and Int2 are not declared in this method, so the side-front and side seam ends
        ' written to them here keep these values after the call returns.
        Locate(SeamHem, SeamHip, -HemAllowance, Int1)
        Int1.Y = HemEnd.Y
        DrawHemlineSeam(SeamHem, Int1)

        Locate(SideHem, SideHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideHem, SeamHem, udtSetting.SeamAll, gdRAngle, SeamHem)

        Locate(SideHip, SideHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideHip, SeamHip, udtSetting.SeamAll, -gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, Int2)
        Int2.Y = HemEnd.Y

        DrawHemlineSeam(SeamHem, Int2)
        DrawHemlineSeam(Int1, Int2)

    End Sub

    ' (taken from 005, which 010's version lacks) modSkirtLengths.vb
    ''' <summary>
    ''' Back counterpart of the flared gored front, using the centre back and side back gores.
    ''' </summary>
    Friend Sub DrawFlaredGoredBackHemline(ByRef CbHem As Point2d, ByRef CenterHip As Point2d, ByRef SideBackHip As Point2d, ByRef SideHip As Point2d, ByRef CenterHem As Point2d, ByRef SideBackHem As Point2d, ByRef SideHem As Point2d)

        Dim HemEnd As Point2d, SeamHip As Point2d, SeamHem As Point2d
        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, UBACK)
                gActiveCAD.SetColor(-1, colUBack)
            Case 5
                gActiveCAD.SetLayer(-1, LBACK)
                gActiveCAD.SetColor(-1, colLBack)
        End Select

        ' The back uses the same rule as the front, and then HemShape 6 forces HemWidth.
        If Not udtStyle.HemShape = 1 Or udtStyle.HemlineTreatment > 0 Then 'hem both narrow hem
            HemAllowance = udtSetting.SeamAll
        Else
            HemAllowance = udtSetting.HemWidth
        End If

        If udtStyle.HemShape = 6 Then
            HemAllowance = udtSetting.HemWidth
        End If


        Locate(CenterHem, CenterHip, udtSetting.SeamAll, SeamHem)
        LinePt(CenterHem, SeamHem, udtSetting.SeamAll, -gdRAngle, SeamHem)

        Locate(CenterHip, CenterHem, udtSetting.SeamAll, SeamHip)
        LinePt(CenterHip, SeamHip, udtSetting.SeamAll, gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, HemEnd)

        Select Case giGarmentType
            Case 8
                ' For garment type 8 with two or four gores, the slanted centre-back end is drawn
                ' unconditionally, unlike the front, which checks SkirtWrapShape.
                If udtStyle.NumGores = 2 Or udtStyle.NumGores = 4 Then
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = CbHem.Y + 10
                    dpP1.X = CbHem.X - udtSetting.SeamAll
                    dpP1.Y = CbHem.Y
                    Locate(dpP1, dpP0, -HemAllowance, P0)
                    DrawHemlineSeam(dpP1, P0)
                Else
                    P0.X = CbHem.X
                    P0.Y = CbHem.Y - HemAllowance
                End If
            Case Else
                P0.X = CbHem.X
                P0.Y = CbHem.Y - HemAllowance
        End Select

        ' The centre-back turn-up is always drawn, whatever SkirtWrapShape is.
        HemEnd.Y = P0.Y
        DrawHemlineSeam(SeamHem, HemEnd)
        DrawHemlineSeam(P0, HemEnd)
        '*******************************

        Select Case giComponentFlag
            Case 1
                gActiveCAD.SetLayer(-1, USIDEBACK)
                gActiveCAD.SetColor(-1, colUSBack)
            Case 5
                gActiveCAD.SetLayer(-1, LSIDEBACK)
                gActiveCAD.SetColor(-1, colLSBack)
        End Select

        Locate(SideBackHem, SideBackHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideBackHem, SeamHem, udtSetting.SeamAll, gdRAngle, SeamHem)

        Locate(SideBackHip, SideBackHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideBackHip, SeamHip, udtSetting.SeamAll, -gdRAngle, SeamHip)

        ' The side-back and side seam ends are pinned to HemEnd.Y and then joined, as on the
        ' front.
        Locate(SeamHem, SeamHip, -HemAllowance, Int1)
        Int1.Y = HemEnd.Y
        DrawHemlineSeam(SeamHem, Int1)


        Locate(SideHem, SideHip, udtSetting.SeamAll, SeamHem)
        LinePt(SideHem, SeamHem, udtSetting.SeamAll, -gdRAngle, SeamHem)

        Locate(SideHip, SideHem, udtSetting.SeamAll, SeamHip)
        LinePt(SideHip, SeamHip, udtSetting.SeamAll, gdRAngle, SeamHip)

        Locate(SeamHem, SeamHip, -HemAllowance, Int2)
        Int2.Y = HemEnd.Y
        DrawHemlineSeam(SeamHem, Int2)

        DrawHemlineSeam(Int1, Int2)

    End Sub

End Module
