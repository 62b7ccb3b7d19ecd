''' <summary>
''' Drafts maillot pattern pieces for tank, halter, empire, princess-tank and bandeau styles into
''' the active CAD drawing, one Front routine per style that ends by calling its matching Back
''' routine. Fronts are drawn with centre front on X=0 and the waist on Y=0; hips and the crotch lie
''' below, and the side lies toward negative X. Backs mirror this with centre back at
''' X=-gdBodyWidth, so each side point sits at -(gdBodyWidth - width). Module fields carry
''' measurements and points from a Front to its Back, so a Back routine relies on its Front having
''' just run. Each piece goes on its own layer (100 front, 102 side or lower front, 104 back, 105
''' side or lower back). Seam allowances are added when SeamAll is positive, pieces are then
''' separated, and leg openings are handed to the leg-cut helpers starting at dpBNotch.
''' </summary>
Module modMaillotStyles
    ''' <summary>
    ''' Drafting state shared by every style routine. The Front routines fill these fields, and
    ''' their Back routines read some of them without setting them first: Crotch in the tank and
    ''' princess backs, and dHipDepth in MaillotHalterBack. Neck, shoulder, armhole and P points are
    ''' overwritten on each call.
    ''' </summary>
    Private bReturnVal As Boolean, NeckPt As Point2d, ShoulderPt As Point2d, ArmscyeTop As Point2d, BInseam As Double, LegLength As Double, CfNeckPt As Point2d, CfWaistPt As Point2d, CbNeckPt As Point2d, CbWaistPt As Point2d, FSideWaist As Point2d, BSideWaist As Point2d, FArmDepth As Point2d, BArmDepth As Point2d, FUDartPoint As Point2d, BUDartPoint As Point2d, P0 As Point2d, P1 As Point2d, P2 As Point2d, Int1 As Point2d
    ''' <summary>
    ''' dpP0, dpP1 and dpP2 are scratch points reused for nearly every line, arc and label, so each
    ''' use sets them fresh. In most styles dpTNotch and dpBNotch hold the side-seam notches just
    ''' above and below the waist that bound the curved side seam; dpBNotch is also where the leg
    ''' cut starts.
    ''' </summary>
    Private dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d, FHip As Double, BHip As Double, FWaist As Double, BWaist As Double, Crotch As Double, FChest As Double,
    BChest As Double, FSw As Double, Depth As Double, Cb As Double, FInseam As Double, dHipDepth As Double, dpTNotch As Point2d, dpBNotch As Point2d

    ''' <summary>
    ''' Draws the tank front on layer 100 and then the tank back. MaillotTankBack has no handler of
    ''' its own, so its errors are reported through this routine's Catch.
    ''' </summary>
    Friend Sub MaillotTankFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            ' Each Get call fills a front and a back value; only the front ones are used here, and
            ' the back routine fetches them again.
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            GetSwimwearHip(FHip, BHip)

            ' These two run before gdpFNeckPt and gdpFShldPt are read below. The back routine
            ' reads gdpBNeckPt and gdpBShldPt without calling them again.
            CalcNeckline()
            CalcNeckShoulderPoints()

            ' The hip arc points below share X=-FHip while the arc starts at X=-FWaist. Equal
            ' widths would make the three points collinear, so the hip is pushed out 0.25; for
            ' example, 7 and 7 become 7 and 7.25.
            If FWaist = FHip Then FHip = FWaist + 0.25
            ' Armhole depth is 44% of the centre back measure above the waist; for example, Cb 16
            ' gives Depth 7.04.
            Depth = udtMeas.Cb * 0.44
            ' Half the crotch length less 1.25, scaled by the stretch reduction. CrotchLength 26
            ' with StretchReduction 0.9 gives (13 - 1.25) * 0.9 = 10.575. dHipDepth is then
            ' 4.2875, which puts the hip arc points at Y -3.7875 and -4.1625.
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
            dHipDepth = Crotch / 2 - 1
            'FInseam width /2
            FInseam = udtSetting.CrotchWidth / 2

            ' Locate is given the chest point at armhole depth, the side waist point and a
            ' distance of 1, and fills FArmDepth. The halter front uses 2 here.
            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP0, dpP1, 1, FArmDepth)

            ' The centre-front neck sits FNeckDepth below the full Cf height.
            CfNeckPt.X = 0 : CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CfWaistPt.X = 0 : CfWaistPt.Y = 0

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            ' Cuts the shoulder down to the strap. The midpoint P0 of the neck-to-shoulder line is
            ' found first, then NeckPt and ShoulderPt are re-placed StrapWidth/2 from it. This is
            ' why gdFShLth is later just StrapWidth.
            LocateMid(NeckPt, ShoulderPt, P0)
            Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
            Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)


            ' LeotardLegStyle 5 (no seam) draws a plain line. Every other style draws a CF line
            ' and, when gActiveCAD.Last returns the handle, tags it with mirror-line XData. It
            ' also marks a SeamAll extension above the neck.
            Select Case udtStyle.LeotardLegStyle
                Case 5 'no seam
                    AddLineBP(CfNeckPt, CfWaistPt)
                Case Else
                    DrawCF(CfNeckPt, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawMarkings(CfNeckPt, dpP1)
                    End If
            End Select

            ' Front neckline arc. It starts at centre front and passes 0.25 to the side at the
            ' same height, so it leaves the fold nearly level. It ends 0.6875 + FNeckWidth past
            ' NeckPt.X and 1.8125 + FNeckHeight above the CF neck.
            dpP0.X = 0 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
            dpP2.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth : dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddArcBP(dpP2, dpP1, dpP0)
            ' LegLength only holds the neck arc length here.
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            ' Straight strap edge from the narrowed NeckPt to the arc end; gdFNeckLength is this
            ' line plus the arc.
            dpP1.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth : dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddLineBP(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1) + LegLength

            AddLineBP(NeckPt, ShoulderPt)

            ' LinePt works from a point half the shoulder-to-armhole height along the shoulder
            ' line, turned by -gdRAngle. Its X is then replaced by ShoulderPt.X + 0.25 +
            ' FChestWidth, and only its Y is kept, raised by FChestLevel.
            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, P0)
            LinePt(ShoulderPt, P0, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = ShoulderPt.X + 0.25 + udtSetting.FChestWidth
            ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.FChestLevel

            AddLineBP(ShoulderPt, ArmscyeTop)
            gdFArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
            ' The armhole curve runs from ArmscyeTop through a point 0.25 straight below it to
            ' FArmDepth, so it leaves ArmscyeTop close to vertical. gdFArmLength adds this arc to
            ' the straight upper edge.
            dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, dpP1, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, dpP1, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot

            ' Shoulder length equals StrapWidth because the shoulder was cut to that width above.
            gdFShLth = udtSetting.StrapWidth

            ' Upper notch: 1 along the straight side seam from the side waist toward FArmDepth.
            ' The side above it is a straight line.
            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            ' Hip arc through the side waist and two points at X=-FHip near dHipDepth below.
            ' dpBNotch is taken 1 along it, and dpP0 is overwritten with the point 0.75 along,
            ' which becomes the middle of the curve joining the two notches across the waist.
            dpP0.X = -FWaist : dpP0.Y = 0
            dpP1.X = -FHip : dpP1.Y = -(dHipDepth - 0.5)
            dpP2.X = -FHip : dpP2.Y = -(dHipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            ' DrawDOGS gets a vertical segment halfway across the front, from Y -3 to 3.
            dpP0.X = -(FWaist / 2) : dpP0.Y = -3
            dpP1.X = -(FWaist / 2) : dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)

            ' The leg opening and crotch start at the lower notch, using the half crotch width
            ' FInseam and the Crotch and dHipDepth found above.
            MaillotFrontLegCut(dpBNotch, FWaist, FHip, dHipDepth, FInseam, Crotch)

            ' gsPieceName is module-wide and is set just before each label call.
            dpP0.X = -3 : dpP0.Y = 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Runs only after every front outline on layer 100 is drawn and before the back is
            ' started.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            ' The back is drawn from here, so it works with this call's Crotch and neck/shoulder
            ' state.
            MaillotTankBack()

        Catch ex As Exception

            Dim errorMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the tank back on layer 104 as a mirror of the front, measuring each side point inward
    ''' from centre back at -gdBodyWidth. It expects MaillotTankFront to have run first.
    ''' </summary>
    Friend Sub MaillotTankBack()
        ' Local BInseam and dHipDepth hide the module fields of the same name. FArmNotch (0.5) is
        ' how far in from centre back the CB line ends at the waist.
        Dim FArmNotch As Double, BInseam As Double, dHipDepth As Double
        FArmNotch = 0.5

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        GetSwimwearHip(FHip, BHip)

        ' The back height starts 1.5 below the measured Cb, while Depth still uses the full Cb so
        ' the armhole depth matches the front.
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        If BWaist = BHip Then BHip = BWaist + 0.25
        'BInseam width /2
        dHipDepth = Crotch / 2 - 1
        ' dHipDepth above is computed from Crotch as the front left it, before Crotch is
        ' recomputed below with the same formula, so both carry the front's values.
        BInseam = udtSetting.CrotchWidth / 2
        'CF to Point of Hip
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction

        ' The back chest point is found as on the front, then moved 0.5 toward the centre back
        ' line.
        dpP0.X = -(gdBodyWidth - BChest) : dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - BChest) : dpP1.Y = 0
        Locate(dpP0, dpP1, 1, BArmDepth)
        BArmDepth.X = BArmDepth.X - 0.5
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        'Back Top
        LocateMid(NeckPt, ShoulderPt, P0)
        Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
        Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)

        ' The side waist and both notches mirror the front: 1 up the side seam, and 1 along the
        ' hip arc.
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(dHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(dHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        ' CB neck sits at the reduced Cb less BNeckDepth. ArmscyeTop's final X and Y come from the
        ' two assignments below: shoulder X - 0.25 + BChestWidth, and halfway between shoulder and
        ' armhole depth plus BChestLevel. For example, shoulder Y 15 and BArmDepth.Y 7 give 11 +
        ' BChestLevel.
        CbNeckPt.X = -gdBodyWidth : CbNeckPt.Y = Cb - udtSetting.BNeckDepth
        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ArmscyeTop.X = ShoulderPt.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        ' The back neckline mirrors the front: from CB neck, through a point 0.25 toward the side,
        ' to the BNeckWidth/BNeckHeight point. gdBNeckLength adds the strap edge line to NeckPt.
        dpP1.X = CbNeckPt.X + 0.25 : dpP1.Y = CbNeckPt.Y
        dpP2.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth : dpP2.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddArcBP(dpP2, dpP1, CbNeckPt)
        LegLength = LENGTHOFARC(CbNeckPt, dpP1, dpP2)

        dpP0.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth : dpP0.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddLineBP(dpP0, NeckPt)
        gdBNeckLength = LegLength + LINELENGTH(dpP0, NeckPt)

        dpP0.X = -(gdBodyWidth - FArmNotch) : dpP0.Y = 0
        ' Centre back line from 0.5 in at the waist up to the CB neck.
        AddLineBP(dpP0, CbNeckPt)
        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(ShoulderPt, ArmscyeTop)
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
        dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        gdBArmLength = gdBArmTop + gdBArmBot

        ' Side seam: straight above the upper notch, then an arc through the point 0.75 along the
        ' hip arc to the lower notch, as on the front.
        AddLineBP(BArmDepth, dpTNotch)
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(dHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(dHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)

        dpP0.X = -(gdBodyWidth - BWaist / 2) : dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - BWaist / 2) : dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        ' The back leg cut starts at the back's lower notch with the half crotch width BInseam.
        MaillotBackLegCut(dpBNotch, BWaist, BHip, dHipDepth, BInseam, Crotch)

        ' The back label uses DrawText, where the front uses DrawStyleText.
        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)


        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        'Place center of piece at 3 +  SeparatePieces with pattern name
        GetSeparatePiecesBackOffset(dpP0)
        ' dpP0 was filled by GetSeparatePiecesBackOffset just above and is the offset used to move
        ' layer 104 away from the front.
        SeparatePieces(104, dpP0)

    End Sub

    ''' <summary>
    ''' Draws the halter front on layer 100 and then the halter back inside this Try. The halter has
    ''' no shoulder or strap: the neckline runs from centre front straight into a single armhole
    ''' arc.
    ''' </summary>
    Friend Sub MaillotHalterFront()
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            GetSwimwearHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints()
            If FWaist = FHip Then FHip = FWaist + 0.25
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
            dHipDepth = Crotch / 2 - 1
            'FInseam width /2
            Dim FInseam As Double = udtSetting.CrotchWidth / 2
            ' Half the front width. The neck-to-armhole point sits at 67% of it; for example,
            ' FWidth 14 gives FSw 7 and X -4.69.
            FSw = udtMeas.FWidth / 2
            Depth = udtMeas.Cb * 0.44

            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FWaist : dpP1.Y = 0
            ' A distance of 2 is used here, where the other styles use 1.
            Locate(dpP0, dpP1, 2, FArmDepth)

            CfWaistPt.X = 0 : CfWaistPt.Y = 0
            ' CF neck is fixed 2 below Cf; FNeckDepth is not used in this style.
            CfNeckPt.X = 0 : CfNeckPt.Y = udtMeas.Cf - 2

            Select Case udtStyle.LeotardLegStyle
                Case 5 'no seam
                    AddLineBP(CfNeckPt, CfWaistPt)
                Case Else
                    DrawCF(CfNeckPt, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                    ' The seam extension is drawn as a CF line here, where the tank uses
                    ' DrawMarkings.
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawCF(CfNeckPt, dpP1)
                    End If
            End Select

            ' Neck arc from centre front, through 0.25 to the side at the same height, rising 0.25
            ' to the armhole start.
            dpP0.X = 0 : dpP0.Y = udtMeas.Cf - 2
            dpP1.X = -0.25 : dpP1.Y = udtMeas.Cf - 2
            dpP2.X = -(FSw * 0.67) : dpP2.Y = udtMeas.Cf - 1.75
            AddArcBP(dpP0, dpP1, dpP2)
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP0.X = -(FSw * 0.67) : dpP0.Y = udtMeas.Cf - 1.75
            ' The arc's middle point is 0.25 from FArmDepth along the straight chord, then shifted
            ' 0.1 in X. Without the shift the three points would be collinear and no arc could
            ' pass through them.
            Locate(FArmDepth, dpP0, 0.25, dpP1)
            dpP1.X = dpP1.X + 0.1
            AddArcBP(dpP0, dpP1, FArmDepth)
            ' The whole halter armhole is this one arc, so gdFArmLength is its length alone.
            gdFArmLength = LENGTHOFARC(dpP0, dpP1, FArmDepth)


            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            dpP0.X = -FWaist : dpP0.Y = 0
            dpP1.X = -FHip : dpP1.Y = -(dHipDepth - 0.5)
            dpP2.X = -FHip : dpP2.Y = -(dHipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            ' Same halfway DrawDOGS segment as the tank, with its ends given in the reverse order.
            dpP0.X = -(FWaist / 2) : dpP0.Y = 3
            dpP1.X = dpP0.X : dpP1.Y = -3
            DrawDOGS(dpP0, dpP1)

            MaillotFrontLegCut(dpBNotch, FWaist, FHip, dHipDepth, FInseam, Crotch)

            ' The label sits at armhole height, since the halter front has no neck point above it.
            dpP0.X = -2 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            MaillotHalterBack()
        Catch ex As Exception

            Dim errorMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the halter back on layer 104 with no shoulder: the top edge drops from the side seam
    ''' to centre back. dHipDepth is never set here, so the hip arc and leg cut use the value
    ''' MaillotHalterFront stored.
    ''' </summary>
    Friend Sub MaillotHalterBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        GetSwimwearHip(FHip, BHip)

        If BWaist = BHip Then BHip = BWaist + 0.25
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
        'BInseam width /2
        BInseam = udtSetting.CrotchWidth / 2
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44

        ' BArmDepth is placed directly at the back chest width and Depth, not through Locate.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(dHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(dHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        ' P0 is 1.5 from BArmDepth toward the side waist, and the CB neck is 2 below P0, so the
        ' top edge slopes down to centre back.
        Locate(BArmDepth, BSideWaist, 1.5, P0)
        CbNeckPt.X = -gdBodyWidth : CbNeckPt.Y = P0.Y - 2


        dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = CbNeckPt.Y
        ' Top edge arc from CB, through 0.25 in at the same height, to P0; its length is stored as
        ' gdBNeckLength.
        AddArcBP(CbNeckPt, dpP1, P0)
        gdBNeckLength = LENGTHOFARC(CbNeckPt, dpP1, P0)

        ' The CB line ends 1 in from centre back at the waist. The side seam starts at P0, so
        ' BArmDepth itself is not on the outline.
        dpP1.X = -(gdBodyWidth - 1) : dpP1.Y = 0
        AddLineBP(CbNeckPt, dpP1)
        AddLineBP(P0, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(dHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(dHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)


        ' The DrawDOGS segment and the label are placed relative to P0, below the lowered top
        ' edge.
        dpP0.X = -(gdBodyWidth - BWaist / 2) : dpP0.Y = P0.Y - 3
        dpP1.X = -(gdBodyWidth - BWaist / 2) : dpP1.Y = -5
        DrawDOGS(dpP0, dpP1)

        MaillotBackLegCut(dpBNotch, BWaist, BHip, dHipDepth, BInseam, Crotch)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = P0.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

    'MaillotEmpireFront
    'Front
    'upper front 
    Friend Sub MaillotEmpireFront()
        ' Empire style splits the front at a raised waist. The upper front on layer 100 ends on a
        ' line RaiseWaist above the waist, and the lower front on layer 102 runs from that line
        ' through the leg cut. MaillotEmpireBack is drawn last.
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            GetSwimwearHip(FHip, BHip)

            CalcNeckline()
            CalcNeckShoulderPoints()

            If FWaist = FHip Then FHip = FWaist + 0.25
            Depth = udtMeas.Cb * 0.44
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
            dHipDepth = Crotch / 2 - 1
            'FInseam width /2
            FInseam = udtSetting.CrotchWidth / 2

            CfNeckPt.X = 0 : CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            ' CF waist is raised by RaiseWaist, so the upper front's centre line stops there.
            CfWaistPt.X = 0 : CfWaistPt.Y = udtSetting.RaiseWaist

            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP0, dpP1, 1, FArmDepth)
            FSideWaist.X = -FWaist : FSideWaist.Y = 0
            ' FSideWaist is moved RaiseWaist up the side seam toward FArmDepth, so the empire seam
            ' follows the side slope; for example, RaiseWaist 3 puts it 3 along that seam.
            Locate(FSideWaist, FArmDepth, udtSetting.RaiseWaist, FSideWaist)

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            LocateMid(NeckPt, ShoulderPt, P0)
            Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
            Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' dpP1 is set here but reassigned before any use.
            dpP1.X = 0 : dpP1.Y = udtSetting.RaiseWaist
            Select Case udtStyle.LeotardLegStyle
                Case 5 'no seam
                    AddLineBP(CfNeckPt, CfWaistPt)
                Case Else
                    DrawCF(CfNeckPt, CfWaistPt)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                    ' Seam extensions at both ends, because the upper front's CF now stops at the
                    ' raised waist.
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawCF(CfNeckPt, dpP1)
                        dpP1.X = CfWaistPt.X
                        dpP1.Y = CfWaistPt.Y - udtSetting.SeamAll
                        DrawCF(CfWaistPt, dpP1)
                    End If
            End Select

            dpP0.X = 0 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
            dpP2.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth : dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddArcBP(dpP2, dpP1, dpP0)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)

            dpP1.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth : dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddLineBP(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1) + LegLength
            AddLineBP(NeckPt, ShoulderPt)

            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, P0)
            LinePt(ShoulderPt, P0, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = ShoulderPt.X + 0.25 + udtSetting.FChestWidth
            ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.FChestLevel

            AddLineBP(ShoulderPt, ArmscyeTop)
            gdFArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)

            dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, dpP1, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, dpP1, FArmDepth)

            gdFArmLength = gdFArmTop + gdFArmBot
            gdFShLth = udtSetting.StrapWidth

            ' The empire seam length is stored as gdEmpireFWaistLength and gdFWaistLength. The
            ' latter is set again with the same value when the lower piece draws this line.
            AddLineBP(CfWaistPt, FSideWaist)
            gdEmpireFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' The upper side seam is one straight line, with no notches.
            AddLineBP(FArmDepth, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            ' The DrawDOGS segment runs from 1 above the raised waist to 1 above the armhole
            ' depth.
            dpP0.X = FArmDepth.X / 2 : dpP0.Y = FArmDepth.Y + 1
            dpP1.X = dpP0.X : dpP1.Y = CfWaistPt.Y + 1
            DrawDOGS(dpP0, dpP1)

            dpP0.X = -2 : dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' Everything from here to the label belongs to the lower front on layer 102.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)

            ' The raised-waist line is drawn again so the lower front has its own top edge.
            AddLineBP(CfWaistPt, FSideWaist)
            gdFWaistLength = LINELENGTH(CfWaistPt, FSideWaist)
            ' The lower front's CF runs from the raised waist down to Y=0, with the same style-5
            ' and mirror-tag handling.
            dpP1.X = 0 : dpP1.Y = 0
            Select Case udtStyle.LeotardLegStyle
                Case 5 'no seam
                    AddLineBP(CfWaistPt, dpP1)
                Case Else
                    DrawCF(CfWaistPt, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CfWaistPt.X
                        dpP1.Y = CfWaistPt.Y + udtSetting.SeamAll
                        DrawCF(CfWaistPt, dpP1)
                    End If
            End Select
            gdCFLength = 6

            ' The lower side is a straight line from the raised side point down to the side waist.
            ' The leg cut starts at that waist point, not 1 along a hip arc as in the tank.
            dpBNotch.X = -FWaist : dpBNotch.Y = 0
            AddLineBP(FSideWaist, dpBNotch)

            dpP0.X = FArmDepth.X / 2 : dpP0.Y = -3
            dpP1.X = dpP0.X : dpP1.Y = 1
            DrawDOGS(dpP0, dpP1)

            MaillotFrontLegCut(dpBNotch, FWaist, FHip, dHipDepth, FInseam, Crotch)

            dpP0.X = -2 : dpP0.Y = -1
            gsPieceName = "Lower Front"
            DrawText(dpP0, 102)

            ' Both layers are seamed only after the lower front is complete.
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' The lower front is moved by offset (0, -4) away from the upper front.
            dpP0.X = 0 : dpP0.Y = -4
            SeparatePieces(102, dpP0)

            MaillotEmpireBack()

        Catch ex As Exception

            Dim errorMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorMethod, ex)
        End Try


    End Sub

    ''' <summary>
    ''' Draws the empire back as an upper back on layer 104 and a lower back on layer 105, split
    ''' along a level line RaiseWaist above the waist.
    ''' </summary>
    Friend Sub MaillotEmpireBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        GetSwimwearHip(FHip, BHip)

        If BWaist = BHip Then BHip = BWaist + 0.25
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
        Dim BInseam As Double
        ' Local BInseam and dHipDepth hide the module fields. Unlike the tank back, dHipDepth here
        ' uses the freshly recomputed Crotch.
        Dim dHipDepth As Double = Crotch / 2 - 1
        BInseam = udtSetting.CrotchWidth / 2
        dpP0.X = -(gdBodyWidth - BChest) : dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - BChest) : dpP1.Y = 0
        ' A Locate distance of 0.5 is used here, not 1 as in the tank back, and the point is then
        ' moved 0.5 toward centre back.
        Locate(dpP0, dpP1, 0.5, BArmDepth)
        BArmDepth.X = BArmDepth.X - 0.5
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        'Back Top
        LocateMid(NeckPt, ShoulderPt, P0)
        Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
        Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)

        ' BSideWaist is lifted straight up by RaiseWaist, so the back empire seam is level.
        ' dpBNotch sits directly below it on the waist and is where the lower back's leg cut
        ' starts.
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = udtSetting.RaiseWaist
        dpBNotch.X = BSideWaist.X : dpBNotch.Y = 0

        CbNeckPt.X = -gdBodyWidth : CbNeckPt.Y = Cb - udtSetting.BNeckDepth
        ' CB waist point is 1 in from centre back at the raised height.
        CbWaistPt.X = -(gdBodyWidth - 1) : CbWaistPt.Y = udtSetting.RaiseWaist
        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ArmscyeTop.X = ShoulderPt.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        dpP1.X = CbNeckPt.X + 0.25 : dpP1.Y = CbNeckPt.Y
        dpP2.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth : dpP2.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddArcBP(dpP2, dpP1, CbNeckPt)
        LegLength = LENGTHOFARC(CbNeckPt, dpP1, dpP2)

        dpP0.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth : dpP0.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddLineBP(dpP0, NeckPt)
        gdBNeckLength = LegLength + LINELENGTH(dpP0, NeckPt)
        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(ShoulderPt, ArmscyeTop)
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
        dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)

        gdBArmLength = gdBArmTop + gdBArmBot

        ' The upper back side seam is straight from the armhole to the raised side point.
        AddLineBP(BArmDepth, BSideWaist)

        AddLineBP(CbWaistPt, BSideWaist)
        gdEmpireBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        ' The upper back's centre line runs from the CB neck down to CbWaistPt.
        AddLineBP(CbNeckPt, CbWaistPt)

        dpP0.X = -(gdBodyWidth - BWaist / 2) : dpP0.Y = CbWaistPt.Y + 1
        dpP1.X = -(gdBodyWidth - BWaist / 2) : dpP1.Y = BArmDepth.Y + 1
        DrawDOGS(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = CbWaistPt.Y + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        ' The lower back on layer 105 starts here.
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        AddLineBP(CbWaistPt, BSideWaist)
        gdBWaistLength = LINELENGTH(CbWaistPt, BSideWaist)

        ' The lower back's CB runs straight down from the raised CB point to the waist at the same
        ' 1 inset.
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = 0
        AddLineBP(dpP0, CbWaistPt)

        AddLineBP(BSideWaist, dpBNotch)

        dpP0.X = -(gdBodyWidth - BWaist / 2) : dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - BWaist / 2) : dpP1.Y = 1
        DrawDOGS(dpP0, dpP1)


        MaillotBackLegCut(dpBNotch, BWaist, BHip, dHipDepth, BInseam, Crotch)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = -1
        gsPieceName = "Lower Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'Place center of piece at 3 +  SeparatePieces with pattern name
        GetSeparatePiecesBackOffset(dpP0)
        ' The upper back is moved by the back offset; the lower back uses the same X with Y -4.
        SeparatePieces(104, dpP0)

        dpP0.Y = -4
        SeparatePieces(105, dpP0)
        'Place rotated piece to the right
        dpP0.X = 10
        dpP0.Y = 0
        SeparatePieces(108, dpP0)
    End Sub

    ''' <summary>
    ''' The princess tank uses the tank's neckline, strap and armhole top, but splits the front
    ''' along a princess seam from ArmscyeTop past FUDartPoint to the waist. The centre front stays
    ''' on layer 100, and the side front with the armhole goes on layer 102.
    ''' </summary>
    Friend Sub MaillotPrincessTankFront()
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            GetSwimwearHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints()
            If FWaist = FHip Then FHip = FWaist + 0.25
            Depth = udtMeas.Cb * 0.44
            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
            dHipDepth = Crotch / 2 - 1
            'FInseam width /2
            FInseam = udtSetting.CrotchWidth / 2
            ' The princess reference point is half the bust-point measure out from CF at a third
            ' of Cf; for example, BustPoint 7 and Cf 15 give (-3.5, 5).
            FUDartPoint.X = -(udtMeas.BustPoint / 2)
            FUDartPoint.Y = udtMeas.Cf / 3

            CfNeckPt.X = 0 : CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CfWaistPt.X = 0 : CfWaistPt.Y = 0

            dpP0.X = -FChest : dpP0.Y = Depth
            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP0, dpP1, 1, FArmDepth)

            CfNeckPt.X = 0 : CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth
            CfWaistPt.X = 0 : CfWaistPt.Y = 0

            NeckPt.X = gdpFNeckPt.X : NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X : ShoulderPt.Y = gdpFShldPt.Y

            LocateMid(NeckPt, ShoulderPt, P0)
            Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
            Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' The CF is drawn as two mirror-tagged lines, neck to waist and waist down to -Crotch.
            ' There is no style-5 branch here. The seam extensions go above the neck and below
            ' -Crotch.
            DrawCF(CfNeckPt, CfWaistPt)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)

            dpP1.X = 0 : dpP1.Y = -Crotch
            DrawCF(CfWaistPt, dpP1)
            bReturnVal = gActiveCAD.Last(glEHandle0)
            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
            If udtSetting.SeamAll > 0 Then
                dpP1.X = CfNeckPt.X
                dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                DrawCF(CfNeckPt, dpP1)
                dpP0.X = 0 : dpP0.Y = -Crotch
                dpP1.X = CfWaistPt.X
                dpP1.Y = dpP0.Y - udtSetting.SeamAll
                DrawCF(dpP0, dpP1)
            End If

            dpP0.X = 0 : dpP0.Y = CfNeckPt.Y
            dpP1.X = -0.25 : dpP1.Y = CfNeckPt.Y
            dpP2.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth : dpP2.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddArcBP(dpP2, dpP1, dpP0)
            LegLength = LENGTHOFARC(dpP0, dpP1, dpP2)
            dpP1.X = NeckPt.X + 0.6875 + udtSetting.FNeckWidth : dpP1.Y = CfNeckPt.Y + 1.8125 + udtSetting.FNeckHeight
            AddLineBP(NeckPt, dpP1)
            gdFNeckLength = LINELENGTH(NeckPt, dpP1) + LegLength

            AddLineBP(NeckPt, ShoulderPt)

            Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - FArmDepth.Y) / 2, P0)
            LinePt(ShoulderPt, P0, (ShoulderPt.Y - FArmDepth.Y) / 2, -gdRAngle, ArmscyeTop)
            ArmscyeTop.X = ShoulderPt.X + 0.25 + udtSetting.FChestWidth
            ArmscyeTop.Y = ArmscyeTop.Y + udtSetting.FChestLevel

            AddLineBP(ShoulderPt, ArmscyeTop)
            gdFArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
            ' Princess seam: P0 is 1 from FUDartPoint toward ArmscyeTop, and P1 is 1 from it
            ' toward the waist point 0.25 nearer CF. P2, 0.25 from P1 toward FUDartPoint, bows the
            ' curve joining P0 and P1.
            Locate(FUDartPoint, ArmscyeTop, 1, P0)
            AddLineBP(ArmscyeTop, P0)
            dpP0.X = FUDartPoint.X + 0.25 : dpP0.Y = 0
            Locate(FUDartPoint, dpP0, 1, P1)
            AddLineBP(P1, dpP0)
            dpP0.X = FUDartPoint.X + 0.25 : dpP0.Y = 0
            dpP1.X = FUDartPoint.X + 0.5 : dpP1.Y = 0
            ' Waist notch on the centre front, from 0.25 to 0.5 on the CF side of the dart X.
            DrawNotch(dpP0, dpP1)

            Locate(P1, FUDartPoint, 0.25, P2)
            AddArcBP(P0, P2, P1)

            dpP0.X = -1 : dpP0.Y = -3
            dpP1.X = dpP0.X : dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)

            ' The side front reuses the same upper line and curve but ends at FUDartPoint.X -
            ' 0.25, so 0.5 is taken out between the pieces at the waist. A dart X of -3.5 gives
            ' -3.25 and -3.75.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(ArmscyeTop, P0)
            dpP0.X = FUDartPoint.X - 0.25 : dpP0.Y = 0
            AddLineBP(P1, dpP0)
            dpP0.X = FUDartPoint.X - 0.25 : dpP0.Y = 0
            dpP1.X = FUDartPoint.X - 0.5 : dpP1.Y = 0
            DrawNotch(dpP0, dpP1)
            AddArcBP(P0, P2, P1)

            ' The armhole curve belongs only to the side front, since the princess seam cuts the
            ' centre front off at ArmscyeTop.
            dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
            AddArcBP(ArmscyeTop, dpP1, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, dpP1, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            gdFShLth = udtSetting.StrapWidth
            dpP1.X = -FWaist : dpP1.Y = 0
            Locate(dpP1, FArmDepth, 1, dpTNotch)
            AddLineBP(FArmDepth, dpTNotch)

            dpP0.X = -FWaist : dpP0.Y = 0
            dpP1.X = -FHip : dpP1.Y = -(dHipDepth - 0.5)
            dpP2.X = -FHip : dpP2.Y = -(dHipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)
            ' The side front's DrawDOGS segment is 2 in from the side waist.
            dpP0.X = -(FWaist - 2) : dpP0.Y = -3
            dpP1.X = -(FWaist - 2) : dpP1.Y = 3
            DrawDOGS(dpP0, dpP1)

            ' The princess leg cut also receives FUDartPoint, so the leg line can follow the panel
            ' split.
            FrontPrincessLegCut(FUDartPoint, dpBNotch, FWaist, FHip, dHipDepth, FInseam, Crotch)

            ' Each panel is labelled on its own layer: Front near the neck, Side Front near the
            ' dart point.
            dpP0.X = -2 : dpP0.Y = CfNeckPt.Y - 1
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FUDartPoint.X - 2 : dpP0.Y = FUDartPoint.Y - 1
            gsPieceName = "Side Front"
            DrawText(dpP0, 102)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)

            ' The offset comes from GetSeparatePiecesFrontOffset, and only layer 102 is moved; the
            ' centre front stays in place.
            GetSeparatePiecesFrontOffset(dpP0)

            SeparatePieces(102, dpP0)
            MaillotPrincessTankBack()
        Catch ex As Exception

            Dim errorMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the princess back as a centre back panel on layer 104 and a side back on layer 105,
    ''' mirroring the princess front from centre back at -gdBodyWidth.
    ''' </summary>
    Friend Sub MaillotPrincessTankBack()
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        GetSwimwearHip(FHip, BHip)

        If BWaist = BHip Then BHip = BWaist + 0.25
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        If BWaist = BHip Then BHip = BWaist + 0.25
        'BInseam width /2
        Dim BInseam As Double, dHipDepth As Double
        ' dHipDepth uses the module Crotch left by the front, before Crotch is recomputed two
        ' lines below, as in MaillotTankBack.
        dHipDepth = Crotch / 2 - 1
        BInseam = udtSetting.CrotchWidth / 2
        'CF to Point of Hip
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
        ' The back princess point is BustPoint/2 in from centre back at half the reduced Cb
        ' height.
        BUDartPoint.X = -(gdBodyWidth - udtMeas.BustPoint / 2) : BUDartPoint.Y = Cb / 2

        dpP0.X = -(gdBodyWidth - BChest) : dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - BChest) : dpP1.Y = 0
        Locate(dpP0, dpP1, 1, BArmDepth)
        BArmDepth.X = BArmDepth.X - 0.5
        NeckPt.X = gdpBNeckPt.X : NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X : ShoulderPt.Y = gdpBShldPt.Y
        'Back Top
        LocateMid(NeckPt, ShoulderPt, P0)
        Locate(P0, NeckPt, udtSetting.StrapWidth / 2, NeckPt)
        Locate(P0, ShoulderPt, udtSetting.StrapWidth / 2, ShoulderPt)

        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(dHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(dHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)

        CbNeckPt.X = -gdBodyWidth : CbNeckPt.Y = Cb - udtSetting.BNeckDepth
        Locate(ShoulderPt, NeckPt, (ShoulderPt.Y - BArmDepth.Y) / 2, ArmscyeTop)
        LinePt(ShoulderPt, ArmscyeTop, (ShoulderPt.Y - BArmDepth.Y) / 2, gdRAngle, ArmscyeTop)
        ArmscyeTop.X = ShoulderPt.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel

        dpP1.X = CbNeckPt.X + 0.25 : dpP1.Y = CbNeckPt.Y
        dpP2.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth : dpP2.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddArcBP(dpP2, dpP1, CbNeckPt)
        LegLength = LENGTHOFARC(CbNeckPt, dpP1, dpP2)
        dpP0.X = NeckPt.X - 0.6875 + udtSetting.BNeckWidth : dpP0.Y = CbNeckPt.Y + 1.8125 + udtSetting.BNeckHeight
        AddLineBP(dpP0, NeckPt)
        gdBNeckLength = LegLength + LINELENGTH(dpP0, NeckPt)
        ' The CB line ends 1 in from centre back at the waist.
        dpP0.X = -(gdBodyWidth - 1) : dpP0.Y = 0
        AddLineBP(CbNeckPt, dpP0)
        dpP0.X = -(gdBodyWidth - 1.25) : dpP0.Y = -3
        dpP1.X = dpP0.X : dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        AddLineBP(NeckPt, ShoulderPt)

        AddLineBP(ShoulderPt, ArmscyeTop)
        gdBArmTop = LINELENGTH(ShoulderPt, ArmscyeTop)
        ' The back princess seam mirrors the front. The back panel ends at BUDartPoint.X - 0.25,
        ' nearer centre back, and the side back at +0.25, leaving 0.5 between them at the waist.
        Locate(BUDartPoint, ArmscyeTop, 1, P0)
        AddLineBP(ArmscyeTop, P0)
        dpP0.X = BUDartPoint.X - 0.25 : dpP0.Y = 0
        Locate(BUDartPoint, dpP0, 1, P1)
        AddLineBP(P1, dpP0)
        dpP0.X = BUDartPoint.X - 0.25 : dpP0.Y = 0
        dpP1.X = BUDartPoint.X - 0.5 : dpP1.Y = 0
        DrawNotch(dpP0, dpP1)

        Locate(P1, BUDartPoint, 0.25, P2)
        AddArcBP(P0, P2, P1)

        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)

        ' The side back's DrawDOGS segment is 2 in from the back side waist.
        dpP0.X = -(gdBodyWidth - (BWaist - 2)) : dpP0.Y = -3
        dpP1.X = -(gdBodyWidth - (BWaist - 2)) : dpP1.Y = 3
        DrawDOGS(dpP0, dpP1)

        AddLineBP(ArmscyeTop, P0)
        dpP0.X = BUDartPoint.X + 0.25 : dpP0.Y = 0
        AddLineBP(P1, dpP0)
        dpP0.X = BUDartPoint.X + 0.25 : dpP0.Y = 0
        dpP1.X = BUDartPoint.X + 0.5 : dpP1.Y = 0
        DrawNotch(dpP0, dpP1)
        AddArcBP(P0, P2, P1)

        ' The armhole and side seam are drawn on the side back only.
        dpP1.X = ArmscyeTop.X : dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        AddLineBP(BArmDepth, dpTNotch)
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(dHipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(dHipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        AddArcBP(dpTNotch, dpP1, dpBNotch)

        ' The back princess leg cut receives BUDartPoint to follow the panel split.
        BackPrincessLegCut(BUDartPoint, dpBNotch, BWaist, BHip, dHipDepth, BInseam, Crotch)

        dpP0.X = CbNeckPt.X + 1 : dpP0.Y = CbNeckPt.Y - 1
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        dpP0.X = BUDartPoint.X + 1 : dpP0.Y = BUDartPoint.Y - 1
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)

        'Place center of piece at 3 +  SeparatePieces with pattern name
        GetSeparatePiecesBackOffset(dpP0)
        ' The side back is moved by the back offset, then the back panel by that X less 3, with Y
        ' 0.
        SeparatePieces(105, dpP0)
        dpP0.X = dpP0.X - 3 : dpP0.Y = 0
        SeparatePieces(104, dpP0)
    End Sub

#Region "Bandeau"

    ''' <summary>
    ''' Draws the bandeau front with no neck or shoulder points: the top edge is a single arc from 2
    ''' above the armhole depth at CF down to FArmDepth. MaillotBandeauBack and StraightStraps
    ''' follow inside this Try.
    ''' </summary>
    Friend Sub MaillotBandeauFront()
        ' dDist is only passed on to MaillotBandeauBack as its notch position.
        Dim dDist As Double, FInseam As Double
        Try

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetSwimwearChest(FChest, BChest)
            GetSwimwearWaist(FWaist, BWaist)
            GetSwimwearHip(FHip, BHip)
            If FWaist = FHip Then FHip = FWaist + 0.25

            Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
            dHipDepth = Crotch / 2 - 1
            'FInseam width /2
            FInseam = udtSetting.CrotchWidth / 2

            Depth = udtMeas.Cb * 0.44
            FSideWaist.X = -FWaist : FSideWaist.Y = 0
            ' FArmDepth is set directly at the chest width and Depth, not through Locate.
            FArmDepth.X = -FChest : FArmDepth.Y = Depth

            ' For garment type 12, the CF runs from the waist to 2 above FArmDepth. Unless
            ' LeotardLegStyle is 5, it is extended by SeamAll at both ends and mirror-tagged.
            Select Case giGarmentType
                Case 12 'Bandeau
                    Select Case udtStyle.LeotardLegStyle
                        Case 5 'no seam
                            dpP0.X = 0 : dpP0.Y = 0
                            dpP1.X = 0 : dpP1.Y = FArmDepth.Y + 2
                            AddLineBP(dpP0, dpP1)
                        Case Else
                            dpP0.X = 0 : dpP0.Y = -udtSetting.SeamAll
                            dpP1.X = 0 : dpP1.Y = FArmDepth.Y + 2 + udtSetting.SeamAll
                            DrawCF(dpP0, dpP1)
                            bReturnVal = gActiveCAD.Last(glEHandle0)
                            If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
                    End Select

                Case Else
                    DrawCF(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal = True Then SetMirrorLineXData(glEHandle0)
            End Select

            ' Top edge arc from the CF top, through 1 to the side at the same height, to
            ' FArmDepth; its length is stored as gdFNeckLength.
            dpP0.X = 0 : dpP0.Y = FArmDepth.Y + 2
            dpP1.X = -1 : dpP1.Y = FArmDepth.Y + 2
            AddArcBP(dpP0, dpP1, FArmDepth)
            gdFNeckLength = LENGTHOFARC(dpP0, dpP1, FArmDepth)

            dpP0.X = -FWaist : dpP0.Y = 0
            Locate(dpP0, FArmDepth, 1, dpTNotch)
            ' The side is a curve from FArmDepth, through a point 0.25 in and 1 below it, to the
            ' upper notch, not a straight seam as in the tank.
            dpP1.X = -(FChest - 0.25) : dpP1.Y = FArmDepth.Y - 1
            AddArcBP(FArmDepth, dpP1, dpTNotch)

            ' This hip arc is placed with udtSetting.HipDepth, whereas the leg cut below receives
            ' dHipDepth from the crotch formula.
            dpP0.X = -FWaist : dpP0.Y = 0
            dpP1.X = -FHip : dpP1.Y = -(udtSetting.HipDepth - 0.5)
            dpP2.X = -FHip : dpP2.Y = -(udtSetting.HipDepth - 0.125)
            LocatePtArc(dpP0, dpP1, dpP2, 1, dpBNotch)
            LocatePtArc(dpP0, dpP1, dpP2, 0.75, dpP0)
            AddArcBP(dpTNotch, dpP0, dpBNotch)

            MaillotFrontLegCut(dpBNotch, FWaist, FHip, dHipDepth, FInseam, Crotch)

            dpP0.X = -4 : dpP0.Y = 4
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)


            ' The back is drawn before the straps, after the front's seams are added.
            MaillotBandeauBack(dDist)

            dpP0.X = FChest + 3 : dpP0.Y = 0
            StraightStraps()

        Catch ex As Exception

            Dim errorMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(errorMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws the bandeau back on layer 104. P0, 0.5 from the chest point toward the side waist, is
    ''' the top of the side seam, and the top edge falls 2 from P0 to centre back. nNotchPos is only
    ''' passed to LocatePtArc.
    ''' </summary>
    Friend Sub MaillotBandeauBack(ByVal nNotchPos As Double)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetSwimwearChest(FChest, BChest)
        GetSwimwearWaist(FWaist, BWaist)
        GetSwimwearHip(FHip, BHip)
        If BWaist = BHip Then BHip = BWaist + 0.25
        Crotch = (udtMeas.CrotchLength / 2 - 1.25) * udtSetting.StretchReduction
        dHipDepth = Crotch / 2 - 1
        'BInseam width /2
        BInseam = udtSetting.CrotchWidth / 2
        Cb = udtMeas.Cb - 1.5
        Depth = udtMeas.Cb * 0.44
        dpP0.X = -(gdBodyWidth - BChest) : dpP0.Y = Depth
        dpP1.X = -(gdBodyWidth - BWaist) : dpP1.Y = 0

        ' P0 is found before BArmDepth is set; BArmDepth uses the same chest point.
        Locate(dpP0, dpP1, 0.5, P0)
        BArmDepth.X = -(gdBodyWidth - BChest) : BArmDepth.Y = Depth
        BSideWaist.X = -(gdBodyWidth - BWaist) : BSideWaist.Y = 0
        Locate(BSideWaist, BArmDepth, 1, dpTNotch)

        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(udtSetting.HipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(udtSetting.HipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 1, dpBNotch)
        LocatePtArc(P0, dpP1, dpP2, 2, Int1)

        dpP0.X = Int1.X - 0.25 : dpP0.Y = Int1.Y
        dpP1.X = -(gdBodyWidth - (BChest - 0.25)) : dpP1.Y = P0.Y - 1
        dpP2.X = -(gdBodyWidth - BWaist) : dpP2.Y = 0
        LocatePtArc(dpP2, dpP1, P0, nNotchPos, Int1)

        dpP0.X = Int1.X - 0.25 : dpP0.Y = Int1.Y
        dpP1.X = -(gdBodyWidth - (BChest - 0.25)) : dpP1.Y = P0.Y - 1
        ' The side curve runs from P0 through a point 0.25 in from the chest width and 1 below P0
        ' to the upper notch.
        AddArcBP(P0, dpP1, dpTNotch)
        dpP1.X = -(gdBodyWidth - BHip) : dpP1.Y = -(udtSetting.HipDepth - 0.5)
        dpP2.X = -(gdBodyWidth - BHip) : dpP2.Y = -(udtSetting.HipDepth - 0.125)
        LocatePtArc(BSideWaist, dpP1, dpP2, 0.75, dpP1)
        ' Below the waist, the side continues through the point 0.75 along the hip arc to the
        ' lower notch, as in the other backs.
        AddArcBP(dpTNotch, dpP1, dpBNotch)

        ' Top edge arc from CB, 2 below P0, through 0.25 in at the same height, to P0; its length
        ' is gdBNeckLength.
        dpP0.X = -gdBodyWidth : dpP0.Y = P0.Y - 2
        dpP1.X = -(gdBodyWidth - 0.25) : dpP1.Y = P0.Y - 2
        AddArcBP(dpP0, dpP1, P0)

        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, P0)
        dpP0.X = -gdBodyWidth : dpP0.Y = P0.Y - 2
        ' The CB line runs from the top edge down to 1 in from centre back at the waist.
        dpP1.X = -(gdBodyWidth - 1) : dpP1.Y = 0
        AddLineBP(dpP0, dpP1)

        ' The DrawDOGS segment and the label are placed relative to P0, below the lowered top
        ' edge.
        dpP0.X = -(gdBodyWidth - BWaist / 2) : dpP0.Y = P0.Y - 3
        dpP1.X = dpP0.X : dpP1.Y = -3
        DrawDOGS(dpP0, dpP1)

        MaillotBackLegCut(dpBNotch, BWaist, BHip, dHipDepth, BInseam, Crotch)

        dpP0.X = -(gdBodyWidth - 2) : dpP0.Y = P0.Y - 4
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)

        ' The back offset fills dpP0, which is then used to move layer 104 away from the front.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)

    End Sub

#End Region

End Module
