' Drafts three back skirt pieces on CAD layers 114, 113 and 112 ("Center Back", "Skirt Side Back",
' "Skirt Back"), starting from the dart points, hemline and seams that the shared helpers compute
' first. FlareDepth chooses where each gore edge stops following the body and starts to splay at
' dAngle, an angle derived from HemFlare / 5. Points such as FH, FSideHem, SideBackHem and
' BCenterHem keep their Y values from one section into the next, so the three sections must run in
' this order. Along the way the method totals the back waist into gdBWaistLength and the three hem
' arcs into gdBHemline, then optionally adds seams and moves the pieces apart.
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports DevExpress.Spreadsheet
Imports DevExpress.XtraSpreadsheet
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraEditors

Partial Module modSkirtsGored

    Friend Sub FlaredTenGoredSkirtBack()

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' Only garment types 3 and 8 load dimensions here; any other value leaves the waist, hip
        ' and dart points as they already were.
        Select Case giGarmentType

            Case Is = 3
                Call GetDressSkirtDimensions(FSideWaist:=FSideWaist, BSideWaist:=BSideWaist, CfWaistPt:=CfWaistPt, CbWaistPt:=CbWaistPt, FSideHip:=FSideHip, BSideHip:=BSideHip, FWaist:=FWaist, BWaist:=BWaist, FCwd:=FCwd, BCwd:=BCwd, FDart:=FDart, BDart:=BDart)

            Case Is = 8
                Call GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

        End Select
        ' The dart points, hemline and back seams must exist before any gore edge below is drawn,
        ' because each edge starts from RDart/LDart/DartPt and ends near CbHem or BSideHem.
        Call CalcTwoBackSkirtDartPoints(RDart1, LDart1, DartPt1, RDart2, LDart2, DartPt2)
        Call CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        Call SkirtBackSeams(CbWaistPt, CbHem)

        gActiveCAD.SetLayer(-1, 114)
        gActiveCAD.SetColor(-1, colLSSBack)

        ' Y = 0 is the starting hem level for these points; later sections only reassign X, so
        ' this Y carries through.
        BCenterHem.X = DartPt2.X
        BCenterHem.Y = 0
        SideBackHem.X = DartPt2.X
        SideBackHem.Y = 0

        Dim FSideHem As Point2d
        Dim FH As Point2d
        Dim DC1 As Point2d
        Dim DC2 As Point2d
        ' DC2 is the bottom of the dart-line edge, first placed at the hem height that
        ' CalcBackSkirtHemline gave BSideHem.
        DC2.X = DartPt2.X
        DC2.Y = BSideHem.Y

        If udtSetting.FlareDepth = 0 Then 'no flare 
            FH.X = DartPt2.X
            FH.Y = DartPt2.Y
            FSideHem.X = BSideWaist.X
            FSideHem.Y = BSideWaist.Y
            dpP1.X = BSideWaist.X
            dpP1.Y = DC2.Y

            ' The angle comes from a fifth of HemFlare, e.g. HemFlare 2.5 passes 0.5 to INCHtoRAD.
            dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 5)
            Call AddLineBP(RDart2, DartPt2)

            Call FilledCircleMarking(DartPt2)

            LegLength = LINELENGTH(BSideHip, BSideWaist)
            LinePt(BSideWaist, BSideHip, LegLength, dAngle, BSideHem)

            ' Trims the side seam to SkirtFinLength minus SsDrop, e.g. 24 - 0.5 gives 23.5 from
            ' BSideWaist.
            Locate(BSideWaist, BSideHem, udtSetting.SkirtFinLength - udtSetting.SsDrop, BSideHem)

            Call AddLineBP(BSideWaist, BSideHem)


            LegLength = LINELENGTH(FH, DC2)
            ' The dart-side edge uses -dAngle, so it splays the opposite way from the side seam
            ' and the gore widens toward the hem.
            LinePt(FH, DC2, LegLength, -(dAngle), DC2)
            Call AddLineBP(FH, DC2)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'Flare is greater than 0 but less than side hip
            FH.X = DartPt2.X
            FH.Y = DartPt2.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25

            ' FSideHem is found on the waist-to-hip curve at FlareDepth; dpP1 is offset 0.25 in Y
            ' from the hip to act as the curve's middle point.
            Call LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, FSideHem)
            dpP1.X = FSideHem.X
            dpP1.Y = FSideHem.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, FSideHem)
            dpP1.X = FSideHem.X
            dpP1.Y = DC2.Y


            ' The flare starts at FSideHem rather than the waist, so only the part below
            ' FlareDepth is angled.
            dAngle = INCHtoRAD(FSideHem, dpP1, udtSetting.HemFlare / 5) 'flare angle for side seam
            LegLength = LINELENGTH(FSideHem, dpP1)
            LinePt(FSideHem, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(FSideHem, BSideHem)


            Call AddLineBP(RDart2, DartPt2)

            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then  ' just add the line to the dart point patch is implied
                FH.X = DartPt2.X
                FH.Y = DartPt2.Y

                LegLength = LINELENGTH(FH, DC2)
                LinePt(FH, DC2, LegLength, -dAngle, DC2)
                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(FH, DC2)
                Call FilledCircleMarking(DartPt2)

            Else  ' just add the line to the dart point, patch is implied
                FH.X = DartPt2.X
                FH.Y = DartPt2.Y

                LegLength = LINELENGTH(FH, DC2)
                LinePt(FH, DC2, LegLength, -dAngle, DC2)
                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(FH, DC2)
                Call FilledCircleMarking(DartPt2)
            End If

        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then
            FH.X = DartPt2.X
            ' This Y is replaced in both inner branches below; only FH.X = DartPt2.X survives from
            ' here.
            FH.Y = -udtSetting.LFDartLength

            FSideHem.X = BSideHip.X
            FSideHem.Y = BSideHip.Y
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = DC2.Y

            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 5) 'flare angle for side seam
            LegLength = LINELENGTH(BSideHip, dpP1)
            LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(BSideHip, BSideHem)
            If udtSetting.FlareDepth >= udtSetting.LBDartLength Then  ' just add the line to the dart point patch is implied
                FH.X = DartPt2.X
                FH.Y = BSideHip.Y

                LegLength = LINELENGTH(FH, DC2)
                LinePt(FH, DC2, LegLength, -dAngle, DC2)
                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(DartPt2, FH)
                Call AddLineBP(FH, DC2)
                Call FilledCircleMarking(DartPt2)
            Else  ' just add the line to the dart point, patch is implied
                FH.Y = DartPt2.Y
                LegLength = LINELENGTH(FH, DC2)
                LinePt(FH, DC2, LegLength, -dAngle, DC2)
                Call AddLineBP(RDart2, DartPt2)
                Call AddLineBP(FH, DC2)
                Call FilledCircleMarking(DartPt2)

            End If

        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then  'Greater Then Flare Depth
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            Call AddArcBP(BSideWaist, dpP1, BSideHip)
            ' FSideHem sits on the straight seam below the hip by the excess depth, e.g.
            ' FlareDepth 9 and HipDepth 7 place it 2 below BSideHip.
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FSideHem)
            Call AddLineBP(BSideHip, FSideHem)
            dpP1.X = FSideHem.X
            dpP1.Y = DC2.Y

            dAngle = INCHtoRAD(FSideHem, dpP1, udtSetting.HemFlare / 5) 'flare angle for side seam
            LegLength = LINELENGTH(FSideHem, dpP1)
            LinePt(FSideHem, dpP1, LegLength, dAngle, BSideHem)
            Call AddLineBP(FSideHem, BSideHem)
            Call AddLineBP(RDart2, DartPt2)
            Call FilledCircleMarking(DartPt2)

            FH.X = DartPt2.X
            ' FH takes the flare-start height so the dart edge drops straight to that level before
            ' it angles out.
            FH.Y = FSideHem.Y

            Call AddLineBP(DartPt2, FH)
            LegLength = LINELENGTH(FH, DC2)
            LinePt(FH, DC2, LegLength, -dAngle, DC2)
            Call AddLineBP(FH, DC2)
        End If

        ' DC1 keeps the final FH of this section for DrawFlaredPrincessPanelBackHemline, since FH
        ' is reused below.
        DC1.X = FH.X
        DC1.Y = FH.Y

        dpP1.X = DC2.X + 3#
        dpP1.Y = 0
        Call DrawHemline(BSideHem, DC2)

        ' dSideHemLength holds this piece's hem arc; it is added into gdBHemline at the end.
        dSideHemLength = LENGTHOFARC(BSideHem, dpP1, DC2)

        dpP1.X = RDart2.X + 0.25
        dpP1.Y = RDart2.Y - 0.05
        Call AddLineBP(RDart2, BSideWaist)
        ' gdBWaistLength is assigned here, not added to, so any earlier value is discarded; the
        ' side-back waist segment is added later.
        gdBWaistLength = BCwd + LENGTHOFARC(RDart2, dpP1, BSideWaist)

        dpP0.X = RDart2.X + 1.0
        dpP0.Y = RDart1.Y - 2
        dpP1.X = RDart2.X + 1.0
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = RDart2.X + 0.5
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Center Back"
        Call DrawText(dpP0, 114)

        gActiveCAD.SetLayer(-1, 113)
        gActiveCAD.SetColor(-1, colLSBack)

        ' Resets the hem X positions for the side-back piece while keeping Y = 0 as the hem level.
        SideBackHem.X = DartPt1.X
        SideBackHem.Y = 0
        BPanelHem.X = DartPt2.X
        BPanelHem.Y = 0

        ' Only this branch recomputes dAngle. The other two reuse the center-back value, and they
        ' also use LBDartLength rather than HipDepth as the limit.
        If udtSetting.FlareDepth = 0 Then  'no flare 
            FH.X = DartPt1.X
            FH.Y = DartPt1.Y
            FSideHem.X = BSideWaist.X
            FSideHem.Y = BSideWaist.Y

            dpP1.X = DartPt2.X
            dpP1.Y = BPanelHem.Y

            dAngle = INCHtoRAD(DartPt2, dpP1, udtSetting.HemFlare / 5) 'flare angle for side seam

            Call AddLineBP(RDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)
            Call AddLineBP(LDart2, DartPt2)
            Call FilledCircleMarking(DartPt2)

            ' The panel edge from DartPt2 gets +dAngle and the edge from DartPt1 gets -dAngle, so
            ' the piece flares on both sides.
            LegLength = LINELENGTH(BPanelHem, DartPt2)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)
            Call AddLineBP(DartPt2, BPanelHem)
            LegLength = LINELENGTH(FH, SideBackHem)
            LinePt(FH, SideBackHem, LegLength, -dAngle, SideBackHem)
            Call AddLineBP(FH, SideBackHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then 'Flare is greater than 0 but less than side back dart

            Call AddLineBP(RDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)

            Call AddLineBP(LDart2, DartPt2)
            Call FilledRectangleMarking(DartPt2)
            LegLength = LINELENGTH(DartPt1, SideBackHem)
            LinePt(DartPt1, SideBackHem, LegLength, -dAngle, SideBackHem)

            LegLength = LINELENGTH(DartPt2, BPanelHem)
            LinePt(DartPt2, BPanelHem, LegLength, dAngle, BPanelHem)

            Call AddLineBP(DartPt1, SideBackHem)
            Call AddLineBP(DartPt2, BPanelHem)


        Else  'Greater Than Flare Distance
            ' FH.Y and FSideHem.Y keep their values from the center-back section, so the straight
            ' drops end at the same flare height as that piece.
            FH.X = DartPt1.X
            FSideHem.X = DartPt2.X
            FSideHem.Y = FSideHem.Y

            Call AddLineBP(RDart1, DartPt1)
            Call FilledRectangleMarking(DartPt1)
            Call AddLineBP(LDart2, DartPt2)
            Call FilledRectangleMarking(DartPt2)

            Call AddLineBP(DartPt1, FH)

            SideBackHem.X = FH.X
            SideBackHem.Y = SideBackHem.Y

            LegLength = LINELENGTH(FH, SideBackHem)
            LinePt(FH, SideBackHem, LegLength, -dAngle, SideBackHem)
            Call AddLineBP(FH, SideBackHem)

            Call AddLineBP(DartPt2, FSideHem)
            BPanelHem.X = FSideHem.X

            LegLength = LINELENGTH(FSideHem, BPanelHem)
            LinePt(FSideHem, BPanelHem, LegLength, dAngle, BPanelHem)
            Call AddLineBP(FSideHem, BPanelHem)
        End If

        dpP1.X = SideBackHem.X + 3#
        dpP1.Y = 0
        Call DrawHemline(BPanelHem, SideBackHem)
        ' dCenterHemLength is the side-back hem arc, later summed into gdBHemline.
        dCenterHemLength = LENGTHOFARC(BPanelHem, dpP1, SideBackHem)

        dpP1.X = RDart1.X + 0.25
        dpP1.Y = RDart1.Y - 0.05
        Call AddLineBP(RDart1, LDart2)
        ' Adds the side-back waist arc to the total started above.
        gdBWaistLength = gdBWaistLength + LENGTHOFARC(RDart1, dpP1, LDart2)

        dpP0.X = LDart2.X - 1.0
        dpP0.Y = LDart2.Y - 2
        dpP1.X = LDart2.X - 1.0
        dpP1.Y = BSideHem.Y + 2
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = LDart2.X - 0.5
        dpP0.Y = CbWaistPt.Y - 4

        gsPieceName = "Skirt Side Back"
        Call DrawText(dpP0, 113)

        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ' The waist edge here is CbWaistPt to LDart1 only.
        Call AddLineBP(CbWaistPt, LDart1)

        If udtSetting.FlareDepth = 0 Then  'no flare 'draw a line from waist to dart point
            Call AddLineBP(LDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)

            ' BCenterHem.Y is still the 0 set at the start, so only its X moves under the dart
            ' point.
            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y

            LegLength = LINELENGTH(DartPt1, BCenterHem)
            ' This uses whatever dAngle was last computed, which is the side-back value only when
            ' FlareDepth is 0.
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)

            Call AddLineBP(DartPt1, BCenterHem)

        ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then
            Call AddLineBP(LDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)

            BCenterHem.X = DartPt1.X
            BCenterHem.Y = BCenterHem.Y

            LegLength = LINELENGTH(DartPt1, BCenterHem)
            LinePt(DartPt1, BCenterHem, LegLength, dAngle, BCenterHem)

            Call AddLineBP(DartPt1, BCenterHem)

        Else  'Greater then Flare Depth

            Call AddLineBP(LDart1, DartPt1)
            Call FilledCircleMarking(DartPt1)

            FH.X = DartPt1.X
            ' FH keeps the Y from the center-back section, so this edge drops straight to the same
            ' flare height before angling.
            FH.Y = FH.Y

            Call AddLineBP(DartPt1, FH)

            BCenterHem.X = FH.X
            BCenterHem.Y = BCenterHem.Y

            LegLength = LINELENGTH(FH, BCenterHem)
            LinePt(FH, BCenterHem, LegLength, dAngle, BCenterHem)

            Call AddLineBP(FH, BCenterHem)

        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        Call DrawHemline(CbHem, BCenterHem)
        ' gdBHemline is the full back hem: this piece's arc plus the other two stored arcs plus
        ' gdBHemlineExt.
        gdBHemline = LENGTHOFARC(CbHem, dpP1, BCenterHem) + dSideHemLength + dCenterHemLength + gdBHemlineExt

        ' The label sits one unit in from the body width on the negative X side, e.g. gdBodyWidth
        ' 10 places it at X = -9.
        dpP0.X = -(gdBodyWidth - 1.0)
        dpP0.Y = CbWaistPt.Y - 4
        gsPieceName = "Skirt Back"
        Call DrawText(dpP0, 112)

        ' The seam hemline and AddSeams run only when SeamAll is positive; otherwise the pieces
        ' stay without seam allowance.
        If udtSetting.SeamAll > 0 Then
            Call DrawFlaredPrincessPanelBackHemline(CbHem, DartPt1, DartPt1, FSideHem, DC1, BCenterHem, SideBackHem, BSideHem, BPanelHem, DC2)
        End If
        If udtSetting.SeamAll > 0 Then
            Call AddSeams(112, colLBack, True)
            Call AddSeams(113, colLSBack, True)
            Call AddSeams(114, colLSSBack, True)
        End If

        ' Each layer is moved by its own X offset (-30, -40, -50) so the three pieces no longer
        ' overlap.
        dpP0.X = -30.0
        dpP0.Y = 0
        Call SeparatePieces(114, dpP0)

        dpP0.X = -40.0
        dpP0.Y = 0
        Call SeparatePieces(113, dpP0)

        dpP0.X = -50.0
        dpP0.Y = 0
        Call SeparatePieces(112, dpP0)

    End Sub

End Module
