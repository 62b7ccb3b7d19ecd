Partial Module modCollars

    'Flags

    Friend Sub BandCollarForSideButton()
        Dim ArcCf2Pt As Point2d
        Dim CfStyleTopPt As Point2d
        Dim ArcCf0Pt As Point2d
        Dim CfStyleMidPt As Point2d
        Dim CbStyleTopPt As Point2d
        Dim CbStyleBotPt As Point2d
        Dim BkNeckPt As Point2d
        ' This local CbNeckPt hides the module field of the same name, so this sub reads and
        ' writes only the local and the module's CbNeckPt keeps its earlier value.
        Dim CbNeckPt As Point2d

        ' Layer 117 is repeated in AddSeams, DrawText and SeparatePieces below, so change all of
        ' them together.
        gActiveCAD.SetLayer(-1&, 117)
        gActiveCAD.SetColor(-1&, colLCollar)

        FExtension = 0.5
        BExtension = 0.0#

        StandWidth = udtSetting.CollarBandWidth

        'Back fold point
        CbStyleTopPt.X = -(gdBNeckLength + gdFNeckLength)
        CbStyleTopPt.Y = udtSetting.CollarBandHeight

        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight

        'For the back style, we use the same concept of LocatePtArc to find the midpoint of the small hinge arc

        'Calculate the two style points for the FOLD ANGLE directly front and directly back
        '   Call Locate to find point on line - finds the point perpendicular to PT2, distance of STANDWIDTH from STYLENECKPT
        '   Call LinePt to get new style point

        CbNeckPt.X = gdBNeckLength
        CbNeckPt.Y = 0.0#

        BkNeckPt.X = -gdBNeckLength
        BkNeckPt.Y = 0.0#

        'Front style line
        P0.X = (gdBNeckLength + gdFNeckLength) * 0.67
        P0.Y = 0.0#
        Locate(CfNeckPt, P0, StandWidth, CfStylePt)
        LinePt(CfNeckPt, CfStylePt, StandWidth, -gdRAngle, CfStylePt)

        'Back Side
        P0.X = -((gdBNeckLength + gdFNeckLength) * 0.67)
        P0.Y = 0.0#
        ' The back side passes +gdRAngle where the front passes -gdRAngle, mirroring the front
        ' construction across x = 0.
        Locate(CbStyleTopPt, P0, StandWidth, CbStyleBotPt)
        LinePt(CbStyleTopPt, CbStyleBotPt, StandWidth, gdRAngle, CbStyleBotPt)

        'ArcCfink Points
        'ArcCf0Pt
        dpP0.X = CbNeckPt.X + 0.25
        dpP0.Y = CbNeckPt.Y
        'LOCATEPTARC takes midpoint of two points (first 2 args) and 
        '   From the midpoint, draws a perpendicular line to 
        '   ARG3 (your point) and locates point along line ARG4=distance for the point
        'CF             
        LocatePtArc(CbNeckPt, dpP0, CfNeckPt, gdFNeckLength + gdSideButtonNeckLength, ArcCf2Pt)

        'CF FOLD LINE + 0.25
        LocatePtArc(CbNeckPt, dpP0, CfNeckPt, gdFNeckLength + 0.25, CfStyleTopPt)

        'CF
        LocatePtArc(CfNeckPt, CfStyleTopPt, ArcCf2Pt, gdSideButtonNeckLength, ArcCf2Pt)

        'Band-------------------------------------------------
        'CB
        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        'CB FOLD ANGLE
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth
        'CF STYLE SEAMLINE ARC
        LocatePtArc(dpP0, dpP1, CfStylePt, gdFNeckLength + gdSideButtonNeckLength, ArcCf0Pt)
        LocatePtArc(dpP0, dpP1, CfStylePt, gdFNeckLength + 0.25, CfStyleMidPt)
        ' With gdSideButtonNeckLength = 2 the distance is 1.25. It reaches zero at 0.75 and is
        ' negative below that.
        LocatePtArc(CfStylePt, CfStyleMidPt, ArcCf0Pt, gdSideButtonNeckLength - 0.75, ArcCf0Pt)

        '///////Drawing the BACK HALF OF THE BAND/////////////
        'CB - Neck line & Closure line
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = StandWidth
        DrawCB(dpP0, dpP1)

        'CB NAME
        dpP0.X = 0.125
        dpP0.Y = StandWidth - 0.25
        DrawCBText(dpP0)

        'Hemline
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        AddLineBP(dpP0, CbNeckPt)

        FilledRectangleMarking(CbNeckPt)

        'fold Style Lines Front
        DrawCF(CfNeckPt, CfStylePt)
        DrawDiamondMarking(CfNeckPt)
        dpP0.X = CfNeckPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)


        'Hemline
        dpP0.X = 0.0#
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)


