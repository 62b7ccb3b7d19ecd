''' <summary>
''' Drafts knit shirt pattern pieces into the active CAD drawing: a yoga-shirt front and back, and a
''' panel-shirt front, back and underarm side panel. Each piece gets its own layer and colour (front
''' 100, back 104, side panel 102). The module-level points and sizes pass geometry from one piece
''' to the next, as do globals such as gdFShLth, gdpFArmDepth, gdBArmTop and gdFHemline. The call
''' order matters. YogaShirtFront draws the front and then calls YogaShirtBack, which reuses the
''' front's shoulder length and armhole height. PanelShirtFront draws the front and then calls
''' PanelShirtBack before PanelShirtUnderarmPanel, because the side panel is built from the front's
''' ArmscyeTop and the back's MidBlade2 and BArmDepth.
''' </summary>
Module modKnitShirtStyle
    ''' <summary>
    ''' These fields keep their values between calls, so a routine that reads ArmscyeTop, MidBlade2,
    ''' BArmDepth, FArmDepth or Cb without assigning them gets whatever the previous piece left
    ''' behind.
    ''' </summary>
    Private FArmDepth As Point2d, dDartWidth As Double
    Private ShoulderPt As Point2d, NeckPt As Point2d, MidShlth As Point2d, BDartPoint As Point2d
    Private ArmscyeTop As Point2d, UArmMid As Point2d, LArmMid As Point2d, MidBlade2 As Point2d, BArmDepth As Point2d
    ''' <summary>
    ''' Scratch points reused by every drawing call; a value here only means something right after
    ''' it is assigned.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    Private FChest As Double, BChest As Double, Depth As Double, Cb As Double
    Private FWaist As Double, BWaist As Double
    Private FinLength As Double
    Private FHip As Double, LegLength As Double
    Private P0 As Point2d, HemAllowance As Double, BHip As Double
    ''' <summary>
    ''' Holds the Boolean returned by gActiveCAD.Last in YogaShirtBack.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Draws the yoga front on layer 100 and then chains into YogaShirtBack inside the same Try, so
    ''' an exception from the back also reaches GeneralError, reported under this method's name.
    ''' </summary>
    Friend Sub YogaShirtFront()
        Try
            gActiveCAD.SetLayer(-1, 100) : gActiveCAD.SetColor(-1, COLUFRONT)

            Cb = udtMeas.Cb
            Call GetChest(FChest, BChest) 'Structure dims
            Call GetWaist(FWaist, BWaist) 'Structure dims
            Call GetHip(FHip, BHip) 'Structure dims

            Call CalcNeckline()
            Call CalcNeckShoulderPoints()

            ' Body depth is half of Cb, for example Cb 16 gives Depth 8.
            Depth = udtMeas.Cb / 2

            'Fin (Front) length
            FinLength = -4

            ' LOCATE writes its result into FArmDepth, which is then lowered by 2.25 and its Y
            ' published through gdpFArmDepth.Y so YogaShirtBack puts its armhole at the same
            ' height.
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FHip : dpP1.Y = FinLength
            Call LOCATE(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y - 2.25
            gdpFArmDepth.Y = FArmDepth.Y

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ' The shoulder is raised by 2, then LOCATE adjusts the shoulder and the neck point
            ' along the shoulder line; gdFShLth stores the resulting length so the back shoulder
            ' can be made to match.
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y + 2
            Call LOCATE(ShoulderPt, NeckPt, -1, ShoulderPt)
            Call LOCATE(NeckPt, ShoulderPt, 0.5, NeckPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'center front
            dpP0.X = 0 : dpP0.Y = FArmDepth.Y
            dpP1.X = 0 : dpP1.Y = FinLength + 2
            ' Centre front runs from armhole height down to 2 above the hem.
            Call DrawCF(dpP0, dpP1)

            dpP0.X = -0.125 : dpP0.Y = FinLength + 4
            Call DrawCFText(dpP0)

            'Front shldlines
            dpP1.X = -FArmDepth.X - 0.25
            ' Negating FArmDepth.X mirrors the armhole X across X = 0; the neckline arc ends
            ' there, with its middle point 0.25 further out.
            dpP1.Y = FArmDepth.Y
            dpP2.X = -FArmDepth.X
            dpP2.Y = FArmDepth.Y
            Call AddArcBP(NeckPt, dpP1, dpP2)
            ' P0 comes from LOCATE with distance -5 relative to the neck, then drops 0.75, giving
            ' the far end of the sloped line drawn from the shoulder.
            Call LOCATE(ShoulderPt, NeckPt, -5, P0)
            P0.Y = P0.Y - 0.75
            Call AddLineBP(NeckPt, ShoulderPt)
            Call AddLineBP(ShoulderPt, P0)
            dpP0.X = FArmDepth.X - 1.5 : dpP0.Y = FArmDepth.Y + 0.5
            dpP1.X = FArmDepth.X - 0.1 : dpP1.Y = FArmDepth.Y + 0.1
            ' Small rounded corner into FArmDepth; it starts at (FArmDepth.X - 1.5, FArmDepth.Y +
            ' 0.5).
            Call AddArcBP(dpP0, dpP1, FArmDepth)
            dpP1.X = FArmDepth.X - 1.5 : dpP1.Y = FArmDepth.Y + 0.75
            dpP2.X = FArmDepth.X - 1.5 : dpP2.Y = FArmDepth.Y + 0.5
            ' The long armhole curve ends at dpP2, the same point where the corner arc above
            ' starts, so the two arcs join into one armhole.
            Call AddArcBP(P0, dpP1, dpP2)

            'Under arm curve
            dpP1.X = FArmDepth.X : dpP1.Y = 0
            ' The underarm edge drops straight from FArmDepth to y = 0, not to the hem.
            Call AddLineBP(FArmDepth, dpP1)

            'Front side seam
            dpP0.X = -FArmDepth.X : dpP0.Y = FArmDepth.Y
            ' The side seam sits on the mirrored X, from armhole height down to FinLength (-4).
            dpP1.X = -FArmDepth.X : dpP1.Y = FinLength
            Call AddLineBP(dpP0, dpP1)

            'Hemline
            dpP0.X = FArmDepth.X : dpP0.Y = 0
            dpP1.X = -FArmDepth.X - 0.25 : dpP1.Y = FinLength
            dpP2.X = -FArmDepth.X : dpP2.Y = FinLength
            ' The hem arc starts at (FArmDepth.X, 0), where the underarm line ends, and ends at
            ' the foot of the mirrored side seam, closing the outline.
            Call AddArcBP(dpP0, dpP1, dpP2)

            'Piece Name
            dpP0.X = FArmDepth.X + 2 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            'Seams
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, COLUFRONT, True)

            ' Called after the front is complete because the back reads gdFShLth and
            ' gdpFArmDepth.Y set above.
            Call YogaShirtBack()

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Has no Try of its own, so errors propagate to YogaShirtFront's handler; it expects gdFShLth
    ''' and gdpFArmDepth.Y to be set already.
    ''' </summary>
    Friend Sub YogaShirtBack()

        gActiveCAD.SetLayer(-1, 104) : gActiveCAD.SetColor(-1, COLUBACK)

        'Fin (Front) length
        FinLength = -4

        Call GetChest(FChest, BChest) 'Structure dims
        Call GetWaist(FWaist, BWaist) 'Structure dims
        Call GetHip(FHip, BHip) 'Structure dims

        Call CalcNeckline()
        Call CalcNeckShoulderPoints()
        ' Cb is not reloaded here, so it builds on the value the front routine assigned from
        ' udtMeas.Cb; for example Cb 16 with BNeckDepth 1 gives a back neck height of 15.
        Cb = Cb - udtSetting.BNeckDepth
        Depth = udtMeas.Cb / 2

        ' The armhole X is measured in from the centre back at -gdBodyWidth, for example
        ' gdBodyWidth 20 and BChest 9 give X = -11; Y copies the front armhole height.
        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = gdpFArmDepth.Y

        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y + 2
        ' Forces the back shoulder to the front's length gdFShLth so the shoulder seams match.
        Call LOCATE(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        'Center back
        dpP0.X = -gdBodyWidth : dpP0.Y = Cb + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth : dpP1.Y = FinLength - udtSetting.SeamAll
        ' The centre back extends SeamAll past both the neck and the hem so it spans the seam
        ' allowance.
        Call DrawCB(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' When gActiveCAD.Last succeeds, the handle it filled in is tagged with mirror-line data.
        If bReturnVal = True Then Call SetMirrorLineXData(glEHandle0)

        dpP0.X = -(gdBodyWidth - 0.25) : dpP0.Y = FinLength + 4
        Call DrawCBText(dpP0)
        dpP0.X = -(gdBodyWidth - 0.25) : dpP0.Y = FinLength + 6
        ' The fold label goes 2 above the CB label, both 0.25 inside the centre back.
        Call DrawFoldlineText(dpP0)

        'Back shldlines
        dpP0.X = -gdBodyWidth : dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5) : dpP1.Y = Cb
        ' The back neck arc runs from the centre back at height Cb, through a point 0.5 inside it,
        ' to NeckPt.
        Call AddArcBP(dpP0, dpP1, NeckPt)
        Call LOCATE(ShoulderPt, NeckPt, -5, P0)
        P0.Y = P0.Y - 0.75
        Call AddLineBP(NeckPt, ShoulderPt)
        Call AddLineBP(ShoulderPt, P0)
        dpP0.X = BArmDepth.X + 1.5 : dpP0.Y = BArmDepth.Y + 0.5
        dpP1.X = BArmDepth.X + 0.1 : dpP1.Y = BArmDepth.Y + 0.1
        ' These arcs mirror the front armhole, with +1.5 in place of -1.5 because the back armhole
        ' opens the opposite way; the second arc again ends where the first begins.
        Call AddArcBP(dpP0, dpP1, BArmDepth)
        dpP1.X = BArmDepth.X + 1.5 : dpP1.Y = BArmDepth.Y + 0.75
        dpP2.X = BArmDepth.X + 1.5 : dpP2.Y = BArmDepth.Y + 0.5
        Call AddArcBP(P0, dpP1, dpP2)

        'Under arm curve
        dpP0.X = BArmDepth.X : dpP0.Y = FinLength
        ' Unlike the front, this edge runs all the way to the hem level.
        Call AddLineBP(BArmDepth, dpP0)

        'Back side seam
        dpP0.X = -gdBodyWidth : dpP0.Y = FinLength
        dpP1.X = BArmDepth.X : dpP1.Y = FinLength
        ' Joins the centre back at hem level to the foot of the underarm line.
        Call AddLineBP(dpP0, dpP1)

        'Piece Name
        dpP0.X = -(gdBodyWidth - 3) : dpP0.Y = BArmDepth.Y
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        'Seams
        If udtSetting.SeamAll > 0 Then
            'cb
            dpP0.X = -gdBodyWidth : dpP0.Y = Cb
            dpP1.X = -gdBodyWidth : dpP1.Y = Cb + udtSetting.SeamAll
            ' Short marks cover the seam-allowance extensions at the neck and hem ends of the
            ' centre back.
            Call DrawHemline(dpP0, dpP1)
            'hemline
            dpP0.X = -gdBodyWidth : dpP0.Y = FinLength
            dpP1.X = -gdBodyWidth : dpP1.Y = FinLength - udtSetting.SeamAll
            Call DrawHemline(dpP0, dpP1)
            Call AddSeams(104, COLUBACK, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        ' The offset is written into dpP0 and then used to move layer 104 away from the other
        ' pieces.
        Call SeparatePieces(104, dpP0)
    End Sub
    ''' <summary>
    ''' Wraps the whole panel-shirt build, back and side panel included, in one Try.
    ''' </summary>
    Friend Sub PanelShirtFront()
        Try
            gActiveCAD.SetLayer(-1, 100) : gActiveCAD.SetColor(-1, COLUFRONT)

            Call GetShirtFinLength(FinLength, HemAllowance) 'styledraw
            Call GetChest(FChest, BChest) 'Structure dims
            Call GetWaist(FWaist, BWaist) 'Structure dims
            Call GetHip(FHip, BHip) 'Structure dims

            ' Example: Cf 17 and Cb 16 give 17 - 5.333 - 1 = 10.667.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

            'CB and side seams
            FArmDepth.X = -FChest : FArmDepth.Y = Depth - udtSetting.Armdrop

            'Front dart width
            dDartWidth = udtSetting.DartWidth / 2

            ' FArmDepth sits at (-FChest, Depth - Armdrop). dDartWidth is half of DartWidth: it is
            ' taken out on this front edge and again on the side panel's matching edge.
            Call DrawNecklineFront(FinLength, HemAllowance, 100, COLUFRONT)

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y
            ' The 0.25 lift applies only when ShoulderLength is positive; LOCATE then moves the
            ' shoulder along its line by -ShoulderLength, and gdFShLth stores the result for the
            ' back.
            If udtSetting.ShoulderLength > 0.0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Call LOCATE(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth)

            UArmMid.X = ShoulderPt.X + 0.125 : UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' The armscye top lies halfway between shoulder and armhole depth, shifted by
            ' FChestLevel - Armdrop. Example: shoulder Y 16, FArmDepth.Y 8, level 0.5, drop 1 give
            ' 16 - 4 + 0.5 - 1 = 11.5.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            LArmMid.X = ArmscyeTop.X : LArmMid.Y = ArmscyeTop.Y - 0.25
            Call DrawUpperFrontArmhole(ShoulderPt, UArmMid, ArmscyeTop)
            Call FilledRectangleMarking(ArmscyeTop)

            dpP1.X = ArmscyeTop.X + dDartWidth : dpP1.Y = 0
            ' The panel seam runs from ArmscyeTop to y = 0, offset by half the dart, then to the
            ' hem 0.25 left of ArmscyeTop.X; the side panel builds its mirror edge from the same
            ' ArmscyeTop.
            Call AddLineBP(ArmscyeTop, dpP1)

            dpP0.X = ArmscyeTop.X + dDartWidth : dpP0.Y = 0
            dpP1.X = ArmscyeTop.X - 0.25 : dpP1.Y = FinLength
            Call AddLineBP(dpP0, dpP1)
            Call FilledRectangleMarking(dpP0)

            Select Case udtStyle.HemShape
                Case 4  'CF slash
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = -3 : dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3.25 : dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = ArmscyeTop.X - 0.25 : dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        ' With an extension, the hem is an arc from X = -3, CfExtension below the
                        ' hem line, to the foot of the panel seam; its arc length is stored in
                        ' gdFHemline.
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)

                    Else
                        dpP0.X = ArmscyeTop.X - 0.25 : dpP0.Y = FinLength
                        dpP1.X = -3 : dpP1.Y = FinLength
                        Call AddLineBP(dpP0, dpP1)
                        ' The +3 adds the span from X = -3 to X = 0, which the drawn line stops
                        ' short of.
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3

                    End If

                    If udtSetting.SeamAll > 0 Then Call AddSeams(100, COLUFRONT, True)

                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = 0 : dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -0.25 : dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = ArmscyeTop.X - 0.25 : dpP2.Y = FinLength
                        Call AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)

                    Else
                        dpP0.X = ArmscyeTop.X - 0.25 : dpP0.Y = FinLength
                        ' CfExtension is 0 in this branch, so this end sits exactly at FinLength.
                        dpP1.X = 0 : dpP1.Y = FinLength - udtSetting.CfExtension
                        Call DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)

                    End If

                    If udtSetting.SeamAll > 0 Then
                        ' The hem allowance box is drawn only for the straight hem; an arced hem
                        ' gets just AddSeams.
                        If udtSetting.CfExtension = 0 Then
                            'Hemline
                            dpP0.X = ArmscyeTop.X - 0.25 - udtSetting.SeamAll : dpP0.Y = FinLength - udtSetting.HemWidth
                            dpP1.X = 0 : dpP1.Y = FinLength - udtSetting.HemWidth
                            Call DrawHemlineSeam(dpP0, dpP1)

                            'CF Side Seam
                            dpP0.X = ArmscyeTop.X - 0.25 - udtSetting.SeamAll : dpP0.Y = FinLength
                            dpP1.X = ArmscyeTop.X - 0.25 - udtSetting.SeamAll : dpP1.Y = FinLength - udtSetting.HemWidth
                            Call DrawHemlineSeam(dpP0, dpP1)

                        End If

                        Call AddSeams(100, COLUFRONT, True)
                    End If

            End Select
            dpP0.X = -4 : dpP0.Y = Depth + 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            Call PanelShirtBack()
            ' Back must run before the side panel, which reads MidBlade2, BArmDepth and gdBArmTop
            ' set by PanelShirtBack.
            Call PanelShirtUnderarmPanel()

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            Call GeneralError(strProc, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Builds the side panel between the front panel seam (ArmscyeTop) and the back panel seam
    ''' (MidBlade2), with no Try of its own.
    ''' </summary>
    Friend Sub PanelShirtUnderarmPanel()

        gActiveCAD.SetLayer(-1, 102) : gActiveCAD.SetColor(-1, COLUSFRONT)

        dDartWidth = udtSetting.DartWidth / 2

        Dim AFDist As Double
        ' AFDist is the gap when the back armhole X lies right of the front's, else 0; for example
        ' -11 against -12 gives 1.
        If BArmDepth.X > FArmDepth.X Then AFDist = System.Math.Abs(BArmDepth.X - FArmDepth.X) Else AFDist = 0

        dpP1.X = ArmscyeTop.X - dDartWidth : dpP1.Y = 0
        ' Mirrors the front's panel edge with opposite signs (-dDartWidth, +0.25) so the two edges
        ' match.
        Call AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X - dDartWidth : dpP0.Y = 0
        dpP1.X = ArmscyeTop.X + 0.25 : dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)
        Call FilledRectangleMarking(ArmscyeTop)

        ' Shifts the module fields themselves left by AFDist, so MidBlade2 and BArmDepth keep the
        ' shifted values after this call.
        MidBlade2.X = MidBlade2.X - AFDist : BArmDepth.X = BArmDepth.X - AFDist

        dpP1.X = MidBlade2.X + dDartWidth : dpP1.Y = 0
        Call AddLineBP(MidBlade2, dpP1)

        dpP0.X = MidBlade2.X + dDartWidth : dpP0.Y = 0
        dpP1.X = MidBlade2.X - 0.25 : dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)

        'Under arm curve FARM
        dpP1.X = ArmscyeTop.X - 0.01 : dpP1.Y = ArmscyeTop.Y - 0.25
        ' LegLength here accumulates the two underarm arc lengths, front side first.
        Call AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        LegLength = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        'Under arm curve BARM
        dpP1.X = MidBlade2.X + 0.01 : dpP1.Y = MidBlade2.Y - 0.25
        Call AddArcBP(MidBlade2, dpP1, BArmDepth)
        LegLength = LegLength + LENGTHOFARC(MidBlade2, dpP1, BArmDepth)

        gdFArmBot = LegLength / 2
        ' The underarm total is split equally, for example arcs of 3 and 2.5 give 2.75 each, then
        ' added to the upper armhole lengths.
        gdBArmBot = LegLength / 2
        gdFArmLength = gdFArmTop + gdFArmBot
        gdBArmLength = gdBArmTop + gdBArmBot

        Call FilledCircleMarking(MidBlade2)

        dpP0.X = MidBlade2.X - 0.25 : dpP0.Y = FinLength    'fin (bottom)
        dpP1.X = ArmscyeTop.X + 0.25 : dpP1.Y = FinLength
        ' The hem spans between the two panel-seam feet, each 0.25 outside its armhole point.
        Call DrawHemline(dpP0, dpP1)

        dpP0.X = -FChest : dpP0.Y = FinLength + 3    'Grainline (fin. n bot(front))
        dpP1.X = -FChest : dpP1.Y = Depth - 1
        ' The grainline at X = -FChest runs from 3 above the hem to 1 below Depth.
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X : dpP0.Y = Depth - 2
        gsPieceName = "Side Front"
        Call DrawText(dpP0, 102)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = ArmscyeTop.X + 0.25 + udtSetting.SeamAll : dpP0.Y = FinLength
            dpP1.X = ArmscyeTop.X + 0.25 + udtSetting.SeamAll : dpP1.Y = FinLength - udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = MidBlade2.X - 0.25 - udtSetting.SeamAll : dpP0.Y = FinLength
            dpP1.X = MidBlade2.X - 0.25 - udtSetting.SeamAll : dpP1.Y = FinLength - udtSetting.HemWidth
            Call DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = ArmscyeTop.X + 0.25 + udtSetting.SeamAll : dpP0.Y = FinLength - udtSetting.HemWidth
            dpP1.X = MidBlade2.X - 0.25 - udtSetting.SeamAll : dpP1.Y = FinLength - udtSetting.HemWidth
            ' Hem allowance boxes go on both panel edges and across the bottom, HemWidth deep.
            Call DrawHemlineSeam(dpP0, dpP1)

            Call AddSeams(102, COLUSFRONT, True)
        End If

        Call GetSeparatePiecesFrontOffset(dpP0)
        ' Uses the front offset when separating layer 102.
        Call SeparatePieces(102, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the panel back on layer 104; it reads gdFShLth, so the front must be drawn first, and
    ''' it sets MidBlade2, BArmDepth and gdBArmTop for the side panel.
    ''' </summary>
    Friend Sub PanelShirtBack()

        Call GetShirtFinLength(FinLength, HemAllowance) 'styledraw
        Call GetChest(FChest, BChest) 'Structure Dims
        Call GetWaist(FWaist, BWaist) 'Structure Dims
        Call GetHip(FHip, BHip) 'Structure dims

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1

        'CB and side seams
        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth - udtSetting.Armdrop

        BDartPoint.X = -(gdBodyWidth - (BChest / 3)) : BDartPoint.Y = 0

        'Dart width
        dDartWidth = udtSetting.DartWidth / 2

        Call DrawNecklineBack(FinLength, HemAllowance, 104, COLUBACK)

        gActiveCAD.SetLayer(-1, 104) : gActiveCAD.SetColor(-1, COLUBACK)
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is raised by 0.25, like the front, and gdBShldDiff is cleared.
        If udtSetting.ShoulderLength > 0.0 Then
            ShoulderPt.Y = ShoulderPt.Y + 0.25
            gdBShldDiff = 0
        End If

        ' Forces the back shoulder to the front shoulder length.
        Call LOCATE(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        Call AddLineBP(NeckPt, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.15 + udtSetting.BChestWidth : UArmMid.Y = ShoulderPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop
        ' MidBlade2 sits 55% of the way from the shoulder down to Depth; for example shoulder Y
        ' 16, Depth 10 and BChestLevel 0 give 16 - 3.3 = 12.7.
        MidBlade2.X = UArmMid.X - 0.1 : MidBlade2.Y = ShoulderPt.Y - (ShoulderPt.Y - Depth) * 0.55 + udtSetting.BChestLevel
        Call AddArcBP(ShoulderPt, UArmMid, MidBlade2)
        ' This upper back armhole length later combines with gdBArmBot in PanelShirtUnderarmPanel.
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, MidBlade2)
        Call FilledCircleMarking(MidBlade2)

        dpP1.X = MidBlade2.X - dDartWidth : dpP1.Y = 0
        Call AddLineBP(MidBlade2, dpP1)

        dpP0.X = MidBlade2.X - dDartWidth : dpP0.Y = 0
        dpP1.X = MidBlade2.X + 0.25 : dpP1.Y = FinLength
        ' The opposite signs to the side panel's MidBlade2 edge (+dDartWidth, -0.25) make the
        ' seams meet.
        Call AddLineBP(dpP0, dpP1)
        Call FilledRectangleMarking(dpP0)

        dpP0.X = MidBlade2.X + 0.25 : dpP0.Y = FinLength       'fin (bottom)
        dpP1.X = -gdBodyWidth : dpP1.Y = FinLength
        Call DrawHemline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = Depth    'Piece name
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            dpP0.X = MidBlade2.X + 0.25 + udtSetting.SeamAll : dpP0.Y = FinLength
            dpP1.X = MidBlade2.X + 0.25 + udtSetting.SeamAll : dpP1.Y = FinLength - HemAllowance
            Call DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = MidBlade2.X + 0.25 + udtSetting.SeamAll : dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth : dpP1.Y = FinLength - HemAllowance
            ' Here the allowance box depth is HemAllowance from GetShirtFinLength, not HemWidth.
            Call DrawHemlineSeam(dpP0, dpP1)

            Call AddSeams(104, COLUBACK, True)
        End If

        'Pleat
        If udtStyle.BKickPleat = True Then
            Call DrawBackKickPleat(FinLength)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)

        ' Keeps the back's separation X offset in gdBackXOffset.
        gdBackXOffset = dpP0.X

    End Sub

End Module
