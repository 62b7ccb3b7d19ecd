Module modNecklineClosuresFront

    ''' <summary>
    ''' dpP0 and dpP1 are module-level scratch points shared by every sub here; whatever one call
    ''' leaves in them is still there when the next call starts.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private bReturnVal As Boolean

    ''' <summary>
    ''' Draws the center front for the current neckline and closure on the given layer and color.
    ''' Garment type 10 gets a single line and returns early. Other types go through the closure
    ''' subs, then the optional box pleat.
    ''' </summary>
    Friend Sub DrawCenterFront(ByVal FinLength As Double, ByVal FExtension As Double, ByVal HemAllowance As Double, ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim CfNeckPt As Point2d
        Dim CfProLine As Point2d
        Dim CFWaistPt As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetCfNeckPoint(CfNeckPt)

        ' Only the listed necklines replace the neck point with gdpCfWaistPt; 41, 43 and 44 keep
        ' the point from GetCfNeckPoint.
        Select Case udtStyle.FNeckline
            '0     None selected: must select a neckline for pattern to advance
            '1     Baby Doll
            '2     Butterfly
            '3     Chimere
            '4     Crew
            '5     Cowl
            '6     Front High
            '7     Front Low
            '8     High, Square
            '9     Illusion Deep
            '10     Illusion High: Must select illusion comes no lower than selection for front neckline
            '11     Illusion Low: Must select illusion comes no lower than selection for front neckline
            '12     Illusion Medium: Must select illusion comes no lower than selection for front neckline
            '13     Jewel
            '14     Medium
            '15     Medium, Square
            '16     Off-the-Shoulder Top
            '17     Queen Anne
            '18     Scallop
            '19     Scoop
            '20     Semi-Scoop
            '21     Square
            '22     Strapless Top
            '23     Sweetheart
            '24     Tank
            '25     Turtleneck
            '26     V-Neck: V-Necklines selections outside of those listed above must be rejected since
            '       Since Version 8.0.  Reference to Module1, Sub Style, Subs
            '27     Wing
            '28     Wide V
            '29     Halter Top
            '30     (Not Used)
            '31     One Shoulder
            '32     One Shoulder V-Neck Deep
            '33     V-Neck
            '34     V-Neck Deep
            '35     Queen Anne Deep
            '36     Illusion Halter V-Neck -- (Two Mannequins or Sewer Picks)
            '37     Illusion High V-Neckline -- (Two Mannequins or Sewer Picks)
            '38     Illusion Queen Anne Deep -- (Two Mannequins with Sewer Pick)
            '39     Illusion V-Neck -- (Two Mannequins or Sewer Picks)
            '40     Queen Anne Halter
            '41     Illusion Queen Anne New Shape -- (Two Mannequins or Sewer Picks)
            '42     Queen Anne Wide Deep
            '43     (Not Used)
            '44     Illusion Wide V-Neck New Shape -- (Two Mannequins or Sewer Picks)
            '45     Chinese Collar
            '46     Surplice

            Case 35, 36, 37, 38, 39, 40, 42, 45
                ' Note change since Version 8.0 to Case 1 to Case 35
                'Neckline Case 36 to 45 1/16" from Waist Marking

                CfNeckPt.X = gdpCfWaistPt.X
                CfNeckPt.Y = gdpCfWaistPt.Y

        End Select

        CFWaistPt.X = 0#
        CFWaistPt.Y = FinLength

        ' CfProLine is what every closure sub receives as its CfHem argument: the hem end of the
        ' center front, the CF waist point (0, FinLength).
        CfProLine.X = CFWaistPt.X
        CfProLine.Y = CFWaistPt.Y

        ' gdCFLength is measured to (0, FinLength), so it does not depend on the closure drawn
        ' below.
        gdCFLength = LINELENGTH(CfNeckPt, CFWaistPt)


        Select Case giGarmentType       ' 5 Case --->          Start Case

            Case 10
                'The next generation of Pro version will be DXF so this must switch
                'to alternative to integrate with other CAD packages before arbitrarily 
                'switched by default.  Version 8.0
                '
                If udtStyle.BraClosure = 6 Then
                    'DXF only
                    dpP0.X = 0#
                    dpP0.Y = FinLength
                    Call AddLineBP(CfNeckPt, dpP0)
                Else
                    'Pro version use only
                    dpP0.X = 0#
                    ' The line is inset by SeamAll at both ends. Example: FinLength 18, SeamAll
                    ' 0.625, CfNeckPt.Y 2 gives a line from Y 17.375 to Y 2.625.
                    dpP0.Y = FinLength - udtSetting.SeamAll
                    dpP1.X = 0#
                    dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll

                    Call DrawCF(dpP0, dpP1)

                    ' SetMirrorLineXData runs only when Last returns True, so a failed lookup
                    ' leaves the line without mirror data.
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        Call SetMirrorLineXData(glEHandle0)
                    End If

                End If

                ' Leaving here means garment type 10 never reaches the box pleat drawing at the
                ' end.
                Exit Sub

            Case Else      ' 5 Select Case --->   Rest of Case

                Select Case udtStyle.UClosure
        '  1  Style: Closure: None selected
        '  2  Style: Closure: Single-breasted
        '  3  Style: Closure: Front zipper
        '  4  Style: Closure: Double zipper
        '  5  Style: Closure: Center back zipper
        '  6  Style: Side closure: Button Placket
        '  7  Style: Side closure: Hidden Placket
                    Case 0 'Closure: each is different
                        ' With no closure only necklines 33, 34 and 35 use the no-closure drawing;
                        ' every other neckline gets the plain line of the zipper drawing.
                        Select Case udtStyle.FNeckline
                            Case 33, 34, 35
                                Call DrawFrontNoClosure(FExtension, CfNeckPt, CfProLine, iLayerNum, LayerColor)
                            Case Else
                                Call DrawFrontZipperClosure(FExtension, CfNeckPt, CfProLine, HemAllowance, iLayerNum, LayerColor)
                        End Select
                    Case 1, 20
                        Call DrawSingleBreastedClosure(FExtension, CfNeckPt, CfProLine, HemAllowance, iLayerNum, LayerColor)
                    Case 2, 6, 7
                        Call DrawFrontZipperClosure(FExtension, CfNeckPt, CfProLine, HemAllowance, iLayerNum, LayerColor)
                    Case 21
                        Call DrawButtonPlacketClosure(FExtension, CfNeckPt, CfProLine, HemAllowance, iLayerNum, LayerColor)
                    Case 22
                        Call DrawHiddenPlacketClosure(FExtension, CfNeckPt, CfProLine, HemAllowance, iLayerNum, LayerColor)
                    ' Closures 3, 4, 5 and any value not listed draw no center front here; the box
                    ' pleat below is still drawn when set.
                    Case 3    'Center back closure ultimately switch from front
                    Case 4    'Double zipper: Change code to new neckline picture only Version 8.0
                    Case 5    'Center back zipper closure
                Case Else
                End Select
        End Select

        If udtStyle.CFBoxPleat = True Then
            Call DrawCenterFrontBoxPleat(FinLength, HemAllowance)
        End If

    End Sub

    ''' <summary>
    ''' Draws a button placket: center front, a fold marking at FExtension, the cut edge at three
    ''' times FExtension, the neck edge and the hem edge.
    ''' </summary>
    Friend Sub DrawButtonPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, _
                                        ByVal CfHem As Point2d, ByVal HemAllowance As Double, _
                                        ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim CollarExt As Double
        Dim dSeamExtension As Double

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)
        CollarExt = 0#

        GetExtensions(FExtension, CollarExt)

        DrawCF(CfNeckPt, CfHem)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        ' gdStartButton records the neck Y for button placement; DrawFrontZipperClosure never sets
        ' it, so a zipper front keeps whatever value was there before.
        gdStartButton = CfNeckPt.Y

        dpP0.X = 0#
        dpP0.Y = CfNeckPt.Y - 2

        Call DrawCFText(dpP0)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y
        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = CfNeckPt.Y - 2

        Call DrawFoldlineText(dpP0)

        ' The part beyond the fold is twice the extension wide. Example: FExtension 0.75 puts the
        ' fold at 0.75 and the cut edge at 2.25.
        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y

        Call AddLineBP(dpP0, dpP1)

        dpP1.X = FExtension * 3
        dpP1.Y = CfNeckPt.Y

        Call AddLineBP(CfNeckPt, dpP1)

        dpP0.X = FExtension * 3
        dpP0.Y = CfHem.Y

        Select Case udtStyle.HemShape
            'Start Case
            ' 0    None
            ' 1    With
            ' 2    Without
            ' 3    Rtw One Piece Lining
            ' 4    Rtw Two Piece Lining
            ' 5    Alter Shortening Up
            ' 6    New Shape
            ' 7    Not Used
            ' 8    Round
            ' 9    Rounded
            ' 10   One Piece Lining
            ' 11   Two Piece Lining
            ' 12   Advance for future

            Case 1 'New Shape
                ' Only HemShape 1 with treatment 0 can get a shaped hemline, and a Bodysuit still
                ' gets a straight one. A nonzero treatment or any other shape draws a straight
                ' edge.
                If udtStyle.HemlineTreatment = 0 Then
                    If udtStyleText.UStyle = "Bodysuit" Then
                        Call AddLineBP(dpP0, CfHem)
                    Else
                        Call DrawHemline(dpP0, CfHem)
                    End If
                Else '                  BIAS Hem Treatment
                    Call AddLineBP(dpP0, CfHem)
                End If
            Case Else
                Call AddLineBP(dpP0, CfHem)
        End Select

        If udtSetting.SeamAll > 0 Then  'other conditions
            If giGarmentType <> 5 Then
                If udtStyle.HemlineTreatment = 0 Then   'Hemline treatment FACING or understitching
                    If udtStyle.HemShape > 1 Then       'Hemshape IS NOT (w/ or w/o)
                        HemAllowance = udtSetting.SeamAll
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a hidden placket: center front, the FExtension edge, three placket lines sized from
    ''' the button width, and a zigzag neck edge joining them.
    ''' </summary>
    Friend Sub DrawHiddenPlacketClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, _
                                        ByVal HemAllowance As Double, ByVal iLayerNum As Integer, _
                                        ByVal LayerColor As Color)

        Dim FExtension2 As Double
        Dim dSeamExtension As Double


        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)

        ' FExtension2 is 0.25 below a 0.75 button width and 0.5 from 0.75 up; the two tests
        ' together cover every width.
        If udtSetting.ButtonWidth < 0.75 Then FExtension2 = 0.25

        If udtSetting.ButtonWidth >= 0.75 Then FExtension2 = 0.5

        Call DrawCF(CfHem, CfNeckPt)
        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y

        dpP0.X = -0.125
        dpP0.Y = CfNeckPt.Y - 1

        DrawCFText(dpP0)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y

        Select Case udtStyle.HemShape
            'Start Case
            ' 0    None
            ' 1    With
            ' 2    Without
            ' 3    Rtw One Piece Lining
            ' 4    Rtw Two Piece Lining
            ' 5    Alter Shortening Up
            ' 6    New Shape
            ' 7    Not Used
            ' 8    Round
            ' 9    Rounded
            ' 10   One Piece Lining
            ' 11   Two Piece Lining
            ' 12   Advance for future

            Case 1 'New Shape

                ' Garment type 5 always gets a straight hem edge here, whatever the treatment.
                If giGarmentType = 5 Then
                    Call AddLineBP(dpP0, CfHem)
                Else
                    ' This sub tests the text HemlineTreatment = "None", while
                    ' DrawButtonPlacketClosure tests the numeric HemlineTreatment = 0.
                    If udtStyleText.HemlineTreatment = "None" Then
                        Call DrawHemline(dpP0, CfHem)
                    Else
                        Call AddLineBP(dpP0, CfHem)
                    End If
                End If

            Case Else    '           Cases 2-12

                Call AddLineBP(dpP0, CfHem)
        End Select
        '==================================================================================
        'Add the placket piece
        '==================================================================================
        dpP0.X = udtSetting.ButtonWidth / 2 + FExtension2
        ' Placket lines sit at u, 3u and 5u - 1/8, where u = ButtonWidth / 2 + FExtension2.
        ' Example: ButtonWidth 1 gives u 1 and lines at 1, 3 and 4.875; ButtonWidth 0.5 gives u
        ' 0.5 and lines at 0.5, 1.5 and 2.375.
        dpP0.Y = CfHem.Y
        dpP1.X = udtSetting.ButtonWidth / 2 + FExtension2
        dpP1.Y = CfNeckPt.Y

        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 3
        dpP0.Y = CfHem.Y

        dpP1.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 3
        dpP1.Y = CfNeckPt.Y + 1 / 8

        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 5 - 1 / 8
        dpP0.Y = CfHem.Y

        dpP1.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 5 - 1 / 8
        dpP1.Y = CfNeckPt.Y

        Call DrawMarkings(dpP0, dpP1)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 1 / 8

        Call AddLineBP(dpP0, dpP1)

        ' The neck edge zigzags from CfNeckPt to u, then to 3u offset 1/8 in Y, back to 5u - 1/8,
        ' and ends at FExtension offset 1/8. These points match the ends of the placket lines and
        ' the FExtension edge.
        dpP1.X = udtSetting.ButtonWidth / 2 + FExtension2
        dpP1.Y = CfNeckPt.Y
        Call AddLineBP(CfNeckPt, dpP1)

        dpP0.X = udtSetting.ButtonWidth / 2 + FExtension2
        dpP0.Y = CfNeckPt.Y

        dpP1.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 3
        dpP1.Y = CfNeckPt.Y + 1 / 8

        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 3
        dpP0.Y = CfNeckPt.Y + 1 / 8

        dpP1.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 5 - 1 / 8
        dpP1.Y = CfNeckPt.Y

        Call AddLineBP(dpP0, dpP1)

        dpP0.X = (udtSetting.ButtonWidth / 2 + FExtension2) * 5 - 1 / 8
        dpP0.Y = CfNeckPt.Y

        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y + 1 / 8

        Call AddLineBP(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then
            If giGarmentType <> 5 Then
                If udtStyle.HemlineTreatment = 0 Then   'Hemline treatment FACING or understitching
                    Select Case udtStyle.HemShape   'Start Case
                        Case 1

                        Case Else

                    End Select  'End Case

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws the center front when there is no closure, choosing between a plain line, a DrawCF
    ''' line, a Scarf Wrap extension and fold text by style, component flag and neckline.
    ''' </summary>
    Friend Sub DrawFrontNoClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, ByVal CfHem As Point2d, _
                                  ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim HemAllowance As Double
        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        GetHemAllowance(HemAllowance)

        ' Each override writes the same SeamAll value, so their order does not matter; any one
        ' match replaces the allowance from GetHemAllowance.
        If giGarmentType = 12 Then HemAllowance = udtSetting.SeamAll

        If udtStyleText.UStyle = "Leotard" Then HemAllowance = udtSetting.SeamAll

        If udtStyleText.UStyle = "Bike Shirt" Then HemAllowance = udtSetting.SeamAll

        If udtStyleText.UStyle = "Sweatshirt" Then HemAllowance = udtSetting.SeamAll

        If udtStyleText.UStyle = "Sports Top" Then HemAllowance = udtSetting.SeamAll

        If udtStyle.HemShape = 2 Then HemAllowance = udtSetting.SeamAll

        If udtStyleText.UStyle = "Bodysuit" Then

            Call AddLineBP(CfHem, CfNeckPt)

            dpP0.X = -0.125
            ' The label goes at half the neck point's Y, midway between Y 0 and the neck; a neck Y
            ' of 8 puts it at 4.
            dpP0.Y = CfNeckPt.Y / 2

            Call DrawCFText(dpP0)

        Else    'Multiple STYLES - 1 of 2 *********************************************************************

            ' Under component flag 2 these necklines get a plain line; every other neckline gets
            ' DrawCF inset by SeamAll at both ends.
            If giComponentFlag = 2 Then
                '      Select Case NECKLINES (Instance #1 of n)
                Select Case udtStyle.FNeckline
                    Case 10, 11, 12, 21, 33, 36, 37, 38, 39, 42, 45
                        'Placement of zero on the string instead of folding the neck in half
                        'Once this is accomplished, attempt the waist link.
                        Call AddLineBP(CfNeckPt, CfHem)
                    Case Else
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y - udtSetting.SeamAll
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawCF(dpP0, dpP1)
                End Select

                dpP0.X = -0.125
                dpP0.Y = CfNeckPt.Y - 1

                Call DrawCFText(dpP0)

            Else
                If udtStyleText.UStyle = "Scarf Wrap" Then

                    ' this has been tested for a long time (since June 2013)

                    FExtension = 12
                    ' Scarf Wrap ignores the FExtension argument and uses a fixed 12, and the
                    ' center front becomes a marking instead of a cut line.
                    Call DrawMarkings(CfNeckPt, CfHem)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y


                    Call AddLineBP(dpP0, CfNeckPt)

                    dpP0.X = FExtension
                    dpP0.Y = CfNeckPt.Y
                    dpP1.X = FExtension
                    dpP1.Y = CfHem.Y
                    Call AddLineBP(dpP0, dpP1)
                    Call DrawHemline(CfHem, dpP1)

                    If udtSetting.SeamAll > 0 Then

                        ' Example: SeamAll 0.5, HemAllowance 1.5, CfHem.Y 20 draw a line at X 12.5
                        ' from Y 20 to 18.5, and one at Y 18.5 from X 0 to 12.5.
                        dpP0.X = FExtension + udtSetting.SeamAll
                        dpP0.Y = CfHem.Y
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = CfHem.Y - HemAllowance
                        dpP1.X = FExtension + udtSetting.SeamAll
                        dpP1.Y = CfHem.Y - HemAllowance
                        Call DrawHemlineSeam(dpP0, dpP1)

                    End If

                Else
                    'Version 8.0

                    Select Case udtStyle.FNeckline
                        ' For these necklines the neck point is clamped before a plain line is
                        ' drawn. If Cf - FNeckDepth falls short of CfHem.Y, the neck sits 1 past
                        ' CfHem.Y. Otherwise a depth under 3 puts it at Cf - 3. Example: Cf 14,
                        ' depth 2, CfHem.Y 5 gives 11; Cf 14, depth 10 gives 6. CfNeckPt is ByVal,
                        ' so the caller's point is unchanged.
                        Case 10, 11, 12, 21, 33, 36, 37, 39, 42, 45
                            'Case Added 36 to address Halter V-NECK for the 3 Two Mannequin Option Neck Lines
                            If udtMeas.Cf - udtSetting.FNeckDepth < CfHem.Y Then
                                CfNeckPt.Y = CfHem.Y + 1
                            ElseIf udtSetting.FNeckDepth < 3 Then
                                CfNeckPt.Y = udtMeas.Cf - 3
                            End If
                            Call AddLineBP(CfNeckPt, CfHem)
                            ' Leaving here skips the center front label, the place-on-fold text,
                            ' the allowance marks and the fastener marking below.
                            Exit Sub
                        Case 38
                            Call AddLineBP(CfNeckPt, CfHem)
                            Exit Sub
                    End Select
                    '        1  Girl
                    '        2  Boy
                    '        1  Bodysuit
                    '        2  Leotard
                    Select Case giGarmentType
                        Case 12
                            ' Garment type 12 needs only ULength 0 and leg style 5 for the plain
                            ' line; other types also need the style text "Leotard".
                            If udtStyle.ULength = 0 And udtStyle.LeotardLegStyle = 5 Then
                                Call AddLineBP(CfHem, CfNeckPt)
                            Else
                                Call DrawCF(CfHem, CfNeckPt)
                            End If
                        Case Else
                            If udtStyleText.UStyle = "Leotard" And udtStyle.ULength = 0 And _
                                    udtStyle.LeotardLegStyle = 5 Then  '*********************************

                                Call AddLineBP(CfHem, CfNeckPt)
                            Else

                                Call DrawCF(CfHem, CfNeckPt)
                            End If

                    End Select

                    dpP0.X = -0.125
                    dpP0.Y = CfNeckPt.Y / 2

                    Call DrawCFText(dpP0)

                    dpP0.X = -0.125
                    dpP0.Y = CfNeckPt.Y - 2

                    Call DrawPlaceOnFoldText(dpP0, gdRAngle)

                    If udtSetting.SeamAll > 0 Then

                        ' Allowance marks are skipped whenever a center-front box pleat is set.
                        If udtStyle.CFBoxPleat = 0 Then

                            'Seam allowance at the marking and front extension: revised
                            Select Case udtStyle.FNeckline
                                Case 10, 11, 12
                                    Select Case udtStyleText.UStyle
                                        ' Exit Select leaves only the inner Select, so a Sports
                                        ' Top with necklines 10 to 12 gets no allowance marks but
                                        ' still reaches the fastener marking below.
                                        Case "Sports Top"   'It has a hem before this path so
                                            Exit Select
                                        Case Else
                                            'Seam allowance at the front extension

                                            dpP0.X = FExtension + udtSetting.SeamAll
                                            dpP0.Y = CfHem.Y
                                            dpP1.X = FExtension + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                            dpP0.X = FExtension
                                            dpP0.Y = CfHem.Y - HemAllowance
                                            dpP1.X = FExtension + udtSetting.SeamAll
                                            dpP1.Y = CfHem.Y - HemAllowance
                                            Call DrawHemlineSeam(dpP0, dpP1)

                                    End Select

                                Case Else
                                    'Seam allowance at the marking for remaining styles
                                    'Follow the hemline on the back and center front to measure the
                                    'Sports top while leotard styles will not allow this while
                                    'dealing with Shoe Toe Option with Bike Shirt at these pictures
                                    'can allow for the conditional if the problem will handle the
                                    'user error.
                                    If giGarmentType <> 1 And udtStyle.LeotardLegStyle <> 5 Then
                                        ' Two short DrawCF pieces extend the center front by
                                        ' SeamAll at the neck and by HemAllowance at the hem.
                                        ' Example: neck Y 3, hem Y 20, SeamAll 0.5, HemAllowance
                                        ' 1.5 give 3 to 3.5 and 20 to 18.5.
                                        dpP1.X = CfNeckPt.X
                                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                                        Call DrawCF(CfNeckPt, dpP1)
                                        dpP1.X = CfHem.X
                                        dpP1.Y = CfHem.Y - HemAllowance
                                        Call DrawCF(CfHem, dpP1)
                                    End If

                            End Select
                        End If  'CFBoxPleat = 0

                    End If

                    'marking height to accomodate fastener

                    If udtStyle.UClosure = 0 And udtStyle.CollarStyle = 11 Then
                        ' The fastener marking lies on the negative X side at half of ButtonWidth
                        ' plus 1/2; ButtonWidth 1 gives X -0.75. It runs from SeamAll past the
                        ' neck point to 6 on the other side, then back across to center front.
                        dpP0.X = -((udtSetting.ButtonWidth + (1 / 2)) / 2)
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll

                        dpP1.X = -((udtSetting.ButtonWidth + (1 / 2)) / 2)
                        dpP1.Y = CfNeckPt.Y - 6
                        Call DrawMarkings(dpP0, dpP1)

                        dpP0.X = 0
                        dpP0.Y = CfNeckPt.Y - 6

                        dpP1.X = -((udtSetting.ButtonWidth + (1 / 2)) / 2)
                        dpP1.Y = CfNeckPt.Y - 6

                        Call DrawMarkings(dpP0, dpP1)

                    End If


                End If

            End If  'End Select giComponentFlag = 2 - 1

        End If  ' End if udtStyleText is Bodysuit

    End Sub

    '**** CLOSURES **** -------->

    Friend Sub DrawSingleBreastedClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, _
                                         ByVal CfHem As Point2d, ByVal HemAllowance As Double, _
                                         ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        Call DrawCF(CfHem, CfNeckPt)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y
        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y

        Call AddLineBP(dpP0, dpP1)

        dpP1.X = FExtension
        dpP1.Y = CfNeckPt.Y

        Call AddLineBP(CfNeckPt, dpP1)

        dpP0.X = FExtension
        dpP0.Y = CfHem.Y

        Select Case udtStyle.HemShape
            'Start Case
            ' 0    None
            ' 1    With
            ' 2    Without
            ' 3    Rtw One Piece Lining
            ' 4    Rtw Two Piece Lining
            ' 5    Alter Shortening Up
            ' 6    New Shape
            ' 7    Not Used
            ' 8    Round
            ' 9    Rounded
            ' 10   One Piece Lining
            ' 11   Two Piece Lining
            ' 12   Advance for future

            Case 1 'New Shape
                If udtStyleText.HemlineTreatment = "None" Then
                    If udtStyleText.UStyle = "Bodysuit" Or udtStyleText.UStyle = "Sports Top" Then
                        ' A Bodysuit or Sports Top with ULength 0 gets no hem edge between the
                        ' extension and center front.
                        If udtStyle.ULength <> 0 Then
                            Call AddLineBP(dpP0, CfHem)
                        End If
                    Else
                        Call DrawHemline(dpP0, CfHem)
                    End If  '           End if udtStyleText is Bodysuit
                Else
                    Call AddLineBP(dpP0, CfHem)
                End If
            Case Else   '               Cases 2-12
                Call AddLineBP(dpP0, CfHem)
        End Select  '                   End Select

        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)
        gdStartButton = CfNeckPt.Y
        dpP0.X = -1 / 8
        dpP0.Y = CfNeckPt.Y / 2
        Call DrawCFText(dpP0)

        ' This sub never calls GetHemAllowance, so the hem marks use HemAllowance exactly as
        ' passed.
        If udtSetting.SeamAll > 0 Then

            Select Case udtStyleText.UStyle
                Case "Sports Top", "Bodysuit"
                    Exit Select
                Case Else
                    ' Component flag 2 gets no hem allowance marks.
                    If udtStyleText.UStyle <> "Bodysuit" And giComponentFlag <> 2 Then

                        If udtStyle.HemlineTreatment = 0 Then   'Hemline treatment FACING or understitching

                            Select Case udtStyle.HemShape
                                Case 1 'Hemshape IS NOT (w/ or w/o)

                                    dpP0.X = 0
                                    dpP0.Y = CfHem.Y - HemAllowance
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    Call DrawHemlineSeam(dpP0, dpP1)


                                    dpP0.X = FExtension + udtSetting.SeamAll
                                    dpP0.Y = CfHem.Y
                                    dpP1.X = FExtension + udtSetting.SeamAll
                                    dpP1.Y = CfHem.Y - HemAllowance
                                    Call DrawHemlineSeam(dpP0, dpP1)

                                Case Else

                            End Select  'End Case udtStyle.HemShape

                        End If

                    End If
            End Select

        End If  'End If udtSetting.SeamAll > 0

    End Sub

    Friend Sub DrawFrontZipperClosure(ByVal FExtension As Double, ByVal CfNeckPt As Point2d, _
                                      ByVal CfHem As Point2d, _
                                      ByVal HemAllowance As Double, ByVal iLayerNum As Integer, _
                                      ByVal LayerColor As Color)

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        ' Only a plain center front is drawn, with no extension edge, yet the hem marks below
        ' still reach FExtension + SeamAll.
        Call AddLineBP(CfHem, CfNeckPt)

        gdFinCFLength = LINELENGTH(CfHem, CfNeckPt)

        dpP0.X = -1 / 8
        dpP0.Y = CfNeckPt.Y / 2
        Call DrawCFText(dpP0)

        If udtSetting.SeamAll > 0 Then

            Select Case udtStyleText.UStyle
                Case "Sports Top"
                    Exit Select
                Case Else   'Find out which garments that have a front closure for hemline seam allowances

                    Select Case udtStyle.HemShape
                        Case 1 'Hemshape IS NOT (w/ or w/o)
                            ' Bodysuit and Leotard get no hem allowance marks, and Sports Top is
                            ' already excluded above.
                            If udtStyleText.UStyle <> "Bodysuit" And udtStyleText.UStyle <> "Leotard" Then
                                dpP0.X = FExtension + udtSetting.SeamAll
                                dpP0.Y = CfHem.Y
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                                dpP0.X = FExtension
                                dpP0.Y = CfHem.Y - HemAllowance
                                dpP1.X = FExtension + udtSetting.SeamAll
                                dpP1.Y = CfHem.Y - HemAllowance
                                Call DrawHemlineSeam(dpP0, dpP1)

                            End If


                        Case Else  'End Case

                    End Select

            End Select

        End If

    End Sub

    ''' <summary>
    ''' Builds its own hem point (FinLength less CfExtension), then dispatches by closure.
    ''' </summary>
    Friend Sub DrawAlternateCenterFront(ByVal CfNeckPt As Point2d, ByVal FinLength As Double, _
                                        ByVal FExtension As Double, ByVal HemAllowance As Double, _
                                        ByVal iLayerNum As Integer, ByVal LayerColor As Color)

        Dim CfHem As Point2d

        gActiveCAD.SetLayer(-1, iLayerNum)
        gActiveCAD.SetColor(-1, LayerColor)

        CfHem.X = CfNeckPt.X
        ' The hem end lies straight in line with the neck at FinLength less CfExtension; FinLength
        ' 18 and CfExtension 1 give Y 17.
        CfHem.Y = FinLength - udtSetting.CfExtension

        Select Case udtStyle.UClosure
        '  1  Style: Closure: None selected
        '  2  Style: Closure: Single-breasted
        '  3  Style: Closure: Front zipper
        '  4  Style: Closure: Double zipper
        '  5  Style: Closure: Center back zipper
        '  6  Style: Side closure: Button Placket
        '  7  Style: Side closure: Hidden Placket
            Case 0
                ' Unlike DrawCenterFront, no closure always uses the no-closure drawing whatever
                ' the neckline. Closures 21 and 22 draw nothing here, and no box pleat is drawn.
                Call DrawFrontNoClosure(FExtension, CfNeckPt, CfHem, iLayerNum, LayerColor)
            Case 1, 20
                Call DrawSingleBreastedClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 2, 6, 7
                Call DrawFrontZipperClosure(FExtension, CfNeckPt, CfHem, HemAllowance, iLayerNum, LayerColor)
            Case 3    'Center back closure ultimately switch from front
            Case 4
            Case 5    'Center back zipper closure
            Case Else
        End Select
    End Sub

End Module
