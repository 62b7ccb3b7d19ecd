' Drafts the front and back halves of side-seamless slacks and merges them into one pattern piece.
' The front is drawn on layer 108 and the back on layer 112, using module-level points filled by
' GetPantDimensions. NoSideseamElasticSlacksFront saves its hem points in gdpFSsAtHem and
' gdpFInseam and then calls NoSideseamElasticSlacksBack. Each back routine uses gdpFSsAtHem to
' work out DartAngle and to align the back with the front. It then moves every layer-112 entity
' onto layer 108, so both halves end up as a single piece labelled "Front and Back". In this file
' gdpFSsAtHem is set only by the front routine, so a front must be drafted before
' NoSideseamDartedSlacksBack runs.
Option Strict Off
Option Explicit On

Imports PLUSLIB
Imports PLUSConstants

Partial Module modSlackStyles

    ''' <summary>
    ''' Back half for darted slacks, where the waist treatment is chosen by udtStyle.LWaist and
    ''' udtStyle.NumBWaistDarts.
    ''' </summary>
    Friend Sub NoSideseamDartedSlacksBack()
        ' Handle -1 sets the layer and colour for the entities drawn next, so the whole back goes
        ' onto layer 112 until the final merge.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)
        ''Get the dimensions of the Pant
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        ' Ss and Inseam come back as the side and inseam ends of the hem, and the hem, seam and
        ' alignment steps below all build from them.
        SlackBackPantLength(Ss, Inseam)
        GetBackKneeLine(BSideWaist, BSideHip, BCrotchPt, BGrain, BHem, Ss, Inseam, SsAtKnee, InseamAtKnee)

        ' Hemline styles 1, 2 and 4 or higher turn the hem up by only the seam allowance; styles 0
        ' and 3 use the full hem width. For example, PantsHemline = 3 gives HemAllowance =
        ' udtSetting.HemWidth.
        If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
            HemAllowance = udtSetting.SeamAll
        Else : HemAllowance = udtSetting.HemWidth
        End If

        Dim SsAtWaist As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ''Add stitchline and any darts, tucks, pleats
        Select Case udtStyle.LWaist
            ' Style 8 is elastic, 4 is a plain waist, and every other value draws darts, tucks or
            ' pleats.
            Case 8 ''Elastic Waistband
                If udtStyle.WildCut Then
                    DrawWildCutElasticPantBackDarts(BSideWaist, CbWaistPt)
                Else
                    DrawElasticPantBackDarts(BSideWaist)
                End If
            Case 4  ''Plain(No Darts)
                ''The length of the Waist is calculated (minus any Darts)
                AddLineBP(CbWaistPt, BSideWaist)
                ' The plain waist stores the whole centre-back-to-side line as the back waist
                ' length.
                gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
            Case Else ''Darts,tucks or Pleats
                ' A dart count outside 1 to 3 matches no case, so no waistline is drawn for it.
                Select Case udtStyle.NumBWaistDarts
                    Case 1 ''One Darts
                        If udtStyle.WildCut Then
                            DrawWildCutOneBackPantDart(BSideWaist, CbWaistPt)
                        Else : DrawOneBackPantDart()
                        End If
                    Case 2 ''Two Darts
                        If udtStyle.WildCut Then
                            DrawWildCutTwoBackPantDarts(BSideWaist, CbWaistPt)
                        Else : DrawTwoBackPantDarts()
                        End If
                    Case 3 ''Three Darts
                        '' The Waist Darts,tucks or Pleats are drawn
                        ''The 3rd Dart is a V-Dart from the Side Hip
                        ''It's length is FSideHip.X-FMidCrotch.X
                        If udtStyle.WildCut Then
                            DrawWildCutThreeBackPantDarts(BSideWaist, CbWaistPt)
                        Else : DrawThreeBackPantDarts(BSideWaist)
                        End If
                End Select
        End Select
        ''Add the Side Fold of the Pant
        If udtStyle.WildCut Then
            ' Wild cut: only the 2 units nearest the waist are drawn solid, and the rest of the
            ' side fold down to the hip is drawn as markings.
            Locate(BSideHip, BSideWaist, 2, P0)
            AddLineBP(BSideWaist, P0)
            DrawMarkings(BSideHip, P0)
        Else
            ' The side fold follows a curve through BSideHip, a point 0.25 above it and
            ' BSideWaist. P0 and P1 are located on that curve at distances 2 and 2.25.
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2, P0)
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)

            Select Case udtStyle.PantLegStyle
                ' With no leg style, the whole curve is drawn as markings, and a flat line runs
                ' from the side waist to the hip's X at waist height.
                Case 4 ''None
                    DrawArcMarkings(BSideWaist, dpP1, BSideHip)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(BSideWaist, dpP0)
                Case Else
                    ''Draw fold line
                    AddArcBP(BSideWaist, P1, P0)
                    DrawMarkings(P0, BSideHip)
            End Select
        End If
        ''Add the Back Legline
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        ' LegLength is only a scratch value here. The back crotch length is the centre-back line
        ' plus the curve length.
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        ' With no leg style, the inseam is made vertical by moving its hem end under the crotch
        ' point.
        If udtStyle.PantLegStyle = 4 Then Inseam.X = BCrotchPt.X
        AddLineBP(Inseam, BCrotchPt)
        ' Bell legs get a curved hem. Its control point sits 1 unit in and 0.05 up from the side
        ' hem point.
        If udtStyle.PantLegStyle = 2 Then
            dpP0.X = Ss.X - 1
            dpP0.Y = Ss.Y + 0.05
            DrawHemlineCurve(Ss, dpP0, Inseam)
            If udtSetting.SeamAll > 0 Then
                ' P0 and P1 are stepped SeamAll along the inseam from each end and then turned by
                ' gdRAngle, which offsets them to the seam line. P1 is then pushed HemAllowance
                ' beyond P0, and InseamAtHem is set HemAllowance from P0 at -8 degrees, giving the
                ' slant of the turned-up hem edge.
                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
                Locate(P0, P1, -HemAllowance, P1)
                LinePt(P0, P1, HemAllowance, DEG2RAD(-8), InseamAtHem)
                DrawHemlineSeam(P0, InseamAtHem)
                dpP0.X = Ss.X - 1
                dpP0.Y = Ss.Y + 0.05 - HemAllowance
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y - HemAllowance
                DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
            End If
        End If

        ' Gap between the front and back side-hip distances. For example, FSideHip.X = 10 and
        ' BSideHip.X = -10.5 give SideDiff = 0.5.
        Dim SideDiff As Double = Math.Abs(Math.Abs(FSideHip.X) - Math.Abs(BSideHip.X))

        ' After the back hip and hem side points are shifted by SideDiff, the angle they form with
        ' the front's saved side-hem point gives DartAngle. Bell legs use half of it to close the
        ' back onto the front.
        dpP0.X = BSideHip.X - SideDiff
        dpP0.Y = BSideHip.Y
        dpP1.X = Ss.X - SideDiff
        dpP1.Y = Ss.Y
        DartAngle = CalcAngle(dpP0, gdpFSsAtHem, dpP1)

        Select Case udtStyle.PantLegStyle
            ' Straight hem: the seam-allowance corner sits SeamAll to the left of the inseam and
            ' HemAllowance below it. The front mirrors this with +SeamAll.
            Case 4
                DrawHemline(Ss, Inseam)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemlineSeam(dpP0, InseamAtHem)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y - HemAllowance
                    DrawHemlineSeam(dpP1, InseamAtHem)
                End If
        End Select
        ''Now the pieces are aligned and rotated
        If udtStyle.PantLegStyle = 2 Then
            ' The side waist point is swung about the hip by minus half DartAngle, keeping the
            ' hip-to-waist length. The back is then aligned so that BSideHip and Ss land on
            ' FSideHip and the front side hem.
            LegLength = LINELENGTH(BSideWaist, BSideHip)
            If udtStyle.PantLegStyle = 2 Then LinePt(BSideHip, BSideWaist, LegLength, -(DartAngle / 2), BSideWaist)
            AlignPieces(112, BSideHip, Ss, FSideHip, gdpFSsAtHem)
        End If
        Select Case udtStyle.PantLegStyle
            Case 2 'Bell
                ''Rotate the Back Pant
                bReturnVal = gActiveCAD.SelectAll
                RotateSelectedBP(BSideHip, DartAngle / 2)
                gActiveCAD.DeSelectAll()
            Case 4 'None
                ' With no leg style, the back layer is only shifted in X by SideDiff, and nothing
                ' is rotated.
                dpP0.X = SideDiff
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
        End Select
        ' The grainline runs along the front side-hip X, where a side seam would otherwise be,
        ' from 5 units off the hip to 2 units past the hem side point.
        dpP0.X = FSideHip.X
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        ' Seam allowance is added around the back piece's layer only.
        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'Add BOTH HALVES NOTES
        dpP0.X = -4
        dpP0.Y = CfWaistPt.Y - 7
        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, 108)
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
        ' Every back entity is moved onto layer 108, so front and back become one piece.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
    End Sub
    ''' <summary>
    ''' Front half for elastic-waist slacks, which then drafts the matching back. Its outputs
    ''' gdpFSsAtHem and gdpFInseam are read by the back routine.
    ''' </summary>
    Friend Sub NoSideseamElasticSlacksFront()

        Try
            ' New front entities go onto layer 108 in the front colour.
            gActiveCAD.SetLayer(-1, 108)
            gActiveCAD.SetColor(-1, colLFront)
            ''Get the dimensions of the Pant
            GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

            SlackFrontPantLength(Ss, Inseam)

            If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
                HemAllowance = udtSetting.SeamAll
            Else : HemAllowance = udtSetting.HemWidth
            End If
            ''Draw FCbWaistline
            AddLineBP(CfWaistPt, FSideWaist)
            ' The full front waist line is stored as the front waist length, because an elastic
            ' front takes no darts.
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ''Draw FSideHipLength
            dpP1.X = FSideHip.X
            dpP1.Y = FSideHip.Y + 0.25
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2, P0)
            LocatePtArc(FSideHip, dpP1, FSideWaist, 2.25, P1)
            Select Case udtStyle.PantLegStyle
                Case 4 ''None
                    DrawArcMarkings(FSideWaist, dpP1, FSideHip)
                    dpP0.X = FSideHip.X
                    dpP0.Y = FSideWaist.Y
                    AddLineBP(FSideWaist, dpP0)
                Case Else
                    AddArcBP(FSideWaist, P1, P0)
            End Select

            AddArcBP(FMidHip, FMidCrotch, FCrotchPt)
            LegLength = LENGTHOFARC(FMidHip, FMidCrotch, FCrotchPt)
            Select Case udtStyle.LClosure
                ' Closure 9 marks the centre front as markings for a cut-on fly instead of a solid
                ' line. The crotch length is measured either way.
                Case 9 ''Cut on line is marked
                    DrawMarkings(CfWaistPt, FMidHip)
                Case Else
                    AddLineBP(CfWaistPt, FMidHip)
            End Select

            gdFCrotchLength = LINELENGTH(CfWaistPt, FMidHip) + LegLength

            ' The crotch extension curves from FCrotchPt through two points placed from
            ' FCrotchExt. For example, FCrotchExt = 2 gives a middle point at X 1.5, 1 below the
            ' crotch, and an end at X 1.25, 2 below it. The inseam starts from that end.
            dpP1.X = FCrotchExt - 0.5
            dpP1.Y = FCrotchPt.Y - (FCrotchExt / 2)
            dpP2.X = FCrotchExt - 0.75
            dpP2.Y = FCrotchPt.Y - FCrotchExt
            AddArcBP(FCrotchPt, dpP1, dpP2)
            dpP0.X = FCrotchExt - 0.75
            dpP0.Y = FCrotchPt.Y - FCrotchExt

            AddLineBP(dpP0, Inseam)
            ' LegLength is reused here for the inseam line length.
            LegLength = LINELENGTH(dpP0, Inseam)
            Select Case udtStyle.PantLegStyle
                Case 2
                    ''draw hemline from side seam to center back
                    dpP0.X = Ss.X + 1
                    dpP0.Y = Ss.Y + 0.05  ''pick point for curvature
                    DrawHemlineCurve(Ss, dpP0, Inseam)
                    dpP0.X = Inseam.X + udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    dpP1.X = (FCrotchExt - 0.75) + udtSetting.SeamAll
                    dpP1.Y = FCrotchPt.Y - FCrotchExt

                    ''draw inseam line with hem allowance
                    Locate(dpP0, dpP1, HemAllowance, P0)
                    dpP1.X = dpP0.X - HemAllowance
                    dpP1.Y = Ss.Y
                    DartAngle = CalcAngle(dpP0, P0, dpP1)
                    LinePt(dpP0, P0, HemAllowance, DartAngle * 2, InseamAtHem)


                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Ss.X + 1  ''pick point for curvature
                        dpP0.Y = Ss.Y + 0.05 - HemAllowance
                        dpP1.X = Ss.X
                        dpP1.Y = Ss.Y - HemAllowance
                        DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
                        ''draw inseam line with seam allowance
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
                Case 4
                    ' Straight hem: the seam corner sits SeamAll to the right of the inseam and
                    ' HemAllowance below, mirroring the back's -SeamAll.
                    InseamAtHem.X = Inseam.X + udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemline(Inseam, Ss)
                    ''Draw Seam Allowance
                    If udtSetting.SeamAll > 0 Then
                        dpP0.X = Inseam.X + udtSetting.SeamAll
                        dpP0.Y = Inseam.Y
                        DrawHemlineSeam(dpP0, InseamAtHem)
                        dpP0.X = Ss.X
                        dpP0.Y = Ss.Y - HemAllowance
                        DrawHemlineSeam(dpP0, InseamAtHem)
                    End If
            End Select
            ' These saved hem points are read by the back routine for DartAngle and AlignPieces,
            ' so they must be set before the back call below.
            gdpFSsAtHem.X = Ss.X
            gdpFSsAtHem.Y = Ss.Y
            gdpFInseam.X = Inseam.X
            gdpFInseam.Y = Inseam.Y

            ' The waist line is bridged across the fold from the front side waist to 0.5 short of
            ' the back side waist in X.
            dpP0.X = BSideWaist.X - 0.5
            dpP0.Y = BSideWaist.Y
            AddLineBP(FSideWaist, dpP0)
            If udtStyle.LClosure = 9 Then
                CutOnFlyFront(CfWaistPt, FMidHip)
            End If
            If udtSetting.SeamAll > 0 Then AddSeams(108, colLFront, True)
            ' The back is drafted straight after, while the front's globals are current and the
            ' layer is still unmerged.
            NoSideseamElasticSlacksBack()

        Catch ex As Exception
            ' Errors raised here, including those from the back call, are reported under this
            ' method's name.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Elastic back: the same drafting as the darted back, but the waist is one plain line with no
    ''' darts.
    ''' </summary>
    Friend Sub NoSideseamElasticSlacksBack()
        ' Until the final merge, back entities go onto layer 112.
        gActiveCAD.SetLayer(-1, 112)
        gActiveCAD.SetColor(-1, colLBack)

        ''Get the dimensions of the Pant
        GetPantDimensions(CfWaistPt, CbWaistPt, FSideWaist, BSideWaist, FMidHip, BMidHip, FSideHip, BSideHip, FCrotchPt, BCrotchPt, FMidCrotch, BMidCrotch, FWaist, BWaist, FGrain, BGrain, FHem, BHem, FCrotchExt, BCrotchExt, FDart, BDart, SDart)

        SlackBackPantLength(Ss, Inseam)

        If udtStyle.PantsHemline > 0 And udtStyle.PantsHemline <> 3 Then
            HemAllowance = udtSetting.SeamAll
        Else : HemAllowance = udtSetting.HemWidth
        End If

        ' Built like the darted back, but this plain waist line always sets gdBWaistLength.
        Dim SsAtWaist As Double = BSideWaist.Y - udtSetting.KneeDepth + udtSetting.SsDrop

        ''Add stitchline
        AddLineBP(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)


        ''Add the Side Fold of the Pant
        If udtStyle.WildCut Then
            Locate(BSideHip, BSideWaist, 2, P0)
            AddLineBP(BSideWaist, P0)
            DrawMarkings(BSideHip, P0)
        Else
            dpP1.X = BSideHip.X
            dpP1.Y = BSideHip.Y + 0.25
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2, P0)
            LocatePtArc(BSideHip, dpP1, BSideWaist, 2.25, P1)
            Select Case udtStyle.PantLegStyle
                Case 4 ''None
                    DrawArcMarkings(BSideWaist, dpP1, BSideHip)
                    dpP0.X = BSideHip.X
                    dpP0.Y = BSideWaist.Y
                    AddLineBP(BSideWaist, dpP0)
                Case Else
                    ''Draw fold line
                    AddArcBP(BSideWaist, P1, P0)
            End Select
        End If
        ''Add the Back Legline
        AddArcBP(BMidHip, BMidCrotch, BCrotchPt)
        LegLength = LENGTHOFARC(BMidHip, BMidCrotch, BCrotchPt)
        AddLineBP(BMidHip, CbWaistPt)
        gdBCrotchLength = LINELENGTH(CbWaistPt, BMidHip) + LegLength
        If udtStyle.PantLegStyle = 4 Then Inseam.X = BCrotchPt.X
        AddLineBP(Inseam, BCrotchPt)
        If udtStyle.PantLegStyle = 2 Then
            dpP0.X = Ss.X - 1
            dpP0.Y = Ss.Y + 0.05
            DrawHemlineCurve(Ss, dpP0, Inseam)
            ' The bell inseam seam allowance and the slanted hem corner at -8 degrees match the
            ' darted back step for step.
            If udtSetting.SeamAll > 0 Then
                Locate(Inseam, BCrotchPt, udtSetting.SeamAll, P0)
                Locate(BCrotchPt, Inseam, udtSetting.SeamAll, P1)
                LinePt(BCrotchPt, P1, udtSetting.SeamAll, -gdRAngle, P1)
                LinePt(Inseam, P0, udtSetting.SeamAll, gdRAngle, P0)
                Locate(P0, P1, -HemAllowance, P1)
                LinePt(P0, P1, HemAllowance, DEG2RAD(-8), InseamAtHem)
                DrawHemlineSeam(P0, InseamAtHem)
                dpP0.X = Ss.X - 1
                dpP0.Y = Ss.Y + 0.05 - HemAllowance
                dpP1.X = Ss.X
                dpP1.Y = Ss.Y - HemAllowance
                DrawHemlineSeamCurve(dpP1, dpP0, InseamAtHem)
            End If
        End If

        ' SideDiff and DartAngle are derived exactly as in the darted back and depend on
        ' gdpFSsAtHem from the front.
        Dim SideDiff As Double = Math.Abs(Math.Abs(FSideHip.X) - Math.Abs(BSideHip.X))

        dpP0.X = BSideHip.X - SideDiff
        dpP0.Y = BSideHip.Y
        dpP1.X = Ss.X - SideDiff
        dpP1.Y = Ss.Y
        DartAngle = CalcAngle(dpP0, gdpFSsAtHem, dpP1)

        Select Case udtStyle.PantLegStyle
            Case 4
                DrawHemline(Ss, Inseam)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = Inseam.X - udtSetting.SeamAll
                    dpP0.Y = Inseam.Y
                    InseamAtHem.X = Inseam.X - udtSetting.SeamAll
                    InseamAtHem.Y = Inseam.Y - HemAllowance
                    DrawHemlineSeam(dpP0, InseamAtHem)
                    dpP1.X = Ss.X
                    dpP1.Y = Ss.Y - HemAllowance
                    DrawHemlineSeam(dpP1, InseamAtHem)
                End If
        End Select

        ' The waist line across the fold is drawn while layer 112 is current and before alignment,
        ' so it moves with the back piece.
        AddLineBP(FSideWaist, BSideWaist)

        ''Now the pieces are aligned and rotated
        If udtStyle.PantLegStyle = 2 Then
            ' The bell back is closed by splitting DartAngle: half turns the side waist point, and
            ' the other half rotates the selection.
            LegLength = LINELENGTH(BSideWaist, BSideHip)
            If udtStyle.PantLegStyle = 2 Then LinePt(BSideHip, BSideWaist, LegLength, -(DartAngle / 2), BSideWaist)
            AlignPieces(112, BSideHip, Ss, FSideHip, gdpFSsAtHem)
        End If
        Select Case udtStyle.PantLegStyle
            Case 2 'Bell
                ''Rotate the Back Pant
                bReturnVal = gActiveCAD.SelectAll
                RotateSelectedBP(BSideHip, DartAngle / 2)
                gActiveCAD.DeSelectAll()
            Case 4 'None
                ' With no leg style, the back layer is shifted by SideDiff in X only.
                dpP0.X = SideDiff
                dpP0.Y = 0
                SeparatePieces(112, dpP0)
        End Select
        ''Add Grainline
        dpP0.X = FSideHip.X
        ' The grainline runs along the front side-hip X, from 5 units off the hip to 2 past the
        ' hem side point.
        dpP0.Y = FSideHip.Y - 5
        dpP1.X = FSideHip.X
        dpP1.Y = Ss.Y + 2
        LegLength = LINELENGTH(dpP0, dpP1)
        DrawGrainline(dpP0, dpP1)

        If udtSetting.SeamAll > 0 Then AddSeams(112, colLBack, True)

        'Add BOTH HALVES NOTES
        dpP0.X = -4
        ' The label goes on layer 108 at X -4, 7 below the front waist's Y.
        dpP0.Y = CfWaistPt.Y - 7
        gsPieceName = "Front and Back"
        DrawStyleText(dpP0, 108)
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 108 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
        ' All layer-112 entities are moved to layer 108, joining the halves into one piece.
        bReturnVal = gActiveCAD.First(EHandle)
        Do While bReturnVal
            lLayer = gActiveCAD.GetLayer(EHandle)
            If lLayer = 112 Then
                gActiveCAD.SetLayer(EHandle, 108)
            End If
            bReturnVal = gActiveCAD.Next(EHandle)
        Loop
    End Sub
End Module