'////////////////RE DRAW RIGHT HALF OF BAND/////////////////////////////////////////////

        dpP0.X = gdBNeckLength
        dpP0.Y = StandWidth
        dpP1.X = gdBNeckLength + 0.25
        dpP1.Y = StandWidth

        ' Only an exact zero height draws straight lines. Any nonzero height, however small, takes
        ' the arc branch.
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, CfStylePt)
            dStyleLineLength = LINELENGTH(dpP0, CfStylePt)
        Else
            AddArcBP(dpP0, dpP1, CfStylePt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, CfStylePt)

            'Draw this ARC separately to get proper XDATA
            AddArcBP(CfStylePt, CfStyleMidPt, ArcCf0Pt)
        End If

        Locate(CfNeckPt, CfStylePt, FExtension, P0)
        LinePt(CfNeckPt, P0, FExtension, -gdRAngle, P0)
        Locate(ArcCf2Pt, CfNeckPt, 0.25, P1)
        LinePt(ArcCf2Pt, P1, 0.25, -gdRAngle, P1)
        AddArcBP(ArcCf2Pt, P1, ArcCf0Pt)

        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(CbNeckPt, CfNeckPt)
        Else
            dpP0.X = CbNeckPt.X + 0.25
            dpP0.Y = CbNeckPt.Y
            AddArcBP(CbNeckPt, dpP0, CfNeckPt)
        End If

        AddArcBP(CfNeckPt, CfStyleTopPt, ArcCf2Pt)

'/////////////////////////////FINISHED BAND HALF - FOR CB////////////////////////////////////////////////////////////


