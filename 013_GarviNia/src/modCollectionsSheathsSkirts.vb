Module modCollectionsSheathsSkirts
    ''' <summary>
    ''' Being Private, this value governs only the Case tests in this module, so a HemlineSweep of 1
    ''' is what routes both the sheath and princess dispatchers to their straight drafts.
    ''' </summary>
    Private Const STRAIGHT As Integer = 1 ' here the Straight hem sweep (button 1); elsewhere STRAIGHT is the Unfitted waist fit
    ''' <summary>
    ''' Filled by GetExtensions at the start of the flared front draft; FExtension then gives the X
    ''' where the boat-neckline centre line starts at waist level.
    ''' </summary>
    Private FExtension As Double, BExtension As Double
    ''' <summary>
    ''' Results of GetFrontDartPointHemInt and GetBackDartPointHemInt in the mini princess drafts:
    ''' their Y becomes the panel foot level and the reference for lifting the dart tip.
    ''' </summary>
    Private FDartPt As Point2d, BDartPt As Point2d
    ''' <summary>
    ''' Foot of the princess panel line at hem level below the dart tip; the hem-shape and
    ''' cut-on-train routines receive it together with the centre hem point.
    ''' </summary>
    Private FCenterHem As Point2d, BCenterHem As Point2d
    ''' <summary>
    ''' Hem end of the side panel's edge along the dart line in the flared princess drafts: it
    ''' starts at the dart X on the finished-length level, is swung by the flare angle, then snapped
    ''' to the centre hem Y.
    ''' </summary>
    Private SideFrontHem As Point2d, SideBackHem As Point2d
    ''' <summary>
    ''' Scratch points shared by every method here; each use assigns both coordinates just before
    ''' the call that reads them, so no value carries meaning from one draft to the next.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d
    ''' <summary>
    ''' Dart tip points: X comes from the upper dart point passed in, Y starts at the negative dart
    ''' length and is moved up when the hem reaches it. In the princess straight back a parameter of
    ''' the same name hides BLDartPoint.
    ''' </summary>
    Private FLDartPoint As Point2d, BLDartPoint As Point2d
    ''' <summary>
    ''' Point where the flare begins on the side seam of the non-princess flared drafts, either on
    ''' the waist-to-hip curve or on the hip-to-hem line, depending on FlareDepth.
    ''' </summary>
    Private FMidHip As Point2d, BMidHip As Point2d
    ''' <summary>
    ''' Front side hip point; DrawCollectionsSheathFrontSkirt sets it before calling a draft, and
    ''' CollectionsSheathFlaredSkirtFront uses it without assigning it, so that dispatcher has to
    ''' run first.
    ''' </summary>
    Private FSideHip As Point2d
    ''' <summary>
    ''' Distance measured just before each LinePt call so that the swung seam end is placed the same
    ''' distance from its pivot as before.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' Centre front and centre back hem points from the hemline calculators, read by the hem, train
    ''' and kick-pleat calls that follow; the princess straight back declares its own local CbHem,
    ''' so its value never reaches this field.
    ''' </summary>
    Private CfHem As Point2d, CbHem As Point2d
    ''' <summary>
    ''' Flare angle from INCHtoRAD; in the princess flared drafts the angle set in the side-seam
    ''' branch is reused for the centre panel edge later in the same call.
    ''' </summary>
    Private dAngle As Double
    ''' <summary>
    ''' Lower ends of the side seams; the hemline calculators fill them, and the flare steps
    ''' overwrite them through LinePt before they are drawn.
    ''' </summary>
    Private FSideHem As Point2d, BSideHem As Point2d
    ''' <summary>
    ''' Back side hip point, set by DrawCollectionsSheathBackSkirt or inside the princess back
    ''' drafts; CollectionsSheathFlaredSkirtBack uses it without assigning it.
    ''' </summary>
    Private BSideHip As Point2d
    ''' <summary>
    ''' Finished-length level as a negative Y, set only in the princess flared drafts as the negated
    ''' FinLength less the centre extension.
    ''' </summary>
    Private FrontFinLength As Double, BackFinLength As Double
    ''' <summary>
    ''' Drafts whose parameters are named iLayerNum and colLayerColor hide these fields; the
    ''' princess drafts have no such parameters and hand these module fields to GetLayer.
    ''' </summary>
    Private iLayerNum As Integer, colLayerColor As Color
    ''' <summary>
    ''' Chooses and runs the front skirt draft under a sheath bodice: it sets the shared FSideHip
    ''' for the body side, then lets mini length override every style and the Stepped Inset Panel
    ''' upper style override the lower style; otherwise it picks straight or flared for Classic and
    ''' a drop-skirt draft for the other lower styles.
    ''' </summary>
    Friend Sub DrawCollectionsSheathFrontSkirt(ByVal FSideWaist As Point2d, ByVal FHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)
        ' Left front and right back pieces lie on negative X, so their hip is FHip left of the
        ' origin; the right front puts it FHip to the right. Example: FHip 9 and HipDepth 8 give
        ' (-9, -8) or (9, -8). Any other body side leaves FSideHip as an earlier call left it.
        Select Case giFBodySide
            Case FRONTLEFT, BACKRIGHT
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth
            Case FRONTRIGHT
                ' FSideWaist is passed by value, so making X positive changes only the copy handed
                ' to the drafts below; a waist point at X -7.5 is drafted at 7.5 on the right
                ' front.
                FSideWaist.X = Math.Abs(FSideWaist.X)
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select
        ' A mini always uses the straight draft whatever the upper, lower or sweep style, and Exit
        ' Sub keeps the style tests below from drawing a second skirt.
        Select Case udtStyle.ULength
            Case MINI
                CollectionsSheathStraightSkirtFront(FSideWaist, FHip, iLayerNum, colLayerColor)
                Exit Sub
        End Select
        ' The Stepped Inset Panel upper style forces the straight draft before the lower style is
        ' looked at.
        Select Case udtStyleText.UStyle
            Case "Stepped Inset Panel"
                CollectionsSheathStraightSkirtFront(FSideWaist, FHip, iLayerNum, colLayerColor)
            Case Else
                Select Case udtStyleText.LStyle
                    Case "Classic"
                        ' For Classic, the STRAIGHT, DROP and PEPLUM sweeps share the straight
                        ' draft and FLARE uses the flared one; any other sweep value draws no
                        ' front skirt here.
                        Select Case udtStyle.HemlineSweep
                            Case STRAIGHT, DROP, PEPLUM
                                CollectionsSheathStraightSkirtFront(FSideWaist, FHip, iLayerNum, colLayerColor)
                            Case FLARE
                                CollectionsSheathFlaredSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                        End Select
                    Case Else
                        ' Every lower style other than Classic, Front Inset Panel included, goes
                        ' to the drop-skirt list at the end of this module.
                        DrawPMB05DropSkirtFront()
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Back counterpart of the front dispatcher: BSideHip is placed from centre back at X =
    ''' -gdBodyWidth, and the routing matches the front's except that Front Inset Panel keeps the
    ''' classic back and no upper-style test is made.
    ''' </summary>
    Friend Sub DrawCollectionsSheathBackSkirt(ByVal BSideWaist As Point2d, ByVal BHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)
        ' The left back's side lies BHip right of centre back and the right back's lies BHip to
        ' its left. Example: gdBodyWidth 20 and BHip 9 give X -11 for FRONTLEFT and -29 for
        ' FRONTRIGHT, both at Y = -HipDepth.
        Select Case giBBodySide
            Case FRONTLEFT
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = -udtSetting.HipDepth
            Case FRONTRIGHT
                BSideHip.X = -(gdBodyWidth + BHip)
                BSideHip.Y = -udtSetting.HipDepth
        End Select
        ' As on the front, a mini takes the straight back and exits so no second back is drawn.
        Select Case udtStyle.ULength
            Case MINI
                CollectionsSheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                Exit Sub
        End Select
        Select Case udtStyleText.LStyle
            ' Front Inset Panel shares the classic back because DrawPMB05DropSkirtBack has no case
            ' for it; an unlisted sweep value draws nothing.
            Case "Classic", "Front Inset Panel"
                Select Case udtStyle.HemlineSweep
                    Case STRAIGHT, DROP, PEPLUM
                        CollectionsSheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                    Case FLARE
                        CollectionsSheathFlaredSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                End Select
            Case Else
                DrawPMB05DropSkirtBack()
        End Select
    End Sub
    ''' <summary>
    ''' Picks the straight or flared princess front; unlike the sheath dispatcher, every sweep value
    ''' outside STRAIGHT, DROP and PEPLUM, not only FLARE, goes to the flared draft.
    ''' </summary>
    Friend Sub DrawCollectionsSheathPrincessFrontSkirt(ByVal FUDartPoint As Point2d, ByVal WaistRightDart As Point2d,
ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Select Case udtStyle.HemlineSweep
            Case STRAIGHT, DROP, PEPLUM
                ' The straight and flared princess fronts take the dart points in different
                ' parameter orders, so each call lists them to match its own callee.
                CollectionsSheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint, FSideWaist, FHip)
            Case Else
                CollectionsSheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart, FSideWaist, FHip)
        End Select
    End Sub
    ''' <summary>
    ''' Back version of the princess dispatcher with the same sweep rule; BSideHip is placed inside
    ''' each back draft, not here.
    ''' </summary>
    Friend Sub DrawCollectionsSheathPrincessBackSkirt(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d,
ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        Select Case udtStyle.HemlineSweep
            Case STRAIGHT, DROP, PEPLUM
                CollectionsSheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)
            Case Else
                ' The left waist dart point goes second here to match the flared back's signature,
                ' whereas the straight back takes the right one second.
                CollectionsSheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the straight front: side seam from the waist through the hip band to the hem, the hip
    ''' marking, then the hemline chosen by upper style, garment type, length and train. FSideHip
    ''' must already hold the dispatcher's value; only sheath waists change it here.
    ''' </summary>
    Friend Sub CollectionsSheathStraightSkirtFront(ByVal FSideWaist As Point2d, ByVal FHip As Double,
      ByVal iLayerNum As Integer, ByVal colLayerColor As Color)
        '1/18/2013 Added Layer
        gActiveCAD.SetLayer(-1, iLayerNum)
        '1/18/2013 Added Color
        gActiveCAD.SetColor(-1, colLayerColor)
        ' A sheath waist hangs the side seam straight down: shorter lengths use the waist X at the
        ' hip, and dresses of garment types 16, 19 and 20 move both waist and hip to the global
        ' front side-waist X, while other dress types keep the dispatcher's hip X.
        If udtStyle.WaistFit = SHEATH Then
            If udtStyle.ULength = DRESS Then
                Select Case giGarmentType
                    Case 16, 19, 20
                        FSideWaist.X = gdpFSideWaist.X
                        FSideHip.X = gdpFSideWaist.X

                End Select
            Else
                FSideHip.X = FSideWaist.X
            End If
            ' Sheath waists also reset the hip level to HipDepth below the waist line at Y 0.
            FSideHip.Y = -udtSetting.HipDepth
        End If
        ' CfHem and FSideHem are read after this call, so they are its results. The tests below
        ' then sort the side hem into four bands. Example with dart length 4 and hip depth 8: a
        ' side hem at -3 is at or above the dart tip, -8 is at the hip, -6 lies between them, and
        ' -22 is below the hip, so its seam runs through FSideHip.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        '12/6/2012 added comparison in case hips are below hemline
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ' For princess and corset fits CalcFrontSideHemInt runs with the waist, hip and hem
            ' points before anything is drawn, so whatever it leaves in FSideHem is where the
            ' short seam ends.
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            ' Left front and right back pieces lie on negative X, so the X tests below are
            ' mirrored for the right front.
            Select Case giFBodySide
                'FSideWaist is located relative to the orgin
                Case FRONTLEFT, BACKRIGHT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        ' On the negative-X side, a waist X below the hem X means the waist is
                        ' farther out than the hem, so a straight line is enough; the seam curves
                        ' only when the hem sits outside the waist.
                        If FSideWaist.X < FSideHem.X Then
                            ' The same-Y test stops a side seam from being drawn when the hem
                            ' lands at waist level.
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            ' Ends closer than 0.1 in X count as straight, because an arc through
                            ' nearly collinear points would have a huge radius. Example: a waist
                            ' at -7.00 and a hem at -7.05 differ by 0.05, so a line is drawn.
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            ' The arc's middle point sits 0.25 straight above the hem end, so the
                            ' seam bows out and comes into the hem nearly vertically. Example: a
                            ' hem end at (-9, -6) gives a middle point at (-9, -5.75).
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        ' Fits other than princess and corset always get a straight side seam.
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                Case FRONTRIGHT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        ' Right front mirror: on positive X a waist X above the hem X means the
                        ' waist is the wider point.
                        If FSideWaist.X > FSideHem.X Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        ElseIf FSideHem.Y = -udtSetting.HipDepth Then
            ' Copies the hip level into the hem so the seam ends exactly at hip height.
            FSideHem.Y = FSideHip.Y
            Select Case giFBodySide
                Case FRONTLEFT, BACKRIGHT
                    ' Teardrop and Diamond Insets, on the left front and right back only, start
                    ' the side seam below the waist; a short line runs from that start up to the
                    ' waist line toward the centre, and the seam continues down to the hip.
                    Select Case udtStyleText.UStyle
                        Case "Teardrop Insets"
                            ' Teardrop starts 2 below the waist and reaches 4 toward the centre.
                            ' Example: waist X -8 gives a line from (-8, -2) to (-4, 0).
                            dpP0.X = FSideWaist.X
                            dpP0.Y = -2
                            dpP1.X = FSideWaist.X + 4
                            dpP1.Y = 0
                            AddLineBP(dpP0, dpP1)
                            AddLineBP(dpP0, FSideHip)
                        Case "Diamond Insets"
                            ' Diamond starts 3 below the waist and reaches 3 toward the centre.
                            ' Example: waist X -8 gives (-8, -3) to (-5, 0).
                            dpP0.X = FSideWaist.X
                            dpP0.Y = -3
                            dpP1.X = FSideWaist.X + 3
                            dpP1.Y = 0
                            AddLineBP(dpP0, dpP1)
                            AddLineBP(dpP0, FSideHip)
                        Case Else
                            ' Other upper styles use the same line-or-arc rule as the short-hem
                            ' band.
                            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                                If FSideWaist.X < FSideHem.X Then
                                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                                Else
                                    dpP1.X = FSideHem.X
                                    dpP1.Y = FSideHem.Y + 0.25
                                    AddArcBP(FSideWaist, dpP1, FSideHem)
                                End If
                            Else
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                            End If
                    End Select
                Case FRONTRIGHT
                    ' The right front has no inset cases, only the mirrored line-or-arc rule.
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If FSideWaist.X > FSideHem.X Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select
        ElseIf FSideHem.Y > -udtSetting.HipDepth Then
            'Target point is below the depth
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            ' Hems between the dart tip and the hip are treated like the short band: princess and
            ' corset fits first adjust the hem point, then a line or a bowed arc is drawn to it.
            Select Case giFBodySide
                'FSideWaist is located relative to the orgin
                Case FRONTLEFT, BACKRIGHT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If FSideWaist.X < FSideHem.X Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
                Case FRONTRIGHT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If FSideWaist.X > FSideHem.X Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        Else
                            dpP1.X = FSideHem.X
                            dpP1.Y = FSideHem.Y + 0.25
                            AddArcBP(FSideWaist, dpP1, FSideHem)
                        End If
                    Else
                        If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                    End If
            End Select

        Else
            'Points to the Hip point if above the depth
            Select Case giFBodySide
                ' Hems below the hip are drawn in two parts: waist to FSideHip here, then hip to
                ' hem after this Select Case.
                Case FRONTLEFT, BACKRIGHT
                    Select Case udtStyleText.UStyle
                        Case "Teardrop Insets"
                            dpP0.X = FSideWaist.X
                            dpP0.Y = -2
                            dpP1.X = FSideWaist.X + 4
                            dpP1.Y = 0
                            AddLineBP(dpP0, dpP1)
                            AddLineBP(dpP0, FSideHip)
                        Case "Diamond Insets"
                            dpP0.X = FSideWaist.X
                            dpP0.Y = -3
                            dpP1.X = FSideWaist.X + 3
                            dpP1.Y = 0
                            AddLineBP(dpP0, dpP1)
                            AddLineBP(dpP0, FSideHip)
                        Case Else
                            ' Middle point 0.25 above the hip for a curved waist-to-hip seam, used
                            ' only when the hip is wider than the waist by 0.1 or more.
                            dpP1.X = FSideHip.X
                            dpP1.Y = FSideHip.Y + 0.25
                            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                                ' Same mirrored rule as the bands above, but measured against the
                                ' hip, since here the upper seam ends at FSideHip.
                                If FSideWaist.X < FSideHip.X Then
                                    AddLineBP(FSideWaist, FSideHip)
                                ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                                    AddLineBP(FSideWaist, FSideHip)
                                Else
                                    AddArcBP(FSideWaist, dpP1, FSideHip)
                                End If
                            Else
                                ' Non-princess fits join waist and hip with a straight line, so no
                                ' curve is drafted above the hip.
                                AddLineBP(FSideWaist, FSideHip)
                            End If
                    End Select
                Case FRONTRIGHT
                    ' Right front: same middle point, with the comparison reversed for positive X.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If FSideWaist.X > FSideHip.X Then
                            AddLineBP(FSideWaist, FSideHip)
                        ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                            AddLineBP(FSideWaist, FSideHip)
                        Else
                            AddArcBP(FSideWaist, dpP1, FSideHip)
                        End If
                    Else
                        AddLineBP(FSideWaist, FSideHip)
                    End If
            End Select
            ' Below the hip the seam continues to the hem either as a straight line or through the
            ' box-pleat drawing when the style has one.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
        End If
        ' The hip point is marked on every band, including short hems whose seam never reaches it.
        FilledRectangleMarking(FSideHip)
        ' The hemline depends first on the upper style, then on garment type, mini length and
        ' train style.
        Select Case udtStyleText.UStyle
            Case "Pleated Crossover"
                Select Case giFBodySide
                    Case BACKRIGHT
                        ' On the right back of a pleated crossover the hem stops half the hip
                        ' measure left of the origin, at the centre hem level. Example: FHip 9
                        ' gives an end at X -4.5.
                        dpP0.X = -(FHip / 2)
                        dpP0.Y = CfHem.Y
                        DrawHemline(FSideHem, dpP0)
                        ' This crossover path draws its own straight hem allowance when SeamAll is
                        ' positive, passing True, while the stepped panel's right back below
                        ' passes False.
                        If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, dpP0, FSideHem)
                    Case Else
                        ' Other body sides run the crossover hem to the global centre hem point
                        ' gdpCfHem rather than to this module's CfHem.
                        DrawHemline(FSideHem, gdpCfHem)
                        If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(True, gdpCfHem, FSideHem)
                End Select
            Case "Stepped Inset Panel"
                Select Case giFBodySide
                    Case BACKRIGHT
                        DrawHemline(FSideHem, gdpCfHem)
                        If udtSetting.SeamAll > 0 Then DrawStraightFrontHemAllowance(False, gdpCfHem, FSideHem)
                    Case Else
                        ' Other body sides of the stepped panel use the general hem-shape routine
                        ' with the module's centre hem.
                        SkirtFrontHemShapes(CfHem, FSideHem)
                End Select
            Case Else
                ' For garment types 16, 19 and 20 a mini never gets a cut-on train; other types
                ' choose only by train style.
                Select Case giGarmentType
                    Case 16, 19, 20
                        If udtStyle.ULength = MINI Then
                            SkirtFrontHemShapes(CfHem, FSideHem)
                        Else
                            Select Case udtStyle.TrainStyle
                                Case CUTON
                                    ' A cut-on train replaces the ordinary hem shapes and is built
                                    ' from the centre and side hem points computed above.
                                    CutOnTrainStraightFront(CfHem, FSideHem)
                                Case Else
                                    SkirtFrontHemShapes(CfHem, FSideHem)
                            End Select
                        End If
                    Case Else
                        Select Case udtStyle.TrainStyle
                            Case CUTON
                                CutOnTrainStraightFront(CfHem, FSideHem)
                            Case Else
                                SkirtFrontHemShapes(CfHem, FSideHem)
                        End Select
                End Select
                ' The front kick pleat is placed at the centre hem level and only on this default
                ' path, never for Pleated Crossover or Stepped Inset Panel.
                If udtStyle.FKickPleat Then
                    DrawFrontKickPleat(CfHem.Y)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Draws the straight back with the same four hem bands as the front, testing the first band
    ''' against the back dart length and using the back body-side constants; inset handling, the hip
    ''' marking and the kick pleat differ as noted below.
    ''' </summary>
    Friend Sub CollectionsSheathStraightSkirtBack(ByVal BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)
        ' The parameters hide the module layer fields, so the caller's layer and colour are the
        ' ones applied.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)

        ' Sheath waists drop the back side seam straight from the waist X as on the front, but
        ' BSideHip.Y keeps the value the dispatcher set.
        If udtStyle.WaistFit = SHEATH Then
            If udtStyle.ULength = DRESS Then
                Select Case giGarmentType
                    Case 16, 19, 20
                        BSideWaist.X = gdpBSideWaist.X
                        BSideHip.X = gdpBSideWaist.X
                End Select
            Else
                BSideHip.X = BSideWaist.X
            End If
        End If
        ' The hem points come back in CbHem and BSideHem. Example: with back dart length 5 and hip
        ' depth 8, a side hem at -4 falls in the first band and -7 in the third.
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        '12/6/2012 added comparison in case hips are below hemline
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            ' Princess and corset fits adjust the side hem before drawing, as on the front.
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                ' Back sides are placed from centre back at -gdBodyWidth, so the left back's side
                ' seam lies at greater X than centre back and its X test runs opposite to the left
                ' front's.
                Select Case giBBodySide
                    Case FRONTLEFT
                        ' A waist farther out than the hem gives a straight seam, as does a gap
                        ' under 0.1; otherwise the seam bows through a point 0.25 above the hem.
                        If BSideWaist.X > BSideHem.X Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Case FRONTRIGHT
                        ' The right back's side lies left of centre back, so the comparison flips.
                        If BSideWaist.X < BSideHem.X Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                End Select
            Else
                ' Other fits draw a straight seam with no body-side test.
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y = -udtSetting.HipDepth Then
            ' Copies the hip level into the hem so both sit at the same height.
            BSideHem.Y = BSideHip.Y
            Select Case giBBodySide
                Case FRONTLEFT
                    ' Back insets apply only to FRONTLEFT in this band: Teardrop draws only the
                    ' lower part from 2 below the waist to the hip, while Diamond also adds a top
                    ' line reaching 3 toward centre back.
                    Select Case udtStyleText.UStyle
                        Case "Teardrop Insets"
                            dpP0.X = BSideWaist.X
                            dpP0.Y = -2
                            AddLineBP(dpP0, BSideHip)
                        Case "Diamond Insets"
                            ' Example: waist X -12 gives a diamond top line from (-12, -3) to
                            ' (-15, 0).
                            dpP0.X = BSideWaist.X
                            dpP0.Y = -3
                            dpP1.X = BSideWaist.X - 3
                            dpP1.Y = 0
                            AddLineBP(dpP0, dpP1)
                            AddLineBP(dpP0, BSideHip)
                        Case Else
                            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                                If BSideWaist.X > BSideHem.X Then
                                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                                    If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                                Else
                                    dpP1.X = BSideHem.X
                                    dpP1.Y = BSideHem.Y + 0.25
                                    AddArcBP(BSideWaist, dpP1, BSideHem)
                                End If
                            Else
                                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                            End If
                    End Select
                ' The right back uses the mirrored line-or-arc rule with no inset cases.
                Case FRONTRIGHT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If BSideWaist.X < BSideHem.X Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        ElseIf BSideHem.Y > -udtSetting.HipDepth Then 'Target point is below the depth
            ' Between the dart tip and the hip: adjust the hem point for princess and corset fits,
            ' then draw, as in the first band.
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            Select Case giBBodySide
                Case FRONTLEFT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If BSideWaist.X > BSideHem.X Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
                Case FRONTRIGHT
                    If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                        If BSideWaist.X < BSideHem.X Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                        Else
                            dpP1.X = BSideHem.X
                            dpP1.Y = BSideHem.Y + 0.25
                            AddArcBP(BSideWaist, dpP1, BSideHem)
                        End If
                    Else
                        If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
                    End If
            End Select
        Else
            ' Below the hip the inset styles apply to both back sides, whereas the hip-level band
            ' handles them only for FRONTLEFT.
            Select Case udtStyleText.UStyle
                Case "Teardrop Insets"
                    dpP0.X = BSideWaist.X
                    dpP0.Y = -2
                    AddLineBP(dpP0, BSideHip)
                Case "Diamond Insets"
                    dpP0.X = BSideWaist.X
                    dpP0.Y = -3
                    dpP1.X = BSideWaist.X - 3
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    AddLineBP(dpP0, BSideHip)
                Case Else
                    ' Middle point 0.25 above the hip for a curved waist-to-hip seam.
                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    'Points to the Hip point
                    Select Case giBBodySide
                        Case FRONTLEFT
                            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                                ' No 0.1 tolerance here: a waist level in X with the hip goes to
                                ' the arc branch.
                                If BSideWaist.X > dpP1.X Then
                                    AddLineBP(BSideWaist, BSideHip)
                                Else
                                    AddArcBP(BSideWaist, dpP1, BSideHip)
                                End If
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                        Case FRONTRIGHT
                            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                                If BSideWaist.X < dpP1.X Then
                                    AddLineBP(BSideWaist, BSideHip)
                                Else
                                    AddArcBP(BSideWaist, dpP1, BSideHip)
                                End If
                            Else
                                AddLineBP(BSideWaist, BSideHip)
                            End If
                    End Select
            End Select
            ' The lower seam runs hip to hem, through the box pleat when the style has one.
            If udtStyle.SsBoxPleat Then
                DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
            ' Unlike the front, the back marks the hip only on this path, where the seam passes
            ' through it.
            FilledRectangleMarking(BSideHip)
        End If
        ' The back hem follows the front's rule: for types 16, 19 and 20 a mini never gets a
        ' cut-on train.
        Select Case giGarmentType
            Case 16, 19, 20
                If udtStyle.ULength = MINI Then
                    SkirtBackHemShapes(CbHem, BSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case CUTON
                            CutOnTrainStraightBack(CbHem, BSideHem)
                        Case Else
                            SkirtBackHemShapes(CbHem, BSideHem)
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case CUTON
                        CutOnTrainStraightBack(CbHem, BSideHem)
                    Case Else
                        SkirtBackHemShapes(CbHem, BSideHem)
                End Select
        End Select
        ' For types 16, 19 and 20 the back kick pleat appears only when giComponentFlag is BACK;
        ' other types draw it whenever BKickPleat is set. It is placed at the side hem's Y.
        Select Case giGarmentType
            Case 16, 19, 20
                If giComponentFlag = BACK Then
                    If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
                End If
            Case Else
                If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the flared front from the shared FSideHip: the side seam follows the body down to the
    ''' flare depth, a straight leg is then swung by the hem-flare angle to a new side hem, and the
    ''' hemline or cut-on train, boat-neck line and allowance follow.
    ''' </summary>
    Friend Sub CollectionsSheathFlaredSkirtFront(ByVal FSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)
        ' Fills the module extension fields; FExtension is needed by the boat-neckline line
        ' further down.
        GetExtensions(FExtension, BExtension)
        ' FSideHip is not assigned in this method, so it must already hold the hip set by
        ' DrawCollectionsSheathFrontSkirt.
        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        ' FlareDepth decides where the flare starts: at the waist when it equals HEMLINE, on the
        ' waist-to-hip curve when shallower than the hip, at the hip when equal, and that far
        ' below the waist on the hip-to-hem line when deeper.
        If udtSetting.FlareDepth = HEMLINE Then
            ' Here the pivot is the waist, so the whole straight waist-to-hem seam is swung.
            dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
            Select Case giFBodySide
                Case FRONTLEFT, BACKRIGHT  '* OK *
                    ' LegLength is taken from the unswung seam, so LinePt writes the new FSideHem
                    ' the same distance from the waist.
                    LegLength = LINELENGTH(FSideWaist, FSideHem)
                    LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                ' The right front normally swings with the opposite sign to mirror the left;
                ' Stepped Inset Panel and Pleated Crossover keep the left-side sign.
                Case FRONTRIGHT
                    Select Case udtStyleText.UStyle
                        Case "Stepped Inset Panel", "Pleated Crossover"
                            LegLength = LINELENGTH(FSideWaist, FSideHem)
                            LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                        Case Else
                            LegLength = LINELENGTH(FSideWaist, FSideHem)
                            LinePt(FSideWaist, FSideHem, LegLength, dAngle, FSideHem)
                    End Select
            End Select
            ' The same-Y test stops a seam from being drawn when the hem sits at waist height.
            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'Apply Flare Depth at the Hip Point
            ' Shallow flare: the waist-to-hip curve is defined through a point 0.25 above the hip,
            ' and LocatePtArc finds FMidHip on it at FlareDepth.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, FMidHip) 'Insert arc at the level provided by the Flare Depth
            dpP1.X = FMidHip.X
            dpP1.Y = FMidHip.Y + 0.25
            ' Only the part of the curve above FMidHip is drawn, again bowed through a point 0.25
            ' above its end.
            AddArcBP(FSideWaist, dpP1, FMidHip)
            ' A vertical leg from FMidHip down to the hem level is the unflared reference that the
            ' angle then swings.
            dpP1.X = FMidHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case FRONTLEFT, BACKRIGHT  '* OK *
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    ' Left front and right back take the negative angle and the right front the
                    ' positive one, as in the hemline case.
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 'Flare Depth is at the Hip Point
            ' Flare at the hip: the full waist-to-hip curve is drawn and the leg pivots at
            ' FSideHip.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FSideHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case FRONTLEFT, BACKRIGHT  '* OK *
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, -dAngle, FSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(FSideHip, dpP1)
                    LinePt(FSideHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FSideHip, FSideHem)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            AddArcBP(FSideWaist, dpP1, FSideHip)
            ' Deep flare: after the curve to the hip, the seam runs straight for FlareDepth -
            ' HipDepth along the hip-to-hem line before flaring. Example: FlareDepth 12 and
            ' HipDepth 8 put FMidHip 4 below the hip.
            Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, FMidHip)
            AddLineBP(FSideHip, FMidHip)
            dpP1.X = FMidHip.X
            dpP1.Y = FSideHem.Y
            dAngle = INCHtoRAD(FMidHip, dpP1, udtSetting.HemFlare)
            Select Case giFBodySide
                Case FRONTLEFT, BACKRIGHT   '* OK *
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, -dAngle, FSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(FMidHip, dpP1)
                    LinePt(FMidHip, dpP1, LegLength, dAngle, FSideHem)
            End Select
            AddLineBP(FMidHip, FSideHem)
        End If
        ' The hemline joins CfHem to the swung side hem unless a cut-on train draws the whole hem.
        Select Case udtStyle.TrainStyle
            Case CUTON
                CutOnTrainFlaredFront(CfHem, FSideHip, FSideHem)
            Case Else
                Select Case giFBodySide
                    Case FRONTLEFT, BACKRIGHT
                        ' A middle point 3 from the centre hem at the same Y, toward the side,
                        ' starts the hem level with the centre before it curves to the side hem.
                        dpP1.X = CfHem.X - 3
                        dpP1.Y = CfHem.Y
                        ' With a centre extension the hem is a plain arc through the three points;
                        ' without one the hemline-curve routine draws it.
                        If udtSetting.CfExtension <> 0 Then AddArcBP(CfHem, dpP1, FSideHem) Else DrawHemlineCurve(CfHem, dpP1, FSideHem)
                        ' Hem length for the left front and right back: the arc through the three
                        ' points plus the extra length in gdFHemlineExt.
                        gdFHemline = LENGTHOFARC(CfHem, dpP1, FSideHem) + gdFHemlineExt
                    Case FRONTRIGHT
                        ' The right front normally curves toward positive X; the two styles listed
                        ' keep the left-side direction, matching the swing sign used above.
                        Select Case udtStyleText.UStyle
                            Case "Stepped Inset Panel", "Pleated Crossover"
                                dpP1.X = CfHem.X - 3
                                dpP1.Y = CfHem.Y
                            Case Else
                                dpP1.X = CfHem.X + 3
                                dpP1.Y = CfHem.Y
                        End Select
                        If udtSetting.CfExtension <> 0 Then AddArcBP(CfHem, dpP1, FSideHem) Else DrawHemlineCurve(CfHem, dpP1, FSideHem)
                End Select
                ' A boat neckline adds a centre line from the extension point at waist level down
                ' to the centre hem.
                If udtStyle.FNeckline = BOAT Then
                    dpP0.X = FExtension
                    dpP0.Y = 0
                    AddLineBP(dpP0, CfHem)
                End If
                ' The flared hem allowance is drawn only when seam allowances are on and there is
                ' no centre extension.
                If udtSetting.SeamAll > 0 And udtSetting.CfExtension = 0 Then DrawSheathFlaredFrontHemline(FSideWaist, FSideHem, CfHem.Y)
        End Select
    End Sub
    ''' <summary>
    ''' Back counterpart of the flared front: it uses BSideHip from the back dispatcher, makes no
    ''' GetExtensions call, and mirrors the angle signs so the left back takes the positive angle.
    ''' </summary>
    Friend Sub CollectionsSheathFlaredSkirtBack(ByVal BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal colLayerColor As Color)
        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, colLayerColor)
        ' Same four flare-depth cases as the front: pivot at the waist, on the curve, at the hip
        ' or below it.
        If udtSetting.FlareDepth = HEMLINE Then
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            Select Case giBBodySide
                Case FRONTLEFT
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(BSideWaist, BSideHem)
                    LinePt(BSideWaist, BSideHem, LegLength, -dAngle, BSideHem)
            End Select
            If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
        ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'Apply Flare Depth at the Hip Point
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            ' LocatePtArc finds BMidHip on the waist-to-hip curve at FlareDepth, and only the
            ' curve above it is drawn next.
            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, BMidHip) 'Insert arc at the level provided by the Flare Depth
            dpP1.X = BMidHip.X
            dpP1.Y = BMidHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case FRONTLEFT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
        ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 'Flare Depth is at the Hip Point
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case FRONTLEFT
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(BSideHip, dpP1)
                    LinePt(BSideHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BSideHip, BSideHem)
        ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            AddArcBP(BSideWaist, dpP1, BSideHip)
            ' Example: FlareDepth 10 and HipDepth 8 put BMidHip 2 down the hip-to-hem line.
            Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, BMidHip)
            AddLineBP(BSideHip, BMidHip)
            dpP1.X = BMidHip.X
            dpP1.Y = BSideHem.Y
            dAngle = INCHtoRAD(BMidHip, dpP1, udtSetting.HemFlare)
            Select Case giBBodySide
                Case FRONTLEFT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, dAngle, BSideHem)
                Case FRONTRIGHT
                    LegLength = LINELENGTH(BMidHip, dpP1)
                    LinePt(BMidHip, dpP1, LegLength, -dAngle, BSideHem)
            End Select
            AddLineBP(BMidHip, BSideHem)
        End If
        Select Case udtStyle.TrainStyle
            Case CUTON
                CutOnTrainFlaredBack(CbHem, BSideHip, BSideHem)
            Case Else
                Select Case giBBodySide
                    Case FRONTLEFT
                        ' The middle point lies 3 from the centre back hem toward the side, +X for
                        ' the left back and -X for the right, so the hem starts level with centre
                        ' back.
                        dpP1.X = CbHem.X + 3
                        dpP1.Y = CbHem.Y
                        If udtSetting.CbExtension <> 0 Then AddArcBP(CbHem, dpP1, BSideHem) Else DrawHemlineCurve(CbHem, dpP1, BSideHem)
                        ' Both back sides record the hem length, the arc through the three points
                        ' plus gdBHemlineExt.
                        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                    Case FRONTRIGHT
                        dpP1.X = CbHem.X - 3
                        dpP1.Y = CbHem.Y
                        If udtSetting.CbExtension <> 0 Then AddArcBP(CbHem, dpP1, BSideHem) Else DrawHemlineCurve(CbHem, dpP1, BSideHem)
                        gdBHemline = LENGTHOFARC(CbHem, dpP1, BSideHem) + gdBHemlineExt
                End Select
                ' The allowance needs seam allowances on and no centre-back extension; the kick
                ' pleat sits at the centre-back hem level and is skipped when a cut-on train is
                ' drawn.
                If udtSetting.SeamAll > 0 And udtSetting.CbExtension = 0 Then DrawSheathFlaredBackHemline(BSideWaist, BSideHem, CbHem.Y)
                If udtStyle.BKickPleat Then DrawBackKickPleat(CbHem.Y)
        End Select
    End Sub
    ''' <summary>
    ''' Draws the straight princess front panel: side seam by the same four hem bands, dart tip
    ''' adjusted for short hems, an optional seated-figure guide at the hip, then the princess hem
    ''' shapes or cut-on train.
    ''' </summary>
    Friend Sub CollectionsSheathPrincessStraightSkirtFront(ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d,
  ByVal DartPoint As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        ' A sheath waist drops the side seam straight from the waist X to hip and hem; other fits
        ' place the hip FHip left of the origin.
        If udtStyle.WaistFit = SHEATH Then
            FSideHip.X = FSideWaist.X
            FSideHip.Y = -udtSetting.HipDepth
            FSideHem.X = FSideWaist.X
            FSideHem.Y = FrontFinLength
        Else
            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth
        End If
        ' For types 16, 19 and 20 the hemline is computed only for component flags 1, 2, 3 and
        ' BACK, and a fishtail hem only for BACK; other garment types choose by hem shape alone.
        Select Case giGarmentType
            Case 16, 19, 20
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                    Case BACK
                        Select Case udtStyle.HemShape
                            Case FISHTAILHEM
                                GetFrontFishTailHem(CfHem, FSideHem)
                            Case Else
                                CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case FISHTAILHEM
                        GetFrontFishTailHem(CfHem, FSideHem)
                    Case Else
                        CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                End Select
        End Select
        ' The dart tip starts directly below the upper dart point, at the front dart length.
        FLDartPoint.X = DartPoint.X
        FLDartPoint.Y = -udtSetting.LFDartLength
        ' Mini lengths of types 16, 19 and 20 set the panel foot according to the front waist
        ' style.
        Select Case udtStyle.ULength
            Case MINI
                Select Case giGarmentType
                    Case 16, 19, 20
                        Select Case udtStyle.FWaistStyle
                            Case PLEATED 'No Dart to be Shown
                                FCenterHem.X = FLDartPoint.X
                                FCenterHem.Y = CfHem.Y
                                ' When the centre hem lies above the dart tip, the tip is moved to
                                ' 0.5 above the hem so it ends inside the piece. Example: dart
                                ' length 4 and a hem at -3 move the tip to -2.5.
                                If CfHem.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = CfHem.Y + 0.5
                            Case 2, 3
                                ' Waist styles 2 and 3 intersect the dart line from the right
                                ' waist dart point with the hem; FDartPt's Y becomes the panel
                                ' foot level, and the tip moves to 0.5 above it only when
                                ' gbFDartHemInt is set.
                                GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
                                FCenterHem.X = FLDartPoint.X
                                FCenterHem.Y = FDartPt.Y
                                If gbFDartHemInt Then FLDartPoint.Y = FDartPt.Y + 0.5
                        End Select
                End Select
            Case Else
                ' Longer lengths put the panel foot straight below the tip at the centre hem
                ' level, with the same tip lift as above.
                FCenterHem.X = FLDartPoint.X
                FCenterHem.Y = CfHem.Y
                If CfHem.Y > -udtSetting.LFDartLength Then FLDartPoint.Y = CfHem.Y + 0.5
        End Select
        ' Selects layer 7 through the module layer fields, since this method has no layer
        ' parameters.
        GetLayer(iLayerNum, colLayerColor, LAYER7)
        '12/6/2012 added comparison in case hips are below hemline
        If FSideHem.Y >= -udtSetting.LFDartLength Then
            ' In the short-hem band CalcFrontSideHemInt runs for every fit, not only for princess
            ' and corset as in the sheath straight front, before the line or bowed arc is drawn.
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                'FSideWaist is located relative to the origin
                If FSideWaist.X < FSideHem.X Then
                    ' Only the left-side comparison appears in this draft, matching the hip placed
                    ' at -FHip.
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If

        ElseIf FSideHem.Y = -udtSetting.HipDepth Then
            'Draw to the Hip Point
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                'FSideWaist is located relative to the origin
                If FSideWaist.X < FSideHem.X Then
                    ' The hip-level band draws without adjusting the hem point first.
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        ElseIf FSideHem.Y > -udtSetting.HipDepth Then
            ' Between the dart tip and the hip the hem point is adjusted before drawing, as in the
            ' short band.
            CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
            'Target point is below the depth
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                If FSideWaist.X < FSideHem.X Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                Else
                    dpP1.X = FSideHem.X
                    dpP1.Y = FSideHem.Y + 0.25
                    AddArcBP(FSideWaist, dpP1, FSideHem)
                End If
            Else
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
            End If
        Else
            ' Below the hip the seam is drawn waist to hip, as a line or as an arc through a point
            ' 0.25 above the hip, then continues from hip to hem.
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            'Points to the Hip point
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                If FSideWaist.X < FSideHem.X Then
                    AddLineBP(FSideWaist, FSideHip)
                ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                    AddLineBP(FSideWaist, FSideHip)
                Else
                    AddArcBP(FSideWaist, dpP1, FSideHip)
                End If
            Else
                AddLineBP(FSideWaist, FSideHip)
            End If
            ' The lower seam goes through the box pleat when the style has one.
            If udtStyle.SsBoxPleat Then
                DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
            Else
                AddLineBP(FSideHip, FSideHem)
            End If
        End If
        'Show a guideline for the extended seat for seated figures
        If udtMeas.SeatedFigure And Not udtStyle.ULength = MINI And udtSetting.FinLength > (udtSetting.HipDepth + 4) Then
            ' Seated figures get a guide at hip level when the length is not mini and the finished
            ' length exceeds the hip depth by more than 4. Example: a hip depth of 8 needs a
            ' finished length above 12.
            GetLayer(iLayerNum, colLayerColor, LAYER1)
            dpP0.X = 0
            dpP0.Y = FSideHip.Y
            dpP1.X = FLDartPoint.X
            dpP1.Y = FSideHip.Y
            DrawDartCenter(dpP0, dpP1)
            dpP0.X = FLDartPoint.X
            dpP0.Y = FSideHip.Y + 0.5
            dpP1.X = 0
            dpP1.Y = FSideHip.Y + 0.5
            DrawMarkings(dpP0, dpP1)
            dpP0.X = FLDartPoint.X
            dpP0.Y = FSideHip.Y - 0.5
            dpP1.X = 0
            dpP1.Y = FSideHip.Y - 0.5
            DrawMarkings(dpP0, dpP1)
            GetLayer(iLayerNum, colLayerColor, LAYER7)
            ' Back on layer 7, the crotch tuck is drawn from the dart X at hip level to the side
            ' hip.
            dpP0.X = FLDartPoint.X
            dpP0.Y = FSideHip.Y
            DrawSkirtCrotchTuck(dpP0, FSideHip)
        End If
        ' Hem finishing: for types 16, 19 and 20 a cut-on train is drawn only at dress length, and
        ' a non-dress with a cut-on train gets no hem shapes here; other types draw the train and
        ' then the hem shapes.
        Select Case giGarmentType
            Case 16, 19, 20
                If udtStyle.ULength = MINI Then
                    SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case CUTON
                            If udtStyle.ULength = DRESS Then
                                Select Case giGarmentType
                                    Case 16, 19, 20
                                        CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                                        SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                                End Select
                            End If
                        Case Else
                            SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case CUTON
                        CutOnTrainPrincessFront(CfHem, FCenterHem, FSideHem)
                        SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                    Case Else
                        SkirtFrontPrincessHemShapes(CfHem, FCenterHem, WaistRightDart, WaistLeftDart, FLDartPoint, FSideHip, FSideHem)
                End Select
        End Select
    End Sub
    ''' <summary>
    ''' Draws the straight princess back panel: side seam by the four hem bands against the back
    ''' dart length, a hip notch and box pleat below the hip, the dart tip lifted for short hems,
    ''' the kick pleat during hemline setup, and the back princess hem shapes or cut-on train.
    ''' </summary>
    Friend Sub CollectionsSheathPrincessStraightSkirtBack(ByVal BLDartPoint As Point2d, ByVal WaistRightDart As Point2d,
  ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        ' A sheath waist drops the seam from the waist X and starts the side hem at Y 0 before the
        ' hemline calculators run; other fits place the hip BHip right of centre back.
        If udtStyle.WaistFit = SHEATH Then
            BSideHip.X = BSideWaist.X
            BSideHip.Y = -udtSetting.HipDepth
            BSideHem.X = BSideWaist.X
            BSideHem.Y = 0
        Else
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
        End If
        ' This local hides the module CbHem, so the centre hem computed below stays inside this
        ' call.
        Dim CbHem As Point2d
        ' For types 16, 19 and 20 the kick pleat is drawn only on the BACK component, with a
        ' non-fishtail hem and a lower style other than Yoked; other types draw it for any
        ' non-fishtail hem. It sits at the side hem's Y.
        Select Case giGarmentType
            Case 16, 19, 20
                Select Case giComponentFlag
                    Case 1, 2, 3
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                    Case BACK
                        Select Case udtStyle.HemShape
                            Case FISHTAILHEM
                                GetBackFishTailHem(CbHem, BSideHem)
                            Case Else
                                CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                                If udtStyleText.LStyle <> "Yoked" Then
                                    If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
                                End If
                        End Select
                End Select
            Case Else
                Select Case udtStyle.HemShape
                    Case FISHTAILHEM
                        GetBackFishTailHem(CbHem, BSideHem)
                    Case Else
                        CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
                        ' Other garment types switch to layer 2 before drawing the kick pleat;
                        ' types 16, 19 and 20 draw it on whatever layer is current.
                        GetLayer(iLayerNum, colLayerColor, LAYER2)
                        If udtStyle.BKickPleat Then DrawBackKickPleat(BSideHem.Y)
                End Select
        End Select
        BLDartPoint.X = BLDartPoint.X
        ' The dart tip keeps the X passed in and is set at the back dart length below the waist.
        BLDartPoint.Y = -udtSetting.LBDartLength
        ' Same mini and long-length rules as the front, but for waist styles 2 and 3 the dart line
        ' comes from the left waist dart point.
        Select Case udtStyle.ULength
            Case MINI
                Select Case giGarmentType
                    Case 16, 19, 20
                        Select Case udtStyle.BWaistStyle
                            Case PLEATED 'No Dart to be Shown
                                BCenterHem.X = BLDartPoint.X
                                BCenterHem.Y = CbHem.Y
                                ' Example: back dart length 5 and a centre hem at -4 move the tip
                                ' to -3.5.
                                If CbHem.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = CbHem.Y + 0.5
                            Case 2, 3    '*1* 27 Jun 00
                                GetBackDartPointHemInt(WaistLeftDart, BLDartPoint, CbHem, BSideHem, BDartPt)
                                BCenterHem.X = BLDartPoint.X
                                BCenterHem.Y = BDartPt.Y
                                If gbBDartHemInt Then BLDartPoint.Y = BDartPt.Y + 0.5
                        End Select
                End Select
            Case Else
                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = CbHem.Y
                If CbHem.Y > -udtSetting.LBDartLength Then BLDartPoint.Y = CbHem.Y + 0.5
        End Select
        ' The back panel edges go on layer 8 through the module layer fields.
        GetLayer(iLayerNum, colLayerColor, LAYER8)
        ' When the side hem is at or above the dart tip, CalcBackSideHemInt adjusts it for every
        ' fit before drawing.
        If BSideHem.Y >= -udtSetting.LBDartLength Then
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            'FSideWaist is located relative to the origin
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                ' For princess and corset fits the X test is the mirror of the left front's, since
                ' this side lies at greater X than centre back; the arc case bows through a point
                ' 0.25 above the hem.
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHip)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y = -udtSetting.HipDepth Then
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHip)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        ElseIf BSideHem.Y > -udtSetting.HipDepth Then 'Target point is below the depth
            CalcBackSideHemInt(BSideWaist, BSideHip, BSideHem)
            If udtStyle.WaistFit = PRINCESS Or udtStyle.WaistFit = CORSET Then 'FSideWaist is located relative to the origin
                If BSideWaist.X > BSideHem.X Then
                    AddLineBP(BSideWaist, BSideHip)
                ElseIf Math.Abs(BSideHem.X - BSideWaist.X) < 0.1 Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    dpP1.X = BSideHem.X
                    dpP1.Y = BSideHem.Y + 0.25
                    AddArcBP(BSideWaist, dpP1, BSideHem)
                End If
            Else
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)
            End If
        Else
            ' Below the hip the middle point sits 0.25 above the hip: a waist outside it gives a
            ' line, and otherwise sheath waists still get a line while other fits curve.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            'Points to the Hip point
            If BSideWaist.X > dpP1.X Then
                AddLineBP(BSideWaist, BSideHip)
            Else
                If udtStyle.WaistFit = SHEATH Then
                    AddLineBP(BSideWaist, BSideHip)
                Else
                    AddArcBP(BSideWaist, dpP1, BSideHip)
                End If
            End If
            ' The hip notch is defined by the hip point and a point 0.25 toward centre back.
            dpP1.X = BSideHip.X - 0.25
            dpP1.Y = BSideHip.Y
            DrawNotch(BSideHip, dpP1)
            If udtStyle.SsBoxPleat Then
                DrawSkirtBackSideBoxPleat(BSideHip, BSideHem)
            Else
                AddLineBP(BSideHip, BSideHem)
            End If
        End If
        ' For types 16, 19 and 20 a cut-on train needs dress length, and a Yoked dress without a
        ' train gets no back hem shapes; other types follow train style alone.
        Select Case giGarmentType
            Case 16, 19, 20
                If udtStyle.ULength = MINI Then
                    SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                Else
                    Select Case udtStyle.TrainStyle
                        Case CUTON
                            Select Case giGarmentType
                                Case 16, 19, 20
                                    If udtStyle.ULength = DRESS Then
                                        CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
                                        SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                                    End If
                            End Select
                        Case Else
                            Select Case giGarmentType
                                Case 16, 19, 20
                                    If udtStyle.ULength = DRESS And udtStyleText.LStyle = "Yoked" Then
                                        'Do not produce shapes but continue as normal
                                    Else
                                        SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                                    End If
                            End Select
                    End Select
                End If
            Case Else
                Select Case udtStyle.TrainStyle
                    Case CUTON
                        CutOnTrainPrincessBack(CbHem, BCenterHem, BSideHem)
                        SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                    Case Else
                        SkirtBackPrincessHemShapes(CbHem, BCenterHem, WaistLeftDart, WaistRightDart, BLDartPoint, BSideHip, BSideHem)
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Draws a flared princess front as two panels meeting at the dart line: the side seam flares
    ''' from the chosen depth, both panel edges flare from the dart line, and both panel hems are
    ''' drawn with their lengths summed in gdFHemline. Any exception is reported through
    ''' GeneralError with this method's name.
    ''' </summary>
    Friend Sub CollectionsSheathPrincessFlaredSkirtFront(ByVal DartPoint As Point2d, ByVal WaistRightDart As Point2d,
  ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, ByVal FHip As Double)
        Try
            Dim SidePoint As Point2d, SideLowerPoint As Point2d
            ' The finished length becomes a negative Y, and the hip and side hem start straight
            ' below at -FHip before the hemline calculator and the flaring move them.
            FrontFinLength = -udtSetting.FinLength
            FLDartPoint.X = DartPoint.X
            FLDartPoint.Y = -udtSetting.LFDartLength

            FSideHip.X = -FHip
            FSideHip.Y = -udtSetting.HipDepth

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength

            GetLayer(iLayerNum, colLayerColor, LAYER7)
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
            ' The centre extension lowers the panel hem level. Example: FinLength 24 and
            ' CfExtension 2 give a level of -26.
            FrontFinLength = FrontFinLength - udtSetting.CfExtension
            SideFrontHem.X = FLDartPoint.X
            SideFrontHem.Y = FrontFinLength
            ' If the panel hem level is at or above the dart tip, the tip is raised by 0.5.
            If SideFrontHem.Y >= FLDartPoint.Y Then FLDartPoint.Y = FLDartPoint.Y + 0.5
            ' HEMLINE flare pivots the side seam at the waist and the panel edges at the dart tip.
            If udtSetting.FlareDepth = HEMLINE Then
                SideLowerPoint.X = FLDartPoint.X
                SideLowerPoint.Y = FLDartPoint.Y
                SidePoint.X = FSideWaist.X
                SidePoint.Y = FSideWaist.Y 'First target point for flare
                dpP1.X = FSideWaist.X
                dpP1.Y = SideFrontHem.Y
                ' Each edge gets a third of the hem flare, and the same angle is used for the side
                ' seam, the side panel's edge and the centre panel's edge.
                dAngle = INCHtoRAD(FSideWaist, dpP1, udtSetting.HemFlare / 3)

                ' Types 16, 19 and 20 skip the side dart line from WaistLeftDart to the tip.
                Select Case giGarmentType
                    Case 16, 19, 20
                    Case Else
                        AddLineBP(WaistLeftDart, FLDartPoint) 'Side Dart
                End Select

                FilledRectangleMarking(FLDartPoint)
                ' The side hem is swung by -dAngle about the waist at its own distance; with no
                ' centre extension its Y is then snapped to the centre hem so the hem stays level.
                LegLength = LINELENGTH(FSideHem, FSideWaist)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)

                ' The side panel's edge pivots at the dart tip with +dAngle, opposite to the
                ' centre panel edge drawn later, and its end is then put on the centre hem level.
                LegLength = LINELENGTH(SideLowerPoint, SideFrontHem)
                LinePt(SideLowerPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
                SideFrontHem.Y = CfHem.Y
                AddLineBP(SideLowerPoint, SideFrontHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'Apply Flare Depth at the Hip Point
                ' Shallow flare: LocatePtArc splits the side curve at FlareDepth, the upper part
                ' is drawn, and the leg below SidePoint is swung from a vertical reference.
                SideLowerPoint.X = FLDartPoint.X
                SideLowerPoint.Y = FLDartPoint.Y

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FlareDepth, SidePoint) 'Insert arc at the level provided by the Flare Depth
                dpP1.X = SidePoint.X
                dpP1.Y = SidePoint.Y + 0.25
                AddArcBP(FSideWaist, dpP1, SidePoint)
                dpP1.X = SidePoint.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(SidePoint, dpP1, udtSetting.HemFlare / 3)
                'First Point---Down to the Hemline
                LegLength = LINELENGTH(SidePoint, dpP1)
                LinePt(SidePoint, dpP1, LegLength, -dAngle, FSideHem)
                If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                AddLineBP(SidePoint, FSideHem)

                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then 'Extend to the next point
                    SideLowerPoint.X = FLDartPoint.X
                    SideLowerPoint.Y = FLDartPoint.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideFrontHem)
                    ' The side panel edge pivots at the dart tip with +dAngle, opposite to the
                    ' side seam.
                    LinePt(SideLowerPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Select Case giGarmentType
                        Case 16, 19, 20
                        Case Else
                            AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    SideFrontHem.Y = CfHem.Y
                    AddLineBP(SideLowerPoint, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                Else
                    SideLowerPoint.X = FLDartPoint.X  'to the front dart
                    SideLowerPoint.Y = FLDartPoint.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideFrontHem)
                    LinePt(SideLowerPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Select Case giGarmentType
                        Case 16, 19, 20
                        Case Else
                            AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    SideFrontHem.Y = CfHem.Y
                    AddLineBP(SideLowerPoint, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 'Flare Depth is at the Hip Point
                ' Flare at the hip: the side seam curves to the hip and flares from there, while
                ' the panel edge's pivot starts at the dart tip level.
                SideLowerPoint.X = FLDartPoint.X
                SideLowerPoint.Y = -udtSetting.LFDartLength

                SidePoint.X = FSideHip.X
                SidePoint.Y = FSideHip.Y
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                dpP1.X = SidePoint.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(SidePoint, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SidePoint, dpP1)
                LinePt(SidePoint, dpP1, LegLength, -dAngle, FSideHem)
                If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                AddLineBP(SidePoint, FSideHem)

                ' When the flare depth reaches the dart length, the panel edge drops straight from
                ' the dart tip to hip level and flares from there; otherwise it flares from the
                ' tip.
                If udtSetting.FlareDepth >= udtSetting.LFDartLength Then
                    'This is extended to the dart level
                    SideLowerPoint.Y = FSideHip.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideFrontHem)
                    LinePt(SideLowerPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Select Case giGarmentType
                        Case 16, 19, 20
                        Case Else
                            AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    AddLineBP(FLDartPoint, SideLowerPoint)
                    SideFrontHem.Y = CfHem.Y
                    AddLineBP(SideLowerPoint, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                Else
                    SideLowerPoint.Y = FLDartPoint.Y  ' the normal angle to the dart
                    LegLength = LINELENGTH(SideLowerPoint, SideFrontHem)
                    LinePt(SideLowerPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
                    Select Case giGarmentType
                        Case 16, 19, 20
                        Case Else
                            AddLineBP(WaistLeftDart, FLDartPoint)
                    End Select
                    SideFrontHem.Y = CfHem.Y
                    AddLineBP(SideLowerPoint, SideFrontHem)
                    FilledRectangleMarking(FLDartPoint)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                ' Deep flare: the side seam curves to the hip, runs straight for FlareDepth -
                ' HipDepth, then flares, and the panel edge runs straight from the dart tip down
                ' to the same level first. Example: FlareDepth 14 and HipDepth 8 give a point 6
                ' below the hip.
                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                AddArcBP(FSideWaist, dpP1, FSideHip)
                Locate(FSideHip, FSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SidePoint)
                AddLineBP(FSideHip, SidePoint)
                dpP1.X = SidePoint.X
                dpP1.Y = SideFrontHem.Y
                dAngle = INCHtoRAD(SidePoint, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(SidePoint, dpP1)
                LinePt(SidePoint, dpP1, LegLength, -dAngle, FSideHem)
                If udtSetting.CfExtension = 0 Then FSideHem.Y = CfHem.Y
                AddLineBP(SidePoint, FSideHem)
                ' In this case the side dart line is drawn for every garment type.
                AddLineBP(WaistLeftDart, FLDartPoint)
                FilledRectangleMarking(FLDartPoint)
                SideLowerPoint.X = FLDartPoint.X
                SideLowerPoint.Y = SidePoint.Y
                AddLineBP(FLDartPoint, SideLowerPoint)
                LegLength = LINELENGTH(SideLowerPoint, SideFrontHem)
                LinePt(SideLowerPoint, SideFrontHem, LegLength, dAngle, SideFrontHem)
                SideFrontHem.Y = CfHem.Y
                AddLineBP(SideLowerPoint, SideFrontHem)
            End If
            ' With a centre extension the side panel hem is an arc through a point 0.25 toward -X
            ' from its dart end; otherwise it is a straight hem. Either way its length starts
            ' gdFHemline.
            If udtSetting.CfExtension <> 0 Then
                dpP0.X = SideFrontHem.X - 0.25
                dpP0.Y = SideFrontHem.Y
                AddArcBP(SideFrontHem, dpP0, FSideHem)
                gdFHemline = LENGTHOFARC(SideFrontHem, dpP0, FSideHem)
            Else
                DrawHemline(FSideHem, SideFrontHem)
                gdFHemline = LINELENGTH(FSideHem, SideFrontHem)
            End If
            ' The centre panel edge goes on layer 1.
            GetLayer(iLayerNum, colLayerColor, LAYER1)
            ' The centre panel edge flares from the dart tip when the flare is at the hemline or
            ' no deeper than the dart length; otherwise it runs straight from the tip to
            ' SideLowerPoint and flares from there. Its foot is then snapped to the centre hem
            ' level.
            If udtSetting.FlareDepth = HEMLINE Then 'Front Center line dart location
                Select Case giGarmentType
                    Case 16, 19, 20
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                End Select
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.X = FLDartPoint.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                ' Swung by -dAngle, the same sign as the side seam and opposite to the side
                ' panel's edge.
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                FCenterHem.Y = CfHem.Y
                AddLineBP(FLDartPoint, FCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LFDartLength Then  'Either one
                Select Case giGarmentType
                    Case 16, 19, 20
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                End Select
                FilledRectangleMarking(FLDartPoint)
                FCenterHem.X = FLDartPoint.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(FLDartPoint, FCenterHem)
                LinePt(FLDartPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                FCenterHem.Y = CfHem.Y
                AddLineBP(FLDartPoint, FCenterHem)
            Else
                Select Case giGarmentType
                    Case 16, 19, 20
                    Case Else
                        AddLineBP(WaistRightDart, FLDartPoint)
                End Select
                FilledRectangleMarking(FLDartPoint)
                AddLineBP(FLDartPoint, SideLowerPoint)
                FCenterHem.X = SideLowerPoint.X
                FCenterHem.Y = FrontFinLength
                LegLength = LINELENGTH(SideLowerPoint, FCenterHem)
                LinePt(SideLowerPoint, FCenterHem, LegLength, -dAngle, FCenterHem)
                FCenterHem.Y = CfHem.Y
                AddLineBP(SideLowerPoint, FCenterHem)
            End If
            ' Without a cut-on train the centre hem runs from CfHem to the panel foot, and its
            ' length is added to the side panel's to complete gdFHemline.
            Select Case udtStyle.TrainStyle
                Case CUTON
                    CutOnTrainFlaredPrincessFront(CfHem, FCenterHem, SideFrontHem, SideLowerPoint, SidePoint, FSideHem)
                Case Else
                    DrawHemline(CfHem, FCenterHem)
                    gdFHemline = gdFHemline + LINELENGTH(CfHem, FCenterHem)
                    ' The flared gored allowance takes every panel point computed above, so it has
                    ' to come last.
                    If udtSetting.SeamAll > 0 Then DrawFlaredGoredFrontHemline(CfHem, WaistRightDart, WaistLeftDart, SidePoint, FCenterHem,
                                           SideFrontHem, FSideHem)
            End Select
        Catch ex As Exception
            ' Reflection supplies the method name so GeneralError can report where the failure
            ' happened.
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back version of the flared princess draft, with mirrored angle signs, circle markings at the
    ''' dart tip, layer 8 for the side panel and layer 2 for the centre panel; CbHem is reset to
    ''' centre back before the centre hem is drawn.
    ''' </summary>
    Friend Sub CollectionsSheathPrincessFlaredSkirtBack(ByVal BUDartPoint As Point2d, ByVal WaistLeftDart As Point2d,
  ByVal WaistRightDart As Point2d, ByVal BSideWaist As Point2d, ByVal BHip As Double)
        Try
            Dim SidePoint As Point2d, SideLowerPoint As Point2d
            ' Finished length as a negative Y; BSideHip is placed BHip right of centre back.
            BackFinLength = -udtSetting.FinLength
            BLDartPoint.X = BUDartPoint.X
            BLDartPoint.Y = -udtSetting.LBDartLength
            BSideHip.X = -(gdBodyWidth - BHip)
            BSideHip.Y = -udtSetting.HipDepth
            GetLayer(iLayerNum, colLayerColor, LAYER8)
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)
            ' Example: FinLength 24 and CbExtension 1.5 give a panel hem level of -25.5.
            BackFinLength = BackFinLength - udtSetting.CbExtension
            SideBackHem.X = BLDartPoint.X
            SideBackHem.Y = BackFinLength
            If SideBackHem.Y >= BLDartPoint.Y Then BLDartPoint.Y = BLDartPoint.Y + 0.5
            If udtSetting.FlareDepth = HEMLINE Then
                SideLowerPoint.X = BLDartPoint.X
                SideLowerPoint.Y = BLDartPoint.Y
                SidePoint.X = BSideWaist.X
                SidePoint.Y = BSideWaist.Y
                dpP1.X = BSideWaist.X
                dpP1.Y = SideBackHem.Y
                ' A third of the hem flare goes to each edge, as on the front.
                dAngle = INCHtoRAD(BSideWaist, dpP1, udtSetting.HemFlare / 3)
                Select Case giGarmentType
                    Case 16, 19, 20
                    Case Else
                        AddLineBP(WaistRightDart, BLDartPoint)    'Side Dart
                End Select
                ' Back dart tips are marked with circles where the front uses rectangles.
                FilledCircleMarking(BLDartPoint)
                LegLength = LINELENGTH(BSideHem, BSideWaist)
                ' The side seam takes +dAngle and the side panel edge -dAngle, the reverse of the
                ' front.
                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                If BSideWaist.Y <> BSideHem.Y Then AddLineBP(BSideWaist, BSideHem)

                LegLength = LINELENGTH(SideLowerPoint, SideBackHem)
                LinePt(SideLowerPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
                SideBackHem.Y = CbHem.Y
                AddLineBP(SideLowerPoint, SideBackHem)

            ElseIf udtSetting.FlareDepth < udtSetting.HipDepth Then 'Apply Flare Depth at the Hip Point
                SideLowerPoint.X = BLDartPoint.X
                SideLowerPoint.Y = BLDartPoint.Y
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                ' Shallow flare: LocatePtArc splits the waist-to-hip curve at FlareDepth into
                ' SidePoint, and the leg below is swung by +dAngle.
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FlareDepth, SidePoint) 'Insert arc at the level provided by the Flare Depth
                dpP1.X = SidePoint.X
                dpP1.Y = SidePoint.Y + 0.25
                AddArcBP(BSideWaist, dpP1, SidePoint)
                dpP1.X = SidePoint.X
                dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(SidePoint, dpP1, udtSetting.HemFlare / 3)


                LegLength = LINELENGTH(SidePoint, dpP1)
                LinePt(SidePoint, dpP1, LegLength, dAngle, BSideHem)
                If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                AddLineBP(SidePoint, BSideHem)
                ' In this case the side dart line is drawn for every garment type.
                AddLineBP(WaistRightDart, BLDartPoint)    'Side Dart


                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then 'Extend to the next point
                    SideLowerPoint.X = BLDartPoint.X
                    SideLowerPoint.Y = BLDartPoint.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideBackHem)
                    LinePt(SideLowerPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint) 'Side Dart
                    SideBackHem.Y = CbHem.Y
                    AddLineBP(SideLowerPoint, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                Else
                    SideLowerPoint.X = BLDartPoint.X
                    SideLowerPoint.Y = BLDartPoint.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideBackHem)
                    LinePt(SideLowerPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint) 'Side Dart
                    SideBackHem.Y = CbHem.Y
                    AddLineBP(SideLowerPoint, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                End If

            ElseIf udtSetting.FlareDepth = udtSetting.HipDepth Then 'Flare Depth is at the Hip Point
                SidePoint.X = BSideHip.X
                SidePoint.Y = BSideHip.Y
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                dpP1.X = BSideHip.X
                dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(BSideHip, dpP1, udtSetting.HemFlare / 3)
                LegLength = LINELENGTH(BSideHip, dpP1)
                ' Flare at the hip: the leg pivots at BSideHip with the positive angle.
                LinePt(BSideHip, dpP1, LegLength, dAngle, BSideHem)
                If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                AddLineBP(BSideHip, BSideHem)

                If udtSetting.FlareDepth >= udtSetting.LBDartLength Then
                    SideLowerPoint.X = BLDartPoint.X
                    ' Once the flare depth reaches the dart length, the panel edge runs straight
                    ' from the tip down to hip level, then flares.
                    SideLowerPoint.Y = BSideHip.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideBackHem)
                    LinePt(SideLowerPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint) 'Side Dart
                    AddLineBP(BLDartPoint, SideLowerPoint)
                    SideBackHem.Y = CbHem.Y
                    AddLineBP(SideLowerPoint, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                Else
                    SideLowerPoint.Y = BLDartPoint.Y
                    LegLength = LINELENGTH(SideLowerPoint, SideBackHem)
                    LinePt(SideLowerPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
                    AddLineBP(WaistRightDart, BLDartPoint) 'Side Dart
                    SideBackHem.Y = CbHem.Y
                    AddLineBP(SideLowerPoint, SideBackHem)
                    FilledCircleMarking(BLDartPoint)
                End If
            ElseIf udtSetting.FlareDepth > udtSetting.HipDepth Then
                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                AddArcBP(BSideWaist, dpP1, BSideHip)
                ' Example: FlareDepth 11 and HipDepth 8 put SidePoint 3 below the hip on the
                ' hip-to-hem line.
                Locate(BSideHip, BSideHem, udtSetting.FlareDepth - udtSetting.HipDepth, SidePoint)
                AddLineBP(BSideHip, SidePoint)
                dpP1.X = SidePoint.X
                dpP1.Y = SideBackHem.Y
                dAngle = INCHtoRAD(SidePoint, dpP1, udtSetting.HemFlare / 3)

                LegLength = LINELENGTH(SidePoint, dpP1)
                LinePt(SidePoint, dpP1, LegLength, dAngle, BSideHem)
                If udtSetting.CbExtension = 0 Then BSideHem.Y = CbHem.Y
                AddLineBP(SidePoint, BSideHem)
                AddLineBP(WaistRightDart, BLDartPoint) 'Side Dart
                FilledCircleMarking(BLDartPoint)

                SideLowerPoint.X = BLDartPoint.X
                SideLowerPoint.Y = SidePoint.Y
                AddLineBP(BLDartPoint, SideLowerPoint)
                LegLength = LINELENGTH(SideLowerPoint, SideBackHem)
                LinePt(SideLowerPoint, SideBackHem, LegLength, -dAngle, SideBackHem)
                SideBackHem.Y = CbHem.Y
                AddLineBP(SideLowerPoint, SideBackHem)
            End If
            ' With a centre-back extension the side panel hem is an arc through a point 0.25
            ' toward +X, and gdBHemline starts from its length plus gdBHemlineExt.
            If udtSetting.CbExtension <> 0 Then
                dpP0.X = SideBackHem.X + 0.25
                dpP0.Y = SideBackHem.Y
                AddArcBP(BSideHem, dpP0, SideBackHem)
                ' The centre panel hem length is added to this total at the end, once the centre
                ' hem is drawn.
                gdBHemline = LENGTHOFARC(SideBackHem, dpP0, BSideHem) + gdBHemlineExt
            Else
                ' Without an extension the straight side panel hem is measured the same way,
                ' including gdBHemlineExt.
                DrawHemline(BSideHem, SideBackHem)
                gdBHemline = LINELENGTH(SideBackHem, BSideHem) + gdBHemlineExt
            End If
            GetLayer(iLayerNum, colLayerColor, LAYER2)
            ' The centre panel edge follows the front's rules but with +dAngle; types 16, 19 and
            ' 20 skip the waist-to-tip line only in the hemline case.
            If udtSetting.FlareDepth = HEMLINE Then
                Select Case giGarmentType
                    Case 16, 19, 20
                    Case Else
                        AddLineBP(WaistLeftDart, BLDartPoint)
                End Select
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                BCenterHem.Y = CbHem.Y
                AddLineBP(BLDartPoint, BCenterHem)
            ElseIf udtSetting.FlareDepth <= udtSetting.LBDartLength Then  'Either One
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                BCenterHem.X = BLDartPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(BLDartPoint, BCenterHem)
                LinePt(BLDartPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                BCenterHem.Y = CbHem.Y
                AddLineBP(BLDartPoint, BCenterHem)
            Else
                AddLineBP(WaistLeftDart, BLDartPoint)
                FilledCircleMarking(BLDartPoint)
                ' SideLowerPoint keeps the Y set in the flare branch above; only its X is reset to
                ' the dart tip's.
                SideLowerPoint.X = BLDartPoint.X
                AddLineBP(BLDartPoint, SideLowerPoint)
                BCenterHem.X = SideLowerPoint.X
                BCenterHem.Y = BackFinLength
                LegLength = LINELENGTH(SideLowerPoint, BCenterHem)
                LinePt(SideLowerPoint, BCenterHem, LegLength, dAngle, BCenterHem)
                BCenterHem.Y = CbHem.Y
                AddLineBP(SideLowerPoint, BCenterHem)
            End If
            Select Case udtStyle.TrainStyle
                Case CUTON
                    CutOnTrainFlaredPrincessBack(CbHem, BCenterHem, SideBackHem, SideLowerPoint, SidePoint, BSideHem)
                Case Else
                    ' CbHem is rebuilt at centre back on the panel hem level, replacing the
                    ' calculator's point, before the centre hem is drawn and measured.
                    CbHem.X = -gdBodyWidth
                    CbHem.Y = BackFinLength
                    DrawHemline(CbHem, BCenterHem)
                    ' gdHemLength holds the centre hem alone, and gdBHemline then covers the side
                    ' and centre hems together.
                    gdHemLength = LINELENGTH(CbHem, BCenterHem)
                    gdBHemline = gdBHemline + gdHemLength
                    If udtSetting.SeamAll > 0 Then DrawFlaredGoredBackHemline(CbHem, WaistLeftDart, WaistRightDart, SidePoint,
                 BCenterHem, SideBackHem, BSideHem)
            End Select
        Catch ex As Exception
            ' Reports a failure with this method's name, as the front does.
            Dim sMethodName As String
            sMethodName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sMethodName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' The deco drop skirts under a sheath or dress bodice (PMB05 lower styles other than Classic,
    ''' as LoadPMB05SkirtStylesListBox lists them), drafted by modDecoDressSkirts and, for the zig zag
    ''' yoke, modDecoSheathSkirts.
    ''' </summary>
    Friend Sub DrawPMB05DropSkirtFront()
        ' Each lower style maps to one drafting routine; a style not listed draws nothing.
        Select Case udtStyleText.LStyle
            ' Chevron draws its yoke before the skirt.
            Case "Chevron"
                DressChevronSkirtYokeFront()
                DressChevronSkirtFront()
            Case "Eight Panel"
                DressEightPanelSkirtFront()
            Case "Flared Hip Yoke"
                DressFlaredHipYokeFront()
            Case "Front Inset Panel"
                DressInsetPanelSkirtFront()
            Case "Gathered Side"
                DressGatheredSideSkirtFront()
            Case "Godet Insert"
                DressGodetInsertStraightSkirtFront()
            Case "Side Drape"
                DressDropWrapAroundSkirtFront()
            Case "Side Inset Panel"
                DressSideInsertSkirtFront()
            Case "Side Pleats"
                DressSidePleatsSkirtFront()
            Case "Side Train"
                DressSideTrainSkirtFront()
            Case "Stepped Yoke"
                DressSteppedSkirtYokeFront()
            Case "Trimmed"
                DressFringedSkirtFront()
            Case "W Overlay"
                DressWYokeSkirtFront()
            Case "Zig Zag Yoke"
                SheathDecoDoubleYokeSkirtFront()
        End Select
    End Sub

    ''' <summary>
    ''' The backs of the drop skirts above; the side drape is cut in one piece with CF on the fold
    ''' (DressDropWrapAroundSkirtFront) and has no back of its own.
    ''' </summary>
    Friend Sub DrawPMB05DropSkirtBack()
        ' Same mapping for the back, with no Front Inset Panel case, because the back dispatcher
        ' sends that style to the classic back.
        Select Case udtStyleText.LStyle
            ' Chevron again draws the yoke first.
            Case "Chevron"
                DressChevronSkirtYokeBack()
                DressChevronSkirtBack()
            Case "Eight Panel"
                DressEightPanelSkirtBack()
            Case "Flared Hip Yoke"
                DressFlaredHipYokeBack()
            Case "Gathered Side"
                DressGatheredSideSkirtBack()
            Case "Godet Insert"
                DressGodetInsertStraightSkirtBack()
            Case "Side Inset Panel"
                DressSideInsertSkirtBack()
            Case "Side Pleats"
                DressSidePleatsSkirtBack()
            Case "Side Train"
                DressSideTrainSkirtBack()
            Case "Stepped Yoke"
                DressSteppedSkirtYokeBack()
            Case "Trimmed"
                DressFringedSkirtBack()
            Case "W Overlay"
                DressWYokeSkirtBack()
            Case "Zig Zag Yoke"
                SheathDecoDoubleYokeSkirtBack()
        End Select
    End Sub

End Module
