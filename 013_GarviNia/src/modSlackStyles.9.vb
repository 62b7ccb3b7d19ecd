' Drafts pant pattern pieces onto the active CAD drawing: a pull-on front with a separate inset
' panel, a wrap-pants tie, and box-pleat slack fronts and backs. Each piece routine picks a layer
' and colour on gActiveCAD. Every routine except the tie then calls GetPantDimensions, the front
' or back length routine and the knee-line routine, in that order, so the shared module-level
' points are filled before any line is drawn from them. The scratch points dpP0 and dpP1 and the
' LegLength variable are reused from step to step, so each value is used before it is overwritten.
' Measurements such as waist, crotch and knee widths are written to globals as their lines are
' drawn, and AddSeams is called for a layer only once its outline is finished.
#Region "Imports"
Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.Ribbon
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraNavBar
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGauges.Core.Base
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraTreeList.Columns
Imports FocusedTextBox
Imports DevExpress.XtraBars.Alerter
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraReports.UI
Imports DevExpress.Data.ODataLinq.Helpers
Imports DevExpress.CodeParser
Imports DevExpress.XtraExport
Imports DevExpress.XtraCharts
Imports DevExpress.XtraNavBar.ViewInfo
Imports DevExpress.Utils
Imports DevExpress.Utils.Design
Imports DevExpress.PivotGrid.PrintLayout.Native
Imports DevExpress.Utils.Drag
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraGrid.Views.Layout.ViewInfo
Imports System.Drawing.Drawing2D
#End Region
Partial Module modSlackStyles
#Region "Public Functions"
#End Region