'/////////////////BACK///////////////////////////////////////////////////////////////////////////////////////
        'Hemline
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = -gdBNeckLength
        dpP1.Y = 0.0#
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBNeckLength
        dpP0.Y = 0.0#
        FilledRectangleMarking(dpP0)

        'Hemline
        dpP0.X = 0.0#
        dpP0.Y = StandWidth
        dpP1.X = -gdBNeckLength
        dpP1.Y = StandWidth
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBNeckLength
        dpP0.Y = StandWidth
        'CB FOLD ANGLE
        dpP1.X = -(gdBNeckLength + 0.25)
        dpP1.Y = StandWidth
        'CB STYLELINE

        ''ARC VERSION
        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(dpP0, CbStyleBotPt)
            dStyleLineLength = LINELENGTH(dpP0, CbStyleBotPt)
        Else
            AddArcBP(dpP0, dpP1, CbStyleBotPt)
            dStyleLineLength = LENGTHOFARC(dpP0, dpP1, CbStyleBotPt)
        End If

        Locate(CbStyleTopPt, CbStyleBotPt, FExtension, P0)
        LinePt(CbStyleTopPt, P0, FExtension, gdRAngle, P0)
        Locate(P0, CbStyleTopPt, 0.25, P1)
        LinePt(P0, P1, 0.25, -gdRAngle, P1)
        P1.X = P0.X
        P1.Y = P0.Y + 0.25
        AddArcBP(P0, P1, CbStyleBotPt)

        If udtSetting.CollarBandHeight = 0 Then
            AddLineBP(BkNeckPt, P0)
        Else
            AddArcBP(BkNeckPt, CbStyleTopPt, P0)
        End If

        'CB
        'back arc fold angle
        DrawCF(CbStyleTopPt, CbStyleBotPt)
        DrawDiamondMarking(CbStyleTopPt)
        dpP0.X = CbStyleTopPt.X - 0.25
        dpP0.Y = StandWidth / 2
        DrawCFText(dpP0)

        'Seams
        If (udtSetting.SeamAll > 0) Then AddSeams(117, colLCollar)

        dpP0.X = 1.0#
        dpP0.Y = StandWidth - 0.25
        ' DrawText takes no name argument, so gsPieceName must be set before each call.
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 117)

        dpP0.X = 0.0#
        dpP0.Y = -4.0#
        ' Only the band pieces on layer 117 go through SeparatePieces. The layer 116 pieces in
        ' this module are not passed to it.
        SeparatePieces(117, dpP0)
    End Sub

    'PIECE
    Friend Sub BandCollarForNoClosure()
        gActiveCAD.SetLayer(-1&, 117)
        gActiveCAD.SetColor(-1&, colLCollar)

        StandWidth = udtSetting.CollarBandWidth

        ' For example, neck lengths 3 and 4 with band width 1.5 give a 7 by 1.5 rectangle from (0,
        ' 0).
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0.0#

        'For A Collar Band with No Closure, assume the back neckline point is at pattern 0,0
        'Band       This is a simple rectangle = length = bln + ffnl; width = collar width

        CbNeckPt.X = 0.0#
        CbNeckPt.Y = 0.0#

        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0.0#

        'Bottom
        CfStylePt.X = CfNeckPt.X
        CfStylePt.Y = StandWidth

        CbStylePt.X = 0.0#
        CbStylePt.Y = StandWidth

        'C.B reference line
        DrawCollarCB(StandWidth)

        'Neck edge
        AddLineBP(CbNeckPt, CfNeckPt)

        'CF FOLD ANGLE
        dpP0.X = CfNeckPt.X
        ' The CF fold line runs SeamAll past both the neck edge and the outer edge so it crosses
        ' the seam allowance. With SeamAll at 0 it matches the band width exactly.
        dpP0.Y = CfNeckPt.Y - udtSetting.SeamAll
        'CF
        dpP1.X = CfStylePt.X
        dpP1.Y = CfStylePt.Y + udtSetting.SeamAll

        DrawCF(dpP0, dpP1)

        dpP0.X = CfNeckPt.X - 0.125
        dpP0.Y = 0.125
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        'Outer edge
        AddLineBP(CbStylePt, CfStylePt)

        FilledRectangleMarking(ShldNeckPt)

        'Add seams and set number of copy data
        If udtSetting.SeamAll > 0 Then AddSeams(117, colLCollar)

        dpP0.X = 1.0#
        dpP0.Y = StandWidth - 0.25
        gsPieceName = "Band Collar"
        DrawText(dpP0, 117)

        dpP0.X = 0.0#
        dpP0.Y = -4.0#
        SeparatePieces(117, dpP0)

    End Sub
    'PIECE

    'Utility lOCAL function
    Private Sub DrawCollarCB(ByVal dCollarWidth As Double)
        dExtension = 0.5
        ' These two tests cover every number, so the 0.5 default above survives only when
        ' ButtonWidth is NaN. For example, ButtonWidth 1.0 gives 0.5 and ButtonWidth 0.5 gives
        ' 0.25.
        If udtSetting.ButtonWidth < 0.75 Then dExtension = 0.25
        If udtSetting.ButtonWidth >= 0.75 Then dExtension = 0.5


        Select Case udtStyle.BClosure
            Case enumBack.WideSinglePlacket, enumBack.WideContained
                ' For example, ButtonWidth 1.0 with dExtension 0.5 gives BExtension 1.0, the
                ' distance left of centre back where the placket seam line is drawn. This module
                ' field is overwritten on every call that reaches here.
                BExtension = udtSetting.ButtonWidth / 2 + dExtension
            Case Else
                BExtension = 0.0#
        End Select

        ' Style B draws its centre-back lines from -dCollarWidth to +dCollarWidth, on both sides
        ' of the neck edge. The Exit Sub stops the 0-to-width cases below from drawing a second
        ' set.
        If udtStyle.CollarStyle = enumCollars.B Then

            Select Case udtStyle.BClosure
                Case enumBack.MidButtons, enumBack.Slit, enumBack.Plain
                    dpP0.X = 0.0#
                    dpP0.Y = -dCollarWidth
                    dpP1.X = 0.0#
                    dpP1.Y = dCollarWidth
                    AddLineBP(dpP0, dpP1)
                    ' Keep this directly after the AddLineBP it tags, because the handle comes
                    ' from gActiveCAD.Last and not from the line call. The copy count of 3 is set
                    ' only when that lookup returns True.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)

                    dpP0.X = 0.125
                    dpP0.Y = dCollarWidth - 0.25
                    DrawCBText(dpP0)

                Case enumBack.WideSinglePlacket, enumBack.WideContained
                    dpP0.X = 0.0#
                    dpP0.Y = -dCollarWidth
                    dpP1.X = 0.0#
                    dpP1.Y = dCollarWidth
                    DrawCB(dpP0, dpP1)

                    dpP0.X = 0.125
                    dpP0.Y = dCollarWidth - 0.25
                    DrawCBText(dpP0)

                    'Placket Seam Line
                    dpP0.X = -BExtension
                    dpP0.Y = -dCollarWidth
                    dpP1.X = -BExtension
                    dpP1.Y = dCollarWidth
                    AddLineBP(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)

                    dpP0.X = 0.0#
                    dpP0.Y = dCollarWidth
                    dpP1.X = -BExtension
                    dpP1.Y = dCollarWidth
                    AddLineBP(dpP0, dpP1)

                    dpP0.X = 0.0#
                    dpP0.Y = -dCollarWidth
                    dpP1.X = -BExtension
                    dpP1.Y = -dCollarWidth
                    AddLineBP(dpP0, dpP1)

                Case Else
                    dpP0.X = 0.0#
                    ' Only this fold case extends the line by SeamAll at each end and marks it as
                    ' the mirror line instead of setting a copy count.
                    dpP0.Y = -(dCollarWidth + udtSetting.SeamAll)
                    dpP1.X = 0.0#
                    dpP1.Y = dCollarWidth + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)

                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then SetMirrorLineXData(glEHandle0)

                    dpP0.X = 0.125
                    ' With a collar width under 1, this text starts below y = 0.
                    dpP0.Y = dCollarWidth - 1
                    DrawPlaceOnFoldText(dpP0, gdRAngle)
            End Select

            Exit Sub
        End If

        Select Case udtStyle.BClosure
            Case enumBack.MidButtons, enumBack.Slit, enumBack.Plain
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                dpP1.X = 0.0#
                dpP1.Y = dCollarWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0.125
                dpP0.Y = dCollarWidth - 0.25
                DrawCBText(dpP0)

            Case enumBack.WideSinglePlacket, enumBack.WideContained
                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                dpP1.X = 0.0#
                dpP1.Y = dCollarWidth
                DrawCB(dpP0, dpP1)

                dpP0.X = 0.125
                dpP0.Y = dCollarWidth - 0.25
                DrawCBText(dpP0)

                'Placket Seam Line
                dpP0.X = -BExtension
                dpP0.Y = 0.0#
                dpP1.X = -BExtension
                dpP1.Y = dCollarWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0.0#
                dpP0.Y = dCollarWidth
                dpP1.X = -BExtension
                dpP1.Y = dCollarWidth
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0.0#
                dpP0.Y = 0.0#
                dpP1.X = -BExtension
                dpP1.Y = 0.0#
                AddLineBP(dpP0, dpP1)

            Case Else
                dpP0.X = 0.0#
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = 0.0#
                dpP1.Y = dCollarWidth + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)

                dpP0.X = 0.125
                dpP0.Y = dCollarWidth - 1
                DrawPlaceOnFoldText(dpP0, gdRAngle)

        End Select

    End Sub
    '
    'PIECE
    '
    'V notch collar and stand are cut together
    ''      V-NOTCH HALF OF COLLAR - FOR CF  -Notch part of pattern
    Friend Sub VeeNotchedCollar()
        gActiveCAD.SetLayer(-1&, 116)

        gActiveCAD.SetColor(-1&, colUCollar)

        GetExtensions(FExtension, BExtension)

        Dim dHt As Double
        Dim dWd As Double

        dHt = udtSetting.CollarWidth
        ' The open edge is twice CollarWidth because the collar and stand are cut as one piece.
        dWd = udtSetting.CollarWidth * 2

        'CF EXPANDED NECK LENGTH
        Dim FLength As Double
        FLength = gdBNeckLength + gdFNeckLength

        'NeckCf assignment order will be - Source:Nuts&Bolts vol 2, page 24,Fig 4
        CfNeckPt.X = gdBNeckLength + gdFNeckLength / 2
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2

        'Creating 2 points for sh
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0.0#

        'Cf open edge
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = dWd
        AddLineBP(dpP0, dpP1)

        'Neck Cf
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 1.0#
        dpP1.Y = -0.25

        ' 35 degrees is about 0.611 radians. dAngle is a module field that VeeCloverCollar sets to
        ' 25 degrees, so it holds whichever of the two ran last.
        dAngle = DEG2RAD(35)

        ' CfNeckPt is both input and output here and in the LocatePtArc below, so the two calls
        ' must run in this order; each starts from the point the previous one left.
        LinePt(dpP0, CfNeckPt, FLength, -dAngle, CfNeckPt)

        LocatePtArc(dpP0, dpP1, CfNeckPt, FLength, CfNeckPt)
        AddArcBP(dpP0, dpP1, CfNeckPt)

        'Shoulder
        LocatePtArc(dpP0, dpP1, CfNeckPt, gdBNeckLength, dpP0)

        FilledCircleMarking(dpP0)

        'V-Notch 
        'Notch Angle Calculated PT0.x plus a distance from PT1 at 45 degree angle

        'Determine Ptmid halfway (locatemid)
        P0.X = CfNeckPt.X + 0.5
        P0.Y = 0.0#

        P1.X = gdBNeckLength
        P1.Y = 0.0#

        LocateMid(P0, P1, P2)

        'Pt4 - a distance from Cfneck
        'We don't use the original NeckCf Pt for the collar bottom
        '   Because that is for the part that is joined to the Band
        P4.X = CfNeckPt.X + 1
        ' P4 sits 1 to the right of CfNeckPt at half its height, so with CfNeckPt.Y = 0.5 it lies
        ' at y = 0.25.
        P4.Y = CfNeckPt.Y / 2
        AddLineBP(CfNeckPt, P4)

        'Collar width line
        dpP0.X = 0.0#
        dpP0.Y = dWd
        dpP1.X = 1.0#
        dpP1.Y = dWd
        AddLineBP(dpP0, dpP1)

        P3.X = P2.X
        P3.Y = P2.Y + udtSetting.NotchWidth
        LinePt(P2, P3, 2, DEG2RAD(-45), P3)


        'notch
        AddLineBP(P2, P3)

        'CF Style Curve
        'hem Line
        dpP0.X = 1.0#
        dpP0.Y = dWd
        dpP1.X = 1.25
        dpP1.Y = dWd
        AddArcBP(dpP0, dpP1, P3)


        dpP1.X = P2.X + 0.25
        dpP1.Y = P2.Y

        AddArcBP(P2, dpP1, P4)

        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        DrawMarkings(dpP0, P2)

        DrawDiamondMarking(CfNeckPt)

        'SeamLines
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

        dpP0.X = gdBNeckLength - 1.0#
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
    '		   PIECE
    ''       V-STAR HALF OF COLLAR - FOR CF
    Friend Sub VeeStarCollar()
        gActiveCAD.SetLayer(-1&, 116)
        gActiveCAD.SetColor(-1&, colUCollar)

        GetExtensions(FExtension, BExtension)

        'NeckCf assignment order will be - Source:Nuts&Bolts vol 2, page 24,Fig 4
        '       because the collar only has one hinge line
        'Creating the angle base and cloverleaf of a V-Star collar

        ' Expanding the neck length to neck length plus flap length
        Dim ddHt As Double
        Dim FLength As Double

        ' For example, CollarWidth 3 and band height 1 give an open edge 4 high.
        ddHt = udtSetting.CollarWidth + udtSetting.CollarBandHeight
        FLength = gdBNeckLength + gdFNeckLength

        'Resizes the base of collar
        CfNeckPt.X = gdBNeckLength * 2
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2

        'Creating 2 points for sh
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = -0.25

        'ACCOUNT FOR BAND COLLAR WIDTH

        'Cf open edge
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = ddHt
        AddLineBP(dpP0, dpP1)

        'Neck Cf
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 1.0#
        dpP1.Y = 0.0#

        AddArcBP(dpP0, dpP1, ShldNeckPt)
        LocatePtArc(ShldNeckPt, dpP1, dpP0, -3, P0)
        LocatePtArc(ShldNeckPt, dpP1, dpP0, -0.25, dpP1)
        AddArcBP(ShldNeckPt, dpP1, P0)

        LocatePtArc(P0, dpP1, ShldNeckPt, -gdFNeckLength, CfNeckPt)
        AddLineBP(P0, CfNeckPt)

        Locate(CfNeckPt, P0, udtSetting.CollarWidth, P1)
        LinePt(CfNeckPt, P1, udtSetting.CollarWidth, -gdRAngle, P1)
        AddLineBP(CfNeckPt, P1)

        'set a temp dpP1 Point 3 back from CfNeckPt at the band height
        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight
        AddLineBP(dpP1, P1)

        dpP1.X = 0.0#
        dpP1.Y = ddHt

        ' For example, CfNeckPt.X 7 and CollarPoint 1 put the style point at x = 5 on the top
        ' edge.
        CfStylePt.X = CfNeckPt.X - 3 + udtSetting.CollarPoint
        CfStylePt.Y = ddHt

        AddLineBP(dpP1, CfStylePt)

        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight

        AddLineBP(CfStylePt, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = udtSetting.CollarBandHeight

        dpP1.X = CfNeckPt.X - 3
        dpP1.Y = udtSetting.CollarBandHeight
        DrawMarkings(dpP0, dpP1)

        FilledCircleMarking(ShldNeckPt)
        DrawDiamondMarking(CfNeckPt)

        'Add seams and set number of copy data
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
    ''         V-WING HALF OF COLLAR - FOR CF
    Friend Sub VeeWingCollar()
        gActiveCAD.SetLayer(-1&, 116)
        gActiveCAD.SetColor(-1&, colUCollar)

        GetExtensions(FExtension, BExtension)

        'CF EXPANDED NECK LENGTH
        Dim dHt As Double
        Dim FLength As Double
        dHt = udtSetting.CollarWidth

        FLength = gdBNeckLength + gdFNeckLength
        'NECK EXPANDED LENGTH

        'NeckCf ASSIGNMENT
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = 0.0#

        'CREATING 2 points for sh
        'ND PT SHLD ASSIGNMENT
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0.0#

        '          CF STYLEPT
        '        These values were hard coded, assuming a max neck width 
        CfStylePt.X = CfNeckPt.X - 2
        CfStylePt.Y = dHt + udtSetting.CollarPoint

        'Cf open edge
        'first Point at zero/zero
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = dHt
        AddLineBP(dpP0, dpP1)

        'neck c.f.
        ' beginning point at zero/zero
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        'Draws line from beg pt to end pt
        AddLineBP(dpP0, CfNeckPt)

        'CF Style Curve
        'hem Line
        dpP0.X = 0.0#
        dpP0.Y = dHt
        dpP1.X = 0.25
        dpP1.Y = dHt
        AddArcBP(dpP0, dpP1, CfStylePt)

        dpP0.X = CfNeckPt.X - 1
        dpP0.Y = dHt / 2
        AddArcBP(CfStylePt, dpP0, CfNeckPt)

        ' SHOULDER POINT
        dpP0.X = gdBNeckLength
        dpP0.Y = 0.0#
        FilledCircleMarking(dpP0)

        ' CF POINT - F/O signs
        DrawDiamondMarking(CfNeckPt)

        'SeamLines
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
    '
    'PIECE
    '         V-CLOVER HALF OF COLLAR - FOR CF
    Friend Sub VeeCloverCollar()
        gActiveCAD.SetLayer(-1&, 116)
        gActiveCAD.SetColor(-1&, colUCollar)

        GetExtensions(FExtension, BExtension)

        'Creating the angle base and cloverleaf of a V-clover collar

        'Collar width in case need different for clover
        Dim dHt As Double
        Dim dWd As Double
        dHt = udtSetting.CollarWidth
        dWd = udtSetting.CollarWidth

        'CF EXPANDED NECK LENGTH
        Dim FLength As Double
        FLength = gdBNeckLength + gdFNeckLength

        'NeckCf assignment order will be - Source:Nuts&Bolts vol 2, page 24,Fig 4
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2

        'Creating 2 points for sh
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0.0#

        'Cf open edge
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 0.0#
        dpP1.Y = dWd
        AddLineBP(dpP0, dpP1)

        'Neck Cf
        dpP0.X = 0.0#
        dpP0.Y = 0.0#
        dpP1.X = 1.0#
        dpP1.Y = 0.0#


        ' 25 degrees, about 0.436 radians, replaces the 35 used by the notched collar.
        dAngle = DEG2RAD(25)

        LinePt(dpP0, CfNeckPt, FLength, -dAngle, CfNeckPt)

        LocatePtArc(dpP0, dpP1, CfNeckPt, FLength, CfNeckPt)
        AddArcBP(dpP0, dpP1, CfNeckPt)

        'Shoulder
        LocatePtArc(dpP0, dpP1, CfNeckPt, gdBNeckLength, dpP0)

        FilledCircleMarking(dpP0)


        'Collar width line
        'direct line from cf open edge to cf shoulder
        dpP0.X = 0.0#
        dpP0.Y = dWd
        P1.X = gdBNeckLength
        P1.Y = dWd

        ' draws line to shoulder
        AddLineBP(dpP0, P1)

        'SET UP NEWPOINT a distance of 0.5 back from the cf neckpt
        P0.Y = 0.0#
        P0.X = CfNeckPt.X - 0.5

        AddLineBP(CfNeckPt, P0)

        LocateMid(P0, P1, P2)
        dpP1.X = P1.X + 0.25
        dpP1.Y = P1.Y
        AddArcBP(P1, dpP1, P2)

        'This is different from many other collars
        '   the neckpoint doesn't retreat as much from the foldline
        '   because this is not attached to a part that is also a pocket
        dpP1.X = P0.X - 0.1
        dpP1.Y = P0.Y + 0.25


        'arc from MidPt to P0
        AddArcBP(P2, dpP1, P0)


        dpP0.X = 0.0#
        dpP0.Y = dWd / 2

        DrawMarkings(dpP0, P2)

        DrawDiamondMarking(CfNeckPt)

        'SeamLines
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

        dpP0.X = gdBNeckLength - 1
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
    '
    'PIECE
    '                 CUT-ON BAND COLLAR
    Friend Sub CutOnBandCollar()
        gActiveCAD.SetLayer(-1&, 116)
        gActiveCAD.SetColor(-1&, colUCollar)

        Dim dHt As Double
        Dim dWd As Double
        dHt = udtSetting.CollarWidth
        ' dWd is twice CollarWidth and is passed to DrawCollarCB, so the centre-back line covers
        ' the full cut-on height. For example, CollarWidth 2 gives 4.
        dWd = udtSetting.CollarWidth * 2

        'CF EXPANDED NECK LENGTH
        Dim FLength As Double
        FLength = gdBNeckLength + gdFNeckLength

        'NeckCf assignment order will be - Source:Nuts&Bolts vol 2, page 24,Fig 4
        CfNeckPt.X = gdBNeckLength + gdFNeckLength
        CfNeckPt.Y = udtSetting.CollarBandHeight / 2

        'Creating 2 points for sh
        ShldNeckPt.X = gdBNeckLength
        ShldNeckPt.Y = 0.0#

        'CB line
        DrawCollarCB(dWd)

        'Cf open edge
        dpP0.X = 0.0#
        dpP0.Y = 0.0#

        'Pencil line is drawn from the CB TO THE SHOULDER
        AddLineBP(dpP0, ShldNeckPt)

        'i.e. neckline arc start
        dpP0.X = ShldNeckPt.X + 0.25
        dpP0.Y = 0.0#
        AddArcBP(ShldNeckPt, dpP0, CfNeckPt)


        '            Neck to Collar Extension - Neck to collar tip
        LocatePtArc(CfNeckPt, dpP0, ShldNeckPt, dWd / 2, P0)
        LinePt(CfNeckPt, P0, dWd / 2, -gdRAngle, P0)
        AddLineBP(CfNeckPt, P0)

        dpP0.Y = dWd / 2
        dpP0.X = P0.X - 1
        AddLineBP(P0, dpP0)

        dpP0.Y = dWd / 2
        dpP0.X = P0.X - 1
        ' The tip column runs from half height to one unit above full height, so with dWd 4 it
        ' spans y = 2 to y = 5. The top arc below ends at that same point.
        dpP1.Y = dWd + 1
        dpP1.X = P0.X - 1
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0.0#
        dpP0.Y = dWd
        dpP1.X = 1.0#
        dpP1.Y = dWd
        dpP2.X = P0.X - 1
        dpP2.Y = dWd + 1
        AddArcBP(dpP0, dpP1, dpP2)


        dpP0.X = 0.0#
        dpP0.Y = dWd / 2
        dpP1.X = P0.X - 1
        dpP1.Y = dWd / 2
        DrawMarkings(dpP0, dpP1)


        dpP0.X = gdBNeckLength
        dpP0.Y = 0.0#
        FilledCircleMarking(dpP0)

        DrawDiamondMarking(CfNeckPt)

        'SeamLines
        If udtSetting.SeamAll > 0 Then AddSeams(116, colUCollar)

        dpP0.X = gdBNeckLength
        dpP0.Y = udtSetting.CollarWidth / 2
        gsPieceName = udtStyleText.CollarStyle & " Collar"
        DrawText(dpP0, 116)

    End Sub
'
End Module
