' modSkirtStyles routines of modSkirtStyles.5.vb that 004 also compile (linked), and the two module fields of
' modSkirtStyles.vb that StraightPleatedSkirtFront uses and 004 lacks.

Partial Module modSkirtStyles

    ''' <summary>
    ''' dDartWidth holds the first front dart's waist width and is set inside
    ''' StraightPleatedSkirtFront.
    ''' </summary>
    Private dDartWidth As Double
    ''' <summary>
    ''' DartPoint is the rotation pivot, at hem level (Y 0) directly below a dart apex. It moves
    ''' under the second apex when there are two darts.
    ''' </summary>
    Private DartPoint As Point2d

    ''' <summary>
    ''' The gathered panel width d is SkirtGathers times the eased quarter waist. For example,
    ''' gathers 2, waist 28 and ease 1 give 2*29/4 = 14.5. The panel runs from X 0 at center front
    ''' to -d at the side.
    ''' </summary>
    Friend Sub StraightGatheredSkirtFront()

        '***************************************************************************
        ' SUB:              StraightGatheredSkirtFront
        '
        ' Description:      Draws the front panel of a gathered straight skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            Dim d As Double = (udtSetting.SkirtGathers) * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            CfWaistPt.X = 0

            ' ULength 3 raises the waist by RaiseWaist, but the side hip stays HipDepth below
            ' SkirtFinLength, not below the raised waist.
            If udtStyle.ULength = 3 Then
                CfWaistPt.Y = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
            Else
                CfWaistPt.Y = udtSetting.SkirtFinLength
            End If

            FSideWaist.X = -d
            FSideWaist.Y = CfWaistPt.Y

            FSideHip.X = FSideWaist.X
            FSideHip.Y = udtSetting.SkirtFinLength - udtSetting.HipDepth

            ' FWaistStyle 2 raises and 3 lowers only the center front by CfWaistDepth, after
            ' FSideWaist took the unchanged height. The waist therefore slopes between center and
            ' side.
            Select Case udtStyle.FWaistStyle

                Case 2
                    CfWaistPt.Y = CfWaistPt.Y + udtSetting.CfWaistDepth

                Case 3
                    CfWaistPt.Y = CfWaistPt.Y - udtSetting.CfWaistDepth

            End Select

            'CfHem - center front hemline point
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            ' SkirtFrontSeams reads CfHem, so it must follow CalcFrontSkirtHemline.
            SkirtFrontSeams(CfWaistPt, CfHem)

            ' Both waist lengths are the eased quarter waist, not the gathered width: 29/4 = 7.25
            ' while the panel top is 14.5 wide.
            gdFWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            gdBWaistLength = (udtMeas.WaistCir + udtSetting.WaistEase) / 4

            'Update
            Select Case udtStyle.LWaist

                ' Waist styles 2, 3, 5 and 10 get a casing on a skirt, but on a dress the waist is
                ' a plain line.
                Case 2, 3, 5, 10
                    If giGarmentType = ModelTypes.Dress Then
                        AddLineBP(CfWaistPt, FSideWaist)
                    Else
                        DrawSkirtFrontCasing(CfWaistPt,
                                             FSideWaist,
                                             FSideHip)
                    End If

                Case Else
                    AddLineBP(CfWaistPt, FSideWaist)

            End Select

            ' FSideHem.X is reset to -d after the hemline calculation, whatever X that call left,
            ' so the side seam is vertical.
            FSideHem.X = -d

            'SideClosure
            If udtStyle.LClosure = 15 Then

                ' LClosure 15 draws markings between waist and hip, the side line only from hip to
                ' hem, then the button closure. Other closures get one line from waist to hem.
                DrawMarkings(FSideWaist, FSideHip)
                AddLineBP(FSideHip, FSideHem)
                FrontSideButtonClosure(CfWaistPt,
                                       FSideWaist,
                                       FSideHip)
            Else

                AddLineBP(FSideWaist, FSideHem)
            End If

            SkirtFrontHemShapes(CfHem, FSideHem)

            ' Seam outlines for layer 108 are added only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            ' The label sits 4 inside center front and 4 below the center-front waist.
            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0,
                               108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The back panel mirrors the front. Center back is at -gdBodyWidth and the side at
    ''' -(gdBodyWidth - d), so with gdBodyWidth 20 and d 14.5 the side lies at X -5.5.
    ''' </summary>
    Friend Sub StraightGatheredSkirtBack()

        '***************************************************************************
        ' SUB:              StraightGatheredSkirtBack
        '
        ' Description:      Draws the back panel of a gathered straight skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Try

            gActiveCAD.SetLayer(-1, 112)
            gActiveCAD.SetColor(-1, colLBack)

            Dim d As Double = (udtSetting.SkirtGathers) * (udtMeas.WaistCir + udtSetting.WaistEase) / 4
            CbWaistPt.X = -gdBodyWidth

            If udtStyle.ULength = 3 Then
                CbWaistPt.Y = udtSetting.SkirtFinLength + udtSetting.RaiseWaist
            Else
                CbWaistPt.Y = udtSetting.SkirtFinLength
            End If

            BSideWaist.X = -(gdBodyWidth - d)
            BSideWaist.Y = CbWaistPt.Y

            BSideHip.X = BSideWaist.X
            BSideHip.Y = udtSetting.SkirtFinLength - udtSetting.HipDepth

            Select Case udtStyle.BWaistStyle

                Case 2
                    CbWaistPt.Y = CbWaistPt.Y + udtSetting.CbWaistDepth

                Case 3
                    CbWaistPt.Y = CbWaistPt.Y - udtSetting.CbWaistDepth

            End Select
            ' CbHem starts at Y 0 below the center back. HemShape 7 lowers it by FrontHemDepth
            ' before CalcBackSkirtHemline adjusts it.
            CbHem.X = CbWaistPt.X
            CbHem.Y = 0

            Select Case udtStyle.HemShape

                Case 7
                    CbHem.Y = CbHem.Y - udtSetting.FrontHemDepth

            End Select

            'CbHem - center back hemline point
            CalcBackSkirtHemline(CbHem, BSideHip, BSideHem)

            'Stitching
            SkirtBackSeams(CbWaistPt, CbHem)

            ' BSideHem.X is reset to the side waist X after the hemline calculation, keeping the
            ' side line vertical.
            BSideHem.X = BSideWaist.X

            'Update
            Select Case udtStyle.LWaist

                Case 2, 3, 5, 10
                    If giGarmentType = ModelTypes.Dress Then
                        AddLineBP(CbWaistPt, BSideWaist)
                    Else
                        DrawSkirtBackCasing(CbWaistPt,
                                            BSideWaist,
                                            BSideHip)
                    End If

                Case Else
                    AddLineBP(CbWaistPt, BSideWaist)

            End Select

            'SideClosure
            If udtStyle.LClosure = 15 Then

                DrawMarkings(BSideWaist, BSideHip)
                AddLineBP(BSideHip, BSideHem)
                BackSideButtonClosure(CbWaistPt,
                                      BSideWaist,
                                      BSideHip)
            Else

                AddLineBP(BSideWaist, BSideHem)
            End If

            SkirtBackHemShapes(CbHem, BSideHem)

            If udtSetting.SeamAll > 0 Then
                AddSeams(112, colLBack, True)
            End If

            ' The label height uses CfWaistPt.Y, the front's value, so it depends on
            ' StraightGatheredSkirtFront having set it.
            dpP0.X = CbWaistPt.X + 4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Back"

            Call DrawText(dpP0,
                          112)

            ' SeparatePieces gets layer 112 and an X offset of 1.5 times the panel width, which is
            ' -21.75 for d 14.5.
            dpP0.X = -(d * 1.5)
            dpP0.Y = 0

            SeparatePieces(112, dpP0)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Pleated front: each waist dart opens by rotating the pattern about a pivot at hem level
    ''' under its apex. The angle comes from INCHtoRAD with PleatWidth minus the first dart's width.
    ''' The side waist and hip then turn by the summed angle, and the side arc is re-fitted to its
    ''' original length.
    ''' </summary>
    Friend Sub StraightPleatedSkirtFront()

        '***************************************************************************
        ' SUB:              StraightPleatedSkirtFront
        '
        ' Description:      Draws the front panel of a pleated skirt.
        '
        ' Parameters:       n/a
        '
        ' Returns:          n/a
        '***************************************************************************

        Dim SideHipPt, RotDartPt1, P2, P3, P4 As Point2d

        Try

            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)

            ' Only Dress and Skirt fill the shared points here, and the two calls take their
            ' arguments in different orders.
            Select Case giGarmentType

                Case ModelTypes.Dress
                    GetDressSkirtDimensions(FSideWaist,
                                            BSideWaist,
                                            CfWaistPt,
                                            CbWaistPt,
                                            FSideHip,
                                            BSideHip,
                                            FWaist,
                                            BWaist,
                                            FCwd,
                                            BCwd,
                                            FDart,
                                            BDart)

                Case ModelTypes.Skirt
                    GetSkirtDimensions(CfWaistPt,
                                       CbWaistPt,
                                       FSideWaist,
                                       BSideWaist,
                                       FSideHip,
                                       BSideHip,
                                       FCwd,
                                       BCwd,
                                       FWaist,
                                       BWaist,
                                       FDart,
                                       BDart)

            End Select

            CalcTwoFrontSkirtDartPoints(RDart1, LDart1,
                                        DartPt1,
                                        RDart2, LDart2,
                                        DartPt2)

            'calc front skirt hemline
            'CfHem - center front hemline point
            'FSideHem - side hem point
            CalcFrontSkirtHemline(CfHem, FSideHip, FSideHem)

            'stitching
            SkirtFrontSeams(CfWaistPt, CfHem)

            'make silhouette
            'IMPORTANT: this code is also in "ModelTypes.Dress" and  "ModelTypes.SkirtWithBodice" in "GetDressSkirtDimensions"
            If giGarmentType = ModelTypes.Skirt Then
                ' For skirts FCwd starts as FDartPosition, but it is later reassigned to the
                ' CfWaistPt-RDart1 length once the waist is drawn.
                FCwd = udtSetting.FDartPosition
            End If

            'draw outlines:
            'draw front waist to side
            '----> CfWaistPt has already been set
            SideHipPt.X = (FSideHip.X)
            SideHipPt.Y = (FSideHip.Y)

            'make dart
            dpP0.X = FSideHip.X
            ' dpP0, 0.25 above the side hip, is the middle point of the side waist arc. dAWaist
            ' saves that arc's length before rotation so LocatePtArc can restore it.
            dpP0.Y = FSideHip.Y + 0.25

            'FSideWaist - info on pleated waist position
            Dim dAWaist As Double = LENGTHOFARC(FSideWaist, dpP0, FSideHip)

            'FSideHem - hems do not change
            FSideHem.X = FSideHip.X
            FSideHem.Y = 0

            ' d is the unrotated hip-to-hem side length, used later to place the rotated FSideHip
            ' back at the same distance from FSideHem.
            Dim d As Double = LINELENGTH(FSideHip, FSideHem)
            dDartWidth = LINELENGTH(RDart1, LDart1)    'Dart Width

            'calc rotation angle
            DartPoint.x = DartPt1.X
            DartPoint.y = 0

            'calc rotation angle
            dAngle = INCHtoRAD(DartPt1, DartPoint, udtSetting.PleatWidth - dDartWidth)

            LegLength = LINELENGTH(DartPoint, LDart1)
            ' LinePt keeps each point's distance from the pivot while turning it by dAngle. LDart1
            ' is overwritten by its rotated position, and RotDartPt1 becomes the apex of the
            ' dart's second leg.
            LinePt(DartPoint, LDart1, LegLength, dAngle, LDart1)

            LegLength = LINELENGTH(DartPoint, DartPt1)
            LinePt(DartPoint, DartPt1, LegLength, dAngle, RotDartPt1)

            ' With two darts the pivot moves under the second apex. RDart2 and one apex copy turn
            ' by dAngle, while LDart2 and another turn by 2*dAngle, so the openings accumulate.
            If udtStyle.NumFWaistDarts = 2 Then
                DartPoint.X = DartPt2.X
                DartPoint.Y = 0

                LegLength = LINELENGTH(DartPoint, RDart2)
                LinePt(DartPoint, RDart2, LegLength, dAngle, RDart2)

                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, dAngle, P2)

                LegLength = LINELENGTH(DartPoint, LDart2)
                LinePt(DartPoint, LDart2, LegLength, dAngle * 2, LDart2)

                LegLength = LINELENGTH(DartPoint, DartPt2)
                LinePt(DartPoint, DartPt2, LegLength, dAngle * 2, P3)
            End If

            'Rotate waist side to reflect proper waist
            LegLength = LINELENGTH(DartPoint, FSideWaist) 'PPoint1
            ' The side waist, arc point and side hip turn by dAngle times NumFWaistDarts about the
            ' last pivot, so their turn equals the total of all dart openings.
            LinePt(DartPoint, FSideWaist,
                   LegLength, dAngle * udtStyle.NumFWaistDarts,
                   FSideWaist)

            dpP0.X = FSideHip.X
            dpP0.Y = FSideHip.Y + 0.25

            'PPoint2
            LegLength = LINELENGTH(DartPoint, dpP0)
            LinePt(DartPoint, dpP0,
                   LegLength, dAngle * udtStyle.NumFWaistDarts,
                   P4)

            'PPoint1 (FSideHip)
            LegLength = LINELENGTH(DartPoint, FSideHip)
            LinePt(DartPoint, FSideHip,
                   LegLength, dAngle * udtStyle.NumFWaistDarts,
                   FSideHip)

            'alignment FSideHip
            Locate(FSideHem, FSideHip, d, FSideHip)

            ' P4 is reset to 0.03 toward negative X and 0.25 above the relocated hip, as the arc's
            ' middle point.
            P4.X = FSideHip.X - 0.03
            P4.Y = FSideHip.Y + 0.25

            'Pleat
            LocatePtArc(FSideHip,
                        P4,
                        FSideWaist,
                        dAWaist,
                        FSideWaist)

            ' gdFWaistLength adds only the waist segments between darts, leaving the dart openings
            ' out.
            AddLineBP(CfWaistPt, RDart1)
            gdFWaistLength = LINELENGTH(CfWaistPt, RDart1)

            FCwd = LINELENGTH(CfWaistPt, RDart1)

            DrawDartLeg(RDart1, DartPt1)
            DrawDartLeg(LDart1, RotDartPt1)

            'waist, dart 1
            P0 = LocateMid1(RDart1, LDart1)
            ' Each dart top is a point 0.125 above the midpoint of its waist legs, joined by two
            ' lines. A center line runs from it to the midpoint of the two apexes.
            P0.Y = P0.Y + 0.125

            AddLineBP(RDart1, P0)
            AddLineBP(LDart1, P0)

            LocateMid(DartPt1,
                      RotDartPt1,
                      P1)

            DrawDartLeg(P0, P1)

            'waist, dart 2
            If udtStyle.NumFWaistDarts = 2 Then
                DrawDartLeg(RDart2, P2)
                DrawDartLeg(LDart2, P3)

                LocateMid(RDart2, LDart2, P0)
                P0.Y = P0.Y + 0.125

                AddLineBP(RDart2, P0)
                AddLineBP(LDart2, P0)

                LocateMid(P2, P3, P1)

                DrawDartLeg(P0, P1)

                AddLineBP(LDart1, RDart2)
                gdFWaistLength = gdFWaistLength + (LINELENGTH(LDart1, RDart2))

            End If

            ' The last waist segment starts at the outermost dart leg: LDart2 with two darts,
            ' otherwise LDart1.
            If udtStyle.NumFWaistDarts = 2 Then
                AddLineBP(LDart2, FSideWaist)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart2, FSideWaist)
            Else
                AddLineBP(LDart1, FSideWaist)
                gdFWaistLength = gdFWaistLength + LINELENGTH(LDart1, FSideWaist)
            End If

            ' The side curve is an arc from FSideWaist through P4 to FSideHip, with a filled
            ' marking at the hip.
            AddArcBP(FSideWaist,
                     P4,
                     FSideHip)

            FilledRectangleMarking(FSideHip)

            ' FSideHem.X returns to the unrotated hip X saved in SideHipPt, so the hip-to-hem line
            ' may slant after the rotation.
            FSideHem.X = SideHipPt.X

            FSideHem.Y = 0
            AddLineBP(FSideHip, FSideHem)

            SkirtFrontHemShapes(CfHem, FSideHem)

            'Part 1.1
            If udtMeas.SeatedFigure = True Then
                ' A seated figure adds a hip dart between the side waist and side hip.
                Call DrawFrontHipDart(FSideWaist, FSideHip)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(108, colLFront, True)
            End If

            dpP0.X = -4
            dpP0.Y = CfWaistPt.Y - 4

            gsPieceName = "Skirt Front"

            Call DrawStyleText(dpP0,
                               108)

        Catch ex As Exception
            GeneralError(System.Reflection.MethodInfo.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Module
