''' <summary>
''' Builds flat sewing-pattern outlines for a set of infant accessories in the active CAD drawing,
''' one Friend Sub per item, sized from udtAccess (Swaddling uses udtMeas and gdShWrist instead) and
''' the seam allowance udtSetting.SeamAll. Each routine first selects a layer and colour through
''' gActiveCAD, then lays out the piece as straight segments and three-point arcs from computed
''' coordinates, usually with a corner at the origin. Further pieces of the same item go on other
''' layers, are labelled, get seams from AddSeams only when SeamAll is above zero, and are then
''' passed to SeparatePieces with an offset point. All routines share the module-level scratch
''' points and lengths, and each routine assigns every one it reads before reading it.
''' </summary>
Module modInfantAccessories
    ''' <summary>
    ''' Scratch points shared by every routine; each routine sets them before use, so a value left
    ''' by an earlier routine is not carried into the next drawing step.
    ''' </summary>
    Private dpP0, dpP1, dpP2 As modStructures.Point2d
    ''' <summary>
    ''' More shared points; some calls pass a point as both input and output, as Swaddling does with
    ''' Locate(P0, dpP1, 1, P0), so their earlier value matters only within one routine.
    ''' </summary>
    Private P0, P1, P2, P3, P4, P5, P6, P7 As modStructures.Point2d
    ''' <summary>
    ''' Shared lengths: most routines use Length1 as a temporary, while HeadNeckSupport and Bonnet
    ''' add several of them into FinLength to size a matching strip or brim.
    ''' </summary>
    Private Length1, Length2, Length3, Length4, Length5, FinLength As Double
    ''' <summary>
    ''' Whole-number sizes used only by Swaddling, filled with CInt, so fractional measurements are
    ''' rounded (halves to even) before any division.
    ''' </summary>
    Private iWidth As Integer, iHeight As Integer, iDepth As Integer
    ''' <summary>
    ''' Width of the top edge in Swaddling, measured between its two ends and then split into
    ''' thirds.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Holds the Boolean returned by gActiveCAD.Last; a tag is attached to the handle only when it
    ''' is True.
    ''' </summary>
    Private bReturnVal As Boolean
    ''' <summary>
    ''' Handle slot used only by WinterHat, starting at -1; the other routines read the last entity
    ''' into glEHandle0 instead.
    ''' </summary>
    Private EHandle As Long = -1

    ''' <summary>
    ''' Draws one half of a bib on layer 100 with the fold along x = Width/2: the neck curve is cut
    ''' Circum/4 deep from the top, and a lower panel hangs Length/3 below y = 0. With Width 10,
    ''' Length 14 and Circum 12 the neck starts at (5, 11) and meets the top edge at (2, 14), and
    ''' the lower panel reaches y = -4.667.
    ''' </summary>
    Friend Sub Bib1()

        'selects the rectangle layer
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        '--Main Body--
        dpP0.X = udtAccess.Width / 2
        ' The fold line starts SeamAll above the neck point so it also spans the seam allowance;
        ' with Length 14, Circum 12 and SeamAll 0.5 it runs from y 11.5 down to 0.
        dpP0.Y = udtAccess.Length - (udtAccess.Circum / 4) + udtSetting.SeamAll
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call DrawCF(dpP0, dpP1)
        ' Last is read straight after DrawCF so the handle it fills is taken before any further
        ' drawing; only on a True result is the mirror tag attached.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetMirrorLineXData(glEHandle0)
        End If

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length - (udtAccess.Circum / 4)
        dpP1.X = (udtAccess.Width / 2) - 0.25
        dpP1.Y = udtAccess.Length - (udtAccess.Circum / 4)
        dpP2.X = (udtAccess.Width / 2) - (udtAccess.Circum / 4)
        dpP2.Y = udtAccess.Length
        ' Neck curve: starts on the fold Circum/4 below the top, uses a second point 0.25 to the
        ' left at the same height, and ends on the top edge Circum/4 in from the fold.
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' tempPt0 repeats the neck curve's end point so the next steps can build from it without
        ' disturbing dpP0.
        Dim tempPt0 As modStructures.Point2d
        tempPt0.X = (udtAccess.Width / 2) - (udtAccess.Circum / 4)
        tempPt0.Y = udtAccess.Length
        dpP1.X = (udtAccess.Width / 2) - 0.25
        dpP1.Y = udtAccess.Length + 0.25
        dpP2.X = (udtAccess.Width / 2)
        dpP2.Y = udtAccess.Length + 0.25
        Length1 = LINELENGTH(tempPt0, dpP1)
        ' LinePt is given the full distance to each guide point and a 45 degree angle, converted
        ' by DEG2RAD, to produce P0 and P1, which become the second and third points of the small
        ' arc at the top of the neck.
        Call LinePt(tempPt0, dpP1, Length1, DEG2RAD(45), P0)
        Length2 = LINELENGTH(tempPt0, dpP2)
        Call LinePt(tempPt0, dpP2, Length2, DEG2RAD(45), P1)
        Call AddArcBP(tempPt0, P0, P1)

        ' P2 is first placed by Locate at 0.5 from P1 toward tempPt0, then passed to LinePt from
        ' P1 with angle -gdRAngle as both input and output, so its first value is consumed before
        ' being replaced; the short line P1 to P2 follows.
        Call Locate(P1, tempPt0, 0.5, P2)
        Call LinePt(P1, P2, 0.5, -gdRAngle, P2)
        Call AddLineBP(P1, P2)

        dpP1.X = 0
        dpP1.Y = udtAccess.Length - (udtAccess.Circum / 4) + 0.25
        dpP2.X = 0
        dpP2.Y = udtAccess.Length - (udtAccess.Circum / 4)
        ' Shoulder curve from P2 to the outer edge, ending at x = 0 Circum/4 below the top; its
        ' middle point sits 0.25 higher on that same edge.
        Call AddArcBP(P2, dpP1, dpP2)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - (udtAccess.Circum / 4)
        ' Outer edge of the upper panel, ending exactly where the shoulder curve ends so the two
        ' join.
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        ' Marking across the bottom of the upper panel at y = 0, from the outer edge to the fold.
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -(udtAccess.Length / 3)
        ' Lower panel: outer edge and bottom line reach Length/3 below y = 0 and share the y = 0
        ' marking with the panel above.
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = -(udtAccess.Length / 3)
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = -(udtAccess.Length / 3)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Width / 2)
        dpP0.Y = -((udtAccess.Length / 3) + udtSetting.SeamAll)
        dpP1.X = (udtAccess.Width / 2)
        dpP1.Y = 0
        ' Second fold line for the lower panel, starting SeamAll below its bottom and ending at y
        ' = 0 where the first fold line ends; it is tagged the same way.
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetMirrorLineXData(glEHandle0)
        End If

        ' Seams only for a positive allowance, added after the whole outline and before the
        ' labels.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)

        ' Label halfway between outer edge and fold at mid-length; gsPieceName is then reused to
        ' carry the fold note, placed 0.25 below with AddTextBP.
        dpP0.X = (udtAccess.Width / 2) / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Bib"
        Call DrawText(dpP0, 100)
        dpP0.Y -= 0.25
        gsPieceName = "Cut 2 On Fold"
        Call AddTextBP(dpP0, gsPieceName)

    End Sub

    ''' <summary>
    ''' Draws a full-width bib on layer 100 with no fold: a Width by Length outline whose top third
    ''' is shaped into a neck opening. The neck arc dips Circum/4 below the top at the centre and
    ''' reaches the top edge at the points Locate gives Width/4 in from each corner. With Width 12,
    ''' Length 15 and Circum 12 the sides are straight up to y = 10 and the neck bottom is at (6,
    ''' 12).
    ''' </summary>
    Friend Sub Bib2()
        'selects the rectangle layer
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        '--Main Body--

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length
        ' Locate is run from each end of the top edge toward the other with the same Width/4
        ' distance, giving P0 near the left and P1 near the right.
        Call Locate(dpP0, dpP1, udtAccess.Width / 4, P0)
        Call Locate(dpP1, dpP0, udtAccess.Width / 4, P1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length - (udtAccess.Length / 3)
        dpP1.X = 0
        dpP1.Y = (udtAccess.Length - (udtAccess.Length / 3)) + 0.25
        ' Each shoulder arc rises from the side edge at two-thirds of the length, with its middle
        ' point 0.25 higher on the same edge, to the neck corner.
        Call AddArcBP(dpP0, dpP1, P0)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length - (udtAccess.Length / 3)
        dpP1.X = udtAccess.Width
        dpP1.Y = (udtAccess.Length - (udtAccess.Length / 3)) + 0.25
        Call AddArcBP(dpP0, dpP1, P1)

        P2.X = udtAccess.Width / 2
        P2.Y = udtAccess.Length - ((udtAccess.Circum / 4))
        ' P2 fixes how deep the neck dips; a larger Circum gives a deeper neck, and a Circum above
        ' 4 × Length/3 puts P2 below where the shoulder arcs start.
        Call AddArcBP(P0, P2, P1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - (udtAccess.Length / 3)
        ' Straight sides and bottom close the outline from the shoulder starts down to y = 0.
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length - (udtAccess.Length / 3)
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)

        ' Label at a third of the width and half the length, with no fold note since this piece is
        ' cut whole.
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Bib"
        Call DrawText(dpP0, 100)

    End Sub

    Friend Sub Bib3()

    End Sub

    ''' <summary>
    ''' Draws two pieces from the origin: a Width by Height back on layer 100 and a pocket strip on
    ''' layer 104 that is Width + 5 across and Height - 2 tall, with red fold lines one unit either
    ''' side of its third lines. With Width 20 the strip's thirds fall at 8.333 and 16.667 and the
    ''' fold lines at 7.333, 9.333, 15.667 and 17.667.
    ''' </summary>
    Friend Sub TableOrganizer()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Circle markings on the back's bottom edge at both corners and at both thirds of Width.
        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = 0
        Call CircleMarking(dpP0)

        dpP1.X = (udtAccess.Width - (udtAccess.Width / 3))
        dpP1.Y = 0
        Call CircleMarking(dpP1)

        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call CircleMarking(dpP1)

        dpP1.X = 0
        dpP1.Y = 0
        Call CircleMarking(dpP1)

        'Second Rectangle
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Pocket strip outline, 5 wider and 2 shorter than the back.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width + 5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = udtAccess.Width + 5
        dpP1.Y = udtAccess.Height - 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width + 5
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = udtAccess.Width + 5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Vertical markings on the strip at x = 1, at both thirds of its width and at one unit
        ' short of its right edge, each with a circle marking at its y = 0 end; the last two run
        ' top-down, which is why CircleMarking takes dpP1 for them.
        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = udtAccess.Height - 2
        Call DrawMarkings(dpP0, dpP1)

        Call CircleMarking(dpP0)

        dpP0.X = (udtAccess.Width + 5) / 3
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width + 5) / 3
        dpP1.Y = udtAccess.Height - 2
        Call DrawMarkings(dpP0, dpP1)

        Call CircleMarking(dpP0)

        dpP0.X = (udtAccess.Width + 5) - ((udtAccess.Width + 5) / 3)
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = (udtAccess.Width + 5) - ((udtAccess.Width + 5) / 3)
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        Call CircleMarking(dpP1)

        dpP0.X = udtAccess.Width + 4
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = udtAccess.Width + 4
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        Call CircleMarking(dpP1)

        'Fold Lines for first rectangle
        gActiveCAD.SetColor(-1, Color.Red)
        ' Fold lines use red and line type 1; both are set back straight after the four lines so
        ' later strip lines and seams do not pick them up.
        gActiveCAD.SetLineType(-1, 1)

        dpP0.X = ((udtAccess.Width + 5) / 3) - 1
        dpP0.Y = 0
        dpP1.X = ((udtAccess.Width + 5) / 3) - 1
        dpP1.Y = udtAccess.Height - 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = ((udtAccess.Width + 5) / 3) + 1
        dpP0.Y = 0
        dpP1.X = ((udtAccess.Width + 5) / 3) + 1
        dpP1.Y = udtAccess.Height - 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = ((udtAccess.Width + 5) - ((udtAccess.Width + 5) / 3)) - 1
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = ((udtAccess.Width + 5) - ((udtAccess.Width + 5) / 3)) - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = ((udtAccess.Width + 5) - ((udtAccess.Width + 5) / 3)) + 1
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = ((udtAccess.Width + 5) - ((udtAccess.Width + 5) / 3)) + 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLineType(-1, 0)

        ' Each layer gets its own AddSeams call with the colour its piece was drawn in, both gated
        ' on a positive allowance.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Back"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Pockets"
        Call DrawText(dpP0, 104)

        ' The pocket layer's offset point is half of udtMeas.Height below the origin, a wearer
        ' measurement rather than an accessory size.
        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height / 2)
        Call SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws three rectangles from the origin: the pad at Width by Length on layer 100, a pocket of
    ''' the same width and a third of the length on layer 104, and a handle on layer 143 fixed at 12
    ''' by 1 whatever the inputs. With Width 24 and Length 30 the pocket is 24 by 10.
    ''' </summary>
    Friend Sub ChangingPad()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Pocket
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length / 3
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length / 3
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Handle
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' Handle outline is four explicit sides forming a closed loop, labelled with AddTextBP at
        ' its centre rather than DrawText.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 1
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = 0.5
        gsPieceName = "Handle"
        Call AddTextBP(dpP0, gsPieceName)

        ' Seams for all three layers, each with the colour its piece was drawn in.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Changing Pad"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 4
        gsPieceName = "Changing Pad Pocket"
        Call DrawText(dpP0, 104)

        ' Pocket offset is Width + 3 along X and the handle's is 3 down, both measured from the
        ' origin where every piece was drawn.
        dpP0.X = udtAccess.Width + 3
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = 0
        dpP0.Y = -3
        Call SeparatePieces(143, dpP0)

    End Sub

    ''' <summary>
    ''' Draws seven flat pieces, all from the origin on separate layers: a Width by Height
    ''' front/back, a Depth by Height side, a Width by Depth bottom, a 2×Width by Height - 2 pocket,
    ''' a 1.5×Depth by Height pocket, and straps fixed at 12 by 2 and 15 by 3. With Width 10, Height
    ''' 12 and Depth 4 the sized pieces are 10×12, 4×12, 10×4, 20×10 and 6×12.
    ''' </summary>
    Friend Sub StrollerOrganizer()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Pocket
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Top Bottom Rectangle
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '****

        'Side Pockets
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Layer 105 piece, labelled "Organizer Front Pocket" further down: twice the front's width
        ' and 2 shorter.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width * 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height - 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = udtAccess.Width * 2
        dpP1.Y = udtAccess.Height - 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width * 2
        dpP0.Y = udtAccess.Height - 2
        dpP1.X = udtAccess.Width * 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Side - Facing
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        ' Layer 108 piece, labelled "Organizer Side Pockets" further down: 1.5 times Depth across
        ' and the full Height tall.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Depth * 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth * 1.5
        dpP1.Y = udtAccess.Height
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth * 1.5
        dpP0.Y = udtAccess.Height
        dpP1.X = udtAccess.Depth * 1.5
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Handle Side
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' Straps take no input sizes; both labels go on with AddTextBP at (6, 0.5) regardless of
        ' strap width.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 2
        dpP1.X = 12
        dpP1.Y = 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 2
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = 0.5
        gsPieceName = "Side Strap"
        Call AddTextBP(dpP0, gsPieceName)

        'Handle Top
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 3
        dpP1.X = 15
        dpP1.Y = 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 15
        dpP0.Y = 3
        dpP1.X = 15
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 15
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = 0.5
        gsPieceName = "Top Strap"
        Call AddTextBP(dpP0, gsPieceName)

        ' Seams for all seven layers, each under its own SeamAll test.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(108, colLFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(131, colYFront, False)

        ' The straps already carry their labels, so only the five sized pieces get DrawText here.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Front/Back"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Side"
        Call DrawText(dpP0, 104)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Bottom"
        Call DrawText(dpP0, 102)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Front Pocket"
        Call DrawText(dpP0, 105)

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Organizer Side Pockets"
        Call DrawText(dpP0, 108)

        ' Offsets: side Width + 3 right, bottom 2×Width right, the two pockets udtMeas.Height/1.5
        ' down, and the straps udtMeas.Height - 2 and udtMeas.Height + 3 down, so vertical spacing
        ' follows the wearer's height rather than Height.
        dpP0.X = (udtAccess.Width) + 3
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = (udtAccess.Width * 2)
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)

        dpP0.X = (udtAccess.Width * 2.5)
        dpP0.Y = -(udtMeas.Height / 1.5)
        Call SeparatePieces(108, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height / 1.5)
        Call SeparatePieces(105, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height - 2)
        Call SeparatePieces(143, dpP0)

        dpP0.X = 0
        dpP0.Y = -(udtMeas.Height + 3)
        Call SeparatePieces(131, dpP0)

    End Sub

    ''' <summary>
    ''' Draws three cushion panels whose corners are rounded by arcs that start a third of the width
    ''' in from each side: the front on layer 100 from y 0 to Length, a top-back panel on layer 102
    ''' from 0 to Length/3, and a bottom-back panel on layer 105 from y 0 down to -Length/4. With
    ''' Width 15 and Length 24 the front's straight sides run from y 3 to 20 and its corner arcs
    ''' start at x 5 and 10.
    ''' </summary>
    Friend Sub CarSeatCushion()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Left side runs from Length/8 up to Length - Length/6, so the bottom and top corner arcs
        ' end at different heights.
        dpP0.X = 0
        dpP0.Y = udtAccess.Length / 4 / 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        ' Each corner arc starts where the straight top or bottom edge ends, has its second point
        ' 0.25 further out on that same line, and ends on a side edge; HeadNeckSupport and the
        ' DiaperStacker top use the same pattern.
        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = udtAccess.Length
        dpP2.X = udtAccess.Width
        dpP2.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = udtAccess.Length
        dpP2.X = 0
        dpP2.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        dpP1.X = udtAccess.Width
        dpP1.Y = ((udtAccess.Length / 4) / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = 0
        dpP2.X = 0
        dpP2.Y = (udtAccess.Length / 4) / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = 0
        dpP2.X = udtAccess.Width
        dpP2.Y = (udtAccess.Length / 4) / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        'Bottom Rectangle
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Top-back panel: its corner arcs start at Width/3 in from each side on y = Length/3 and
        ' end on the sides at Length/6, half the panel's height.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = (udtAccess.Length / 3) / 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length / 3
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = udtAccess.Length / 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length / 3
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = udtAccess.Length / 3
        dpP2.X = udtAccess.Width
        dpP2.Y = (udtAccess.Length / 3) / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length / 3
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = udtAccess.Length / 3
        dpP2.X = 0
        dpP2.Y = (udtAccess.Length / 3) / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = (udtAccess.Length / 3) / 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Bottom Rectangle2
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Bottom-back panel repeats that shape below y = 0: its curved edge is at -Length/4 and
        ' its sides end at -Length/8.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -((udtAccess.Length / 4) / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = -(udtAccess.Length / 4)
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = -(udtAccess.Length / 4)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = -(udtAccess.Length / 4)
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = -(udtAccess.Length / 4)
        dpP2.X = udtAccess.Width
        dpP2.Y = -((udtAccess.Length / 4) / 2)
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = -(udtAccess.Length / 4)
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = -(udtAccess.Length / 4)
        dpP2.X = 0
        dpP2.Y = -((udtAccess.Length / 4) / 2)
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = -((udtAccess.Length / 4) / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Seams here pass True as the third argument, where the flat pieces in most other routines
        ' pass False.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, True)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Cushion Front"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 4
        gsPieceName = "Cushion Top Back"
        Call DrawText(dpP0, 102)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = -(udtAccess.Length / 8)
        gsPieceName = "Cushion Bottom Back"
        Call DrawText(dpP0, 105)

        ' Both back panels get offsets of 1.5 × Width across, with Length/2 and Length/3 upward
        ' respectively.
        dpP0.X = udtAccess.Width * 1.5
        dpP0.Y = udtAccess.Length / 2
        Call SeparatePieces(102, dpP0)

        dpP0.X = udtAccess.Width * 1.5
        dpP0.Y = udtAccess.Length / 3
        Call SeparatePieces(105, dpP0)

    End Sub

    Friend Sub HighChairCushion()
    End Sub

    ''' <summary>
    ''' Draws a cushion outline on layer 100 shaped like the CarSeatCushion front, plus a strip on
    ''' layer 131 that is 12 wide and as long as the cushion's edge from the left side's midpoint,
    ''' over the top, to the right side's midpoint. Each part of that edge is measured as it is
    ''' drawn and summed into FinLength.
    ''' </summary>
    Friend Sub HeadNeckSupport()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length / 4 / 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Call AddLineBP(dpP0, dpP1)

        ' Circle marking at mid-height on the left side, where the measured edge begins.
        dpP0.X = 0
        dpP0.Y = udtAccess.Length / 2
        Call CircleMarking(dpP0)

        ' Length1 is the left side from mid-height up to where the top-left arc starts: Length -
        ' Length/6 - Length/2, which is Length/3; with Length 18 that is 6.
        dpP0.X = 0
        dpP0.Y = udtAccess.Length / 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Length1 = LINELENGTH(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        ' Length2 is the straight top edge, Width/3 long, measured with the same end points just
        ' drawn.
        Length2 = LINELENGTH(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = udtAccess.Length
        dpP2.X = udtAccess.Width
        dpP2.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' Arc lengths come from the same three points passed to AddArcBP, so the strip follows the
        ' curve rather than its chord.
        Length3 = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = udtAccess.Length
        dpP2.X = 0
        dpP2.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Call AddArcBP(dpP0, dpP1, dpP2)
        Length4 = LENGTHOFARC(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        dpP1.X = udtAccess.Width
        dpP1.Y = ((udtAccess.Length / 4) / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length / 2
        Call CircleMarking(dpP0)

        ' Length5 mirrors Length1 on the right side and is again Length/3.
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length / 2
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length - ((udtAccess.Length / 3) / 2)
        Length5 = LINELENGTH(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = 0
        dpP2.X = 0
        dpP2.Y = (udtAccess.Length / 4) / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = 0
        dpP2.X = udtAccess.Width
        dpP2.Y = (udtAccess.Length / 4) / 2
        Call AddArcBP(dpP0, dpP1, dpP2)

        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)

        ' FinLength totals the five parts; with Length 18, Width 12 and arcs measuring 7 each it
        ' is 6 + 4 + 7 + 7 + 6 = 30, which becomes the strip's height.
        FinLength = Length1 + Length2 + Length3 + Length4 + Length5

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        ' Circle markings at all four strip corners, each taken from the start point of the side
        ' just drawn.
        Call CircleMarking(dpP0)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 12
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        Call CircleMarking(dpP0)

        dpP0.X = 12
        dpP0.Y = FinLength
        dpP1.X = 12
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        Call CircleMarking(dpP0)

        dpP0.X = 12
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        Call CircleMarking(dpP0)

        ' Both layers get seams with the True argument.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(131, colYFront, True)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Cushion"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Length / 4
        gsPieceName = "Support"
        Call DrawText(dpP0, 131)

        ' Only the strip is offset, 1.5 × Width to the right; the cushion stays at the origin.
        dpP0.X = udtAccess.Width * 1.5
        dpP0.Y = 0
        Call SeparatePieces(131, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a chair-top rectangle on layer 100 with two marked channels near its upper corners, a
    ''' shaped chair bottom on layer 104 at 60% of Length, a strap fixed at 2 by 12 on layer 143,
    ''' and a 2 by 15 waist tie on layer 102 whose top edge is a fold. With Length 30 the top is
    ''' Width by 30, the channels run from y 26 to 14, and the bottom piece is 18 tall.
    ''' </summary>
    Friend Sub PortableHighChair()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' FinLength is reused: here it is the top piece's height, and it is later reset to 60% of
        ' Length for the bottom piece.
        FinLength = udtAccess.Length

        'Chair Top Main Rectangle
        '------
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Corner Markings
        dpP0.X = 5
        dpP0.Y = FinLength - 4
        dpP1.X = 6
        dpP1.Y = FinLength - 4
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 5
        dpP0.Y = FinLength - 4
        dpP1.X = udtAccess.Width - 6
        dpP1.Y = FinLength - 4
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 5
        dpP0.Y = FinLength - 4
        dpP1.X = 5
        dpP1.Y = FinLength - 16
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 6
        dpP0.Y = FinLength - 4
        dpP1.X = udtAccess.Width - 6
        dpP1.Y = FinLength - 16
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 5
        dpP0.Y = FinLength - 4
        dpP1.X = udtAccess.Width - 5
        dpP1.Y = FinLength - 16
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 6
        dpP0.Y = FinLength - 4
        dpP1.X = 6
        dpP1.Y = FinLength - 16
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 5
        dpP0.Y = FinLength - 16
        dpP1.X = 6
        dpP1.Y = FinLength - 16
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 5
        dpP0.Y = FinLength - 16
        dpP1.X = udtAccess.Width - 6
        dpP1.Y = FinLength - 16
        Call DrawMarkings(dpP0, dpP1)

        'Add Fold Line
        gActiveCAD.SetColor(-1, Color.Red)
        ' Three red fold lines cross each channel at 7, 10 and 13 below the top, splitting its
        ' 12-unit span into four 3-unit parts; colour and line type are reset afterwards.
        gActiveCAD.SetLineType(-1, 1)

        dpP0.X = 5
        dpP0.Y = FinLength - 7
        dpP1.X = 6
        dpP1.Y = FinLength - 7
        Call AddLineBP(dpP0, dpP1)


        dpP0.X = 5
        dpP0.Y = FinLength - 10
        dpP1.X = 6
        dpP1.Y = FinLength - 10
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 5
        dpP0.Y = FinLength - 13
        dpP1.X = 6
        dpP1.Y = FinLength - 13
        Call AddLineBP(dpP0, dpP1)

        '------
        dpP0.X = udtAccess.Width - 5
        dpP0.Y = FinLength - 7
        dpP1.X = udtAccess.Width - 6
        dpP1.Y = FinLength - 7
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 5
        dpP0.Y = FinLength - 10
        dpP1.X = udtAccess.Width - 6
        dpP1.Y = FinLength - 10
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 5
        dpP0.Y = FinLength - 13
        dpP1.X = udtAccess.Width - 6
        dpP1.Y = FinLength - 13
        Call AddLineBP(dpP0, dpP1)

        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLineType(-1, 0)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Bottom piece height is Length - 0.4 × Length, 18 when Length is 30.
        FinLength = udtAccess.Length - (udtAccess.Length * 0.4)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        ' The sides drop straight for a sixth of the height before the leg curves begin; with
        ' FinLength 18 that is from 18 to 15.
        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        Call AddLineBP(dpP0, dpP1)

        ' P0 comes from LocateMid of (Width/3, FinLength/2) and the side point (0, FinLength -
        ' FinLength/6); the line from the side point to P0 is the upper leg edge.
        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = FinLength / 2
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        Call LocateMid(dpP0, dpP1, P0)
        Call AddLineBP(dpP1, P0)

        ' The lower leg curve starts at (1, FinLength/6); P1 is found by Locate a third of the way
        ' toward a guide point at x = Width/3, and the arc runs through P1 up to P0.
        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = (udtAccess.Length - (FinLength * 0.4)) / 3
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP1, dpP0, Length1 / 3, P1)
        Call AddArcBP(dpP1, P1, P0)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        Call AddLineBP(dpP0, dpP1)

        ' Right side repeats the left with P3 and P4, ending at x = Width - 1.
        dpP0.X = udtAccess.Width
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength - (FinLength / 6)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = FinLength / 2
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength - (FinLength / 6)
        Call LocateMid(dpP0, dpP1, P3)
        Call AddLineBP(dpP1, P3)

        dpP0.X = udtAccess.Width - 1
        dpP0.Y = FinLength / 6
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Right guide point is (2×Width/3, FinLength/3); P4 is a third of the way to it from
        ' (Width - 1, FinLength/6).
        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = FinLength / 3
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP1, dpP0, Length1 / 3, P4)
        Call AddArcBP(dpP1, P4, P3)

        ' Bottom edge runs from x 1 to Width - 1, matching the inset where both lower curves end.
        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Marking one unit above the bottom edge, with its note centred below it at y 0.5.
        dpP0.X = 1
        dpP0.Y = 1
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 1
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0.5
        Call AddTextBP(dpP0, "Attach Waist Tie Here")

        'Top Strap
        '------------
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' Adjustable strap: 2 wide and 12 long, labelled with DrawText on its own layer.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 12
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 12
        dpP1.X = 2
        dpP1.Y = 12
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 12
        dpP1.X = 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0.5
        dpP0.Y = 5
        gsPieceName = "Adjustable Straps"
        Call DrawText(dpP0, 143)

        'Bottom Strap
        '------------
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 15
        Call AddLineBP(dpP0, dpP1)

        ' The waist tie's top edge is a fold line widened by SeamAll on each side and tagged as a
        ' mirror line; with SeamAll 0.5 it runs from x -0.5 to 2.5 at y 15.
        dpP0.X = 0 - udtSetting.SeamAll
        dpP0.Y = 15
        dpP1.X = 2 + udtSetting.SeamAll
        dpP1.Y = 15
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetMirrorLineXData(glEHandle0)
        End If

        dpP0.X = 2
        dpP0.Y = 15
        dpP1.X = 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' The tie's right edge is tagged with SetNumCopiesXData and a count of 1 straight after it
        ' is drawn, before the bottom edge is added.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetNumCopiesXData(glEHandle0, 1)
        End If

        dpP0.X = 2
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        '-----------
        dpP0.X = 0.5
        dpP0.Y = 5
        gsPieceName = "Waist Tie On Fold"
        Call DrawText(dpP0, 102)

        ' Seams for all four layers, each gated on a positive allowance.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(143, colStraps, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Chair Top"
        Call DrawText(dpP0, 100)

        ' Both main labels use the same point (Width/2, Length/2), each on its own layer.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Chair Bottom"
        Call DrawText(dpP0, 104)

        ' Offsets: bottom piece Width + 6 right, strap 6 left, tie 12 left.
        dpP0.X = udtAccess.Width + 6
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = 0 - 6
        dpP0.Y = 0
        Call SeparatePieces(143, dpP0)

        dpP0.X = 0 - 12
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a top panel on layer 100 and a leg-shaped bottom on layer 104. FinLength is first
    ''' Length + 20, so the panel spans y from 0.6 × FinLength to FinLength + 6 and sits 2 wider
    ''' than Width on each side; then FinLength is reset to 0.6 × Length and the bottom is built the
    ''' same way as the PortableHighChair bottom. Only layer 104 receives seams, a label and an
    ''' offset.
    ''' </summary>
    Friend Sub BabyChair()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' With Length 20, FinLength is 40: the panel's top edge is at 46, the horizontal markings
        ' at 43 and 40, and the bottom edge at 24.
        FinLength = udtAccess.Length + 20

        'Top
        dpP0.X = 0 - 2
        dpP0.Y = FinLength + 6
        dpP1.X = udtAccess.Width + 2
        dpP1.Y = FinLength + 6
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0 - 2
        dpP0.Y = FinLength + 3
        dpP1.X = udtAccess.Width + 2
        dpP1.Y = FinLength + 3
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 - 2
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width + 2
        dpP1.Y = FinLength
        Call DrawMarkings(dpP0, dpP1)

        ' Vertical markings at x = Width and x = 0 run the full panel height, inside the solid
        ' edges at Width + 2 and -2.
        dpP0.X = udtAccess.Width
        dpP0.Y = FinLength + 6
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength * 0.6
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width + 2
        dpP0.Y = FinLength + 6
        dpP1.X = udtAccess.Width + 2
        dpP1.Y = FinLength * 0.6
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FinLength * 0.6
        dpP1.X = 0
        dpP1.Y = FinLength + 6
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = 0 - 2
        dpP0.Y = FinLength * 0.6
        dpP1.X = 0 - 2
        dpP1.Y = FinLength + 6
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0 - 2
        dpP0.Y = FinLength * 0.6
        dpP1.X = udtAccess.Width + 2
        dpP1.Y = FinLength * 0.6
        Call AddLineBP(dpP0, dpP1)

        'Bottom
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' From here FinLength is 0.6 × Length, 12 when Length is 20, replacing the value used for
        ' the top panel.
        FinLength = udtAccess.Length - (udtAccess.Length * 0.4)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = FinLength
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = FinLength / 2
        dpP1.X = 0
        dpP1.Y = FinLength - (FinLength / 6)
        Call LocateMid(dpP0, dpP1, P0)
        Call AddLineBP(dpP1, P0)

        ' Left leg curve as in PortableHighChair: P1 lies a third of the way from (1, FinLength/6)
        ' toward the guide point, and the arc runs through P1 to P0.
        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = (udtAccess.Length - (FinLength * 0.4)) / 3
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP1, dpP0, Length1 / 3, P1)
        Call AddArcBP(dpP1, P1, P0)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = FinLength / 6
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = FinLength
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength - (FinLength / 6)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = FinLength / 2
        dpP1.X = udtAccess.Width
        dpP1.Y = FinLength - (FinLength / 6)
        Call LocateMid(dpP0, dpP1, P3)
        Call AddLineBP(dpP1, P3)

        dpP0.X = udtAccess.Width - 1
        dpP0.Y = FinLength / 6
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = FinLength / 3
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = FinLength / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP1, dpP0, Length1 / 3, P4)
        Call AddArcBP(dpP1, P4, P3)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Seams are added for layer 104 only; layer 100 gets no AddSeams, DrawText or
        ' SeparatePieces call here.
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Diaper"
        Call DrawText(dpP0, 104)

        ' The bottom piece's offset is Width + 6 across and Length up.
        dpP0.X = udtAccess.Width + 6
        dpP0.Y = udtAccess.Length
        Call SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws half of a fitted sheet on layer 100, folded along y = 0: Width + 2×Depth wide, with
    ''' straight sides up to Length/2 and a top edge at Length/2 + Depth between two Depth-square
    ''' corner cut-outs. With Width 28, Length 52 and Depth 6 it is 40 wide, the sides stop at 26
    ''' and the top edge is at 32 with 6 by 6 corners removed.
    ''' </summary>
    Friend Sub CribSheet()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' The fold marking extends SeamAll past both sides so it spans the seam allowance too.
        dpP0.X = 0 - udtSetting.SeamAll
        dpP0.Y = 0
        dpP1.X = udtAccess.Width + (udtAccess.Depth * 2) + udtSetting.SeamAll
        dpP1.Y = 0
        Call DrawMarkings(dpP0, dpP1)

        ' The note is centred on dpP1.X, which still includes SeamAll, and sits 0.375 above the
        ' fold.
        dpP0.X = dpP1.X / 2
        dpP0.Y = 0.375
        Call AddTextBP(dpP0, "Foldline")

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length / 2
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = (udtAccess.Length / 2) + udtAccess.Depth
        dpP1.X = (udtAccess.Width + (udtAccess.Depth * 2)) - udtAccess.Depth
        dpP1.Y = (udtAccess.Length / 2) + udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        ' Expressions like (Length/2 + Depth) - Depth reduce to Length/2; each cut-out is one
        ' vertical and one horizontal line meeting at (Depth, Length/2) on the left and (Width +
        ' Depth, Length/2) on the right.
        dpP0.X = udtAccess.Depth
        dpP0.Y = (udtAccess.Length / 2) + udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = ((udtAccess.Length / 2) + udtAccess.Depth) - udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = ((udtAccess.Length / 2) + udtAccess.Depth) - udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = ((udtAccess.Length / 2) + udtAccess.Depth) - udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Width + (udtAccess.Depth * 2))
        dpP0.Y = (udtAccess.Length / 2)
        dpP1.X = (udtAccess.Width + (udtAccess.Depth * 2))
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Width + (udtAccess.Depth * 2)) - udtAccess.Depth
        dpP0.Y = (udtAccess.Length / 2) + udtAccess.Depth
        dpP1.X = (udtAccess.Width + (udtAccess.Depth * 2)) - udtAccess.Depth
        dpP1.Y = ((udtAccess.Length / 2) + udtAccess.Depth) - udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width + (udtAccess.Depth * 2)
        dpP0.Y = ((udtAccess.Length / 2) + udtAccess.Depth) - udtAccess.Depth
        dpP1.X = (udtAccess.Width + (udtAccess.Depth * 2)) - udtAccess.Depth
        dpP1.Y = ((udtAccess.Length / 2) + udtAccess.Depth) - udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)

        ' Label at half the width and half the piece height, y 16 in the example.
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = ((udtAccess.Length / 2) + udtAccess.Depth) / 2
        gsPieceName = "Crib Sheet on Fold"
        Call DrawText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Draws half of a car seat cover on layer 100 and a face-cover rectangle on layer 102. The
    ''' half piece is Width/2 + Depth wide and Length + 2×Depth tall with Depth-square notches at
    ''' its two outer corners; its inner edge at x = Width/2 + Depth is broken by an arc Diameter
    ''' tall that starts a third of the way down. With Width 20, Length 30, Depth 3 and Diameter 6
    ''' that edge is at x 13 and 36 tall, the arc spans y 24 to 18 and reaches x 10.
    ''' </summary>
    Friend Sub CarSeatCover()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = udtAccess.Depth
        dpP0.Y = 0
        dpP1.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = 0
        dpP1.Y = udtAccess.Length + udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = udtAccess.Length + (udtAccess.Depth * 2)
        dpP1.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP1.Y = udtAccess.Length + (udtAccess.Depth * 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = udtAccess.Length + udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Length + (udtAccess.Depth * 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length + udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Length + udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Depth
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' Length1 is measured only, never drawn: the full height of the inner edge, Length +
        ' 2×Depth, used to place the opening.
        dpP0.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP0.Y = udtAccess.Length + (udtAccess.Depth * 2)
        dpP1.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP1.Y = 0
        Length1 = LINELENGTH(dpP0, dpP1)

        ' The arc starts Length1/3 below the top, passes Diameter/2 inward and Diameter/2 lower,
        ' and ends Diameter below its start, back on the inner edge line.
        dpP0.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP0.Y = (udtAccess.Length + (udtAccess.Depth * 2)) - (Length1 / 3)
        dpP1.X = ((udtAccess.Width / 2) + udtAccess.Depth) - (udtAccess.Diameter / 2)
        dpP1.Y = ((udtAccess.Length + (udtAccess.Depth * 2)) - (Length1 / 3)) - (udtAccess.Diameter / 2)
        dpP2.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP2.Y = ((udtAccess.Length + (udtAccess.Depth * 2)) - (Length1 / 3)) - udtAccess.Diameter
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' Straight parts of the inner edge above and below the opening.
        dpP0.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP0.Y = udtAccess.Length + (udtAccess.Depth * 2)
        dpP1.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP1.Y = (udtAccess.Length + (udtAccess.Depth * 2)) - (Length1 / 3)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP0.Y = ((udtAccess.Length + (udtAccess.Depth * 2)) - (Length1 / 3)) - udtAccess.Diameter
        dpP1.X = (udtAccess.Width / 2) + udtAccess.Depth
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        '****

        'Bottom Rectangle
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Face cover: Width - 3 by Diameter + 5; 17 by 11 with the sample sizes.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Diameter + 5
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Diameter + 5
        dpP1.X = udtAccess.Width - 3
        dpP1.Y = udtAccess.Diameter + 5
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - 3
        dpP0.Y = udtAccess.Diameter + 5
        dpP1.X = udtAccess.Width - 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Car Seat Cover"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Diameter / 2
        gsPieceName = "Face Cover"
        Call DrawText(dpP0, 102)

        ' Face cover offset is the half piece's width plus 3.
        dpP0.X = (udtAccess.Width / 2) + udtAccess.Depth + 3
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one Width/2 by Length rectangle on layer 100 with optional seams and a label at
    ''' (Width/2, Length/2); with Width 30 and Length 20 it is 15 by 20.
    ''' </summary>
    Friend Sub Sling()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Sling"
        Call DrawText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Draws a Width by Length rectangle on layer 100 whose right edge is mostly replaced by an
    ''' arc. intNoof3ds is fixed at 4, and half of it sets how far the arc's middle point sits left
    ''' of and below its top end.
    ''' </summary>
    Friend Sub NursingPillow()
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Dim intNoof3ds As Double
        intNoof3ds = 4

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        ' Length1 is Length/4, so the arc starts and ends Length/12 from the top and bottom; with
        ' Length 24 it runs from (Width, 22) through (Width - 2, 20) to (Width, 2).
        Length1 = udtAccess.Length / 4

        dpP0.X = udtAccess.Width
        dpP0.Y = (udtAccess.Length) - (Length1 / 3)
        dpP1.X = (udtAccess.Width) - (intNoof3ds / 2)
        dpP1.Y = ((udtAccess.Length) - (Length1 / 3)) - (intNoof3ds / 2)
        dpP2.X = udtAccess.Width
        dpP2.Y = Length1 / 3
        Call AddArcBP(dpP0, dpP1, dpP2)

        ' Short straight pieces of the right edge fill the Length/12 gaps above and below the arc.
        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = (udtAccess.Length) - (Length1 / 3)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = Length1 / 3
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Nursing Pillow"
        Call DrawText(dpP0, 100)

    End Sub

    ''' <summary>
    ''' Draws a swaddle from wearer measurements rather than udtAccess: a central body iWidth/3 wide
    ''' with side flaps and a curved top on layer 100, a top pocket on layer 104, a left side pocket
    ''' on layer 105 and a bottom pocket on layer 102. The sizes are integers from CInt, yet later
    ''' divisions such as iWidth / 3 still give fractions because / yields a Double.
    ''' </summary>
    Friend Sub Swaddling()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        ' Example: Height 30, gdShWrist 8 and ChestCir 40 give iHeight 30, iWidth CInt(16 + 20 +
        ' 8) = 44 and iDepth 10; CInt raises OverflowException for results outside the Integer
        ' range.
        iHeight = CInt(udtMeas.Height)
        iWidth = CInt((gdShWrist * 2) + (udtMeas.ChestCir / 2) + 8)
        iDepth = CInt(iHeight / 3)

        ' Body bottom: iWidth/3 wide, 14.667 in the example, and iDepth tall.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = iWidth / 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = iWidth / 3
        dpP0.Y = 0
        dpP1.X = iWidth / 3
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        ' Left flap spans x from -iDepth to 0 and y from iDepth to iHeight/2 + iDepth/2, 10 to 20
        ' in the example; the right flap mirrors it past iWidth/3.
        dpP0.X = 0
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = 0 - iDepth
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0 - iDepth
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = 0 - iDepth
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = iDepth
        dpP1.X = 0 - iDepth
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = iWidth / 3
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = (iWidth / 3) + iDepth
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (iWidth / 3) + iDepth
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = (iWidth / 3) + iDepth
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = iWidth / 3
        dpP0.Y = iDepth
        dpP1.X = (iWidth / 3) + iDepth
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        ' The top is laid out on a line iDepth above the flap tops, y 30 in the example; LegLength
        ' is its width, and P0, P1 and P2 come from Locate at LegLength/3 from each end and
        ' LocateMid.
        dpP0.X = 0
        dpP0.Y = iDepth + (iHeight / 2) + (iDepth / 2)
        dpP1.X = iWidth / 3
        dpP1.Y = iDepth + (iHeight / 2) + (iDepth / 2)
        LegLength = LINELENGTH(dpP0, dpP1)

        Call Locate(dpP0, dpP1, LegLength / 3, P0)
        Call Locate(dpP1, dpP0, LegLength / 3, P1)
        Call LocateMid(dpP0, dpP1, P2)

        ' P0 and P1 are each recomputed by Locate toward the flap's top corner with distance 1,
        ' reading and replacing themselves, before the side line down to that corner is drawn.
        dpP1.X = 0
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call Locate(P0, dpP1, 1, P0)
        Call AddLineBP(P0, dpP1)

        dpP1.X = iWidth / 3
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call Locate(P1, dpP1, 1, P1)
        Call AddLineBP(P1, dpP1)

        ' The top arc joins the adjusted P0 and P1 through P2.
        Call AddArcBP(P0, P2, P1)

        dpP0.X = 5
        dpP0.Y = iHeight / 2
        gsPieceName = "Swaddling"
        Call DrawText(dpP0, 100)

        'Create the Pockets
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' Top pocket reuses P0, P1 and P2: P3 and P4 come from Locate from each flap corner toward
        ' P0 or P1 with distance 1, the body's top arc is repeated, and a second arc from P3 to P4
        ' closes the pocket with its middle point only 0.25 right of and 0.05 above P3.
        dpP1.X = 0
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call Locate(dpP1, P0, 1, P3)
        Call AddLineBP(P0, P3)

        dpP1.X = iWidth / 3
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call Locate(dpP1, P1, 1, P4)
        Call AddLineBP(P1, P4)

        Call AddArcBP(P0, P2, P1)

        dpP1.X = P3.X + 0.25
        dpP1.Y = P3.Y + 0.05

        Call AddArcBP(P3, dpP1, P4)

        dpP0.X = 8
        dpP0.Y = iHeight - 5
        gsPieceName = "Top Pocket"
        Call DrawText(dpP0, 104)

        'Side Pockets
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Side pocket on the left only, inset to x = -1 from the flap's inner edge.
        dpP0.X = -1
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = 0 - iDepth
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0 - iDepth
        dpP0.Y = (iHeight / 2) + (iDepth / 2)
        dpP1.X = 0 - iDepth
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -1
        dpP0.Y = iDepth
        dpP1.X = 0 - iDepth
        dpP1.Y = iDepth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = -1
        dpP0.Y = iDepth
        dpP1.X = -1
        dpP1.Y = (iHeight / 2) + (iDepth / 2)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0 - (iDepth / 2)
        dpP0.Y = iHeight / 2
        gsPieceName = "Side Pockets"
        Call DrawText(dpP0, 105)

        'Bottom Pocket
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Bottom pocket is iWidth/3 wide and 3 taller than the body bottom.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = iWidth / 3
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = iDepth + 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = iWidth / 3
        dpP0.Y = 0
        dpP1.X = iWidth / 3
        dpP1.Y = iDepth + 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = iWidth / 3
        dpP0.Y = iDepth + 3
        dpP1.X = 0
        dpP1.Y = iDepth + 3
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 5
        dpP0.Y = 3
        gsPieceName = "Bottom Pocket"
        Call DrawText(dpP0, 102)

        ' Body and top pocket get seams with True, the side and bottom pockets with False.
        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(105, colUSBack, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)

        ' Offsets are iHeight/2 plus multiples of iDepth/2: 30 for the top and bottom pockets and
        ' 45 for the side pocket in the example, with small vertical shifts of 2 and -7.
        dpP0.X = (iHeight / 2) + ((iDepth / 2) * 3)
        dpP0.Y = 2
        Call SeparatePieces(104, dpP0)

        dpP0.X = (iHeight / 2) + ((iDepth / 2) * 6)
        dpP0.Y = 0
        Call SeparatePieces(105, dpP0)

        dpP0.X = (iHeight / 2) + ((iDepth / 2) * 3)
        dpP0.Y = -7
        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a Width by Depth base on layer 100, a body on layer 104 that is Width + Depth across
    ''' and Height - 9 tall with its left edge as a mirror line, and a 9-tall top with rounded
    ''' corners on layer 102. Each piece carries filled or outline circle and rectangle markings at
    ''' corners and fold points. With Width 12, Depth 8 and Height 24 the body is 20 by 15 and its
    ''' red fold lines are at x 6 and 14.
    ''' </summary>
    Friend Sub DiaperStacker()
        'Bottom Rectangle
        Dim temp As Double

        ' temp holds the body width, Width + Depth.
        temp = udtAccess.Width + udtAccess.Depth

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        ' The base's bottom edge is tagged with SetDoNotCopyXData straight after it is drawn,
        ' while Last still refers to it.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        ' Filled circles at both ends of each side edge of the base.
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Depth
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Depth
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)
        Call FilledCircleMarking(dpP0)
        Call FilledCircleMarking(dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        Call FilledRectangleMarking(dpP0)

        'Body
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        ' The body's left edge is drawn with DrawCB, extended SeamAll above and below, and tagged
        ' as a mirror line.
        dpP0.X = 0
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = 0
        dpP1.Y = (udtAccess.Height - 9) + udtSetting.SeamAll
        Call DrawCB(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetMirrorLineXData(glEHandle0)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = temp
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtAccess.Height - 9
        dpP1.X = temp
        dpP1.Y = udtAccess.Height - 9
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = temp
        dpP0.Y = udtAccess.Height - 9
        dpP1.X = temp
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' dpP1 is the bottom-right corner (temp, 0) and dpP0 the top-right (temp, Height - 9), so
        ' the filled rectangle goes at the bottom and the outline rectangle at the top.
        Call FilledRectangleMarking(dpP1)
        Call RectangleMarking(dpP0)

        'Fold Line
        gActiveCAD.SetColor(-1, Color.Red)
        ' Fold lines at Width/2 and temp - Width/2, after which colour and line type are restored
        ' before the circle markings at their bottoms.
        gActiveCAD.SetLineType(-1, 1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        dpP1.X = udtAccess.Width / 2
        dpP1.Y = udtAccess.Height - 9
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = temp - (udtAccess.Width / 2)
        dpP0.Y = 0
        dpP1.X = temp - (udtAccess.Width / 2)
        dpP1.Y = udtAccess.Height - 9
        Call AddLineBP(dpP0, dpP1)


        gActiveCAD.SetColor(-1, colUBack)
        gActiveCAD.SetLineType(-1, 0)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0
        Call FilledCircleMarking(dpP0)

        dpP0.X = temp - (udtAccess.Width / 2)
        dpP0.Y = 0
        Call FilledCircleMarking(dpP0)

        'Top
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Top piece: straight sides up to 4.5, straight top at 9 between Width/3 and 2×Width/3,
        ' and the same corner-arc pattern as the cushions; its height does not follow any input.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = 4.5
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 9
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = 9
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = 9
        dpP1.X = udtAccess.Width - ((udtAccess.Width / 3) - 0.25)
        dpP1.Y = 9

        dpP2.X = udtAccess.Width
        dpP2.Y = 4.5
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 9
        dpP1.X = (udtAccess.Width / 3) - 0.25
        dpP1.Y = 9

        dpP2.X = 0
        dpP2.Y = 4.5
        Call AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 4.5
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtAccess.Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 0

        Call RectangleMarking(dpP0)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(102, colUSFront, False)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, False)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Stacker Base"
        Call DrawText(dpP0, 100)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Height / 2
        gsPieceName = "Stacker Body on Fold"
        Call DrawText(dpP0, 104)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = 4.5
        gsPieceName = "Stacker Top"
        Call DrawText(dpP0, 102)

        ' The body's offset is a fixed 20 along X, not tied to temp; the top goes 1.5 × Depth up.
        dpP0.X = 20
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        dpP0.X = 0
        dpP0.Y = udtAccess.Depth * 1.5
        Call SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a diaper outline on layer 100 with leg curves and circle markings at their key points,
    ''' an elastic marking near the top, and a soaker-pad rectangle on layer 102. No AddSeams call
    ''' is made; the note placed under the label states that instead.
    ''' </summary>
    Friend Sub Diaper()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length
        Call AddLineBP(dpP0, dpP1)

        ' Elastic marking runs across the middle half of the width one unit below the top; its
        ' note reuses dpP0.Y to sit 0.375 below it.
        dpP0.X = udtAccess.Width / 4
        dpP0.Y = udtAccess.Length - 1
        dpP1.X = udtAccess.Width - (udtAccess.Width / 4)
        dpP1.Y = udtAccess.Length - 1
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = dpP0.Y - 0.375
        Call AddTextBP(dpP0, "Elastic")

        dpP0.X = 0
        dpP0.Y = udtAccess.Length
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - (udtAccess.Length / 6)
        Call AddLineBP(dpP0, dpP1)

        ' With Width 16 and Length 24, P0 comes from LocateMid of (5.333, 12) and (0, 20), and the
        ' straight side runs from y 24 down to 20.
        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length / 2
        dpP1.X = 0
        dpP1.Y = udtAccess.Length - (udtAccess.Length / 6)
        Call LocateMid(dpP0, dpP1, P0)
        Call AddLineBP(dpP1, P0)
        Call CircleMarking(P0)

        ' Length1 is the distance from (1, 4) to (5.333, 8), about 5.897; P1 is found a third of
        ' that toward the guide point, and the arc runs from (1, 4) through P1 to P0.
        dpP0.X = (udtAccess.Width / 3)
        dpP0.Y = (udtAccess.Length / 3)
        dpP1.X = 1
        dpP1.Y = udtAccess.Length / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP1, dpP0, Length1 / 3, P1)
        Call AddArcBP(dpP1, P1, P0)
        Call CircleMarking(P1)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = udtAccess.Length / 6
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width
        dpP0.Y = udtAccess.Length
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length - (udtAccess.Length / 6)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length / 2
        dpP1.X = udtAccess.Width
        dpP1.Y = udtAccess.Length - (udtAccess.Length / 6)
        Call LocateMid(dpP0, dpP1, P3)
        Call AddLineBP(dpP1, P3)
        Call CircleMarking(P3)

        dpP0.X = udtAccess.Width - 1
        dpP0.Y = udtAccess.Length / 6
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length / 3
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = udtAccess.Length / 6
        Length1 = LINELENGTH(dpP0, dpP1)
        Call Locate(dpP1, dpP0, Length1 / 3, P4)
        Call AddArcBP(dpP1, P4, P3)
        Call CircleMarking(P4)

        dpP0.X = 1
        dpP0.Y = 0
        dpP1.X = udtAccess.Width - 1
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)

        ' Soaker pad spans x from Width/3 to 2×Width/3 and y from 1 to Length - 1; its bottom edge
        ' is tagged SetDoNotCopyXData straight after drawing.
        dpP0.X = udtAccess.Width / 3
        dpP0.Y = 1
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            Call SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length - 1
        dpP1.X = udtAccess.Width / 3
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP0.Y = udtAccess.Length - 1
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = 1
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 3
        dpP0.Y = udtAccess.Length - 1
        dpP1.X = udtAccess.Width - (udtAccess.Width / 3)
        dpP1.Y = udtAccess.Length - 1
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Diaper"
        Call DrawText(dpP0, 100)

        ' The note sits 0.25 below the label; the layer is set back to 100 first because the
        ' soaker-pad section left 102 selected.
        dpP0.Y = dpP0.Y - 0.25
        gsPieceName = "No Seams - Serge All Edges"
        gActiveCAD.SetLayer(-1, 100)
        Call AddTextBP(dpP0, gsPieceName)
        dpP0.X = udtAccess.Width / 2
        dpP0.Y = udtAccess.Length / 2
        gsPieceName = "Soaker Pad"
        Call DrawText(dpP0, 102)

        ' Pad offset is Width to the right.
        dpP0.X = udtAccess.Width
        dpP0.Y = 0
        Call SeparatePieces(102, dpP0)


    End Sub

    ''' <summary>
    ''' Draws the bonnet back on layer 100 and a brim on layer 104 sized from it: FinLength is the
    ''' back's curved top plus its two sides, and the brim's base is exactly that long. The brim
    ''' widens by 1 beyond each end of the base and has a curved upper edge. Any exception while
    ''' drawing goes to GeneralError with the method name.
    ''' </summary>
    Friend Sub Bonnet()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            '--------------------------------------------------------------------
            'main back rectangle with darts
            '--------------------------------------------------------------------
            dpP0.X = 0
            ' P0 comes from LocateMid of the two top corners; P1 and P2 from Locate with distance
            ' 2 from each top corner toward P4 and P5, points 0.25 in from the bottom corners that
            ' also end the bottom line.
            dpP0.Y = udtAccess.Height
            dpP1.X = udtAccess.Width
            dpP1.Y = udtAccess.Height
            Call LocateMid(dpP0, dpP1, P0)

            dpP0.X = 0
            dpP0.Y = udtAccess.Height
            P4.X = 0.25
            P4.Y = 0
            Call Locate(dpP0, P4, 2, P1)

            dpP0.X = udtAccess.Width
            dpP0.Y = udtAccess.Height
            P5.X = udtAccess.Width - 0.25
            P5.Y = 0
            Call Locate(dpP0, P5, 2, P2)

            ' Arc across the top through P0; LENGTHOFARC on the same three points gives Length1.
            Call AddArcBP(P1, P0, P2)

            Length1 = LENGTHOFARC(P1, P0, P2)

            Call AddLineBP(P4, P5)

            Call AddLineBP(P1, P4)
            Length2 = LINELENGTH(P1, P4)

            Call AddLineBP(P2, P5)
            Length3 = LINELENGTH(P2, P5)

            ' FinLength = arc + left side + right side; an arc of 12 with sides of 5 gives 22.
            FinLength = Length1 + Length2 + Length3

            '--------------------------------------------------------------------
            'Brim
            '--------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            'BrimMain
            dpP0.X = -1
            ' The brim's guide line sits at 1.5 × Depth and runs 1 past both ends of FinLength; P0
            ' and P1 are an eighth of its length from each end and P2 between them.
            dpP0.Y = udtAccess.Depth + (udtAccess.Depth / 2)
            dpP1.X = FinLength + 1
            dpP1.Y = udtAccess.Depth + (udtAccess.Depth / 2)
            Length1 = LINELENGTH(dpP0, dpP1)

            ' Length2 lowers P0 and P1 but not P2, so the arc's middle is higher than its ends;
            ' with Depth 4 it is 2.5/1.5, about 1.667, putting P0 and P1 at y 4.333 against P2's
            ' 6.
            Length2 = ((udtAccess.Depth / 2) + 0.5) / 1.5

            Call Locate(dpP0, dpP1, Length1 / 8, P0)
            Call Locate(dpP1, dpP0, Length1 / 8, P1)
            Call LocateMid(P0, P1, P2)

            P0.Y = P0.Y - Length2
            P1.Y = P1.Y - Length2

            Call AddArcBP(P0, P2, P1)

            ' Side curves climb from the brim ends at (-1, Depth) and (FinLength + 1, Depth) to P0
            ' and P1, each with an ease circle marking at its top end.
            dpP0.X = -1
            dpP0.Y = udtAccess.Depth
            dpP1.X = -0.75
            dpP1.Y = udtAccess.Depth
            Call AddArcBP(dpP0, dpP1, P0)

            Call EaseCircleMarking(P0)

            dpP0.X = FinLength + 1
            dpP0.Y = udtAccess.Depth
            dpP1.X = FinLength + 0.75
            dpP1.Y = udtAccess.Depth
            Call AddArcBP(dpP0, dpP1, P1)

            Call EaseCircleMarking(P1)

            ' Slanted ends run from the base corners out by 1 to the side curves; the base itself
            ' is exactly FinLength long.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -1
            dpP1.Y = udtAccess.Depth
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = FinLength + 1
            dpP0.Y = udtAccess.Depth
            dpP1.X = FinLength
            dpP1.Y = 0
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = FinLength
            dpP1.Y = 0
            Call AddLineBP(dpP0, dpP1)

            ' Filled circles 0.5 inside each end of the base.
            dpP0.X = 0.5
            dpP0.Y = 0
            dpP1.X = FinLength - 0.5
            dpP1.Y = 0
            Call FilledCircleMarking(dpP0)
            Call FilledCircleMarking(dpP1)

            dpP0.X = udtAccess.Width / 3
            dpP0.Y = 2
            gsPieceName = "Bonnet Back"
            Call DrawText(dpP0, 100)

            dpP0.X = udtAccess.Width / 2
            dpP0.Y = 2
            gsPieceName = "Bonnet"
            Call DrawText(dpP0, 104)

            ' Both layers get seams with the True argument.
            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

            dpP0.X = udtAccess.Width * 2
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)


        Catch ex As Exception
            ' The Catch only hands the method name and exception to GeneralError; nothing here
            ' removes entities drawn before the failure.
            Call GeneralError((System.Reflection.MethodBase.GetCurrentMethod().Name), ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a hat half on layer 100 and a band on layer 104, each against a mirror fold at x =
    ''' Width, then sets the facing globals and calls GeneralFacing for the tie ends. Width is
    ''' Circum/2 - 1 and the hat is Circum tall; with Circum 16 it is 7 wide, its top edge is 1.5
    ''' long at y 16, and a slant runs from (5.5, 16) down to the left edge at y 5.333.
    ''' </summary>
    Friend Sub WinterHat()

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)

        Dim Width As Double, Length As Double

        Width = (udtAccess.Circum / 2) - 1
        Length = udtAccess.Circum

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The fold extends SeamAll past the top and bottom; Last fills the module's EHandle here
        ' rather than glEHandle0.
        dpP0.X = Width
        dpP0.Y = Length + udtSetting.SeamAll
        dpP1.X = Width
        dpP1.Y = -udtSetting.SeamAll
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(EHandle)
        If bReturnVal = True Then
            Call SetMirrorLineXData(EHandle)
        End If

        dpP0.X = Width
        dpP0.Y = Length
        dpP1.X = (Width - 1.5)
        dpP1.Y = Length
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (Width - 1.5)
        dpP0.Y = Length
        dpP1.X = 0
        dpP1.Y = (Length / 3)
        Call AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = (Length / 3)
        dpP1.X = 0
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        'Place Text
        dpP0.X = 2
        ' Hat label uses DrawStyleText; the fold note is placed 0.375 below it with AddTextBP.
        dpP0.Y = 2
        gsPieceName = "Hat"
        Call DrawStyleText(dpP0, 100)
        gsPieceName = "Place on Fold"
        dpP0.Y = dpP0.Y - 0.375
        Call AddTextBP(dpP0, gsPieceName)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = Width
        dpP1.Y = 0
        Call AddLineBP(dpP0, dpP1)

        ' The band's fold runs from SeamAll above y = 0 to 1 + SeamAll below it.
        dpP0.X = Width
        dpP0.Y = udtSetting.SeamAll
        dpP1.X = Width
        dpP1.Y = -(1 + udtSetting.SeamAll)
        Call DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(EHandle)
        If bReturnVal = True Then
            Call SetMirrorLineXData(EHandle)
        End If

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = -1
        Call AddLineBP(dpP0, dpP1)

        ' Band corners: P0 at x = Width - (Width/3 + 0.5) and P1 at Width/3 - 0.5, both Depth
        ' below zero, 4.167 and 1.833 when Width is 7; arcs rise from them to (Width, -1) and (0,
        ' -1), each with a middle point 0.25 above the corner.
        P0.X = Width - ((Width / 3) + 0.5)
        P0.Y = -udtAccess.Depth
        dpP0.X = Width
        dpP0.Y = -1
        dpP1.X = P0.X
        dpP1.Y = P0.Y + 0.25
        Call AddArcBP(P0, dpP1, dpP0)

        P1.X = ((Width / 3) - 0.5)
        P1.Y = -udtAccess.Depth

        dpP0.X = 0
        dpP0.Y = -1
        dpP1.X = P1.X
        dpP1.Y = P1.Y + 0.25
        Call AddArcBP(P1, dpP1, dpP0)
        Call AddLineBP(P0, P1)

        Call CircleMarking(P0)
        Call CircleMarking(P1)

        ' gdFacingWidth is twice the band's straight bottom, 4.667 in the example; it,
        ' gdFacingLength and gsPieceName are all assigned before GeneralFacing is called with two
        ' True arguments.
        gdFacingWidth = LINELENGTH(P0, P1) * 2

        dpP0.X = Width / 3
        dpP0.Y = -1

        gsPieceName = "Hat Band"
        Call AddTextBP(dpP0, gsPieceName)
        gsPieceName = "Place on Fold"
        dpP0.Y = dpP0.Y - 0.375
        Call AddTextBP(dpP0, gsPieceName)
        gsPieceName = "Foldline"
        dpP0.X = Width - 1
        dpP0.Y = -0.5
        Call AddTextBP(dpP0, gsPieceName)

        gdFacingLength = 20
        gsPieceName = "Tie Ends"
        Call GeneralFacing(True, True)

        If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
        If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

        ' Band offset is Width + 3 right and 5 up; layer 129, which this routine never selects
        ' itself, is offset Width + 10 right.
        dpP0.X = Width + 3
        dpP0.Y = 5
        Call SeparatePieces(104, dpP0)

        dpP0.X = Width + 10
        dpP0.Y = 0
        Call SeparatePieces(129, dpP0)

    End Sub

    ''' <summary>
    ''' Draws half of a blanket wrap on layer 100: a top edge at Height from x 0 to Width/2, a fold
    ''' line at x = Width/2 down to Height/4, a short slant to the bottom, and a curved outer edge
    ''' from the top-left corner to (Width/2 - 1, 0). A marking line Height/3 long rises from a
    ''' point a quarter of the way along that curve from its bottom end. Errors go to GeneralError.
    ''' </summary>
    Friend Sub BlanketWrap()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            dpP0.X = 0
            dpP0.Y = udtAccess.Height
            dpP1.X = udtAccess.Width / 2
            dpP1.Y = udtAccess.Height

            Call AddLineBP(dpP0, dpP1)

            dpP0.X = udtAccess.Width / 2
            dpP0.Y = udtAccess.Height + udtSetting.SeamAll
            dpP1.X = udtAccess.Width / 2
            ' The fold reaches SeamAll above the top edge and 2×SeamAll below its lower end at
            ' Height/4.
            dpP1.Y = (udtAccess.Height / 4) - (udtSetting.SeamAll * 2)
            Call DrawCF(dpP0, dpP1)

            dpP0.X = (udtAccess.Width / 2) - 1
            dpP0.Y = 0
            dpP1.X = udtAccess.Width / 2
            dpP1.Y = udtAccess.Height / 4

            Call AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = udtAccess.Height
            dpP1.X = 0
            dpP1.Y = udtAccess.Height - 0.25
            dpP2.X = (udtAccess.Width / 2) - 1
            dpP2.Y = 0
            Call AddArcBP(dpP0, dpP1, dpP2)

            ' Length1 is the curve's length from the same three points; LocatePtArc gets those
            ' points in reverse order and Length1/4, producing P0 on the curve.
            Length1 = LENGTHOFARC(dpP0, dpP1, dpP2)

            Call LocatePtArc(dpP2, dpP1, dpP0, Length1 / 4, P0)

            ' The marking goes straight up from P0 by Height/3, 12 when Height is 36.
            dpP0.X = P0.X
            dpP0.Y = P0.Y + (udtAccess.Height / 3)

            Call DrawMarkings(dpP0, P0)

            gsPieceName = "Blanket Wrap"
            dpP0.X = udtAccess.Width / 3
            dpP0.Y = udtAccess.Height / 3
            Call DrawText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)

        Catch ex As Exception
            ' The Catch only reports through GeneralError with the method name; entities already
            ' drawn are left as they are.
            Call GeneralError((System.Reflection.MethodBase.GetCurrentMethod().Name), ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a bootie upper on layer 100 against a fold at x = Width and a sole on layer 104 closed
    ''' by four arcs. FootLength is Length + 0.25 and Width is Length/2 + 2; with Length 4 these are
    ''' 4.25 and 4, the upper reaches y -4.75 and the sole is 2.125 wide and 4.5 tall.
    ''' </summary>
    Friend Sub Booties()
        Try
            Dim FootLength As Double
            Dim Width As Double
            FootLength = udtAccess.Length + 0.25
            Width = (udtAccess.Length / 2) + 2

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Cuff strip 1 tall above y = 0, with a marking along y = 0 and a fold line up its
            ' right side extended by SeamAll; only the lower fold line that follows is tagged as a
            ' mirror line.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = Width
            dpP1.Y = 0
            Call DrawMarkings(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = 1
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 1
            dpP1.X = Width
            dpP1.Y = 1
            Call AddLineBP(dpP0, dpP1)

            dpP0.X = Width
            dpP0.Y = 0
            dpP1.X = Width
            dpP1.Y = 1 + udtSetting.SeamAll
            Call DrawCF(dpP0, dpP1)

            ' Lower fold runs from y 0 down to FootLength + 0.5 + SeamAll below.
            dpP0.X = Width
            dpP0.Y = 0
            dpP1.X = Width
            dpP1.Y = -(FootLength + 0.5 + udtSetting.SeamAll)
            Call DrawCF(dpP0, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then
                Call SetMirrorLineXData(glEHandle0)
            End If

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = -(FootLength / 3)
            Call AddLineBP(dpP0, dpP1)

            ' P0 comes from LocateMid of (0, -FootLength/3), where the straight side ends, and
            ' (Width, -(FootLength + 0.5)), the bottom of the fold; two arcs join P0 to each, with
            ' middle points 0.25 from those ends on their own horizontal lines.
            dpP0.X = 0
            dpP0.Y = -(FootLength / 3)
            dpP1.X = Width
            dpP1.Y = -(FootLength + 0.5)
            Call LocateMid(dpP0, dpP1, P0)

            dpP0.X = Width - 0.25
            dpP0.Y = -(FootLength + 0.5)

            dpP1.X = Width
            dpP1.Y = -(FootLength + 0.5)
            Call AddArcBP(P0, dpP0, dpP1)

            dpP0.X = 0.25
            dpP0.Y = -(FootLength / 3)

            dpP1.X = 0
            dpP1.Y = -(FootLength / 3)
            Call AddArcBP(P0, dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)

            ' Sole: P0 and P3 come from LocateMid across the top and bottom; P1, P4, P2 and P5
            ' from Locate 0.25 in from the ends of the two long sides.
            dpP0.X = 0
            dpP0.Y = FootLength + 0.25
            dpP1.X = FootLength / 2
            dpP1.Y = FootLength + 0.25
            Call LocateMid(dpP0, dpP1, P0)

            dpP0.X = 0.25
            dpP0.Y = 0
            dpP1.X = (FootLength / 2) - 0.25
            dpP1.Y = 0
            Call LocateMid(dpP0, dpP1, P3)

            dpP0.X = 0.25
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = FootLength + 0.25
            Call Locate(dpP0, dpP1, 0.25, P4)
            Call Locate(dpP1, dpP0, 0.25, P1)

            dpP0.X = FootLength / 2
            dpP0.Y = FootLength + 0.25
            dpP1.X = (FootLength / 2) - 0.25
            dpP1.Y = 0
            Call Locate(dpP0, dpP1, 0.25, P2)
            Call Locate(dpP1, dpP0, 0.25, P5)

            ' P6 and P7 start from LocateMid of each side's end points and are then pushed 0.5
            ' outward on X, so the side arcs pass outside the straight line between their ends.
            Call LocateMid(P1, P4, P6)
            Call LocateMid(P2, P5, P7)

            P6.X = P6.X - 0.5
            P7.X = P7.X + 0.5

            ' Four arcs close the sole: top, bottom, left and right, each sharing its end points
            ' with its neighbours.
            Call AddArcBP(P1, P0, P2)
            Call AddArcBP(P4, P3, P5)
            Call AddArcBP(P1, P6, P4)
            Call AddArcBP(P2, P7, P5)

            dpP0.X = 0
            dpP0.Y = FootLength / 2
            gsPieceName = "Footie Sole"
            Call DrawText(dpP0, 104)

            dpP0.X = 1
            dpP0.Y = -0.5
            gsPieceName = "Footie Upper"
            Call DrawText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then Call AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then Call AddSeams(104, colUBack, True)

            ' Sole offset is 2 × Length right and FootLength down.
            dpP0.X = udtAccess.Length * 2
            dpP0.Y = -FootLength
            Call SeparatePieces(104, dpP0)

        Catch ex As Exception
            ' The Catch only reports through GeneralError with the method name; entities already
            ' drawn are left as they are.
            Call GeneralError((System.Reflection.MethodBase.GetCurrentMethod().Name), ex)
        End Try

    End Sub


End Module
