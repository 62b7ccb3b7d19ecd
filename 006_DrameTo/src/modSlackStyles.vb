Option Strict Off
Option Explicit On

Module modSlackStyles


    '
    ' Module to house Slacks

    Private SDart As Double
    ''' <summary>
    ''' These points and lengths are shared by all four routines, and each routine overwrites them.
    ''' dpP0, dpP1 and LegLength are scratch values reused between steps.
    ''' </summary>
    Private FMidCrotch As Point2d
    Private BMidCrotch As Point2d
    Private CfWaistPt As Point2d
    Private BSideWaist As Point2d
    Private SsAtKnee As Point2d
    Private InseamAtKnee As Point2d
    Private BCrotchPt As Point2d
    Private FWaist As Double
    Private BWaist As Double
    Private FGrain As Double
    Private BGrain As Double
    Private FHem As Double
    Private BHem As Double
    Private FDart As Double
    Private BDart As Double
    Private FCrotchExt As Double
    Private BCrotchExt As Double
    Private CbWaistPt As Point2d
    Private FSideWaist As Point2d
    Private LDart1 As Point2d
    Private DartPt1 As Point2d
    Private RDart1 As Point2d
    Private RDart2 As Point2d
    Private LDart2 As Point2d
    Private DartPt2 As Point2d
    Private RDart3 As Point2d
    Private LDart3 As Point2d
    Private DartPt3 As Point2d
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private Ss As Point2d
    Private Inseam As Point2d
    Private LegLength As Double
    Private FMidHip As Point2d
    Private BMidHip As Point2d
    Private FMidSideHip As Point2d
    Private BMidSideHip As Point2d
    Private FCrotchPt As Point2d
    Private FSideHip As Point2d
    Private BSideHip As Point2d

    '
    '
    ' Darted Front and Back Slacks
    '
    '
    Friend Sub DartedSlacks()
        Try

            ' The front is drawn on layer 8 and the back on layer 9. AddSeams is passed the same
            ' layer and color.
            gActiveCAD.SetLayer(-1, 8)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
            BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, _
            BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            '
            ' Get the Front Pant Distance from WaistLine
            '   SsFront/InseamFront to the LFDartLength
            Call SlackFrontPantLength(Ss, Inseam)

            ' Only a count of 0 draws the plain waist line and records gdFWaistLength here. A
            ' count outside 0 to 3 draws no front waist line.
            Select Case udtStyle.NumFWaistDarts
                Case 0
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case 1
                    Call DrawOneFrontPantDart(FSideWaist, RDart1, LDart1, DartPt1)
                Case 2
                    Call DrawTwoFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
                Case 3
                    Call DrawThreeFrontPantDarts(FSideWaist, RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2, RDart3, LDart3, DartPt3)
            End Select

            '
            ' Get Points on Figure at Knee
            SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir - udtSetting.PantHemMove
            ' The knee span is centered on the grainline (FSideHip.X + FGrain) and shifted by
            ' PantHemMove. Its width is FHem + 2 * KneeCir, e.g. hem 8.0 and KneeCir 1.0 give
            ' 10.0. Y falls going down the leg, so the knee sits KneeDepth below the side waist,
            ' raised by SsDrop.
            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir - udtSetting.PantHemMove
            InseamAtKnee.Y = SsAtKnee.Y

            '
            ' Draw Side Hip Curve
            '
            dpP1.X = FSideHip.X
            ' This point is 0.25 above the side hip and serves as the arc's middle point, giving
            ' the side seam a slight curve.
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            '
            ' Draw hip marking and Rectangle Marking
            '
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            Call DrawMarkings(dpP0, FSideHip)
            Call FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            ' This is a short vertical tick below the side hip, 1.0 + HipShape long.
            dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            '
            ' Draw the Knee Line if Longer than 4" Pant
            '
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            '
            ' Draw the Grainline marking from Hip Line to 2 inches below SsLine
            '
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            ' Y falls going down the leg, so the grainline stops 2.0 above Ss.Y rather than
            ' reaching the Ss point.
            dpP1.Y = Ss.Y + 2.0
            Call DrawGrainline(dpP0, dpP1)

            '
            ' Draw the FMidHip to CfCrotchPt Arc
            ' Draw from CfWaistPt to FMidHip
            '
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' The length is taken from the same three points as the arc above. The crotch length
            ' adds the straight waist-to-hip run, e.g. 3.0 + 6.5 = 9.5.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            '
            ' Draw SsLine and InseamLine from Hip to SsPoint
            '
            Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            '
            ' Draw the Ss to Inseam marking
            '
            AddLineBP(Ss, Inseam)

            '
            ' Add Garment Seams to marking layer
            '
            If udtSetting.SeamAll > 0.0 Then
                ' Seams are added only for a positive allowance, so 0 or less adds no seams.
                AddSeams(8, colLFront, True)
            End If

            ' The label sits below the front dart ends: LFDartLength + 1.0 under the center-front
            ' waist, halfway to the side hip.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 8)


        Catch ex As Exception
            ' Any failure is reported under this method's name. The back routines have no handler,
            ' so their exceptions reach the caller.
            Dim ErrorString As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try
    End Sub
    Friend Sub DartedSlacksBack()

        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
        BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, _
        BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        '
        ' Get Back Pant Distance to SsPt
        Call SlackBackPantLength(Ss, Inseam)

        '
        ' Get Points on Figure at Knee
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir + udtSetting.PantHemMove
        ' This mirrors the front: the grainline is at BSideHip.X - BGrain, and PantHemMove is
        ' added here where the front subtracts it. The width is still BHem + 2 * KneeCir.
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir + udtSetting.PantHemMove
        InseamAtKnee.Y = SsAtKnee.Y

        '
        ' Draw Back Darts
        Select Case udtStyle.NumBWaistDarts
            Case 0
                AddLineBP(CbWaistPt, BSideWaist)
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case 1
                If udtStyle.WildCut Then
                    Call DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                Else
                    Call DrawOneBackPantDart()
                End If
            Case 2
                If udtStyle.WildCut Then
                    Call DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                Else
                    Call DrawTwoBackPantDarts()
                End If
            Case 3
                If udtStyle.WildCut Then
                    Call DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                Else
                    Call DrawThreeBackPantDarts(BSideWaist)
                End If
        End Select

        '
        ' Draw Side Hip Curve
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
        End If

        '
        ' Draw hip marking and Rectangle Marking
        '
        If giGarmentType = 1 Then
            dpP0.X = BMidHip.X
            dpP0.Y = BSideHip.Y
            Call DrawMarkings(dpP0, BSideHip)
        End If
        Call FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        '
        ' Draw the Grainline marking from Hip Line to 2 inches below SsLine
        '
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2.0
        Call DrawGrainline(dpP0, dpP1)

        '
        ' Draw the Knee Line if Longer than 4" Pant
        '
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        '
        ' Draw the FMidHip to BcCrotchPt Arc
        ' Draw from CbWaistPt to BMidHip
        '
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        ' The line above runs from BMidHip to CbWaistPt, the reverse of the front, but the
        ' measured length is the same either way.
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        '
        ' Draw SsLine and InseamLine from Hip to SsPoint
        Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BGrain, BHem, Ss, Inseam)

        '
        ' Draw the Ss to Inseam marking
        AddLineBP(Ss, Inseam)

        ' 005's back pant dart routines draw on the library's back layer 112: the darts and all
        ' after them join the back on layer 9, which the seams, text and separation take.
        ChangeJumpsuitLayers(112, 9)
        '
        ' Adds seams to black (marking) layer
        If udtSetting.SeamAll > 0.0 Then
            AddSeams(9, colLBack, True)
        End If

        '
        ' Add Piece Name and Size
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Back"
        Call DrawText(dpP0, 9)

        ' The back layer is offset by the front side-hip X, read from the shared module field.
        dpP0.X = FSideHip.X
        dpP0.Y = 0.0
        Call SeparatePieces(9, dpP0)

    End Sub
    '
    '
    ' Standard Slacks Casings
    '
    '
    Friend Sub SlacksFront()
        Try

            gActiveCAD.SetLayer(-1, 8)
            gActiveCAD.SetColor(-1, colLFront)

            Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
            BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, _
            BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            '
            ' Get the Front Pant Distance from WaistLine
            '   SsFront/InseamFront to the LFDartLength
            Call SlackFrontPantLength(Ss, Inseam)
            '
            FMidSideHip.X = FSideHip.X
            FMidSideHip.Y = FSideHip.Y + 0.25

            '
            ' Get Points on Figure at Knee
            SsAtKnee.X = FSideHip.X + FGrain - FHem / 2 - udtSetting.KneeCir - udtSetting.PantHemMove
            SsAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
            InseamAtKnee.X = FSideHip.X + FGrain + FHem / 2 + udtSetting.KneeCir - udtSetting.PantHemMove
            ' This is the same Y as SsAtKnee, so the knee line stays horizontal.
            InseamAtKnee.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

            '
            ' Draw waistband casing line
            '
            If udtStyleText.UStyle <> "Bodysuit" Then
                DrawPantsFrontCasing(CfWaistPt, FSideWaist, FSideHip)
            End If

            ' WaistFit 3 gives a straight side seam. Every other value gets the 0.25 curve from
            ' FMidSideHip.
            Select Case udtStyle.WaistFit

                Case 3
                    AddLineBP(FSideWaist, FSideHip)

                Case Else
                    AddArcBP(FSideWaist, FMidSideHip, FSideHip)                 ' Draw Side Curve

            End Select

            '
            ' Draw hip marking and Rectangle Marking
            '
            dpP0.X = FMidHip.X
            dpP0.Y = FSideHip.Y
            Call DrawMarkings(dpP0, FSideHip)
            Call FilledRectangleMarking(FSideHip)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1.0 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)

            '
            ' Draw the Knee Line if Longer than 4" Pant
            '
            If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If

            '
            ' Draw the Grainline marking from Hip Line to 2 inches below SsLine
            '
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2.0
            Call DrawGrainline(dpP0, dpP1)

            '
            ' Draw the FMidHip to CfCrotchPt Arc
            ' Draw from CfWaistPt to FMidHip
            '
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            AddLineBP(CfWaistPt, FMidHip)
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            '
            ' Draw SsLine and InseamLine from Hip to SsPoint
            '
            Call DrawPantsFrontSSInseam(FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam)

            '
            ' Draw the Ss to Inseam marking
            '
            AddLineBP(Ss, Inseam)

            '
            ' Add Seams to Garment
            ' Adds seams to black (marking) layer
            If udtSetting.SeamAll > 0.0 Then
                AddSeams(8, colLFront, True)
            End If

            '
            ' Add Piece Name and Size
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1.0)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 8)

            ' For a bodysuit, layer 8 is shifted by -CfWaistPt.Y, which puts the front waist at Y
            ' = 0. The shift is kept in gdSloperYOffset. The label above is drawn before the
            ' shift.
            Select Case udtStyleText.UStyle
                Case "Bodysuit"
                    dpP0.X = 0.0
                    dpP0.Y = -CfWaistPt.Y
                    Call SeparatePieces(8, dpP0)
                    Call ChangeJumpsuitLayers(8, 0)
                    gdSloperYOffset = CfWaistPt.Y
            End Select

        Catch ex As Exception
            Dim ErrorString As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ErrorString, ex)
        End Try
    End Sub
    Friend Sub SlacksBack()

        gActiveCAD.SetLayer(-1, 9)
        gActiveCAD.SetColor(-1, colLBack)

        Call GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, _
        BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, _
        BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        '
        ' Get Back Pant Distance to SsPt
        Call SlackBackPantLength(Ss, Inseam)

        BMidSideHip.X = BSideHip.X
        BMidSideHip.Y = BSideHip.Y + 0.25

        '
        ' Get Points on Figure at Knee
        InseamAtKnee.X = BSideHip.X - BGrain - BHem / 2 - udtSetting.KneeCir + udtSetting.PantHemMove
        InseamAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
        SsAtKnee.X = BSideHip.X - BGrain + BHem / 2 + udtSetting.KneeCir + udtSetting.PantHemMove
        SsAtKnee.Y = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        '
        ' Draw elastic Casing
        If udtStyleText.UStyle <> "Bodysuit" Then
            DrawPantsBackCasing(CbWaistPt, BSideWaist, BSideHip)
        End If

        '
        ' Draw side Curve
        If udtStyle.WildCut Then
            AddLineBP(BSideWaist, BSideHip)
        Else
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHip)
                Case Else
                    AddArcBP(BSideWaist, BMidSideHip, BSideHip)
            End Select
        End If

        '
        ' Draw hip marking and Rectangle Marking
        '
        dpP0.X = BMidHip.X
        dpP0.Y = BSideHip.Y
        Call DrawMarkings(dpP0, BSideHip)
        Call FilledRectangleMarking(BSideHip)

        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1.0 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)

        '
        ' Draw the Grainline marking from Hip Line to 2 inches below SsLine
        '
        dpP0.X = BSideHip.X - BGrain
        dpP0.Y = BSideHip.Y
        dpP1.X = BSideHip.X - BGrain
        dpP1.Y = Ss.Y + 2.0
        Call DrawGrainline(dpP0, dpP1)

        '
        ' Draw the Knee Line if Longer than 4" Pant
        '
        If udtSetting.PantsFinLength > udtSetting.KneeDepth - gdCrotchDepth Then
            Call DrawBackKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If

        '
        ' Draw the FMidHip to BcCrotchPt Arc
        ' Draw from CbWaistPt to BMidHip
        '
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength

        '
        ' Draw SsLine and InseamLine from Hip to SsPoint
        '
        Call DrawPantsBackSSInseam(BSideHip, BSideWaist, BCrotchPt, BGrain, BHem, Ss, Inseam)

        '
        ' Draw the Ss to Inseam marking
        '
        AddLineBP(Ss, Inseam)
        '
        ' Adds seams to black (marking) layer
        If udtSetting.SeamAll > 0.0 Then
            AddSeams(9, colLBack, True)
        End If

        '
        ' Add Piece Name and Size
        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = CbWaistPt.Y - 4.0
        gsPieceName = "Back"
        Call DrawText(dpP0, 9)


        ' The bodysuit back uses the front's CfWaistPt.Y, so both pieces get the same vertical
        ' shift.
        Select Case udtStyleText.UStyle
            Case "Bodysuit"
                dpP0.X = gdBackXOffset
                dpP0.Y = -CfWaistPt.Y
                Call SeparatePieces(9, dpP0)
                Call ChangeJumpsuitLayers(9, 1)
            Case Else
                dpP0.X = FSideHip.X
                dpP0.Y = 0.0
                Call SeparatePieces(9, dpP0)
        End Select
        ' This records whichever X offset the branch above used.
        gdSloperXOffset = dpP0.X
    End Sub

    '
    ' Additonal subs
    '
    Friend Sub DrawKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        ' lIndex starts at -1; Last must run right after AddLineBP so the index names the knee
        ' line just added. That line is then recolored to colMarking instead of the layer color.
        Dim lIndex As Long = -1
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lIndex)
        gActiveCAD.SetCurrentEntity(lIndex)
        gActiveCAD.SetColor(lIndex, colMarking)
    End Sub
    Friend Sub DrawBackKneeline(ByVal dpP0 As Point2d, ByVal dpP1 As Point2d)
        Dim lIndex As Long = -1
        AddLineBP(dpP0, dpP1)
        gActiveCAD.Last(lIndex)
        gActiveCAD.SetCurrentEntity(lIndex)
        gActiveCAD.SetColor(lIndex, colMarking)
        ' For a seated figure, two arcs bow 0.5 below and 0.5 above the middle of the knee line.
        If udtMeas.SeatedFigure Then
            Dim dpPmid As New Point2d
            Dim dpPkneeCurveMid As New Point2d
            Call LocateMid(dpP0, dpP1, dpPmid)
            dpPkneeCurveMid.X = dpPmid.X
            dpPkneeCurveMid.Y = dpPmid.Y - 0.5
            Call DrawArcMarkings(dpP0, dpPkneeCurveMid, dpP1)
            dpPkneeCurveMid.X = dpPmid.X
            dpPkneeCurveMid.Y = dpPmid.Y + 0.5
            Call DrawArcMarkings(dpP0, dpPkneeCurveMid, dpP1)
        End If
    End Sub

End Module
