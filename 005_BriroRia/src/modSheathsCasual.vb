''' <summary>
''' Drafts the pieces of a tie blouse on a CAD canvas: a front whose hem sweeps into a pointed tie
''' end, a matching front facing, a back with a straight hemmed edge, and a facing edge that follows
''' the chosen front neckline. The routines share module-level points and sizes, and each call
''' recomputes chest, waist, hip and armhole depth. TieBlouseFront draws on layer 100, records the
''' front shoulder length in gdFShLth, then calls TieBlouseBack, which needs that length and the
''' HemAllowance the front sets. TieBlouseBack finishes by shifting the back piece and storing the
''' shift in gdBackXOffset.
''' </summary>
Module modSheathsCasual

    '============
    'Tie Blouse
    '============
    'Functions:
    'Friend : TieBlouseFront(), TieBlouseFrontFacing(), TieBlouseBack(), DrawTieFacingOutsideEdge()

    Dim FrontFinLength As Double
    ''' <summary>
    ''' Hem level for the back. Like FrontFinLength, it is set to -2 on each call, which is two
    ''' units below the waist line at Y=0.
    ''' </summary>
    Dim BackFinLength As Double

    ''' <summary>
    ''' Scratch points reused by every routine for arc and line endpoints. Each block sets them just
    ''' before drawing, so no value carries from one step to the next.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d

    ''' <summary>
    ''' Shared geometry. Whichever routine runs overwrites these, so the back reuses the same
    ''' ShoulderPt, UarmMid and ArmscyeTop variables that the front filled.
    ''' </summary>
    Dim BNeckPt As Point2d
    Dim ArmscyeTop As Point2d
    Dim ArmscyeBottom As Point2d
    Dim NeckPt As Point2d, ShoulderPt As Point2d
    Dim LArmMid As Point2d
    Dim UarmMid As Point2d
    Dim BArmDepth As Point2d
    Dim FChest As Double, BChest As Double
    Dim Depth As Double
    Dim FSideWaist As Point2d
    Dim P0 As Point2d
    Dim P2 As Point2d

    Dim FWaist As Double, BWaist As Double
    Dim FHip As Double, BHip As Double
    Dim FArmDepth As Point2d  'front
    ''' <summary>
    ''' Only TieBlouseFront and TieBlouseFrontFacing set this. TieBlouseBack passes it on without
    ''' setting it, so it relies on one of them having run first.
    ''' </summary>
    Dim HemAllowance As Double
    Dim BSideWaist As Point2d

    'main routine TieBlouseFront
    Friend Sub TieBlouseFront()
        'Front piece for a tie blouse
        Try
            '****************Initialize variables
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' The side seam ends at this finish line, two units below the waist at Y=0. The tie
            ' hem hangs below it.
            FrontFinLength = -2

            HemAllowance = udtSetting.SeamAll
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            ' Armhole depth is 44% of Cb. For example, Cb 16 gives 7.04, and with Cf 17 and
            ' Armdrop 1 the underarm sits at Y = 17 - 7.04 - 1 = 8.96.
            Depth = udtMeas.Cb * 0.44

            'front
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            ' DrawNecklineFront leaves the neck and shoulder points in gdpFNeckPt and gdpFShldPt.
            ' They are copied here so they can be adjusted locally.
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' When a shoulder length is set, the shoulder end is first raised 1/4. Locate then
            ' places it using that length relative to the neck point.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)
            'shoulder length
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'calculate the underarm points
            UarmMid.X = ShoulderPt.X + 1 / 8
            UarmMid.Y = ShoulderPt.Y - 3 / 4
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            ' The side seam length is measured from the underarm to the waist at Y=0. Only
            ' afterwards is the drawn line extended down to FrontFinLength.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            AddLineBP(FArmDepth, FSideWaist)

            'new hem
            dpP0.X = 0
            ' The tie hem is built from three arcs. Centre front curves from the finish line to a
            ' tip 15 below it, and the side hem sweeps 3 across and 6 down, then on to that same
            ' tip. With FrontFinLength -2 the tip lands at (0, -17).
            dpP0.Y = FrontFinLength
            dpP1.X = -1 / 2
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = FSideWaist.X
            dpP0.Y = FrontFinLength
            dpP1.X = FSideWaist.X + 1.5
            dpP1.Y = FrontFinLength - 2
            dpP2.X = FSideWaist.X + 3
            dpP2.Y = FrontFinLength - 6
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = FSideWaist.X + 3
            dpP0.Y = FrontFinLength - 6
            dpP1.X = FSideWaist.X + 4
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15
            AddArcBP(dpP0, dpP1, dpP2)

            ' The label sits 2 right of ArmscyeTop and 2 above the armhole depth value.
            dpP0.X = ArmscyeTop.X + 2
            dpP0.Y = Depth + 2

            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' Seam allowances are added only for a positive SeamAll. Zero leaves the outline as
            ' drawn.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            '*************call back routine(Draws back and blouse front simulatenously for estimating)
            TieBlouseBack()
        Catch ex As Exception
            ' TieBlouseBack has no handler of its own, so its exceptions are also reported here,
            ' under this method's name, and drafting stops at the failing step.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Front facing on layer 129. NoDartNecklineFacings is called before the layer and colour
    ''' switch, and the neck and shoulder points are then read back from gdpFNeckPt and gdpFShldPt.
    ''' </summary>
    Friend Sub TieBlouseFrontFacing()
        'Front facing for a tie blouse
        Try
            '****************Initialize variables

            FrontFinLength = -2

            HemAllowance = udtSetting.SeamAll
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)
            Depth = udtMeas.Cb * 0.44

            'front
            FArmDepth.X = -FChest
            FArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            '*************Neckline
            NoDartNecklineFacings()
            gActiveCAD.SetLayer(-1, 129)
            gActiveCAD.SetColor(-1, colFacingFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The facing's shoulder end is placed FacingWidth along the neck-to-shoulder line, so
            ' the facing covers only part of the shoulder seam.
            Locate(NeckPt, ShoulderPt, udtSetting.FacingWidth, ShoulderPt)

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            ' The side edge is cut down to FacingWidth from the finish line. A horizontal line
            ' then runs inward to X = -FacingWidth, forming the facing's inner edge.
            Locate(FSideWaist, FArmDepth, udtSetting.FacingWidth, FArmDepth)
            AddLineBP(FArmDepth, FSideWaist)
            dpP1.X = -udtSetting.FacingWidth
            dpP1.Y = FArmDepth.Y
            AddLineBP(FArmDepth, dpP1)

            'new hem
            dpP0.X = 0
            ' This is the same three-arc tie hem as the front, so the facing matches the front hem
            ' exactly.
            dpP0.Y = FrontFinLength
            dpP1.X = -1 / 2
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = FSideWaist.X
            dpP0.Y = FrontFinLength
            dpP1.X = FSideWaist.X + 1.5
            dpP1.Y = FrontFinLength - 2
            dpP2.X = FSideWaist.X + 3
            dpP2.Y = FrontFinLength - 6
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = FSideWaist.X + 3
            dpP0.Y = FrontFinLength - 6
            dpP1.X = FSideWaist.X + 4
            dpP1.Y = FrontFinLength - 10
            dpP2.X = 0
            dpP2.Y = FrontFinLength - 15
            AddArcBP(dpP0, dpP1, dpP2)

            If udtSetting.SeamAll > 0 Then
                AddSeams(129, colFacingFront, True)
            End If

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Back piece on layer 104. It reads gdFShLth and HemAllowance without setting them, so
    ''' TieBlouseFront must run before it.
    ''' </summary>
    Friend Sub TieBlouseBack()

        '*************back
        BackFinLength = -2

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cb * 0.44
        ' The back side seam sits BChest in from -gdBodyWidth. Its height uses the same Cf-based
        ' formula as the front, so both underarms share one level.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength

        DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        'shoulder length
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' With a shoulder length set, the shoulder end starts 1/2 below the back neck point.
        ' Locate then applies the front's gdFShLth.
        If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = gdpBNeckPt.Y - 1 / 2
        End If
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BNeckPt, ShoulderPt)
        'calculate the underarm points
        UarmMid.X = ShoulderPt.X - 1 / 8
        UarmMid.Y = ShoulderPt.Y - 3 / 4
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop)

        AddLineBP(BArmDepth, BSideWaist)

        ' A straight hem runs from centre back to the side. Fold lines are drawn HemWidth below
        ' it, with the side fold offset by SeamAll. For example, HemWidth 1.5 puts the fold at Y =
        ' -3.5.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        DrawHemline(dpP0, BSideWaist)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength - udtSetting.HemWidth

        dpP1.X = BSideWaist.X + udtSetting.SeamAll
        dpP1.Y = BackFinLength - udtSetting.HemWidth
        DrawHemlineSeam(dpP0, dpP1)

        dpP0.X = BSideWaist.X + udtSetting.SeamAll
        dpP0.Y = BackFinLength
        dpP1.X = BSideWaist.X + udtSetting.SeamAll
        dpP1.Y = BackFinLength - udtSetting.HemWidth

        DrawHemlineSeam(dpP0, dpP1)
        '*************Write back text
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        'separate front and back pieces
        GetSeparatePiecesBackOffset(dpP0)

        ' GetSeparatePiecesBackOffset fills dpP0 with the shift that SeparatePieces applies to
        ' layer 104. Its X value is kept in gdBackXOffset.
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X


    End Sub

    ''' <summary>
    ''' Draws the facing's outside edge from FShldPt toward centre front, with one shape per
    ''' FNeckline code; unlisted codes draw nothing. It sets no layer or colour, and it overwrites
    ''' the shared dpP0-dpP2, P0 and P2.
    ''' </summary>
    Friend Sub DrawTieFacingOutsideEdge(ByVal FShldPt As Point2d)
        'CenterFont is off by the width of the facing
        'Neckedge of facing is same as the corresponding edge for the dress/blouse
        Dim CenterFrontY As Double
        ' CenterFrontY is the neckline depth at centre front. For example, Cf 17 with code 8 gives
        ' 13, and unlisted codes use Cf - FNeckDepth.
        Select Case udtStyle.FNeckline

            Case 7  'Jewel neckline
                CenterFrontY = udtMeas.Cf + 1
            Case 4
                CenterFrontY = udtMeas.Cf + 1 / 2
            Case 23
                CenterFrontY = udtMeas.Cf + 1 / 2
            Case 8  'UBoat
                CenterFrontY = udtMeas.Cf - 4
            Case 32 'Bateau
                CenterFrontY = udtMeas.Cf - 1
            Case Else
                CenterFrontY = udtMeas.Cf - udtSetting.FNeckDepth
        End Select

        ' Never assigned, so it keeps the Double default of 0. Ends that use it land on X=0 rather
        ' than at -FacingWidth.
        Dim CenterFrontX As Double


        Select Case udtStyle.FNeckline
            Case 1 ' Vee
                ' Closures 1 and 2 draw one arc to (-FacingWidth, CenterFrontY - FacingWidth).
                ' Closures 3, 0 and 5 stop that arc at the point LocatePtArc finds for
                ' FacingWidth, then add a second arc to X=0. Other closure codes draw nothing.
                Select Case udtStyle.UClosure
                    Case 1, 2
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 1 / 4
                        AddArcBP(FShldPt, dpP1, dpP0)
                    Case 3
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 1 / 4

                        LocatePtArc(FShldPt, dpP1, dpP0, udtSetting.FacingWidth, P0)
                        AddArcBP(FShldPt, dpP1, P0)
                        dpP0.X = CenterFrontX
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                        AddArcBP(P0, dpP1, dpP0)
                    Case 0, 5
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = FShldPt.X
                        dpP1.Y = FShldPt.Y - 1 / 4

                        LocatePtArc(FShldPt, dpP1, dpP0, udtSetting.FacingWidth, P0)
                        AddArcBP(FShldPt, dpP1, P0)
                        dpP0.X = CenterFrontX
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                        AddArcBP(P0, dpP1, dpP0)
                End Select
            ' Scoop-type codes use one straight line from the shoulder to the offset centre-front
            ' point.
            Case 3, 11, 12, 16, 19, 28 'Scoop
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP1)
            Case 2, 27 'one Piece/ One Piece Plain
                Select Case udtStyle.UClosure
                    Case 1, 2
                        dpP0.X = 0
                        dpP0.Y = CenterFrontY
                        dpP1.X = -1 / 4
                        dpP1.Y = CenterFrontY
                        dpP2.X = gdpFNeckPt.X + 11 / 16
                        dpP2.Y = CenterFrontY + 29 / 16
                        ' Retrying LocatePtArc with -1/4 when P2 lands above dpP2 keeps P2 on the
                        ' lower side. LinePt then turns 1/4 at -gdRAngle, and Locate sets P2 using
                        ' FacingWidth from dpP2.
                        LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, P2)
                        If P2.Y > dpP2.Y Then
                            LocatePtArc(dpP2, dpP1, dpP0, -1 / 4, P2)
                        End If
                        LinePt(dpP2, P2, 1 / 4, -gdRAngle, P2)
                        Locate(dpP2, P2, udtSetting.FacingWidth, P2)
                        AddLineBP(P2, FShldPt)
                        dpP0.X = -udtSetting.FacingWidth
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = P2.X + 1 / 20

                        dpP1.Y = P2.Y - 1 / 4
                        ' Closures 1 and 2 end at X = -FacingWidth, while closures 3, 0 and 5 end
                        ' at centre front.
                        AddArcBP(P2, dpP1, dpP0)
                    Case 3
                        dpP0.X = 0
                        dpP0.Y = CenterFrontY
                        dpP1.X = -1 / 4
                        dpP1.Y = CenterFrontY
                        dpP2.X = gdpFNeckPt.X + 11 / 16
                        dpP2.Y = CenterFrontY + 29 / 16
                        LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, P2)
                        If P2.Y > dpP2.Y Then
                            LocatePtArc(dpP2, dpP1, dpP0, -1 / 4, P2)
                        End If
                        LinePt(dpP2, P2, 1 / 4, -gdRAngle, P2)
                        Locate(dpP2, P2, udtSetting.FacingWidth, P2)
                        AddLineBP(P2, FShldPt)
                        dpP0.X = CenterFrontX
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                        AddArcBP(P2, dpP1, dpP0)
                    Case 0, 5
                        dpP0.X = 0
                        dpP0.Y = CenterFrontY
                        dpP1.X = -1 / 4
                        dpP1.Y = CenterFrontY
                        dpP2.X = gdpFNeckPt.X + 11 / 16
                        dpP2.Y = CenterFrontY + 29 / 16
                        LocatePtArc(dpP2, dpP1, dpP0, 1 / 4, P2)
                        If P2.Y > dpP2.Y Then
                            LocatePtArc(dpP2, dpP1, dpP0, -1 / 4, P2)
                        End If
                        LinePt(dpP2, P2, 1 / 4, -gdRAngle, P2)
                        Locate(dpP2, P2, udtSetting.FacingWidth, P2)
                        AddLineBP(P2, FShldPt)
                        dpP0.X = CenterFrontX
                        dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                        dpP1.X = dpP0.X - 1 / 4
                        dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                        AddArcBP(P2, dpP1, dpP0)
                End Select

            Case 6, 26  'TShape, TShape with Armhole Dart
                'facing is lengthened and squared off at the bottom
                dpP0.X = FShldPt.X
                dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                dpP1.X = 0 - udtSetting.FacingWidth
                dpP1.Y = CenterFrontY - udtSetting.FacingWidth

                ' Two lines form the square-off: a horizontal at CenterFrontY - FacingWidth from
                ' the shoulder's X inward, then a vertical back up to the shoulder.
                AddLineBP(dpP0, dpP1)
                dpP0.X = FShldPt.X
                dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                dpP1.X = FShldPt.X
                dpP1.Y = FShldPt.Y
                AddLineBP(dpP0, dpP1)
            Case 5 'sweetheart
                ' The sweetheart point sits 1/2 right of the neck point less FacingWidth, and 1
                ' above CenterFrontY. A line joins it to the shoulder, and an arc joins it to
                ' centre front.
                P0.X = gdpFNeckPt.X + 1 / 2 - udtSetting.FacingWidth
                P0.Y = CenterFrontY + 1
                AddLineBP(P0, FShldPt)
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                dpP1.X = P0.X + 1 / 20
                dpP1.Y = P0.Y - 1 / 4
                AddArcBP(P0, dpP1, dpP0)
            Case 4, 17 'Smythe
                ' Code 4 already raised CenterFrontY to Cf + 1/2 above. The arc runs from the
                ' centre-front point to the shoulder, bowing 1/4 further left.
                dpP0.X = -udtSetting.FacingWidth
                dpP0.Y = CenterFrontY - udtSetting.FacingWidth

                dpP1.X = dpP0.X - 1 / 4

                dpP1.Y = dpP0.Y
                AddArcBP(dpP0, dpP1, FShldPt)

            Case 7, 15 'Jewel
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP1)
            Case 9, 10, 18 'Square
                ' The square edge drops from the shoulder to CenterFrontY - FacingWidth, then runs
                ' across to X = -FacingWidth.
                dpP0.X = FShldPt.X
                dpP0.Y = CenterFrontY - udtSetting.FacingWidth
                AddLineBP(FShldPt, dpP0)
                dpP1.X = -udtSetting.FacingWidth
                dpP1.Y = CenterFrontY - udtSetting.FacingWidth
                AddLineBP(dpP0, dpP1)
        End Select

    End Sub
End Module
