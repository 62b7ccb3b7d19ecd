Option Strict Off
Option Explicit On

Imports CADEngineCameo.NET
Module modSheathSideseams
 
    ''' <summary>
    ''' Written only in the right-side front branches and summed into gdFSideseamLength.
    ''' </summary>
    Dim SideTopLength As Double 'distance from the armdepth to the side or hip point
    Dim SideBottomLength As Double 'distance from the side or hip point to the hemline
    ''' <summary>
    ''' These are shared scratch points reused by every sub here, and they keep their last values.
    ''' The fringe loops rely on dpP0.Y carrying over between passes.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d

    ''' <summary>
    ''' Draws the front side seam for the current style and returns the side waist through
    ''' FSideWaist. Most branches also store the waist in gdpFSideWaist and the length in
    ''' gdFSideseamLength for later drafting.
    ''' </summary>
    Friend Sub DrawSheathFrontSideseam(ByVal FArmDepth As Point2d, ByVal SideTop As Point2d, ByVal SideBottom As Point2d, ByRef FSideWaist As Point2d)
        '---------------------------------------------------------------
        'Draws the front sidesea line, markings for the waistlines and hem-
        'line locates the anchor point for the sidesea in Model Space
        '---------------------------------------------------------------


        'find the side waist point
        Select Case udtStyleText.UStyle

            ' FSideWaist is passed ByVal, so the X set inside the placket sub stays there; the
            ' caller's FSideWaist and gdpFSideWaist keep their incoming values.
            Case Is = "Side Placket"
                'Draw the overlapping seam allowances
                DrawSheathUpperSidePlacketFront(FArmDepth, FSideWaist, 100, colUFront)

            Case Else

                ' Side Placket is already handled above, so this inner Select only sees the
                ' remaining styles.
                Select Case udtStyleText.UStyle
                    Case Is = "Teardrop Insets"
                        'set the side waist point
                        FSideWaist.X = FArmDepth.X
                        ' The inset styles fix the waist at Y 0 and build the inset from offsets
                        ' of the arm depth X. Front offsets go toward +X and back ones toward -X.
                        FSideWaist.Y = 0

                        'draw lines to form a teardrop (plate 6a) for a small inset
                        dpP0.X = FArmDepth.X
                        dpP0.Y = 2
                        'draw the first line
                        AddLineBP(FArmDepth, dpP0)

                        ' With FArmDepth.X at 10, the teardrop runs from the arm depth to (10, 2)
                        ' and then to (14, 0).
                        dpP1.X = FArmDepth.X + 4
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        ' The fringe routines read gdpFSideWaist, so each non-placket branch
                        ' copies the waist here.
                        gdpFSideWaist.X = FSideWaist.X
                        gdpFSideWaist.Y = FSideWaist.Y

                    Case Is = "Diamond Insets"
                        'set the side waist point
                        FSideWaist.X = FArmDepth.X
                        FSideWaist.Y = 0

                        'draw lines to form a teardrop (plate 6a) for a small inset
                        dpP0.X = FArmDepth.X
                        dpP0.Y = 3
                        'draw the first line
                        AddLineBP(FArmDepth, dpP0)

                        ' The diamond uses (X, 3) and then (X + 3, 0), so it is taller and
                        ' narrower than the teardrop.
                        dpP1.X = FArmDepth.X + 3
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)
                        gdpFSideWaist.X = FSideWaist.X
                        gdpFSideWaist.Y = FSideWaist.Y

                    Case Else 'draw a sideseam from the armdepth to the sidewaist and from the sidewaist to the hem
                        Select Case udtStyle.FDarts
                            Case enumDartShape.TripleBoxPleatInBack, enumDartShape.PleatInBack
                                Select Case udtStyleText.UStyle
                                    Case Is = "Pleated"
                                        AddLineBP(FArmDepth, FSideWaist)
                                        Call DrawDiamondMarking(FSideWaist)
                                        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                                    Case Else
                                        ' A yoked style takes the straight arm-depth-to-waist seam
                                        ' only when FYoke is also set. Otherwise it falls through
                                        ' to the two-part seam below.
                                        If udtStyleText.UStyle = "Yoked" And udtStyle.FYoke = True Then
                                            AddLineBP(FArmDepth, FSideWaist)
                                            Call DrawDiamondMarking(FSideWaist)
                                            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                                        Else
                                            ' Here the seam is drawn as two pieces, arm depth to
                                            ' SideTop and SideBottom to waist. The recorded length
                                            ' is the sum of those two segments.
                                            AddLineBP(FArmDepth, SideTop)
                                            Select Case udtStyle.HemlineSweep
                                                Case 2 'Convex
                                                    Select Case udtStyle.WaistFit
                                                        Case enumWaistFit.Semifitted 'fitted style hemline convex (note 5, plate 13)
                                                            'set the sidewaist point
                                                            'the side waist is the intersection of the waistline and the straightline
                                                            'between the side seam hip and hem points
                                                            FSideWaist.X = SideBottom.X
                                                            'set the sidehip point
                                                            If giFBodySide = 0 Then 'Right
                                                                'find the length of the sidesea3m
                                                                SideTopLength = LINELENGTH(FArmDepth, SideTop)
                                                                ' The length is taken after X moves but before Y
                                                                ' does, so it is only the vertical gap between the
                                                                ' old waist and the hem. For example, SideBottom
                                                                ' (12, -20) and a waist at (11, -15) give 5.
                                                                SideBottomLength = LINELENGTH(SideBottom, FSideWaist)
                                                                gdFSideseamLength = SideTopLength + SideBottomLength
                                                            End If
                                                            ' After this the waist coincides with SideBottom,
                                                            ' and this branch draws no hem-to-waist line, so
                                                            ' gdpFSideWaist ends at the hem point.
                                                            FSideWaist.Y = SideBottom.Y

                                                        Case Else
                                                            'draw the line from the hem to the waistline
                                                            AddLineBP(SideBottom, FSideWaist)
                                                            'add the waist diamond marking
                                                            Call DrawDiamondMarking(FSideWaist)

                                                            If giFBodySide = 0 Then 'Right
                                                                'find the length of the sidesea3m
                                                                SideTopLength = LINELENGTH(FArmDepth, SideTop) 'to the side point
                                                                SideBottomLength = LINELENGTH(SideBottom, FSideWaist) 'to the waist
                                                                gdFSideseamLength = SideTopLength + SideBottomLength
                                                            End If
                                                    End Select

                                                Case Else
                                                    'draw a sideseam from the armdepth to the sidewaist and from the sidewaist to the hem

                                                    'draw the line from the hem to the waistline
                                                    AddLineBP(SideBottom, FSideWaist)
                                                    'add the waist diamond marking
                                                    Call DrawDiamondMarking(FSideWaist)

                                                    If giFBodySide = 0 Then 'Right
                                                        'find the length of the sidesea3m
                                                        SideTopLength = LINELENGTH(FArmDepth, SideTop) 'to the side point
                                                        SideBottomLength = LINELENGTH(SideBottom, FSideWaist) 'to the waist
                                                        gdFSideseamLength = SideTopLength + SideBottomLength
                                                    End If
                                            End Select

                                            'draw easing markings along the top of the dart
                                            If udtStyle.FDartShape = 2 Then
                                                Locate(SideTop, FArmDepth, 1, P0)
                                                Locate(SideBottom, FSideWaist, 1, P1)
                                                EaseCircleMarking(P0)
                                                EaseCircleMarking(P1)
                                            End If
                                        End If
                                End Select

                            Case 2 'draw a sideseam from the armdepth to the sidewaist and from the sidewaist to the hem
                                ' draw a straight line to the top point (the armdepth) of the side seam
                                AddLineBP(FArmDepth, SideTop)

                                Select Case udtStyle.WaistFit
                                    Case 2 ' draw the side seam from FArmDepth to SideBottom (the waist and the hemline)
                                        ' Setting X to SideBottom.X makes the hem-to-waist segment
                                        ' vertical while the waist keeps its height.
                                        FSideWaist.X = SideBottom.X
                                        AddLineBP(SideBottom, FSideWaist)
                                        Call DrawDiamondMarking(FSideWaist)
                                    Case Else
                                        AddLineBP(SideBottom, FSideWaist)
                                        Call DrawDiamondMarking(FSideWaist)
                                End Select

                                If giFBodySide = 0 Then 'Right
                                    'find the length of the sidesea3m
                                    SideTopLength = LINELENGTH(FArmDepth, SideTop) 'to the side point
                                    SideBottomLength = LINELENGTH(SideBottom, FSideWaist) 'to the waist
                                    gdFSideseamLength = SideTopLength + SideBottomLength
                                End If

                            Case Else

                                Select Case udtStyle.HemlineSweep
                                    Case 2 'Convex
                                        Select Case udtStyle.WaistFit
                                            Case enumWaistFit.Semifitted 'fitted style hemline convex (note 5, plate 13)

                                                'find the length of the sidesea3m
                                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                                                'cheat
                                                FSideWaist.X = FArmDepth.X
                                                FSideWaist.Y = FArmDepth.Y

                                            Case Else ' draw the sideseam from FArmDepth to SideWaist
                                                'draw a line from the armdepth to the sidewaist
                                                AddLineBP(FArmDepth, FSideWaist)
                                                Call DrawDiamondMarking(FSideWaist)
                                                'find the length of the sidesea3m
                                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                                        End Select

                                    Case Else
                                        Select Case udtStyle.WaistFit
                                            Case enumWaistFit.Semifitted
                                                'set the sidewaist point
                                                'the side waist is the intersection of the waistline and the straightline
                                                'between the side seam hip and hem points
                                                FSideWaist.X = FArmDepth.X
                                                'find the length of the sidesea1m
                                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                                                ' draw the side seam from FArmDepth to SideBottom (the waist and the hemline)
                                                AddLineBP(FArmDepth, FSideWaist)
                                                Call DrawDiamondMarking(FSideWaist)
                                            Case Else ' draw the sideseam from FArmDepth to SideWaist
                                                'draw a line from the armdepth to the sidewaist
                                                AddLineBP(FArmDepth, FSideWaist)
                                                Call DrawDiamondMarking(FSideWaist)
                                                'find the length of the sidesea1m
                                                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
                                        End Select
                                End Select
                        End Select

                        gdpFSideWaist.X = FSideWaist.X
                        gdpFSideWaist.Y = FSideWaist.Y
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Back counterpart of the front side seam. Inset shapes are mirrored toward -X, and the arm
    ''' depth and waist are stored in gdpBArmDepth and gdpBSideWaist.
    ''' </summary>
    Friend Sub DrawSheathBackSideseam(ByVal BArmDepth As Point2d, ByRef BSideWaist As Point2d)
        '---------------------------------------------------------------
        'Draws the back sideseam, waist and hem markings relative to the top of the back
        ' ( anchored to 0,0 in Modelspace)
        '---------------------------------------------------------------
        Select Case udtStyleText.UStyle

            Case Is = "Side Placket"
                DrawSheathUpperSidePlacketBack(BArmDepth, BSideWaist, 104, colUBack)
            Case Else
                Select Case udtStyleText.UStyle
                    Case Is = "Teardrop Insets"
                        'set the side waist point
                        BSideWaist.X = BArmDepth.X
                        BSideWaist.Y = 0

                        'draw lines to form a teardrop (plate 6a) for a small inset
                        dpP0.X = BArmDepth.X
                        dpP0.Y = 2
                        dpP1.X = BArmDepth.X - 4
                        dpP1.Y = 0
                        dpP2.X = BArmDepth.X
                        dpP2.Y = -2
                        ' The three points (X, 2), (X - 4, 0) and (X, -2) are symmetric about Y 0.
                        ' The back teardrop is an arc, while the front uses two straight lines.
                        AddArcBP(dpP0, dpP1, dpP2)
                        ' Add the line from the armdepth to the teardrop
                        AddLineBP(BArmDepth, dpP0)

                        gdpBArmDepth.X = BArmDepth.X
                        gdpBArmDepth.Y = BArmDepth.Y
                        gdpBSideWaist.X = BSideWaist.X
                        gdpBSideWaist.Y = BSideWaist.Y

                    Case Is = "Diamond Insets"
                        'set the side waist point
                        BSideWaist.X = BArmDepth.X
                        BSideWaist.Y = 0

                        'draw lines to form a teardrop (plate 6a) for a small inset
                        dpP0.X = BArmDepth.X
                        dpP0.Y = 3
                        'draw the first line
                        AddLineBP(BArmDepth, dpP0)

                        dpP1.X = BArmDepth.X - 3
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)
                        gdpBArmDepth.X = BArmDepth.X
                        gdpBArmDepth.Y = BArmDepth.Y
                        gdpBSideWaist.X = BSideWaist.X
                        gdpBSideWaist.Y = BSideWaist.Y

                    Case Else
                        Select Case udtStyle.WaistFit
                            Case enumWaistFit.Semifitted
                                'set the sidewaist point
                                'the side waist is the intersection of the waistline and the straightline
                                'between the side seam hip and hem points
                                BSideWaist.X = BArmDepth.X
                                Select Case udtStyle.HemlineSweep
                                    Case 2
                                        ' As on the front, the convex semifitted back draws no
                                        ' seam line and collapses the waist onto the arm depth, so
                                        ' the fringe routines start from that point.
                                        BSideWaist.Y = BArmDepth.Y
                                    Case Else
                                        ' draw the side seam from FArmDepth to SideBottom (the waist and the hemline)
                                        AddLineBP(BArmDepth, BSideWaist)
                                        ' add the waist diamond marking
                                        Call DrawDiamondMarking(BSideWaist)
                                End Select

                            Case Else
                                'draw the line from the armdepth to the sidewaist
                                ' draw a straight line to the back waist point (the SideWaist)
                                AddLineBP(BArmDepth, BSideWaist)
                                ' add the waist diamond marking
                                Call DrawDiamondMarking(BSideWaist)
                        End Select
                        ' These globals are refreshed only for the right body side; otherwise they
                        ' keep whatever they held before.
                        If giBBodySide = 0 Then 'Right
                            'keep the original waist position
                            gdpBArmDepth.X = BArmDepth.X
                            gdpBArmDepth.Y = BArmDepth.Y
                            gdpBSideWaist.X = BSideWaist.X
                            gdpBSideWaist.Y = BSideWaist.Y
                        End If
                End Select
        End Select


    End Sub

    ''' <summary>
    ''' Depends on gdpFSideWaist and gdpFArmDepth set by earlier drafting. The marks are lines drawn
    ''' at each level out to CfHem.X, spaced 5.5 apart.
    ''' </summary>
    Friend Sub DrawFrontFringeMarkings(ByVal CfHem As Point2d, ByVal FSideHip As Point2d)
        'Finds and draws the fringe markings along the front waistline,
        'fringe hemline and sideseam
        '---------------------------------------------------------------
        Dim CArcPt As Point2d
        Dim FringeLength As Double
        Dim FringeItterations As Integer
        Dim i As Integer

        FringeLength = 5.5 ' length between prospective footprints
        'calculate number of fringe markings to draw
        FringeItterations = CInt(udtSetting.FinLength / FringeLength)
        CArcPt.X = FSideHip.X
        ' CArcPt, 0.25 above the hip, is the middle point LocatePtArc receives between the side
        ' waist and the hip.
        CArcPt.Y = FSideHip.Y + 0.25

        'locate the first point of the fringe marking
        Locate(gdpFSideWaist, gdpFArmDepth, FringeLength, dpP0)
        dpP1.X = CfHem.X
        dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)

        'draw the fringe markings along the center front
        dpP0.X = CfHem.X
        ' dpP0 is reset to the waist height here, so the straight-waist loop steps down from the
        ' waist rather than from the first mark located above.
        dpP0.Y = gdpFSideWaist.Y
        DrawMarkings(gdpFSideWaist, dpP0)

        'draw fringe markings along the waistline
        Select Case udtStyle.WaistFit
            Case 2 ' draw fringe markings along a straight waistline
                ' Each pass lowers dpP0.Y by 5.5. With the waist at Y 0 and a count of 4, the
                ' levels are -5.5, -11 and -16.5.
                For i = 1 To FringeItterations - 1
                    dpP0.X = gdpFSideWaist.X
                    dpP0.Y = dpP0.Y - FringeLength
                    dpP1.X = CfHem.X
                    dpP1.Y = dpP0.Y
                    DrawMarkings(dpP0, dpP1)
                Next i

            Case Else
                'find the first arcing fringemark
                LocatePtArc(gdpFSideWaist, CArcPt, FSideHip, FringeLength, dpP0)
                dpP1.X = CfHem.X
                dpP1.Y = dpP0.Y
                DrawMarkings(dpP0, dpP1)

                'find the rest of the fringe levels from the hip point
                For i = 2 To FringeItterations - 1
                    dpP0.X = FSideHip.X
                    dpP0.Y = dpP0.Y - FringeLength
                    dpP1.X = CfHem.X
                    dpP1.Y = dpP0.Y
                    DrawMarkings(dpP0, dpP1)

                Next i

        End Select

    End Sub

    ''' <summary>
    ''' Same as the front fringe routine, but using the back globals and CbHem.
    ''' </summary>
    Friend Sub DrawBackFringeMarkings(ByVal CbHem As Point2d, ByVal BSideHip As Point2d)
        'Finds and draws the fringe markings along the back waistline,
        'fringe hemline and sideseam
        '---------------------------------------------------------------

        Dim CArcPt As Point2d
        Dim FringeLength As Double
        Dim FringeItterations As Integer
        Dim i As Integer

        FringeLength = 5.5
        FringeItterations = CInt(udtSetting.FinLength / FringeLength)
        CArcPt.X = BSideHip.X
        CArcPt.Y = BSideHip.Y + 0.25


        'locate the first point of the fringe marking
        Locate(gdpBSideWaist, gdpBArmDepth, FringeLength, dpP0)
        dpP1.X = CbHem.X
        dpP1.Y = dpP0.Y
        DrawMarkings(dpP0, dpP1)

        'draw the fringe markings along the center back
        dpP0.X = CbHem.X
        dpP0.Y = gdpBSideWaist.Y
        DrawMarkings(gdpBSideWaist, dpP0)

        'draw fringe markings along the waistline
        Select Case udtStyle.WaistFit
            Case 2 'draw fringes along the straight waistline
                ' find the rest of the fringe levels from the waist point
                For i = 1 To FringeItterations - 1
                    dpP0.X = gdpBSideWaist.X
                    dpP0.Y = dpP0.Y - FringeLength
                    dpP1.X = CbHem.X
                    dpP1.Y = dpP0.Y
                    DrawMarkings(dpP0, dpP1)
                Next i

            Case Else
                'find the first arcing fringemark
                LocatePtArc(gdpBSideWaist, CArcPt, BSideHip, FringeLength, dpP0)
                dpP1.X = CbHem.X
                dpP1.Y = dpP0.Y
                DrawMarkings(dpP0, dpP1)
                ' find the rest of the fringe levels from the hip point
                For i = 2 To FringeItterations - 1
                    dpP0.X = BSideHip.X
                    dpP0.Y = dpP0.Y - FringeLength
                    dpP1.X = CbHem.X
                    dpP1.Y = dpP0.Y
                    DrawMarkings(dpP0, dpP1)
                Next i

        End Select
    End Sub

    ''' <summary>
    ''' Draws two parallel seam lines dX apart with a centre marking; the passed layer and colour
    ''' apply to every line drawn here.
    ''' </summary>
    Friend Sub DrawSheathUpperSidePlacketFront(ByVal FArmDepth As Point2d, ByVal FSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dX As Double 'distance between the overlapping sideseams

        ' Layer and colour are set before any line is drawn, so the placket lines land on the
        ' layer passed in.
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'find the width of the placket
        dX = (udtSetting.ButtonWidth * 2) + 0.375 + udtSetting.SeamAll

        ' FSideWaist is a ByVal copy, so this vertical alignment affects only the lines drawn
        ' here.
        FSideWaist.X = FArmDepth.X
        DrawMarkings(FArmDepth, FSideWaist)
        dpP0.X = FArmDepth.X - dX
        dpP0.Y = FArmDepth.Y
        dpP1.X = FSideWaist.X - dX
        dpP1.Y = FSideWaist.Y
        ' This second seam line is parallel to the first and offset dX toward -X; the next line
        ' closes the top between them.
        AddLineBP(dpP0, dpP1)

        ' draw the waist seam from FArmDepth to SideBottom 
        AddLineBP(FArmDepth, dpP0)

        'add markings to the front side waist
        dpP0.X = FArmDepth.X - dX / 2
        dpP0.Y = FArmDepth.Y
        dpP1.X = FSideWaist.X - dX / 2
        dpP1.Y = FSideWaist.Y

        DrawMarkings(dpP0, dpP1)

    End Sub

    Friend Sub DrawSheathUpperSidePlacketBack(ByVal BArmDepth As Point2d, ByVal BSideWaist As Point2d, ByVal iLayerNum As Integer, ByVal LayerColor As Color)
        Dim dX As Double 'distance between the overlapping sideseams

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        'find the width of the placket
        dX = (udtSetting.ButtonWidth) + 0.375 + udtSetting.SeamAll

        BSideWaist.X = BArmDepth.X
        DrawMarkings(BArmDepth, BSideWaist)
        dpP0.X = BArmDepth.X + dX
        dpP0.Y = BArmDepth.Y
        dpP1.X = BSideWaist.X + dX
        dpP1.Y = BSideWaist.Y
        AddLineBP(dpP0, dpP1)

        ' draw the waist seam from FArmDepth to SideBottom 
        AddLineBP(BArmDepth, dpP0)

        'add markings to the back side waist
        dpP0.X = BArmDepth.X + dX / 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BSideWaist.X + dX / 2
        dpP1.Y = BSideWaist.Y
        DrawMarkings(dpP0, dpP1)

    End Sub
End Module
