''' <summary>
''' Builds the front, back and, for two styles, separate sleeve pattern pieces of a set of chemise,
''' partlet, shift and combination garments. Each routine computes points from the measurement and
''' setting records and emits lines, arcs, markings and labels through gActiveCAD, with fronts on
''' layer 100, backs on layer 104 and separate sleeves on layer 119. Fronts are laid out with center
''' front at X = 0 and the side toward negative X, and backs start at center back X = -gdBodyWidth;
''' the waist sits at Y = 0 and the hem at a negative Y. The module-level points and measures are
''' scratch state shared by every routine and kept between calls, so a routine sees whatever the
''' previous one left. Several back routines read gdFShLth or gdFSideseamLength stored by their
''' front partner, so the front must run first, and back and sleeve layers are then shifted clear
''' with SeparatePieces.
''' </summary>
Module modUndergarments
    ''' <summary>
    ''' Module-level scratch points shared by every pattern routine; they keep their values between
    ''' calls, so a routine that reads one it has not assigned gets what the previous routine left
    ''' there.
    ''' </summary>
    Dim CfWaistPt As Point2d
    ''' <summary>
    ''' This BNeckPt is the module field used by ShiftBack and CombinationBack; GatheredPartletBack
    ''' and PartletBack declare a local of the same name, which hides this one inside those methods.
    ''' </summary>
    Dim CbWaistPt, CbNeckPt, FUDartPoint, BNeckPt, BLDartPoint As Point2d, FLDartPoint, BUDartPoint, BArmDepth As Point2d
    Dim CfNeckPt, CfHem, CbHem, FSideHem, BSideHem As Point2d, FArmDepth As Point2d
    ''' <summary>
    ''' BustAdj is assigned only by BustCupAdjustment in PartletFront and CombinationFront; the
    ''' other fronts pass DrawNecklineFront whatever value an earlier call left, which is zero
    ''' before any such call. SideDartAngle is set in this module only by GatheredPartletFront.
    ''' </summary>
    Dim BustAdj, SideDartAngle As Double
    Dim ArmscyeTop, ArmscyeBottom, ShoulderLeft, ShoulderRight As Point2d
    Dim NeckPt, ShoulderPt, LArmMid, UarmMid As Point2d
    Dim BSideWaist As Point2d
    Dim TopWristPt, BottomWristPt As Point2d
    Dim BHip, BChest, FrontFinLength, BackFinLength As Double
    ''' <summary>
    ''' dpP0 and dpP1 are throwaway helper points reused for label positions, seam-allowance mark
    ''' ends, arc helper points and the SeparatePieces offset; dAngle holds either a flare angle or
    ''' a dart angle from INCHtoRAD.
    ''' </summary>
    Dim dpP0, dpP1 As Point2d, dAngle As Double
    Dim FChest, Depth, FHip, FWaist, BWaist As Double
    ''' <summary>
    ''' P0 serves as both the dolman underarm point and the godet mark position; LegLength holds a
    ''' side-seam length for the flare and, in RaglanChemise, also the neckline arc length.
    ''' </summary>
    Dim FSideWaist As Point2d, P0 As Point2d, LegLength As Double
    ''' <summary>
    ''' Draws the dolman front as one piece whose sleeve runs straight out along the shoulder slope
    ''' from the neck point, with its underarm joined directly to the side seam. It must run before
    ''' DolmanChemiseBack, which reuses the gdFShLth stored here.
    ''' </summary>
    Friend Sub DolmanChemiseFront()
        Try
            '-------------------------------------------------------------------------
            'Dolman Chemise
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' Only FChest from this call feeds the geometry below; the side seam is drawn straight
            ' down at the chest width.
            GetFrontChestHipStraight(FChest, FHip)
            FrontFinLength = -udtSetting.FinLength
            ' Two thirds of the center-front measure: Cf = 18 gives Depth = 12, and with Armdrop =
            ' 2 the armhole point ends up 10 above the waist.
            Depth = udtMeas.Cf / 3 * 2
            'Armhole
            FArmDepth.X = -FChest
            ' Side waist and side hem take this same X, so without flare the whole side seam is
            ' vertical.
            FArmDepth.Y = Depth - udtSetting.Armdrop
            'Side Waist
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            'Side Hem
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            'Center Front Bottom
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            '------------------------------------------------------------------------
            'Front Bodice
            '------------------------------------------------------------------------
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            ' DrawNecklineFront leaves its neck and shoulder points in gdpFNeckPt and gdpFShldPt;
            ' they are copied into the working points right after it runs.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Front shoulder length, kept globally because the back piece sizes its sleeve from it
            ' and the shoulder mark below is placed with it.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-----------------------------------------------------------------------
            'Draw Sleeve from top of shoulder/neck
            '-----------------------------------------------------------------------
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' TopWristPt was placed SleeveLength + 6 + shoulder length out along the
            ' neck-to-shoulder direction from NeckPt; the wrist edge is then built from TopWristPt
            ' with half the sleeve hem circumference, first as a point back toward the neck and
            ' then turned by -gdRAngle through LinePt.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            ' The back piece passes +gdRAngle at this step, so the two wrist edges turn in
            ' opposite directions and mirror each other.
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            AddLineBP(NeckPt, TopWristPt)
            ' ShoulderPt is moved onto the drawn sleeve line at the original shoulder length from
            ' the neck, so the filled rectangle mark sits on the upper edge instead of at the
            ' drafted shoulder point.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            '------------------------------------------------------------------------
            'Set Sleeve Shape
            '------------------------------------------------------------------------
            Call FilledRectangleMarking(ShoulderPt)
            '------------------------------------------------------------------------
            'Draw Shape
            '------------------------------------------------------------------------
            AddLineBP(TopWristPt, BottomWristPt)
            ' Each piece carries half the wrist, so the finished wrist is twice this edge; the
            ' edge must already hold the LinePt result for the length to be right.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            ' Underarm point half a sleeve length toward center front, level with the lower wrist
            ' corner: SleeveLength 20 puts it 10 in from BottomWristPt.
            P0.X = BottomWristPt.X + udtSetting.SleeveLength / 2
            P0.Y = BottomWristPt.Y
            AddLineBP(BottomWristPt, P0)
            AddLineBP(P0, FArmDepth)
            '------------------------------------------------------------------------
            'Draw Side Hem
            '------------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 2) Then
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)

            ' For HemlineSweep 4 a filled circle marks the point GodetHeight up the side seam from
            ' the hem, measured toward the side waist.
            If (udtStyle.HemlineSweep = 4) Then
                Locate(FSideHem, FSideWaist, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '-------------------------------------------------------------------------
            'Center Front Hem
            '--------------------------------------------------------------------------
            dpP1.X = CfHem.X - 0.25
            ' dpP1 sits 0.25 in from center front at hem height and is the arc's second point,
            ' which keeps the curved hem nearly level where it leaves center front; only
            ' HemlineSweep 2 curves the hem, every other value gives a straight one.
            dpP1.Y = CfHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If
            '-----------------------------------------------------------------------
            'Text Style Name
            '-----------------------------------------------------------------------
            dpP0.X = FArmDepth.X + 4
            ' Label placed 4 in from the side and 2 below the armhole point, inside the bodice.
            dpP0.Y = FArmDepth.Y - 2
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            ' Seam allowances are added only for a positive SeamAll; zero or a negative value
            ' leaves the piece at finished size.
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If
        Catch ex As Exception
            ' Errors are reported through GeneralError under this method's name rather than
            ' propagated, so the caller carries on with whatever had been drawn before the
            ' failure.
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of DolmanChemiseFront for the back, laid out from center back at -gdBodyWidth. It
    ''' reads gdFShLth for the sleeve and shoulder mark, so the front must have run first or a stale
    ''' length is used.
    ''' </summary>
    Friend Sub DolmanChemiseBack()
        Try
            '-------------------------------------------------------------------------
            'Dolman Chemise
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetBackChestHipStraight(BChest, BHip)
            BackFinLength = -udtSetting.FinLength
            Depth = udtMeas.Cf / 3 * 2
            'Armhole
            BArmDepth.X = -(gdBodyWidth - BChest)
            ' BArmDepth.X = -(gdBodyWidth - BChest) puts the side BChest to the right of center
            ' back: gdBodyWidth 30 and BChest 10 give X = -20.
            BArmDepth.Y = Depth - udtSetting.Armdrop
            'Side Waist
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = 0
            'Side Hem
            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength
            'Center Back Bottom
            CbHem.X = -gdBodyWidth
            ' Center back at hem height; the back hem runs from here across to BSideHem.
            CbHem.Y = BackFinLength
            '------------------------------------------------------------------------
            'Back Bodice
            '------------------------------------------------------------------------
            DrawNecklineBack(BackFinLength, 104, colUBack)
            ' DrawNecklineBack leaves its points in gdpBNeckPt and gdpBShldPt.
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y
            '-----------------------------------------------------------------------
            'Draw Sleeve from top of shoulder/neck
            '-----------------------------------------------------------------------
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' The sleeve length adds the front's gdFShLth rather than a back shoulder length, so
            ' front and back sleeves reach the same distance from the neck and their seams match.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
            AddLineBP(NeckPt, TopWristPt)
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            '------------------------------------------------------------------------
            'Set Sleeve
            '------------------------------------------------------------------------
            Call FilledRectangleMarking(ShoulderPt)
            '------------------------------------------------------------------------
            'Draw Shape
            '------------------------------------------------------------------------
            AddLineBP(TopWristPt, BottomWristPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            ' Subtracted because on the back the center lies toward negative X; this keeps the
            ' underarm point moving toward center back, as the front's moves toward center front.
            P0.X = BottomWristPt.X - udtSetting.SleeveLength / 2
            P0.Y = BottomWristPt.Y
            AddLineBP(BottomWristPt, P0)
            AddLineBP(P0, BArmDepth)
            '------------------------------------------------------------------------
            'Side Hem
            '------------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 2) Then
                LegLength = LINELENGTH(BArmDepth, BSideHem)
                dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
            End If
            AddLineBP(BArmDepth, BSideHem)

            If (udtStyle.HemlineSweep = 4) Then
                Call Locate(BSideHem, BSideWaist, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If

            '----------------------------------------------------------------------------
            'Center Back Hem
            '----------------------------------------------------------------------------
            dpP1.X = CbHem.X + 0.25
            ' dpP1 lies 0.25 to the right of center back, the mirror of the front's -0.25 helper
            ' point.
            dpP1.Y = CbHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CbHem, dpP1, BSideHem)
            Else
                AddLineBP(CbHem, BSideHem)
            End If
            '-----------------------------------------------------------------------
            'Text Style Name
            '-----------------------------------------------------------------------
            dpP0.X = CbHem.X + 4
            dpP0.Y = BArmDepth.Y - 2
            gsPieceName = "Back"
            Call DrawText(dpP0, 104)
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(104, colUBack, True)
            End If
            'Separate Pieces
            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            ' Layer 104 moves left by twice (SleeveLength + 8), for example -56 when SleeveLength
            ' is 20, so the shift grows with the sleeve; the amount is kept in gdBackXOffset.
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)
            gdBackXOffset = dpP0.X

        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a yoke-style front and a separate rectangular sleeve on layer 119 in one call; the
    ''' straight neckline step from center front to -FChest and then down to the armhole point forms
    ''' the edge the two pieces share.
    ''' </summary>
    Friend Sub YokedChemise()
        Try
            '-------------------------------------------------------------------------
            'Yoke Chemise
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetFrontChestHipStraight(FChest, FHip)
            FrontFinLength = -udtSetting.FinLength
            ' Depth here is half of Cb, unlike the two-thirds-of-Cf depth of the dolman pieces.
            Depth = udtMeas.Cb / 2
            'Armhole
            FArmDepth.X = -(FChest * 1.5)
            ' The armhole point is pushed out to one and a half times the front chest, so FChest
            ' 10 puts it at X = -15, half a chest width beyond -FChest.
            FArmDepth.Y = Depth - udtSetting.Armdrop
            'Side Waist
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            'Side Hem
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            'Center Front Bottom
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            '------------------------------------------------------------------------
            'Front Bodice
            '------------------------------------------------------------------------
            CfNeckPt.X = 0
            ' Center-front neck point FNeckDepth below the top of the Cf measure; it is set
            ' directly because this routine calls CalcNeckline itself instead of going through
            ' DrawNecklineFront.
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CalcNeckline()
            ' CalcNeckShoulderPoints leaves the neck and shoulder points in gdpFNeckPt and
            ' gdpFShldPt, read just below.
            CalcNeckShoulderPoints(0)
            '------------------------------------------------------------------------
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Stored while NeckPt still holds the drafted neck point; NeckPt is reused below as a
            ' sleeve corner.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-----------------------------------------------------------------------
            'Draw Sleeve from top of shoulder/neck
            '-----------------------------------------------------------------------
            dpP0.X = FArmDepth.X - 1
            dpP0.Y = FArmDepth.Y
            ' dpP0 lies 1 unit left of FArmDepth at the same height, so it only supplies a
            ' horizontal direction; BottomWristPt lands SleeveLength to the left of the armhole
            ' point, and its Y is then pinned to the armhole height.
            Locate(FArmDepth, dpP0, udtSetting.SleeveLength, BottomWristPt)
            TopWristPt.X = BottomWristPt.X
            BottomWristPt.Y = FArmDepth.Y
            ' The sleeve's top edge is a fixed 16 above the wrist bottom, and TopWristPt takes the
            ' wrist X so the wrist edge is vertical; gdFinWrist later becomes 32.
            TopWristPt.Y = BottomWristPt.Y + 16
            '-------------------------------------------------------------------------
            'Sleeve
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' NeckPt is reused as the sleeve's inner top corner at -FChest, level with TopWristPt.
            NeckPt.X = -FChest
            NeckPt.Y = TopWristPt.Y
            dpP0.X = -FChest
            dpP0.Y = CfNeckPt.Y
            ' These two lines, from the inner top corner down to neck height and then to the
            ' armhole point, close the sleeve on its inner side; the front layer repeats the lower
            ' one so both pieces carry that edge.
            AddLineBP(dpP0, NeckPt)
            AddLineBP(FArmDepth, dpP0)
            ' Marks the top edge from the inner corner to the wrist, the edge the text below
            ' labels as the fold.
            DrawMarkings(NeckPt, TopWristPt)
            '----------------------------------------------------------------------
            'Draw Seam Line
            '----------------------------------------------------------------------
            If (udtSetting.SeamAll > 0) Then
                ' With seam allowance on, marks of length SeamAll run inward from both ends of the
                ' top edge.
                dpP0.X = NeckPt.X + udtSetting.SeamAll
                dpP0.Y = NeckPt.Y
                DrawMarkings(NeckPt, dpP0)
                dpP0.X = TopWristPt.X - udtSetting.SeamAll
                dpP0.Y = TopWristPt.Y
                DrawMarkings(TopWristPt, dpP0)
            End If

            dpP0.X = BottomWristPt.X + 3
            dpP0.Y = TopWristPt.Y - 0.5
            gsPieceName = "Place on Fold"
            AddTextBP(dpP0, gsPieceName)
            AddLineBP(TopWristPt, BottomWristPt)
            ' Twice the vertical wrist edge, so with the fixed 16 unit edge the finished wrist is
            ' always 32 for this style.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, FArmDepth)

            dpP0.X = BottomWristPt.X + 3
            dpP0.Y = TopWristPt.Y - 3
            gsPieceName = "Sleeve"
            Call DrawText(dpP0, 119)
            '-------------------------------------------------------------------------
            'Draw Front Shape
            '-------------------------------------------------------------------------
            'Draw Front Neckline
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' UClosure 0 draws center front through DrawCF and, with seam allowance on, SeamAll
            ' marks up from the neck and down from the hem; any other value gives a plain line.
            Select Case udtStyle.UClosure
                Case 0
                    Call DrawCF(CfNeckPt, CfHem)
                    If (udtSetting.SeamAll > 0) Then
                        dpP0.X = CfNeckPt.X
                        dpP0.Y = CfNeckPt.Y + udtSetting.SeamAll
                        Call DrawMarkings(CfNeckPt, dpP0)
                        dpP0.X = CfHem.X
                        dpP0.Y = CfHem.Y - udtSetting.SeamAll
                        Call DrawMarkings(CfHem, dpP0)
                    End If

                Case Else

                    AddLineBP(CfNeckPt, CfHem)

            End Select

            ' The front neckline is a straight step: across from center front to -FChest at neck
            ' height, then down to the armhole point.
            dpP0.X = -FChest
            dpP0.Y = CfNeckPt.Y
            AddLineBP(dpP0, CfNeckPt)
            AddLineBP(FArmDepth, dpP0)

            '------------------------------------------------------------------------
            'Draw Hem
            '------------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 2) Then
                'Get Degree Angle
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)
            ' Side seam length after any flare, kept in the global.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            '----------------------------------------------------------------------
            'Godet 
            '----------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 4) Then
                ' The godet mark is measured from the hem toward FArmDepth, the top of this side
                ' seam.
                Call Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '-------------------------------------------------------------------------
            'Draw Center Front Hem
            '-------------------------------------------------------------------------
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If

            'Text Style Name

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            '-----------------------------------------------------------------------
            'Draw Facing Turn Back
            '-----------------------------------------------------------------------

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            If (udtSetting.SeamAll > 0) Then
                ' Seams are added for the front layer and then the sleeve layer, both before the
                ' sleeve layer is moved.
                AddSeams(100, colUFront, True)
            End If
            If (udtSetting.SeamAll > 0) Then
                AddSeams(119, colSleeve, True)
            End If
            dpP0.X = -10
            dpP0.Y = 0
            ' Only the sleeve layer moves, 10 to the left; the front stays where it was drawn.
            Call SeparatePieces(119, dpP0)
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a raglan front and a separate sleeve: one neckline arc from center front to the
    ''' sleeve's top corner is split at its midpoint, the lower part going to the front and the
    ''' upper part to the sleeve, with the raglan line from the armhole point to that midpoint drawn
    ''' on both layers.
    ''' </summary>
    Friend Sub RaglanChemise()
        ' Arc points local to this call; both pieces must use the same ArcMidPt so their edges
        ' meet.
        Dim ArcMidPt, ArcPt As Point2d
        Try
            '-------------------------------------------------------------------------
            'Raglan Chemise
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetFrontChestHipStraight(FChest, FHip)
            FrontFinLength = -udtSetting.FinLength
            Depth = udtMeas.Cf / 3 * 2
            'Armhole
            FArmDepth.X = -(FChest + udtSetting.BodiceGathers)
            ' The armhole point adds BodiceGathers to the chest, so FChest 10 and BodiceGathers 3
            ' put it at X = -13 and widen the front by the gather amount.
            FArmDepth.Y = Depth - udtSetting.Armdrop
            'Side Waist
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            'Side Hem
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            'Center Front Bottom
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            '------------------------------------------------------------------------
            'Front Bodice
            '------------------------------------------------------------------------
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CalcNeckline()
            CalcNeckShoulderPoints(0)
            '------------------------------------------------------------------------
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '-----------------------------------------------------------------------
            'Draw Sleeve from top of shoulder/neck
            '-----------------------------------------------------------------------
            dpP0.X = FArmDepth.X - 1
            dpP0.Y = FArmDepth.Y
            Locate(FArmDepth, dpP0, udtSetting.SleeveLength, BottomWristPt)
            'Draw Raglan seam line
            TopWristPt.X = BottomWristPt.X
            BottomWristPt.Y = FArmDepth.Y
            ' The wrist edge is half the sleeve hem circumference tall: SleeveHemCir 12 gives 6,
            ' and gdFinWrist below doubles it back to 12.
            TopWristPt.Y = BottomWristPt.Y + udtSetting.SleeveHemCir / 2
            '--------------------------------------------------------------------------
            'Sleeve
            '--------------------------------------------------------------------------
            NeckPt.X = -FChest
            ' NeckPt becomes the sleeve's inner top corner at -FChest, level with TopWristPt; the
            ' neckline arc ends there.
            NeckPt.Y = TopWristPt.Y
            dpP0.X = -0.25
            dpP0.Y = CfNeckPt.Y
            ' The arc is defined by CfNeckPt, a helper 0.25 left of it at neck height, and NeckPt;
            ' ArcMidPt is its midpoint and LegLength its full length.
            LocateMidArc(CfNeckPt, dpP0, NeckPt, ArcMidPt)
            LegLength = LENGTHOFARC(CfNeckPt, dpP0, NeckPt)
            ' ArcPt lies half the arc length plus 0.25 along it, 5.25 for an arc of 10, giving a
            ' third point between ArcMidPt and NeckPt for the sleeve's part of the curve.
            LocatePtArc(CfNeckPt, dpP0, NeckPt, LegLength / 2 + 0.25, ArcPt)
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)
            ' The sleeve layer gets the upper part of the neckline and the raglan line down to the
            ' armhole point.
            AddArcBP(NeckPt, ArcPt, ArcMidPt)
            AddLineBP(FArmDepth, ArcMidPt)
            '-----------------------------------------------------------------------
            'Draw Grain Line and Place on Fold
            '-----------------------------------------------------------------------
            DrawMarkings(NeckPt, TopWristPt)
            '-----------------------------------------------------------------------
            'Draw Sleeve Seamline
            '-----------------------------------------------------------------------
            If (udtSetting.SeamAll > 0) Then
                ' With seam allowance on, the inner end of the top edge is marked through DrawCF
                ' and the wrist end through DrawMarkings, each SeamAll long.
                dpP1.X = NeckPt.X + udtSetting.SeamAll
                dpP1.Y = NeckPt.Y
                DrawCF(NeckPt, dpP1)
                dpP1.X = TopWristPt.X - udtSetting.SeamAll
                dpP1.Y = TopWristPt.Y
                DrawMarkings(TopWristPt, dpP1)
            End If
            '-----------------------------------------------------------
            'Draw Raglan seam line
            AddLineBP(TopWristPt, BottomWristPt)
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(BottomWristPt, FArmDepth)

            dpP0.X = BottomWristPt.X + 3
            dpP0.Y = TopWristPt.Y - 3
            gsPieceName = "Sleeve"
            Call DrawText(dpP0, 119)
            dpP0.X = BottomWristPt.X + 3
            dpP0.Y = TopWristPt.Y - 0.5
            gsPieceName = "Place on Fold"
            AddTextBP(dpP0, gsPieceName)
            '-------------------------------------------------------------------------
            'Draw Front Shape
            '-------------------------------------------------------------------------
            'Draw Front Neckline
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' Center front is always drawn through DrawCF here, whatever UClosure holds; the seam
            ' marks run SeamAll up from the neck and down from the hem.
            Call DrawCF(CfNeckPt, CfHem)
            If (udtSetting.SeamAll > 0) Then
                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                Call DrawCF(CfNeckPt, dpP1)
                dpP1.X = CfHem.X
                dpP1.Y = CfHem.Y - udtSetting.SeamAll
                Call DrawHemlineSeam(CfHem, dpP1)
            End If
            dpP0.X = -0.25
            dpP0.Y = CfNeckPt.Y
            ' Lower part of the same arc, from center front to ArcMidPt, plus the front's copy of
            ' the raglan line.
            AddArcBP(CfNeckPt, dpP0, ArcMidPt)
            AddLineBP(FArmDepth, ArcMidPt)
            '-----------------------------------------------------------------------
            'Draw Sidehem
            '-----------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 2) Then
                'Get Degree Angle
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)
            ' Side seam length after any flare, kept in the global.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            If (udtStyle.HemlineSweep = 4) Then
                Call Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '-------------------------------------------------------------------------
            'Draw Center Front Hem
            '-------------------------------------------------------------------------
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If
            'Text Style Name

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            '-----------------------------------------------------------------------
            'Draw Facing Turn Back
            '-----------------------------------------------------------------------

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            If (udtSetting.SeamAll > 0) Then
                AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0) Then
                AddSeams(119, colSleeve, True)
            End If

            dpP0.X = -10
            dpP0.Y = 0
            ' Only the sleeve layer moves, 10 to the left.
            Call SeparatePieces(119, dpP0)

        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a partlet front ending at the waist, with armhole curves and cowl darts built from the
    ''' shared neckline, chest and dart helpers. It must run before GatheredPartletBack, which reads
    ''' the gdFShLth and gdFSideseamLength set here.
    ''' </summary>
    Friend Sub GatheredPartletFront()
        Try
            Dim NeckAdj As Double, ShoulderAdj As Double
            ' Both finished lengths are zero, so the waist line at Y = 0 is the bottom edge of
            ' each partlet piece.
            FrontFinLength = 0
            BackFinLength = 0

            ' Only NeckAdj is used afterwards, by DrawAlternateCenterFront.
            GetExtensions(NeckAdj, ShoulderAdj)

            GetCfNeckPoint(CfNeckPt)
            GetChest(FChest, BChest)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)
            GetFrontDartPoint(FUDartPoint, FLDartPoint)
            Depth = udtMeas.Cb / 2

            'Draw Armhole
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            ' The side waist is 1 unit in from the armhole point, so the side seam slants toward
            ' center front by one unit.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = FrontFinLength
            CfWaistPt.X = 0
            CfWaistPt.Y = FrontFinLength

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            dpP0.X = -0.25
            dpP0.Y = CfNeckPt.Y
            ' Front neckline arc length, measured before the shoulder point is changed.
            gdFNeckLength = LENGTHOFARC(CfNeckPt, dpP0, NeckPt)
            If (udtSetting.ShoulderLength > 0) Then
                ' With a shoulder length set, the shoulder end is raised 0.25 and then relocated
                ' along the shoulder-to-neck direction by the negated ShoulderLength; a zero
                ' ShoulderLength skips the raise.
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            ' The dart angle comes from INCHtoRAD applied to the center-front line from neck to
            ' waist with an 8 unit value.
            SideDartAngle = INCHtoRAD(CfNeckPt, CfWaistPt, 8)
            ' The cowl darts take the adjusted shoulder and the armhole points just calculated, so
            ' CalcFrontArmhole has to run first.
            CalcCowlUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle,
                                    ArmscyeTop, ArmscyeBottom)
            'Now draw centerfront 
            DrawAlternateCenterFront(CfNeckPt, FrontFinLength, NeckAdj, 100, colUFront)
            '--------------------------------------------------------------------------------
            'Draw Front Lines
            '--------------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            dpP0.X = -0.25
            dpP0.Y = CfNeckPt.Y
            AddArcBP(CfNeckPt, dpP0, NeckPt)
            AddLineBP(NeckPt, ShoulderPt)
            ' Measured after the shoulder adjustment, so the back copies the adjusted length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)

            AddLineBP(FArmDepth, FSideWaist)
            AddLineBP(CfWaistPt, FSideWaist)
            ' Side waist and side seam length are published for GatheredPartletBack.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = -4
            dpP0.Y = 4
            gsPieceName = "Partlet Front"
            Call DrawStyleText(dpP0, 100)

            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back partlet; it has no error handler, so an exception goes to the caller. It reads gdFShLth
    ''' and gdFSideseamLength from GatheredPartletFront.
    ''' </summary>
    Friend Sub GatheredPartletBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        BackFinLength = 0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        CalcNeckShoulderPoints(0)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Depth = udtMeas.Cb / 2
        'Draw Armhole
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = BackFinLength
        CbNeckPt.X = -gdBodyWidth
        ' CbNeckPt first sits at the back neck depth; it is lowered a further 1.5 only after the
        ' darts are calculated, so the darts use the higher point and the drawn neckline the lower
        ' one.
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength

        ' Local point that hides the module-level BNeckPt within this method.
        Dim BNeckPt As Point2d
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = CbNeckPt.Y
        ' Back neckline arc length, measured before any point is moved.
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP0, BNeckPt)

        'Move the back shoulder point.
        Locate(ShoulderPt, BNeckPt, gdFShLth, BNeckPt)
        ' The move just above relocates BNeckPt from ShoulderPt at the front's gdFShLth, so both
        ' shoulder lines match; ShoulderPt itself is unchanged and feeds the armhole calculation.
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        gdpBSideWaist.X = BSideWaist.X
        dAngle = INCHtoRAD(CbNeckPt, CbWaistPt, 8)
        CalcCowlBackDarts(BNeckPt, ShoulderPt, BUDartPoint, UarmMid, LArmMid, BArmDepth, ArmscyeTop, dAngle)
        CbNeckPt.Y = udtMeas.Cb - udtSetting.BNeckDepth - 1.5
        Call DrawCenterBack(BackFinLength, 0, 104, colUBack)
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = CbNeckPt.Y
        AddArcBP(CbNeckPt, dpP0, BNeckPt)
        AddLineBP(BNeckPt, ShoulderPt)
        ' The armhole point is relocated so the back side seam from BSideWaist has the front's
        ' length; this follows CalcBackArmhole, so the lower arc ends at the moved point while
        ' UarmMid, ArmscyeTop and LArmMid keep their calculated positions.
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        AddArcBP(ShoulderPt, UarmMid, ArmscyeTop)
        AddArcBP(ArmscyeTop, LArmMid, BArmDepth)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        dpP0.X = -(gdBodyWidth - 4)
        dpP0.Y = 4
        gsPieceName = "Partlet Back"
        Call DrawText(dpP0, 104)
        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, True)
        End If
        dpP0.X = -7
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        ' The same shift is recorded as both the sloper and the back offset.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Partlet front whose bottom edge is derived from the side-seam length and rounded to a whole
    ''' unit so the center front and side reach the same height.
    ''' </summary>
    Friend Sub PartletFront()
        Try
            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' First used as the amount cut off the bottom of the side seam: Cb 16 and FinLength 10
            ' give 6.
            FrontFinLength = CInt(udtMeas.Cb - udtSetting.FinLength)
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            'Get True side length
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            'Get finished point. 
            Locate(FArmDepth, FSideWaist, gdFSideseamLength - FrontFinLength, FSideWaist)
            'Round to whole units to get waist and hem to meet.
            FSideWaist.Y = CInt(FSideWaist.Y)
            ' The side waist was moved to the seam length minus FrontFinLength from the armhole,
            ' so with a seam of 8 and FrontFinLength 6 it ends 2 below the armhole. Its Y is
            ' rounded by CInt, which sends halves to the even integer (6.5 to 6, 7.5 to 8), and
            ' FrontFinLength becomes that height so the hem and side meet.
            FrontFinLength = CInt(FSideWaist.Y)
            CfHem.X = 0
            CfHem.Y = FSideWaist.Y
            ' The neckline is drawn with the rounded FrontFinLength.
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            'Locate Shoulder points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            'Calculate Front armhole
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            'Draw front shoulderline
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            'Draw Front Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            AddLineBP(FArmDepth, FSideWaist)
            ' Recomputed after the shortening; PartletBack sizes its side seam from this length.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = -0.25
            dpP0.Y = CfHem.Y
            AddLineBP(CfHem, FSideWaist)
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back partlet with no error handler; its side seam length comes from the gdFSideseamLength
    ''' left by PartletFront.
    ''' </summary>
    Friend Sub PartletBack()
        giBBodySide = 0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        ' Provisional; BackFinLength is replaced below by the rounded side-waist height.
        BackFinLength = CInt(udtMeas.Cb - udtSetting.FinLength)
        Depth = udtMeas.Cb / 2
        'Draw Armhole
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        ' This X replaces the one GetBackSideWaist produced, so the back waist width comes from
        ' BWaist.
        BSideWaist.X = -(gdBodyWidth - BWaist)

        BSideWaist.Y = 0
        'Get finished point. 
        Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        ' BSideWaist was placed gdFSideseamLength from the armhole point toward the waist,
        ' matching the front seam; only BackFinLength is rounded, and CbHem takes the unrounded
        ' BSideWaist.Y.
        BackFinLength = CInt(BSideWaist.Y)
        CbHem.X = -gdBodyWidth
        CbHem.Y = BSideWaist.Y

        DrawNecklineBack(BackFinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Dim BNeckPt As Point2d

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        'Draw Shoulderline and side seam
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbHem.X + 0.25
        dpP0.Y = CbHem.Y
        AddLineBP(CbHem, BSideWaist)

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, True)
        End If

        'Add piece name
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        'Separate pieces
        dpP0.X = -7
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        ' Back offset recorded after the 7 unit shift left.
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Classic chemise front: a panel whose side drops straight from the shoulder line to the hem,
    ''' with no armhole curve; rectangle marks on the side show the shoulder corner and a point
    ''' (Bicep + 3) / 2 down from it.
    ''' </summary>
    Friend Sub ClassicChemiseFront()
        Try
            '-------------------------------------------------------------------------
            'Basic Chemise
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetFrontChestHipStraight(FChest, FHip)
            FrontFinLength = -udtSetting.FinLength
            '------------------------------------------------------------------------
            'Front Bodice
            '------------------------------------------------------------------------
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ' With HemlineSweep 2 the side starts at the drafted shoulder point; any other value
            ' starts it at -FChest, keeping the drafted shoulder height either way.
            Select Case udtStyle.HemlineSweep
                Case 2
                    ShoulderPt.X = gdpFShldPt.X
                Case Else
                    ShoulderPt.X = -FChest
            End Select

            ShoulderPt.Y = gdpFShldPt.Y
            FSideHem.X = ShoulderPt.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            AddLineBP(NeckPt, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            '------------------------------------------------------------------------
            'Set Sleeve Shape
            '------------------------------------------------------------------------
            Call RectangleMarking(ShoulderPt)
            '------------------------------------------------------------------------
            'Draw Side Hem
            '------------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 2) Then
                'Get Degree Angle
                LegLength = LINELENGTH(ShoulderPt, FSideHem)
                dAngle = INCHtoRAD(ShoulderPt, FSideHem, udtSetting.HemFlare) 'Get Angle
                ' The flare swings the side about the shoulder corner; -dAngle here, +dAngle on
                ' the back.
                LinePt(ShoulderPt, FSideHem, LegLength, -dAngle, FSideHem)
            End If

            AddLineBP(ShoulderPt, FSideHem)

            ' Bicep 12 puts the mark 7.5 down the side from the shoulder corner.
            Locate(ShoulderPt, FSideHem, (udtMeas.Bicep + 3) / 2, dpP0)
            Call FilledRectangleMarking(dpP0)
            ' GodetHeight is overwritten with the distance from that mark to the hem, so the godet
            ' circle placed from the hem lands on the same point as the filled rectangle; the
            ' changed setting stays in udtSetting after this call.
            udtSetting.GodetHeight = LINELENGTH(dpP0, FSideHem)
            If (udtStyle.HemlineSweep = 4) Then
                Call Locate(FSideHem, ShoulderPt, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '-------------------------------------------------------------------------
            'Draw Center Front Hem
            '-------------------------------------------------------------------------
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If
            'Text Style Name
            dpP0.X = -4
            dpP0.Y = 4
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart of ClassicChemiseFront; it recomputes GodetHeight from its own side and
    ''' shifts layer 104 by 20 to the left.
    ''' </summary>
    Friend Sub ClassicChemiseBack()
        Try
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            GetBackChestHipStraight(BChest, BHip)
            BackFinLength = -udtSetting.FinLength
            DrawNecklineBack(BackFinLength, 104, colUBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y

            Select Case udtStyle.HemlineSweep
                Case 2
                    ShoulderPt.X = gdpBShldPt.X
                Case Else
                    ' The straight-side back starts BChest to the right of center back, mirroring
                    ' the front's -FChest.
                    ShoulderPt.X = -(gdBodyWidth - BChest)
            End Select

            ShoulderPt.Y = gdpBShldPt.Y
            BSideHem.X = ShoulderPt.X
            BSideHem.Y = BackFinLength
            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength
            AddLineBP(NeckPt, ShoulderPt)
            '------------------------------------------------------------------------
            'Set Sleeve Shape
            '------------------------------------------------------------------------
            Call RectangleMarking(ShoulderPt)
            '------------------------------------------------------------------------
            'Draw Side Hem
            '------------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 2) Then
                'Get Degree Angle
                LegLength = LINELENGTH(ShoulderPt, BSideHem)
                dAngle = INCHtoRAD(ShoulderPt, BSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(ShoulderPt, BSideHem, LegLength, dAngle, BSideHem)
            End If

            AddLineBP(ShoulderPt, BSideHem)
            Locate(ShoulderPt, BSideHem, (udtMeas.Bicep + 3) / 2, dpP0)
            Call FilledRectangleMarking(dpP0)
            ' Overwrites GodetHeight again with the back's own mark-to-hem distance.
            udtSetting.GodetHeight = LINELENGTH(dpP0, BSideHem)
            If (udtStyle.HemlineSweep = 4) Then
                Call Locate(BSideHem, ShoulderPt, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '----------------------------------------------------------------------------
            'Center Back Hem
            '----------------------------------------------------------------------------
            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CbHem, dpP1, BSideHem)
            Else
                AddLineBP(CbHem, BSideHem)
            End If

            'Text Style Name
            dpP0.X = CbHem.X + 3
            dpP0.Y = 4
            gsPieceName = "Back"
            Call DrawText(dpP0, 104)
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(104, colUBack, True)
            End If
            dpP0.X = -20
            dpP0.Y = 0
            Call SeparatePieces(104, dpP0)

            gdBackXOffset = dpP0.X
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shift front with the full drafted shoulder and armhole and a straight or flared side.
    ''' HemlineSweep 2 takes the chest from GetChest, any other value from GetFrontChestHipStraight.
    ''' </summary>
    Friend Sub ShiftFront()
        Try
            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            If (udtStyle.HemlineSweep = 2) Then
                GetChest(FChest, BChest)
            Else
                GetFrontChestHipStraight(FChest, FHip)
            End If

            FrontFinLength = -udtSetting.FinLength
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)

            'Locate Shoulder points
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            'Calculate Front armhole
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            'Draw front shoulderline
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            'Draw Front Armhole
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            If (udtStyle.HemlineSweep = 2) Then
                'Get Degree Angle
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)
            ' Side seam length after any flare, kept in the global.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            '----------------------------------------------------------------------
            'Godet 
            '----------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 4) Then
                Call Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '-------------------------------------------------------------------------
            'Draw Center Front Hem
            '-------------------------------------------------------------------------
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Shift back with no error handler, so exceptions reach the caller; it picks its chest source
    ''' by HemlineSweep in the same way as ShiftFront.
    ''' </summary>
    Friend Sub ShiftBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        BackFinLength = -udtSetting.FinLength
        If (udtStyle.HemlineSweep = 2) Then
            GetChest(FChest, BChest)
        Else
            GetBackChestHipStraight(BChest, BHip)
        End If
        DrawNecklineBack(BackFinLength, 104, colUBack)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        If (udtStyle.HemlineSweep = 2) Then
            'Get Degree Angle
            LegLength = LINELENGTH(BArmDepth, BSideHem)
            dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare) 'Get Angle
            LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        End If

        AddLineBP(BArmDepth, BSideHem)

        If (udtStyle.HemlineSweep = 4) Then
            Call Locate(BSideHem, BArmDepth, udtSetting.GodetHeight, P0)
            Call FilledCircleMarking(P0)
        End If
        '----------------------------------------------------------------------------
        'Center Back Hem
        '----------------------------------------------------------------------------
        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        If (udtStyle.HemlineSweep = 2) Then
            AddArcBP(CbHem, dpP1, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        ' The shift is three times HemFlare to the left: HemFlare 4 gives -12, and a zero HemFlare
        ' leaves the back where it was drawn.
        dpP0.X = -udtSetting.HemFlare * 3
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Sleeveless front; the armscye top is placed from style settings instead of by
    ''' CalcFrontArmhole.
    ''' </summary>
    Friend Sub SleevelessChemiseFront()
        Try
            giFBodySide = 0
            '-------------------------------------------------------------------------
            'Sleeveless Chemise
            '-------------------------------------------------------------------------
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            If (udtStyle.HemlineSweep = 2) Then
                GetChest(FChest, BChest)
            Else
                GetFrontChestHipStraight(FChest, FHip)
            End If
            FrontFinLength = -udtSetting.FinLength
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ' ShoulderPt takes the neck point's height, so the shoulder line is level before it is
            ' relocated by the negated ShoulderLength.
            ShoulderPt.Y = gdpFNeckPt.Y
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'Locate the armscye top for sleeveless garments.  The armscye top is calculated based on
            'the height of the front and back chest point from the sholder line.
            'The distance of the chest points away from armhole is input as a style setting.
            ArmscyeTop.X = ShoulderPt.X - udtSetting.FChestWidth
            ' Armscye top sits halfway between shoulder height and armhole depth, raised by
            ' FChestLevel: shoulder 16 and armhole 6 give 11 + FChestLevel; FChestWidth moves it
            ' toward the side.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            AddLineBP(NeckPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            If (udtStyle.HemlineSweep = 2) Then
                'Get Degree Angle
                LegLength = LINELENGTH(FArmDepth, FSideHem)
                dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare) 'Get Angle
                LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)
            End If
            AddLineBP(FArmDepth, FSideHem)

            ' Side seam length after any flare, kept in the global.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)
            '----------------------------------------------------------------------
            'Godet 
            '----------------------------------------------------------------------
            If (udtStyle.HemlineSweep = 4) Then
                Call Locate(FSideHem, FArmDepth, udtSetting.GodetHeight, P0)
                Call FilledCircleMarking(P0)
            End If
            '-------------------------------------------------------------------------
            'Draw Center Front Hem
            '-------------------------------------------------------------------------
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            If (udtStyle.HemlineSweep = 2) Then
                AddArcBP(CfHem, dpP1, FSideHem)

            Else
                AddLineBP(CfHem, FSideHem)
            End If
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If
            'Text Style Name
            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sleeveless back with no error handler; its shoulder is set to the front's gdFShLth from the
    ''' neck, so SleevelessChemiseFront must run first.
    ''' </summary>
    Friend Sub SleevelessChemiseBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        BackFinLength = -udtSetting.FinLength
        If (udtStyle.HemlineSweep = 2) Then
            GetChest(FChest, BChest)
        Else
            GetBackChestHipStraight(BChest, BHip)
        End If
        DrawNecklineBack(BackFinLength, 104, colUBack)

        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        AddLineBP(BNeckPt, ShoulderPt)
        ' Mirror of the front: BChestWidth is added because the back's side lies toward positive X
        ' from its shoulder.
        ArmscyeTop.X = ShoulderPt.X + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        ' Upper armhole guide at a fixed offset, 0.125 left of and 0.75 below the shoulder end.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ' Armhole depth is published in gdpBArmDepth before GetBackLowerArmholePoint supplies
        ' LArmMid.
        gdpBArmDepth.X = BArmDepth.X : gdpBArmDepth.Y = BArmDepth.Y
        GetBackLowerArmholePoint(ArmscyeTop, BArmDepth, LArmMid)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        If (udtStyle.HemlineSweep = 2) Then
            'Get Degree Angle
            LegLength = LINELENGTH(BArmDepth, BSideHem)
            dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare) 'Get Angle
            LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)
        End If
        AddLineBP(BArmDepth, BSideHem)

        If (udtStyle.HemlineSweep = 4) Then
            Call Locate(BSideHem, BArmDepth, udtSetting.GodetHeight, P0)
            Call FilledCircleMarking(P0)
        End If

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        If (udtStyle.HemlineSweep = 2) Then
            AddArcBP(CbHem, dpP1, BSideHem)

        Else
            AddLineBP(CbHem, BSideHem)

        End If
        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, True)
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = -udtSetting.HemFlare * 3
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)

        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Chemisette front: a plain panel from the drafted neckline to a shoulder relocated by -2
    ''' units, with a vertical side down to the hem.
    ''' </summary>
    Friend Sub ChemisetteFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            FrontFinLength = -udtSetting.FinLength
            Dim CfBottom As Point2d
            CfBottom.X = 0
            CfBottom.Y = FrontFinLength

            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Locate(ShoulderPt, NeckPt, -2, ShoulderPt)
            AddLineBP(NeckPt, ShoulderPt)
            ' Shoulder length after the change, kept for ChemisetteBack.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Dim SideSeamBottom As Point2d
            SideSeamBottom.X = ShoulderPt.X
            SideSeamBottom.Y = CfBottom.Y
            ' Hem and side both meet at SideSeamBottom, directly below the shoulder end.
            AddLineBP(CfBottom, SideSeamBottom)
            AddLineBP(ShoulderPt, SideSeamBottom)
            'Add piece name
            dpP0.X = -3
            dpP0.Y = CfBottom.Y + 3
            gsPieceName = "Front"
            Call DrawText(dpP0, 100)

            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Back counterpart with no error handler; the shoulder is copied from the front's gdFShLth,
    ''' layer 104 moves 3 left, and gdBackXOffset is not updated here.
    ''' </summary>
    Friend Sub ChemisetteBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        BackFinLength = -udtSetting.FinLength
        Dim CbBottom As Point2d
        CbBottom.X = -gdBodyWidth
        CbBottom.Y = BackFinLength
        DrawNecklineBack(BackFinLength, 104, colUBack)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(NeckPt, ShoulderPt)
        Dim SideSeamBottom As Point2d
        SideSeamBottom.X = ShoulderPt.X
        SideSeamBottom.Y = CbBottom.Y
        AddLineBP(CbBottom, SideSeamBottom)
        AddLineBP(ShoulderPt, SideSeamBottom)
        'Add piece name
        dpP0.X = CbBottom.X + 3
        dpP0.Y = CbBottom.Y + 3
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, True)
        End If

        dpP0.X = -3
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
    End Sub
    ''' <summary>
    ''' Combination front ending at half the hip depth below the waist, with the armhole drafted as
    ''' in PartletFront and sheath waist darts added.
    ''' </summary>
    Friend Sub CombinationFront()
        Try
            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            ' The armhole point drops by Armdrop and rises by twice BustAdj.
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2

            ' 3 / 4 is floating division in VB, so FHip 10 gives X = -9.25.
            FSideWaist.X = -(FHip - 3 / 4)
            FSideWaist.Y = 0
            ' CInt rounds halves to even: HipDepth 9 gives -4.5, which becomes -4, and HipDepth 11
            ' gives -5.5, which becomes -6.
            FrontFinLength = CInt(-(udtSetting.HipDepth / 2))
            DrawNecklineFront(SideDartAngle, FrontFinLength, BustAdj, 100, colUFront)
            CalcFrontShoulderPt(NeckPt, ShoulderPt)
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)

            AddLineBP(FArmDepth, FSideWaist)
            ' Side seam from the armhole to the side waist, stored for CombinationBack.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            '--------------------------------------------------------------------------
            'Draw front darts
            '--------------------------------------------------------------------------
            Call SheathFrontWaistDarts()
            If (udtSetting.SeamAll > 0) Then
                Call AddSeams(100, colUFront, True)
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
        Catch ex As Exception
            Dim Source As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(Source, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Combination back with no error handler; it needs the gdFSideseamLength left by
    ''' CombinationFront.
    ''' </summary>
    Friend Sub CombinationBack()
        giBBodySide = 0

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' BArmDepth.Y starts at the full Depth with no Armdrop and is then passed, with the front
        ' side-seam length and the back side waist, to CalcBackArmDepth before the armhole is
        ' calculated.
        BArmDepth.Y = Depth

        ' Back side waist mirrors the front: gdBodyWidth 30 and BHip 10 give X = -20.75.
        BSideWaist.X = -(gdBodyWidth - (BHip - 3 / 4))
        BSideWaist.Y = 0
        BackFinLength = CInt(-(udtSetting.HipDepth / 2))
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        DrawNecklineBack(BackFinLength, 104, colUBack)

        '------------------------------------------------------------------------
        'Draw Back Shape
        '------------------------------------------------------------------------
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(BNeckPt, ShoulderPt)
        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(BNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        If (udtSetting.SeamAll > 0) Then
            Call AddSeams(104, colUBack, True)
        End If
        'Separate pieces
        dpP0.X = -7
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        ' Back offset recorded after the 7 unit shift left.
        gdBackXOffset = dpP0.X
    End Sub
End Module
