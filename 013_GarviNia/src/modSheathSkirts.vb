' Drafts sheath skirt pattern blocks. The Draw… dispatchers choose a drafting routine from the hem
' shape, garment type, length, hemline sweep and style name. SheathStraightSkirtFront then draws
' the front side seam, the hem and optional details. Data passes through module-level fields as
' well as arguments: DrawSheathFrontSkirt and DrawSheathBackSkirt set FSideHip or BSideHip, and
' the routines they call read them; the hem calculation fills CfHem and FSideHem, which the later
' drawing steps read. Y values are negative below the waist, and front-left pieces lie on negative
' X.
Partial Module modSheathSkirts


    Dim FExtension, BExtension As Double
    Dim FDartPt As Point2d, BDartPt As Point2d
    Dim FCenterHem As Point2d, BCenterHem As Point2d
    Dim SideFrontHem, SideBackHem As Point2d
    Dim PleatSidePt As Point2d
    Dim SideFLDartPoint, SideBLDartPoint As Point2d
    Dim FSideWaist As Point2d
    ''' <summary>
    ''' Scratch points reused for markings and for the extra arc point; each use assigns them just
    ''' before the call, so no value carries between steps.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d
    Dim FLDartPoint, BLDartPoint As Point2d
    ''' <summary>
    ''' FSideHip is written by DrawSheathFrontSkirt and by the semi-fitted branch of
    ''' SheathStraightSkirtFront, and is read while drawing the side seam and the crotch tuck.
    ''' </summary>
    Dim FMidHip As Point2d, BMidHip As Point2d, FSideHip As Point2d
    Dim HemAllowance, dFlareAngle As Double
    Dim LegLength As Double
    Dim FWaist As Double

    ''' <summary>
    ''' CfHem and FSideHem are filled by the hem calculation in SheathStraightSkirtFront. If a
    ''' branch computes nothing, they keep whatever an earlier call left in them.
    ''' </summary>
    Dim CfHem As Point2d, CbHem As Point2d
    Dim dAngle As Double
    Dim FSideHem As Point2d, BSideHem As Point2d
    ''' <summary>
    ''' BSideHip is set by DrawSheathBackSkirt before it dispatches to the back drafting routines.
    ''' </summary>
    Dim BSideHip As Point2d
    Dim P0 As Point2d, P1 As Point2d, P2 As Point2d, P3 As Point2d, P4 As Point2d
    Dim FrontFinLength, BackFinLength, SideFrontFinLength As Double
    Dim FHip, BHip, BWaist As Double
    ''' <summary>
    ''' Methods in this module take parameters with these same names, and those parameters hide
    ''' these fields inside the methods.
    ''' </summary>
    Dim iLayerNum As Integer
    Dim colLayerColor As Color

    ''' <summary>
    ''' Places the front side hip point for the current body side, then picks one front drafting
    ''' routine. The FSideWaist and FHip parameters hide the module fields of the same names, but
    ''' FSideHip here is the module field that the chosen routine reads.
    ''' </summary>
    Friend Sub DrawSheathFrontSkirt(ByVal FSideWaist As Point2d, ByVal FHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'used for:
        '   straight plain & flared skirt
        '   day dress (plain & flared skirt)
        '   sundress (plain & flared skirt)
        '   shirt tail style
        'variables:
        'FWaist =  waist width
        'FSideWaist = front skirt side waist point
        'FSideHip = front side hip point
        'FSideHem = front side hem point
        'FMidHip = front mid hip/waist point
        'HemAllowance = hem allowance
        'dFlareAngle = flare angle
        'FLDartPoint = front left dart point
        'LegLength = leg length
        'FinLength = skirt finish length (plus 2cm up from hemline for FBF)

        Select Case giFBodySide
            ' Left block (side 0 or 2): the hip point sits out on negative X. For example, FHip 23
            ' and HipDepth 20 give FSideHip = (-23, -20).
            Case Is = 0, 2
                'front left skirt block
                FSideHip.X = -(FHip)
                FSideHip.Y = -(udtSetting.HipDepth)

            ' Right block: the waist X is forced positive so the piece mirrors onto +X, and the
            ' hip point becomes (FHip, -HipDepth). Any other giFBodySide value leaves FSideHip as
            ' an earlier call set it.
            Case Is = 1
                'front right skirt block
                FSideWaist.X = Math.Abs(FSideWaist.X)
                FSideHip.X = (FHip)
                FSideHip.Y = -(udtSetting.HipDepth)
        End Select

        ' A shirt-tail hem takes precedence over every other choice; those routines receive FHip
        ' but not the layer or colour.
        Select Case udtStyle.HemShape
            Case Is = 2 'shirt tail
                Select Case giFBodySide
                    Case Is = 0, 2 'front left skirt block
                        SheathShirtTailHemShapeFront(FSideWaist, FHip)

                    Case Is = 1 'front right skirt block
                        SheathShirtTailRightHemShapeFront(FSideWaist, FHip)
                End Select
            Case Else
                Select Case giGarmentType
                    Case Is = 3, 16 'sheath skirt & combination
                        'check lengths
                        Select Case udtStyle.ULength
                            ' For garment types 3 and 16, a knee-length skirt is always drafted
                            ' straight, whatever the sweep or style.
                            Case Is = 4 'knee-length
                                SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)

                            Case Else 'mid-thigh to full length
                                'check hemlines & draw
                                Select Case udtStyle.HemlineSweep
                                    ' Sweeps 1, 3 and 4 share the straight draft; the "Gathered
                                    ' Side" style is only recognised in this garment-type branch.
                                    Case Is = 1, 3, 4 'straight & half flared & full flared
                                        Select Case udtStyleText.UStyle
                                            Case Is = "Gathered Side" 'for gathered side style only
                                                SheathGatheredSideSkirtFront(FSideWaist)

                                            Case Else
                                                SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                                        End Select
                                    Case Is = 2 'flared
                                        SheathFlaredSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                                End Select
                        End Select
                    ' Other garment types skip the length and style checks. A sweep value outside
                    ' 1–4 matches no case, so nothing is drawn.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case Is = 1, 3, 4 'straight & half flared & full flared
                                SheathStraightSkirtFront(FSideWaist, iLayerNum, colLayerColor)

                            Case Is = 2 'flared
                                SheathFlaredSkirtFront(FSideWaist, iLayerNum, colLayerColor)
                        End Select
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Back counterpart of DrawSheathFrontSkirt. BSideHip is placed relative to gdBodyWidth on
    ''' negative X instead of around the centre line.
    ''' </summary>
    Friend Sub DrawSheathBackSkirt(ByVal BSideWaist As Point2d, ByVal BHip As Double, ByVal iLayerNum As Integer, ByVal colLayerColor As System.Drawing.Color)
        'used for:
        '   straight plain & flared skirt
        '   day dress (plain & flared skirt)
        '   sundress (plain & flared skirt)
        '   shirt tail style
        'variables:
        'BWaist =  waist width
        'BSideWaist = back skirt side waist point
        'BSideHip = back side hip point
        'BSideHem = back side hem point
        'BMidHip = back mid hip/waist point
        'HemAllowance = hem allowance
        'dFlareAngle = flare angle
        'BLDartPoint = back left dart point
        'LegLength = leg length
        'FinLength = skirt finish length

        Select Case giBBodySide
            ' Left back: for example, gdBodyWidth 40 and BHip 22 give BSideHip.X = -(40 - 22) =
            ' -18 at Y = -HipDepth.
            Case Is = 0, 2
                'back left skirt block
                BSideHip.X = -(gdBodyWidth - BHip)
                BSideHip.Y = -(udtSetting.HipDepth)

            ' Right back: the same example gives -(40 + 22) = -62, so the hip extends the other
            ' way from -gdBodyWidth.
            Case Is = 1
                'back right skirt block
                BSideHip.X = -(gdBodyWidth + BHip)
                BSideHip.Y = -(udtSetting.HipDepth)
        End Select

        ' Shirt-tail hem overrides the garment, length and sweep checks, as in the front
        ' dispatcher.
        Select Case udtStyle.HemShape
            Case Is = 2 'shirt tail
                Select Case giBBodySide
                    Case Is = 0, 2 'back left skirt block
                        SheathShirtTailHemShapeBack(BSideWaist, BHip)

                    Case Is = 1 'back right skirt block
                        SheathShirtTailRightHemShapeBack(BSideWaist, BHip)
                End Select
            Case Else
                Select Case giGarmentType
                    Case Is = 3, 16 'sheath skirt & combination
                        'check lengths
                        Select Case udtStyle.ULength

                            Case Is = 4 'knee-length
                                SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                            Case Else 'mid-thigh to full length
                                'check hemlines & draw
                                Select Case udtStyle.HemlineSweep
                                    Case Is = 1, 3, 4 'straight & half flared & full flared
                                        Select Case udtStyleText.UStyle
                                            Case Is = "Gathered Side" 'for gathered side style only
                                                SheathGatheredSideSkirtBack(BSideWaist)

                                            Case Else
                                                SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                                        End Select

                                    Case Is = 2 'flared
                                        SheathFlaredSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                                End Select
                        End Select
                    ' Garment types other than 3 and 16 are chosen by sweep alone; sweep values
                    ' outside 1–4 draw nothing.
                    Case Else
                        Select Case udtStyle.HemlineSweep
                            Case Is = 1, 3, 4 'straight & half flared & full flared
                                SheathStraightSkirtBack(BSideWaist, iLayerNum, colLayerColor)

                            Case Is = 2 'flared
                                SheathFlaredSkirtBack(BSideWaist, iLayerNum, colLayerColor)
                        End Select
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Princess-line front dispatcher. There is no body-side switch here, and the flared draft is
    ''' the Case Else, so any sweep other than 1, 3 or 4 is drafted flared. The routines take the
    ''' dart points in different argument orders, so check each signature when changing a call.
    ''' </summary>
    Friend Sub DrawSheathPrincessFrontSkirt(ByVal FUDartPoint As Point2d, ByVal WaistRightDart As Point2d,
                                            ByVal WaistLeftDart As Point2d, ByVal FSideWaist As Point2d, FHip As Double)

        Select Case udtStyle.HemShape
            Case Is = 2 'shirt tail
                SheathPrincessShirtTailHemShapeFront(FUDartPoint, WaistRightDart, WaistLeftDart,
                                                     FSideWaist, FHip)

            Case Else
                Select Case giGarmentType
                    Case Is = 3, 16 'sheath skirt & combination
                        'check lengths
                        Select Case udtStyle.ULength
                            Case Is = 4 'knee-length
                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint,
                                                                 FSideWaist, FHip)

                            Case Else 'mid-thigh to full length
                                'check hemlines & draw
                                Select Case udtStyle.HemlineSweep
                                    Case Is = 1, 3, 4 'straight & half flared & full flared
                                        Select Case udtStyleText.UStyle
                                            Case Is = "Gathered Side" 'for gathered side style only
                                                SheathPrincessGatheredSideSkirtFront(FSideWaist, WaistRightDart, WaistLeftDart)

                                            Case Else
                                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint,
                                                                                 FSideWaist, FHip)
                                        End Select
                                    Case Else 'flared
                                        SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart,
                                                                       FSideWaist, FHip)
                                End Select
                        End Select
                    Case Else
                        'check hemlines & draw
                        Select Case udtStyle.HemlineSweep
                            Case Is = 1, 3, 4 'straight & half flared & full flared
                                SheathPrincessStraightSkirtFront(WaistRightDart, WaistLeftDart, FUDartPoint,
                                                                 FSideWaist, FHip)
                            Case Else  'flared
                                SheathPrincessFlaredSkirtFront(FUDartPoint, WaistRightDart, WaistLeftDart,
                                                               FSideWaist, FHip)
                        End Select
                End Select

        End Select

    End Sub
    ''' <summary>
    ''' Princess-line back dispatcher. The flared calls pass WaistLeftDart before WaistRightDart,
    ''' while the straight calls pass WaistRightDart first.
    ''' </summary>
    Friend Sub DrawSheathPrincessBackSkirt(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d,
                                           ByVal WaistLeftDart As Point2d, ByVal BSideWaist As Point2d,
                                           BHip As Double)

        Select Case udtStyle.HemShape
            Case Is = 2 'shirt tail
                SheathPrincessShirtTailHemShapeBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

            Case Else
                Select Case giGarmentType
                    Case Is = 3, 16 'sheath skirt & combination
                        'check lengths
                        Select Case udtStyle.ULength
                            Case Is = 4 'knee-length
                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist,
                                                                BHip)

                            Case Else 'mid-thigh to full length
                                'check hemlines & draw
                                Select Case udtStyle.HemlineSweep
                                    Case Is = 1, 3, 4 'straight & half flared & full flared
                                        Select Case udtStyleText.UStyle
                                            Case Is = "Gathered Side" 'for gathered side style only
                                                SheathPrincessGatheredSideSkirtBack(BSideWaist, WaistRightDart,
                                                                                    WaistLeftDart)
                                            Case Else
                                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart,
                                                                                BSideWaist, BHip)
                                        End Select
                                    Case Else 'flared
                                        SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart,
                                                                      BSideWaist, BHip)
                                End Select
                        End Select
                    Case Else
                        'check hemlines & draw
                        Select Case udtStyle.HemlineSweep
                            Case Is = 1, 3, 4 'straight & half flared & full flared
                                SheathPrincessStraightSkirtBack(BUDartPoint, WaistRightDart, WaistLeftDart, BSideWaist, BHip)

                            Case Else 'flared
                                SheathPrincessFlaredSkirtBack(BUDartPoint, WaistLeftDart, WaistRightDart, BSideWaist, BHip)
                        End Select
                End Select

        End Select

    End Sub

    ''' <summary>
    ''' Princess panel front: garment type 3 always uses the straight panel draft, with no length or
    ''' sweep check. Other types use the straight draft for sweep 1, 3 or 4 and the flared draft for
    ''' every other sweep.
    ''' </summary>
    Friend Sub DrawSheathPrincessPanelFrontSkirt(ByVal FUDartPoint As Point2d, ByVal SideFUDartPoint As Point2d,
                                                 ByVal WaistRightDart As Point2d, ByVal SideWaistRightDart As Point2d,
                                                 ByVal WaistLeftDart As Point2d, ByVal SideWaistLeftDart As Point2d,
                                                 ByVal FSideWaist As Point2d, FHip As Double)

        Select Case giGarmentType
            Case Is = 3 'sheath skirt
                SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart,
                                                      SideWaistLeftDart, FUDartPoint, SideFUDartPoint, FSideWaist,
                                                      FHip)

            Case Else
                'check hemlines & draw
                Select Case udtStyle.HemlineSweep
                    Case Is = 1, 3, 4 'straight & half flared & full flared
                        SheathPrincessPanelStraightSkirtFront(WaistRightDart, WaistLeftDart, SideWaistRightDart,
                                                              SideWaistLeftDart, FUDartPoint, SideFUDartPoint, FSideWaist,
                                                              FHip)
                    Case Else 'flared
                        SheathPrincessPanelFlaredSkirtFront(FUDartPoint, SideFUDartPoint, WaistRightDart, WaistLeftDart,
                                                            SideWaistRightDart, SideWaistLeftDart, FSideWaist, FHip)
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Princess panel back, with the same choice as the front. The flared call again receives
    ''' WaistLeftDart before WaistRightDart.
    ''' </summary>
    Friend Sub DrawSheathPrincessPanelBackSkirt(ByVal BUDartPoint As Point2d, ByVal SideBUDartPoint As Point2d,
                                                ByVal WaistRightDart As Point2d, ByVal SideWaistRightDart As Point2d,
                                                ByVal WaistLeftDart As Point2d, ByVal SideWaistLeftDart As Point2d,
                                                ByVal BSideWaist As Point2d, BHip As Double)

        Select Case giGarmentType
            Case Is = 3 'sheath skirt
                SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart,
                                                     SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)

            Case Else
                'check hemlines & draw
                Select Case udtStyle.HemlineSweep
                    Case Is = 1, 3, 4 'straight & half flared & full flared
                        SheathPrincessPanelStraightSkirtBack(BUDartPoint, SideBUDartPoint, WaistRightDart, WaistLeftDart,
                                                         SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)

                    Case Else  'flared
                        SheathPrincessPanelFlaredSkirtBack(BUDartPoint, SideBUDartPoint, WaistLeftDart, WaistRightDart,
                                                        SideWaistRightDart, SideWaistLeftDart, BSideWaist, BHip)
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Action-pleat back: garment type 2 is always straight. Other types follow the sweep, with any
    ''' sweep outside 1, 3 and 4 going to the flared panel draft.
    ''' </summary>
    Friend Sub DrawSheathActionPleatBackSkirt(ByVal MidBSideWaist As Point2d, ByVal BSideWaist As Point2d,
                                              ByVal BHip As Double)

        Select Case giGarmentType
            Case Is = 2 'pencil skirt
                SheathActionPleatStraightSkirtBack(MidBSideWaist, BSideWaist, BHip)

            Case Else
                'check hemlines & draw
                Select Case udtStyle.HemlineSweep
                    Case Is = 1, 3, 4 'straight & half flared & full flared
                        SheathActionPleatStraightSkirtBack(MidBSideWaist, BSideWaist, BHip)

                    Case Else  'flared
                        SheathActionPanelFlaredSkirtBack(MidBSideWaist, BSideWaist, BHip)
                End Select
        End Select

    End Sub
    ''' <summary>
    ''' Draws the front straight skirt: it sets layer and colour, adjusts the waist and hip for
    ''' semi-fitted skirts, computes the hem points, and draws the side seam from waist to hem.
    ''' Then, unless the style is a Kaftan one, it adds the hem shape or train, a crotch tuck and a
    ''' kick pleat.
    ''' </summary>
    Friend Sub SheathStraightSkirtFront(ByVal FSideWaist As Point2d, iLayerNum As Integer, ByVal colLayerColor As Color)

        ' The side-placket style is drawn by its own routine on layer 100 with colUFront; the
        ' iLayerNum and colLayerColor arguments are ignored on that path.
        If udtStyleText.UStyle = "Side Placket" Then
            SheathStraightSkirtFrontForSidePlacket(FSideWaist, 100, colUFront)
        Else
            ' Layer and colour are set on gActiveCAD before any AddLineBP or AddArcBP call below.
            gActiveCAD.SetLayer(-1, iLayerNum)
            gActiveCAD.SetColor(-1, colLayerColor)

            'set horizontal position of waist point & hip points
            If udtStyle.WaistFit = 2 Then 'for semi-fitted skirts
                ' Semi-fitted at length 3: only garment type 3 changes the points, taking both
                ' waist and hip X from gdpFSideWaist.X so the side is vertical. Other garment
                ' types keep the values they were given.
                If udtStyle.ULength = 3 Then
                    If giGarmentType <> 3 Then
                    Else
                        FSideWaist.X = gdpFSideWaist.X
                        FSideHip.X = gdpFSideWaist.X
                    End If
                Else
                    ' Other lengths put the hip directly below the waist, so the waist-to-hip side
                    ' is vertical for semi-fitted skirts.
                    FSideHip.X = FSideWaist.X
                End If

                'set hip y value
                FSideHip.Y = -(udtSetting.HipDepth)

            End If

            'writes measurements
            'waist & hip
            If giGarmentType = 1 Then

                ' For garment type 1, marks the waist line from the centre (X 0) to the side waist
                ' and then the hip line at hip depth. gsPieceName is set before each call to label
                ' the marking, and the third argument works out to -2.
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                gsPieceName = "Waist Line"
                DrawSloperMarkings(dpP0, FSideWaist, dpP0.X - 2)

                dpP0.X = 0.0#
                dpP0.Y = FSideHip.Y
                gsPieceName = "Hip Line"
                DrawSloperMarkings(dpP0, FSideHip, dpP0.X - 2)
            End If

            'calculate front hem
            Select Case giGarmentType
                ' Garment type 3 chooses the hem by component flag. Flags other than 1, 2, 3 and 5
                ' compute nothing, so CfHem and FSideHem keep their earlier values.
                Case Is = 3
                    Select Case giComponentFlag
                        Case Is = 1, 2, 3 'one-piece sheath
                            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                        Case Is = 5
                            Select Case udtStyle.HemShape
                                Case Is = 8 'fish tail
                                    ' The fish-tail hem is only computed for side 0; sides 1 and 2
                                    ' keep the hem points left from before.
                                    If giFBodySide = 0 Then GetFrontFishTailHem(CfHem, FSideHem)

                                Case Else
                                    CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                            End Select
                    End Select

                Case Else
                    Select Case udtStyle.HemShape
                        Case Is = 8 'fish tail
                            If giFBodySide = 0 Then GetFrontFishTailHem(CfHem, FSideHem)

                        Case Else
                            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)
                    End Select
            End Select

            'draw front waist to hip
            If FSideHem.Y >= -(udtSetting.LFDartLength) Then
                'draw an interpolated line from hip to hem
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                    ' Since Y runs negative downward, this branch covers hems at or above the
                    ' front dart length. For WaistFit 1 or 3, FSideHem is recomputed by
                    ' CalcFrontSideHemInt before the single waist-to-hem seam is drawn.
                    CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                End If


                ' The seam has no hip point in this branch: it is one line or arc from waist to
                ' hem.
                Select Case giFBodySide
                    Case Is = 0, 2 'front left
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                            ' On the left, a waist X smaller than the hem X means the hem lies
                            ' inward of the waist, so a straight line is used. Within 0.1 the
                            ' points count as aligned and a line is also used.
                            If FSideWaist.X < FSideHem.X Then
                                ' A line is skipped when waist and hem share a Y, which would give
                                ' a zero-height segment.
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)

                            ElseIf Math.Abs(FSideHem.X - FSideWaist.X) < 0.1 Then
                                If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)

                            Else
                                ' The hem lies outward of the waist, so the seam is an arc whose
                                ' second point is 0.25 above the hem, giving it a slight curve.
                                dpP1.X = FSideHem.X
                                dpP1.Y = FSideHem.Y + 0.25
                                AddArcBP(FSideWaist, dpP1, FSideHem)
                            End If
                        Else
                            If FSideWaist.Y <> FSideHem.Y Then AddLineBP(FSideWaist, FSideHem)
                        End If

                    ' Right side mirrors the left, with the X comparison reversed because the
                    ' piece is on +X.
                    Case Is = 1 'front right
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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

            ElseIf FSideHem.Y = -(udtSetting.HipDepth) Then
                ' A hem exactly at hip depth is snapped to FSideHip.Y with no interpolation; then
                ' the same line-or-arc rules apply from waist to hem.
                FSideHem.Y = FSideHip.Y
                Select Case giFBodySide
                    Case Is = 0, 2 'front left
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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

                    Case Is = 1 'front right
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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

            ElseIf FSideHem.Y > -(udtSetting.HipDepth) Then
                'draw an interpolated line from hip to hem
                If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                    ' Reached when the hem lies between the dart end and the hip. For example,
                    ' with HipDepth 20 and LFDartLength 12, a hem Y of -15 lands here, -10 in the
                    ' first branch, -20 in the hip-depth branch and -50 below the hip.
                    CalcFrontSideHemInt(FSideWaist, FSideHip, FSideHem)
                End If

                Select Case giFBodySide
                    Case Is = 0, 2 'front left
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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

                    Case Is = 1 'front right
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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
                'hem is below hip
                dpP1.X = FSideHip.X
                ' Hem below the hip: the seam is drawn in two parts, waist to hip and then hip to
                ' hem. dpP1 is the arc point 0.25 above the hip.
                dpP1.Y = FSideHip.Y + 0.25
                Select Case giFBodySide
                    Case Is = 0, 2 'front left
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
                            If FSideWaist.X < FSideHip.X Then
                                AddLineBP(FSideWaist, FSideHip)

                            ElseIf Math.Abs(FSideHip.X - FSideWaist.X) < 0.1 Then
                                AddLineBP(FSideWaist, FSideHip)

                            Else
                                ' The hip lies outward of the waist, so the waist-to-hip side
                                ' curves through dpP1.
                                AddArcBP(FSideWaist, dpP1, FSideHip)
                            End If
                        Else
                            AddLineBP(FSideWaist, FSideHip)
                        End If

                    Case Is = 1 'front right
                        If udtStyle.WaistFit = 1 Or udtStyle.WaistFit = 3 Then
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

                Select Case udtStyle.HemShape
                    Case Is = 8 'fish tail
                        ' For a fish-tail hem on the right side, the hem X is negated. The
                        ' fish-tail point is only computed for side 0, so this mirrors whatever
                        ' FSideHem holds.
                        If giFBodySide = 1 Then FSideHem.X = -(FSideHem.X)
                End Select

                ' A side box pleat replaces the plain hip-to-hem line.
                If udtStyle.SsBoxPleat Then
                    'draw side box pleat
                    DrawSkirtFrontSideBoxPleat(FSideHip, FSideHem)
                Else
                    AddLineBP(FSideHip, FSideHem)
                End If

            End If


            ' Kaftan styles store the side hem point in gdpFSideHem for the train drafting and
            ' leave the method early. Hem shapes, the crotch tuck and the kick pleat are not drawn
            ' for them.
            If udtStyleText.UStyle = "Kaftan Asymmetrical" OrElse udtStyleText.UStyle = "Kaftan One Shoulder" OrElse udtStyleText.UStyle = "Kaftan 1" Then
                'save fsidehem point for 2d anglish trains
                gdpFSideHem.X = FSideHem.X
                gdpFSideHem.Y = FSideHem.Y
                Exit Sub
            Else
                ' Garment type 3 at knee length always gets the plain hem shapes, even if a cut-on
                ' train is selected. Other cases use the train routine when TrainStyle is 1.
                Select Case giGarmentType
                    Case Is = 3 'straight skirt
                        'draw hemline shapes
                        If udtStyle.ULength = 4 Then 'knee-length skirt
                            SkirtFrontHemShapes(CfHem, FSideHem)
                        Else
                            Select Case udtStyle.TrainStyle
                                Case Is = 1 'cuton train
                                    CutOnTrainStraightFront(CfHem, FSideHem)

                                Case Else 'seam line
                                    SkirtFrontHemShapes(CfHem, FSideHem)
                            End Select
                        End If
                    Case Else
                        Select Case udtStyle.TrainStyle
                            Case Is = 1 'cuton train
                                CutOnTrainStraightFront(CfHem, FSideHem)

                            Case Else 'seam line
                                SkirtFrontHemShapes(CfHem, FSideHem)
                        End Select
                End Select
            End If

            'draw crotch tuck
            Select Case udtStyleText.UStyle
                ' The crotch tuck needs a seated figure, a length other than knee, and a finish
                ' length more than 4 beyond the hip line. For example, with HipDepth 20, FinLength
                ' 25 draws it but 24 does not. It runs from the centre at hip level to FSideHip.
                Case "Peasant", "One Shoulder", "Criss Cross", "Bias Cut Slip" 'for styles with show-through sides
                    If udtMeas.SeatedFigure = True And udtStyle.ULength <> 4 Then 'not knee-length skirt
                        'and for sitting figure
                        If udtSetting.FinLength > udtSetting.HipDepth + 4 Then 'length must be > 4cm from hip line
                            'draw crotch tuck to defined hip line for seated figure
                            dpP0.X = 0.0#
                            dpP0.Y = FSideHip.Y
                            DrawSkirtCrotchTuck(dpP0, FSideHip)
                        End If
                    End If

            End Select

            ' The front kick pleat is placed at the centre-front hem Y, which comes from the hem
            ' calculation above or from an earlier value when that calculation was skipped.
            If udtStyle.FKickPleat Then DrawFrontKickPleat(CfHem.Y)

        End If

    End Sub

End Module
