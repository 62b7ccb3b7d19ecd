' Drafts a front skirt cut into six sections, each on its own CAD layer from 108 to 113.
' PuzzleSkirtFront first gets the waist, hip and hem points from the dimension and hemline
' routines. It then mirrors the side points across X = 0 and derives the inner points from
' midpoints and fractions of distances. Each section is drawn by choosing its layer and colour and
' then adding lines, arcs and markings, so the layer set before a block decides which piece gets
' that geometry. Seams, labels and separation marks are added last under the same layer numbers,
' and any exception goes to GeneralError.
Option Strict Off
Option Explicit On

Imports System.Reflection

Partial Module modSkirtStyles

    Friend Sub PuzzleSkirtFront()

        Try

            Dim MW As modStructures.Point2d
            Dim T As modStructures.Point2d
            Dim L As modStructures.Point2d
            Dim TL As modStructures.Point2d
            Dim BH As modStructures.Point2d
            Dim H As modStructures.Point2d
            Dim SD As modStructures.Point2d
            Dim LD As modStructures.Point2d
            Dim CD As modStructures.Point2d
            Dim CH As modStructures.Point2d
            Dim T2 As modStructures.Point2d
            Dim T3 As modStructures.Point2d
            Dim SD1 As modStructures.Point2d

            ' giFBodySide is module-wide state, cleared at the start of each draft.
            giFBodySide = 0

            'get the dimension
            Call modCalcSkirtDarts.GetSkirtDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FSideHip, BSideHip, FCwd, BCwd, FWaist, BWaist, FDart, BDart)

            'calculate frong hemline shape
            Call modSkirtHemlineShapes.CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'set side hip midpoint
            FMidHip.X = FSideHip.X
            ' FMidHip is the side hip shifted 0.25 in Y, and it becomes the middle point of the
            ' side seam arc when WaistFit is not 3.
            FMidHip.Y = FSideHip.Y + 0.25

            ' Waist style 7 adds the dart width to the side waist instead of a dart. It moves here,
            ' before CD and T and the points after them are placed from it.
            If udtStyle.LWaist = 7 Then FSideWaist.X = -(FWaist + FDart)

            '-- front --'
            With CD
                ' CD, SD, LD and CH mirror the side waist, side hip, shifted hip and side hem
                ' across X = 0 by negating X and keeping Y. For example, FSideWaist.X = -7 gives
                ' CD.X = 7.
                .X = -FSideWaist.X
                .Y = FSideWaist.Y
            End With

            With SD
                .X = -FSideHip.X
                .Y = FSideHip.Y
            End With

            With LD
                .X = -FSideHip.X
                .Y = FSideHip.Y + 0.25
            End With

            With CH
                .X = -FSideHem.X
                .Y = FSideHem.Y
            End With

            ' With WaistFit 3 the centre edge is straight, so MW is the plain midpoint of CD and
            ' SD. Other fits place MW on an arc through LD, which matches the arcs drawn for this
            ' edge later.
            Select Case (udtStyle.WaistFit)
                Case 3
                    Call modCalculations.LocateMid(CD, SD, MW)
                Case Else
                    Call modCalculations.LocateMidArc(CD, LD, SD, MW)
            End Select

            With H
                ' H sits half the front waist from the centre front and 2 units from SD in Y. For
                ' example, CfWaistPt.X = 0 and FWaist = 6 give H.X = 3.
                .X = CfWaistPt.X + FWaist / 2
                .Y = SD.Y - 2
            End With

            ' TL is built from T and L, so these three calls must stay in this order.
            Call modCalculations.LocateMid(FSideWaist, H, T)
            Call modCalculations.LocateMid(FSideHip, FSideHem, L)
            Call modCalculations.LocateMid(T, L, TL)

            '-- back --'
            With BH
                ' BH is located from SD toward CH using a third of their distance. For example, an
                ' SD–CH length of 12 gives 4.
                Call modCalculations.Locate(SD, CH, modCalculations.LINELENGTH(SD, CH) / 3, BH)
            End With

            With T2
                ' T2 is halfway between TL and CH.
                Call modCalculations.LocateMid(TL, CH, T2)
            End With

            With T3
                ' T3 is located from CH using a quarter of the TL–CH length.
                Call modCalculations.Locate(CH, TL, modCalculations.LINELENGTH(TL, CH) / 4, T3)
            End With

            With SD1
                ' SD1 is the midpoint of the hem between the side hem and the centre front hem.
                Call modCalculations.LocateMid(FSideHem, CfHem, SD1)
            End With

            '-- front --'
            Call gActiveCAD.SetLayer(-1, 108)
            ' Layer 108 holds Section 1, and everything added until the next SetLayer lands on it.
            Call gActiveCAD.SetColor(-1, colLFront)

            ' Styles 3 and 10 draw a casing instead of a plain waist line, and they leave
            ' gdFWaistLength untouched here.
            Select Case (udtStyle.LWaist)
                Case 3, 10
                    Call DrawSkirtFrontCasing(CfWaistPt, FSideWaist, FSideHip)
                Case 7
                    ' FSideWaist was moved out by the dart width above.
                    AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                Case Else
                    Call AddLineBP(CfWaistPt, FSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            End Select

            ' In the Else branch this length replaces the one stored above, so gdFWaistLength ends
            ' as the CfWaistPt to CD distance.
            Select Case (udtStyle.LWaist)
                Case 3, 10
                    If (giGarmentType = 3) Then
                        If (udtStyle.ULength = 3) Then
                            ' Raising CfWaistPt changes the shared point, so the Section 1 label
                            ' placed from CfWaistPt.Y below moves with it. CD.Y is matched so the
                            ' waist line stays level.
                            CfWaistPt.Y = CfWaistPt.Y + udtSetting.RaiseWaist
                            CD.Y = CfWaistPt.Y
                        End If
                        Call AddLineBP(CfWaistPt, CD)
                    Else
                        Call DrawSkirtFrontCasing(CfWaistPt, CD, SD)
                    End If
                Case Else
                    Call AddLineBP(CfWaistPt, CD)
                    gdFWaistLength = LINELENGTH(CfWaistPt, CD)
            End Select

            Select Case (udtStyle.WaistFit)
                Case 3
                    Call AddLineBP(CD, MW)
                Case Else
                    ' dpP1 is a shared scratch point, and its offset of -0.03 and 0.25 from MW
                    ' shapes the arc.
                    dpP1.X = MW.X - 0.03
                    dpP1.Y = MW.Y + 0.25
                    Call AddArcBP(CD, dpP1, MW)
            End Select

            Call AddLineBP(MW, H)
            Call AddLineBP(FSideWaist, H)

            Call CircleMarking(T)
            Call DrawDiamondMarking(H)

            ' Layer 109 holds Section 2, whose edges are the side seam, FSideWaist to T, T to L
            ' and FSideHip to L.
            Call gActiveCAD.SetLayer(-1, 109)
            Call gActiveCAD.SetColor(-1, colLSFront)
            Select Case (udtStyle.WaistFit)
                Case 3
                    ' Closure 15 draws markings along the side seam in place of a plain line.
                    Select Case udtStyle.LClosure
                        Case 15
                            Call DrawMarkings(FSideWaist, FSideHip)
                        Case Else
                            Call AddLineBP(FSideWaist, FSideHip)
                    End Select
                Case Else
                    Call AddArcBP(FSideWaist, FMidHip, FSideHip)
            End Select

            Call FilledRectangleMarking(FSideHip)
            Call AddLineBP(FSideWaist, T)

            Call AddLineBP(T, L)
            Call AddLineBP(FSideHip, L)
            Call CircleMarking(T)
            Call RectangleMarking(TL)

            ' Layer 110 holds Section 4, bounded by L, TL, T2, SD1 and the side hem.
            Call gActiveCAD.SetLayer(-1, 110)
            Call gActiveCAD.SetColor(-1, colLSSFront)
            Call AddLineBP(L, FSideHem)

            Call AddLineBP(TL, L)
            Call AddLineBP(TL, T2)
            Call AddLineBP(T2, SD1)
            Call AddLineBP(FSideHem, SD1)
            Call RectangleMarking(TL)
            Call FilledCircleMarking(T2)

            Call gActiveCAD.SetLayer(-1, 111)
            Call gActiveCAD.SetColor(-1, colLCFront)
            ' Layer 111 redraws edges it shares with other sections, such as MW to SD, T to H and
            ' TL to T, so this layer carries every edge of its own piece.
            Select Case (udtStyle.WaistFit)
                Case 3
                    Call AddLineBP(MW, SD)
                Case Else
                    dpP1.X = SD.X
                    dpP1.Y = SD.Y + 0.25
                    Call AddArcBP(MW, dpP1, SD)
            End Select

            Call AddLineBP(SD, BH)
            Call AddLineBP(BH, T3)
            Call AddLineBP(TL, T3)
            Call AddLineBP(T, H)
            Call AddLineBP(H, MW)
            Call AddLineBP(TL, T)
            Call FilledRectangleMarking(SD)
            Call CircleMarking(T)
            Call RectangleMarking(TL)
            Call FilledRectangleMarking(T3)
            Call DrawDiamondMarking(H)
            Call FilledCircleMarking(T2)
            Call DrawTriangleMarking(BH)

            '-- Back piece --'
            Call gActiveCAD.SetLayer(-1, 112)
            ' Layer 112 holds the triangle BH, T3, CH.
            Call gActiveCAD.SetColor(-1, colLBack)
            Call AddLineBP(BH, T3)
            Call AddLineBP(T3, CH)
            Call AddLineBP(BH, CH)
            Call FilledRectangleMarking(T3)

            Call DrawTriangleMarking(BH)

            Call gActiveCAD.SetLayer(-1, 113)
            ' Layer 113 holds the triangle T2, SD1, CH.
            Call gActiveCAD.SetColor(-1, colLSBack)
            Call AddLineBP(T2, SD1)
            Call AddLineBP(SD1, CH)
            Call AddLineBP(T2, CH)
            Call FilledRectangleMarking(T3)
            Call FilledCircleMarking(T2)

            'add seams
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(108, colLFront, True)
            ' Each seam call passes the same layer and colour pair that was used when that piece
            ' was drawn.
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(109, colLSFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(110, colLSSFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(111, colLCFront, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(112, colLBack, True)
            If (udtSetting.SeamAll > 0) Then Call modMarkings.AddSeams(113, colLSBack, True)

            'add text
            dpP0.X = 0
            ' gsPieceName is set before each call because the text routines take only a point and
            ' a layer. Each label is offset from a point computed above.
            dpP0.Y = CfWaistPt.Y - 2
            gsPieceName = "Section 1"
            Call modText.DrawStyleText(dpP0, 108)

            dpP0.X = FSideHip.X + 2
            dpP0.Y = FSideHip.Y + 1
            gsPieceName = "Section 2"
            Call modText.DrawText(dpP0, 109)

            dpP0.X = H.X
            dpP0.Y = H.Y - 2
            gsPieceName = "Section 3"
            Call modText.DrawText(dpP0, 111)

            dpP0.X = FSideHem.X + 3
            dpP0.Y = FSideHem.Y + 5
            gsPieceName = "Section 4"
            Call modText.DrawText(dpP0, 110)

            dpP0.X = T2.X
            dpP0.Y = T2.Y - 3
            gsPieceName = "Section 5"
            Call modText.DrawText(dpP0, 113)

            dpP0.X = T3.X + 1
            dpP0.Y = T3.Y + 1
            gsPieceName = "Section 6"
            Call modText.DrawText(dpP0, 112)


            'add cutting line marks
            dpP0.X = 0
            ' Separation marks use a fixed point per layer that does not depend on the
            ' measurements. For example, layer 109 uses (-6, 3) and layer 112 uses (6, -4).
            dpP0.Y = 10
            Call modMarkings.SeparatePieces(108, dpP0)

            dpP0.X = -6
            dpP0.Y = 3
            Call modMarkings.SeparatePieces(109, dpP0)

            dpP0.X = 0
            dpP0.Y = 3
            Call modMarkings.SeparatePieces(111, dpP0)

            dpP0.X = -6
            dpP0.Y = -4
            Call modMarkings.SeparatePieces(110, dpP0)

            dpP0.X = 6
            dpP0.Y = -4
            Call modMarkings.SeparatePieces(112, dpP0)

            dpP0.X = 0
            dpP0.Y = -4
            Call modMarkings.SeparatePieces(113, dpP0)


        Catch ex As Exception
            ' The error is reported with this method's name, and any geometry already added stays
            ' in place.
            Call GeneralError(MethodBase.GetCurrentMethod.Name, ex)

        End Try

    End Sub

End Module
