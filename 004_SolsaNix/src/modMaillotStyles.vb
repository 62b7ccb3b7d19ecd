''' <summary>
''' Drafts the front and back pattern pieces for the maillot styles and a tank shelf-bra lining
''' front as lines, arcs and markings on numbered CAD layers. Each routine reads the chest, waist
''' and hip widths, adds seam allowance to a layer only when SeamAll is positive, and offsets
''' finished layers with SeparatePieces. MaillotCutOutFront, MaillotPlungeFront and
''' MaillotInsetBraFront each end by calling their back routine (SheathBack, MaillotPlungeBack,
''' MaillotInsetBraBack), so the back is drawn right after its front and inside the front's Try
''' block. Fronts put center front at X = 0 running toward negative X, with the waist at Y = 0.
''' Backs are placed at -(gdBodyWidth - width), and the plunge back reads the shoulder length
''' gdFShLth that its front has just measured.
''' </summary>
Module modMaillotStyles

    ''' <summary>
    ''' Module-level scratch geometry shared by every routine here; values persist between calls, so
    ''' a routine that reads one before setting it sees whatever the last routine left.
    ''' </summary>
    Dim ShoulderPt As Point2d
    Dim NeckPt As Point2d
    Dim MidShlth As Point2d
    ''' <summary>
    ''' Filled by BustCupAdjustment; TankShelfBra adds twice this value to the arm depth height.
    ''' </summary>
    Dim BustAdj As Double
    Dim UArmMid As Point2d
    Dim ArmscyeTop As Point2d
    Dim FUDartPoint As Point2d
    Dim BArmDepth As Point2d
    Dim FArmDepth As Point2d
    Dim FSideWaist As Point2d
    Dim BSideWaist As Point2d
    Dim P0 As Point2d
    Dim P1 As Point2d
    Dim LegLength As Double
    Dim Int1 As Point2d
    ''' <summary>
    ''' dpP0 to dpP2 are reused scratch points; one variable often serves as arc start, control
    ''' point and output within a few lines, so reordering steps changes which value a call sees.
    ''' </summary>
    Dim dpP0 As Point2d
    Dim dpP1 As Point2d
    Dim dpP2 As Point2d
    Dim FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    ''' <summary>
    ''' Half the crotch length less 1.25, scaled by the four-way stretch reduction, e.g.
    ''' CrotchLength 30 and reduction 0.9 give (15 - 1.25) * 0.9 = 12.375.
    ''' </summary>
    Dim Crotch As Double
    Dim FChest As Double
    Dim BChest As Double
    Dim Depth As Double
    Dim nHipDepth As Double
    ''' <summary>
    ''' Top and bottom notches of the side curve between waist and hip; dpBNotch is also the start
    ''' point handed to the leg cut routines.
    ''' </summary>
    Dim dpTNotch As Point2d
    Dim dpBNotch As Point2d

    Friend Sub MaillotCutOutFront()

        Try

            ' Layer 100 is the main front piece; later SetLayer calls switch drawing to other
            ' pieces, and AddSeams and SeparatePieces each act on one layer number.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' FUDartPoint's Y anchors the neckline depth, the waist arc and the dog-ear positions
            ' below; dpP0 is reassigned before any later read.
            GetFrontDartPoint(FUDartPoint, dpP0)

            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            'Front Measurements
            Depth = udtMeas.Cf / 3 * 2
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
            ' Hip curve drop below the waist: 12.375 gives FCrotch 5.1875, so the hip points sit
            ' at Y = -4.6875 and -5.0625.
            Dim FCrotch As Double = Crotch / 2 - 1
            Dim FCrotchWidth As Double = udtSetting.CrotchWidth / 2

            'NECKLINE
            DrawNecklineFront(0, FUDartPoint.Y - 1 - udtSetting.SeamAll, BustAdj, 0, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' ShoulderPt is both input and output, moved along the neck-shoulder line by the
            ' negated ShoulderLength setting; gdFShLth then records the resulting shoulder length
            ' in a global.
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)


            'ARMHOLE
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ' Halfway between the shoulder and arm depth heights plus FChestLevel, e.g. shoulder Y
            ' 18 and arm depth Y 10 give 14 + FChestLevel.
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel


            'Draw This Front pattern: This can overwrite.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            AddLineBP(NeckPt, ShoulderPt)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmscyeTop)

            dpP1.X = -FWaist
            dpP1.Y = 0
            ' dpTNotch is located 1 along the side from the side waist toward arm depth; P0, 2
            ' from arm depth toward that notch, gets the circle marking.
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)
            Locate(FArmDepth, dpTNotch, 2, P0)
            CircleMarking(P0)

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(FCrotch - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(FCrotch - 0.125)
            ' The bottom notch is taken at 1 on the waist-hip curve before dpP0 is overwritten
            ' with the 0.75 point, which becomes the middle point of the side arc; swapping the
            ' two calls would feed the wrong start to the first.
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)
            CircleMarking(dpBNotch)
            ' The front waist arc runs from center front, 3 below the dart point height, to the
            ' bottom notch; its length goes into gdFWaistLength.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 3
            dpP1.X = -0.25
            dpP1.Y = FUDartPoint.Y - 3
            AddArcBP(dpP0, dpP1, dpBNotch)
            gdFWaistLength = LENGTHOFARC(dpP0, dpP1, dpBNotch)

            'DART "DOG EARS"
            dpP0.X = -(FWaist / 2)
            dpP0.Y = FUDartPoint.Y + 1
            dpP1.X = -(FWaist / 2)
            dpP1.Y = FUDartPoint.Y - 3
            DrawDOGS(dpP0, dpP1)

            ' Layer 102 holds the lower front piece; its side curve is drawn again below so this
            ' piece has its own outline.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)


            'WAIST TO SIDE WAIST SHAPE
            '"Waist" to "Side Waist" (Begin the initial separation)
            Locate(FArmDepth, dpTNotch, 2, P0)
            AddLineBP(P0, dpTNotch)
            dpP0.X = 0
            dpP0.Y = -2
            dpP1.X = -0.25
            dpP1.Y = -1.9
            ' The lower front's top edge arcs from (0, -2) to P0, and its length is stored in
            ' gdBWaistLength.
            AddArcBP(dpP0, dpP1, P0)
            gdBWaistLength = LENGTHOFARC(dpP0, dpP1, P0)
            CircleMarking(P0)

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(FCrotch - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(FCrotch - 0.125)
            ' dpP0 was overwritten above, so the waist start is reset before the 0.75 point is
            ' found again; dpTNotch and dpBNotch are reused unchanged.
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)
            CircleMarking(dpBNotch)

            'Side Waist "DOG EARS"
            dpP0.X = -(FWaist - 1)
            dpP0.Y = -3
            dpP1.X = -(FWaist - 1)
            dpP1.Y = 2
            DrawDOGS(dpP0, dpP1)

            'LEG CUT
            dpP0.X = 0
            dpP0.Y = 0

            FrontPanelLegCut(dpBNotch, dpP0, 102, colUSFront)

            'STYLE NAME
            dpP0.X = -4
            dpP0.Y = FUDartPoint.Y + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            'ASSOCIATED PIECE NAME
            dpP0.X = -(FWaist - 3)
            dpP0.Y = -2
            gsPieceName = "Lower Front"
            DrawText(dpP0, 102)

            ' Seam allowance is added per layer, and only before the layers are separated.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' Only layer 100 is offset, by (0, 10); layer 102 keeps its drafted position.
            dpP0.X = 0 : dpP0.Y = 10
            SeparatePieces(100, dpP0)

            ' Called inside this Try, so an exception in the back is reported through this
            ' routine's handler.
            SheathBack()


        Catch ex As Exception
            ' GetCurrentMethod runs in the catch, so the name passed is this routine's even when a
            ' called routine failed.
            Dim st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try


    End Sub

    Friend Sub MaillotPlungeFront()


        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)


            GetFrontDartPoint(FUDartPoint, dpP0)

            ' Plunge styles place arm depth at half of Cb above the waist, e.g. Cb 16 gives 8.
            Depth = udtMeas.Cb / 2
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
            ' nHipDepth plays the part FCrotch plays in the cut-out front: half the reduced crotch
            ' minus 1.
            nHipDepth = Crotch / 2 - 1

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            'ARMHOLE
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            Locate(FArmDepth, FSideWaist, udtSetting.Armdrop, FArmDepth)
            ' +0.5 pulls the arm depth toward center front; the back shifts its own 0.5 toward
            ' center back.
            FArmDepth.X = FArmDepth.X + 0.5

            'CenterFrontLine
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 4
            dpP1.X = 0
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)
            SmallRectangleMarking(dpP0)

            'NECKLINE
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - 4
            dpP1.X = 0
            dpP1.Y = FUDartPoint.Y - 2.75
            dpP2.X = -2
            dpP2.Y = FUDartPoint.Y + 3
            AddArcBP(dpP0, dpP1, dpP2)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            dpP1.X = -2.5
            dpP1.Y = FUDartPoint.Y + 4
            dpP2.X = -2
            dpP2.Y = FUDartPoint.Y + 3
            AddArcBP(NeckPt, dpP1, dpP2)
            gdFNeckLength = LENGTHOFARC(NeckPt, dpP1, dpP2) + LegLength

            AddLineBP(ShoulderPt, NeckPt)
            ' Re-measured after drawing; MaillotPlungeBack reads gdFShLth to place the back
            ' shoulder.
            gdFShLth = LINELENGTH(ShoulderPt, NeckPt)

            dpP1.X = -FWaist
            dpP1.Y = 0
            ' The armhole ends at dpTNotch, 3 along the side from the side waist and shifted 0.5
            ' toward center front, not at arm depth; its arc length goes to gdFArmLength.
            Locate(dpP1, FArmDepth, 3, dpTNotch)
            dpTNotch.X = dpTNotch.X + 0.5
            dpP0.X = ShoulderPt.X + 0.25
            dpP0.Y = ShoulderPt.Y - 2
            AddArcBP(ShoulderPt, dpP0, dpTNotch)
            gdFArmLength = LENGTHOFARC(ShoulderPt, dpP0, dpTNotch)

            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(nHipDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(nHipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)


            'DART "DOG EARS"
            dpP0.X = -(FWaist / 2)
            dpP0.Y = -3
            dpP1.X = -(FWaist / 2)
            dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)

            'LEG CUT
            dpP0.X = 0
            dpP0.Y = 0

            FrontPanelLegCut(dpBNotch, dpP0, 100, colUFront)


            'STYLE NAME
            dpP0.X = -3
            dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)

            ' Drawn after the front so it reads the gdFShLth set above.
            MaillotPlungeBack()


        Catch ex As Exception
            Dim st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub


    ''' <summary>
    ''' No Try block; when called from MaillotPlungeFront any exception is caught there, and it must
    ''' follow that front because it reads gdFShLth.
    ''' </summary>
    Friend Sub MaillotPlungeBack()


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Back Measurements
        Depth = udtMeas.Cb / 2
        ' Same crotch formula as the front, so the back hip points land at the same heights.
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        Dim BCrotch As Double = Crotch / 2 - 1
        Dim BCrotchWidth As Double = udtSetting.CrotchWidth / 2

        'NECKLINE AND SHOULDER
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        'ARMHOLE
        'Make sure the back and front have the same Armhole end points.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        Locate(BArmDepth, BSideWaist, udtSetting.Armdrop, BArmDepth)
        ' -0.5 mirrors the front's +0.5 shift, moving arm depth toward center back.
        BArmDepth.X = BArmDepth.X - 0.5


        ' The back shoulder is re-located from the neck point using the length gdFShLth measured
        ' on the front.
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        ' Top notch is 3 along the side line, then 0.5 toward center back, mirroring the front's
        ' dpTNotch.
        Locate(BSideWaist, BArmDepth, 3, dpTNotch)
        dpTNotch.X = dpTNotch.X - 0.5
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(BCrotch - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(BCrotch - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' The back neckline scoops from the neck point down to center back at waist level,
        ' indented by gdCbIndent; the rectangle marks that center back end.
        dpP1.X = -(gdBodyWidth - 1.1)
        dpP1.Y = 0.25
        dpP2.X = -(gdBodyWidth - gdCbIndent)
        dpP2.Y = 0
        AddArcBP(NeckPt, dpP1, dpP2)
        gdBNeckLength = LENGTHOFARC(NeckPt, dpP1, dpP2)
        SmallRectangleMarking(dpP2)

        AddLineBP(NeckPt, ShoulderPt)

        'ARM
        dpP1.X = ShoulderPt.X - 0.25
        dpP1.Y = ShoulderPt.Y - 2
        AddArcBP(ShoulderPt, dpP1, dpTNotch)
        gdBArmLength = LENGTHOFARC(ShoulderPt, dpP1, dpTNotch)

        'BOTTOM
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(BCrotch - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(BCrotch - 0.125)
        ' dpP1 serves first as hip control point and then receives the 0.75 arc point, so it is
        ' reset just before this call.
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)


        'DART "DOG EARS"
        dpP0.X = -(gdBodyWidth - BWaist / 2)
        dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - BWaist / 2)
        dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        'LEG CUT
        dpP0.X = -(gdBodyWidth - gdCbIndent)
        dpP0.Y = 0
        BackPanelLegCut(dpBNotch, dpP0, 104, colUBack)

        'STYLE NAME
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' Fills dpP0 with the back layer's separation offset, replacing the style-name position.
        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

    End Sub

    Friend Sub MaillotInsetBraFront()


        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            BustCupAdjustment(BustAdj)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints(BustAdj)

            GetFrontDartPoint(FUDartPoint, dpP0)

            ' Same Cb / 2 arm depth and crotch-derived hip depth as the plunge front.
            Depth = udtMeas.Cb / 2
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
            nHipDepth = Crotch / 2 - 1


            'ARMHOLE
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' The strap is centred on the shoulder midpoint: NeckPt and ShoulderPt are set half
            ' the strap width either side horizontally, the neck side raised 0.25, e.g. StrapWidth
            ' 1 places them 0.5 each way.
            LocateMid(NeckPt, ShoulderPt, MidShlth)
            dpP0.X = MidShlth.X + 1
            dpP0.Y = MidShlth.Y
            Locate(MidShlth, dpP0, udtSetting.StrapWidth / 2, NeckPt)
            NeckPt.Y = NeckPt.Y + 0.25

            dpP0.X = MidShlth.X - 1
            dpP0.Y = MidShlth.Y
            Locate(MidShlth, dpP0, udtSetting.StrapWidth / 2, ShoulderPt)

            FArmDepth.X = -FChest
            FArmDepth.Y = Depth
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0

            'REPOSITION 'BACK' FOUNDATION

            Locate(FArmDepth, FSideWaist, 2.5, FArmDepth)
            FArmDepth.X = FArmDepth.X + 1.25
            Dim SeqArmDepth As New Point2d
            SeqArmDepth.X = FArmDepth.X
            SeqArmDepth.Y = FArmDepth.Y

            'SideWaist
            Dim SeqSideWaist As Point2d
            ' SeqSideWaist is located StrapWidth from the adjusted arm depth toward the side
            ' waist; the lining strip is built on the segment between them.
            Locate(FArmDepth, FSideWaist, udtSetting.StrapWidth, SeqSideWaist)

            'ORIENTATION
            gActiveCAD.SetLayer(-1, 131)
            gActiveCAD.SetColor(-1, colYFront)

            ' Layer 131 gets a 1.5 by 3 rectangle with a marking line down its middle at X = 0.75.
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 1.5
            dpP1.Y = 0
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = 0
            dpP1.Y = 3
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0
            dpP0.Y = 3
            dpP1.X = 1.5
            dpP1.Y = 3
            AddLineBP(dpP0, dpP1)

            dpP0.X = 1.5
            dpP0.Y = 0
            dpP1.X = 1.5
            dpP1.Y = 3
            AddLineBP(dpP0, dpP1)

            dpP0.X = 0.75
            dpP0.Y = 0
            dpP1.X = 0.75
            dpP1.Y = 3
            DrawMarkings(dpP0, dpP1)


            'BODICE LINING PATTERN
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            'FRONT PATTERN (MAKE THE SAME AS THE BACK SO THAT MY SEAMS JOIN UP NICELY!!!)

            AddLineBP(SeqArmDepth, SeqSideWaist)

            ' dpP1 lies half a bust radius in from and a full bust radius above the dart point;
            ' the strip edge runs from SeqSideWaist toward it for its distance to the front neck
            ' point plus 12.
            dpP1.X = FUDartPoint.X - udtMeas.BustRadius / 2
            dpP1.Y = FUDartPoint.Y + udtMeas.BustRadius
            LegLength = LINELENGTH(dpP1, gdpFNeckPt)
            Locate(SeqSideWaist, dpP1, LegLength + 12, P0)
            AddLineBP(SeqSideWaist, P0)
            ' P1 starts 0.75 back from P0 toward SeqSideWaist and LinePt offsets it by StrapWidth
            ' at -gdRAngle, giving the strip's far end; the last line closes it to SeqArmDepth.
            Locate(P0, SeqSideWaist, 0.75, P1)
            LinePt(P0, P1, udtSetting.StrapWidth, -gdRAngle, P1)
            AddLineBP(P0, P1)
            AddLineBP(P1, SeqArmDepth)


            ' The distance from the dart X to the strip edge at 1 above SeqSideWaist becomes
            ' LegLength, which later sets how far below the dart point the insert bottom lies.
            dpP0.X = 0
            dpP0.Y = SeqSideWaist.Y + 1
            dpP1.X = FUDartPoint.X
            dpP1.Y = SeqSideWaist.Y + 1
            FindInt(SeqSideWaist, P0, dpP0, dpP1, Int1)
            LegLength = LINELENGTH(dpP1, Int1)

            ' Int1 is then overwritten by the crossing at half a bust radius above the dart point;
            ' the insert and front outlines start from it.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y + udtMeas.BustRadius / 2
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y + udtMeas.BustRadius / 2


            FindInt(SeqSideWaist, P0, dpP0, dpP1, Int1)
            CircleMarking(Int1)

            dpP1.X = 0
            dpP1.Y = SeqSideWaist.Y
            ' Int1 and LegLength are computed before layer 101 is aligned by the strip edge and a
            ' horizontal through SeqSideWaist.
            AlignPieces(101, SeqSideWaist, P0, SeqSideWaist, dpP1)

            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)


            'BOTTOM - CUT SEPARATELY TO MAINTAIN WAIST SHAPE
            dpP1.X = Int1.X
            dpP1.Y = Int1.Y - 0.25
            dpP2.X = FUDartPoint.X
            dpP2.Y = FUDartPoint.Y - LegLength
            AddArcBP(Int1, dpP1, dpP2)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - LegLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y - LegLength
            AddLineBP(dpP0, dpP1)

            'DART
            dpP0.X = Int1.X - udtSetting.SeamAll
            dpP0.Y = FUDartPoint.Y + (udtMeas.BustRadius / 2 + 1.5)
            dpP1.X = udtSetting.SeamAll
            dpP1.Y = FUDartPoint.Y + (udtMeas.BustRadius / 2 + 1.5)
            DrawMarkings(dpP0, dpP1)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y + (udtMeas.BustRadius / 2 + 1.375)
            gsPieceName = "Place on Fold"
            AddTextBP(dpP0, gsPieceName)

            dpP0.X = Int1.X
            dpP0.Y = FUDartPoint.Y + (udtMeas.BustRadius / 2 + 1.5)
            AddLineBP(dpP0, Int1)
            dpP0.X = Int1.X
            dpP0.Y = FUDartPoint.Y + (udtMeas.BustRadius / 2 + 1.5)
            CircleMarking(dpP0)
            dpP0.X = FUDartPoint.X - 0.25
            dpP0.Y = FUDartPoint.Y - LegLength
            CircleMarking(dpP0)
            CircleMarking(Int1)
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - LegLength
            dpP1.X = 0
            dpP1.Y = FUDartPoint.Y + (udtMeas.BustRadius / 2 + 1.5)
            ' MirrorPiece is given the center front line from the insert bottom to its top as the
            ' axis for layer 102.
            MirrorPiece(102, dpP0, dpP1)

            dpP0.X = FUDartPoint.X + 3
            dpP0.Y = FUDartPoint.Y + 3
            dpP1.X = FUDartPoint.X + 3
            dpP1.Y = FUDartPoint.Y - 2
            DrawDOGS(dpP0, dpP1)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FUDartPoint.Y + 3
            DrawText(dpP0, 102)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'LEG CUT
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - LegLength + udtSetting.SeamAll
            dpP1.X = 0
            dpP1.Y = 0
            Select Case udtStyle.LeotardLegStyle
                Case 5
                    AddLineBP(dpP0, dpP1)
                Case Else
                    DrawCF(dpP0, dpP1)
            End Select

            ' The same bottom line and arc as the insert are drawn on the front, so both pieces
            ' share that seam.
            dpP0.X = 0
            dpP0.Y = FUDartPoint.Y - LegLength
            dpP1.X = FUDartPoint.X
            dpP1.Y = FUDartPoint.Y - LegLength
            AddLineBP(dpP0, dpP1)
            dpP1.X = Int1.X
            dpP1.Y = Int1.Y - 0.25
            dpP2.X = FUDartPoint.X
            dpP2.Y = FUDartPoint.Y - LegLength
            AddArcBP(Int1, dpP1, dpP2)
            dpP0.X = FUDartPoint.X - 0.25
            dpP0.Y = FUDartPoint.Y - LegLength
            CircleMarking(dpP0)

            AddLineBP(SeqSideWaist, Int1)
            CircleMarking(Int1)

            dpP1.X = -FWaist
            dpP1.Y = 0
            ' dpTNotch is 1 along the side from the side waist; the side runs from SeqSideWaist to
            ' it and on down the hip curve.
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(SeqSideWaist, dpTNotch)


            dpP0.X = -FWaist
            dpP0.Y = 0
            dpP1.X = -FHip
            dpP1.Y = -(nHipDepth - 0.5)
            dpP2.X = -FHip
            dpP2.Y = -(nHipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            'DART "DOG EARS"
            dpP0.X = -(FWaist / 2)
            dpP0.Y = -5
            dpP1.X = -(FWaist / 2)
            dpP1.Y = 1
            DrawDOGS(dpP0, dpP1)

            'LEG CUT
            dpP0.X = 0
            dpP0.Y = 0
            FrontPanelLegCut(dpBNotch, dpP0, 100, colUFront)

            'STYLE NAME
            dpP0.X = -3
            dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(131, colYFront, True)

            ' Lining, insert and orientation layers get fixed offsets; layer 100 stays where it
            ' was drafted.
            dpP0.X = -15 : dpP0.Y = 17
            SeparatePieces(101, dpP0)
            dpP0.X = -3 : dpP0.Y = 8
            SeparatePieces(102, dpP0)
            dpP0.X = 4 : dpP0.Y = 0
            SeparatePieces(131, dpP0)

            MaillotInsetBraBack()


        Catch ex As Exception
            Dim st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try



    End Sub

    ''' <summary>
    ''' No Try block; errors reach MaillotInsetBraFront's handler when called from it.
    ''' </summary>
    Friend Sub MaillotInsetBraBack()


        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        'Back Measurements
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.FourWayStretchReduction
        Dim CrotchWidth As Double = udtSetting.CrotchWidth / 2

        ' Arm depth uses two thirds of Cf, moved a fixed 2 along the side line and 0.5 toward
        ' center back; dpTNotch sits 1 along the side from the waist.
        Depth = udtMeas.Cf / 3 * 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        Locate(BArmDepth, BSideWaist, 2, BArmDepth)
        BArmDepth.X = BArmDepth.X - 0.5
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip)
        ' Unlike the plunge back, the hip points use the HipDepth setting directly, e.g. HipDepth
        ' 5 gives Y = -4.5 and -4.875.
        dpP1.Y = -(udtSetting.HipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(udtSetting.HipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        ' Short armhole arc from arm depth to the top notch through a point 0.25 out and 1 down;
        ' its length is kept in gdBArmLength.
        dpP1.X = BArmDepth.X - 0.25
        dpP1.Y = BArmDepth.Y - 1
        AddArcBP(BArmDepth, dpP1, dpTNotch)


        gdBArmLength = LENGTHOFARC(BArmDepth, dpP1, dpTNotch)

        'BOTTOM
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = -(udtSetting.HipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip)
        dpP2.Y = -(udtSetting.HipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)

        ' The top edge arcs from center back, 2 below arm depth, to the arm depth point; its
        ' length becomes gdBNeckLength.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = BArmDepth.Y - 2
        AddArcBP(dpP0, dpP1, BArmDepth)

        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, BArmDepth)

        'CB line
        dpP0.X = -gdBodyWidth
        dpP0.Y = BArmDepth.Y - 2
        dpP1.X = -(gdBodyWidth - gdCbIndent)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)


        'DART "DOG EARS"
        dpP0.X = -(gdBodyWidth - BWaist / 2)
        dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - BWaist / 2)
        dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        'LEG CUT
        dpP0.X = -(gdBodyWidth - gdCbIndent)
        dpP0.Y = 0
        BackPanelLegCut(dpBNotch, dpP0, 104, colUBack)

        'STYLE NAME
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = 4
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)

        SeparatePieces(104, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts only the shelf-bra lining front on layer 101, cut off horizontally at CutLength and
    ''' then separated by FChest + 5.
    ''' </summary>
    Friend Sub TankShelfBra()

        'Front Measurements
        Dim CutLength As Double
        ' This local P1 hides the module-level P1 inside the routine, so DrawFrontShoulderLine's
        ' output leaves the shared field untouched.
        Dim P1 As New Point2d
        Dim P2 As New Point2d
        Dim ArmholeEnd As New Point2d

        Try

            giFBodySide = 0
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)
            BustCupAdjustment(BustAdj)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cb / 2

            FArmDepth.X = -FChest
            ' Half of Cb less Armdrop plus twice the bust adjustment, e.g. Cb 16, Armdrop 1,
            ' BustAdj 0.5 give 8 - 1 + 1 = 8.
            FArmDepth.Y = Depth - udtSetting.Armdrop + BustAdj * 2

            ' Where the lining ends: Cb + 1 less bust depth and bust radius, e.g. 16 + 1 - 9 - 3 =
            ' 5.
            CutLength = udtMeas.Cb + 1 - udtMeas.BustDepth - udtMeas.BustRadius

            DrawNecklineFront(0, CutLength, BustAdj, udtSetting.SeamAll, 101, colUCFront)

            ' 101 is set again after DrawNecklineFront to keep the lines below on the lining
            ' layer.
            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive shoulder length setting raises the shoulder 0.25 before it is moved along
            ' the neck-shoulder line.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            DrawFrontShoulderLine(NeckPt, ShoulderPt, P2, P1)

            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UArmMid, ArmscyeTop, ArmholeEnd)

            ' The side flares 2 beyond the chest width down to the cut line, and the bottom edge
            ' runs from center front to that corner.
            FSideWaist.X = -(FChest + 2)
            FSideWaist.Y = CutLength
            AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = 0
            dpP0.Y = CutLength
            AddLineBP(dpP0, FSideWaist)

            ' Seams are added before the name text is drawn, and the layer is set again before
            ' separation.
            If udtSetting.SeamAll > 0 Then AddSeams(101, colUCFront, True)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawText(dpP0, 101)

            gActiveCAD.SetLayer(-1, 101)
            gActiveCAD.SetColor(-1, colUCFront)

            dpP0.X = FChest + 5
            dpP0.Y = 0
            SeparatePieces(101, dpP0)


        Catch ex As Exception
            Dim st = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(st, ex)
        End Try

    End Sub

End Module
