''' <summary>
''' Draws flat waistband-style pattern pieces into the active CAD document as rectangles of lines
''' measured leftward (negative X) from a centre-front edge at X = 0: ribbing, folded and elastic
''' waistbands, stretch yokes, belt loops and a skirt fly extension. Most routines follow one order:
''' set layer and colour on gActiveCAD, draw the outline and markings, draw the piece name, add seam
''' allowance when udtSetting.SeamAll &gt; 0, then call SeparatePieces with an offset held in dpP0.
''' The points dpP0, dpP1 and dpP2 are shared scratch values that every routine overwrites.
''' FExtension and BExtension are filled by WaistbandExtensions and read by the band routines that
''' call it. Because these points are shared, whatever dpP0 holds when SeparatePieces runs is the
''' offset it receives, so a garment type with no placement case passes the last point set earlier.
''' </summary>
Module modWaistbands
    ''' <summary>
    ''' Scratch endpoints reused by every drawing step; each step sets all the fields it passes, and
    ''' a routine may read a value an earlier step left behind, as the Snap Back CF text does with
    ''' dpP0.X.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    ''' <summary>
    ''' Extra band length past centre front (FExtension) or past the back end (BExtension), in the
    ''' same units as the waist lengths; set by WaistbandExtensions and kept between calls.
    ''' </summary>
    Dim FExtension As Double
    Dim BExtension As Double
    ''' <summary>
    ''' Result of gActiveCAD.Last, true when a handle to the most recently added entity was
    ''' obtained.
    ''' </summary>
    Dim bReturnVal As Boolean

    ''' <summary>
    ''' Builds a plain rectangle (2 × WaistbandWidth high) on layer 135 with no notches or closure
    ''' extensions, so garment style and closure do not change its outline.
    ''' </summary>
    Friend Sub RibbingWaistband()
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        ' The back waist is shortened to 80 % before doubling for both sides; e.g. F = 7, B = 8
        ' gives (7 + 6.4) × 2 = 26.8.
        Dim LineLength As Double = (gdFWaistLength + (gdBWaistLength * 0.8)) * 2

        ' Four separate lines form the rectangle: left end at -LineLength, right end at X = 0,
        ' then bottom and top edges spanning the full length.
        dpP0.X = -LineLength
        dpP0.Y = 0
        dpP1.X = -LineLength
        dpP1.Y = (udtSetting.WaistbandWidth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -LineLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -LineLength
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = 0
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        'Cutting line
        'setting seam allowance
        'add seam allowance
        If udtSetting.SeamAll > 0 Then
            ' Seam allowance is added only after the outline is complete, since AddSeams works
            ' from the entities already on layer 135.
            AddSeams(135, colWaistband, False)
        End If

        'Display text
        dpP0.X = -(LineLength - 4)
        ' Label sits 4 units in from the left end and 1 unit below the top edge.
        dpP0.Y = (udtSetting.WaistbandWidth * 2) - 1
        gsPieceName = "Ribbing Waistband"
        DrawText(dpP0, 135)

        'Separate pieces
        Select Case giGarmentType
            Case 11 'Short/Tailored Shorts
                dpP0.X = 0
                dpP0.Y = gdSideseam + (udtSetting.WaistbandWidth * 2)
            Case 6  'Pants/Slacks
                dpP0.X = 0
                dpP0.Y = gdSideseam + 7
            Case 8  'Skirts
                dpP0.X = 0
                dpP0.Y = 5
        End Select

        SeparatePieces(135, dpP0)
        'Completed Ribbing Waistband


    End Sub
    ''' <summary>
    ''' Draws a fold-over waistband whose unfolded height is 2 × WaistbandWidth, with the fold line
    ''' at mid-height, balance notches and closure lines chosen by garment type and then by closure
    ''' style in udtStyle.LClosure. Example with F = 7, B = 8: full band 2 × (7 + 8) = 30 long, so
    ''' the centre-back notch is at -15 and the opposite end at -30 before any extension.
    ''' </summary>
    Friend Sub PantWaistband()

        'Select WB layer
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        'Center Front 
        'CF always at O
        'Draw line
        WaistbandExtensions(FExtension, BExtension)

        'Draw line CF to CB
        dpP0.X = FExtension
        ' Bottom edge runs from FExtension past CF to the far end plus BExtension; e.g. pants (F
        ' ext 0, B ext 2) with F = 7, B = 8 give X from 0 to -32.
        dpP0.Y = 0
        dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Store eHandle0 for Line2
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only a successful Last call yields a valid handle; the do-not-copy flag is attached to
        ' the bottom edge just drawn.
        If bReturnVal = True Then 'mark added line to do not copy
            SetDoNotCopyXData(glEHandle0)
        End If

        'Draw line CF to CB
        dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
        dpP0.Y = udtSetting.WaistbandWidth * 2
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth * 2
        AddLineBP(dpP0, dpP1)

        'Add folds
        dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
        ' Fold marking at exactly half the band height, where the band is folded over.
        dpP0.Y = udtSetting.WaistbandWidth
        dpP1.X = FExtension
        dpP1.Y = udtSetting.WaistbandWidth
        DrawMarkings(dpP0, dpP1)

        ' Pants (type 1) use fixed pants notches; every other type picks its markings from the
        ' closure style.
        Select Case giGarmentType
            Case 1 'Pants
                FExtension = 0
                ' Short notches (0.25 high) one back-waist length in from each end; with F = 7, B
                ' = 8 they fall at -8 and -22.
                dpP0.X = -gdBWaistLength
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 0.25
                DrawNotch(dpP0, dpP1)

                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                dpP1.Y = 0.25
                DrawNotch(dpP0, dpP1)

                'Center back of printed pattern
                dpP0.X = -(gdFWaistLength + gdBWaistLength)
                dpP0.Y = 0
                dpP1.X = -(gdFWaistLength + gdBWaistLength)
                dpP1.Y = (udtSetting.WaistbandWidth * 2)
                DrawNotch(dpP0, dpP1)

                'Center Front 
                'CF always at O
                dpP0.X = 0
                dpP0.Y = (udtSetting.WaistbandWidth * 2)
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                'CFW text
                dpP0.X = -0.125
                dpP0.Y = udtSetting.WaistbandWidth + 0.25
                DrawCBText(dpP0)

                'Center Back clsosure line of Separated Fly Pants
                dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                dpP0.Y = 0
                dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                dpP1.Y = (udtSetting.WaistbandWidth * 2)
                DrawCB(dpP0, dpP1)

                'CB 
                dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
                dpP0.Y = 0
                dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
                dpP1.Y = (udtSetting.WaistbandWidth * 2)
                AddLineBP(dpP0, dpP1)

            Case Else
                Select Case udtStyle.LClosure
                    Case 0  'Snap front
                        ' Snap front places notches one back-waist length from each end and closes
                        ' the band at exactly -2(F + B); for slacks and skirts both extensions are
                        ' 0 here, so the edges end on these lines.
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        'Center back of printed pattern
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        DrawNotch(dpP0, dpP1)

                        'Center Front 
                        'CF always at O
                        dpP0.X = 0
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        'CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case 1  'Snap Back
                        ' Snap Back measures notches from the front waist length instead, e.g. -7
                        ' and -23 for F = 7, B = 8.
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        'Center back of printed pattern
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        DrawNotch(dpP0, dpP1)

                        'Center Front 
                        dpP0.X = FExtension
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)


                        'cutting line CF waist
                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        'CFW text
                        dpP0.X = -0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)

                        'CB left side

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 + BExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        'CB right side
                        'cutting line CF waist
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCF(dpP0, dpP1)

                        'CFW text
                        dpP0.X = dpP0.X + 0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)

                    Case 2  'Zipper Front
                        ' Zipper front uses front-waist notches and, for slacks and skirts,
                        ' FExtension = 2, so the band reaches 2 units past the CF marked at 0.
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdFWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        'Center back of printed pattern
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        DrawNotch(dpP0, dpP1)

                        'Center Front 
                        dpP0.X = FExtension
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)


                        'cutting line CF waist
                        dpP0.X = 0
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        'CFW text
                        dpP0.X = -0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)

                        'CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case 3  'Zipper in CB
                        ' Zipper in CB keeps CF closed at 0 and adds the overlap at the back: end
                        ' line at -(BExtension + 2(F + B)), with the CB cut marked at -2(F + B).
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        'Center back of printed pattern
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        DrawNotch(dpP0, dpP1)

                        'draw center front line
                        dpP0.X = 0
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        'CB left side
                        dpP0.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
                        dpP0.Y = 0
                        dpP1.X = -(BExtension + ((gdFWaistLength + gdBWaistLength) * 2))
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        'cutting line CB
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCB(dpP0, dpP1)

                        'CFW text
                        dpP0.X = -0.125
                        dpP0.Y = udtSetting.WaistbandWidth + 0.25
                        DrawCBText(dpP0)


                    Case Else
                        'this includes 9=Snap Center Front and 10=Zipper Center Front
                        dpP0.X = -gdFWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdFWaistLength
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2 - gdBWaistLength)
                        dpP1.Y = 0.25
                        DrawNotch(dpP0, dpP1)

                        'Center back of printed pattern
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = 0
                        dpP1.X = -(gdFWaistLength + gdBWaistLength)
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        DrawNotch(dpP0, dpP1)

                        'Center Front 
                        dpP0.X = FExtension
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)


                        'cutting line CF waist
                        dpP0.X = 0
                        ' This CF mark runs SeamAll beyond both long edges so it stays visible
                        ' through the seam allowance.
                        dpP0.Y = (udtSetting.WaistbandWidth * 2) + udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = -udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)

                        'CFW text
                        dpP0.X = -0.125
                        dpP0.Y = 0.125
                        DrawCFText(dpP0)

                        'CB 
                        dpP0.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP0.Y = 0
                        dpP1.X = -((gdFWaistLength + gdBWaistLength) * 2)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                End Select


        End Select

        'Cutting line
        'setting seam allowance
        'add seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(135, colWaistband, False)
        End If

        'Display text
        dpP0.X = -4
        ' Label sits on the fold line, 4 units in from CF.
        dpP0.Y = (udtSetting.WaistbandWidth)
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        'Separate pieces
        Select Case giGarmentType
            ' For pants only the "Fitting Pants" style sets an offset; other pants styles leave
            ' dpP0 at the label point.
            Case 1 'pants
                Select Case udtStyleText.UStyle
                    Case "Fitting Pants"
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 7
                End Select

            Case 6 'Slacks
                dpP0.X = 0
                dpP0.Y = gdSideseam + 7
            Case 8 'Skirts
                Select Case udtStyleText.LStyle
                    Case "Circle"
                        ' Circle skirts push the band further right for circle types 3 and 4
                        ' (FinLength + 10 and + 20) than for the rest (+ 5).
                        Select Case udtStyle.CircleType
                            Case 3
                                dpP0.X = udtSetting.FinLength + 10
                            Case 4
                                dpP0.X = udtSetting.FinLength + 20
                            Case Else
                                dpP0.X = udtSetting.FinLength + 5
                        End Select
                        dpP0.Y = udtSetting.FinLength + 7

                    Case "Slash Waist"
                        dpP0.X = udtMeas.WaistCir + 15
                        dpP0.Y = -(udtSetting.FinLength + 10)

                    Case "Handkerchief"
                        dpP0.X = udtMeas.WaistCir
                        dpP0.Y = udtSetting.FinLength / 3

                    Case Else
                        dpP0.X = 5
                        dpP0.Y = 3
                End Select


        End Select
        SeparatePieces(135, dpP0)

    End Sub

    ''' <summary>
    ''' Draws an elastic-casing waistband whose length and height depend on garment type: shorts
    ''' (11) use only the front waist length with a fixed fold width of 2, slacks (6) use the full
    ''' 2(F + B) with 2 × WaistbandWidth height. Any other garment type leaves LineLength and
    ''' FoldWidth at 0 and draws no outline.
    ''' </summary>
    Friend Sub ElasticWaistband()
        Dim LineLength As Double
        Dim FoldWidth As Double

        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        ' Sets the module extensions before the outline is drawn; both feed endpoints below.
        WaistbandExtensions(FExtension, BExtension)

        Select Case giGarmentType
            Case 11 'Short
                LineLength = gdFWaistLength
                FoldWidth = 2
            Case 6  'Pants/Slacks
                LineLength = (gdFWaistLength + gdBWaistLength) * 2
        End Select

        Select Case giGarmentType
            Case 11 'Short
                ' Short band: left end at -F, CF mark 0 at X = 0 extended by SeamAll past each
                ' edge, and top/bottom edges that start at FExtension.
                dpP0.X = -LineLength
                dpP0.Y = 0
                dpP1.X = -LineLength
                dpP1.Y = FoldWidth
                AddLineBP(dpP0, dpP1)

                'cutting line CF waist

                dpP0.X = 0
                dpP0.Y = FoldWidth + udtSetting.SeamAll
                dpP1.X = 0
                dpP1.Y = -udtSetting.SeamAll
                DrawCF(dpP0, dpP1)

                'Center Front 
                'CF always at O
                'Draw line 
                dpP0.X = FExtension
                dpP0.Y = 0
                dpP1.X = -LineLength
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = -LineLength
                dpP0.Y = FoldWidth
                dpP1.X = FExtension
                dpP1.Y = FoldWidth
                AddLineBP(dpP0, dpP1)

            Case 6 'Pants/Slacks
                ' Slacks: the closure decides where the CF end and the overlap fall; closures
                ' outside 0, 2, 3, 4, 9 and 10 draw nothing.
                Select Case udtStyle.LClosure
                    Case 0  'Snap front
                        ' Snap front: both extensions are 0 for slacks, so the edges start at X =
                        ' 0 and meet the CF line.
                        dpP0.X = -LineLength
                        dpP0.Y = 0
                        dpP1.X = -LineLength
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        AddLineBP(dpP0, dpP1)

                        'Center Front 
                        'CF always at O 
                        dpP0.X = 0
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        'Center Front 
                        'CF always at O
                        'Draw line
                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -LineLength
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -LineLength
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case 3  'Zipper in CB
                        ' Zipper in CB: the CB cut is marked at -LineLength and the outline
                        ' continues BExtension further, so e.g. LineLength 30 with BExtension 2
                        ' ends at -32.
                        dpP0.X = -LineLength
                        dpP0.Y = 0
                        dpP1.X = -LineLength
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        DrawCB(dpP0, dpP1)

                        dpP0.X = -(LineLength + BExtension)
                        dpP0.Y = 0
                        dpP1.X = -(LineLength + BExtension)
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                        'Center Front 
                        'CF always at O 
                        'Draw line
                        dpP0.X = 0
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(LineLength + BExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(LineLength + BExtension)
                        dpP0.Y = udtSetting.WaistbandWidth * 2
                        dpP1.X = 0
                        dpP1.Y = udtSetting.WaistbandWidth * 2
                        AddLineBP(dpP0, dpP1)

                    Case 4  'Zipper front
                        ' Closure 4 gets FExtension = 2, but here it is added at the far end of
                        ' the band, -(LineLength + FExtension), not past CF.
                        dpP0.X = -LineLength
                        dpP0.Y = 0
                        dpP1.X = -LineLength
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        DrawCB(dpP0, dpP1)

                        'Center Front 
                        'CF always at O
                        dpP0.X = 0
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        'Center FrontCF always at O
                        dpP0.X = 0
                        dpP0.Y = 0
                        dpP1.X = -(LineLength + FExtension)
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(LineLength + FExtension)
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -(LineLength + FExtension)
                        dpP0.Y = 0
                        dpP1.X = -(LineLength + FExtension)
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        AddLineBP(dpP0, dpP1)

                    Case 2, 9, 10 'Zipper front, snap CF, zipper CF
                        dpP0.X = -LineLength
                        dpP0.Y = 0
                        dpP1.X = -LineLength
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        AddLineBP(dpP0, dpP1)

                        'Center Front 
                        'CF always at O
                        dpP0.X = 0
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = 0
                        dpP1.Y = 0
                        DrawCF(dpP0, dpP1)

                        'Center Front 
                        'CF always at O
                        'Draw line
                        dpP0.X = FExtension
                        dpP0.Y = 0
                        dpP1.X = -LineLength
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = -LineLength
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = FExtension
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        AddLineBP(dpP0, dpP1)

                        dpP0.X = FExtension
                        dpP0.Y = (udtSetting.WaistbandWidth * 2)
                        dpP1.X = FExtension
                        dpP1.Y = 0
                        AddLineBP(dpP0, dpP1)
                End Select

        End Select

        'Cutting line
        'setting seam allowance
        'add seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(135, colWaistband, False)
        End If

        'Display text
        dpP0.X = -(LineLength - 4)
        dpP0.Y = (udtSetting.WaistbandWidth * 2) - 1
        gsPieceName = "Waistband"
        DrawText(dpP0, 135)

        'Separate pieces
        Select Case giGarmentType
            ' Only slacks are separated here; shorts keep the band where it was drawn.
            Case 6 'Slacks

                Select Case udtStyleText.LStyle
                    Case "Classic"
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 5 + 2 '7
                        SeparatePieces(135, dpP0)

                    Case Else
                        ' Non-Classic slacks also get a separate back band on layer 136; that
                        ' routine overwrites the shared dpP0, so the offset must be set again
                        ' after it returns.
                        ElasticBackWaistband()
                        dpP0.X = 0
                        dpP0.Y = gdSideseam + 5 + 2 '7
                        SeparatePieces(135, dpP0)
                End Select

        End Select


    End Sub

    ''' <summary>
    ''' Draws the back elastic band on layer 136 with its own colour, one back-waist length long, so
    ''' it can be separated independently of the layer 135 front band.
    ''' </summary>
    Friend Sub ElasticBackWaistband()

        gActiveCAD.SetLayer(-1, 136)
        gActiveCAD.SetColor(-1, colBWaistband)


        ' Recomputed here because the back band uses BExtension for the CB zipper overlap.
        WaistbandExtensions(FExtension, BExtension)
        Select Case udtStyle.LClosure
            Case 3 'Zipper CB

                ' With a CB zipper the band is B + BExtension long; the CB cut at -B is drawn
                ' extending SeamAll past both edges.
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = (udtSetting.WaistbandWidth * 2)
                AddLineBP(dpP0, dpP1)

                'Cutting line CB
                dpP0.X = -gdBWaistLength
                dpP0.Y = -udtSetting.SeamAll
                dpP1.X = -gdBWaistLength
                dpP1.Y = (udtSetting.WaistbandWidth * 2) + udtSetting.SeamAll
                DrawCB(dpP0, dpP1)

                'Center Front
                dpP0.X = -(gdBWaistLength + BExtension)
                dpP0.Y = (udtSetting.WaistbandWidth * 2)
                dpP1.X = 0
                dpP1.Y = (udtSetting.WaistbandWidth * 2)
                AddLineBP(dpP0, dpP1)

                'Center Back
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -(gdBWaistLength + BExtension)
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = (udtSetting.WaistbandWidth * 2)
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case Else
                'Pattern piece
                Select Case giGarmentType
                    ' Only pants get a left end line here; for other types this closure draws the
                    ' top, bottom and right edges only.
                    Case 6  'pants
                        dpP0.X = -gdBWaistLength
                        dpP0.Y = 0
                        dpP1.X = -gdBWaistLength
                        dpP1.Y = (udtSetting.WaistbandWidth * 2)
                        AddLineBP(dpP0, dpP1)
                End Select

                dpP0.X = -gdBWaistLength
                dpP0.Y = (udtSetting.WaistbandWidth * 2)
                dpP1.X = 0
                dpP1.Y = (udtSetting.WaistbandWidth * 2)
                AddLineBP(dpP0, dpP1)


                'Center Back
                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = -gdBWaistLength
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)


                'Center Front
                dpP0.X = 0
                dpP0.Y = (udtSetting.WaistbandWidth * 2)
                dpP1.X = 0
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

        End Select


        'Display text
        dpP0.X = -(gdBWaistLength - 4)
        dpP0.Y = (udtSetting.WaistbandWidth * 2) - 1
        gsPieceName = "Waistband"
        DrawText(dpP0, 136)

        'Add seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(136, colBWaistband, False)
        End If

        Select Case giGarmentType
            Case 6  'pants
                ' Offset uses the body width and side seam; for garment types other than 6 dpP0
                ' still holds the label position when SeparatePieces runs.
                dpP0.X = -(gdBodyWidth - 3)
                dpP0.Y = gdSideseam + 5
        End Select


        SeparatePieces(136, dpP0)


    End Sub
    ''' <summary>
    ''' Both parameters are ByRef and shadow the module fields of the same names; callers pass the
    ''' module fields, so results land there. Pants: front 0, back 2. Slacks and skirts by closure:
    ''' snap front 0/0, closures 2 and 4 give front 2/back 0, all other closures 0/2. For any other
    ''' garment type the values passed in are left unchanged.
    ''' </summary>
    Friend Sub WaistbandExtensions(ByRef FExtension As Double, ByRef BExtension As Double)

        Select Case giGarmentType
            Case 1 'Pants
                FExtension = 0
                BExtension = 2
            Case 6, 8 'Slacks, Skirts
                Select Case udtStyle.LClosure
                    Case 0 '"Snap Front"
                        FExtension = 0
                        BExtension = 0
                    Case 2, 4 '"Zipper in the Front:  "
                        FExtension = 2
                        BExtension = 0
                    Case Else 'SnapBack, zipper in the back; Zipper in back
                        FExtension = 0
                        BExtension = 2
                End Select

        End Select

        ' Applied after the garment-type rules, so "Running Shorts" gets no extension whatever its
        ' garment type or closure.
        Select Case udtStyleText.LStyle
            Case "Running Shorts"
                FExtension = 0
                BExtension = 0

        End Select

    End Sub

    ''' <summary>
    ''' Draws the front stretch yoke as half a piece meant to be cut on a fold: F + B long and 2 ×
    ''' LYokeDepth high, with the left edge drawn only as a fold/cut mark and tagged as a mirror
    ''' line.
    ''' </summary>
    Friend Sub StretchYokeFront()
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)

        Dim ExtLineLength As Double = gdFWaistLength + gdBWaistLength
        'end of fold line
        FExtension = 0

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -(ExtLineLength)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'cutting line CB
        dpP0.X = -(ExtLineLength)
        ' The fold mark runs SeamAll past the top and bottom edges so it reaches the seam
        ' allowance outline.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -(ExtLineLength)
        dpP1.Y = (udtSetting.LYokeDepth * 2) + udtSetting.SeamAll
        DrawCF(dpP0, dpP1)

        'store entity for creating mirror
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Mirror-line XData is attached only when Last returned a handle to the fold mark just
        ' drawn.
        If bReturnVal Then
            'add mirror line to entity xdata
            SetMirrorLineXData(glEHandle0)
        End If

        'Display text
        dpP0.X = -(ExtLineLength - 0.25)
        ' Fold text sits 0.25 inside the fold edge at mid-height, rotated by gdRAngle to run along
        ' the vertical fold.
        dpP0.Y = udtSetting.LYokeDepth
        DrawPlaceOnFoldText(dpP0, gdRAngle)

        dpP0.X = -ExtLineLength
        dpP0.Y = (udtSetting.LYokeDepth * 2)
        dpP1.X = 0
        dpP1.Y = (udtSetting.LYokeDepth * 2)
        AddLineBP(dpP0, dpP1)

        'Pattern piece
        dpP0.X = 0
        dpP0.Y = (udtSetting.LYokeDepth * 2)
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Display text
        dpP0.X = -(ExtLineLength - 4)
        dpP0.Y = (udtSetting.LYokeDepth * 2) - 1
        gsPieceName = "Stretch Yoke on fold from stretch fabric"
        DrawText(dpP0, 135)

        'add seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(135, colWaistband, False)
        End If

        Select Case giGarmentType
            ' Skirts use a small fixed offset; slacks clear the side seam by 7.
            Case 6  'Pants/Slacks
                dpP0.X = 0
                dpP0.Y = gdSideseam + 7
            Case 8  'Skirts
                dpP0.X = 0
                dpP0.Y = 2
        End Select

        SeparatePieces(135, dpP0)

    End Sub
    ''' <summary>
    ''' Draws the back yoke as a closed rectangle B long and 2 × LYokeDepth high on layer 136, with
    ''' no fold or closure markings.
    ''' </summary>
    Friend Sub StretchYokeBack()

        gActiveCAD.SetLayer(-1, 136)
        gActiveCAD.SetColor(-1, colBWaistband)


        'Pattern piece
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength
        dpP0.Y = 0
        dpP1.X = -gdBWaistLength
        dpP1.Y = (udtSetting.LYokeDepth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = -gdBWaistLength
        dpP0.Y = (udtSetting.LYokeDepth * 2)
        dpP1.X = 0
        dpP1.Y = (udtSetting.LYokeDepth * 2)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = (udtSetting.LYokeDepth * 2)
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        'Display text
        dpP0.X = -(gdBWaistLength - 4)
        dpP0.Y = (udtSetting.LYokeDepth * 2) - 1
        gsPieceName = "Yoke Back"
        DrawText(dpP0, 136)

        'add seam allowance
        If udtSetting.SeamAll > 0 Then
            AddSeams(136, colBWaistband, False)
        End If

        Select Case giGarmentType
            Case 6  'Pants/Slacks
                ' Offset to the left by a quarter of the hip circumference plus the yoke height;
                ' other garment types pass the label point left in dpP0.
                dpP0.X = -((udtMeas.HipCir / 4) + (udtSetting.LYokeDepth * 2))
                dpP0.Y = gdSideseam + 5
        End Select

        SeparatePieces(136, dpP0)

    End Sub
    ''' <summary>
    ''' Draws one strip that is folded into seven belt loops, with six fold markings dividing it
    ''' into equal parts. Example: WaistbandWidth 1.5 and SeamAll 0.5 give a strip 1 + 1 = 2 high
    ''' and (1.5 + 0.5 + 1) × 7 = 21 long, so each loop is 3 and folds fall at 3, 6, 9, 12, 15 and
    ''' 18.
    ''' </summary>
    Friend Sub BeltLoops()
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)

        ' Strip height is 1 plus seam allowance on both long sides.
        Dim lineAllow As Double = 1 + udtSetting.SeamAll * 2
        ' Each loop covers the band width plus 0.5 ease plus seam allowance at both ends, repeated
        ' for seven loops.
        Dim LineLength As Double = (udtSetting.WaistbandWidth + 0.5 + udtSetting.SeamAll * 2) * 7
        Dim Spaces As Double
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = lineAllow
        AddLineBP(dpP0, dpP1)

        'Get the eHandle of last added entity (line)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        ' Only the first end line of the strip is flagged do-not-copy, and only when a handle was
        ' obtained.
        If bReturnVal = True Then 'mark added line to do not copy
            SetDoNotCopyXData(glEHandle0)
        End If

        dpP0.X = LineLength
        dpP0.Y = 0
        dpP1.X = LineLength
        dpP1.Y = (lineAllow)
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = LineLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        dpP0.X = 0
        dpP0.Y = lineAllow
        dpP1.X = LineLength
        dpP1.Y = lineAllow
        AddLineBP(dpP0, dpP1)

        'Draw the folds for the strap
        Spaces = LineLength / 7
        Dim i As Integer
        Dim FoldX As Double

        FoldX = Spaces
        ' Six markings (i = 0 to 5) split the strip into seven equal lengths; the ends of the
        ' strip are not marked.
        For i = 0 To 5
            dpP0.X = FoldX
            dpP0.Y = lineAllow
            dpP1.X = FoldX
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)
            FoldX = FoldX + Spaces
        Next

        'Display text
        dpP0.X = 1
        dpP0.Y = lineAllow * 0.6
        gsPieceName = "Belt Loops"
        DrawText(dpP0, 143)
        Select Case giGarmentType
            ' Types 5 and 6 place the strip by the waist lengths and side seam; "Dojo Pants" use a
            ' fixed gap of 8 instead of five band widths.
            Case 5, 6 'pants, slacks
                Select Case udtStyleText.LStyle
                    Case "Dojo Pants"
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = gdSideseam + 8

                    Case Else
                        dpP0.X = -(gdFWaistLength + gdBWaistLength)
                        dpP0.Y = gdSideseam + (udtSetting.WaistbandWidth * 5)

                End Select
            Case 8 'skirts

                ' Skirts place the strip a full band length left and above the finished length
                ' plus five band widths.
                dpP0.X = -(gdFWaistLength + gdBWaistLength) * 2
                dpP0.Y = udtSetting.FinLength + (udtSetting.WaistbandWidth * 5)

        End Select

        SeparatePieces(143, dpP0)

    End Sub
    ''' <summary>
    ''' Draws a cut-on fly extension beside the given centre-front waist point on the front layer
    ''' 108: 1.5 wide and 7 deep, straight for 6 then curving back to CF. Example with CfWaistPt (0,
    ''' 0): top line to (1.5, 0), straight down to (1.5, -6), arc points (0.25, -7) and (0, -7).
    ''' </summary>
    Friend Sub SkirtCutOnFlyFront(ByVal CfWaistPt As Point2d)
        'Draw fly front if not generating PDF
        'if generating PDF it is done in the pant module
        gActiveCAD.SetLayer(-1, 108)
        gActiveCAD.SetColor(-1, colLFront)

        Dim FlyX As Double = 1.5
        Dim FlyY As Double = 7

        dpP1.X = CfWaistPt.X + FlyX
        dpP1.Y = CfWaistPt.Y
        ' Top edge starts at the passed CF point itself; dpP0 is not used for this first line.
        AddLineBP(CfWaistPt, dpP1)

        'CF Straight
        dpP0.X = CfWaistPt.X + FlyX
        dpP0.Y = CfWaistPt.Y
        dpP1.X = CfWaistPt.X + FlyX
        dpP1.Y = CfWaistPt.Y - (FlyY - 1)
        AddLineBP(dpP0, dpP1)
        'CF Curve
        dpP0.X = CfWaistPt.X + FlyX
        dpP0.Y = CfWaistPt.Y - (FlyY - 1)
        dpP1.X = CfWaistPt.X + 0.25
        dpP1.Y = CfWaistPt.Y - FlyY
        dpP2.X = CfWaistPt.X
        dpP2.Y = CfWaistPt.Y - FlyY
        ' AddArcBP receives the straight-edge end, an intermediate point 0.25 from CF and the CF
        ' end point, closing the extension one unit below the straight part.
        AddArcBP(dpP0, dpP1, dpP2)
        ' Marks the point where the fly curve meets centre front, 7 below the waist.
        CircleMarking(dpP2)

    End Sub

End Module
