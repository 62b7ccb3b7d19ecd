''' <summary>
''' Draws the front and back bodice shoulder lines, choosing which points to pass to AddLineBP from
''' global style, garment-type and body-side settings. Both routines take their points ByRef and may
''' overwrite them, so callers see the adjusted points. When udtStyle.ShoulderPlacket is set, each
''' routine hands off entirely to its placket routine. Some front branches store the drawn length in
''' gdFShLth, and the back routine's default branch passes gdFShLth to Locate, so for those styles
''' the front line must be drawn before the back one.
''' </summary>
Module modDrawShoulderlines
    ''' <summary>
    ''' Module-level scratch values for the back boatneck branch; they are overwritten on each use
    ''' and carry nothing between calls.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, LegLength As Double
    Private P0 As Point2d, P1 As Point2d

    Private P2 As Point2d, P3 As Point2d

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawFrontShoulderLine
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   ShoulderPt - Shoulder point: Coordinate
    '                   :   ShoulderRight - ShoulderRight point: Coordinate
    '                   :   ShoulderLeft - ShoulderLeft point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of front Bodice
    ' ******************************************************************************************************
    Friend Sub DrawFrontShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d, ByRef ShoulderRight As Point2d, ByRef ShoulderLeft As Point2d)
        ' With a placket, nothing below runs, so gdFShLth is not set here.
        If udtStyle.ShoulderPlacket Then
            DrawFrontShoulderLinePlacket(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            Exit Sub
        End If
        Select Case udtStyle.FNeckline
            ' Square and Boatneck front necklines draw nothing in this routine and leave gdFShLth
            ' as it was.
            Case StyleConstants.NeckLineType.Square
            Case StyleConstants.NeckLineType.DropShoulderBand
                Select Case giFBodySide
                    Case StyleConstants.BodySideConstants.FSide
                        ' gdpDrapedFNeckPt is both input and output of Locate, with half of
                        ' udtMeas.ShLth as the distance, and it is then copied into the caller's
                        ' NeckPt.
                        Locate(ShoulderPt, gdpDrapedFNeckPt, udtMeas.ShLth / 2, gdpDrapedFNeckPt)
                        NeckPt.X = gdpDrapedFNeckPt.X
                        NeckPt.Y = gdpDrapedFNeckPt.Y
                        AddLineBP(NeckPt, ShoulderPt)
                        gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
                    ' The back side draws from the unchanged NeckPt and does not update gdFShLth.
                    Case StyleConstants.BodySideConstants.BSide
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
            Case StyleConstants.NeckLineType.Boatneck
            Case StyleConstants.NeckLineType.WrappedNeck
                AddLineBP(gdpDrapedFNeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(gdpDrapedFNeckPt, ShoulderPt)
            Case Else
                AddLineBP(NeckPt, ShoulderPt)
                gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
        End Select
    End Sub

    ' ******************************************************************************************************
    '   Procedure Name  :   DrawBackShoulderLine
    '   Parameters      :   NeckPt - Neck point: Coordinate
    '                   :   ShoulderPt - Shoulder point: Coordinate
    '   Purpose         :   Draw the Shoulder Line of Back Bodice
    ' ******************************************************************************************************
    Friend Sub DrawBackShoulderLine(ByRef NeckPt As Point2d, ByRef ShoulderPt As Point2d)
        If udtStyle.ShoulderPlacket Then
            ' ShoulderPt is passed for all three shoulder arguments because the back routine
            ' receives only one shoulder point.
            DrawBackShoulderLinePlacket(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt)
            Exit Sub
        End If
        ' A zero coordinate counts as unset and is filled per axis from the global back points.
        ' For example, NeckPt (0, 5) becomes (gdpBNeckPt.X, 5). A real coordinate of zero is also
        ' replaced.
        If NeckPt.X = 0 Then NeckPt.X = gdpBNeckPt.X
        If NeckPt.Y = 0 Then NeckPt.Y = gdpBNeckPt.Y
        If ShoulderPt.X = 0 Then ShoulderPt.X = gdpBShldPt.X
        If ShoulderPt.Y = 0 Then ShoulderPt.Y = gdpBShldPt.Y
        Dim dAngle As Double
        Select Case udtStyle.BNeckline
            Case StyleConstants.NeckLineType.Square
            Case StyleConstants.NeckLineType.Boatneck
                Select Case giBBodySide
                    Case StyleConstants.BodySideConstants.FSide
                        NeckPt.X = gdpBNeckPt.X
                        NeckPt.Y = gdpBNeckPt.Y
                        ShoulderPt.X = gdpBShldPt.X
                        ShoulderPt.Y = gdpBShldPt.Y
                        ' dpP0 and dpP1 share X = -gdBodyWidth, forming a vertical reference from
                        ' Y = Cb/2 down to Y = 0. Half of the angle CalcAngle measures against
                        ' NeckPt is used for both points, so a result of 10 gives 5.
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = udtMeas.Cb / 2
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = 0
                        dAngle = CalcAngle(dpP0, dpP1, NeckPt)
                        dAngle = dAngle / 2
                        ' LegLength is measured separately for each point, so each keeps its own
                        ' distance from gdpBSideWaist when passed to LinePt.
                        LegLength = LINELENGTH(gdpBSideWaist, NeckPt)
                        LinePt(gdpBSideWaist, NeckPt, LegLength, dAngle, NeckPt)
                        LegLength = LINELENGTH(gdpBSideWaist, ShoulderPt)
                        LinePt(gdpBSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)
                        AddLineBP(NeckPt, ShoulderPt)
                    Case StyleConstants.BodySideConstants.BSide
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
            Case StyleConstants.NeckLineType.DeepVNeck
            Case Else
                Select Case giGarmentType
                    Case StyleConstants.GarmentTypeConstants.Vest
                        Select Case udtStyleText.UStyle
                            Case "Classic Vest"
                                ' Classic Vest measures from the current NeckPt and ShoulderPt.
                                ' Every other garment measures from the global back points. Both
                                ' use gdFShLth, the front shoulder length.
                                Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
                                AddLineBP(NeckPt, ShoulderPt)
                            Case Else
                                Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                                AddLineBP(NeckPt, ShoulderPt)
                        End Select
                    Case Else
                        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)
                        AddLineBP(NeckPt, ShoulderPt)
                End Select
        End Select
    End Sub



End Module