#Region "Pull On Pants"

    ''' <summary>
    ''' Draws two pieces: an inset panel on layer 131 running from the waist down to the yoke depth,
    ''' and the front leg on layer 108 that starts at the panel's curved lower edge.
    ''' </summary>
    Friend Sub PullOnPantsInsetPanelFront()
        '***********************************************************
        'Last Update: 11/18/2018
        '***********************************************************
        Dim dpP2 As Point2d, dpMidHip As Point2d
        Try
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            Select Case udtStyle.LWaist
                Case 3
                    FSideWaist.X = FSideHip.X
            End Select
            ' The yoke depth is held above the hip depth, and the clamped value is written back
            ' into udtSetting. Example: HipDepth 8 and LYokeDepth 9 leave LYokeDepth at 7.
            If udtSetting.LYokeDepth > udtSetting.HipDepth Then
                udtSetting.LYokeDepth = udtSetting.HipDepth - 1
            End If
            ' LegLength here is the centre-front drop from the waist to the mid hip, not a leg
            ' measure. It decides where the panel bottom can go.
            LegLength = LINELENGTH(CfWaistPt, FMidHip)

            ' The panel bottom at centre front and the distance passed to Locate along the side
            ' are always 2 apart. Example: LegLength 10 and yoke 4 put dpMidHip 4 below the waist
            ' with a side distance of 2. With a yoke of 12, dpMidHip sits 9.5 below the waist and
            ' the side distance is 7.5.
            If LegLength > udtSetting.LYokeDepth Then
                dpMidHip.X = 0
                dpMidHip.Y = CfWaistPt.Y - udtSetting.LYokeDepth
                Call Locate(FSideWaist, FSideHip, udtSetting.LYokeDepth - 2, dpP2)
            Else
                dpMidHip.X = 0
                dpMidHip.Y = CfWaistPt.Y - (LegLength - 0.5)
                Call Locate(FSideWaist, FSideHip, LegLength - 2.5, dpP2)
            End If
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)
            FSideWaist.X = FSideHip.X
            ' The centre-front line just drawn is fetched with Last. It is tagged as the mirror
            ' line only when Last reports success.
            DrawCF(CfWaistPt, dpMidHip)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            DrawMarkings(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            '------DRAW Front Hemline Seam & Hip Side Seam Line
            Dim sHem As Double
            ' The casing rises above the waist by twice the waistband width plus the seam
            ' allowance and 0.125. Example: a waistband of 1.5 and a seam of 0.625 give 3.75.
            sHem = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll + 0.125
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y
            dpP1.X = CfWaistPt.X
            dpP1.Y = CfWaistPt.Y + sHem
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = CfWaistPt.X
            dpP0.Y = CfWaistPt.Y + sHem
            ' The casing's side edge is pulled in by SeamAll from the side hip X.
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = CfWaistPt.Y + sHem
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = FSideHip.X - udtSetting.SeamAll
            dpP0.Y = CfWaistPt.Y + sHem
            dpP1.X = FSideHip.X - udtSetting.SeamAll
            dpP1.Y = FSideWaist.Y
            DrawHemlineSeam(dpP0, dpP1)

            ' The panel's lower edge is the side line down to dpP2, then an arc from dpMidHip that
            ' bulges 0.25 toward -X.
            AddLineBP(FSideWaist, dpP2)
            dpP0.X = dpMidHip.X - 0.25
            dpP0.Y = dpMidHip.Y
            AddArcBP(dpMidHip, dpP0, dpP2)
            ' When seams are on, the centre front is extended below the panel by the seam
            ' allowance before seams are added to layer 131.
            If udtSetting.SeamAll > 0 Then
                dpP0.X = 0
                dpP0.Y = dpMidHip.Y - udtSetting.SeamAll
                DrawCF(dpMidHip, dpP0)
                AddSeams(131, colYFront, True)
            End If

            'draw side seam hip line
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ' The same lower-edge arc is drawn again on the front layer, so the front piece and
            ' the panel share one seam line.
            AddLineBP(dpP2, FSideHip)
            dpP0.X = dpMidHip.X - 0.25
            dpP0.Y = dpMidHip.Y
            AddArcBP(dpMidHip, dpP0, dpP2)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            FilledRectangleMarking(FSideHip)

            '---- drawing kneeline
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            '---- draw the vertical grainline
            dpP0.X = FSideHip.X + FGrain
            dpP0.Y = FSideHip.Y
            dpP1.X = FSideHip.X + FGrain
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            ' The crotch curve and the short line from dpMidHip to FMidHip close the front's
            ' centre edge below the panel.
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)

            AddLineBP(dpMidHip, FMidHip)

            '---- call sub to draw the inseam and outseam lines w/hemline
            Call DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)
            '------DRAW HEMLINE
            If udtStyle.PantsHemline = 5 Then
                Select Case udtStyle.PantLegStyle
                    Case 2
                        dpP0.X = FSideHip.X
                        dpP0.Y = FSideHip.Y - (1 + udtSetting.HipShape)
                        dpP1.X = FCrotchExt - 0.75
                        dpP1.Y = FCrotchPt.Y - FCrotchExt
                        Call RolledCuff(dpP0, Ss, dpP1, Inseam)
                    Case 1, 4
                        ' Only dpP0 is passed to StraightLegRolledCuff. Its Y is the knee depth
                        ' below the side waist, raised by SsDrop.
                        dpP0.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP0.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        dpP1.X = FSideHip.X + FGrain + (FHem / 2) + udtSetting.KneeCir
                        dpP1.Y = FSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop
                        StraightLegRolledCuff(dpP0, Ss, Inseam)
                End Select
            Else
                Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)
            End If

            If udtMeas.SeatedFigure Then Call DrawPantsCrotchTuck(FMidHip, FSideHip)
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 1
            gsPieceName = "Inset Panel"
            Call DrawText(dpP0, 131)
            dpP0.X = -4
            dpP0.Y = dpMidHip.Y - 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)
            dpP0.X = 0
            dpP0.Y = 3
            ' The panel layer is passed to SeparatePieces with an offset of (0, 3).
            Call SeparatePieces(131, dpP0)
            Exit Sub
        Catch ex As Exception
            ' The method name is looked up at run time and passed to GeneralError.
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub


#End Region

#Region "Pull On Pants Fronts"


    ''' <summary>
    ''' Draws the tie as a plain rectangle with no leg points. It has no Try block, so exceptions
    ''' reach the caller.
    ''' </summary>
    Friend Sub WrapPantsTie()
        Dim dWidth As Double, dHip As Double, Hip As Double, sWaistband As Double
        Dim dpPt1 As Point2d, dpPt2 As Point2d
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        Call GetHip(Hip, dHip)
        ' The tie length is twice the hip plus its ease. Example: Hip 10 and dHip 1 give a
        ' rectangle 22 long and one waistband width high.
        dWidth = (Hip + dHip) * 2
        sWaistband = udtSetting.WaistbandWidth
        'draw rectangle
        dpPt1.X = 0
        dpPt1.Y = sWaistband
        dpPt2.X = 0
        dpPt2.Y = 0
        AddLineBP(dpPt1, dpPt2)
        dpPt1.X = 0
        dpPt1.Y = sWaistband
        dpPt2.X = dWidth
        dpPt2.Y = sWaistband
        AddLineBP(dpPt1, dpPt2)
        dpPt1.X = dWidth
        dpPt1.Y = sWaistband
        dpPt2.X = dWidth
        dpPt2.Y = 0
        AddLineBP(dpPt1, dpPt2)
        dpPt1.X = 0
        dpPt1.Y = 0
        dpPt2.X = dWidth
        dpPt2.Y = 0
        AddLineBP(dpPt1, dpPt2)
        'draw text
        dpPt1.X = dWidth / 2
        dpPt1.Y = 1
        gsPieceName = "Pattern: Wrap Pants Tie"
        DrawTextToAngle(dpPt1, 0)
        dpPt1.X = dWidth / 2
        dpPt1.Y = dpPt1.Y - 0.375
        gsPieceName = "Cut 4"
        DrawTextToAngle(dpPt1, 0)
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, False)
        End If
        ' The tie layer is passed an offset of minus its own length in X, and the side seam plus 4
        ' in Y.
        dpPt1.X = -((Hip + dHip) * 2)
        dpPt1.Y = (gdSideseam + 4)
        SeparatePieces(131, dpPt1)
    End Sub
