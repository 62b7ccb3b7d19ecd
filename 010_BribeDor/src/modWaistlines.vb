''' <summary>
''' Draws waistband, yoke, fly and belt-loop pieces through gActiveCAD. Each routine sets a layer
''' and color, lays out lines and arcs in local coordinates, adds notches and text, calls AddSeams
''' when SeamAll is positive, and hands the layer to SeparatePieces. Bands run leftward from X = 0
''' along negative X, with Y = 0 as one long edge, and most are drawn twice the finished width tall.
''' All routines write into the same module-level scratch points and into the shared FExtension and
''' BExtension, which WaistbandExtensions fills by reference, so values left by one routine are seen
''' by the next one that reads them without recomputing.
''' </summary>
Module modWaistlines
    ''' <summary>
    ''' Scratch points reused by every routine in the module. Most steps set both X and Y before
    ''' calling a drawing helper, but the belt-loop steps change only Y and keep the X left by the
    ''' notch just drawn.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' Shared extension lengths past the CF and CB ends. WaistbandExtensions writes them by
    ''' reference, and for garment types or closures it does not list they keep whatever an earlier
    ''' routine left in them.
    ''' </summary>
    Dim FExtension, BExtension As Double
    ''' <summary>
    ''' Computed only in ContouredWaistband: P0 and P1 end the front and back short edges, and P2 is
    ''' the middle point of the inner arc.
    ''' </summary>
    Dim P0, P1, P2 As Point2d
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last; the handle in glEHandle0 is passed on only when this is
    ''' True.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Draws the one-piece straight waistband on layer 135, choosing its notch, belt-loop and
    ''' end-line layout first by giGarmentType and then by udtStyle.LClosure. The band body spans
    ''' (gdFWaistLength + gdBWaistLength) * 2 from X = 0 leftward, with BExtension beyond the far
    ''' end and FExtension to the right of X = 0. With front 7 and back 8 the body runs from 0 to
    ''' -30, the middle notch sits at -15, and with BExtension 2 the long lines reach -32.
    ''' </summary>
    Friend Sub PantWaistband()
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        'Front and back waistband extensions, length of darts and tucks
        WaistbandExtensions(FExtension, BExtension)

        'First line on bottom
        dpP0.X = FExtension : dpP0.Y = 0
        ' The far end includes BExtension and the near end starts at FExtension, so the bottom
        ' line is longer than the band body by both extensions.
        dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Last is called right after AddLineBP so that glEHandle0 refers to this bottom line; it
        ' is the only entity of the piece given SetDoNotCopyXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw top line of the waistband
        dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP0.Y = udtSetting.WaistbandWidth * 2
        ' The top edge sits at twice WaistbandWidth, for example at 3 for a width of 1.5, and
        ' spans the same X range as the bottom line.
        dpP1.X = FExtension : dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        'Draw markings of waistband width
        dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP0.Y = udtSetting.WaistbandWidth
        ' Markings run along the midline at Y = WaistbandWidth, half of the drawn height.
        dpP1.X = FExtension : dpP1.Y = udtSetting.WaistbandWidth
        DrawMarkings(dpP0, dpP1)

        ' Garment type 1 gets one fixed layout; every other type branches on the lower closure
        ' code.
        Select Case giGarmentType
            Case 1
                'Draw bottom notches
                FExtension = 0
                'Back
                dpP0.X = -gdBWaistLength : dpP0.Y = 0
                ' FExtension has just been cleared in the shared field; WaistbandExtensions
                ' already gives type 1 a front extension of 0. These short notches rise 0.25 from
                ' the bottom edge at -gdBWaistLength.
                dpP1.X = -gdBWaistLength : dpP1.Y = 0.25
                DrawNotch(dpP0, dpP1)
                ' Mirror notch the same distance from the other end: with a total of 30 and a back
                ' length of 8 it lands at -22, while the first one is at -8.
                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP0.Y = 0
                dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP1.Y = 0.25
                DrawNotch(dpP0, dpP1)
                'Front
                dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                ' The middle notch at -(front + back) spans the full drawn height, unlike the 0.25
                ' quarter notches.
                dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
                DrawNotch(dpP0, dpP1)

                'Draw top notches 
                dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                ' Closing edge at X = 0 from top to bottom; with the front extension at 0 there is
                ' no separate extension edge for this type.
                dpP1.X = 0 : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                'Text CF and CB
                dpP0.X = -0.125 : dpP0.Y = udtSetting.WaistbandWidth + 0.25 : DrawCBText(dpP0)
                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
                dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
                ' DrawCB marks the end of the band body at -total; the closing edge drawn next
                ' sits at -(total + BExtension), so the BExtension of 2 that type 1 gets forms a
                ' tab beyond the CB mark.
                DrawCB(dpP0, dpP1)
                dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP0.Y = 0
                dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP1.Y = udtSetting.WaistbandWidth * 2
                AddLineBP(dpP0, dpP1)

            Case Else
                ' The closure code chooses which length sets the quarter notches. Codes 0 and 6
                ' use the back length on both sides, 1, 2 and 3 use the front length, and the
                ' fallback uses the front length on one side and the back length on the other.
                Select Case udtStyle.LClosure
                    Case 0
                        'Draw notches
                        dpP0.X = -gdBWaistLength : dpP0.Y = 0
                        ' Notch at -gdBWaistLength, measured from the X = 0 end.
                        dpP1.X = -gdBWaistLength : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            ' dpP0.X still holds the notch position, so only Y changes and the
                            ' first loop diamond sits on the midline directly above the notch.
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -gdBWaistLength / 2 : dpP0.Y = udtSetting.WaistbandWidth
                            ' Loops at one half and one and a half times the quarter length; with
                            ' a back length of 8 the three diamonds on this side fall at -8, -4
                            ' and -12.
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -(gdBWaistLength + gdBWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw notches BACK
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP0.Y = 0
                        ' The far-side notch mirrors the first one: with a total of 30 and a back
                        ' length of 8 it lands at -22.
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            ' Again reuses the X of the notch just set and only moves Y to the
                            ' midline.
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            ' Mirrored loops at -(total - back/2) and -(total - 1.5 * back), which
                            ' gives -26 and -18 for a total of 30 and a back length of 8.
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2)) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'CF Notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                        ' The middle notch at -(front + back) spans the full height.
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        'First Belt Loop
                        If udtStyle.BeltLoops = True Then
                            ' When belt loops are on, a seventh diamond sits on the middle notch,
                            ' so this layout gives three loops on each side plus one in the
                            ' middle.
                            dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw line on narrow top edge
                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        ' In this branch both short edges are drawn at exactly 0 and -total, and
                        ' neither extension is added.
                        AddLineBP(dpP0, dpP1)

                        'Draw line connecting end of waistband
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Closures 1 and 2 set the quarter notches from the front length and draw both
                    ' extensions as separate edges beyond the CF and CB marks.
                    Case 1, 2
                        'Draw notches FRONT
                        dpP0.X = -gdFWaistLength : dpP0.Y = 0
                        dpP1.X = -gdFWaistLength : dpP1.Y = 0.25
                        ' Notch at -gdFWaistLength, so the front sections lie at both ends of the
                        ' band.
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            ' Reuses the notch X, as in the closure 0 branch.
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -gdFWaistLength / 2 : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            ' With a front length of 7 the loops on this side sit at -7, -3.5 and
                            ' -10.5.
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw notches BACK
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP0.Y = 0
                        ' Mirror of the front notch at -(total - front), for example -23 for a
                        ' total of 30 and a front length of 7.
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            ' Mirrored loops at -(total - front/2) and -(total - 1.5 * front).
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2)) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'CF Notch 
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        'First Belt Loop
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw line along narrow top edge
                        dpP0.X = FExtension : dpP0.Y = udtSetting.WaistbandWidth * 2
                        ' The outer edge sits at X = FExtension, to the right of the CF mark at 0,
                        ' so the extension lies between this edge and the mark drawn next.
                        dpP1.X = FExtension : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        'Draw CF line with marking
                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        ' DrawCF marks X = 0 inside the outline here, not at its edge.
                        DrawCF(dpP0, dpP1)

                        'Text CF 
                        dpP0.X = -0.125 : dpP0.Y = 0.125 : DrawCFText(dpP0)

                        'Draw line along narrow bottom edge
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension) : dpP0.Y = 0
                        ' The far edge includes BExtension, which leaves room between it and the
                        ' CB mark at -total drawn next.
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        'Draw CB line with marking
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        ' After this call dpP0 is the lower end of this mark, so the text below
                        ' goes 0.125 right of -total, inside the band body, at height 0.125.
                        DrawCF(dpP0, dpP1)

                        'Text CB
                        dpP0.X = dpP0.X + 0.125 : dpP0.Y = 0.125 : DrawCFText(dpP0)

                    ' Closure 3 follows the closure 1 and 2 layout on the front side, but its far
                    ' end closes at -total with no back extension edge.
                    Case 3
                        'Draw notches FRONT
                        dpP0.X = -gdFWaistLength : dpP0.Y = 0
                        dpP1.X = -gdFWaistLength : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -gdFWaistLength / 2 : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw notches BACK
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop 
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdFWaistLength + gdFWaistLength / 2)) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'CF Notch 
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        'First Belt Loop
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw line along narrow top edge
                        dpP0.X = FExtension : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension : dpP1.Y = 0
                        ' Front extension edge as for closures 1 and 2; for DOBBY closure 3,
                        ' WaistbandExtensions sets FExtension to 2.
                        AddLineBP(dpP0, dpP1)

                        'Draw CF 
                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        'Text CF
                        dpP0.X = -0.125 : dpP0.Y = 0.125 : DrawCFText(dpP0)

                        'Draw line along narrow bottom edge
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        ' Unlike closures 1 and 2, no BExtension is added at this end; DOBBY
                        ' closure 3 gets a BExtension of 0 from WaistbandExtensions.
                        AddLineBP(dpP0, dpP1)

                    ' Closure 6 uses back-length notches like closure 0, but ends with an edge
                    ' past CB and places CB text near X = 0.
                    Case 6
                        'Draw notches
                        dpP0.X = -gdBWaistLength : dpP0.Y = 0
                        dpP1.X = -gdBWaistLength : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -gdBWaistLength / 2 : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -(gdBWaistLength + gdBWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw notches BACK 
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2)) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'CF Notch
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        'First Belt Loop
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw line along narrow top edge
                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        ' There is no front extension edge, so the short edge stays at X = 0.
                        AddLineBP(dpP0, dpP1)

                        'Draw CB
                        dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP0.Y = 0
                        dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2)) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        ' Outer edge at -(total + BExtension). For DOBBY closure 6 BExtension is
                        ' 2, so with a total of 30 this edge is at -32 and the CB mark drawn next
                        ' is at -30.
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCB(dpP0, dpP1)

                        'Text Markings CB
                        dpP0.X = -0.125 : dpP0.Y = udtSetting.WaistbandWidth + 0.25
                        DrawCBText(dpP0)

                    ' Fallback for closures not listed above: front notch from the front length,
                    ' back notch from the back length, and a CF mark that reaches past both long
                    ' edges by SeamAll.
                    Case Else
                        'Draw notches at quarter markings
                        'FRONT
                        dpP0.X = -gdFWaistLength : dpP0.Y = 0
                        dpP1.X = -gdFWaistLength : dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -gdFWaistLength / 2 : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -(gdFWaistLength + gdFWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'BACK
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength) : dpP1.Y = 0.25
                        ' This back notch uses the back length while the first notch used the
                        ' front length: with front 7, back 8 and a total of 30 the notches sit at
                        ' -7 and -22.
                        DrawNotch(dpP0, dpP1)
                        'Belt Loops
                        If udtStyle.BeltLoops = True Then
                            'First Belt Loop
                            dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Second Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength / 2) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                            'Third Belt Loop
                            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - (gdBWaistLength + gdBWaistLength / 2)) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw extension and CF
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawNotch(dpP0, dpP1)
                        'First Belt Loop
                        If udtStyle.BeltLoops = True Then
                            dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = udtSetting.WaistbandWidth
                            DrawDiamondMarking(dpP0)
                        End If

                        'Draw line along narrow top edge
                        dpP0.X = FExtension : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension : dpP1.Y = 0
                        ' Edge at FExtension. For a DOBBY closure that WaistbandExtensions does
                        ' not list, this is whatever value an earlier routine left in the shared
                        ' field.
                        AddLineBP(dpP0, dpP1)

                        'Draw CF with seam allowance
                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll
                        ' The CF mark reaches SeamAll past both long edges: with a width of 1.5
                        ' and SeamAll 0.5 it runs from -0.5 to 3.5.
                        dpP1.X = 0 : dpP1.Y = -udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)
                        dpP0.X = -0.125 : dpP0.Y = 0.125 : DrawCFText(dpP0)

                        'Draw line along narrow bottom edge
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)
                End Select

        End Select

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Place text and text markings
        dpP0.X = -4 : dpP0.Y = udtSetting.WaistbandWidth
        ' gsPieceName is set just before DrawText, which is not passed the name directly.
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        ' Only types 1, DOBBY and 4 move the target point; for other types SeparatePieces receives
        ' the text position (-4, WaistbandWidth) still held in dpP0.
        Select Case giGarmentType
            Case 1, DOBBY
                dpP0.X = 0 : dpP0.Y = gdSideseam + 7
            Case 4
                dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 6)
        End Select
        ' Layer 135 is separated before BeltLoops runs, because BeltLoops draws its strip on layer
        ' 143.
        SeparatePieces(135, dpP0)

        'Draw belt loops
        If udtStyle.BeltLoops = True Then BeltLoops()

    End Sub

    ''' <summary>
    ''' Draws a fly piece on layer 102: a 1.5 wide strip running down from the waist at Y = 0 beside
    ''' X = 0 for the front rise, with a curved lower end. With gdCrotchDepth 10 and CfDrop 1,
    ''' dFRise is 9, the straight outer side stops at -7 and the curve meets X = 0 at -9. After
    ''' seams are added the layer is flipped, and only then are text and separation done.
    ''' </summary>
    Friend Sub FlyFront()
        Dim dFRise, dY As Double
        ' Fly width, used for every X on the outer side.
        dY = 1.5

        gActiveCAD.SetLayer(-1, 102) 'Set construction layer
        gActiveCAD.SetColor(-1, colUSFront)

        'Draw center front
        dFRise = gdCrotchDepth - udtSetting.CfDrop
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -dY : dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Horizontal front
        ' Closure 9 gives the top line a copy count of 3 through SetNumCopiesXData, again using
        ' the handle from Last.
        If udtStyle.LClosure = 9 Then
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetNumCopiesXData(glEHandle0, 3)
        End If
        ' The outer side stops 2 above the bottom so that the arc below can turn in to X = 0.
        dpP0.X = -dY : dpP0.Y = -(dFRise - 2)
        dpP1.X = -dY : dpP1.Y = 0
        AddLineBP(dpP0, dpP1) 'Vertical front
        dpP0.X = 0 : dpP0.Y = -dFRise
        dpP1.X = 0 : dpP1.Y = 0
        ' After this call dpP0 is left at the bottom of the CF line, (0, -dFRise), and
        ' CircleMarking is placed there.
        AddLineBP(dpP0, dpP1) 'Center front

        'Draw markings on cutting line version
        CircleMarking(dpP0)

        'Draw below waist line curve 
        dpP0.X = -dY : dpP0.Y = -(dFRise - 2)
        ' The arc's middle point sits 0.25 in from X = 0 and 0.1 above the bottom, so the curve
        ' flattens as it reaches the CF end.
        dpP1.X = -0.25 : dpP1.Y = -(dFRise - 0.1)
        dpP2.X = 0 : dpP2.Y = -dFRise
        AddArcBP(dpP0, dpP1, dpP2) 'Lower front curve

        'Draw waistline
        dpP0.X = -dY : dpP0.Y = 0
        dpP1.X = -dY : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw side line of fly 
        dpP0.X = 0 : dpP0.Y = -dFRise
        dpP1.X = 0 : dpP1.Y = -dFRise
        AddLineBP(dpP0, dpP1)

        'Add Seam Allowances
        If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
        ' AddSeams is called with True here, while the waistband routines pass False; the whole
        ' layer is then flipped before the text is placed.
        FlipSelected(102)

        'Add text and text markings
        dpP0.X = -1 : dpP0.Y = -1
        gsPieceName = "Fly" : DrawText(dpP0, 102)

        ' Types 5 and DOBBY pick the separation point by style text; for other types dpP0 still
        ' holds the text position (-1, -1).
        Select Case giGarmentType
            Case 5, DOBBY
                Select Case udtStyleText.LStyle
                    Case "Boxers" : dpP0.X = 9 : dpP0.Y = 15
                    Case Else
                        dpP0.X = 4 : dpP0.Y = gdSideseam
                End Select
        End Select

        'Separate Pieces
        SeparatePieces(102, dpP0)

    End Sub

    ''' <summary>
    ''' Adds a cut-on fly extension on layer 108 beside an existing front. It draws a waistline
    ''' offset 1.5 to the right of CfWaistPt, a straight line down to 1.5 right of and 1.5 above
    ''' FMidHip, then an arc back into FMidHip. With CfWaistPt (0, 0) and FMidHip (-0.5, -8), the
    ''' seam runs from (1.5, 0) to (1, -6.5) and the arc ends at (-0.5, -8). This routine does no
    ''' seams, text or separation.
    ''' </summary>
    Friend Sub CutOnFlyFront(CfWaistPt As Point2d, FMidHip As Point2d)
        Dim dFSeam As Double
        dFSeam = 1.5
        'Draw front seam and text markings
        gActiveCAD.SetLayer(-1, 108) 'Set construction layer
        gActiveCAD.SetColor(-1, colLFront)

        'Draw waistline
        dpP1.X = CfWaistPt.X + dFSeam : dpP1.Y = CfWaistPt.Y
        ' The waistline extends dFSeam to the right of CfWaistPt, at the same height.
        AddLineBP(CfWaistPt, dpP1)

        'Draw front seam line
        dpP0.X = CfWaistPt.X + dFSeam : dpP0.Y = CfWaistPt.Y
        ' The seam line is offset dFSeam right of both CF points and stops 1.5 above FMidHip to
        ' leave room for the curve.
        dpP1.X = FMidHip.X + dFSeam : dpP1.Y = FMidHip.Y + 1.5
        AddLineBP(dpP0, dpP1)

        'Draw front hip curve
        dpP0.X = FMidHip.X + dFSeam : dpP0.Y = FMidHip.Y + 1.5
        dpP1.X = FMidHip.X + dFSeam : dpP1.Y = FMidHip.Y + 1
        ' The arc's middle point is 0.25 right of FMidHip at FMidHip's height, so the curve bends
        ' in to meet FMidHip.
        dpP1.X = FMidHip.X + 0.25 : dpP1.Y = FMidHip.Y
        AddArcBP(dpP0, dpP1, FMidHip)

    End Sub

    ''' <summary>
    ''' Draws an elastic waistband on layer 135 for garment type 5 or DOBBY, sized by dWaistbandLen
    ''' and edged according to the closure. For DOBBY styles other than Pull On it then calls
    ''' ElasticBackWaistband, and only after that separates layer 135.
    ''' </summary>
    Friend Sub ElasticWaistband()
        Dim dWaistbandLen, dWaistbandWidth As Double
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        'Front and back waistband extensions, length of darts and tucks
        WaistbandExtensions(FExtension, BExtension)
        ' Waist style 5 clears the back extension after WaistbandExtensions has set it.
        If udtStyle.LWaist = 5 Then BExtension = 0

        'Define waistband length and width
        Select Case giGarmentType
            Case 5
                dWaistbandLen = gdFWaistLength
                ' Type 5 uses a fixed drawn height of 2; the DOBBY branches use WaistbandWidth * 2
                ' and never read dWaistbandWidth.
                dWaistbandWidth = 2

            Case DOBBY
                Select Case udtStyle.LWaist
                    Case 4, 5
                        dWaistbandLen = gdFWaistLength
                    Case Else
                        ' Full band length, for example (7 + 8) * 2 = 30; waist styles 4 and 5 use
                        ' only the front length.
                        dWaistbandLen = (gdFWaistLength + gdBWaistLength) * 2
                End Select

        End Select

        'Define waistband
        Select Case giGarmentType
            Case 5
                'First line
                dpP0.X = -dWaistbandLen : dpP0.Y = 0
                dpP1.X = -dWaistbandLen : dpP1.Y = dWaistbandWidth
                AddLineBP(dpP0, dpP1)

                'Add seam allowance to CF of waistband
                dpP0.X = 0 : dpP0.Y = dWaistbandWidth + udtSetting.SeamAll
                ' The CF mark at X = 0 reaches SeamAll past both long edges.
                dpP1.X = 0 : dpP1.Y = -udtSetting.SeamAll
                DrawCF(dpP0, dpP1)

                'Draw Top Line
                dpP0.X = FExtension : dpP0.Y = 0
                dpP1.X = -dWaistbandLen : dpP1.Y = 0
                ' The long lines run from FExtension to the far end, so the extension is the strip
                ' to the right of the CF mark.
                AddLineBP(dpP0, dpP1)

                dpP0.X = -dWaistbandLen : dpP0.Y = dWaistbandWidth
                dpP1.X = FExtension : dpP1.Y = dWaistbandWidth
                AddLineBP(dpP0, dpP1)

            Case DOBBY
                'First line
                Select Case udtStyle.LClosure
                    ' Closure 0 is a plain rectangle from 0 to -dWaistbandLen; its long lines
                    ' start at FExtension, which WaistbandExtensions sets to 0 for DOBBY closure
                    ' 0.
                    Case 0
                        dpP0.X = -dWaistbandLen : dpP0.Y = 0
                        dpP1.X = -dWaistbandLen : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension : dpP0.Y = 0
                        dpP1.X = -dWaistbandLen : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -dWaistbandLen : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Closure 6 marks CB at -dWaistbandLen and carries the outline BExtension
                    ' further, 2 for DOBBY closure 6.
                    Case 6
                        dpP0.X = -dWaistbandLen : dpP0.Y = 0
                        dpP1.X = -dWaistbandLen : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = -(dWaistbandLen + BExtension) : dpP0.Y = 0
                        dpP1.X = -(dWaistbandLen + BExtension) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0 : dpP0.Y = 0
                        dpP1.X = -(dWaistbandLen + BExtension) : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dWaistbandLen + BExtension) : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Closures 7, 11 and 13 place FExtension at the far end, beyond the CB mark;
                    ' WaistbandExtensions gives them 2, so with a length of 30 the outline reaches
                    ' -32.
                    Case 7, 11, 13
                        dpP0.X = -dWaistbandLen : dpP0.Y = 0
                        dpP1.X = -dWaistbandLen : dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0 : dpP0.Y = 0
                        dpP1.X = -(dWaistbandLen + FExtension) : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dWaistbandLen + FExtension) : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(dWaistbandLen + FExtension) : dpP0.Y = 0
                        dpP1.X = -(dWaistbandLen + FExtension) : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    ' Closures 3, 8 and 9 mark CF at 0 and draw the outer edge at +FExtension,
                    ' which is 2 for closure 3 and 1.5 for closures 8 and 9.
                    Case 3, 8, 9
                        'First line
                        dpP0.X = -dWaistbandLen : dpP0.Y = 0
                        dpP1.X = -dWaistbandLen : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        'Draw CF of waistband
                        dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0 : dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        'Draw Top Line
                        dpP0.X = FExtension : dpP0.Y = 0
                        dpP1.X = -dWaistbandLen : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -dWaistbandLen : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension : dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension : dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension : dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)
                End Select

        End Select

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Place text and text markings
        dpP0.X = -(dWaistbandLen - 4) : dpP0.Y = udtSetting.WaistbandWidth * 2 - 1
        ' Text is placed 4 in from the far end and 1 below the top edge.
        gsPieceName = "Waistband" : DrawText(dpP0, 135)
        ' Only DOBBY separates layer 135 here; for type 5 this routine leaves the layer
        ' unseparated.
        Select Case giGarmentType
            Case DOBBY
                Select Case udtStyleText.LStyle
                    Case "Pull On"
                        dpP0.X = 0 : dpP0.Y = gdSideseam + 5 + 2
                        SeparatePieces(135, dpP0)
                    ' Non Pull On styles draw the back band first; that call switches to layer 136
                    ' and may rewrite FExtension and BExtension. dpP0 is set again afterwards, so
                    ' layer 135 goes to (0, gdSideseam + 5), 2 less in Y than in the Pull On case.
                    Case Else
                        'Back Waistband
                        ElasticBackWaistband()
                        'Separate Pieces
                        dpP0.X = 0 : dpP0.Y = gdSideseam + 5
                        SeparatePieces(135, dpP0)
                End Select
        End Select

    End Sub 'ElasticWaist

    ''' <summary>
    ''' Draws two rectangular pieces, each WaistbandWidth * 2 tall: a front waistband dFWaistLen * 2
    ''' long on layer 135 and a side waistband dFSideWaistLen long on layer 101. Seams and text are
    ''' applied to each layer before the next layer is set. Both pieces are separated at Y =
    ''' gdSideseam + 5, the front at X = 2 and the side at X = -10.
    ''' </summary>
    Friend Sub SailorWaistband(ByVal dFWaistLen As Double, ByVal dFSideWaistLen As Double)
        Dim dWaistbandWidth As Double
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)
        ' The drawn height is twice the finished width, for example 3 for a width of 1.5.
        dWaistbandWidth = udtSetting.WaistbandWidth * 2

        'Front Waistband ---------------------------------------------------
        'Draw front part of waistband
        dpP0.X = -(dFWaistLen * 2) : dpP0.Y = 0
        dpP1.X = -(dFWaistLen * 2) : dpP1.Y = dWaistbandWidth
        AddLineBP(dpP0, dpP1)
        ' Only the first edge of the front piece gets the do-not-copy tag; the side piece gets
        ' none.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw CF of waistband
        dpP0.X = 0 : dpP0.Y = dWaistbandWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw Top Line
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -(dFWaistLen * 2) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(dFWaistLen * 2) : dpP0.Y = dWaistbandWidth
        dpP1.X = 0 : dpP1.Y = dWaistbandWidth
        AddLineBP(dpP0, dpP1)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Place text and text markings
        dpP0.X = -(dFWaistLen * 1.5) : dpP0.Y = dWaistbandWidth - 1
        ' Text sits at 1.5 times dFWaistLen from the right end, inside a piece twice that length,
        ' and 1 below its top edge.
        gsPieceName = "Front Waistband" : DrawText(dpP0, 135)

        'Side Waistband --------------------------------------------------
        gActiveCAD.SetLayer(-1, 101) 'Set construction layer
        ' From here on, entities go to layer 101, and the AddSeams and DrawText calls below name
        ' 101 to match.
        gActiveCAD.SetColor(-1, colUCFront)

        'Draw side part of waistband
        dpP0.X = -dFSideWaistLen : dpP0.Y = 0
        dpP1.X = -dFSideWaistLen : dpP1.Y = dWaistbandWidth
        AddLineBP(dpP0, dpP1)

        'Draw CF of side waistband
        dpP0.X = 0 : dpP0.Y = dWaistbandWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw Top Line
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -dFSideWaistLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dFSideWaistLen : dpP0.Y = dWaistbandWidth
        dpP1.X = 0 : dpP1.Y = dWaistbandWidth
        AddLineBP(dpP0, dpP1)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, False)

        'Place text and text markings
        dpP0.X = -(dFSideWaistLen - 3) : dpP0.Y = dWaistbandWidth - 1
        gsPieceName = "Side Waistband" : DrawText(dpP0, 101)

        'Separate Pieces
        dpP0.X = 2 : dpP0.Y = gdSideseam + 5
        ' Each layer is separated on its own; the side piece goes 12 further left than the front
        ' piece.
        SeparatePieces(135, dpP0)
        dpP0.X = -10 : dpP0.Y = gdSideseam + 5
        SeparatePieces(101, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the back waistband on layer 136, WaistbandWidth * 2 tall. For closure 6 the band is
    ''' gdBWaistLength plus BExtension long, with a CB mark at -gdBWaistLength; otherwise it is a
    ''' plain band twice gdBWaistLength long. Here text is placed before AddSeams, and the piece is
    ''' separated at X = -(gdBodyWidth + 2).
    ''' </summary>
    Friend Sub SailorBackWaistband()
        Dim dWaistbandWidth As Double
        gActiveCAD.SetLayer(-1, 136) 'Set construction layer
        gActiveCAD.SetColor(-1, colBWaistband)

        'Get back extension for waistband, length of darts and tucks
        WaistbandExtensions(FExtension, BExtension)
        dWaistbandWidth = udtSetting.WaistbandWidth * 2

        Select Case udtStyle.LClosure
            Case 6
                'Draw back Waistband with tuck
                'Draw back waistband
                dpP0.X = -(gdBWaistLength + BExtension) : dpP0.Y = 0
                ' The left edge is at -(back + BExtension): with a back length of 8 and BExtension
                ' 2 it is at -10, leaving the CB mark at -8 two units inside.
                dpP1.X = -(gdBWaistLength + BExtension) : dpP1.Y = dWaistbandWidth
                AddLineBP(dpP0, dpP1)
                ' In both branches the tag goes on the left edge, the first line drawn.
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetDoNotCopyXData(glEHandle0)
                End If

                'Draw CB marking line
                dpP0.X = -gdBWaistLength : dpP0.Y = 0
                dpP1.X = -gdBWaistLength : dpP1.Y = dWaistbandWidth
                DrawCB(dpP0, dpP1)

                'CBwaist to extension
                dpP0.X = -(gdBWaistLength + BExtension) : dpP0.Y = dWaistbandWidth
                dpP1.X = 0 : dpP1.Y = dWaistbandWidth
                AddLineBP(dpP0, dpP1)

                'Draw Top Line
                dpP0.X = 0 : dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension) : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 : dpP0.Y = dWaistbandWidth
                dpP1.X = 0 : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case Else
                'Draw back Waistband with dart
                'Draw back waistband
                dpP0.X = -(gdBWaistLength * 2) : dpP0.Y = 0
                ' Without closure 6 the band covers twice the back length, for example 16 for a
                ' back length of 8.
                dpP1.X = -(gdBWaistLength * 2) : dpP1.Y = dWaistbandWidth
                AddLineBP(dpP0, dpP1)
                bReturnVal = gActiveCAD.Last(glEHandle0)
                If bReturnVal = True Then
                    SetDoNotCopyXData(glEHandle0)
                End If

                'Draw Top Line
                dpP0.X = -(gdBWaistLength * 2) : dpP0.Y = dWaistbandWidth
                dpP1.X = 0 : dpP1.Y = dWaistbandWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 : dpP0.Y = 0
                dpP1.X = -(gdBWaistLength * 2) : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 : dpP0.Y = dWaistbandWidth
                dpP1.X = 0 : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
        End Select

        'Place text and text markings
        dpP0.X = -(gdBWaistLength - 4) : dpP0.Y = dWaistbandWidth - 1
        ' The text X uses gdBWaistLength in both branches, so in the double-length branch it falls
        ' in the right half of the piece.
        gsPieceName = "Back Waistband" : DrawText(dpP0, 136)

        'Separate Pieces
        If udtSetting.SeamAll > 0 Then AddSeams(136, colBWaistband, False)
        dpP0.X = -(gdBodyWidth + 2) : dpP0.Y = gdSideseam + 5
        SeparatePieces(136, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the back elastic band on layer 136, WaistbandWidth * 2 tall and gdBWaistLength long,
    ''' with a tuck extension and CB mark for closure 6. It is called from ElasticWaistband and
    ''' overwrites the shared FExtension and BExtension unless waist style 4 is set.
    ''' </summary>
    Friend Sub ElasticBackWaistband()
        gActiveCAD.SetLayer(-1, 136) 'Set construction layer
        gActiveCAD.SetColor(-1, colBWaistband)

        ' Waist style 4 clears BExtension without calling WaistbandExtensions, so FExtension keeps
        ' its previous value.
        If udtStyle.LWaist = 4 Then
            BExtension = 0
        Else
            'Get back extension for waistband, length of darts and tucks
            WaistbandExtensions(FExtension, BExtension)
        End If

        Select Case udtStyle.LClosure
            Case 6
                'Draw back Waistband with tuck
                'Draw back waistband
                dpP0.X = -(gdBWaistLength + BExtension) : dpP0.Y = 0
                ' The left edge sits at -(back + BExtension), the end of the tuck extension.
                dpP1.X = -(gdBWaistLength + BExtension) : dpP1.Y = udtSetting.WaistbandWidth * 2
                AddLineBP(dpP0, dpP1)

                'Draw CB marking line
                dpP0.X = -gdBWaistLength : dpP0.Y = -udtSetting.SeamAll
                ' The CB mark reaches SeamAll past both long edges, for example from -0.5 to 3.5
                ' with SeamAll 0.5 and a width of 1.5.
                dpP1.X = -gdBWaistLength : dpP1.Y = udtSetting.WaistbandWidth * 2 + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)

                'CBwaist to extension
                dpP0.X = -(gdBWaistLength + BExtension) : dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0 : dpP1.Y = udtSetting.WaistbandWidth * 2
                AddLineBP(dpP0, dpP1)

                'Draw Top Line
                dpP0.X = 0 : dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension) : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0 : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case Else
                'Draw back waistband
                'First line on bottom
                If giGarmentType = DOBBY Then
                    ' The left edge is drawn only for DOBBY; for other types the outline stays
                    ' open at -gdBWaistLength.
                    dpP0.X = -gdBWaistLength : dpP0.Y = 0
                    dpP1.X = -gdBWaistLength : dpP1.Y = udtSetting.WaistbandWidth * 2
                    AddLineBP(dpP0, dpP1)
                End If

                'Draw top line
                dpP0.X = -gdBWaistLength : dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0 : dpP1.Y = udtSetting.WaistbandWidth * 2
                AddLineBP(dpP0, dpP1)

                'Draw Top Line
                dpP0.X = 0 : dpP0.Y = 0
                dpP1.X = -gdBWaistLength : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                'Draw line on narrow edge
                dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
                dpP1.X = 0 : dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
        End Select

        'Place text and text markings
        dpP0.X = -(gdBWaistLength - 4) : dpP0.Y = udtSetting.WaistbandWidth * 2 - 1
        gsPieceName = "Waistband" : DrawText(dpP0, 136)

        'Separate Pieces
        If udtSetting.SeamAll > 0 Then AddSeams(136, colBWaistband, False)
        ' Only DOBBY sets a new target; otherwise SeparatePieces receives the text position still
        ' in dpP0.
        Select Case giGarmentType
            Case DOBBY
                dpP0.X = -gdBodyWidth : dpP0.Y = gdSideseam + 5
        End Select
        SeparatePieces(136, dpP0)

    End Sub

    ''' <summary>
    ''' Writes the front and back extension lengths for the current garment type and closure. The
    ''' parameters shadow the module fields of the same names, and callers pass those fields ByRef,
    ''' so the module values change. Types or DOBBY closures not listed leave both arguments
    ''' untouched, and only type 4 reads ButtonWidth.
    ''' </summary>
    Friend Sub WaistbandExtensions(ByRef FExtension As Double, ByRef BExtension As Double)
        Dim dYoke As Double
        'Adjust extension of one button width on CF
        If udtSetting.ButtonWidth < 0.75 Then dYoke = 0.25
        ' dYoke is 0.25 when the button width is below 0.75 and 0.5 when it is 0.75 or more.
        If udtSetting.ButtonWidth >= 0.75 Then dYoke = 0.5

        Select Case giGarmentType
            Case 1
                ' Type 1 gets a back extension of 2 and no front extension, whatever the closure.
                FExtension = 0 : BExtension = 2
            Case DOBBY
                Select Case udtStyle.LClosure
                    Case 0
                        FExtension = 0 : BExtension = 0
                    ' Closures 3, 7, 11 and 13 take 2 in front, closure 6 takes 2 at the back, and
                    ' closures 8 and 9 take 1.5 in front.
                    Case 3, 7, 11, 13
                        FExtension = 2 : BExtension = 0
                    Case 6
                        FExtension = 0 : BExtension = 2
                    Case 8, 9
                        FExtension = 1.5 : BExtension = 0
                End Select
            Case 4
                ' The type 4 front extension is half a button plus dYoke: a button width of 0.5
                ' gives 0.25 + 0.25 = 0.5, and a width of 1 gives 0.5 + 0.5 = 1.
                FExtension = udtSetting.ButtonWidth / 2 + dYoke : BExtension = 0

        End Select

    End Sub


    ''' <summary>
    ''' Draws a straight band on layer 135, (gdFWaistLength + gdBWaistLength) * 2 long plus
    ''' FExtension at both ends and WaistbandWidth * 2 tall. It adds CF and CB marks for upper
    ''' closures 1 and 2, quarter notches at the front length and a full-height middle notch. Its
    ''' extensions come from GetExtensions rather than WaistbandExtensions, and the piece is
    ''' separated to Y = -(8 + FinLength).
    ''' </summary>
    Friend Sub JeansJacketWaistband()
        'Jeans Jacket Waistband------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        'Front and back waistband extensions, length of darts and tucks
        GetExtensions(FExtension, BExtension)

        ' CF and CB marks are added only for upper closures 1 and 2, and DrawCF is used at both
        ' ends.
        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            'Draw CF
            dpP0.X = 0 : dpP0.Y = udtSetting.WaistbandWidth * 2
            dpP1.X = 0 : dpP1.Y = 0
            DrawCF(dpP0, dpP1)
            dpP0.X = -0.125 : dpP0.Y = 0.125 : DrawCFText(dpP0)

            'Draw CB
            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.WaistbandWidth * 2
            DrawCF(dpP0, dpP1)
            ' The CB text goes at the bottom of the -total mark, 0.125 up.
            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0.125
            DrawCFText(dpP0)
        End If

        'Draw top line
        dpP0.X = FExtension : dpP0.Y = 0
        ' FExtension is added at both ends: with a total of 30 and FExtension 1, the line runs
        ' from 1 to -31.
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw sideseam
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        'Draw second line from bottom
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP0.Y = udtSetting.WaistbandWidth * 2
        ' The 0 + FExtension end matches the right end of the first long line.
        dpP1.X = 0 + FExtension : dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = FExtension : dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw markings on top line of waistband
        dpP0.X = -gdFWaistLength : dpP0.Y = 0
        ' Quarter notches use the front length from each end, for example -7 and -23 for a front
        ' length of 7 and a total of 30.
        dpP1.X = -gdFWaistLength : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth * 2
        DrawNotch(dpP0, dpP1)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Place text and text markings
        dpP0.X = -4 : dpP0.Y = udtSetting.WaistbandWidth
        gsPieceName = "Waistband" : DrawText(dpP0, 135)
        ' The separation point is below Y = 0 by FinLength plus 8.
        dpP0.X = 0 : dpP0.Y = -(8 + udtSetting.FinLength)
        SeparatePieces(135, dpP0)

    End Sub

    ''' <summary>
    ''' Same layout as the jeans jacket band, but the height is BeltWidth * 2 and upper closure 12
    ''' drops the front extension. The text sits on the BeltWidth midline, and the piece is
    ''' separated to Y = -(3 + FinLength).
    ''' </summary>
    Friend Sub PeplumWaistband()
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        'Front and back waistband extensions, length of darts and tucks
        GetExtensions(FExtension, BExtension)
        ' Closure 12 clears FExtension after GetExtensions has set it, which leaves square ends at
        ' 0 and -total.
        If udtStyle.UClosure = 12 Then FExtension = 0

        If udtStyle.UClosure = 1 Or udtStyle.UClosure = 2 Then
            'Draw CF
            dpP0.X = 0 : dpP0.Y = udtSetting.BeltWidth * 2
            dpP1.X = 0 : dpP1.Y = 0
            DrawCF(dpP0, dpP1)
            dpP0.X = -0.125 : dpP0.Y = 0.125 : DrawCFText(dpP0)

            'Draw CB
            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0
            dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP1.Y = udtSetting.BeltWidth * 2
            DrawCF(dpP0, dpP1)

            dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2) : dpP0.Y = 0.125
            DrawCFText(dpP0)
        End If

        'Belt Line 1 - Draw top line
        dpP0.X = FExtension : dpP0.Y = 0
        ' BeltWidth replaces WaistbandWidth for every Y in this routine; with no extension the
        ' line runs from 0 to -total.
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw sideseam
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP1.Y = udtSetting.BeltWidth * 2
        AddLineBP(dpP0, dpP1)

        'Belt Line 4 - Draw second line from bottom
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + FExtension) : dpP0.Y = udtSetting.BeltWidth * 2
        dpP1.X = 0 + FExtension : dpP1.Y = udtSetting.BeltWidth * 2
        AddLineBP(dpP0, dpP1)

        'Belt Line 2 - Draw line
        dpP0.X = FExtension : dpP0.Y = udtSetting.BeltWidth * 2
        dpP1.X = FExtension : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw markings on top line of waistband
        dpP0.X = -gdFWaistLength : dpP0.Y = 0
        dpP1.X = -gdFWaistLength : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP0.Y = 0
        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength) : dpP1.Y = 0.25
        DrawNotch(dpP0, dpP1)
        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
        ' The middle notch runs the full BeltWidth * 2 height.
        dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.BeltWidth * 2
        DrawNotch(dpP0, dpP1)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Place text and text markings
        dpP0.X = -4 : dpP0.Y = udtSetting.BeltWidth
        gsPieceName = "Waistband" : DrawText(dpP0, 135)
        dpP0.X = 0 : dpP0.Y = -(3 + udtSetting.FinLength)
        SeparatePieces(135, dpP0)

    End Sub

    ''' <summary>
    ''' Draws half of a stretch yoke on layer 135: front plus back length from X = 0 leftward and
    ''' FYokeDepth * 2 tall, with the far end marked by DrawCF, a mirror-line tag and place-on-fold
    ''' text. Separation happens only for DOBBY.
    ''' </summary>
    Friend Sub StretchYokeFront()
        Dim dBodyLen As Double
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        ' With a front length of 7 and a back length of 8 the piece is 15 long, half of the 30 a
        ' full band would use.
        dBodyLen = gdFWaistLength + gdBWaistLength

        'Front and back Waistband Lowered
        FExtension = 0
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -dBodyLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dBodyLen : dpP0.Y = -udtSetting.SeamAll
        ' The fold edge reaches SeamAll past both long edges.
        dpP1.X = -dBodyLen : dpP1.Y = udtSetting.FYokeDepth * 2 + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)
        ' Here the fold edge, not the first line drawn, is the one tagged, and it gets
        ' SetMirrorLineXData.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetMirrorLineXData(glEHandle0)
        End If

        ' The place-on-fold text sits 0.25 inside the fold edge at half height and is rotated by
        ' gdRAngle.
        dpP0.X = -(dBodyLen - 0.25) : dpP0.Y = udtSetting.FYokeDepth
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP0.X = -dBodyLen : dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0 : dpP1.Y = udtSetting.FYokeDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Text and markings
        dpP0.X = -(dBodyLen - 4) : dpP0.Y = udtSetting.FYokeDepth * 2 - 1
        ' In this routine the text comes before AddSeams.
        gsPieceName = "Stretch Yoke" : DrawText(dpP0, 135)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        ' For other types this routine does not separate the layer.
        Select Case giGarmentType
            Case DOBBY
                dpP0.X = 0 : dpP0.Y = gdSideseam + 5
                SeparatePieces(135, dpP0)
        End Select

    End Sub

    ''' <summary>
    ''' Draws the back yoke as a gdBWaistLength by FYokeDepth * 2 rectangle on layer 136, then adds
    ''' text, seams and separation.
    ''' </summary>
    Friend Sub StretchYokeBack()
        gActiveCAD.SetLayer(-1, 136) 'Set construction layer
        gActiveCAD.SetColor(-1, colBWaistband)

        'Front and back Waistband Lowered
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -gdBWaistLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength : dpP0.Y = 0
        dpP1.X = -gdBWaistLength : dpP1.Y = udtSetting.FYokeDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength : dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0 : dpP1.Y = udtSetting.FYokeDepth * 2
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0 : dpP0.Y = udtSetting.FYokeDepth * 2
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Text and markings
        dpP0.X = -(gdBWaistLength - 4) : dpP0.Y = udtSetting.FYokeDepth * 2 - 1
        gsPieceName = "Yoke Back" : DrawText(dpP0, 136)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(136, colBWaistband, False)

        'Separate pieces
        Select Case giGarmentType
            Case DOBBY
                ' The DOBBY target X is a quarter of the hip plus twice the yoke depth to the
                ' left, for example -14 for a hip of 40 and a depth of 2. Other types reuse the
                ' text position in dpP0.
                dpP0.X = -(udtMeas.HipCir / 4 + udtSetting.FYokeDepth * 2) : dpP0.Y = gdSideseam + 5
        End Select
        SeparatePieces(136, dpP0)

    End Sub

    ''' <summary>
    ''' Draws one belt-loop strip on layer 143, divided into seven equal sections by six cross
    ''' marks. With WaistbandWidth 1.5 and SeamAll 0.5 the strip is 2 wide and (1.5 + 0.5 + 1) * 7 =
    ''' 21 long, with marks at 3, 6, 9, 12, 15 and 18.
    ''' </summary>
    Friend Sub BeltLoops()
        Dim dBeltWidth, dBeltLength As Double
        'Calculate belt length
        dBeltWidth = 1 + udtSetting.SeamAll * 2
        ' Each section is the waistband width plus 0.5 plus two seam allowances. The seven
        ' sections match the seven loop diamonds that PantWaistband places.
        dBeltLength = (udtSetting.WaistbandWidth + 0.5 + udtSetting.SeamAll * 2) * 7

        gActiveCAD.SetLayer(-1, 143) 'Set construction layer 
        gActiveCAD.SetColor(-1, colStraps)

        ' Unlike the bands, the strip runs rightward from X = 0.
        dpP0.X = 0 : dpP0.Y = 0 'First line
        dpP1.X = 0 : dpP1.Y = dBeltWidth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw second line with seam allowance
        dpP0.X = dBeltLength : dpP0.Y = 0
        dpP1.X = dBeltLength : dpP1.Y = dBeltWidth
        AddLineBP(dpP0, dpP1)

        'Draw third line with seam allowance
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = dBeltLength : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw fourth line with seam allowance
        dpP0.X = 0 : dpP0.Y = dBeltWidth
        dpP1.X = dBeltLength : dpP1.Y = dBeltWidth
        AddLineBP(dpP0, dpP1)

        'Draw markings
        Dim dX As Double
        Dim dMark As Double
        Dim i As Integer
        ' Each mark is one seventh of the strip length apart.
        dMark = dBeltLength / 7
        dX = dMark
        ' Six marks, for i = 0 to 5, split the strip into seven sections; the strip's short edges
        ' close the two end sections.
        For i = 0 To 5
            dpP0.X = dX : dpP0.Y = dBeltWidth
            dpP1.X = dX : dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            dX = dX + dMark
        Next i

        'add and place text
        dpP0.X = 1 : dpP0.Y = dBeltWidth * 0.6
        gsPieceName = "Belt Loops" : DrawText(dpP0, 143)
        ' Types 5 and DOBBY pick a target by style: Dojo Pants use a fixed 8 above gdSideseam, and
        ' other styles use five waistband widths above it. Other types reuse the text point (1,
        ' dBeltWidth * 0.6).
        Select Case giGarmentType
            Case 5, DOBBY
                Select Case udtStyleText.LStyle
                    Case "Dojo Pants"
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = gdSideseam + 8
                    Case Else
                        dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = gdSideseam + udtSetting.WaistbandWidth * 5
                End Select
        End Select
        SeparatePieces(143, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a ribbing band rectangle on layer 135, WaistbandWidth * 2 tall. It is shorter than the
    ''' waist because only 0.8 of the back length is used: a front length of 7 and a back length of
    ''' 8 give (7 + 6.4) * 2 = 26.8.
    ''' </summary>
    Friend Sub RibbingWaistband()
        Dim dWaistbandLen, dWaistbandWidth As Double

        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        dWaistbandLen = (gdFWaistLength + gdBWaistLength * 0.8) * 2
        dWaistbandWidth = udtSetting.WaistbandWidth * 2

        'Draw front part of waistband
        dpP0.X = -dWaistbandLen : dpP0.Y = 0
        dpP1.X = -dWaistbandLen : dpP1.Y = dWaistbandWidth
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw CF of waistband
        dpP0.X = 0 : dpP0.Y = dWaistbandWidth
        dpP1.X = 0 : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Draw Top Line
        dpP0.X = 0 : dpP0.Y = 0
        dpP1.X = -dWaistbandLen : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -dWaistbandLen : dpP0.Y = dWaistbandWidth
        dpP1.X = 0 : dpP1.Y = dWaistbandWidth
        AddLineBP(dpP0, dpP1)

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Place text and text markings
        dpP0.X = -(dWaistbandLen - 4) : dpP0.Y = dWaistbandWidth - 1
        gsPieceName = "Ribbing Waistband" : DrawText(dpP0, 135)

        Select Case giGarmentType
            Case 5, DOBBY
                ' The separation Y is gdSideseam plus the drawn height; other types reuse the text
                ' point.
                dpP0.X = 0 : dpP0.Y = gdSideseam + dWaistbandWidth
        End Select
        SeparatePieces(135, dpP0)

    End Sub

    ''' <summary>
    ''' Draws a curved waistband on layer 135 as two arcs: an outer arc through the front end, the
    ''' side point and the back end, and an inner arc through P0, P2 and P1, joined by short end
    ''' lines. The closure text then chooses notches and CF or CB marks, placed on the outer arc
    ''' with LocatePtArc. Some branches overwrite ptFront and ptBack, so later calls in that branch
    ''' use the moved points.
    ''' </summary>
    Friend Sub ContouredWaistband()
        Dim ptFront, ptBack, ptSide As Point2d
        gActiveCAD.SetLayer(-1, 135) 'Set construction layer
        gActiveCAD.SetColor(-1, colWaistband)

        'Front and back waistband extensions, length of darts and tucks
        WaistbandExtensions(FExtension, BExtension)

        'ptFront center front, ptSide side, ptBack center back
        'Starting at centerfront establish control points
        If udtSetting.CfDrop > 0 And udtSetting.CbDrop > 0 And udtSetting.SsDrop > 0 Then
            'Locate first control point
            ptFront.X = FExtension : ptFront.Y = 1
            'Locate second control point
            ptSide.X = -(gdFWaistLength + gdBWaistLength) : ptSide.Y = 0
            'Locate third control point
            ptBack.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2) : ptBack.Y = 1
            'Draw arc
            AddArcBP(ptFront, ptSide, ptBack)

            'Pivot point at center front
            LocatePtArc(ptFront, ptSide, ptBack, udtSetting.WaistbandWidth, P0)
            ' This branch runs only when CfDrop, CbDrop and SsDrop are all positive; the ends sit
            ' at Y = 1 above the side point at 0. LocatePtArc fills P0 from the arc and
            ' WaistbandWidth, and LinePt then recomputes P0 from ptFront, that point,
            ' WaistbandWidth and -gdRAngle. The result ends the front short edge and starts the
            ' inner arc.
            LinePt(ptFront, P0, udtSetting.WaistbandWidth, -gdRAngle, P0)
            AddLineBP(ptFront, P0)

            'Pivot point at center back
            LocatePtArc(ptBack, ptSide, ptFront, udtSetting.WaistbandWidth, P1)
            ' The back end passes the arc points in reverse order and uses gdRAngle with the
            ' opposite sign to the front.
            LinePt(ptBack, P1, udtSetting.WaistbandWidth, gdRAngle, P1)
            AddLineBP(ptBack, P1)

        Else
            'Locate first control point
            ptFront.X = FExtension : ptFront.Y = -1
            'Locate second control point
            ptSide.X = -(gdFWaistLength + gdBWaistLength) : ptSide.Y = 0
            'Locate third control point
            ptBack.X = -(BExtension + (gdFWaistLength + gdBWaistLength) * 2) : ptBack.Y = -1
            'Draw arc
            AddArcBP(ptFront, ptSide, ptBack)

            'Pivot point at center front
            LocatePtArc(ptFront, ptSide, ptBack, udtSetting.WaistbandWidth, P0)
            ' Same construction with the ends at Y = -1, used when any of the three drops is zero
            ' or negative, so the outer arc bows the other way relative to the side point at Y =
            ' 0.
            LinePt(ptFront, P0, udtSetting.WaistbandWidth, -gdRAngle, P0)
            AddLineBP(ptFront, P0)

            'Pivot point at center back
            LocatePtArc(ptBack, ptSide, ptFront, udtSetting.WaistbandWidth, P1)
            LinePt(ptBack, P1, udtSetting.WaistbandWidth, gdRAngle, P1)
            AddLineBP(ptBack, P1)
        End If

        'Middle point of the second arc
        P2.X = ptSide.X : P2.Y = udtSetting.WaistbandWidth
        'Draw arc
        AddArcBP(P0, P2, P1)
        ' The inner arc runs from P0 through (ptSide.X, WaistbandWidth) to P1 and carries the
        ' do-not-copy tag.
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal = True Then
            SetDoNotCopyXData(glEHandle0)
        End If

        'Reads the closure variable
        Select Case udtStyleText.LClosure
            ' The quarter notches are placed along the outer arc from each end, while the middle
            ' notch is a straight mark at -(front + back), WaistbandWidth tall.
            Case "No Closure"
                'Draw notches on waistline at quarter markings
                LocatePtArc(ptFront, ptSide, ptBack, gdFWaistLength + FExtension, dpP0)
                ' The notch rises 0.25 from the point found on the arc. The front distance
                ' includes FExtension, so the length is counted from CF and not from the outer
                ' edge.
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                LocatePtArc(ptBack, ptSide, ptFront, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notches at center back
                dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)
            Case "Button Front", "Wrap Front"
                'Draw notches FRONT
                LocatePtArc(ptFront, ptSide, ptBack, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notchs BACK
                LocatePtArc(ptBack, ptSide, ptFront, gdBWaistLength + BExtension, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notches at center back
                dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)
                'Draw CF MARKINGS
                LocatePtArc(ptFront, ptSide, ptBack, FExtension, ptFront)
                ' ptFront now holds the CF point, FExtension along the arc, so the CB lookup below
                ' uses this moved point as its third arc point.
                dpP1.X = ptFront.X : dpP1.Y = ptFront.Y + 1 : DrawCF(ptFront, dpP1)
                dpP0.X = ptFront.X : dpP0.Y = ptFront.Y + 0.5 : DrawCFText(dpP0) 'first text line
                'Draw CB MARKINGS
                LocatePtArc(ptBack, ptSide, ptFront, BExtension, ptBack)
                ' ptBack is likewise replaced by the CB point, BExtension along the arc; the marks
                ' rise 1 and the text sits 0.5 up.
                dpP1.X = ptBack.X : dpP1.Y = ptBack.Y + 1 : DrawCB(ptBack, dpP1)
                dpP0.X = ptBack.X : dpP0.Y = ptBack.Y + 0.5 : DrawCBText(dpP0) 'first text line
            ' Fly and front zipper closures mark CF only, and their back quarter notch ignores
            ' BExtension.
            Case "Front Zipper", "Zipper Fly", "Button Fly"
                'Draw notches FRONT
                LocatePtArc(ptFront, ptSide, ptBack, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notchs BACK
                LocatePtArc(ptBack, ptSide, ptFront, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notches at center back
                dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)
                'Draw CF markings
                LocatePtArc(ptFront, ptSide, ptBack, FExtension, ptFront)
                dpP1.X = ptFront.X : dpP1.Y = ptFront.Y + 1 : DrawCF(ptFront, dpP1)
                dpP0.X = ptFront.X : dpP0.Y = ptFront.Y + 0.5 : DrawCFText(dpP0)
            ' Back zipper: the front notch uses the plain front length, while the back notch and
            ' the CB mark are offset by BExtension.
            Case "Back Zipper"
                'Draw notches at sideseam lines and bottom line
                LocatePtArc(ptFront, ptSide, ptBack, gdFWaistLength, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notches BACK
                LocatePtArc(ptBack, ptSide, ptFront, gdBWaistLength + BExtension, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notches at center back
                dpP0.X = -(gdFWaistLength + gdBWaistLength) : dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength) : dpP1.Y = udtSetting.WaistbandWidth
                DrawNotch(dpP0, dpP1)
                'Draw CB MARKINGS
                LocatePtArc(ptBack, ptSide, ptFront, BExtension, ptBack)
                dpP1.X = ptBack.X : dpP1.Y = ptBack.Y + 1 : DrawCB(ptBack, dpP1)
                dpP0.X = ptBack.X : dpP0.Y = ptBack.Y + 0.5 : DrawCBText(dpP0)
            ' Side zipper adds a notch from ptSide up to WaistbandWidth and labels the mark near
            ' the front end with the text Sideseam, rotated by gdRAngle.
            Case "Side Zipper"
                'Draw notches at sideseam lines and bottom line
                LocatePtArc(ptFront, ptSide, ptBack, gdFWaistLength + FExtension, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                LocatePtArc(ptBack, ptSide, ptFront, gdBWaistLength, dpP0)
                dpP1.X = dpP0.X : dpP1.Y = dpP0.Y + 0.25 : DrawNotch(dpP0, dpP1)
                'Draw notches at side
                dpP1.X = ptSide.X : dpP1.Y = udtSetting.WaistbandWidth : DrawNotch(ptSide, dpP1)
                'Draw line with marking
                LocatePtArc(ptFront, ptSide, ptBack, FExtension, ptFront)
                dpP1.X = ptFront.X : dpP1.Y = ptFront.Y + 1 : DrawCF(ptFront, dpP1)
                dpP0.X = ptFront.X : dpP0.Y = ptFront.Y + 0.5
                ' gsPieceName is set to Sideseam here and set back to Waistband before the main
                ' text below.
                gsPieceName = "Sideseam" : DrawTextToAngle(dpP0, gdRAngle)
        End Select

        'Add seam allowances to pattern
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)

        'Add text and text markings
        dpP0.X = ptSide.X + 0.5 : dpP0.Y = udtSetting.WaistbandWidth - 0.25
        ' The main text sits 0.5 right of the side point and 0.25 below the height of the inner
        ' arc's middle point.
        gsPieceName = "Waistband" : DrawText(dpP0, 135)

        'Separate Pieces
        Select Case giGarmentType
            ' Only DOBBY and type 4 set a target; other types reuse the text position in dpP0.
            Case DOBBY
                dpP0.X = 0 : dpP0.Y = gdSideseam + 5
            Case 4
                dpP0.X = 0 : dpP0.Y = -(udtSetting.FinLength + 6)
        End Select
        SeparatePieces(135, dpP0)

        'Draw belt loops
        If udtStyle.BeltLoops = True Then BeltLoops()

    End Sub

End Module
