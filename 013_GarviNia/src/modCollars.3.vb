Option Strict Off
Option Explicit On

Imports CADEngineCameo.Interop
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors

Partial Module modCollars

    Friend Sub SportHood()
        Dim ftmpArc As Double
        Dim fBandLength As Double
        Dim fLegLen As Double
        Dim HoodLength As Double
        Dim i As Double
        Dim CfPt As modStructures.Point2d

        ftmpArc = 2
        i = 1
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)
        GetExtensions(FExtension, BExtension)

        'Find the Front Neck Pt
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25
        LocatePtArc(ShldNeckPt, dpP1, dpP2, gdFNeckLength, CfPt)
        CfStylePt.X = CfPt.X + 1
        CfStylePt.Y = CfPt.Y + udtSetting.CollarBandHeight
        'Find Back Neck Pt
        CbNeckPt.X = ShldNeckPt.X - 1
        CbNeckPt.Y = 0
        ' The center panel spans -HoodLength to +HoodLength, so its full width is twice
        ' gdBNeckLength - 1.
        HoodLength = gdBNeckLength - 1
        'find the Front CF Pt
        dpP0.X = i
        dpP0.Y = CfStylePt.Y / 2
        dpP1.X = CfPt.X
        dpP1.Y = CfStylePt.Y / 2
        ' Both points share the same Y, so this is just CfPt.X - i.
        LegLength = LINELENGTH(dpP0, dpP1)
        ' The side panel width is the band width minus the straight front leg and half the hood
        ' length. For example, gdBNeckLength 3, CfPt.X 7 and CollarBandWidth 12 give HoodLength 2,
        ' LegLength 6 and fBandLength 5. The center panel's side arcs then bulge 2.5 past
        ' ±HoodLength. A negative result bows them inward.
        fBandLength = udtSetting.CollarBandWidth - LegLength - (HoodLength / 2)

        'Add line from ShldPt to Back Neck Pt
        AddLineBP(CbNeckPt, ShldNeckPt)

        'Create Markings
        FilledRectangleMarking(ShldNeckPt)

        'Draw Front Arc
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = CbNeckPt.Y
        AddArcBP(ShldNeckPt, dpP1, CfPt)

        'Add the Armhole Closure
        dpP0.X = CfPt.X
        dpP0.Y = ftmpArc
        ' Closures 1, 2, 7 and 8 get the DrawCF closure here and the extension box further down.
        ' All other closures end in a plain line.
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8
                DrawCF(dpP0, CfPt)
            Case Else
                AddLineBP(dpP0, CfPt)
        End Select
        'Mark Armhole Button
        DrawDiamondMarking(CfPt)

        'Draw from the FtStyle Pt to the CfNeckPt
        dpP1.X = CfStylePt.X - i
        dpP1.Y = CfStylePt.Y / 2
        dpP2.X = CfPt.X
        dpP2.Y = ftmpArc
        AddArcBP(CfStylePt, dpP1, dpP2)

        'Add Cf Hood Button
        FilledCircleMarking(CfStylePt)

        'Draw from Cf Hood underlap to the Spread Pt
        dpP1.X = CfStylePt.X - 1 / 4
        dpP1.Y = CfStylePt.Y
        dpP2.X = i
        dpP2.Y = CfStylePt.Y / 2
        AddArcBP(CfStylePt, dpP1, dpP2)
        ' This replaces the straight-line LegLength with the length of the front arc. The straight
        ' value is used only for fBandLength, so this line must stay after that calculation.
        LegLength = LENGTHOFARC(CfStylePt, dpP1, dpP2)

        'Draw back arc
        dpP1.X = CbNeckPt.X
        dpP1.Y = 1 / 4
        dpP2.X = i
        dpP2.Y = CfStylePt.Y / 2
        AddArcBP(CbNeckPt, dpP1, dpP2)

        'Draw Back Marking
        RectangleMarking(CbNeckPt)

        'get the entire band length
        fLegLen = LegLength + LENGTHOFARC(CbNeckPt, dpP1, dpP2)
        'Draw Buttonholes
        Select Case udtStyle.UClosure
            Case 1, 2, 7, 8
                'Draw Buttonholes to the right of the button marking
                dpP0.X = CfPt.X
                dpP0.Y = ftmpArc
                ' The extension is a box FExtension wide, running from the closure height down to
                ' the front neck point.
                dpP1.X = CfPt.X + FExtension
                dpP1.Y = ftmpArc
                AddLineBP(dpP0, dpP1)

                dpP0.X = CfPt.X + FExtension
                dpP0.Y = ftmpArc
                dpP1.X = CfPt.X + FExtension
                dpP1.Y = CfPt.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = CfPt.X + FExtension
                dpP0.Y = CfPt.Y
                AddLineBP(dpP0, CfPt)
        End Select

        'Locate the Band Closure Button
        dpP1.X = CfPt.X - 1 / 2
        dpP1.Y = ftmpArc
        CircleMarking(dpP1)

        'Draw The Top Body
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)
        'Draw the Left Ver Lines and Arcs
        dpP0.X = -HoodLength
        dpP0.Y = 0
        dpP1.X = -(HoodLength + fBandLength / 2)
        dpP1.Y = fLegLen / 2
        dpP2.X = -HoodLength
        dpP2.Y = fLegLen
        AddArcBP(dpP0, dpP1, dpP2)
        ' Last is called straight after AddArcBP, so the handle taken is the one for this arc.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If
        'Draw the top hor lines
        dpP0.X = -HoodLength
        dpP0.Y = fLegLen
        dpP1.X = HoodLength
        dpP1.Y = fLegLen
        AddLineBP(dpP0, dpP1)

        'Mark the top hor lines
        FilledCircleMarking(dpP0)
        FilledCircleMarking(dpP1)
        'Draw the right ver lines and arcs
        dpP0.X = HoodLength
        dpP0.Y = fLegLen
        dpP1.X = HoodLength + fBandLength / 2
        dpP1.Y = fLegLen / 2
        dpP2.X = HoodLength
        dpP2.Y = 0
        AddArcBP(dpP0, dpP1, dpP2)

        'Draw Bottom Line
        dpP0.X = -HoodLength
        dpP0.Y = 0
        dpP1.X = HoodLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        RectangleMarking(dpP0)
        RectangleMarking(dpP1)
        'Place the grainline
        dpP0.X = 0
        dpP0.Y = fLegLen - 1
        dpP1.X = 0
        dpP1.Y = 1
        DrawGrainline(dpP0, dpP1)

        'Add text
        dpP0.X = gdBNeckLength
        dpP0.Y = 5
        gsPieceName = "Sport Hood"
        DrawText(dpP0, 116)
        'Add text
        dpP0.X = -1
        dpP0.Y = 5
        gsPieceName = "Sport Hood Center"
        DrawText(dpP0, 117)
        'Draw the top brim
        i = 3
        gActiveCAD.SetLayer(-1, 177)
        ' The brim is drafted on its own layer, 177, so it can be mirrored and moved without
        ' touching the hood pieces.
        gActiveCAD.SetColor(-1, colLtCollar)
        ' The target arc length is 1.5 times a quarter of the neck. For example, NeckCir 16 gives
        ' BrimLen 4 and an arc of 6.
        Dim BrimLen = udtMeas.NeckCir / 4
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -1 / 4
        dpP1.Y = 0
        dpP2.X = -(BrimLen + BrimLen / 2)
        dpP2.Y = 2 + 1 / 2
        LocatePtArc(dpP0, dpP1, dpP2, BrimLen + BrimLen / 2, P0)
        AddArcBP(dpP0, dpP1, P0)
        FilledCircleMarking(P0)
        dpP0.X = 0
        ' The inner brim edge starts i = 3 below the outer edge and meets it at the same point P0.
        dpP0.Y = -i
        dpP1.X = -1 / 4
        dpP1.Y = -i
        AddArcBP(dpP0, dpP1, P0)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -i
        ' Mirroring across the vertical line X = 0 completes the other half of the brim.
        MirrorPiece(177, dpP0, dpP1)
        DrawMarkings(dpP0, dpP1)
        'Add text
        dpP0.X = 0
        dpP0.Y = -1
        gsPieceName = "Visor Brim"
        DrawText(dpP0, 177)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
            AddSeams(117, colLCollar, True)
            AddSeams(177, colLtCollar, True)
        End If
        'Separate pieces
        dpP0.X = 20
        dpP0.Y = 0
        SeparatePieces(117, dpP0)
        dpP0.X = 35
        dpP0.Y = 10
        SeparatePieces(177, dpP0)
    End Sub
    Friend Sub FittedHood()
        Dim I0 As Double
        Dim fOpen As Double
        Dim dp0 As modStructures.Point2d
        Dim dp1 As modStructures.Point2d

        I0 = 1
        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Find the Front Neck Pt
        dpP0.X = gdBNeckLength
        ' dp1 has not been assigned yet, so its Y is 0. These guides match the ones SportHood uses
        ' for its front neck point.
        dpP0.Y = dp1.Y
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = dp1.Y
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25
        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, dp0)

        ' The CF line below ends at -fOpen, so the piece spans CollarBandWidth overall. For
        ' example, width 12 with dp0.X 7 gives fOpen 5.
        fOpen = udtSetting.CollarBandWidth - dp0.X

        'Determine the Exposed Band
        dp1.X = 0
        dp1.Y = 0
        Dim dp3 As modStructures.Point2d
        dp3.X = dp0.X
        ' dp3 sits directly above the front neck point, raised by the band height.
        dp3.Y = dp0.Y + udtSetting.CollarBandHeight

        'Draw from the Dart to the Shoulder
        Dim dp2 As modStructures.Point2d
        dp2.X = gdBNeckLength
        dp2.Y = dp1.Y
        AddLineBP(dp1, dp2)

        'Mark Shoulder
        FilledRectangleMarking(dp2)

        'Draw the Front Arc and Add the Open Closure
        dpP0.X = gdBNeckLength
        dpP0.Y = dp2.Y
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = dp2.Y
        AddArcBP(dpP0, dpP1, dp0)

        'Draw the CF Closure
        DrawCF(dp0, dp3)

        'Mark the Band Open Button
        DrawDiamondMarking(dp0)

        'Mark the Closure Marking
        dpP0.X = dp0.X - I0 / 2
        ' The closure button sits 1/2 behind the front neck point and 2 above it.
        dpP0.Y = dp0.Y + 2
        CircleMarking(dpP0)

        'Draw the Redivider Line
        dpP0.X = dp0.X
        dpP0.Y = dp3.Y
        dpP1.X = dp0.X * 1 / 2
        dpP1.Y = dp3.Y
        AddLineBP(dpP0, dpP1)

        'Draw the Cf
        dpP0.X = dp0.X * 1 / 2
        dpP0.Y = dp3.Y
        dpP1.X = dp0.X * 1 / 2 - 1 / 4
        dpP1.Y = dp3.Y
        dpP2.X = -fOpen
        dpP2.Y = dp3.Y / 2
        AddArcBP(dpP0, dpP1, dpP2)

        'Draw the Cf
        dpP1.X = -fOpen
        dpP1.Y = dp3.Y / 2
        AddLineBP(dp1, dpP1)

        'Draw two lines perp to the Redivider Line
        dpP0.X = dp0.X
        dpP0.Y = dp3.Y
        ' This extension is a fixed 1 wide, not FExtension.
        dpP1.X = dp0.X + 1
        dpP1.Y = dp3.Y
        AddLineBP(dpP0, dpP1)
        dpP0.X = dp0.X + 1
        dpP0.Y = dp3.Y
        dpP1.X = dp0.X + 1
        dpP1.Y = dp0.Y
        AddLineBP(dpP0, dpP1)

        'Draw back leg of the band
        dpP0.X = dp0.X + 1
        dpP0.Y = dp0.Y
        AddLineBP(dpP0, dp0)

        'Add the text
        dpP0.X = 4
        dpP0.Y = dp3.Y / 2
        gsPieceName = "Fitted Hood"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
    End Sub

    Friend Sub DrapedHood()
        'New Function to match the 18th century
        Dim fOpen As Double
        Dim dp0 As modStructures.Point2d
        Dim dp1 As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Find the Front Neck Pt
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength
        dpP2.Y = -1.25
        LocatePtArc(dpP0, dpP1, dpP2, gdFNeckLength, dp0)

        fOpen = udtSetting.CollarBandWidth - dp0.X

        'Determine the Exposed Band
        dp1.X = 0
        dp1.Y = 0
        Dim dp3 As modStructures.Point2d
        ' dp3 takes the +3 ahead of time, so after dp0 is shifted below, dp3 sits directly above
        ' dp0.
        dp3.X = dp0.X + 3
        dp3.Y = dp0.Y + udtSetting.CollarBandHeight

        'Draw from the Dart to the Shoulder
        Dim dp2 As modStructures.Point2d
        dp2.X = gdBNeckLength + 3
        dp2.Y = dp1.Y
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dp1, dp2)
        'Mark Shoulder
        FilledRectangleMarking(dp2)

        'Draw the Front Arc and Add the Open Closure
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + 3 + 0.25
        dpP1.Y = 0
        dpP2.X = gdFNeckLength + gdBNeckLength + 3
        dpP2.Y = -1.25
        ' This shift must follow the fOpen calculation and the dp3 placement, which both read the
        ' unshifted dp0.X.
        dp0.X = dp0.X + 3
        AddArcBP(dp2, dpP1, dp0)

        'Draw the CF Closure
        DrawCF(dp0, dp3)


        'Mark the Band Open Button
        DrawDiamondMarking(dp0)

        'Draw the Redivider Line
        dpP1.X = dp0.X / 2
        dpP1.Y = dp3.Y
        AddLineBP(dp3, dpP1)

        'Draw the Cf
        dpP0.X = dp0.X / 2
        dpP0.Y = dp3.Y
        dpP1.X = dp0.X / 2 - 1 / 4
        dpP1.Y = dp3.Y
        ' The CF curve ends at a fixed 1/2 behind the origin rather than at -fOpen.
        dpP2.X = -1 / 2
        dpP2.Y = dp3.Y / 2
        AddArcBP(dpP0, dpP1, dpP2)

        'Draw the Cf
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1 / 4
        dpP2.X = -1 / 2
        dpP2.Y = dp3.Y / 2
        AddArcBP(dpP0, dpP1, dpP2)

        'Draw two lines perp to the Redivider Line
        dpP1.X = dp0.X + 1
        dpP1.Y = dp3.Y
        AddLineBP(dp3, dpP1)

        dpP0.X = dp0.X + 1
        dpP0.Y = dp3.Y
        dpP1.X = dp0.X + 1
        dpP1.Y = dp0.Y
        AddLineBP(dpP0, dpP1)

        'Draw back leg of the band
        dpP0.X = dp0.X + 1
        dpP0.Y = dp0.Y
        AddLineBP(dpP0, dp0)

        'Add the text
        dpP0.X = 4
        dpP0.Y = dp3.Y / 2
        gsPieceName = "Loose Hood"
        DrawText(dpP0, 116)
        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
    End Sub

    Friend Sub TabCollar()
        gActiveCAD.SetLayer(-1, 117)
        gActiveCAD.SetColor(-1, colLCollar)

        ' The placket is folded along X = FExtension, so the piece is twice FExtension wide and 6
        ' tall, ending at udtMeas.Cf. For example, ButtonWidth 1 gives 1.5 and a width of 3.
        FExtension = udtSetting.ButtonWidth + 1 / 2
        'Draw the Placket Center Line
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = 0
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = FExtension * 2
        dpP1.Y = udtMeas.Cf - 6
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf
        dpP1.X = FExtension * 2
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)
        dpP0.X = FExtension
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = FExtension
        dpP1.Y = udtMeas.Cf
        DrawMarkings(dpP0, dpP1)
        dpP0.X = FExtension * 2
        dpP0.Y = udtMeas.Cf - 6
        dpP1.X = FExtension * 2
        dpP1.Y = udtMeas.Cf
        AddLineBP(dpP0, dpP1)
        'Add text
        dpP0.X = 1 / 4
        dpP0.Y = udtMeas.Cf - 3
        gsPieceName = "Tab Placket"
        DrawText(dpP0, 117)

        If udtSetting.SeamAll > 0 Then
            AddSeams(117, colLCollar, False)
        End If
    End Sub


    Friend Sub TieCollar()
        Dim i As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        'Draw the Upper Collar
        DrawCollarCB(udtSetting.CollarWidth)

        'Draw the First Piece
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Draw the Second Piece

        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 0
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        'Draw the Third Piece

        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 0
        DrawDiamondMarking(dpP0)
        dpP0.X = gdBNeckLength + gdFNeckLength
        dpP0.Y = 1 / 4
        DrawCFText(dpP0)
        'Draw the Fourth Piece
        dpP0.X = gdBNeckLength + gdFNeckLength - 1
        dpP0.Y = 0
        CircleMarking(dpP0)
        'Draw the Fifth Piece
        dpP0.X = gdBNeckLength + gdFNeckLength + 20
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        'Draw the Sixth Piece

        dpP0.X = gdBNeckLength + gdFNeckLength + 39 / 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        'Draw the Seventh Piece
        dpP0.X = gdBNeckLength + gdFNeckLength + 39 / 2
        dpP0.Y = 0
        dpP1.X = gdBNeckLength + gdFNeckLength + 20
        dpP1.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, dpP1)
        'Draw the Grain Line
        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 2
        dpP1.Y = udtSetting.CollarWidth
        ' The grainline is drawn on the bias at 45 degrees to the collar edge.
        DrawBiasGrainline(dpP0, dpP1, -gd45Angle)
        'Draw the Circle Marking
        dpP0.X = gdBNeckLength
        dpP0.Y = 0
        FilledRectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then
            ' These markings sit at the center back and extend SeamAll beyond the top and bottom
            ' edges.
            dpP0.X = 0
            dpP0.Y = udtSetting.CollarWidth
            dpP1.X = 0
            dpP1.Y = udtSetting.CollarWidth + udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -udtSetting.SeamAll
            DrawMarkings(dpP0, dpP1)
            AddSeams(116, colUCollar, False)
        End If
        'Add text
        dpP0.X = gdBNeckLength + 1
        dpP0.Y = udtSetting.CollarWidth - 1 / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"

        'Only for Shirt Styles
        i = udtStyle.BClosure
        ' For any other closure, giBodySideXData keeps whatever value it already had.
        Select Case i
            Case 0
                'No Closure. Only Shirt Pattern
                giBodySideXData = 209
        End Select

        DrawText(dpP0, 116)
    End Sub

    Friend Sub FlounceCollar()
        'Date: 11/20/13 copied PetalCollar

        Dim i As Integer
        Dim fRadiusI As Double
        Dim fRadiusO As Double
        Dim dpO, dpI As modStructures.Point2d

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        i = 0
        fRadiusO = udtSetting.CollarWidth + 1 / 4

        GetExtensions(FExtension, BExtension)
        'Find Collar Length
        Dim cirLen As Double
        Select Case udtStyleText.UStyle
            Case "Sari Blouse One Shoulder", "Kaftan One Shoulder"
                ' Each length includes SeamAll at both ends, so the allowance is part of the
                ' circle's circumference.
                cirLen = gdBNeckLength + gdFNeckLength + udtSetting.SeamAll * 2
            Case "Criss Cross"
                cirLen = gdFNeckLength + udtSetting.SeamAll * 2 + (FExtension + BExtension)
            Case "Off Shoulder"
                cirLen = (gdFNeckLength + gdBNeckLength + gdFArmTop + gdBArmTop + FExtension + BExtension) * 2 + udtSetting.SeamAll * 2
            Case Else
                cirLen = (gdBNeckLength + gdFNeckLength + FExtension + BExtension) * 2 + udtSetting.SeamAll * 2
        End Select

        'Find the Circle Radius
        fRadiusI = cirLen / 6.28318530717958
        'AddCircle
        dpO.X = i
        dpO.Y = i
        dpI.X = i - fRadiusI - fRadiusO
        dpI.Y = i
        AddCircleBP(dpO, dpI)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If
        'Add Cutting Line
        gActiveCAD.SetColor(-1, colSeams)
        dpO.X = i
        dpO.Y = i
        dpI.X = i - fRadiusI
        dpI.Y = i
        AddCircleBP(dpO, dpI)
        ' A single radial line along the negative X axis opens the ring from the inner edge to the
        ' outer edge.
        dpO.X = i - fRadiusI
        dpO.Y = i
        dpI.X = i - fRadiusI - fRadiusO
        dpI.Y = i
        AddLineBP(dpO, dpI)

        'Save for Block/Test
        If udtSetting.SeamAll > 0 Then
            'Write the Cutting Line
            dpO.X = 0
            dpO.Y = 0
            ' The cutting circle sits 1/4 outside the outer edge. The inner edge gets no separate
            ' cutting circle here.
            dpI.X = -fRadiusI - (fRadiusO + 1 / 4)
            dpI.Y = 0
            AddCircleBP(dpO, dpI)
        End If
        'End of Save

        'Add text
        dpO.X = i
        dpO.Y = i
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpO, 116)
    End Sub

    Friend Sub ItalianCollar()
        'This Piece is draw CW from the middle back peripheral Spine

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        ' A Wrap Dress uses a fixed 8 past the shoulder. Other styles use two-thirds of the front
        ' neck length.
        If udtStyleText.UStyle = "Wrap Dress" Then
            CfNeckPt.X = gdBNeckLength + 8
        Else
            CfNeckPt.X = gdBNeckLength + gdFNeckLength * 0.67
        End If
        CfNeckPt.Y = 0
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0

        'Draw the Upper Collar
        DrawCollarCB(udtSetting.CollarWidth)

        'Add line for the waist
        dpP0.X = 0
        dpP0.Y = 0
        AddLineBP(dpP0, ShldNeckPt)

        dAngle = INCHtoRAD(ShldNeckPt, CfNeckPt, 1)

        'Locate the Cf Neck Pt
        LinePt(ShldNeckPt, CfNeckPt, gdFNeckLength - 1 / 8, -dAngle, CfNeckPt)

        'Draw Front Arc
        dpP1.X = ShldNeckPt.X + 1 / 4
        dpP1.Y = ShldNeckPt.Y
        AddArcBP(ShldNeckPt, dpP1, CfNeckPt)

        'Locate the Band Height
        P1.X = CfNeckPt.X + udtSetting.CollarSpread / 2
        P1.Y = udtSetting.CollarWidth
        'draw a line from the pattern edge to the arc
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        dpP1.X = 1 / 4
        dpP1.Y = udtSetting.CollarWidth
        FindInt(dpP0, dpP1, CfNeckPt, P1, CfStylePt)
        ' Only the Y found by FindInt is kept. X is reset to 2 beyond the CF neck point.
        CfStylePt.X = CfNeckPt.X + 2

        'Draw a line to the diagonal
        AddLineBP(CfNeckPt, CfStylePt)

        'Draw the edge of the patter
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        AddLineBP(dpP0, CfStylePt)

        'Mark the shoulder point
        FilledRectangleMarking(ShldNeckPt)

        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, True)
        End If
        'Add text
        dpP0.X = 1
        dpP0.Y = udtSetting.CollarWidth - 1 / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"

        'Only for Shirt Styles

        If udtStyle.BClosure = 0 Then
            'No Closure. Only Shirt Pattern
            giBodySideXData = 209
        End If

        DrawText(dpP0, 116)
    End Sub
    Friend Sub RuffleCollar()
        'Name: Friend Sub RuffleCollar
        'Date: 02/01/10
        Dim cirLen As Double
        Dim cirWid As Double

        gActiveCAD.SetLayer(-1, 116)
        gActiveCAD.SetColor(-1, colUCollar)

        Select Case udtStyleText.UStyle
            Case "Sari Blouse One Shoulder", "Kaftan One Shoulder"
                cirLen = (gdBNeckLength + gdFNeckLength) * 2
                ' The strip is cut twice the collar width and folded along the CollarWidth line
                ' marked below.
                cirWid = udtSetting.CollarWidth * 2
            Case "19th Mid Gown 1"
                cirWid = 2
                cirLen = (gdBNeckLength + gdFNeckLength) * 3 / 2
            Case "Criss Cross"
                cirLen = gdFNeckLength * 2
                cirWid = udtSetting.CollarWidth * 2
            Case Else
                ' With both a front and a back closure, the strip is 1.5 times the neck length.
                ' Otherwise it is 3 times. For example, a neck total of 8 gives 12 or 24.
                If (udtStyle.UClosure > 0) And (udtStyle.BClosure > 0) Then
                    cirLen = (gdFNeckLength + gdBNeckLength) * 1.5
                Else
                    cirLen = (gdBNeckLength + gdFNeckLength) * 3
                End If
                cirWid = udtSetting.CollarWidth * 2
        End Select

        'Draw the Left end
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = cirWid
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If
        'Draw the Bottom
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = cirLen
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw the right side
        dpP0.X = cirLen
        dpP0.Y = 0
        dpP1.X = cirLen
        dpP1.Y = cirWid
        AddLineBP(dpP0, dpP1)

        'Draw the top
        dpP1.X = cirLen
        dpP1.Y = cirWid
        dpP0.X = 0
        dpP0.Y = cirWid
        AddLineBP(dpP0, dpP1)
        'Cut off the band
        dpP1.X = cirLen
        dpP1.Y = udtSetting.CollarWidth
        dpP0.X = 0
        dpP0.Y = udtSetting.CollarWidth
        DrawMarkings(dpP0, dpP1)
        'Add text
        dpP0.X = gdBNeckLength + 3
        dpP0.Y = udtSetting.CollarWidth
        gsPieceName = "Ruffle Collar"
        DrawText(dpP0, 116)


        If udtSetting.SeamAll > 0 Then
            AddSeams(116, colUCollar, False)
        End If

        ' The rotation runs after AddSeams, so it acts on the piece as it stands once seams have
        ' been added.
        Select Case udtStyleText.UStyle
            Case "16th Late Gown", "19th Mid Gown 1", "19th Early Gown", "19th Mid Gown 2"
                'Rotate the pattern 90 degrees to create 2 layouts
                dpP0.X = 0
                dpP0.Y = 0
                RotatePieces(116, dpP0, 90)
        End Select
    End Sub


End Module