#End Region
#Region "Box Pleat Slacks"
    ''' <summary>
    ''' Widens a plain slack front by one box pleat placed at the front dart. The pleat's second
    ''' fold is the dart shifted toward the side by the pleat width.
    ''' </summary>
    Friend Sub BoxPleatSlacks()
        'Last Update 11/18/2018
        Try
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
            SlackFrontPantLength(Ss, Inseam)
            GetFrontKneeLine(FSideWaist, FSideHip, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
            CalcOneFrontPantDartPoint(RDart1, LDart1, DartPt1)
            Dim dWidth As Double
            ' dWidth is the full pleat take-up. Example: PleatWidth 1 gives 2, and the pleat
            ' centre falls 1 from the dart.
            dWidth = (udtSetting.PleatWidth * 2)
            ' The side waist, side hip and side-seam hem points move by dWidth in -X, the same
            ' direction the pleat fold is offset, so the piece grows by the pleat.
            FSideWaist.X = FSideWaist.X - dWidth
            FSideHip.X = FSideHip.X - dWidth
            Ss.X = Ss.X - dWidth
            AddLineBP(CfWaistPt, RDart1)
            LegLength = LINELENGTH(CfWaistPt, RDart1)

            AddLineBP(RDart1, DartPt1)
            dpP1.X = DartPt1.X
            dpP1.Y = Ss.Y
            ' The fold markings run from the dart point down to the hem level at Ss.Y.
            DrawMarkings(DartPt1, dpP1)
            dpP0.X = DartPt1.X - dWidth
            dpP0.Y = DartPt1.Y
            dpP1.X = LDart1.X - dWidth
            dpP1.Y = LDart1.Y
            AddLineBP(dpP0, dpP1)
            '----- bottom pleat
            dpP0.X = DartPt1.X - dWidth
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - dWidth
            dpP1.Y = Ss.Y
            DrawMarkings(dpP0, dpP1)
            '----- Pleat center line
            dpP0.X = DartPt1.X - (dWidth / 2)
            dpP0.Y = DartPt1.Y
            dpP1.X = DartPt1.X - (dWidth / 2)
            dpP1.Y = Ss.Y
            DrawPleatCenter(dpP0, dpP1)


            dpP0.X = DartPt1.X - dWidth
            dpP0.Y = DartPt1.Y
            ' A short line joins the shifted dart point to the original one, closing the pleat at
            ' its tip.
            AddLineBP(dpP0, DartPt1)
            dpP0.X = LDart1.X - dWidth
            dpP0.Y = LDart1.Y
            AddLineBP(dpP0, FSideWaist)
            gdFWaistLength = LegLength + LINELENGTH(dpP0, FSideWaist)

            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            ' The side curve from waist to hip passes through a point 0.25 above the side hip.
            AddArcBP(FSideWaist, dpP1, FSideHip)
            FilledRectangleMarking(FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y - (1 + udtSetting.HipShape)
            AddLineBP(FSideHip, dpP1)
            If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
                Call DrawKneeline(InseamAtKnee, SsAtKnee)
                gdFKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
            End If
            '---- draw the vertical grainline
            dpP0.X = CfWaistPt.X - 1
            dpP0.Y = FSideHip.Y
            dpP1.X = CfWaistPt.X - 1
            dpP1.Y = Ss.Y + 2
            DrawGrainline(dpP0, dpP1)
            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            ' LegLength is reused for the crotch arc length, which is added to the straight
            ' centre-front drop for gdFCrotchLength.
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)

            ' With closure 9 the centre front is only marked, not cut. CutOnFlyFront is then
            ' called after the hemline is drawn.
            Select Case udtStyle.LClosure
                Case 9
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select
            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            If udtStyle.LClosure = 21 Then
                Call FrontSideButtonClosure(CfWaistPt, FSideWaist, FSideHip)
            End If

            Call DrawPantsFrontSSInseam(FSideHip, FCrotchExt, FCrotchPt, FGrain, FHem, Ss, Inseam, SsAtKnee.Y)
            Call DrawPantsFrontHemline(Ss, FSideHip, FSideWaist, Inseam)

            If udtStyle.LClosure = 9 Then CutOnFlyFront(CfWaistPt, FMidHip)

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The label sits halfway along the side hip X and one unit below the front dart
            ' length.
            dpP0.X = FSideHip.X / 2
            dpP0.Y = CfWaistPt.Y - (udtSetting.LFDartLength + 1)
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 108)

            Exit Sub
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors the box-pleat front for the back on layer 112. The side points move in +X, and
    ''' LDart1 is the dart leg on the centre-back side. There is no Try block here.
    ''' </summary>
    Friend Sub BoxPleatSlacksBack()
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch,
                FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)
        CalcOneBackPantDartPoint(RDart1, LDart1, DartPt1)
        Dim dWidth As Double
        dWidth = (udtSetting.PleatWidth * 2)
        BSideWaist.X = BSideWaist.X + dWidth
        BSideHip.X = BSideHip.X + dWidth
        Ss.X = Ss.X + dWidth
        ' The dart tip depth is reset from LBDartLength below the centre-back waist, replacing the
        ' Y from CalcOneBackPantDartPoint.
        DartPt1.Y = CbWaistPt.Y - udtSetting.LBDartLength
        AddLineBP(CbWaistPt, LDart1)
        ' As on the front, gdBWaistLength is the centre back to the dart, plus the span from the
        ' shifted right dart leg to the side. The pleat take-up is left out.
        LegLength = LINELENGTH(CbWaistPt, LDart1)
        AddLineBP(LDart1, DartPt1)
        dpP1.X = DartPt1.X
        dpP1.Y = Ss.Y
        DrawMarkings(DartPt1, dpP1)
        dpP0.X = DartPt1.X + dWidth
        dpP0.Y = DartPt1.Y
        dpP1.X = RDart1.X + dWidth
        dpP1.Y = RDart1.Y
        AddLineBP(dpP0, dpP1)
        '----- bottom pleat
        dpP0.X = DartPt1.X + dWidth
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + dWidth
        dpP1.Y = Ss.Y
        DrawMarkings(dpP0, dpP1)
        '----- Pleat center line
        dpP0.X = DartPt1.X + (dWidth / 2)
        dpP0.Y = DartPt1.Y
        dpP1.X = DartPt1.X + (dWidth / 2)
        dpP1.Y = Ss.Y
        DrawPleatCenter(dpP0, dpP1)

        dpP0.X = DartPt1.X + dWidth
        dpP0.Y = DartPt1.Y
        AddLineBP(dpP0, DartPt1)
        dpP0.X = RDart1.X + dWidth
        dpP0.Y = RDart1.Y
        AddLineBP(dpP0, BSideWaist)
        gdBWaistLength = LegLength + LINELENGTH(dpP0, BSideWaist)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y + 0.25
        AddArcBP(BSideWaist, dpP1, BSideHip)
        FilledRectangleMarking(BSideHip)
        dpP1.X = BSideHip.X
        dpP1.Y = BSideHip.Y - (1 + udtSetting.HipShape)
        AddLineBP(BSideHip, dpP1)
        dpP0.X = CbWaistPt.X + 1 'center back
        dpP0.Y = BSideHip.Y
        dpP1.X = CbWaistPt.X + 1 'center back
        dpP1.Y = Ss.Y + 2
        DrawGrainline(dpP0, dpP1)
        '---- drawing kneeline
        If udtSetting.PantsFinLength > (udtSetting.KneeDepth - gdCrotchDepth) Then
            Call DrawKneeline(InseamAtKnee, SsAtKnee)
            gdBKneeWidth = LINELENGTH(InseamAtKnee, SsAtKnee)
        End If
        ' LegLength is reused for the back crotch arc length, which goes into gdBCrotchLength.
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        If udtStyle.LClosure = 21 Then
            BackSideButtonClosure(CbWaistPt, BSideWaist, BSideHip)
        End If
        '---- call sub to draw the inseam and outseam lines w/hemline
        Call DrawPantsBackSSInseam(BSideHip, BCrotchExt, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee.Y)
        Call DrawPantsBackHemline(Ss, Inseam, BSideHip, BSideWaist)
        If udtSetting.SeamAll > 0 Then
            AddSeams(112, colLBack, True)
        End If

        ' The back label is placed from gdBodyWidth. The separation offset in X uses FSideHip,
        ' which was not shifted by the back pleat.
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Back"
        Call DrawText(dpP0, 112)
        dpP0.X = FSideHip.X - 6
        dpP0.Y = 0
        SeparatePieces(112, dpP0)
    End Sub

#End Region

End Module
