''' <summary>
''' Drafts princess-seam bodice pattern pieces for dress styles (shoulder, armscye, neckline, panel,
''' bandeau, halter and off-shoulder) and for a sports bra, putting fronts on layers 100 and 102 and
''' backs on 104, 105 and, for the panel back, 106. Most routines gather widths and dart points
''' through helpers, compute guide points in the module-level fields, draw lines and arcs layer by
''' layer, then add seam allowances when SeamAll is positive and move pieces apart with
''' SeparatePieces. All routines share the private fields below as scratch state. Front routines
''' store gdFSideseamLength, which the panel, bandeau and off-shoulder backs and SportBraBack read,
''' so the matching front must be drafted first. SportBraFront calls SportBraBack itself before
''' sizing the straps and band.
''' </summary>
Module modDressPrincess

    Private CfNeckPt As Point2d ' Front neck pt. at CF
    Private CbNeckPt As Point2d ' Back neck pt. at CB
    Private NewShoulder As Point2d
    ''' <summary>
    ''' Extension width returned through GetExtensions in the bandeau front and handed on to
    ''' DrawAlternateCenterFront.
    ''' </summary>
    Private FExtension As Double
    Private BLDartPoint As Point2d
    Private FUDartPoint As Point2d
    Private BArmDepth As Point2d
    ''' <summary>
    ''' Receives the result code of FindArcInt in the halter front.
    ''' </summary>
    Private lReturnVal As Long
    ''' <summary>
    ''' Together with FrontFinLength, filled by GetDressWaistLength and in several routines replaced
    ''' by GetEmpireFinLength; used as the waist-level Y for dart ends and grainline bottoms.
    ''' </summary>
    Private BackFinLength As Double
    Private BUDartPoint As Point2d
    Private UarmMid As Point2d
    Private ArmscyeTop As Point2d
    Private BNeckPt As Point2d
    ''' <summary>
    ''' Angle that CalcAngle measures at FUDartPoint between SideTop and SideBottom; every LinePt
    ''' call passes it when making the side-front copies of the armhole and shoulder points.
    ''' </summary>
    Private SideDartAngle As Double
    Private FArmDepth As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    Private WaistRightDart As Point2d
    Private WaistLeftDart As Point2d
    Private LArmMid As Point2d
    Private SideTop As Point2d
    Private SideBottom As Point2d
    Private BSideWaist As Point2d
    Private SideDartCenter As Point2d
    Private SideDartPt As Point2d
    ''' <summary>
    ''' Front and back hip, chest and waist widths arrive in pairs from GetHip, GetChest and
    ''' GetWaist; fronts put their side at X = -FChest, backs at X = -(gdBodyWidth - BChest).
    ''' </summary>
    Private FHip As Double
    Private BHip As Double
    ''' <summary>
    ''' Scratch points reassigned for each grainline end, label position, arc middle point and spare
    ''' helper output.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private FChest As Double
    Private HemAllowance As Double
    ''' <summary>
    ''' Half the Cb measurement; the base Y for arm depth and for the back label position.
    ''' </summary>
    Private Depth As Double
    Private BChest As Double
    Private FWaist As Double
    Private BWaist As Double
    Private FSideWaist As Point2d
    ''' <summary>
    ''' Scratch distance recomputed before each Locate or LinePt call that needs it.
    ''' </summary>
    Private LegLength As Double
    ''' <summary>
    ''' P0 and P1 are the dart-leg marks near the apex; P2, a little closer to the apex on the waist
    ''' leg, is the middle point of the rounding arc P0-P2-P1.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    Private P2 As Point2d
    Private FrontFinLength As Double
    Private SideBUDartPoint As Point2d
    Private SideWaistRightDart As Point2d
    Private SideWaistLeftDart As Point2d
    ''' <summary>
    ''' Back waist dart width: a quarter of GetBackDartWidth in the panel back, the full width in
    ''' the off-shoulder back.
    ''' </summary>
    Private BWDart As Double
    ''' <summary>
    ''' Bust cup adjustment from BustCupAdjustment; twice this value is added to the front arm depth
    ''' Y.
    ''' </summary>
    Private BustAdj As Double

    ''' <summary>
    ''' Shoulder princess front: the front piece on layer 100 runs from the neck along the shoulder
    ''' to ShoulderRight and down to the bust apex, and the side front on layer 102 takes the rest
    ''' of the shoulder, the armhole and the side seam. Upper points are drafted as one piece and
    ''' then copied about FUDartPoint by SideDartAngle for the side front. Any exception is passed
    ''' to GeneralError with this method's name instead of reaching the caller.
    ''' </summary>
    Friend Sub DressShoulderPrincessFront()

        Try

            ' Each piece is whatever is drawn between two SetLayer calls; AddSeams and
            ' SeparatePieces later take a layer number, so moving a drawing call across a SetLayer
            ' moves that line to the other piece.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' HemAllowance from this call is replaced by SeamAll a few lines below.
            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call BustCupAdjustment(BustAdj)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            ' Of this call's outputs, only SideTop and SideBottom are used as returned; FSideWaist
            ' and FArmDepth are assigned again below before any read.
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            ' Every LinePt call below uses this angle, so it must be set before the first of them.
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Call GetFrontSideWaist(FChest, FWaist, FSideWaist)
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb / 2
            ' Arm depth sits at -FChest from center front at X = 0; its Y is half Cb plus twice
            ' BustAdj less Armdrop, e.g. Cb 16, BustAdj 0.5, Armdrop 1 gives 8 + 1 - 1 = 8.
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2) - udtSetting.Armdrop

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            Call CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' The empire dart ends are copied from the globals right after CalcEmpireFrontDarts;
            ' WaistRightDart ends the front piece's dart leg and WaistLeftDart the side front's.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' Fin length should be the length to the dart when
            ' Calculating the sideseam length.
            Call GetEmpireFinLength(FrontFinLength, BackFinLength)

            ' gdpFNeckPt and gdpFShldPt are read only after this call, which also draws the
            ' neckline on layer 100.
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Only a positive ShoulderLength setting raises the shoulder point 0.25 in Y; Locate
            ' is then given the negated setting along the shoulder-to-neck line and writes back
            ' into ShoulderPt.
            If udtSetting.ShoulderLength > 0.0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            ' The adjusted front shoulder length goes to gdFShLth for use outside this module.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' UarmMid is 0.125 more in X and 0.75 less in Y than the shoulder; ArmscyeTop X works
            ' out to ShoulderPt.X + 0.375 - FChestWidth, and its Y lies halfway between shoulder
            ' and arm depth plus FChestLevel, e.g. 16 - (16 - 8) / 2 + 0.5 = 12.5.
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The princess seam meets the shoulder half way along it plus ShoulderDartPos, e.g. a
            ' 5 shoulder and 0.25 setting put ShoulderRight 2.75 from NeckPt.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            ' Each LinePt call takes a point's distance from FUDartPoint plus SideDartAngle;
            ' ArmscyeBottom and ShoulderLeft are new points, while LArmMid, FArmDepth, UarmMid and
            ' ShoulderPt are overwritten in place, so later code sees only the side-front versions
            ' of those four.
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' ArmscyeTop now equals ArmscyeBottom, so DrawFrontArmhole receives the same point for
            ' both.
            ArmscyeTop.X = ArmscyeBottom.X
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Front piece outline: shoulder from NeckPt to ShoulderRight, then the princess seam
            ' down to the apex.
            AddLineBP(NeckPt, ShoulderRight)

            AddLineBP(ShoulderRight, FUDartPoint)
            ' P0 and P1 come from Locate with distance 2 from FUDartPoint toward the shoulder leg
            ' end and toward WaistRightDart; the side front repeats distance 2 on its own legs so
            ' the marks of both pieces pair up.
            Call Locate(FUDartPoint, ShoulderRight, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The side-front shoulder runs from ShoulderLeft to the copied ShoulderPt, so together
            ' with the front piece it spans the full shoulder.
            AddLineBP(ShoulderLeft, ShoulderPt)
            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)
            Call Locate(FUDartPoint, ShoulderLeft, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            ' P2 lies 0.25 closer to the apex than P1, giving AddArcBP a middle point so the side
            ' front curves from its shoulder leg into its waist leg instead of meeting at a sharp
            ' apex.
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            AddLineBP(ShoulderLeft, P0)
            AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            If udtStyle.WaistFit = 3 Then
                ' WaistFit 3 gives the side waist the arm-depth X, so the side seam runs at
                ' constant X.
                FSideWaist.X = FArmDepth.X
            End If
            ' The side waist is published in gdpFSideWaist whether or not WaistFit changed it.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' ULength 2 draws the side seam to gdpEmpireFSideWaist, a global this module never
            ' assigns; any other value draws it to FSideWaist. gdFSideseamLength is later read by
            ' several back routines.
            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            ' Grainline 3 in from the side seam toward X = 0, from arm depth to 3 past
            ' FrontFinLength in Y.
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' P1 still holds the mark on the side front's waist leg set above.
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            ' gsPieceName is set just before each label call, since the call itself gets only a
            ' position and a layer; the front piece uses DrawStyleText, the side front DrawText.
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            ' With SeamAll zero or negative no AddSeams call is made for either layer.
            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            ' Only layer 102 is moved by the front offset; layer 100 stays where it was drafted.
            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)


        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Shoulder princess back: the back piece on layer 104 runs from the neck to the shoulder dart
    ''' and curves down to BUDartPoint, and the side back on 105 takes the outer shoulder, armhole
    ''' and side seam. Unlike the front routines there is no Try block, so exceptions reach the
    ''' caller.
    ''' </summary>
    Friend Sub DressShoulderPrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        ' Backs measure from center back at X = -gdBodyWidth, e.g. body width 20 and BChest 9 put
        ' the side at X = -11, 9 from center back.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        Call CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ' The back shoulder-dart globals gdpLeftBackDt, gdpRightBackDt and gdpBShoulderDtPt are
        ' read only after this call.
        Call CalcBackShoulderDarts()

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' Mirror of the front: UarmMid is 0.125 less in X, and ArmscyeTop X works out to
        ' ShoulderPt.X - 0.375 + BChestWidth.
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        ' Back piece edges: neck to the left shoulder-dart point, then from gdpBShoulderDtPt to
        ' the same point.
        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        ' The seam arc from the shoulder dart point to the apex passes 0.25 past the apex in Y;
        ' the identical arc is drawn again on layer 105 so both pieces carry the same curve.
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)

        Call FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)
        Call DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' Set waistline for lining sideseam. The waistline is the side
        ' from Bottom cf to the darts.
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)

            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select

        ' Grainline 3 toward center back from the side seam, ending 3 past BackFinLength.
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        Call EmpirePrincessBackWaistline()

        ' The back label sits 1 in from center back at the Depth height.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(105, colUSBack, True)
        End If

        ' The side back is moved first and the back piece 3 further toward negative X; both
        ' offsets are stored in gdSideBackXOffset and gdBackXOffset for code outside this module.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Armscye princess front: same setup as the shoulder version, but the princess seam starts at
    ''' ArmscyeTop on the armhole, so DrawFrontShoulderLine draws the shoulder and the armhole is
    ''' split into an upper part on the front piece and a lower part on the side front.
    ''' </summary>
    Friend Sub DressArmscyePrincessFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)
            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)
            Call GetFrontSideWaist(FChest, FWaist, FSideWaist)
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2) - udtSetting.Armdrop

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            Call CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' Fin length should be the length to the dart when
            ' Calculating the sideseam length.
            Call GetEmpireFinLength(FrontFinLength, BackFinLength)

            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0.0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            ' The upper armhole ends at the uncopied ArmscyeTop, where the front piece's seam leg
            ' starts.
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            AddLineBP(ArmscyeTop, FUDartPoint)
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The side front's lower armhole runs between the copied ArmscyeBottom and FArmDepth.
            Call DrawLowerFrontArmhole(ArmscyeBottom, FArmDepth)

            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' This side seam length is recomputed with the same formula in the Select below, after
            ' WaistFit may have changed FSideWaist.X; the later value is the one that stays.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)


        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Armscye princess back: the shoulder is drawn whole, the armhole is split at ArmscyeTop, and
    ''' both pieces carry the same arc from ArmscyeTop down to BUDartPoint. No Try block, so
    ''' exceptions reach the caller.
    ''' </summary>
    Friend Sub DressArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        Call CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ' Without a shoulder dart the whole shoulder is drawn once on layer 104.
        Call DrawBackShoulderLine(NeckPt, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)
        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        ' The seam arc's middle point lies 0.1 in X and 0.25 in Y past the apex; the same arc is
        ' repeated on layer 105.
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)

        Call FilledCircleMarking(BUDartPoint)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        dpP1.X = BUDartPoint.X + 0.1
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' Set waistline for lining sideseam. The waistline is the side
        ' from Bottom cf to the darts.
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)

            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select

        ' This grainline sits 2 toward center back from the side seam instead of 3.
        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(105, colUSBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Neckline princess front: the princess seam runs from the neckline (gdpNeckBottom on the
    ''' front, gdpNeckTop on the side front) to the apex, and CalcUpperFrontDarts produces all
    ''' copied upper points in one call. The side front owns the shoulder and the whole armhole.
    ''' </summary>
    Friend Sub DressNecklinePrincessFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FSideWaist)
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2) - udtSetting.Armdrop

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            Call CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' Fin length should be the length to the dart when
            ' Calculating the sideseam length.
            Call GetEmpireFinLength(FrontFinLength, BackFinLength)

            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If udtSetting.ShoulderLength > 0.0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If

            Call Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' After this call the routine reads ShoulderRight, ShoulderLeft, ArmscyeBottom and the
            ' copied FArmDepth as the call left them.
            Call CalcUpperFrontDarts(NeckPt, ShoulderPt, FUDartPoint, UarmMid, LArmMid, FArmDepth, SideDartAngle,
                                     ShoulderRight, ShoulderLeft, ArmscyeTop, ArmscyeBottom)

            ' The front piece's seam leg runs from the apex up to gdpNeckBottom, a global this
            ' module never assigns.
            AddLineBP(FUDartPoint, gdpNeckBottom)
            Call Locate(FUDartPoint, gdpNeckBottom, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Shoulder line and full armhole go on layer 102, since the princess seam leaves them
            ' all on the side front.
            Call DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)

            Call DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom)

            Call Locate(FUDartPoint, gdpNeckTop, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            AddLineBP(gdpNeckTop, P0)
            AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Neckline princess back: straight seam legs from the back neckline dart points to
    ''' BUDartPoint, the shoulder and armhole drawn on the side back. No Try block, so exceptions
    ''' reach the caller.
    ''' </summary>
    Friend Sub DressNecklinePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        Call CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)

        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ' Back piece leg to gdpLeftBackDt; the side back's leg to gdpRightBackDt follows on layer
        ' 105.
        AddLineBP(BUDartPoint, gdpLeftBackDt)
        Call FilledCircleMarking(BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(BUDartPoint, gdpRightBackDt)

        Call DrawBackShoulderLine(gdpBNeckPt, gdpBShldPt)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Call DrawBackArmhole(gdpBNeckPt, ShoulderPt, BArmDepth)

        Call FilledCircleMarking(BUDartPoint)

        ' Set waistline for lining sideseam. The waistline is the side
        ' from Bottom cf to the darts.
        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            gdpBSideWaist.X = BSideWaist.X
        End If

        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)

            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)
        Call EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If (udtSetting.SeamAll > 0.0) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0.0) Then
            Call AddSeams(105, colUSBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Three-piece panel back: back on 104, center panel on 105 and side back on 106, with a waist
    ''' dart of width 2 * BWDart on each side of the panel. The waist widths of all three are summed
    ''' into gdBStWaistLen. No Try block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub DressPrincessPanelBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        ' Blousing is taken off both fin lengths, so every waist-level point below sits that much
        ' closer to Y = 0.
        FrontFinLength = FrontFinLength - udtSetting.Blousing
        BackFinLength = BackFinLength - udtSetting.Blousing

        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        ' No back torso darts means zero-width darts; otherwise a quarter of the back dart width,
        ' e.g. a width of 2 gives 0.5.
        If udtStyle.NumBTorsoDarts = 0 Then
            BWDart = 0
        Else
            BWDart = GetBackDartWidth(BWaist, BHip)
            BWDart = BWDart / 4
        End If
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        ' Add additional 3 inches for guessment waistline
        WaistRightDart.X = BUDartPoint.X + BWDart
        WaistRightDart.Y = BackFinLength
        WaistLeftDart.X = BUDartPoint.X - BWDart
        WaistLeftDart.Y = BackFinLength
        ' The second dart sits 3 over in X, e.g. apex X -15 and BWDart 0.5 give legs at -15.5 and
        ' -14.5, then -12.5 and -11.5 around a second apex at -12.
        SideWaistLeftDart.X = BUDartPoint.X + 3 - BWDart
        SideWaistLeftDart.Y = BackFinLength
        SideWaistRightDart.X = BUDartPoint.X + 3 + BWDart
        SideWaistRightDart.Y = BackFinLength
        SideBUDartPoint.X = BUDartPoint.X + 3
        SideBUDartPoint.Y = BUDartPoint.Y

        ' CalcBackArmDepth gets the front side seam length, so the front must already be drafted.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        Call CalcBackShoulderDarts()

        Call DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack)
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ' Unlike the other back routines, Armdrop is subtracted here a second time on top of the
        ' arm depth value.
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        AddLineBP(gdpBNeckPt, gdpLeftBackDt)
        AddLineBP(gdpBShoulderDtPt, gdpLeftBackDt)

        AddLineBP(BUDartPoint, WaistLeftDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' Center-back waist from the left dart end to X = -gdBodyWidth; WdSide1 is its length,
        ' e.g. -15.5 and body width 20 give 4.5.
        dpP0.X = -gdBodyWidth
        dpP0.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP0)

        Dim WdSide1 As Double = LINELENGTH(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(gdpBShoulderDtPt, gdpRightBackDt)
        AddLineBP(ShoulderPt, gdpRightBackDt)

        Call DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        AddLineBP(BUDartPoint, WaistRightDart)

        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(gdpBShoulderDtPt, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' Panel grainline 1 past the right dart end, from armhole top to 1 past the fin length.
        dpP0.X = WaistRightDart.X + 1
        dpP0.Y = ArmscyeTop.Y
        dpP1.X = WaistRightDart.X + 1
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        ' Center panel: ArmscyeTop to the second apex and down to its left leg, with the panel
        ' waist from WaistRightDart to SideWaistLeftDart, e.g. 2 long for the numbers above.
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistLeftDart)
        Call FilledCircleMarking(ArmscyeTop)
        AddLineBP(WaistRightDart, SideWaistLeftDart)

        Dim WdBack As Double = LINELENGTH(WaistRightDart, SideWaistLeftDart)

        gActiveCAD.SetLayer(-1, 106)
        gActiveCAD.SetColor(-1, colUSSBack)

        ' BSideWaist is fetched again before Locate places BArmDepth using the front side seam
        ' length measured from it.
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)

        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' The side back repeats the panel's ArmscyeTop-to-apex line and goes down the other leg,
        ' so both pieces share that seam.
        AddLineBP(ArmscyeTop, SideBUDartPoint)
        AddLineBP(SideBUDartPoint, SideWaistRightDart)

        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        ' The side back waist runs from SideWaistRightDart to the side waist point chosen by
        ' ULength; the total is e.g. 4.5 + 2 + WdSide2.
        Dim WdSide2 As Double
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)
                AddLineBP(SideWaistRightDart, gdpEmpireBSideWaist)
                WdSide2 = LINELENGTH(SideWaistRightDart, gdpEmpireBSideWaist)
                gdBStWaistLen = WdSide1 + WdBack + WdSide2
            Case Else
                AddLineBP(BArmDepth, BSideWaist)
                AddLineBP(SideWaistRightDart, BSideWaist)
                WdSide2 = LINELENGTH(SideWaistRightDart, BSideWaist)
                gdBStWaistLen = WdSide1 + WdBack + WdSide2
        End Select

        dpP0.X = BArmDepth.X - 2
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 2
        dpP1.Y = BackFinLength + 1
        Call DrawGrainline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 1
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back Center Panel"
        Call DrawText(dpP0, 105)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 106)

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(105, colUSBack, True)
        End If

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(106, colUSSBack, True)
        End If

        ' Layers are moved in order 106, 105, 104, each 3 further toward negative X;
        ' gdSideBackXOffset keeps the first offset, gdBackXOffset the last.
        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(106, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Bandeau front: a strapless top whose upper edge is a band 1 deep above arm depth, with the
    ''' shoulder locked at the dart point so the princess seam runs straight down from the band.
    ''' Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub DressBandeauShoulderPrincessFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The second argument is 0.0.
            Call GetExtensions(FExtension, 0.0)
            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)

            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            FArmDepth.X = FArmDepth.X + 0.5 ' Adjust slightly to make a straight vertical side panel
            ' FArmDepth here keeps the value from CalcSheathSideBustDart rather than -FChest, and
            ' its Y gains twice BustAdj plus 0.5.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2) + 0.5
            Depth = udtMeas.Cb / 2
            Call CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' Blousing is taken off the side waist Y after the empire darts are computed.
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' The neck and shoulder points are copied from the globals as they stand; this routine
            ' makes no neckline call before reading them.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ArmscyeTop.X = ArmscyeBottom.X ' Dart must start at same point
            ArmscyeTop.Y = ArmscyeBottom.Y

            LegLength = LINELENGTH(FUDartPoint, UarmMid)
            Call LinePt(FUDartPoint, UarmMid, LegLength, SideDartAngle, UarmMid)
            LegLength = LINELENGTH(FUDartPoint, ShoulderPt)
            Call LinePt(FUDartPoint, ShoulderPt, LegLength, SideDartAngle, ShoulderPt)
            LegLength = LINELENGTH(FUDartPoint, ShoulderRight)
            Call LinePt(FUDartPoint, ShoulderRight, LegLength, SideDartAngle, ShoulderLeft)

            ' Center front starts 1 above arm depth, at the band's top edge.
            CfNeckPt.X = 0
            CfNeckPt.Y = FArmDepth.Y + 1
            Call DrawAlternateCenterFront(CfNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            ' Shoulder shouldn't move. Shoulder should be at the dart point. So lock
            ' the shoulder at the new dart point.
            ShoulderRight.X = FUDartPoint.X
            ShoulderRight.Y = FArmDepth.Y
            ShoulderLeft.X = ShoulderRight.X
            ShoulderLeft.Y = ShoulderRight.Y

            ' Draw band
            dpP0.X = 0
            ' Front band: top edge at one above arm depth from X = 0 to the locked shoulder, then
            ' down to ShoulderRight.
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = ShoulderRight.X
            dpP1.Y = ShoulderRight.Y + 1
            AddLineBP(dpP0, dpP1)
            dpP0.X = ShoulderRight.X
            dpP0.Y = ShoulderRight.Y + 1
            AddLineBP(dpP0, ShoulderRight)
            dpP0.X = 0
            dpP0.Y = FArmDepth.Y
            Call DrawMarkings(ShoulderRight, dpP0)

            AddLineBP(ShoulderRight, FUDartPoint)
            AddLineBP(FUDartPoint, WaistRightDart)
            ' The notch points 0.25 in +X from the dart end.
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' Draw band
            dpP0.X = FArmDepth.X
            ' Side-front band runs from the side seam to ShoulderLeft at the same 1 above arm
            ' depth, with short verticals at both ends.
            dpP0.Y = FArmDepth.Y + 1
            dpP1.X = ShoulderLeft.X
            dpP1.Y = ShoulderLeft.Y + 1
            AddLineBP(dpP0, dpP1)
            dpP0.X = FArmDepth.X
            dpP0.Y = FArmDepth.Y + 1
            AddLineBP(dpP0, FArmDepth)
            dpP0.X = ShoulderLeft.X
            dpP0.Y = ShoulderLeft.Y + 1
            AddLineBP(dpP0, ShoulderLeft)
            Call DrawMarkings(ShoulderLeft, FArmDepth)

            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call FilledRectangleMarking(P1)
            ' The side front's seam leg is a straight line to the waist mark, without the rounding
            ' arc used in the other fronts.
            AddLineBP(ShoulderLeft, P1)

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 3
            Call DrawGrainline(dpP0, dpP1)

            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            ' Labels sit 1 and 2 in from their reference points here instead of 2 and 4.
            dpP0.X = ShoulderRight.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)
            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Bandeau back: center back and side back below a band 1 deep, with the shoulder locked above
    ''' BUDartPoint and the side seam length taken from the front. No Try block, so exceptions reach
    ''' the caller.
    ''' </summary>
    Friend Sub DressBandeauShoulderPrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Arm depth starts at Depth with no Armdrop, then Locate uses the front side seam length
        ' from the blousing-adjusted BSideWaist.
        BArmDepth.Y = Depth
        Call CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' Subtract blouse allowance
        BSideWaist.Y = BSideWaist.Y - udtSetting.Blousing

        Call Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)

        ' Center back begins 1 above the arm depth, at the band's top edge.
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = BArmDepth.Y + 1
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 104, colUBack)

        ' Shoulder shouldn't move. Shoulder should be at the dart point. So lock
        ' the shoulder at the new dart point.
        ShoulderRight.X = BUDartPoint.X
        ' The locked shoulder shares the arm-depth Y, so the band's lower edge is level.
        ShoulderRight.Y = BArmDepth.Y

        ' Draw band
        dpP0.X = -gdBodyWidth
        ' Back band: top edge from center back to the locked shoulder, then down to ShoulderRight;
        ' DrawMarkings spans the lower edge.
        dpP0.Y = BArmDepth.Y + 1
        dpP1.X = ShoulderRight.X
        dpP1.Y = ShoulderRight.Y + 1
        AddLineBP(dpP0, dpP1)
        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y + 1
        AddLineBP(dpP0, ShoulderRight)
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y
        Call DrawMarkings(dpP0, ShoulderRight)

        AddLineBP(ShoulderRight, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' Draw band
        dpP0.X = ShoulderRight.X
        ' Side-back band mirrors it from the locked shoulder to the side seam.
        dpP0.Y = ShoulderRight.Y + 1
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        AddLineBP(dpP0, dpP1)
        dpP1.X = BArmDepth.X
        dpP1.Y = BArmDepth.Y + 1
        AddLineBP(BArmDepth, dpP1)
        dpP0.X = ShoulderRight.X
        dpP0.Y = ShoulderRight.Y + 1
        AddLineBP(dpP0, ShoulderRight)
        Call DrawMarkings(ShoulderRight, BArmDepth)

        AddLineBP(ShoulderRight, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)

        ' Set waistline for lining sideseam. The waistline is the side
        ' from Bottom cf to the darts.
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)

            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        Call EmpirePrincessBackWaistline()

        ' The label follows the apex height rather than Depth.
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If (udtSetting.SeamAll > 0.0) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0.0) Then
            Call AddSeams(105, colUSBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Halter armscye front: a strap 1.5 wide at the neck, an armhole arc from the strap to the
    ''' princess seam, and a side-front armhole below. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub DressHalterArmscyePrincessFront()

        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Depth = udtMeas.Cb / 2
            Call CalcSheathSideBustDart(SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            SideDartAngle = CalcAngle(FUDartPoint, SideTop, SideBottom)

            ' FArmDepth keeps its X from CalcSheathSideBustDart; only Y gains twice BustAdj.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos
            Call Locate(NeckPt, ShoulderPt, LegLength, ShoulderRight)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call LinePt(FUDartPoint, ArmscyeTop, LegLength, SideDartAngle, ArmscyeBottom)
            LegLength = LINELENGTH(FUDartPoint, LArmMid)
            Call LinePt(FUDartPoint, LArmMid, LegLength, SideDartAngle, LArmMid)
            LegLength = LINELENGTH(FUDartPoint, FArmDepth)
            Call LinePt(FUDartPoint, FArmDepth, LegLength, SideDartAngle, FArmDepth)

            ' Here the empire darts are computed after the LinePt copies, then blousing is taken
            ' off the side waist.
            Call CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            ' Fin length should be the length to the dart when
            ' Calculating the sideseam length.
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            Call GetEmpireFinLength(FrontFinLength, BackFinLength)
            Call DrawNecklineFront(0, FrontFinLength, BustAdj, HemAllowance, 100, colUFront)

            ' NewShoulder is found with Locate at 1.5 from NeckPt toward ShoulderPt, and the
            ' strap's shoulder edge ends there.
            Call Locate(NeckPt, ShoulderPt, 1.5, NewShoulder)

            AddLineBP(NeckPt, NewShoulder)

            ' Arm depth moves 0.5 toward the side waist and then 0.5 in +X.
            Call Locate(FArmDepth, FSideWaist, 0.5, FArmDepth)

            FArmDepth.X = FArmDepth.X + 0.5

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15
            ' FindArcInt gets the apex-to-ArmscyeTop line and the arm-depth and strap points; its
            ' outputs overwrite ArmscyeTop and P0 and set lReturnVal.
            Call FindArcInt(FUDartPoint, ArmscyeTop, FArmDepth, dpP1, NewShoulder, ArmscyeTop, P0, lReturnVal)

            ' After moving ArmscyeTop with distance -1, ArmscyeBottom is placed at the same
            ' distance from the apex, so both seam legs are equally long.
            Call Locate(ArmscyeTop, FUDartPoint, -1, ArmscyeTop)
            LegLength = LINELENGTH(FUDartPoint, ArmscyeTop)
            Call Locate(FUDartPoint, ArmscyeBottom, LegLength, ArmscyeBottom)
            AddLineBP(ArmscyeTop, FUDartPoint)
            dpP1.X = NewShoulder.X - 0.125
            dpP1.Y = NewShoulder.Y - 0.75
            ' Front armhole arc from the strap to ArmscyeTop, bowed 0.125 in -X and 0.75 in -Y
            ' from NewShoulder.
            AddArcBP(NewShoulder, dpP1, ArmscyeTop)
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            dpP1.X = FArmDepth.X + 0.25
            dpP1.Y = FArmDepth.Y + 0.15
            ' Side-front armhole arc from arm depth, bowed 0.25 in X and 0.15 in Y, to
            ' ArmscyeBottom.
            AddArcBP(FArmDepth, dpP1, ArmscyeBottom)
            Call Locate(FUDartPoint, ArmscyeBottom, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            AddLineBP(ArmscyeBottom, P0)
            AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            ' The grainline ends 1 past the blousing-adjusted side waist instead of the fin
            ' length.
            dpP1.Y = FSideWaist.Y + 1
            Call DrawGrainline(dpP0, dpP1)
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            dpP0.X = ShoulderRight.X + 2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Halter back: a back with a level top edge at apex height and a side back whose top is an arc
    ''' from arm depth to the apex. No Try block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub DressHalterArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        CbNeckPt.X = -gdBodyWidth
        ' Center back starts at the apex height, giving a level top edge drawn from the apex to X
        ' = -gdBodyWidth.
        CbNeckPt.Y = BUDartPoint.Y

        Call CalcEmpireBackDarts(BUDartPoint, BackFinLength, BWaist, BHip, BSideWaist)
        ' The empire fin length replaces BackFinLength before the center back is drawn from it.
        Call GetEmpireFinLength(FrontFinLength, BackFinLength)
        Call DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, 104, colUBack)

        dpP1.X = -gdBodyWidth
        dpP1.Y = BUDartPoint.Y
        AddLineBP(BUDartPoint, dpP1)
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        dpP0.X = BUDartPoint.X
        dpP0.Y = BArmDepth.Y

        dpP1.X = BUDartPoint.X + 0.25
        dpP1.Y = BUDartPoint.Y
        ' Side-back top edge arcs from arm depth to the apex through a point 0.25 past it in X.
        AddArcBP(BArmDepth, dpP1, BUDartPoint)
        dpP0.X = BArmDepth.X - 3
        ' Grainline from 0.25 above the apex Y to 0.25 past the empire side waist Y.
        dpP0.Y = BUDartPoint.Y - 0.25
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = gdpEmpireBSideWaist.Y + 0.25
        Call DrawGrainline(dpP0, dpP1)

        ' Set waistline for lining sideseam. The waistline is the side
        ' from Bottom cf to the darts.
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)

            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select
        Call EmpirePrincessBackWaistline()

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = BUDartPoint.Y - 1
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y - 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(105, colUSBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Off-shoulder armscye front: the top edge is drawn by OffShoulderFrontNeckline from a point
    ''' one strap width from ArmscyeTop, the princess seam starts at ArmscyeTop, and the side front
    ''' takes the lower armhole. Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub DressOffShoulderArmscyePrincessFront()

        Try

            Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
            Call BustCupAdjustment(BustAdj)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)
            Call GetFrontSideWaist(FChest, FWaist, FSideWaist)
            Depth = udtMeas.Cb / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2) - udtSetting.Armdrop

            Call CalcEmpireFrontDarts(FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            WaistRightDart.X = gdpEmpireFRDart.X
            WaistRightDart.Y = gdpEmpireFRDart.Y
            WaistLeftDart.X = gdpEmpireFLDart.X
            WaistLeftDart.Y = gdpEmpireFLDart.Y

            ' CalcNeckline and CalcNeckShoulderPoints run before gdpFShldPt is read.
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            ' ArmscyeTop X uses the same 0.375 offset as the other fronts; its Y also gains twice
            ' BustAdj, e.g. 16 - 4 + 0.5 + 1 = 13.5 with BustAdj 0.5.
            ArmscyeTop.X = gdpFShldPt.X + 0.375 - udtSetting.FChestWidth
            ArmscyeTop.Y = gdpFShldPt.Y - ((gdpFShldPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel + (BustAdj * 2)
            ' The top edge starts StrapWidth in +X from ArmscyeTop; the line from there back to
            ' ArmscyeTop closes it.
            dpP0.X = ArmscyeTop.X + udtSetting.StrapWidth
            dpP0.Y = ArmscyeTop.Y
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            ' The neckline call receives layer 100 and its colour directly; SetLayer for the front
            ' is called only after it.
            Call OffShoulderFrontNeckline(dpP0, FrontFinLength, 100, colUFront)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            AddLineBP(dpP0, ArmscyeTop)
            AddLineBP(ArmscyeTop, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)
            dpP1.X = WaistRightDart.X + 0.25
            dpP1.Y = WaistRightDart.Y
            Call DrawNotch(WaistRightDart, dpP1)
            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistRightDart, 2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The side waist Y is set to the front fin length before the side seam is drawn.
            FSideWaist.Y = FrontFinLength

            Call DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)

            Call Locate(FUDartPoint, ArmscyeTop, 2, P0)
            Call Locate(FUDartPoint, WaistLeftDart, 2, P1)
            Call Locate(FUDartPoint, WaistLeftDart, 1.75, P2)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            AddLineBP(ArmscyeTop, P0)
            ' The side-front notch points 0.25 in -X, the front one 0.25 in +X.
            dpP1.X = WaistLeftDart.X - 0.25
            dpP1.Y = WaistLeftDart.Y
            Call DrawNotch(WaistLeftDart, dpP1)

            AddArcBP(P0, P2, P1)
            Call FilledRectangleMarking(P0)
            Call FilledRectangleMarking(P1)
            ' Set waistline for lining sideseam. The waistline is the side
            ' from Bottom cf to the darts.
            If udtStyle.WaistFit = 3 Then
                FSideWaist.X = FArmDepth.X
            End If
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 2
            Call DrawGrainline(dpP0, dpP1)

            Select Case udtStyle.ULength
                Case 2
                    AddLineBP(FArmDepth, gdpEmpireFSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

                Case Else
                    AddLineBP(FArmDepth, FSideWaist)
                    gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            End Select

            Call EmpirePrincessFrontWaistline(P1, FUDartPoint)

            dpP0.X = FUDartPoint.X + 1
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Off-shoulder back: two waist darts at Y = 0 straddle BUDartPoint, with arcs from ArmscyeTop
    ''' to the apex on both pieces and the side seam length from the front. No Try block, so
    ''' exceptions reach the caller.
    ''' </summary>
    Friend Sub DressOffShoulderArmscyePrincessBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetDressWaistLength(FrontFinLength, BackFinLength, HemAllowance)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Call GetHip(FHip, BHip)
        Call GetBackDartPoint(BUDartPoint, BLDartPoint)
        Call GetBackSideWaist(BChest, BWaist, BSideWaist)
        Depth = udtMeas.Cb / 2

        ' Create 2 darts for the bust. The back length assumes that only 2 darts at the
        ' waistline exist so backfinlength may have to change in this routine
        BWDart = GetBackDartWidth(BWaist, BHip)
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = 0
        Call CalcBackShoulderDarts()
        ' ArmscyeTop X mirrors the front's 0.375 offset; its Y is halfway between shoulder and arm
        ' depth without BChestLevel.
        ArmscyeTop.X = gdpBShldPt.X - 0.375 + udtSetting.BChestWidth
        ArmscyeTop.Y = gdpBShldPt.Y - ((gdpBShldPt.Y - BArmDepth.Y) / 2)
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        Call OffShoulderBackNeckline(ArmscyeTop, BackFinLength, 104, colUBack)

        AddLineBP(BUDartPoint, WaistLeftDart)
        dpP1.X = ArmscyeTop.X - 0.25
        dpP1.Y = ArmscyeTop.Y - 0.1
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistLeftDart.X - 0.25
        dpP0.Y = WaistLeftDart.Y
        Call DrawNotch(WaistLeftDart, dpP0)
        ' Back waist from the left dart end to center back at Y = 0.
        dpP0.X = -gdBodyWidth
        dpP0.Y = WaistLeftDart.Y
        AddLineBP(WaistLeftDart, dpP0)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' CalcBackArmDepth uses the front side seam length; afterward the X is reset to 0.25 past
        ' the usual back side position.
        Call CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)
        BArmDepth.X = -(gdBodyWidth - (BChest + 0.25))

        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        Call FilledCircleMarking(ArmscyeTop)
        AddLineBP(BUDartPoint, WaistRightDart)
        dpP1.X = BUDartPoint.X
        dpP1.Y = BUDartPoint.Y + 0.25
        AddArcBP(ArmscyeTop, dpP1, BUDartPoint)
        Call FilledCircleMarking(BUDartPoint)
        dpP0.X = WaistRightDart.X + 0.25
        dpP0.Y = WaistRightDart.Y
        Call DrawNotch(WaistRightDart, dpP0)

        ' Set waistline for lining sideseam. The waistline is the side
        ' from Bottom cf to the darts.
        Select Case udtStyle.ULength
            Case 2
                AddLineBP(BArmDepth, gdpEmpireBSideWaist)

            Case Else
                AddLineBP(BArmDepth, BSideWaist)

        End Select

        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        Call DrawGrainline(dpP0, dpP1)

        ' The side-back waist from the right dart end to BSideWaist is drawn whatever ULength is.
        AddLineBP(WaistRightDart, BSideWaist)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)
        dpP0.X = BUDartPoint.X + 2
        dpP0.Y = BUDartPoint.Y + 1
        gsPieceName = "Side Back"
        Call DrawText(dpP0, 105)

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(104, colUBack, True)
        End If

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(105, colUSBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        ' Only this routine zeroes the Y of the offset before moving the back piece.
        dpP0.Y = 0
        Call SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Sports bra: a front and side front joined by an arc seam from ArmscyeTop through the bust
    ''' apex, then the back via SportBraBack, straps and a band sized from both waist lengths.
    ''' Exceptions go to GeneralError.
    ''' </summary>
    Friend Sub SportBraFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            Call BustCupAdjustment(BustAdj)
            Call CalcNeckline()
            Call CalcNeckShoulderPoints(BustAdj)
            Call GetCfNeckPoint(CfNeckPt)
            Call GetFrontDartPoint(FUDartPoint, dpP0)
            Call GetChest(FChest, BChest)
            Call GetWaist(FWaist, BWaist)
            Call GetHip(FHip, BHip)

            ' The bra is short: fin length is BustRadius less UFDartLength, e.g. 4 - 1 = 3, and
            ' the back uses the same value.
            FrontFinLength = udtMeas.BustRadius - udtSetting.UFDartLength
            BackFinLength = FrontFinLength
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cb / 2
            ' Bust Point measure is the center cleavage point. Since this is a
            ' design line similiar to the cf line use bustpt + 1/4" for dart
            ' position (Jacket and Dress use the same value for cf - waistlength).
            FUDartPoint.X = -(udtMeas.BustPoint / 2)
            ' Apex Y example: Cf 14, BustDepth 9, BustAdj 0.5 gives 14 + 2.75 - 9 + 0.5 = 8.25.
            FUDartPoint.Y = (udtMeas.Cf + 2.75) - udtMeas.BustDepth + BustAdj
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth + (BustAdj * 2) - udtSetting.Armdrop
            ' The side waist starts at -FWaist and Y = 0, then FindInt replaces it using the
            ' arm-depth line and a level line at the fin length.
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            Dim CfBottom As Point2d
            Dim NeckArcPt As Point2d
            NeckArcPt.X = CfNeckPt.X - 0.25
            NeckArcPt.Y = CfNeckPt.Y
            CfBottom.X = 0
            ' Center-front bottom sits 2 past the fin length.
            CfBottom.Y = FrontFinLength + 2
            ' Both waist dart ends share the apex X and fin length, so the dart has no width and
            ' both pieces end at one point.
            WaistRightDart.X = FUDartPoint.X
            WaistRightDart.Y = FrontFinLength
            WaistLeftDart.X = FUDartPoint.X
            WaistLeftDart.Y = FrontFinLength
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            dpP0.X = FArmDepth.X
            dpP0.Y = WaistLeftDart.Y

            Call FindInt(FArmDepth, FSideWaist, WaistLeftDart, dpP0, FSideWaist)

            ' The shoulder moves 1 toward the neck and the neck point is placed StrapWidth from
            ' it, so the shoulder line becomes the strap width.
            Call Locate(ShoulderPt, NeckPt, 1, ShoulderPt)

            Call Locate(ShoulderPt, NeckPt, udtSetting.StrapWidth, NeckPt)

            UarmMid.X = ShoulderPt.X + 0.125
            UarmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UarmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' UarmMid and ShoulderPt are moved along the armhole arc, and NeckPt along the neck
            ' arc, with LocatePtArc.
            Call LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 0.75, UarmMid)
            Call LocatePtArc(ShoulderPt, UarmMid, ArmscyeTop, 0.5, ShoulderPt)
            Call LocatePtArc(NeckPt, NeckArcPt, CfNeckPt, 0.5, NeckPt)

            ' FNeckline 4 is a vee, 9 square, 8 sweetheart; any other value gives the jewel
            ' neckline.
            Select Case udtStyle.FNeckline
                Case 4
                    Call DrawVeeNeckline(NeckPt)

                Case 9
                    Call DrawSquareNeckline(FUDartPoint, NeckPt, SideDartAngle)

                Case 8
                    Call DrawSweetHeartNeckline(NeckPt)

                Case Else
                    Call DrawJewelNeckline(BustAdj, NeckPt, SideDartAngle)

            End Select

            ' Center front runs from CfNeckPt to CfBottom's Y with no extension.
            Call DrawAlternateCenterFront(CfNeckPt, CfBottom.Y, 0.0, HemAllowance, 100, colUFront)
            Call DrawBustPt()
            ' Draw front shoulder line to placeholder scaled for the back shoulder length
            AddLineBP(NeckPt, ShoulderPt)
            Call DrawUpperFrontArmhole(NeckPt, ShoulderPt, UarmMid, ArmscyeTop)

            Call FilledRectangleMarking(ArmscyeTop)
            dpP0.X = WaistRightDart.X
            dpP0.Y = WaistRightDart.Y + 0.25
            ' The princess seam is one arc from ArmscyeTop through the apex to the waist point;
            ' the side front repeats it on layer 102.
            AddArcBP(ArmscyeTop, FUDartPoint, WaistRightDart)
            ' Order of points for the arc is: Cf Bottom - Cf Waistline - Breast Point
            dpP0.X = CfBottom.X - 0.25
            dpP0.Y = CfBottom.Y
            ' The bottom arc bows 0.25 in -X from CfBottom; its length starts gdFWaistLength.
            AddArcBP(CfBottom, dpP0, WaistRightDart)
            ' Get the measurement
            gdFWaistLength = LENGTHOFARC(CfBottom, dpP0, WaistRightDart)
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            Call DrawBustPt()

            Call DrawLowerFrontArmhole(ArmscyeTop, FArmDepth)
            dpP0.X = WaistLeftDart.X
            dpP0.Y = WaistLeftDart.Y + 0.25
            AddArcBP(ArmscyeTop, FUDartPoint, WaistLeftDart)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = FArmDepth.X + 3
            dpP1.Y = FrontFinLength + 1
            Call DrawGrainline(dpP0, dpP1)
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            AddLineBP(FArmDepth, FSideWaist)
            ' Get length for seam
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            ' Add waist length for front
            AddLineBP(WaistLeftDart, FSideWaist)
            ' The front waist total adds the side front's straight waist segment to the center arc
            ' length.
            gdFWaistLength = gdFWaistLength + LINELENGTH(WaistLeftDart, FSideWaist)
            ' Calculate Strap length
            Dim StrapLength As Double = ((udtMeas.Cb - udtMeas.BustRadius))

            dpP0.X = WaistRightDart.X + 1
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            Call DrawStyleText(dpP0, 100)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Side Front"
            Call DrawText(dpP0, 102)

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(100, colUFront, True)
            End If

            If (udtSetting.SeamAll > 0#) Then
                Call AddSeams(102, colUSFront, True)
            End If

            Call GetSeparatePiecesFrontOffset(dpP0)
            Call SeparatePieces(102, dpP0)
            ' SportBraBack must run before the straps and band: it sets gdBWaistLength and
            ' overwrites ShoulderPt with the back shoulder point, which the strap position then
            ' uses; StrapLength is Cb less BustRadius, e.g. 16 - 4 = 12.
            Call SportBraBack()

            ' Add shoulder line length
            Call Straps(ShoulderPt.Y + 3, StrapLength)

            gsPieceName = "Bra Band"
            ' Band length is front plus back waist plus 3, e.g. 10 + 6 + 3 = 19, and its width
            ' twice StrapWidth, drawn on layer 174.
            Call RectangleTemplate(gdFWaistLength + gdBWaistLength + 3, udtSetting.StrapWidth * 2, _
                                          gsPieceName, 174, colTrim1)

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sports bra back, called from SportBraFront: reads BackFinLength, HemAllowance and
    ''' gdFSideseamLength as SportBraFront left them and sets gdBWaistLength for the band. No Try
    ''' block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub SportBraBack()

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Call GetChest(FChest, BChest)
        Call GetWaist(FWaist, BWaist)
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        ' The side waist is placed gdFSideseamLength from arm depth toward the waist point at Y =
        ' 0, so the back side seam matches the front.
        Call Locate(BArmDepth, BSideWaist, gdFSideseamLength, BSideWaist)
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UarmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel
        CbNeckPt.X = -gdBodyWidth
        ' Center back starts at armhole-top height, giving a level top edge drawn to ArmscyeTop.
        CbNeckPt.Y = ArmscyeTop.Y
        Dim CbBottom As Point2d
        CbBottom.X = CbNeckPt.X
        ' Bottom of center back sits 2 past the shared fin length.
        CbBottom.Y = BackFinLength + 2
        Call DrawAlternateCenterBack(CbNeckPt, CbBottom.Y, HemAllowance, 104, colUBack)

        AddLineBP(CbNeckPt, ArmscyeTop)

        Call DrawLowerBackArmhole(ArmscyeTop, BArmDepth)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = CbBottom.X + 0.25
        dpP0.Y = CbBottom.Y
        dpP1.X = CbBottom.X + 1.5
        dpP1.Y = BSideWaist.Y
        ' The bottom edge curves from CbBottom to a point 1.5 in +X at the side waist Y;
        ' gdBWaistLength counts only the straight part from there to BSideWaist.
        AddArcBP(CbBottom, dpP0, dpP1)
        AddLineBP(dpP1, BSideWaist)
        gdBWaistLength = LINELENGTH(dpP1, BSideWaist)
        dpP0.X = CbNeckPt.X + 2
        dpP0.Y = CbNeckPt.Y - 1
        gsPieceName = "Back"
        Call DrawText(dpP0, 104)

        If (udtSetting.SeamAll > 0#) Then
            Call AddSeams(104, colUBack, True)
        End If

        Call GetSeparatePiecesBackOffset(dpP0)
        Call SeparatePieces(104, dpP0)
        ' The same offset is stored in both gdSloperXOffset and gdBackXOffset.
        gdSloperXOffset = dpP0.X
        gdBackXOffset = dpP0.X

    End Sub
End Module
