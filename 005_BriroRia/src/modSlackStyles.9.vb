' Drafts a sailor-style pant front as four pattern pieces, each on its own CAD layer and colour:
' front (108), side front (109), side front facing (131) and centre front facing (129). The shared
' body points are computed first by GetPantDimensions, SlackFrontPantLength and GetFrontKneeLine.
' Then a vertical dart line is placed FDartPosition left of zero, ending in a dart point HipDepth
' below the waist. Every piece is built against that dart line, reusing the module-level scratch
' points dpP0 and dpP1. Seams are added next, and then the facings are moved apart. A waistband is
' drawn from the measured waist lengths only for LWaist 1 or 4.
Partial Module modSlackStyles

    ' Slacks pattern
    ' Slacks pattern

    ' Pants/Slacks body
    ' Addition for Adult Size Puzzle Slacks

    '----- PANTS BLOCK AND SLACKS

    Friend Sub SailorPantFront()
    '********************************************************************
    'Purpose: Creates a sailor pant front
    '*********************************************************************
    Try

        ' Calculate points for the pants shape
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Calculate points for the hem markings
        SlackFrontPantLength(Ss, Inseam)

        ' Must run after the two calls above because it takes Ss and Inseam; SsAtKnee and
        ' InseamAtKnee are read later by the knee marks and the side-front inseam.
        GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' Calculate some preliminary info
        RDart1.X = -udtSetting.FDartPosition
        ' RDart1 and LDart1 start at the same waist point; LDart1 is later shifted 0.5 so the side
        ' front gets its own dart edge.
        RDart1.Y = CfWaistPt.Y
        LDart1.X = -udtSetting.FDartPosition
        LDart1.Y = CfWaistPt.Y

        DartPt1.X = RDart1.X
        ' Y decreases down the leg, so with a waist Y of 0 and HipDepth 8 the dart point sits at Y
        ' = -8.
        DartPt1.Y = CfWaistPt.Y - udtSetting.HipDepth

        ' Begin drawing the front pant piece as a separate pattern piece
        gdFWaistLength = LINELENGTH(CfWaistPt, RDart1) + LINELENGTH(LDart1, FSideWaist)

        ' The same 2-unit extension past the dart line is used for the front piece and the centre
        ' front facing, so their edges match.
        Dim FacingWid As Double = 2

        ' FRONT PANTS PIECE
        ' Draw a centre front dart for sailor style pant
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)
        FilledCircleMarking(DartPt1)

        ' With FDartPosition 4 and HipDepth 8, the edge runs from (-6, waist) down to (-6,
        ' waist-7) and then angles into the dart point at (-4, waist-8).
        dpP0.X = RDart1.X - FacingWid
        dpP0.Y = RDart1.Y
        AddLineBP(dpP0, CfWaistPt)
        ' Waist length from centre front to the facing extension; it is passed to SailorWaistband
        ' at the end.
        Dim CfFacingLn As Double = LINELENGTH(CfWaistPt, dpP0)

        dpP1.X = RDart1.X - FacingWid
        dpP1.Y = DartPt1.Y + 1
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP1, DartPt1)

        ' FRONT PANTS LINE
        ' Create front crotch  line
        AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
        ' LegLength holds the crotch arc length here and is overwritten further down.
        LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

        AddLineBP(CfWaistPt, FMidHip)
        gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        ' The dart line continues straight down to the side-seam level and forms the leg edge of
        ' the front piece.
        AddLineBP(DartPt1, dpP1)
        ' Knee Marking
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP0.X = DartPt1.X
            dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop  ' they did not have an Ss drop in vb6
            DrawKneeline(dpP0, InseamAtKnee)
            ' Starts the knee width with the front share; the side front adds its share further
            ' down.
            gdFKneeWidth = LINELENGTH(dpP0, InseamAtKnee)
        End If

        'Grain Marking
        dpP0.X = FSideHip.X + (FGrain + 2)
        dpP0.Y = (CfWaistPt.Y - udtSetting.HipDepth)
        dpP1.X = FSideHip.X + (FGrain + 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FSideHip.X + (FGrain + 0.5)
        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1) ' origianlly #.5
        gsPieceName = "Front"
        DrawStyleText(dpP0, 108)

        ' Side Front Piece
        gActiveCAD.SetLayer(-1, 109)
        gActiveCAD.SetColor(-1, colLSFront)

        ' This shifted LDart1 is also the starting point of the side front facing drawn further
        ' down.
        LDart1.X = LDart1.X + 0.5
        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = DartPt1.Y
        AddLineBP(LDart1, dpP0)
        AddLineBP(dpP0, DartPt1)

        FilledCircleMarking(DartPt1)

        AddLineBP(LDart1, FSideWaist)
        ' Waist length of the side front, measured after the 0.5 shift, and passed to
        ' SailorWaistband.
        Dim WfSofarc As Double = LINELENGTH(LDart1, FSideWaist)

        dpP1.X = FSideHip.X
        ' An arc middle point 0.25 above the hip gives a slight curve from the side waist down to
        ' the hip.
        dpP1.Y = FSideHip.Y + 0.25
        AddArcBP(FSideWaist, dpP1, FSideHip)

        FilledRectangleMarking(FSideHip)
        ' side hip mark
        dpP1.X = FSideHip.X
        ' The hip mark extends 1 + HipShape down from the side hip point.
        dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(FSideHip, dpP1)

        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        AddLineBP(DartPt1, dpP1)
        ' Knee Marking
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            dpP1.X = DartPt1.X
            dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop  ' they did not have an Ss drop in vb6
            DrawKneeline(SsAtKnee, dpP1)  ' In SailorSlacksFront they have knee at SS but none at dart1
            gdFKneeWidth = gdFKneeWidth + LINELENGTH(SsAtKnee, dpP1)    ' not correct measurement so just marking reasonably close
        End If

        'Grain Marking
        dpP0.X = FSideHip.X + (FGrain - 2)
        dpP0.Y = (CfWaistPt.Y - udtSetting.HipDepth)
        dpP1.X = FSideHip.X + (FGrain - 2)
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)

        DrawPrincessPantsFrontSSInseam(DartPt1, FSideHip, FSideWaist, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)

        ' A hemline is drawn only for leg styles 1, 2 and 5.
        Select Case udtStyle.PantLegStyle
            Case 1, 2, 5
                DrawPrincessPantsFrontHemline(DartPt1, Ss, FSideHip, Inseam, FCrotchExt, FCrotchPt)
        End Select  ' hem line styles

        ' Piece name
        dpP0.X = FSideHip.X + 2
        dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1) ' original 1.5
        gsPieceName = "Side Front"
        DrawText(dpP0, 109)

        dpP0.X = -4
        dpP0.Y = 0
        ' Offsets layer 109 by (-4, 0) before the facings are drawn from the same points.
        SeparatePieces(109, dpP0)

        ' Yoke facing
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        dpP0.X = DartPt1.X + 0.5
        dpP0.Y = DartPt1.Y
        AddLineBP(LDart1, dpP0)
        AddLineBP(dpP0, DartPt1)

        dpP0.X = DartPt1.X
        ' The facing's lower edge sits 1 unit below the dart point and runs FacingWidth toward
        ' negative X.
        dpP0.Y = DartPt1.Y - 1
        AddLineBP(DartPt1, dpP0)

        FilledCircleMarking(DartPt1)

        dpP0.X = DartPt1.X
        dpP0.Y = DartPt1.Y - 1
        dpP1.X = DartPt1.X - udtSetting.FacingWidth
        dpP1.Y = DartPt1.Y - 1
        AddLineBP(dpP0, dpP1)

        ' LWaist 2 makes the facing follow the side seam down; any other value closes it straight
        ' across at the waist.
        If udtStyle.LWaist = 2 Then   ' Sailor method
            AddLineBP(LDart1, FSideWaist)
            ' Draw side front
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' Overwrites FSideHip with the point FacingWidth along the hip arc, so from here on
            ' FSideHip is the facing corner, not the body hip point.
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FSideHip)
            ' The arc middle point is recomputed from the moved FSideHip.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)

            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = FSideHip.Y
            dpP1.X = DartPt1.X - udtSetting.FacingWidth
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)

            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = FSideHip.Y
            AddLineBP(dpP0, FSideHip)
        Else
            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = LDart1.Y
            AddLineBP(dpP0, LDart1)

            dpP0.X = DartPt1.X - udtSetting.FacingWidth
            dpP0.Y = LDart1.Y
            dpP1.X = DartPt1.X - udtSetting.FacingWidth
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)
        End If

        dpP0.X = DartPt1.X - udtSetting.FacingWidth + 0.5
        dpP0.Y = CfWaistPt.Y - 1 ' was 1.5
        gsPieceName = "Side Front Facing"
        DrawText(dpP0, 131)

        ' CF Yoke facing
        gActiveCAD.SetLayer(-1, 129)
        gActiveCAD.SetColor(-1, colFacingFront)
        FilledCircleMarking(DartPt1)

        dpP0.X = RDart1.X - FacingWid
        dpP0.Y = RDart1.Y
        dpP1.X = RDart1.X - FacingWid
        dpP1.Y = DartPt1.Y + 1
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP1, DartPt1)

        If udtStyle.LWaist = 2 Then   ' Sailor method
            ' Draw CF facing
            dpP0.X = RDart1.X - FacingWid
            dpP0.Y = RDart1.Y
            AddLineBP(dpP0, CfWaistPt)

            ' Overwrites FMidHip with the point FacingWidth down the centre front line, so later
            ' uses in this routine get the facing point.
            Locate(CfWaistPt, FMidHip, udtSetting.FacingWidth, FMidHip)
            AddLineBP(CfWaistPt, FMidHip)
            dpP0.X = RDart1.X + 1
            dpP0.Y = FMidHip.Y
            AddLineBP(FMidHip, dpP0)

            dpP0.X = RDart1.X + 1
            dpP0.Y = FMidHip.Y
            dpP1.X = RDart1.X + 1
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)
        Else
            dpP0.X = RDart1.X - FacingWid
            dpP0.Y = RDart1.Y
            dpP1.X = RDart1.X + 1
            dpP1.Y = CfWaistPt.Y
            AddLineBP(dpP0, dpP1)

            dpP0.X = RDart1.X + 1
            dpP0.Y = CfWaistPt.Y
            dpP1.X = RDart1.X + 1
            dpP1.Y = DartPt1.Y - 1
            AddLineBP(dpP0, dpP1)
        End If

        LegLength = LINELENGTH(CfWaistPt, RDart1)
        ' These two short lines close the bottom of the centre front facing, stepping from 1 unit
        ' right of the dart line back to the dart line.
        dpP0.X = RDart1.X + 1
        dpP0.Y = DartPt1.Y - 1
        dpP1.X = RDart1.X
        dpP1.Y = DartPt1.Y - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = RDart1.X
        dpP0.Y = DartPt1.Y
        dpP1.X = RDart1.X
        dpP1.Y = DartPt1.Y - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = CfWaistPt.X - 3
        dpP0.Y = CfWaistPt.Y - 1 ' was 1.5
        gsPieceName = "Facing Front"
        DrawText(dpP0, 129)

        'Seams
        If udtSetting.SeamAll > 0 Then AddSeams(129, colFacingFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
        If udtSetting.SeamAll > 0 Then AddSeams(109, colLSFront, True)

        dpP0.X = 17
        dpP0.Y = 8
        ' The two facings are offset by different amounts so they don't overlap each other or the
        ' front.
        SeparatePieces(131, dpP0)

        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(129, dpP0)

        Select Case udtStyle.LWaist
            ' LWaist 2 uses the drawn facings instead, so no waistband is made for it.
            Case 1, 4
                SailorWaistband(CfFacingLn, WfSofarc)
        End Select

    Catch ex As Exception
        ' The error is reported under the name of the current method.
        Dim st As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
        GeneralError(st, ex)
    End Try
    End Sub

End Module
