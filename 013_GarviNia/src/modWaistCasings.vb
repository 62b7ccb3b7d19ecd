''' <summary>
''' Shared drafting state for all casing routines. The point and length fields live at module level,
''' so each call overwrites them and later routines read whatever the last call left behind.
''' </summary>
Module modWaistCasings

    ' The casings' lower front layer (with colLFront, beside LSFrontLayer and BackLayer); the
    ' shared FrontLayer is the upper front's.
    Private Const FrontLayer As Integer = 108

    ''' <summary>
    ''' Scratch points that nearly every routine reuses; none holds a value a caller can rely on
    ''' after another draw call.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim P2 As Point2d

    ''' <summary>
    ''' Module-level casing height. Routines that assign it leave it set for later calls, and a Yoke
    ''' waist assigns nothing, so it keeps the height from the previous routine.
    ''' </summary>
    Dim dWaistHeight As Double
    ''' <summary>
    ''' Top corners of the casing being drawn. FrontSideButtonClosure and BackSideButtonClosure read
    ''' CfTopPt and CbTopPt without setting them.
    ''' </summary>
    Dim CfTopPt As Point2d
    Dim SsTopPt As Point2d
    Dim CbTopPt As Point2d

    ''' <summary>
    ''' Midline points: halfway up for Contoured, 0.5 from the waist for Dirndl. Other waist styles
    ''' leave them holding older values.
    ''' </summary>
    Dim SsMidPt As Point2d
    Dim CfMidPt As Point2d
    Dim CbMidPt As Point2d
    Dim RDartMidPt As Point2d
    Dim LDartMidPt As Point2d
    Dim RDart2MidPt As Point2d
    Dim LDart2MidPt As Point2d
    Dim FMidPt As Point2d
    Dim BMidPt As Point2d
    Dim FMid2Pt As Point2d
    Dim BMid2Pt As Point2d
    ''' <summary>
    ''' Facing points one facing width down the side, set from the hip; the fitted Unéfini branches
    ''' mirror them to place the top.
    ''' </summary>
    Dim FFacingPt As Point2d
    Dim BFacingPt As Point2d
    Dim dAngle As Double
    Dim LegLength As Double
    ''' <summary>
    ''' Centre-front extension. It persists between calls, and DrawPocketCasing reads it without
    ''' setting it, so it takes the value left by the last front casing.
    ''' </summary>
    Dim FExtension As Double
    ''' <summary>
    ''' Set by the side-seam placket routines from the hem settings before the hemline seams are
    ''' drawn.
    ''' </summary>
    Dim HemAllowance As Double

    ''' <summary>
    ''' Draws the dirndl front casing. It is a band WaistbandWidth + 0.5 tall with a middle marking,
    ''' a marking 0.5 above the waist and a circle mark. Example: width 1 gives height 1.5, a middle
    ''' line at 0.75 and the lower line at 0.5.
    ''' </summary>
    Friend Sub DrawDirndlSkirtFrontCasing(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d)
        Dim dHeight As Double
        Dim dpSidePt As Point2d
        ' Both are zeroed so the centre-front points below sit on CfWaistPt.X and no hemline
        ' extension carries over from an earlier front.
        FExtension = 0
        gdFHemlineExt = 0
        dHeight = udtSetting.WaistbandWidth + 0.5

        dpSidePt.X = FSideWaist.X
        dpSidePt.Y = FSideWaist.Y + dHeight
        ' This local and the dpP2 and dpP3 below hide the module fields of the same name, so the
        ' module dpP1 and dpP2 are left untouched. dpP0 further down is still the module field.
        Dim dpP1 As Point2d
        dpP1.X = CfWaistPt.X
        dpP1.Y = CfWaistPt.Y + dHeight
        Dim dpP2 As Point2d
        dpP2.X = FSideWaist.X
        dpP2.Y = FSideWaist.Y + dHeight / 2
        Dim dpP3 As Point2d
        dpP3.X = CfWaistPt.X + FExtension
        dpP3.Y = CfWaistPt.Y + dHeight / 2

        ' Marks the waistline and records its length in gdFWaistLength before the casing edges are
        ' drawn.
        DrawMarkings(CfWaistPt, FSideWaist)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
        AddLineBP(FSideWaist, dpSidePt)
        AddLineBP(dpP1, dpSidePt)
        DrawMarkings(dpP3, dpP2)

        ' dpP2 and dpP3 are reused for the second marking, 0.5 above the waist, once the middle
        ' marking has been drawn.
        dpP2.X = FSideWaist.X
        dpP2.Y = FSideWaist.Y + 0.5
        dpP3.X = CfWaistPt.X
        dpP3.Y = CfWaistPt.Y + 0.5

        DrawMarkings(dpP3, dpP2)

        ' The circle mark sits 0.5 left of centre front, halfway between the waist and the 0.5
        ' marking.
        dpP0.X = dpP3.X - 0.5
        dpP0.Y = CfWaistPt.Y + 0.25
        CircleMarking(dpP0)

        AddLineBP(CfWaistPt, dpP1)

    End Sub
    ''' <summary>
    ''' Draws the front waist casing for a one-piece skirt front. Garment type 3 draws only the
    ''' waistline and darts. Otherwise the height depends on LWaist, the top corners depend on
    ''' whether CfDrop and SsDrop differ, and the side and centre edges depend on LStyle and
    ''' LClosure.
    ''' </summary>
    Friend Sub DrawSkirtFrontCasing(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        ' A local, so the module dWaistHeight is not updated here. It starts at 0 on each call, so
        ' a Yoke waist gives a zero-height casing.
        Dim dWaistHeight As Double
        Dim dSide As Double

        ' dSide is how far the top edge reaches past the side. Side Placket example: ButtonWidth
        ' 0.5 and SeamAll 0.625 give 1 + 0.375 + 0.625 = 2. Any case not listed leaves it 0.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select

        ' Garment type 3 builds no casing. It draws only the waistline, records its length and,
        ' when front torso darts exist outside Side Panel, draws the darts.
        If giGarmentType = 3 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CfWaistPt, FSideWaist)
                    ' Side Panel leaves gdFWaistLength as it was.
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
            End Select
            If udtStyle.NumFTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then
                JumpsuitFrontWaistDarts(CfWaistPt)
            End If
        Else
            ' Wrap shapes carry the front past centre front. Example: FDartPosition 3 gives 3 for
            ' Diagonal, Rounded, Scalloped and Curved, 6 for Petal and 8 for any other shape.
            Select Case udtStyleText.LStyle
                Case "Wrap"
                    Select Case udtStyleText.SkirtWrapShape
                        Case "Diagonal", "Rounded", "Scalloped", "Curved"
                            FExtension = udtSetting.FDartPosition
                        Case "Petal"
                            FExtension = udtSetting.FDartPosition * 2
                        Case Else
                            FExtension = udtSetting.FDartPosition * 2 + 2
                    End Select
                    ' Wraps carry no hemline extension, whatever an earlier call left.
                    gdFHemlineExt = 0
                Case Else
                    Select Case udtStyle.LClosure
                        ' Closure 1 extends the front by FDartPosition and passes the same amount
                        ' to the hem through gdFHemlineExt.
                        Case 1
                            FExtension = udtSetting.FDartPosition
                            gdFHemlineExt = FExtension
                        Case Else
                            ' Every other closure clears both hemline extensions, front and back.
                            FExtension = 0
                            gdFHemlineExt = 0
                            gdBHemlineExt = 0
                    End Select
            End Select

            ' Casing height per waist style. Example with WaistbandWidth 1.25: Contoured gives
            ' 2.5, Dirndl 1.75 and Flat 1.25. Unéfini uses FacingWidth.
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth

                    ' dpP1 is the side hip raised 0.25. Together with the side waist and hip it
                    ' feeds LocatePtArc, which sets FFacingPt from the facing width.
                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)

                Case WaistStyleConstants.Yoke
            End Select


            ' Unequal drops make the waistline slope, so each top corner is built from the
            ' waistline direction rather than straight up.
            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                ' Each sloped corner takes two steps: Locate places a point dWaistHeight along the
                ' waist toward the other end, then LinePt sets it dWaistHeight off the waist point
                ' at gdRAngle. The centre and side ends use opposite signs because their base
                ' directions point opposite ways, which keeps both tops on the same side of the
                ' waistline.
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        ' Contoured height is twice the band width, so these halfway points sit
                        ' one band width from the waist.
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Case WaistStyleConstants.Dirndl
                        ' Locate measures 0.5 from the waist toward the top. This matches the
                        ' level branch, where the Dirndl mark is 0.5 above the waist.
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    ' A flat band keeps the sloped centre top but replaces the side top with a
                    ' straight offset.
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            ' Side Panel keeps the top straight above the side waist. Other styles
                            ' move it 1 in −X, the same direction as the placket offset
                            ' FSideWaist.X − dSide. Example: FSideWaist.X 9 gives SsTopPt.X 8.
                            Case "Side Panel"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            ' An unfitted facing stands straight up from the side waist.
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                ' dpP0 is one facing width below CfWaistPt; CalcAngle measures the
                                ' angle there between the centre line and the waistline.
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                ' CfTopPt is placed at twice the facing width and twice the
                                ' measured angle from the line to dpP0.
                                LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                ' Locate reads SsTopPt as its direction, so SsTopPt must still
                                ' hold the point set by the LinePt above; it is then cut to
                                ' LegLength from CfTopPt.
                                Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select

                    Case WaistStyleConstants.Yoke

                End Select
            Else
                ' On a level waist the tops are straight offsets. Example: CfWaistPt (0, 10) with
                ' height 1.75 and FExtension 0 gives CfTopPt (0, 11.75).
                SsTopPt.X = FSideWaist.X
                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                ' Only the centre-front top moves by FExtension; the waist point stays where it
                ' is.
                CfTopPt.X = CfWaistPt.X + FExtension
                CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        ' Contoured marks sit at half height, which is one band width from the
                        ' waist.
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X + FExtension
                        CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        ' Dirndl marks sit 0.5 above the waist whatever the band width.
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            Case "Side Panel"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FFacingPt.X
                                ' Mirrors FFacingPt about the side waist height: Y = 2·waistY −
                                ' facingY. With FSideWaist.Y 10 and FFacingPt.Y 8 the top lands at
                                ' 12, as far above the waist as the facing point lies below it.
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                ' The centre top is set to the side top's height so the facing's
                                ' top edge runs level across the piece.
                                CfTopPt.Y = SsTopPt.Y
                        End Select

                    Case WaistStyleConstants.Yoke

                End Select
            End If

            Select Case udtStyle.LClosure
                Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                    ' A negative distance moves SsTopPt dSide beyond the side, away from CfTopPt.
                    ' dSide stays 0 unless the style is Side Placket or LClosure is 5 or 22, and
                    ' then the point does not move.
                    Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)

            End Select

            ' On a level waist with a centre-front seam pocket, this draws a line from the centre
            ' top to X = FExtension at top height, then down to waist height.
            If udtSetting.CfDrop = udtSetting.SsDrop Then
                Select Case udtStyle.LClosure
                    Case ClosureConstants.CentreFrontSeamPocket
                        dpP0.X = FExtension
                        dpP0.Y = CfTopPt.Y
                        AddLineBP(CfTopPt, dpP0)
                        dpP0.X = FExtension
                        dpP0.Y = CfTopPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                End Select
            End If

            ' gdFWaistLength is measured along the waistline only, without any extension or
            ' placket.
            DrawMarkings(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

            Select Case udtStyleText.LStyle
                ' One Seam: WaistFit 1 and 3 get a solid side edge. WaistFit 2 gets a marking
                ' SeamAll above the top, which is skipped when SeamAll is 0.
                Case "One Seam"
                    Select Case udtStyle.WaistFit
                        Case 1, 3
                            'elasticized waist
                            AddLineBP(FSideWaist, SsTopPt)
                        Case 2
                            'drawstring waist
                            If udtSetting.SeamAll > 0 Then
                                dpP0.X = CfTopPt.X
                                dpP0.Y = CfTopPt.Y + udtSetting.SeamAll
                                dpP1.X = SsTopPt.X
                                dpP1.Y = SsTopPt.Y + udtSetting.SeamAll
                                DrawMarkings(dpP0, dpP1)
                            End If
                    End Select
                ' The placket edge starts dSide past the side waist and runs to the top corner. A
                ' middle marking runs at dSide/2, and the side is marked from the waist to the
                ' point dSide along the top.
                Case "Side Placket"
                    dpP0.X = FSideWaist.X - dSide
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(dpP0, SsTopPt)
                    dpP1.X = FSideWaist.X - dSide / 2
                    dpP1.Y = FSideWaist.Y
                    Locate(SsTopPt, CfTopPt, dSide / 2, P0)
                    DrawMarkings(P0, dpP1)
                    Locate(SsTopPt, CfTopPt, dSide, P0)
                    DrawMarkings(FSideWaist, P0)
                Case Else
                    Select Case udtStyle.LClosure
                        ' Zipper closures: dpP0 is dSide past the side waist, away from centre
                        ' front. The extended edge and the waist segment out to it are lines, and
                        ' the side itself is marked from the waist to the matching point on the
                        ' top edge.
                        Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                            Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                            AddLineBP(dpP0, SsTopPt)
                            Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                            AddLineBP(FSideWaist, dpP0)
                            Locate(SsTopPt, CfTopPt, dSide, dpP0)
                            DrawMarkings(FSideWaist, dpP0)
                        Case Else
                            Select Case udtStyle.LClosure
                                ' A hidden zipper draws the side as a marking instead of a line.
                                Case ClosureConstants.HiddenZipper
                                    DrawMarkings(FSideWaist, SsTopPt)
                                Case Else
                                    AddLineBP(FSideWaist, SsTopPt)
                            End Select
                    End Select
            End Select
            'side seam
            AddLineBP(CfTopPt, SsTopPt)

            ' Contoured draws one midline. Dirndl adds a circle mark 0.5 left of centre front and
            ' 0.25 above the waist.
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    DrawMarkings(CfMidPt, SsMidPt)
                Case WaistStyleConstants.Dirndl
                    DrawMarkings(CfMidPt, SsMidPt)
                    dpP0.X = CfMidPt.X - 0.5
                    dpP0.Y = CfWaistPt.Y + 0.25
                    CircleMarking(dpP0)
            End Select

            ' A left front extension or a sloped waist gives a solid centre edge. On a level waist
            ' the centre edge is otherwise a marking that runs SeamAll past the top; Eight Panel
            ' and closure 1 are the exceptions.
            Select Case udtStyle.LClosure
                Case ClosureConstants.LeftFrontExtension
                    'centre front seam
                    AddLineBP(CfWaistPt, CfTopPt)
                Case Else
                    If udtSetting.CfDrop <> udtSetting.SsDrop Then
                        'centre front seam
                        AddLineBP(CfWaistPt, CfTopPt)
                    Else
                        Select Case udtStyleText.LStyle
                            Case "Eight Panel"
                                'centre front seam
                                AddLineBP(CfWaistPt, CfTopPt)

                            Case Else
                                Select Case udtStyle.LClosure
                                    ' Closure 1 draws the centre edge as a line from the waist,
                                    ' shifted by FExtension, to a point SeamAll above the top.
                                    Case 1
                                        ' CfWaistPt is ByVal here, so this shift by FExtension
                                        ' changes only the local copy used for the centre line,
                                        ' not the caller's point.
                                        CfWaistPt.X = CfWaistPt.X + FExtension
                                        dpP1.X = CfTopPt.X
                                        dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                                        AddLineBP(CfWaistPt, dpP1)
                                    Case Else
                                        dpP1.X = CfTopPt.X
                                        dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                                        DrawMarkings(CfWaistPt, dpP1)
                                End Select
                        End Select
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Back counterpart of DrawSkirtFrontCasing. The gdRAngle signs and the side offsets are
    ''' mirrored (+1 and +dSide instead of −1 and −dSide), so every back offset is in +X.
    ''' </summary>
    Friend Sub DrawSkirtBackCasing(ByVal CbWaistPt As Point2d, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim dSide As Double
        ' Same placket width as the front. For every other style dSide stays 0 on the back.
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    ' LClosure 5 and 22 give the back no extension.
                    Case 5, 22
                        dSide = 0
                End Select
        End Select

        ' Garment type 3 draws only the back waistline, its length and the back torso darts.
        If giGarmentType = 3 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
            End Select
            If udtStyle.NumBTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then
                JumpsuitBackWaistDarts(CbWaistPt)
            End If
        Else
            ' A local that starts at 0 on each call, so a Yoke waist gives a zero-height back
            ' casing.
            Dim dHeight As Double
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dHeight = udtSetting.FacingWidth

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)


                Case WaistStyleConstants.Yoke

            End Select


            ' Sloped back waist: corners are built along the waist direction, with the gdRAngle
            ' signs mirrored from the front.
            If udtSetting.CbDrop <> udtSetting.SsDrop Then
                Locate(CbWaistPt, BSideWaist, dHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dHeight, gdRAngle, CbTopPt)
                Locate(BSideWaist, CbWaistPt, dHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dHeight, -gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Case WaistStyleConstants.Flat
                        ' On a sloped waist a flat band moves the side top 1 in +X for every
                        ' style. Only the level-waist branch exempts Side Panel.
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dHeight

                    Case WaistStyleConstants.Unéfini
                        ' WaistFit 2 stands the facing straight up; any other value uses the
                        ' mirrored-angle construction.
                        Select Case udtStyle.WaistFit
                            Case 2
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dHeight
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select

                    Case WaistStyleConstants.Yoke

                End Select
            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            Case "Side Panel"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dHeight
                            Case Else
                                SsTopPt.X = BSideWaist.X + 1
                                SsTopPt.Y = BSideWaist.Y + dHeight
                        End Select
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyle.WaistFit
                            Case 2
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                        End Select
                    Case WaistStyleConstants.Yoke

                End Select
            End If

            ' Only Side Placket moves the back top; zipper closures do not extend the back.
            Select Case udtStyleText.LStyle
                Case "Side Placket"
                    Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)

            End Select

            ' Side Panel leaves gdBWaistLength as it was.
            DrawMarkings(CbWaistPt, BSideWaist)
            If udtStyleText.LStyle <> "Side Panel" Then
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            End If


            Select Case udtStyleText.LStyle
                Case "Side Placket"
                    dpP0.X = BSideWaist.X + dSide
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, SsTopPt)
                    Locate(SsTopPt, CbTopPt, dSide / 2, P0)
                    dpP1.X = BSideWaist.X + dSide / 2
                    dpP1.Y = BSideWaist.Y
                    DrawMarkings(P0, dpP1)
                    Locate(SsTopPt, CbTopPt, dSide, P0)
                    DrawMarkings(BSideWaist, P0)
                Case Else
                    Select Case udtStyle.LClosure
                        Case ClosureConstants.HiddenZipper
                            Select Case udtStyleText.LStyle
                                ' Boxer Shorts keeps a solid side even with a hidden zipper.
                                Case "Boxer Shorts"
                                    AddLineBP(BSideWaist, SsTopPt)
                                Case Else
                                    DrawMarkings(BSideWaist, SsTopPt)
                            End Select
                        Case Else
                            AddLineBP(BSideWaist, SsTopPt)
                    End Select

            End Select
            'side seam

            AddLineBP(CbTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CbMidPt, SsMidPt)
            End Select

            ' A right back extension or a sloped waist gives a solid centre-back line.
            Select Case udtStyle.LClosure
                Case ClosureConstants.RightBackExtension
                    'back centre seam
                    AddLineBP(CbWaistPt, CbTopPt)

                Case Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        'back centre waistline
                        AddLineBP(CbWaistPt, CbTopPt)
                    Else
                        Select Case udtStyleText.LStyle
                            Case "Side Panel"
                                'back centre waistline
                                If CbTopPt.X = -gdBodyWidth Then
                                    dpP1.X = CbTopPt.X
                                    dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                    DrawMarkings(CbWaistPt, dpP1)
                                Else
                                    AddLineBP(CbWaistPt, CbTopPt)
                                End If


                            ' Flounced ends the centre-back line at the top itself, with no
                            ' SeamAll overhang, and draws it solid.
                            Case "Flounced"

                                'back centre seam
                                dpP1.X = CbTopPt.X
                                dpP1.Y = CbTopPt.Y
                                AddLineBP(CbWaistPt, dpP1)
                            ' The default level centre back is a marking that runs SeamAll past
                            ' the top.
                            Case Else
                                dpP1.X = CbTopPt.X
                                dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                                DrawMarkings(CbWaistPt, dpP1)

                        End Select
                    End If
            End Select

        End If

    End Sub
    ''' <summary>
    ''' Gored front. The centre gore (CfWaistPt to RDart1) is drawn on the current layer and the
    ''' side gore (RDart1 to FSideWaist) on LSFrontLayer, and the two share RDartMidPt as a top
    ''' corner. The points are passed ByRef but only read here, so the caller's points stay
    ''' unchanged.
    ''' </summary>
    Friend Sub DrawSkirtGoredFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef FSideHip As Point2d)
        Dim dSide As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select

        If giGarmentType = 3 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CfWaistPt, RDart1)
                    ' The side gore's waist goes on its own layer, and the front layer is restored
                    ' right after.
                    gActiveCAD.SetLayer(-1, LSFrontLayer)
                    gActiveCAD.SetColor(-1, colLSFront)
                    AddLineBP(FSideWaist, RDart1)
                    gActiveCAD.SetLayer(-1, FrontLayer)
                    gActiveCAD.SetColor(-1, colLFront)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case 3
            End Select
        Else

            ' Writes the module dWaistHeight; a Yoke waist keeps the height from the previous
            ' call.
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)


                Case WaistStyleConstants.Yoke

            End Select

            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                ' The dart point gets its own top, built like the side top, so both gores end at
                ' RDartMidPt.
                Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        ' FMidPt is the midline point on the dart edge, matching CfMidPt and
                        ' SsMidPt.
                        LocateMid(RDart1, RDartMidPt, FMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                        Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = FSideWaist.X - 1
                        SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case WaistStyleConstants.Yoke
                End Select
            Else
                SsTopPt.X = FSideWaist.X
                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X
                CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                ' The dart top stands straight above RDart1.
                RDartMidPt.X = RDart1.X
                RDartMidPt.Y = RDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                        ' FMidPt takes its height from CfWaistPt.Y, not from RDart1.Y.
                        FMidPt.X = RDartMidPt.X
                        FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                        FMidPt.X = RDartMidPt.X
                        FMidPt.Y = CfWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = FSideWaist.X - 1
                        SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FFacingPt.X
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                CfTopPt.Y = SsTopPt.Y
                                ' All three tops share one height, so the facing's top edge is
                                ' level across both gores.
                                RDartMidPt.Y = SsTopPt.Y

                        End Select

                    Case WaistStyleConstants.Yoke

                End Select
            End If

            Select Case udtStyle.LClosure
                Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                    Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)

            End Select
            'centre front waistline
            DrawMarkings(CfWaistPt, RDart1)
            ' The straight distance from centre front to side, not the sum of the two gore waist
            ' segments.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            'right dart leg
            AddLineBP(RDart1, RDartMidPt)

            'front centre seam
            AddLineBP(CfTopPt, RDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CfMidPt, FMidPt)
            End Select


            ' The centre edge is a line for a left front extension or a sloped waist; otherwise it
            ' is a marking SeamAll past the top.
            Select Case udtStyle.LClosure
                Case ClosureConstants.LeftFrontExtension
                    AddLineBP(CfWaistPt, CfTopPt)
                Case Else
                    If udtSetting.CfDrop <> udtSetting.SsDrop Then
                        AddLineBP(CfWaistPt, CfTopPt)
                    Else
                        dpP1.X = CfTopPt.X
                        dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                        DrawMarkings(CfWaistPt, dpP1)
                    End If
            End Select

            ' The side gore is drawn on LSFrontLayer from here on until FrontLayer is restored at
            ' the end. An early exit added in between would leave the side layer active.
            gActiveCAD.SetLayer(-1, LSFrontLayer)
            gActiveCAD.SetColor(-1, colLSFront)
            'right centre waistline
            DrawMarkings(RDart1, FSideWaist)
            Select Case udtStyleText.LStyle
                Case "Side Placket"
                    dpP0.X = FSideWaist.X - dSide
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(dpP0, SsTopPt)
                    dpP1.X = FSideWaist.X - dSide / 2
                    dpP1.Y = FSideWaist.Y
                    Locate(SsTopPt, CfTopPt, dSide / 2, P0)
                    DrawMarkings(P0, dpP1)
                    Locate(SsTopPt, CfTopPt, dSide, P0)
                    DrawMarkings(FSideWaist, P0)
                Case Else
                    Select Case udtStyle.LClosure
                        Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                            Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                            AddLineBP(dpP0, SsTopPt)
                            Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                            AddLineBP(FSideWaist, dpP0)
                            Locate(SsTopPt, CfTopPt, dSide, dpP0)
                            DrawMarkings(FSideWaist, dpP0)
                        Case Else
                            Select Case udtStyle.LClosure
                                Case ClosureConstants.HiddenZipper
                                    DrawMarkings(FSideWaist, SsTopPt)
                                Case Else
                                    AddLineBP(FSideWaist, SsTopPt)
                            End Select
                    End Select
            End Select

            'right side seam
            AddLineBP(SsTopPt, RDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(SsMidPt, FMidPt)
            End Select

            AddLineBP(RDart1, RDartMidPt)

            ' Restores the front layer and colour for the caller.
            gActiveCAD.SetLayer(-1, FrontLayer)
            gActiveCAD.SetColor(-1, colLFront)
        End If

    End Sub
    ''' <summary>
    ''' Gored back, mirrored from the front. The centre gore (CbWaistPt to LDart1) is on the current
    ''' layer and the side gore (LDart1 to BSideWaist) is on LSBackLayer.
    ''' </summary>
    Friend Sub DrawSkirtGoredBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef LDart1 As Point2d, ByRef BSideHip As Point2d)
        Dim dSide As Double
        ' The back placket uses one ButtonWidth: ButtonWidth 0.5 and SeamAll 0.625 give 1.5. For
        ' other styles dSide stays 0.
        If udtStyleText.LStyle = "Side Placket" Then
            dSide = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        If giGarmentType = 3 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CbWaistPt, LDart1)
                    gActiveCAD.SetLayer(-1, LSBackLayer)
                    gActiveCAD.SetColor(-1, colLSBack)
                    AddLineBP(LDart1, BSideWaist)
                    gActiveCAD.SetLayer(-1, BackLayer)
                    gActiveCAD.SetColor(-1, colLBack)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                Case 3
            End Select
        Else
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)


                Case WaistStyleConstants.Yoke

            End Select

            If udtSetting.CbDrop <> udtSetting.SsDrop Then
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        LocateMid(LDart1, LDartMidPt, BMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                        Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case WaistStyleConstants.Yoke
                End Select
            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                LDartMidPt.X = LDart1.X
                LDartMidPt.Y = LDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                        BMidPt.X = LDartMidPt.X
                        BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                        BMidPt.X = LDartMidPt.X
                        BMidPt.Y = CbWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                                LDartMidPt.Y = SsTopPt.Y
                        End Select

                    Case WaistStyleConstants.Yoke

                End Select

            End If

            ' Only Side Placket carries the back top past the side.
            If udtStyleText.LStyle = "Side Placket" Then
                Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)
            End If

            'left centre waistline
            DrawMarkings(CbWaistPt, LDart1)
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            'left side seam
            AddLineBP(LDart1, LDartMidPt)
            'back centre seam
            AddLineBP(CbTopPt, LDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CbMidPt, BMidPt)

            End Select


            Select Case udtStyle.LClosure
                Case ClosureConstants.RightBackExtension
                    AddLineBP(CbWaistPt, CbTopPt)
                Case Else
                    If udtSetting.CbDrop <> udtSetting.SsDrop Then
                        AddLineBP(CbWaistPt, CbTopPt)
                    Else
                        ' TrainStyle 1 ends the centre-back line at the top with no overhang and
                        ' draws it solid.
                        If udtStyle.TrainStyle = 1 Then
                            dpP1.X = CbTopPt.X
                            dpP1.Y = CbTopPt.Y
                            AddLineBP(CbWaistPt, dpP1)
                        Else
                            dpP1.X = CbTopPt.X
                            dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                            DrawMarkings(CbWaistPt, dpP1)
                        End If

                    End If
            End Select

            ' The side gore stays on LSBackLayer until the back layer is restored at the end.
            gActiveCAD.SetLayer(-1, LSBackLayer)
            gActiveCAD.SetColor(-1, colLSBack)
            'left back waist
            DrawMarkings(LDart1, BSideWaist)
            If udtStyleText.LStyle = "Side Placket" Then
                dpP0.X = BSideWaist.X + dSide
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, SsTopPt)
                Locate(SsTopPt, CbTopPt, dSide / 2, P0)
                dpP1.X = BSideWaist.X + dSide / 2
                dpP1.Y = BSideWaist.Y
                DrawMarkings(P0, dpP1)
                Locate(SsTopPt, CbTopPt, dSide, P0)
                DrawMarkings(BSideWaist, P0)
            Else
                Select Case udtStyle.LClosure
                    Case ClosureConstants.HiddenZipper
                        DrawMarkings(BSideWaist, SsTopPt)
                    Case Else
                        AddLineBP(BSideWaist, SsTopPt)
                End Select
            End If
            'left side seam 
            AddLineBP(SsTopPt, LDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(SsMidPt, BMidPt)
            End Select


            AddLineBP(LDart1, LDartMidPt)

            ' Restores the back layer and colour for the caller.
            gActiveCAD.SetLayer(-1, BackLayer)
            gActiveCAD.SetColor(-1, colLBack)

        End If

    End Sub
    ''' <summary>
    ''' Ten-gored front. The centre gore (to RDart1) is on the current layer, the middle gore
    ''' (RDart1 to RDart2) on LSFrontLayer and the side gore (RDart2 to FSideWaist) on
    ''' LSSFrontLayer. There is no garment-type branch, so a casing is always built.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef RDart2 As Point2d, ByRef FSideHip As Point2d)
        Dim dSide As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select

        ' Writes the module dWaistHeight; a Yoke waist keeps the previous value.
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)


            Case WaistStyleConstants.Yoke

        End Select


        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'centre front waistline
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
            ' The second dart point gets its own top, which is the shared corner of the middle and
            ' side gores.
            Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                    ' FMid2Pt is the midline point on the second dart edge.
                    LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case WaistStyleConstants.Dirndl
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)
                Case WaistStyleConstants.Flat
                    SsTopPt.X = FSideWaist.X - 1
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select

                Case WaistStyleConstants.Yoke
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X
            RDart2MidPt.Y = RDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Dirndl
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + 0.5
                Case WaistStyleConstants.Flat
                    SsTopPt.X = FSideWaist.X - 1
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y
                            RDartMidPt.Y = SsTopPt.Y
                            ' All four tops share one height so the facing's top edge is level
                            ' across the three gores.
                            RDart2MidPt.Y = SsTopPt.Y
                    End Select

                Case WaistStyleConstants.Yoke

            End Select
        End If

        Select Case udtStyle.LClosure
            Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)

        End Select

        ' Marks the centre gore's waist only; gdFWaistLength below still spans centre front to
        ' side in one straight line.
        DrawMarkings(CfWaistPt, RDart1)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        'right dart leg
        AddLineBP(RDart1, RDartMidPt)

        'centre front waist
        AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(CfMidPt, FMidPt)
        End Select


        Select Case udtStyle.LClosure
            Case ClosureConstants.LeftFrontExtension
                AddLineBP(CfWaistPt, CfTopPt)
            Case Else
                If udtSetting.CfDrop <> udtSetting.SsDrop Then
                    AddLineBP(CfWaistPt, CfTopPt)
                Else
                    dpP1.X = CfTopPt.X
                    dpP1.Y = CfTopPt.Y + udtSetting.SeamAll
                    DrawMarkings(CfWaistPt, dpP1)
                End If

        End Select

        ' Middle gore: the waist marking between the darts, both dart edges and its top edge.
        gActiveCAD.SetLayer(-1, LSFrontLayer)
        gActiveCAD.SetColor(-1, colLSFront)

        DrawMarkings(RDart1, RDart2)
        'right waist fall to dart 
        AddLineBP(RDart1, RDartMidPt)
        'waist dart
        AddLineBP(RDartMidPt, RDart2MidPt)
        'darts to side seamgore
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(FMidPt, FMid2Pt)
        End Select
        AddLineBP(RDart2, RDart2MidPt)

        ' The side gore gets its own layer and colour.
        gActiveCAD.SetLayer(-1, LSSFrontLayer)
        gActiveCAD.SetColor(-1, colLSSFront)
        'right side gore waist
        DrawMarkings(RDart2, FSideWaist)

        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dpP0.X = FSideWaist.X - dSide
                dpP0.Y = FSideWaist.Y
                AddLineBP(dpP0, SsTopPt)
                dpP1.X = FSideWaist.X - dSide / 2
                dpP1.Y = FSideWaist.Y
                Locate(SsTopPt, CfTopPt, dSide / 2, P0)
                DrawMarkings(P0, dpP1)
                Locate(SsTopPt, CfTopPt, dSide, P0)
                DrawMarkings(FSideWaist, P0)
            Case Else
                Select Case udtStyle.LClosure
                    Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                        Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                        AddLineBP(dpP0, SsTopPt)
                        Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                        AddLineBP(FSideWaist, dpP0)
                        Locate(SsTopPt, CfTopPt, dSide, dpP0)
                        DrawMarkings(FSideWaist, dpP0)
                    Case Else
                        Select Case udtStyle.LClosure
                            Case ClosureConstants.HiddenZipper
                                DrawMarkings(FSideWaist, SsTopPt)
                            Case Else
                                AddLineBP(FSideWaist, SsTopPt)
                        End Select
                End Select
        End Select

        'right side seam
        AddLineBP(SsTopPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(SsMidPt, FMid2Pt)
        End Select

        'draw centre right dart leg
        AddLineBP(RDart2, RDart2MidPt)

        ' Restores the front layer for the caller.
        gActiveCAD.SetLayer(-1, FrontLayer)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub
    ''' <summary>
    ''' Ten-gored back, mirrored from the front. The centre gore is on the current layer, the middle
    ''' gore on LSBackLayer and the side gore on LSSBackLayer.
    ''' </summary>
    Friend Sub DrawSkirtTenGoredBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef LDart1 As Point2d, ByRef LDart2 As Point2d, ByRef BSideHip As Point2d)
        Dim dSide As Double
        If udtStyleText.LStyle = "Side Placket" Then
            ' The back placket width uses one ButtonWidth; it stays 0 for other styles.
            dSide = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)


            Case WaistStyleConstants.Yoke

        End Select


        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            'centre back waistline
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
            Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                    LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case WaistStyleConstants.Dirndl
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)

                Case WaistStyleConstants.Flat
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                            LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                            LegLength = LINELENGTH(dpP0, BFacingPt)
                            Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)

                    End Select

                Case WaistStyleConstants.Yoke

            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X
            LDart2MidPt.Y = LDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Dirndl
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + 0.5
                Case WaistStyleConstants.Flat
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BFacingPt.X
                            SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                            CbTopPt.Y = SsTopPt.Y
                            LDartMidPt.Y = SsTopPt.Y
                            ' All four tops share one height so the facing's top edge is level.
                            LDart2MidPt.Y = SsTopPt.Y
                    End Select

                Case WaistStyleConstants.Yoke

            End Select

        End If

        If udtStyleText.LStyle = "Side Placket" Then
            Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)
        End If
        'centre back waistline
        DrawMarkings(CbWaistPt, LDart1)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)


        AddLineBP(LDart1, LDartMidPt)

        'back centre seam
        AddLineBP(CbTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(CbMidPt, BMidPt)
        End Select

        Select Case udtStyle.LClosure
            Case ClosureConstants.RightBackExtension

                AddLineBP(CbWaistPt, CbTopPt)
            Case Else
                If udtSetting.CbDrop <> udtSetting.SsDrop Then
                    AddLineBP(CbWaistPt, CbTopPt)
                Else
                    dpP1.X = CbTopPt.X
                    dpP1.Y = CbTopPt.Y + udtSetting.SeamAll
                    DrawMarkings(CbWaistPt, dpP1)
                End If

        End Select
        ' Middle gore layer, kept until the side gore switches layers.
        gActiveCAD.SetLayer(-1, LSBackLayer)
        gActiveCAD.SetColor(-1, colLSBack)
        'left waist back
        DrawMarkings(LDart1, LDart2)
        'left waist dart
        AddLineBP(LDart2, LDart2MidPt)
        AddLineBP(LDart2MidPt, LDartMidPt)
        'dart to side seam 
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(BMidPt, BMid2Pt)

        End Select

        AddLineBP(LDart1, LDartMidPt)

        ' Side gore layer, kept until the back layer is restored at the end.
        gActiveCAD.SetLayer(-1, LSSBackLayer)
        gActiveCAD.SetColor(-1, colLSSBack)

        'left side gore waist
        DrawMarkings(LDart2, BSideWaist)
        If udtStyleText.LStyle = "Side Placket" Then
            dpP0.X = BSideWaist.X + dSide
            dpP0.Y = BSideWaist.Y
            AddLineBP(dpP0, SsTopPt)
            Locate(SsTopPt, CbTopPt, dSide / 2, P0)
            dpP1.X = BSideWaist.X + dSide / 2
            dpP1.Y = BSideWaist.Y
            DrawMarkings(P0, dpP1)
            Locate(SsTopPt, CbTopPt, dSide, P0)
            DrawMarkings(BSideWaist, P0)
        Else
            Select Case udtStyle.LClosure
                Case ClosureConstants.HiddenZipper
                    DrawMarkings(BSideWaist, SsTopPt)
                Case Else
                    AddLineBP(BSideWaist, SsTopPt)
            End Select
        End If
        'left side seam
        AddLineBP(SsTopPt, LDart2MidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(SsMidPt, BMid2Pt)
        End Select


        AddLineBP(LDart2, LDart2MidPt)


        ' Restores the back layer for the caller.
        gActiveCAD.SetLayer(-1, BackLayer)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub
    ''' <summary>
    ''' Pants front casing, built like the skirt front with pants-only styles. Palazzo forces the
    ''' sloped-corner construction, Boyfriend and Churidaar Pants take the facing point along the
    ''' side line, and Salwaar, Dhoti and Yoked Harem draw the centre front through DrawCF. Garment
    ''' type 5 draws only the waistline and darts.
    ''' </summary>
    Friend Sub DrawPantsFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d)
        Dim dSide As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select

        ' Garment type 5 builds no casing.
        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CfWaistPt, FSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
            End Select
            If udtStyle.NumFTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then
                JumpsuitFrontWaistDarts(CfWaistPt)
            End If
        Else

            Select Case udtStyleText.LStyle
                Case "Wrap"
                    Select Case udtStyleText.SkirtWrapShape
                        Case "Diagonal", "Rounded", "Scalloped", "Curved"
                            FExtension = udtSetting.FDartPosition
                        Case "Petal"
                            FExtension = udtSetting.FDartPosition * 2
                        Case Else
                            FExtension = udtSetting.FDartPosition * 2 + 2
                    End Select
                    gdFHemlineExt = 0
                ' Non-wrap pants always clear the extension. There is no closure-1 case here, and
                ' gdBHemlineExt is not touched.
                Case Else
                    FExtension = 0
                    gdFHemlineExt = 0
            End Select

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth
                    Select Case udtStyleText.LStyle
                        ' These styles place FFacingPt FacingWidth along the line from the side
                        ' waist to the hip, not by the arc.
                        Case "Boyfriend", "Churidaar Pants"
                            Locate(FSideWaist, FSideHip, udtSetting.FacingWidth, FFacingPt)
                        Case Else
                            dpP1.X = FSideHip.X
                            dpP1.Y = FSideHip.Y + 0.25
                            LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)

                    End Select

                Case WaistStyleConstants.Yoke
            End Select

            ' Palazzo always uses the sloped-corner construction, even when CfDrop equals SsDrop.
            If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyleText.LStyle = "Palazzo" Then
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            ' These styles keep the flat top straight above the side waist; all
                            ' others move it 1 in −X.
                            Case "Side Panel", "Boyfriend", "Churidaar Pants"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select

                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case WaistStyleConstants.Yoke
                End Select
            Else
                SsTopPt.X = FSideWaist.X
                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X
                CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X + FExtension
                        CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            Case "Side Panel", "Boyfriend", "Churidaar Pants"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FSideWaist.X - 1
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        End Select

                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FFacingPt.X
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                CfTopPt.Y = SsTopPt.Y

                        End Select

                    Case WaistStyleConstants.Yoke
                End Select
            End If

            Select Case udtStyle.LClosure
                Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                    Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)

            End Select

            If udtSetting.CfDrop = udtSetting.SsDrop Then
                Select Case udtStyle.LClosure
                    Case ClosureConstants.CentreFrontSeamPocket
                        dpP0.X = FExtension
                        dpP0.Y = CfTopPt.Y
                        AddLineBP(CfTopPt, dpP0)
                        dpP0.X = FExtension
                        dpP0.Y = CfTopPt.Y
                        dpP1.X = FExtension
                        dpP1.Y = CfWaistPt.Y
                        AddLineBP(dpP0, dpP1)

                End Select
            End If

            DrawMarkings(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' No Ss Boyfriend draws no side edge at all.
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                Select Case udtStyleText.LStyle
                    Case "One Seam"
                        Select Case udtStyle.WaistFit
                            Case 1, 3
                                'elasticized waist
                                AddLineBP(FSideWaist, SsTopPt)
                            Case 2
                                'drawstring waist
                                If udtSetting.SeamAll > 0 Then
                                    dpP0.X = CfTopPt.X
                                    dpP0.Y = CfTopPt.Y + udtSetting.SeamAll
                                    dpP1.X = SsTopPt.X
                                    dpP1.Y = SsTopPt.Y + udtSetting.SeamAll
                                    DrawMarkings(dpP0, dpP1)
                                End If
                        End Select
                    ' Pants side placket. It draws a marking up at SsTopPt.X, a line dSide past
                    ' the side waist, a middle marking at dSide/2 and a top segment across to the
                    ' outer line. All run straight up to SsTopPt.Y.
                    Case "Side Placket"
                        dpP0.X = SsTopPt.X
                        dpP0.Y = FSideWaist.Y
                        DrawMarkings(dpP0, SsTopPt)
                        dpP0.X = FSideWaist.X - dSide
                        dpP0.Y = FSideWaist.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = SsTopPt.Y
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = FSideWaist.X - dSide / 2
                        dpP0.Y = FSideWaist.Y
                        dpP1.X = dpP0.X
                        dpP1.Y = SsTopPt.Y
                        DrawMarkings(dpP0, dpP1)
                        dpP0.X = FSideWaist.X - dSide
                        dpP0.Y = SsTopPt.Y
                        AddLineBP(SsTopPt, dpP0)
                    Case Else
                        Select Case udtStyle.LClosure
                            Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                                Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                                AddLineBP(dpP0, SsTopPt)
                                Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                                AddLineBP(FSideWaist, dpP0)
                                Locate(SsTopPt, CfTopPt, dSide, dpP0)
                                DrawMarkings(FSideWaist, dpP0)
                            Case Else
                                Select Case udtStyle.LClosure
                                    Case ClosureConstants.HiddenZipper
                                        DrawMarkings(FSideWaist, SsTopPt)
                                    Case Else
                                        AddLineBP(FSideWaist, SsTopPt)
                                End Select
                        End Select
                End Select
            End If


            'side seam
            AddLineBP(CfTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CfMidPt, SsMidPt)
            End Select
            ' These styles draw the centre front through DrawCF and, when SeamAll is positive, the
            ' vertical centre seam; all others get a plain line.
            Select Case udtStyleText.UStyle
                Case "Salwaar Pants", "Dhoti Pants", "Yoked Harem Pants"
                    DrawCF(CfWaistPt, CfTopPt)
                    If udtSetting.SeamAll > 0 Then
                        DrawVerticalCenterSeams(CfTopPt, udtSetting.SeamAll, True, 1)
                    End If
                Case Else

                    AddLineBP(CfWaistPt, CfTopPt)

            End Select
        End If
    End Sub
    ''' <summary>
    ''' Pants back casing, mirrored from the front. WildCut or Palazzo forces the sloped-corner
    ''' construction.
    ''' </summary>
    Friend Sub DrawPantsBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d)
        Dim dSide As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 0
                End Select
        End Select


        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CbWaistPt, BSideWaist)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
            End Select
            If udtStyle.NumBTorsoDarts > 0 And udtStyleText.LStyle <> "Side Panel" Then
                JumpsuitBackWaistDarts(CbWaistPt)
            End If
        Else
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth
                    Select Case udtStyleText.LStyle
                        Case "Boyfriend", "Churidaar Pants"
                            Locate(BSideWaist, BSideHip, udtSetting.FacingWidth, BFacingPt)
                        Case Else
                            dpP1.X = BSideHip.X
                            dpP1.Y = BSideHip.Y + 0.25
                            LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)

                    End Select

                Case WaistStyleConstants.Yoke

            End Select

            ' WildCut or Palazzo forces this branch even when the drops are equal.
            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Or udtStyleText.LStyle = "Palazzo" Then
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            Case "Side Panel", "Boyfriend", "Churidaar Pants"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BSideWaist.X + 1
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        End Select

                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select

                    Case WaistStyleConstants.Yoke

                End Select
            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        Select Case udtStyleText.LStyle
                            ' On a level waist Side Panel, Boyfriend and Churidaar Pants keep the
                            ' side top straight above BSideWaist. Every other style moves it 1 in
                            ' +X.
                            Case "Side Panel", "Boyfriend", "Churidaar Pants"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BSideWaist.X + 1
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        End Select

                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                        End Select

                    Case WaistStyleConstants.Yoke
                End Select
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)
            End If
            'centre back waistline
            DrawMarkings(CbWaistPt, BSideWaist)
            If udtStyleText.LStyle <> "Side Panel" Then
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            End If
            ' No Ss Boyfriend draws no side edge.
            If udtStyleText.LStyle <> "No Ss Boyfriend" Then
                If udtStyleText.LStyle = "Side Placket" Then
                    dpP0.X = BSideWaist.X + dSide
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(dpP0, SsTopPt)
                    Locate(SsTopPt, CbTopPt, dSide / 2, P0)
                    dpP1.X = BSideWaist.X + dSide / 2
                    dpP1.Y = BSideWaist.Y
                    DrawMarkings(P0, dpP1)
                    Locate(SsTopPt, CbTopPt, dSide, P0)
                    DrawMarkings(BSideWaist, P0)
                Else
                    Select Case udtStyle.LClosure
                        Case ClosureConstants.HiddenZipper
                            Select Case udtStyleText.LStyle
                                Case "Boxer Shorts"
                                    AddLineBP(BSideWaist, SsTopPt)
                                Case Else
                                    DrawMarkings(BSideWaist, SsTopPt)
                            End Select
                        Case Else
                            AddLineBP(BSideWaist, SsTopPt)
                    End Select
                End If
            End If


            'side seam
            AddLineBP(CbTopPt, SsTopPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CbMidPt, SsMidPt)
            End Select

            ' The pants back always ends with a solid centre-back line, whatever the closure.
            AddLineBP(CbWaistPt, CbTopPt)

        End If
    End Sub
    ''' <summary>
    ''' Pants gored front. The centre gore is on the current layer and the side gore on
    ''' LSFrontLayer.
    ''' </summary>
    Friend Sub DrawPantsGoredFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef FSideHip As Point2d)
        ' Starts at 2, so zipper closures carry the top 2 past the side even without LClosure 5 or
        ' 22.
        Dim dSide As Double = 2
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
        End Select

        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CfWaistPt, RDart1)
                    gActiveCAD.SetLayer(-1, LSFrontLayer)
                    gActiveCAD.SetColor(-1, colLSFront)
                    AddLineBP(FSideWaist, RDart1)
                    gActiveCAD.SetLayer(-1, FrontLayer)
                    gActiveCAD.SetColor(-1, colLFront)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
                    End If
                Case 3
            End Select
            ' Princess and Side Panel skip the front torso darts.
            If udtStyle.NumFTorsoDarts > 0 And udtStyleText.LStyle <> "Princess" And udtStyleText.LStyle <> "Side Panel" Then
                JumpsuitFrontWaistDarts(CfWaistPt)
            End If
        Else
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = FSideHip.X
                    dpP1.Y = FSideHip.Y + 0.25
                    LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)

                Case WaistStyleConstants.Yoke
            End Select

            If udtSetting.CfDrop <> udtSetting.SsDrop Then
                'centre front waistline
                Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
                LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
                Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
                LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
                Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
                LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(FSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                        LocateMid(RDart1, RDartMidPt, FMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                        Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = FSideWaist.X - 1
                        SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CfWaistPt.X
                                dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                                LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                                LegLength = LINELENGTH(dpP0, FFacingPt)
                                Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case WaistStyleConstants.Yoke
                End Select
            Else
                SsTopPt.X = FSideWaist.X
                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                CfTopPt.X = CfWaistPt.X
                CfTopPt.Y = CfWaistPt.Y + dWaistHeight
                RDartMidPt.X = RDart1.X
                RDartMidPt.Y = RDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                        FMidPt.X = RDartMidPt.X
                        FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = FSideWaist.X
                        SsMidPt.Y = FSideWaist.Y + 0.5
                        CfMidPt.X = CfWaistPt.X
                        CfMidPt.Y = CfWaistPt.Y + 0.5
                        FMidPt.X = RDartMidPt.X
                        FMidPt.Y = CfWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = FSideWaist.X - 1
                        SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = FSideWaist.X
                                SsTopPt.Y = FSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = FFacingPt.X
                                SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                                CfTopPt.Y = SsTopPt.Y
                                RDartMidPt.Y = SsTopPt.Y

                        End Select

                    Case WaistStyleConstants.Yoke

                End Select
            End If

            Select Case udtStyle.LClosure
                Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                    Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)

            End Select
            'centre front waistline
            DrawMarkings(CfWaistPt, RDart1)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            'right dart leg
            AddLineBP(RDart1, RDartMidPt)

            'front centre seam
            AddLineBP(CfTopPt, RDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CfMidPt, FMidPt)
            End Select

            ' The pants gored front always draws a solid centre-front line.
            AddLineBP(CfWaistPt, CfTopPt)

            gActiveCAD.SetLayer(-1, LSFrontLayer)
            gActiveCAD.SetColor(-1, colLSFront)
            'right centre waistline
            DrawMarkings(RDart1, FSideWaist)
            ' Same rectangle as the pants front placket, except that the top segment is a marking
            ' rather than a line.
            Select Case udtStyleText.LStyle
                Case "Side Placket"
                    dpP0.X = SsTopPt.X
                    dpP0.Y = FSideWaist.Y
                    DrawMarkings(dpP0, SsTopPt)
                    dpP0.X = FSideWaist.X - dSide
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = SsTopPt.Y
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - dSide / 2
                    dpP0.Y = FSideWaist.Y
                    dpP1.X = dpP0.X
                    dpP1.Y = SsTopPt.Y
                    DrawMarkings(dpP0, dpP1)
                    dpP0.X = FSideWaist.X - dSide
                    dpP0.Y = SsTopPt.Y
                    DrawMarkings(SsTopPt, dpP0)
                Case Else
                    Select Case udtStyle.LClosure
                        Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                            Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                            AddLineBP(dpP0, SsTopPt)
                            Locate(FSideWaist, CfWaistPt, -dSide, dpP0)
                            AddLineBP(FSideWaist, dpP0)
                            Locate(SsTopPt, CfTopPt, dSide, dpP0)
                            DrawMarkings(FSideWaist, dpP0)
                        Case Else
                            Select Case udtStyle.LClosure
                                Case ClosureConstants.HiddenZipper
                                    DrawMarkings(FSideWaist, SsTopPt)
                                Case Else
                                    AddLineBP(FSideWaist, SsTopPt)
                            End Select
                    End Select
            End Select
            'right side seam
            AddLineBP(SsTopPt, RDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(SsMidPt, FMidPt)
            End Select

            AddLineBP(RDart1, RDartMidPt)

            gActiveCAD.SetLayer(-1, FrontLayer)
            gActiveCAD.SetColor(-1, colLFront)
        End If

    End Sub
    ''' <summary>
    ''' Pants gored back, mirrored from the front. WildCut forces the sloped-corner construction.
    ''' </summary>
    Friend Sub DrawPantsGoredBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef LDart1 As Point2d, ByRef BSideHip As Point2d)
        Dim dSide As Double
        If udtStyleText.LStyle = "Side Placket" Then
            dSide = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        If giGarmentType = 5 Then
            Select Case udtStyle.ULength
                Case 1, 2
                    AddLineBP(CbWaistPt, LDart1)
                    gActiveCAD.SetLayer(-1, LSBackLayer)
                    gActiveCAD.SetColor(-1, colLSBack)
                    AddLineBP(LDart1, BSideWaist)
                    gActiveCAD.SetLayer(-1, BackLayer)
                    gActiveCAD.SetColor(-1, colLBack)
                    If udtStyleText.LStyle <> "Side Panel" Then
                        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
                    End If
                Case 3
            End Select
            ' Only Princess skips the back torso darts here.
            If udtStyle.NumBTorsoDarts > 0 And udtStyleText.LStyle <> "Princess" Then
                JumpsuitBackWaistDarts(CbWaistPt)
            End If
        Else
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    dWaistHeight = udtSetting.WaistbandWidth * 2

                Case WaistStyleConstants.Dirndl
                    dWaistHeight = udtSetting.WaistbandWidth + 0.5

                Case WaistStyleConstants.Flat
                    dWaistHeight = udtSetting.WaistbandWidth

                Case WaistStyleConstants.Unéfini
                    dWaistHeight = udtSetting.FacingWidth

                    dpP1.X = BSideHip.X
                    dpP1.Y = BSideHip.Y + 0.25
                    LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)

                Case WaistStyleConstants.Yoke
            End Select

            If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then
                Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
                LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
                Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
                LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
                Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
                LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        LocateMid(BSideWaist, SsTopPt, SsMidPt)
                        LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                        LocateMid(LDart1, LDartMidPt, BMidPt)
                    Case WaistStyleConstants.Dirndl
                        Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                        Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                        Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                dpP0.X = CbWaistPt.X
                                dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                                dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                                LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                                LegLength = LINELENGTH(dpP0, BFacingPt)
                                Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                        End Select
                    Case WaistStyleConstants.Yoke
                End Select
            Else
                SsTopPt.X = BSideWaist.X
                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                CbTopPt.X = CbWaistPt.X
                CbTopPt.Y = CbWaistPt.Y + dWaistHeight
                LDartMidPt.X = LDart1.X
                LDartMidPt.Y = LDart1.Y + dWaistHeight
                Select Case udtStyle.LWaist
                    Case WaistStyleConstants.Contoured
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                        BMidPt.X = LDartMidPt.X
                        BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    Case WaistStyleConstants.Dirndl
                        SsMidPt.X = BSideWaist.X
                        SsMidPt.Y = BSideWaist.Y + 0.5
                        CbMidPt.X = CbWaistPt.X
                        CbMidPt.Y = CbWaistPt.Y + 0.5
                        BMidPt.X = LDartMidPt.X
                        BMidPt.Y = CbWaistPt.Y + 0.5
                    Case WaistStyleConstants.Flat
                        SsTopPt.X = BSideWaist.X + 1
                        SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    Case WaistStyleConstants.Unéfini
                        Select Case udtStyleText.WaistFit
                            Case "Unfitted"
                                SsTopPt.X = BSideWaist.X
                                SsTopPt.Y = BSideWaist.Y + dWaistHeight
                            Case Else
                                SsTopPt.X = BFacingPt.X
                                SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                                CbTopPt.Y = SsTopPt.Y
                                LDartMidPt.Y = SsTopPt.Y
                        End Select

                    Case WaistStyleConstants.Yoke
                End Select
            End If

            If udtStyleText.LStyle = "Side Placket" Then
                Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)
            End If
            'centre back waistline
            DrawMarkings(CbWaistPt, LDart1)
            gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            'left side seam
            AddLineBP(LDart1, LDartMidPt)
            'back centre seam
            AddLineBP(CbTopPt, LDartMidPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(CbMidPt, BMidPt)
            End Select
            ' The centre back is always a solid line.
            AddLineBP(CbWaistPt, CbTopPt)

            gActiveCAD.SetLayer(-1, LSBackLayer)
            gActiveCAD.SetColor(-1, colLSBack)
            'left back waist
            DrawMarkings(LDart1, BSideWaist)
            If udtStyleText.LStyle = "Side Placket" Then
                dpP0.X = BSideWaist.X + dSide
                dpP0.Y = BSideWaist.Y
                AddLineBP(dpP0, SsTopPt)
                Locate(SsTopPt, CbTopPt, dSide / 2, P0)
                dpP1.X = BSideWaist.X + dSide / 2
                dpP1.Y = BSideWaist.Y
                DrawMarkings(P0, dpP1)
                Locate(SsTopPt, CbTopPt, dSide, P0)
                DrawMarkings(BSideWaist, P0)
            Else
                Select Case udtStyle.LClosure
                    Case ClosureConstants.HiddenZipper
                        DrawMarkings(BSideWaist, SsTopPt)
                    Case Else
                        AddLineBP(BSideWaist, SsTopPt)
                End Select
            End If
            'left side seam 
            AddLineBP(SsTopPt, LDartMidPt)

            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    DrawMarkings(SsMidPt, BMidPt)

            End Select

            AddLineBP(LDart1, LDartMidPt)

            gActiveCAD.SetLayer(-1, BackLayer)
            gActiveCAD.SetColor(-1, colLBack)

        End If

    End Sub
    ''' <summary>
    ''' Pants ten-gored front. The centre gore is on the current layer, the middle gore on
    ''' LSSFrontLayer and the side gore on LSFrontLayer.
    ''' </summary>
    Friend Sub DrawPantsTenGoredFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef RDart1 As Point2d, ByRef RDart2 As Point2d, ByRef FSideHip As Point2d)
        Dim dSide As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)
            Case WaistStyleConstants.Yoke

        End Select


        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            'centre front waistline
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Locate(RDart1, CfWaistPt, dWaistHeight, RDartMidPt)
            LinePt(RDart1, RDartMidPt, dWaistHeight, gdRAngle, RDartMidPt)
            Locate(RDart2, CfWaistPt, dWaistHeight, RDart2MidPt)
            LinePt(RDart2, RDart2MidPt, dWaistHeight, gdRAngle, RDart2MidPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                    LocateMid(RDart1, RDartMidPt, FMidPt)
                    LocateMid(RDart2, RDart2MidPt, FMid2Pt)
                Case WaistStyleConstants.Dirndl
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                    Locate(RDart1, RDartMidPt, 0.5, FMidPt)
                    Locate(RDart2, RDart2MidPt, 0.5, FMid2Pt)
                Case WaistStyleConstants.Flat
                    SsTopPt.X = FSideWaist.X - 1
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select

                Case WaistStyleConstants.Yoke
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            RDartMidPt.X = RDart1.X
            RDartMidPt.Y = RDart1.Y + dWaistHeight
            RDart2MidPt.X = RDart2.X
            RDart2MidPt.Y = RDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Dirndl
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                    FMidPt.X = RDartMidPt.X
                    FMidPt.Y = CfWaistPt.Y + 0.5
                    FMid2Pt.X = RDart2MidPt.X
                    FMid2Pt.Y = CfWaistPt.Y + 0.5
                Case WaistStyleConstants.Flat
                    SsTopPt.X = FSideWaist.X - 1
                    SsTopPt.Y = FSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y
                            RDartMidPt.Y = SsTopPt.Y
                            RDart2MidPt.Y = SsTopPt.Y
                    End Select

                Case WaistStyleConstants.Yoke

            End Select
        End If

        Select Case udtStyle.LClosure
            Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)

        End Select

        DrawMarkings(CfWaistPt, RDart1)
        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        'right dart leg
        AddLineBP(RDart1, RDartMidPt)

        'centre front waist
        AddLineBP(CfTopPt, RDartMidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(CfMidPt, FMidPt)
        End Select

        AddLineBP(CfWaistPt, CfTopPt)

        ' The middle gore goes on LSSFrontLayer.
        gActiveCAD.SetLayer(-1, LSSFrontLayer)
        gActiveCAD.SetColor(-1, colLSSFront)

        DrawMarkings(RDart1, RDart2)
        'right waist fall to dart 
        AddLineBP(RDart1, RDartMidPt)
        'waist dart
        AddLineBP(RDartMidPt, RDart2MidPt)
        'darts to side seamgore
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(FMidPt, FMid2Pt)
        End Select
        AddLineBP(RDart2, RDart2MidPt)

        ' The side gore goes on LSFrontLayer.
        gActiveCAD.SetLayer(-1, LSFrontLayer)
        gActiveCAD.SetColor(-1, colLSFront)


        'right side gore waist
        DrawMarkings(RDart2, FSideWaist)
        ' The side edge is always a line here; dSide only affects the zipper shift of SsTopPt
        ' above.
        AddLineBP(FSideWaist, SsTopPt)

        'right side seam
        AddLineBP(SsTopPt, RDart2MidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(SsMidPt, FMid2Pt)
        End Select

        'draw centre right dart leg
        AddLineBP(RDart2, RDart2MidPt)

        ' Restores the front layer for the caller.
        gActiveCAD.SetLayer(-1, FrontLayer)
        gActiveCAD.SetColor(-1, colLFront)
    End Sub
    ''' <summary>
    ''' Pants ten-gored back. The centre gore is on the current layer, the middle gore on
    ''' LSSBackLayer and the side gore on LSBackLayer. WildCut forces the sloped-corner
    ''' construction.
    ''' </summary>
    Friend Sub DrawPantsTenGoredBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef LDart1 As Point2d, ByRef LDart2 As Point2d, ByRef BSideHip As Point2d)
        Dim dSide As Double
        If udtStyleText.LStyle = "Side Placket" Then
            dSide = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)


            Case WaistStyleConstants.Yoke

        End Select

        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.WildCut Then
            'centre back waistline
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Locate(LDart1, CbWaistPt, dWaistHeight, LDartMidPt)
            LinePt(LDart1, LDartMidPt, dWaistHeight, -gdRAngle, LDartMidPt)
            Locate(LDart2, CbWaistPt, dWaistHeight, LDart2MidPt)
            LinePt(LDart2, LDart2MidPt, dWaistHeight, -gdRAngle, LDart2MidPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                    LocateMid(LDart1, LDartMidPt, BMidPt)
                    LocateMid(LDart2, LDart2MidPt, BMid2Pt)
                Case WaistStyleConstants.Dirndl
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                    Locate(LDart1, LDartMidPt, 0.5, BMidPt)
                    Locate(LDart2, LDart2MidPt, 0.5, BMid2Pt)

                Case WaistStyleConstants.Flat
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                            LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                            LegLength = LINELENGTH(dpP0, BFacingPt)
                            Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)

                    End Select

                Case WaistStyleConstants.Yoke

            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            LDartMidPt.X = LDart1.X
            LDartMidPt.Y = LDart1.Y + dWaistHeight
            LDart2MidPt.X = LDart2.X
            LDart2MidPt.Y = LDart2.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Dirndl
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                    BMidPt.X = LDartMidPt.X
                    BMidPt.Y = CbWaistPt.Y + 0.5
                    BMid2Pt.X = LDart2MidPt.X
                    BMid2Pt.Y = CbWaistPt.Y + 0.5
                Case WaistStyleConstants.Flat
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight
                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BFacingPt.X
                            SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                            CbTopPt.Y = SsTopPt.Y
                            LDartMidPt.Y = SsTopPt.Y
                            LDart2MidPt.Y = SsTopPt.Y
                    End Select

                Case WaistStyleConstants.Yoke

            End Select

        End If

        If udtStyleText.LStyle = "Side Placket" Then
            Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)
        End If
        'centre back waistline
        DrawMarkings(CbWaistPt, LDart1)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)


        AddLineBP(LDart1, LDartMidPt)

        'back centre seam
        AddLineBP(CbTopPt, LDartMidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(CbMidPt, BMidPt)
        End Select
        AddLineBP(CbWaistPt, CbTopPt)

        ' The middle gore goes on LSSBackLayer.
        gActiveCAD.SetLayer(-1, LSSBackLayer)
        gActiveCAD.SetColor(-1, colLSSBack)
        'left waist back
        DrawMarkings(LDart1, LDart2)
        'left waist dart
        AddLineBP(LDart2, LDart2MidPt)
        AddLineBP(LDart2MidPt, LDartMidPt)
        'dart to side seam 
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(BMidPt, BMid2Pt)

        End Select

        AddLineBP(LDart1, LDartMidPt)

        ' The side gore goes on LSBackLayer.
        gActiveCAD.SetLayer(-1, LSBackLayer)
        gActiveCAD.SetColor(-1, colLSBack)

        'left side gore waist
        DrawMarkings(LDart2, BSideWaist)
        If udtStyleText.LStyle = "Side Placket" Then
            dpP0.X = BSideWaist.X + dSide
            dpP0.Y = BSideWaist.Y
            AddLineBP(dpP0, SsTopPt)
            Locate(SsTopPt, CbTopPt, dSide / 2, P0)
            dpP1.X = BSideWaist.X + dSide / 2
            dpP1.Y = BSideWaist.Y
            DrawMarkings(P0, dpP1)
            Locate(SsTopPt, CbTopPt, dSide, P0)
            DrawMarkings(BSideWaist, P0)
        Else
            Select Case udtStyle.LClosure
                Case ClosureConstants.HiddenZipper
                    DrawMarkings(BSideWaist, SsTopPt)
                Case Else
                    AddLineBP(BSideWaist, SsTopPt)
            End Select

        End If
        'left side seam
        AddLineBP(SsTopPt, LDart2MidPt)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(SsMidPt, BMid2Pt)
        End Select


        AddLineBP(LDart2, LDart2MidPt)


        ' Restores the back layer for the caller.
        gActiveCAD.SetLayer(-1, BackLayer)
        gActiveCAD.SetColor(-1, colLBack)

    End Sub
    ''' <summary>
    ''' Detached front waistband, drawn entirely on LSFrontLayer and labelled "Front Waistband". The
    ''' layer is not switched back, so it stays active when the routine returns.
    ''' </summary>
    Friend Sub DrawDetachedFrontCasing(ByRef CfWaistPt As Point2d, ByRef FSideWaist As Point2d, ByRef FSideHip As Point2d)
        Dim dSide As Double
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select
        gActiveCAD.SetLayer(-1, LSFrontLayer)
        gActiveCAD.SetColor(-1, colLSFront)

        ' Cleared so the Contoured centre midpoint sits on CfWaistPt.X. This also leaves
        ' FExtension at 0 for any later routine that reads it.
        FExtension = 0
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)


            Case WaistStyleConstants.Yoke

        End Select


        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case WaistStyleConstants.Dirndl
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                Case WaistStyleConstants.Flat
                    Select Case udtStyleText.LStyle
                        Case "Side Panel"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select

                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case WaistStyleConstants.Yoke
            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Dirndl
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + 0.5
                    CfMidPt.X = CfWaistPt.X
                    CfMidPt.Y = CfWaistPt.Y + 0.5
                Case WaistStyleConstants.Flat
                    Select Case udtStyleText.LStyle
                        Case "Side Panel"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select

                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y

                    End Select

                Case WaistStyleConstants.Yoke
            End Select
        End If


        Select Case udtStyle.LClosure
            Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)
        End Select


        If udtSetting.CfDrop = udtSetting.SsDrop Then
            Select Case udtStyle.LClosure
                Case ClosureConstants.CentreFrontSeamPocket
                    dpP0.X = FExtension
                    dpP0.Y = CfTopPt.Y
                    AddLineBP(CfTopPt, dpP0)
                    dpP0.X = FExtension
                    dpP0.Y = CfTopPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfWaistPt.Y
                    AddLineBP(dpP0, dpP1)

            End Select
        End If

        'centre front waist
        AddLineBP(CfWaistPt, FSideWaist)
        'centre front seam
        AddLineBP(FSideWaist, SsTopPt)

        AddLineBP(CfTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(CfMidPt, SsMidPt)
        End Select
        AddLineBP(CfWaistPt, CfTopPt)
        ' The label sits 1 in +X from the side and 1 below the top. gsPieceName is assigned before
        ' DrawText is called; keep that order.
        dpP0.X = FSideWaist.X + 1
        dpP0.Y = CfTopPt.Y - 1
        gsPieceName = "Front Waistband"
        DrawText(dpP0, LSFrontLayer)
    End Sub
    ''' <summary>
    ''' Detached back waistband, drawn on LSBackLayer and labelled "Back Waistband". The layer stays
    ''' active when the routine returns.
    ''' </summary>
    Friend Sub DrawDetachedBackCasing(ByRef CbWaistPt As Point2d, ByRef BSideWaist As Point2d, ByRef BSideHip As Point2d)
        Dim dSide As Double
        If udtStyleText.LStyle = "Side Placket" Then
            dSide = udtSetting.ButtonWidth + 0.375 + udtSetting.SeamAll
        End If

        gActiveCAD.SetLayer(-1, LSBackLayer)
        gActiveCAD.SetColor(-1, colLSBack)

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = BSideHip.X
                dpP1.Y = BSideHip.Y + 0.25
                LocatePtArc(BSideWaist, dpP1, BSideHip, udtSetting.FacingWidth, BFacingPt)

            Case WaistStyleConstants.Yoke

        End Select

        If udtSetting.CbDrop <> udtSetting.SsDrop Then
            Locate(CbWaistPt, BSideWaist, dWaistHeight, CbTopPt)
            LinePt(CbWaistPt, CbTopPt, dWaistHeight, gdRAngle, CbTopPt)
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(BSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CbWaistPt, CbTopPt, CbMidPt)
                Case WaistStyleConstants.Dirndl
                    Locate(BSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CbWaistPt, CbTopPt, 0.5, CbMidPt)
                Case WaistStyleConstants.Flat
                    SsTopPt.X = BSideWaist.X + 1
                    SsTopPt.Y = BSideWaist.Y + dWaistHeight

                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CbWaistPt.X
                            dpP0.Y = CbWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CbWaistPt, dpP0, BSideWaist)
                            LinePt(CbWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CbTopPt)
                            LegLength = LINELENGTH(dpP0, BFacingPt)
                            Locate(CbTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select
                Case WaistStyleConstants.Yoke

            End Select
        Else
            SsTopPt.X = BSideWaist.X
            SsTopPt.Y = BSideWaist.Y + dWaistHeight
            CbTopPt.X = CbWaistPt.X
            CbTopPt.Y = CbWaistPt.Y + dWaistHeight
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + dWaistHeight / 2
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Dirndl
                    SsMidPt.X = BSideWaist.X
                    SsMidPt.Y = BSideWaist.Y + 0.5
                    CbMidPt.X = CbWaistPt.X
                    CbMidPt.Y = CbWaistPt.Y + 0.5
                Case WaistStyleConstants.Flat
                    Select Case udtStyleText.LStyle
                        Case "Side Panel"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BSideWaist.X + 1
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                    End Select

                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = BSideWaist.X
                            SsTopPt.Y = BSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = BFacingPt.X
                            SsTopPt.Y = BFacingPt.Y + (BSideWaist.Y - BFacingPt.Y) * 2
                            CbTopPt.Y = SsTopPt.Y
                    End Select

                Case WaistStyleConstants.Yoke
            End Select
        End If

        If udtStyleText.LStyle = "Side Placket" Then
            Locate(SsTopPt, CbTopPt, -dSide, SsTopPt)
        End If

        'centre back waistline
        AddLineBP(CbWaistPt, BSideWaist)
        If udtStyleText.LStyle = "Side Placket" Then
            dpP0.X = BSideWaist.X + dSide
            dpP0.Y = BSideWaist.Y
            AddLineBP(dpP0, SsTopPt)
            Locate(SsTopPt, CbTopPt, dSide / 2, P0)
            dpP1.X = BSideWaist.X + dSide / 2
            dpP1.Y = BSideWaist.Y
            DrawMarkings(P0, dpP1)
            Locate(SsTopPt, CbTopPt, dSide, P0)
            DrawMarkings(BSideWaist, P0)
        Else
            Select Case udtStyle.LClosure
                Case ClosureConstants.HiddenZipper
                    DrawMarkings(BSideWaist, SsTopPt)
                Case Else
                    AddLineBP(BSideWaist, SsTopPt)
            End Select
        End If
        'back centre seam

        AddLineBP(CbTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                DrawMarkings(CbMidPt, SsMidPt)
        End Select
        AddLineBP(CbWaistPt, CbTopPt)
        ' The label sits 1 in +X from centre back and 1 below the top.
        dpP0.X = CbWaistPt.X + 1
        dpP0.Y = CbTopPt.Y - 1
        gsPieceName = "Back Waistband"
        DrawText(dpP0, LSBackLayer)
    End Sub
    ''' <summary>
    ''' Pocket casing: the front casing without the style, wrap or garment-type branches. It reads
    ''' FExtension as the last front routine left it.
    ''' </summary>
    Friend Sub DrawPocketCasing(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim dSide As Double       'side placket length
        Select Case udtStyleText.LStyle
            Case "Side Placket"
                dSide = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
            Case Else
                Select Case udtStyle.LClosure
                    Case 5, 22
                        dSide = 2
                End Select
        End Select

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case WaistStyleConstants.Flat
                dWaistHeight = udtSetting.WaistbandWidth

            Case WaistStyleConstants.Unéfini
                dWaistHeight = udtSetting.FacingWidth

                dpP1.X = FSideHip.X
                dpP1.Y = FSideHip.Y + 0.25
                LocatePtArc(FSideWaist, dpP1, FSideHip, udtSetting.FacingWidth, FFacingPt)


            Case WaistStyleConstants.Yoke

        End Select

        If udtSetting.CfDrop <> udtSetting.SsDrop Then
            Locate(CfWaistPt, FSideWaist, dWaistHeight, CfTopPt)
            LinePt(CfWaistPt, CfTopPt, dWaistHeight, -gdRAngle, CfTopPt)
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured
                    LocateMid(FSideWaist, SsTopPt, SsMidPt)
                    LocateMid(CfWaistPt, CfTopPt, CfMidPt)
                Case WaistStyleConstants.Dirndl
                    Locate(FSideWaist, SsTopPt, 0.5, SsMidPt)
                    Locate(CfWaistPt, CfTopPt, 0.5, CfMidPt)
                Case WaistStyleConstants.Flat
                    Select Case udtStyleText.LStyle
                        Case "Side Panel"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select

                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            dpP0.X = CfWaistPt.X
                            dpP0.Y = CfWaistPt.Y - udtSetting.FacingWidth
                            dAngle = CalcAngle(CfWaistPt, dpP0, FSideWaist)
                            LinePt(CfWaistPt, dpP0, udtSetting.FacingWidth * 2, dAngle * 2, CfTopPt)
                            LegLength = LINELENGTH(dpP0, FFacingPt)
                            Locate(CfTopPt, SsTopPt, LegLength, SsTopPt)
                    End Select

                Case WaistStyleConstants.Yoke

            End Select
        Else
            SsTopPt.X = FSideWaist.X
            SsTopPt.Y = FSideWaist.Y + dWaistHeight
            CfTopPt.X = CfWaistPt.X
            CfTopPt.Y = CfWaistPt.Y + dWaistHeight
            ' Contoured and Dirndl both take half-height marks in this branch.
            Select Case udtStyle.LWaist
                Case WaistStyleConstants.Contoured, WaistStyleConstants.Dirndl
                    SsMidPt.X = FSideWaist.X
                    SsMidPt.Y = FSideWaist.Y + dWaistHeight / 2
                    CfMidPt.X = CfWaistPt.X + FExtension
                    CfMidPt.Y = CfWaistPt.Y + dWaistHeight / 2
                Case WaistStyleConstants.Flat
                    Select Case udtStyleText.LStyle
                        Case "Side Panel"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FSideWaist.X - 1
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                    End Select

                Case WaistStyleConstants.Unéfini
                    Select Case udtStyleText.WaistFit
                        Case "Unfitted"
                            SsTopPt.X = FSideWaist.X
                            SsTopPt.Y = FSideWaist.Y + dWaistHeight
                        Case Else
                            SsTopPt.X = FFacingPt.X
                            SsTopPt.Y = FFacingPt.Y + (FSideWaist.Y - FFacingPt.Y) * 2
                            CfTopPt.Y = SsTopPt.Y

                    End Select

                Case WaistStyleConstants.Yoke
            End Select
        End If

        Select Case udtStyle.LClosure
            Case ClosureConstants.StraightZipper, ClosureConstants.CentreBackCoatZipper
                Locate(SsTopPt, CfTopPt, -dSide, SsTopPt)
        End Select


        'centre front waist
        DrawMarkings(CfWaistPt, FSideWaist)

        gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)

        'centre front seam

        If udtStyle.LClosure = ClosureConstants.HiddenZipper Then
            ' A hidden zipper draws the side as a marking instead of a line.
            DrawMarkings(FSideWaist, SsTopPt)
        Else
            AddLineBP(FSideWaist, SsTopPt)
        End If

        AddLineBP(CfTopPt, SsTopPt)
        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                DrawMarkings(CfMidPt, SsMidPt)
            Case WaistStyleConstants.Dirndl
                DrawMarkings(CfMidPt, SsMidPt)
                ' Whichever branch set the midpoints, they are overwritten here with level points
                ' 0.5 above the waist, and the module fields keep these values afterwards. On a
                ' level waist with WaistbandWidth 1 the height is 1.5, so the two lines sit at
                ' 0.75 and 0.5.
                SsMidPt.X = FSideWaist.X
                SsMidPt.Y = FSideWaist.Y + 0.5
                CfMidPt.X = CfWaistPt.X
                CfMidPt.Y = CfWaistPt.Y + 0.5
                DrawMarkings(CfMidPt, SsMidPt)
        End Select


        AddLineBP(CfWaistPt, CfTopPt)
    End Sub
    ''' <summary>
    ''' Front side button closure: a strip dSide = 2 wide past the front side, from the casing top
    ''' down to hip level. Any waist other than Contoured or Dirndl gives dWaistHeight 0, so the
    ''' strip then starts at the waist.
    ''' </summary>
    Friend Sub FrontSideButtonClosure(ByVal CfWaistPt As Point2d, ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)

        Dim dSide As Double = 2

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case Else
                dWaistHeight = 0

        End Select
        SsTopPt.X = FSideWaist.X
        SsTopPt.Y = FSideWaist.Y + dWaistHeight

        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        ' A sloped waist or HemlineSweep 2 makes both strip corners follow the waist direction
        ' instead of straight X offsets.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            'centre front waistline
            Locate(FSideWaist, CfWaistPt, dWaistHeight, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dWaistHeight, gdRAngle, SsTopPt)
            ' CfTopPt is not set in this routine, so the direction of this extension comes from
            ' the top point left by whichever casing routine ran last.
            Locate(SsTopPt, CfTopPt, -dSide, dpP0)
            Locate(FSideWaist, CfWaistPt, -dSide, dpP1)

        Else
            dpP0.X = FSideWaist.X - dSide
            dpP0.Y = FSideWaist.Y + dWaistHeight
            dpP1.X = FSideWaist.X - dSide
            dpP1.Y = FSideWaist.Y

        End If
        Dim dpP2 As Point2d
        ' HemlineSweep 2 sets the hip corner off the side-seam direction; otherwise it drops
        ' straight down from dpP1 to hip height.
        If udtStyle.HemlineSweep = 2 Then
            Locate(FSideHip, FSideWaist, dSide, dpP2)
            LinePt(FSideHip, dpP2, dSide, gdRAngle, dpP2)
        Else
            dpP2.X = dpP1.X
            dpP2.Y = FSideHip.Y
        End If

        ' Outer edge from waist to top, then down to the hip, across at the hip, and across the
        ' top.
        AddLineBP(dpP1, dpP0)
        AddLineBP(dpP2, dpP1)

        AddLineBP(FSideHip, dpP2)
        AddLineBP(SsTopPt, dpP0)
    End Sub
    ''' <summary>
    ''' Back side button closure: a strip dSide = 4 wide in +X past the back side, from the casing
    ''' top to hip level, with a marking down its middle.
    ''' </summary>
    Friend Sub BackSideButtonClosure(ByVal CbWaistPt As Point2d, ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)

        Dim dSide As Double = 4

        Select Case udtStyle.LWaist
            Case WaistStyleConstants.Contoured
                dWaistHeight = udtSetting.WaistbandWidth * 2

            Case WaistStyleConstants.Dirndl
                dWaistHeight = udtSetting.WaistbandWidth + 0.5

            Case Else
                dWaistHeight = 0

        End Select
        SsTopPt.X = BSideWaist.X
        SsTopPt.Y = BSideWaist.Y + dWaistHeight
        Dim dpP0 As Point2d
        Dim dpP1 As Point2d
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            'centre back waistline
            Locate(BSideWaist, CbWaistPt, dWaistHeight, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dWaistHeight, -gdRAngle, SsTopPt)
            ' CbTopPt is not set in this routine, so the direction comes from the top point left
            ' by the last back casing routine.
            Locate(SsTopPt, CbTopPt, -dSide, dpP0)
            Locate(BSideWaist, CbWaistPt, -dSide, dpP1)
        Else
            dpP0.X = BSideWaist.X + dSide
            dpP0.Y = BSideWaist.Y + dWaistHeight
            Locate(BSideWaist, CbWaistPt, -dSide, dpP1)
        End If

        Dim dpP2 As Point2d
        If udtStyle.HemlineSweep = 2 Then
            'back leg
            Locate(BSideHip, BSideWaist, dSide, dpP2)
            LinePt(BSideHip, dpP2, dSide, -gdRAngle, dpP2)
        Else
            dpP2.X = dpP1.X
            dpP2.Y = BSideHip.Y
        End If

        AddLineBP(dpP2, dpP0)
        AddLineBP(BSideHip, dpP2)
        ' The midline of the strip runs through the hip, waist and top midpoints.
        LocateMid(dpP2, BSideHip, P0)
        LocateMid(BSideWaist, dpP1, P1)
        LocateMid(SsTopPt, dpP0, P2)
        DrawMarkings(P0, P1)
        DrawMarkings(P2, P1)
        AddLineBP(SsTopPt, dpP0)

    End Sub
    ''' <summary>
    ''' Front side placket closure: a strip 1 wide past the side seam from waist to hip. The outer
    ''' edge is an arc when WaistFit is 1 and HemlineSweep is not 2. This overwrites the module
    ''' SsTopPt.
    ''' </summary>
    Friend Sub FrontSidePlacketClosure(ByVal FSideWaist As Point2d, ByVal FSideHip As Point2d)
        Dim dpP0 As Point2d
        Dim dSides As Double = 1


        ' A sloped waist or HemlineSweep 2 sets the waist corner off the side-seam direction
        ' instead of a plain −X offset.
        If udtSetting.CfDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            'case outer extension zipper
            Locate(FSideWaist, FSideHip, dSides, SsTopPt)
            LinePt(FSideWaist, SsTopPt, dSides, -gdRAngle, SsTopPt)
        Else
            SsTopPt.X = FSideWaist.X - dSides
            SsTopPt.Y = FSideWaist.Y
        End If

        ' HemlineSweep 2 sets the hip corner off the side-seam direction; otherwise it sits 1 in
        ' −X from the hip.
        If udtStyle.HemlineSweep = 2 Then
            Locate(FSideHip, FSideWaist, dSides, dpP0)
            LinePt(FSideHip, dpP0, dSides, gdRAngle, dpP0)
        Else
            dpP0.X = FSideHip.X - dSides
            dpP0.Y = FSideHip.Y
        End If

        'front placket opening
        AddLineBP(SsTopPt, FSideWaist)
        'front extended side
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.HemlineSweep
                    Case 2
                        AddLineBP(SsTopPt, dpP0)
                    Case Else
                        Dim dpCenterPt As Point2d
                        ' The arc centre sits 0.25 above the strip's hip corner.
                        dpCenterPt.X = FSideHip.X - dSides
                        dpCenterPt.Y = FSideHip.Y + 0.25
                        AddArcBP(SsTopPt, dpCenterPt, dpP0)
                End Select

            Case Else
                AddLineBP(SsTopPt, dpP0)

        End Select
        'outer seam
        AddLineBP(FSideHip, dpP0)
    End Sub
    ''' <summary>
    ''' Back side placket closure: the same strip, 2 wide and in +X.
    ''' </summary>
    Friend Sub BackSidePlacketClosure(ByVal BSideWaist As Point2d, ByVal BSideHip As Point2d)
        Dim dpP0 As Point2d
        Dim dSides As Double = 2
        If udtSetting.CbDrop <> udtSetting.SsDrop Or udtStyle.HemlineSweep = 2 Then
            'case outer extension zipper
            Locate(BSideWaist, BSideHip, dSides, SsTopPt)
            LinePt(BSideWaist, SsTopPt, dSides, gdRAngle, SsTopPt)
        Else
            SsTopPt.X = BSideWaist.X + dSides
            SsTopPt.Y = BSideWaist.Y
        End If

        If udtStyle.HemlineSweep = 2 Then
            'back leg
            Locate(BSideHip, BSideWaist, dSides, dpP0)
            LinePt(BSideHip, dpP0, dSides, -gdRAngle, dpP0)
        Else
            dpP0.X = BSideHip.X + dSides
            dpP0.Y = BSideHip.Y
        End If

        'back side
        Dim dpCenterPt As Point2d
        ' The arc centre sits 0.25 above the strip's hip corner; it is used only for the WaistFit
        ' 1 arc.
        dpCenterPt.X = BSideHip.X + dSides
        dpCenterPt.Y = BSideHip.Y + 0.25

        AddLineBP(SsTopPt, BSideWaist)
        Select Case udtStyle.WaistFit
            Case 1
                Select Case udtStyle.HemlineSweep
                    Case 2
                        AddLineBP(SsTopPt, dpP0)
                    Case Else
                        AddArcBP(SsTopPt, dpCenterPt, dpP0)
                End Select
            Case Else
                AddLineBP(SsTopPt, dpP0)
        End Select

        'back leg to hip

        AddLineBP(BSideHip, dpP0)
    End Sub
    ''' <summary>
    ''' Front side-seam placket: a strip dPlacketLength wide past the side from waist to hem, with a
    ''' centre marking and a hem finish that depends on style. Example: ButtonWidth 0.5 and SeamAll
    ''' 0.625 give 2.
    ''' </summary>
    Friend Sub FrontSideseamPlacket(ByVal FSideWaist As Point2d, ByVal FSideHem As Point2d)
        Dim dpWaistPt As Point2d
        Dim dPlacketLength As Double = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
        Dim dpHemPt As Point2d

        ' HemAllowance is SeamAll when a hemline treatment is set (PantsHemline for pants,
        ' HemlineTreatment otherwise), and HemWidth when none is set.
        Select Case giGarmentType
            Case GarmentTypeConstants.Pants
                If udtStyle.PantsHemline > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

        End Select
        'draw front extended side seam
        dpWaistPt.X = FSideWaist.X - dPlacketLength
        dpWaistPt.Y = FSideWaist.Y
        ' The strip's waist edge is drawn for LWaist 1 or 13 and for every skirt.
        Select Case udtStyle.LWaist
            Case 1, 13
                AddLineBP(dpWaistPt, FSideWaist)
        End Select
        If giGarmentType = GarmentTypeConstants.Skirt Then
            AddLineBP(dpWaistPt, FSideWaist)
        End If
        ' The hem corner is set off the side-seam direction so the strip follows a sloped side.
        Locate(FSideHem, FSideWaist, dPlacketLength, dpHemPt)
        LinePt(FSideHem, dpHemPt, dPlacketLength, gdRAngle, dpHemPt)
        AddLineBP(dpWaistPt, dpHemPt)
        dpP0.X = FSideWaist.X - dPlacketLength / 2
        dpP0.Y = FSideWaist.Y
        LocateMid(FSideHem, dpHemPt, dpP1)
        DrawMarkings(dpP0, dpP1)

        Select Case udtStyleText.LStyle
            ' Briefs always close the strip at the hem.
            Case "Briefs"
                AddLineBP(FSideHem, dpHemPt)

            Case Else
                'draw the hemline
                If udtSetting.CfExtension <> 0 Or udtStyle.HemlineTreatment > 0 _
            Or udtStyle.HemlineSweep = 2 Then
                    AddLineBP(FSideHem, dpHemPt)
                End If

                ' A level hem with no centre extension and a positive SeamAll gets the hem
                ' allowance outline: an edge SeamAll past the strip, HemAllowance deep, and a
                ' bottom line back to the side. Example: FSideHem (9, 0), placket 2, SeamAll 0.625
                ' and HemWidth 1.5 put the corner at (6.375, −1.5).
                If udtSetting.CfExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
                    dpP0.X = FSideHem.X - dPlacketLength - udtSetting.SeamAll
                    dpP0.Y = FSideHem.Y
                    dpP1.X = FSideHem.X - dPlacketLength - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)

                    dpP0.X = FSideHem.X
                    dpP0.Y = FSideHem.Y - HemAllowance
                    dpP1.X = FSideHem.X - dPlacketLength - udtSetting.SeamAll
                    dpP1.Y = FSideHem.Y - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If

        End Select

    End Sub
    ''' <summary>
    ''' Back side-seam placket: the same strip in +X from the back side, waist to hem.
    ''' </summary>
    Friend Sub BackSideseamPlacket(ByVal BSideWaist As Point2d, ByVal BSideHem As Point2d)
        Dim dpWaistPt As Point2d
        Dim dPlacketLength As Double = udtSetting.ButtonWidth * 2 + 0.375 + udtSetting.SeamAll
        Dim dpHemPt As Point2d

        Select Case giGarmentType
            Case GarmentTypeConstants.Pants
                If udtStyle.PantsHemline > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

            Case Else
                If udtStyle.HemlineTreatment > 0 Then
                    HemAllowance = udtSetting.SeamAll
                Else
                    HemAllowance = udtSetting.HemWidth
                End If

        End Select

        'back extended side

        dpWaistPt.X = BSideWaist.X + dPlacketLength
        dpWaistPt.Y = BSideWaist.Y
        Locate(BSideHem, BSideWaist, dPlacketLength, dpHemPt)
        LinePt(BSideHem, dpHemPt, dPlacketLength, -gdRAngle, dpHemPt)
        Select Case udtStyle.LWaist
            Case 1, 13
                AddLineBP(dpWaistPt, BSideWaist)
        End Select
        If giGarmentType = GarmentTypeConstants.Skirt Then
            AddLineBP(dpWaistPt, BSideWaist)
        End If
        AddLineBP(dpWaistPt, dpHemPt)
        dpP0.X = BSideWaist.X + dPlacketLength / 2
        dpP0.Y = BSideWaist.Y
        LocateMid(BSideHem, dpHemPt, dpP1)
        DrawMarkings(dpP0, dpP1)

        If udtSetting.CbExtension <> 0 Or udtStyle.HemlineTreatment > 0 Or udtStyle.HemlineSweep = 2 Then
            AddLineBP(BSideHem, dpHemPt)
        End If

        ' Back hem allowance outline, mirrored. Example: BSideHem.X 9, placket 2 and SeamAll 0.625
        ' put the outer edge at X 11.625.
        If udtSetting.CbExtension = 0 And udtStyle.HemlineSweep = 1 And udtSetting.SeamAll > 0 Then
            dpP0.X = BSideHem.X + dPlacketLength + udtSetting.SeamAll
            dpP0.Y = BSideHem.Y
            dpP1.X = dpP0.X
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BSideHem.X
            dpP0.Y = BSideHem.Y - HemAllowance
            dpP1.X = BSideHem.X + dPlacketLength + udtSetting.SeamAll
            dpP1.Y = BSideHem.Y - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

    End Sub
    ''' <summary>
    ''' Side gusset: a triangle with its apex at the origin and a base 6 wide at HipDepth before
    ''' rescaling, drawn on StrapsLayer, labelled, seamed when SeamAll is positive, and then moved
    ''' by SeparatePieces.
    ''' </summary>
    Friend Sub DrawSideGusset()
        gActiveCAD.SetLayer(-1, StrapsLayer)
        gActiveCAD.SetColor(-1, colStraps)
        Dim dGussetWidth As Double = 6
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(dGussetWidth / 2)
        dpP1.Y = udtSetting.HipDepth
        dpP2.X = dGussetWidth / 2
        dpP2.Y = udtSetting.HipDepth
        ' Locate rescales each leg to HipDepth along its slope, so the base corners sit a little
        ' above HipDepth. Example: HipDepth 8 gives a leg direction of (−3, 8), about 8.54 long,
        ' so the corner lands near (−2.81, 7.49).
        Locate(dpP0, dpP1, udtSetting.HipDepth, dpP1)
        Locate(dpP0, dpP2, udtSetting.HipDepth, dpP2)
        AddLineBP(dpP0, dpP1)
        AddLineBP(dpP0, dpP2)
        AddLineBP(dpP1, dpP2)

        ' The label sits 0.5 left of the apex axis and 1 above the base.
        dpP0.X = -0.5
        dpP0.Y = dpP1.Y - 1
        gsPieceName = "Side Gusset"
        DrawText(dpP0, StrapsLayer)

        ' Seams are added only when SeamAll is positive.
        If udtSetting.SeamAll > 0 Then AddSeams(StrapsLayer, colStraps, True)

        ' Placement point for SeparatePieces. Pajamas use FinLength − 5, with X 15 for Puzzle and
        ' 10 otherwise; other garments use gdSideseam − 5 with X 10.
        Select Case giGarmentType

            Case GarmentTypeConstants.Pajamas
                If udtStyleText.LStyle = "Puzzle" Then
                    dpP0.X = 15
                    dpP0.Y = udtSetting.FinLength - 5
                Else
                    dpP0.X = 10
                    dpP0.Y = udtSetting.FinLength - 5
                End If

            Case Else
                dpP0.X = 10
                dpP0.Y = gdSideseam - 5

        End Select

        SeparatePieces(StrapsLayer, dpP0)

    End Sub

End Module
