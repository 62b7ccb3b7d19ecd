''' <summary>
''' Drafts lining and facing pattern pieces for four garment variants (fitted, box, cape and
''' paneled) by turning body measurements and style settings into points, then drawing lines and
''' arcs onto numbered CAD layers: front facing on 129, side front lining on 177, back lining on
''' 139, back facing on 178 and side panel on 103. The fitted, box and paneled front routines each
''' compute their points, draw their pieces, add seams when SeamAll is positive, set a piece apart
''' with SeparatePieces and then call their back routine. The cape routine drafts front and back in
''' one pass. The private fields below carry points and widths from call to call: the front shoulder
''' length gdFShLth sizes the back shoulder, and the under-arm panel is built from points left by
''' the paneled front and back, so the front, back, panel order must be kept.
''' </summary>
Module modLinings

#Region "Global Variables"

    ''' <summary>
    ''' Front and back half-widths, filled by GetHip, GetChest and GetWaist at the top of a routine
    ''' and read afterwards; a routine that reads them must make those calls first, or it uses
    ''' values left from the previous draft.
    ''' </summary>
    Private FHip As Double, BHip As Double, FChest As Double, BChest As Double
    Private FWaist As Double, BWaist As Double
    ''' <summary>
    ''' Depth is the base height from which each underarm corner is set (arm depth Y = Depth -
    ''' Armdrop, with the waist at Y 0); LegLength is the distance along the shoulder to the facing
    ''' split; dDartWidth is a half or full dart width depending on the routine.
    ''' </summary>
    Private Depth As Double, LegLength As Double, dDartWidth As Double
    ''' <summary>
    ''' FinLength and BackFinLength are the hem Y values that hems and hem boxes are drawn at; in
    ''' the fitted routines HemAllowance is reset to SeamAll after GetShirtFinLength and gives the
    ''' depth of the hem box.
    ''' </summary>
    Private FinLength As Double, BackFinLength As Double, HemAllowance As Double
    ''' <summary>
    ''' Points shared across routines; ShoulderPt is rewritten by each front and back, and
    ''' ArmscyeTop, LArmMid and MidBlade2 set by the paneled front and back are read later by
    ''' PanelJacketLiningUnderArmPanel.
    ''' </summary>
    Private NeckPt As Point2d, ShoulderPt As Point2d, UarmMid As Point2d
    Private ArmscyeTop As Point2d, MidBlade2 As Point2d, LArmMid As Point2d
    ''' <summary>
    ''' Underarm corners of front and back; the under-arm panel shifts BArmDepth in place, so after
    ''' that routine it no longer holds the back's drafted corner.
    ''' </summary>
    Private FArmDepth As Point2d, BArmDepth As Point2d
    Private P0 As Point2d, FSideHem As Point2d, BSideHem As Point2d
    ''' <summary>
    ''' Scratch points, overwritten before nearly every draw call; the offset that the
    ''' separate-pieces helpers return in dpP0 is read again, with its Y changed, for the facing
    ''' piece.
    ''' </summary>
    Private FCenterHem As Point2d, BCenterHem As Point2d, dpP0 As Point2d, dpP1 As Point2d, dpP2 As Point2d
    ''' <summary>
    ''' Dart legs on the waist line (Y 0) and the dart point; the fitted and paneled fronts draw the
    ''' right leg on the front piece and the left leg on the side front, so the dart opening is
    ''' split between the two pieces.
    ''' </summary>
    Private WaistLeftDart As Point2d, WaistRightDart As Point2d, FUDartPoint As Point2d
    ''' <summary>
    ''' Facing outline points, reused by each routine for its own facing; Chest is used only by
    ''' CapeLining, which derives it from the chest circumference instead of calling GetChest.
    ''' </summary>
    Private FacingTopPt As Point2d, FacingMidPt As Point2d, FacingBotPt As Point2d, BNeckPt As Point2d, Chest As Double
    ''' <summary>
    ''' Facing width along the shoulder; the box routines cap it so the split stays short of
    ''' mid-shoulder, and the cape takes FacingWidth unchanged.
    ''' </summary>
    Private dFacingWidth As Double
#End Region

#Region "Jacket Lining"

    ''' <summary>
    ''' Drafts the fitted front as two pieces split by a vertical torso dart: a front piece on 129
    ''' from centre front to the dart, and a side front on 177 from the dart to the side seam. It
    ''' then drafts the back.
    ''' </summary>
    Friend Sub JacketLiningFront()
        'This draws the fully fitted lining pieces for Shirts, Jackets and Coats.

        Try

            giComponentFlag = 2

            gActiveCAD.SetLayer(-1, 129)                            ' Upper Facing Piece
            gActiveCAD.SetColor(-1, colFacingFront)

            ' Only FinLength from this call is used for drafting, because HemAllowance is replaced
            ' by SeamAll before any hem box is drawn.
            GetShirtFinLength(FinLength, HemAllowance)             ' returns completed value for FinLength and 1/2 HemAllowance
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Example: Cf 16 and Cb 15 give 16 - 5 - 1 = 10, so with Armdrop 1 the underarm corner
            ' sits at Y 9, FChest units left of centre front at X 0.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            HemAllowance = udtSetting.SeamAll

            ' GetFrontDartWidth returns the half width, and two torso darts double it. Example:
            ' position 4 with half width 0.5 puts the legs at X -3.5 and -4.5, or at -3 and -5
            ' with two darts.
            dDartWidth = GetFrontDartWidth()                                           ' this will get the half Dart Width
            If (udtStyle.NumFTorsoDarts = 2) Then dDartWidth *= 2                        ' so revert to the full Dart Width for placement
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            FUDartPoint.X = -udtSetting.FTorsoDartPosition                                  ' located for Upper, Lower and Sloper Drafts
            ' This compares the style setting's finished length with HipDepth, not the computed
            ' FinLength. The two conditions are complementary, so the dart point Y is set either
            ' at the raised hem or at HipDepth below the waist.
            If (udtSetting.FinLength <= udtSetting.HipDepth) Then                         ' if the pants aren't flared then draft them this way.
                FUDartPoint.Y = FinLength - udtSetting.CfExtension
            ElseIf (udtSetting.FinLength > udtSetting.HipDepth) Then                       ' if the pants are flared then draft them this way.
                FUDartPoint.Y = -(udtSetting.HipDepth)
            End If

            ' Runs before the neck and shoulder points are copied from gdpFNeckPt and gdpFShldPt;
            ' HemAllowance already equals SeamAll at this point.
            LiningNecklines(FinLength, FinLength, HemAllowance)                  ' draws the Necklines for Upper, Lower and Sloper Drafts

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' A positive ShoulderLength first lifts the shoulder point by 0.25. Locate then moves
            ' the point by the negated ShoulderLength along the shoulder-to-neck direction; with
            ' ShoulderLength 0, the distance passed is zero.
            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Stored globally because the back routines place their shoulder point at this same
            ' distance from the back neck, so the front must be drafted before the back.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' The facing split sits at half the shoulder plus ShoulderDartPos from the neck.
            ' Example: a shoulder of 5 with ShoulderDartPos 0.5 puts FacingTopPt 3 along from
            ' NeckPt.
            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, FacingTopPt)

            ' The front piece outline runs from the neck to the split point, straight down the
            ' dart line to arm-depth level, out to the right dart leg, and back in to the dart
            ' point.
            AddLineBP(NeckPt, FacingTopPt)                                                        ' Shoulder Dart

            dpP1.X = FUDartPoint.X
            dpP1.Y = FArmDepth.Y
            AddLineBP(FacingTopPt, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, WaistRightDart)
            AddLineBP(WaistRightDart, FUDartPoint)

            ' When the finished length is below hip depth, the dart point stops at hip depth, so
            ' the dart line is carried straight down to the raised hem.
            If (udtSetting.FinLength > udtSetting.HipDepth) Then
                dpP1.X = FUDartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(FUDartPoint, dpP1)
            End If

            ' HemShape 4 draws no hem on the front piece here; every other shape gets a straight
            ' hem from centre front to the dart line, with its length kept in gdFHemline.
            Select Case udtStyle.HemShape
                Case 4

                Case Else
                    dpP0.X = 0                                                              ' Draft the straight Hemline
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = FUDartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)
            End Select

            ' Hem box on the front piece: a line HemAllowance above the hem, and a vertical edge
            ' SeamAll outside the dart line.
            If ((udtSetting.SeamAll > 0) And (udtStyle.HemShape <> 4)) Then     ' Separate at Hemline
                dpP0.X = FUDartPoint.X - (udtSetting.SeamAll)
                dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                dpP1.X = 0
                dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FUDartPoint.X - (udtSetting.SeamAll)
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = FUDartPoint.X - (udtSetting.SeamAll)
                dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 129)

            ' The side front reuses FacingTopPt, the dart line and the dart point, so its seam
            ' with the front piece is drawn from the same points; it takes the left dart leg.
            gActiveCAD.SetLayer(-1, 177)                                            ' Side Front Piece
            gActiveCAD.SetColor(-1, colFacingSideFront)

            AddLineBP(FacingTopPt, ShoulderPt)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FArmDepth.Y
            AddLineBP(FacingTopPt, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, WaistLeftDart)
            AddLineBP(FUDartPoint, WaistLeftDart)

            If (udtSetting.FinLength > udtSetting.HipDepth) Then
                dpP1.X = FUDartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(FUDartPoint, dpP1)
            End If

            ' The armhole receives the final shoulder point, so it starts where the shoulder seam
            ' ends.
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            ' A short segment 0.75 out and 0.25 up from the underarm corner starts the side seam.
            ' Its length seeds gdBArmBot, and JacketLiningBack later adds its lower back armhole
            ' arc to that value.
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            ' Side seam curve through the waist 0.5 beyond the underarm corner, down to the hem
            ' 0.75 beyond it. Example: FChest 10 gives a curve from (-10.75, arm depth + 0.25)
            ' through (-10.5, 0) to (-10.75, hem).
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)

            ' With a nonzero CfExtension, the hem curves from the dart line at the raised hem down
            ' to the side at FinLength; otherwise it is straight at FinLength. Under HemShape 4,
            ' the straight hem is a plain line and its stored length has 3 added.
            Select Case udtStyle.HemShape
                Case 4 '("Flared")
                    If (udtSetting.CfExtension <> 0) Then
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = FUDartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If

                Case Else
                    If (udtSetting.CfExtension <> 0) Then

                        ' Draft towards the Dart
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = FUDartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75
                        dpP1.Y = FinLength
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If

            End Select

            ' Hem boxes are drawn only for a straight hem: SeamAll positive, HemShape not 4 and no
            ' CfExtension. The box spans from SeamAll outside the side seam to SeamAll past the
            ' dart line and is HemAllowance deep.
            If (udtSetting.SeamAll > 0) Then

                If (udtStyle.HemShape <> 4) Then
                    If (udtSetting.CfExtension = 0) Then

                        dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = FUDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = FUDartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FUDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                    End If
                End If
            End If

            ' Vertical grainline at X = -FChest + 2, between Y FinLength + 3 and Depth.
            dpP0.X = -FChest + 2
            dpP0.Y = FinLength + 3
            dpP1.X = -FChest + 2
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            DrawText(dpP0, 177)
            ' Seams for each layer are added only after every line of that layer has been drawn.
            If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

            ' The offset comes back in dpP0, and SeparatePieces applies it to layer 177, so the
            ' side front is set apart from the front piece.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)
            ' The back is drafted last because it reads gdFShLth and adds to gdBArmBot, both set
            ' above.
            JacketLiningBack()

        Catch ex As Exception
            ' JacketLiningBack has no handler of its own, so its exceptions also land here and are
            ' reported under this method's name.
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the fitted back. The facing on 178 is bounded by an arc from the shoulder split to
    ''' centre back, and the lining on 139 runs from that arc to the side seam and hem. It relies on
    ''' gdFShLth and gdBArmBot left by JacketLiningFront and has no error handler.
    ''' </summary>
    Friend Sub JacketLiningBack()

        giComponentFlag = 2

        GetShirtFinLength(BackFinLength, HemAllowance)          ' overrides the default Style Menu choice
        GetChest(FChest, BChest)            ' returns the modified Chest values 
        GetHip(FHip, BHip)

        Depth = (udtMeas.Cf - (udtMeas.Cb / 3)) - 1
        ' The back is measured from centre back at X = -gdBodyWidth. Example: body width 20 and
        ' BChest 9 put the underarm corner at X -11.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        HemAllowance = udtSetting.SeamAll

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ' The shoulder starts 1 below the back neck, and Locate sets it gdFShLth from BNeckPt, so
        ' the front and back shoulder seams match in length.
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = BNeckPt.Y - 1

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        UarmMid.X = ShoulderPt.X - 0.125
        UarmMid.Y = ShoulderPt.Y - 0.75

        ' ArmscyeTop sits halfway between the shoulder and arm depth, shifted by BChestWidth and
        ' BChestLevel. Example: shoulder Y 18 and arm depth Y 9 give 18 - 4.5 = 13.5 before the
        ' level offset.
        ArmscyeTop.X = (UarmMid.X - 0.25) + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - BArmDepth.Y) / 2) + udtSetting.BChestLevel

        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25

        gActiveCAD.SetLayer(-1, 178)                            ' Facing Piece
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' Any nonzero ShoulderLength lifts the shoulder by 0.25, and Locate runs again so the
        ' lifted seam keeps the gdFShLth length.
        If (udtSetting.ShoulderLength <> 0) Then ShoulderPt.Y = ShoulderPt.Y + 0.25

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        LegLength = LINELENGTH(BNeckPt, ShoulderPt)
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

        Locate(BNeckPt, ShoulderPt, LegLength, FacingTopPt)

        AddLineBP(BNeckPt, FacingTopPt)   ' shoulder dart placement

        ' The facing ends at centre back, FacingWidth below the back neck depth; its arc bows 0.25
        ' toward the side on the way there.
        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = (udtMeas.Cb - udtSetting.BNeckDepth) - udtSetting.FacingWidth
        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        AddLineBP(FacingTopPt, ShoulderPt)

        ' The same facing arc is drawn again on 139, so the lining and the facing share that edge
        ' exactly.
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        DrawUpperBackArmhole(ShoulderPt, UarmMid, ArmscyeTop)

        ' The lower armhole arc ends 1.25 beyond and 0.375 above BArmDepth, where the side seam
        ' begins; gdBArmLength is the upper part gdBArmTop plus the running gdBArmBot.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, LArmMid, dpP0)
        FilledCircleMarking(ArmscyeTop)
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Example: with BArmDepth.X -11, the side seam runs from -12.25 through -11.75 at the
        ' waist to -10.5 at the hem, narrowing the waist and widening the hem; dpP2 is then reused
        ' as the side end of the hem.
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0
        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = BackFinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        DrawHemline(dpP0, dpP2)
        gdBHemline = LINELENGTH(dpP0, dpP2)

        If (udtSetting.SeamAll > 0) Then

            ' Hem box on the back: a vertical edge SeamAll beyond the side end of the hem, and a
            ' line HemAllowance above the hem running out to centre back.
            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP1.Y = BackFinLength
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
            dpP0.Y = BackFinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = BackFinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

        End If

        ' Back darts and the kick pleat are drawn only when the style asks for them, after the
        ' outline and before seams are added.
        If (udtStyle.NumBTorsoDarts > 0) Then DrawBackWaistDarts()

        If (udtStyle.BKickPleat = True) Then DrawBackKickPleat(BackFinLength)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(139, colFacingBack, True)
            AddSeams(178, colFacingSideBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 139)

        ' dpP0 holds the back offset; layer 139 uses it as is, and the facing uses the same X with
        ' Y forced to 3.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)
        dpP0.Y = 3
        SeparatePieces(178, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts the box front. A facing on 129 lies between centre front and a vertical line at the
    ''' facing width, and the lining on 177 runs from that line to the side seam, with side darts
    ''' and gored shaping from helpers. It then drafts the box back.
    ''' </summary>
    Friend Sub BoxJacketLiningFront()
        'This draws the fully fitted lining pieces for Shirts, Jackets and Coats.

        Try

            giComponentFlag = 2

            gActiveCAD.SetLayer(-1, 129)                            ' Upper Facing Piece
            gActiveCAD.SetColor(-1, colFacingFront)

            GetShirtFinLength(FinLength, HemAllowance)             ' returns completed value for FinLength and 1/2 HemAllowance
            GetShirtFinLength(FinLength, HemAllowance)             ' returns completed value for FinLength and 1/2 HemAllowance
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The side seam runs straight from the underarm corner to the hip width at the hem;
            ' its length is stored in gdFSideseamLength.
            FSideHem.X = -FHip
            FSideHem.Y = FinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideHem)

            FUDartPoint.X = -dFacingWidth
            FUDartPoint.Y = udtSetting.UFDartLength

            ' Dart legs are centred on FacingWidth rather than on the torso dart position; a
            ' second torso dart doubles the offset.
            Dim dHD As Double = GetFrontDartWidth()
            If (udtStyle.NumFTorsoDarts = 2) Then dHD *= 2                ' so revert to the full Dart Width for placement
            WaistRightDart.X = -(udtSetting.FacingWidth - dHD)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FacingWidth + dHD)
            WaistLeftDart.Y = 0

            LiningNecklines(FinLength, FinLength, HemAllowance)                       ' draws the Necklines for Upper, Lower and Sloper Drafts

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' With a positive ShoulderLength, the point is moved along the shoulder by that length
            ' and lifted by half of it; otherwise the drafted shoulder point is used unchanged.
            If (udtSetting.ShoulderLength > 0) Then
                Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
                ShoulderPt.Y = ShoulderPt.Y + (udtSetting.ShoulderLength / 2)
            End If
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            ' ArmscyeTop is set halfway between Depth and Cf plus FChestLevel, and in from the
            ' shoulder by FChestWidth less 0.25. Example: Cf 16 and Depth 10 give Y 13 before the
            ' level.
            ArmscyeTop.X = (ShoulderPt.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ((udtMeas.Cf - Depth) / 2) + Depth + udtSetting.FChestLevel

            ' Caps the facing width at half the shoulder less 0.25. Example: a shoulder of 5 caps
            ' it at 2.25, so FacingWidth 3 becomes 2.25 while FacingWidth 2 is kept.
            If (((gdFShLth / 2) - 0.25) < udtSetting.FacingWidth) Then
                dFacingWidth = (gdFShLth / 2) - 0.25
            Else
                dFacingWidth = udtSetting.FacingWidth
            End If

            Locate(NeckPt, ShoulderPt, dFacingWidth, FacingTopPt)

            AddLineBP(NeckPt, FacingTopPt)

            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y

            ' The facing edge goes straight down from the split point to the height of
            ' FUDartPoint, then to the right dart leg. The lining on 177 repeats the first segment
            ' and turns to the left dart leg instead.
            AddLineBP(FacingTopPt, FacingMidPt)

            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FinLength

            AddLineBP(FacingMidPt, WaistRightDart)

            gActiveCAD.SetLayer(-1, 177)                  ' Sideseam Front
            gActiveCAD.SetColor(-1, colFacingSideFront)

            AddLineBP(FacingTopPt, FacingMidPt)

            AddLineBP(FacingMidPt, WaistLeftDart)

            AddLineBP(FacingTopPt, ShoulderPt)

            DrawLiningFrontArmhole(ShoulderPt, FArmDepth)

            ' Side darts are skipped for WaistFit 3, while the gored front helper runs for every
            ' fit.
            If (udtStyle.WaistFit <> 3) Then
                DrawLiningFrontSideDarts(FArmDepth, FSideHem)
            End If

            DrawLiningGoredTorsoFront(FArmDepth, ArmscyeTop)

            dpP0.X = FacingMidPt.X + 0.5
            dpP0.Y = Depth + 2
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            BoxJacketLiningBack()

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the box back on 178 and 139 in the same order as the fitted back, but the armhole,
    ''' side darts and torso come from helpers and the facing width depends on the front dart style.
    ''' </summary>
    Friend Sub BoxJacketLiningBack()

        giComponentFlag = 2

        GetShirtFinLength(BackFinLength, HemAllowance)          ' overrides the default Style Menu choice
        GetChest(FChest, BChest)            ' returns the modified Chest values 
        GetHip(FHip, BHip)

        Depth = (udtMeas.Cf - (udtMeas.Cb / 3)) - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        ' BSideHem is the hip width measured from centre back, placed on the back hem.
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = BNeckPt.Y - 1
        ' As in the fitted back, the shoulder is placed gdFShLth from BNeckPt, so this routine
        ' needs BoxJacketLiningFront to have set that length.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        gActiveCAD.SetLayer(-1, 178)                            ' Facing Piece
        gActiveCAD.SetColor(-1, colFacingSideBack)

        ' Front dart styles 1 to 4 put the facing split exactly at mid-shoulder; other styles use
        ' the same cap as the front. Example: a shoulder of 5 gives 2.5 for styles 1 to 4, and the
        ' smaller of FacingWidth and 2.25 otherwise.
        Select Case (udtStyle.FDarts)
            Case 1, 2, 3, 4
                dFacingWidth = (gdFShLth / 2)
            Case Else
                If (((gdFShLth / 2) - 0.25) < udtSetting.FacingWidth) Then
                    dFacingWidth = (gdFShLth / 2) - 0.25
                Else
                    dFacingWidth = udtSetting.FacingWidth
                End If
        End Select
        Locate(BNeckPt, ShoulderPt, dFacingWidth, FacingTopPt)

        AddLineBP(BNeckPt, FacingTopPt)   ' shoulder dart placement

        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = (udtMeas.Cb - udtSetting.BNeckDepth) - udtSetting.FacingWidth
        FacingMidPt.X = (FacingBotPt.X + 0.25)
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth)

        If (udtStyle.NumBTorsoDarts > 0) Then DrawBackWaistDarts()

        If (udtStyle.WaistFit <> 3) Then
            DrawBackSideDarts(BArmDepth, BSideHem)
        End If

        DrawTorsoBack(BArmDepth)

        If (udtSetting.SeamAll > 0) Then
            AddSeams(139, colFacingBack, True)
            AddSeams(178, colFacingSideBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 139)

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(139, dpP0)
        dpP0.Y = 3
        SeparatePieces(178, dpP0)
    End Sub

    ''' <summary>
    ''' Drafts a cape lining with no separate shoulder point or side front. The front facing and
    ''' lining go on 129 and 177, then the back lining and facing on 139 and 178, all in one pass
    ''' and sized from the chest circumference.
    ''' </summary>
    Friend Sub CapeLining()
        'This draws the fully fitted lining pieces for Shirts, Jackets and Coats.

        Try

            giComponentFlag = 2

            gActiveCAD.SetLayer(-1, 129)                            ' Upper Facing Piece
            gActiveCAD.SetColor(-1, colFacingFront)

            GetShirtFinLength(FinLength, HemAllowance)             ' returns completed value for FinLength and 1/2 HemAllowance

            ' Example: Cf 18 gives Depth 18 / 3 * 2 - 2 = 10. A chest circumference of 36 plus
            ' ease 4 gives Chest 10.5, and FullChest is a quarter wider at 13.125.
            Depth = (udtMeas.Cf / 3) * 2 - 2
            Chest = ((udtMeas.ChestCir + udtSetting.ChestEase) / 4) + 0.5

            Dim FullChest As Double = Chest + (Chest / 4)
            ' The underarm corner sits at Depth with no Armdrop, FullChest from centre front.
            FArmDepth.X = -FullChest
            FArmDepth.Y = Depth
            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength

            LiningNecklines(FinLength, FinLength, HemAllowance)                       ' draws the Necklines for Upper, Lower and Sloper Drafts

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            gActiveCAD.SetLayer(-1, 129)                  ' Upper Facing Piece
            gActiveCAD.SetColor(-1, colFacingFront)


            dFacingWidth = udtSetting.FacingWidth
            dpP1.X = -(FullChest - 0.25)
            dpP1.Y = Depth + 1

            ' The shoulder is a single curve from the neck to FArmDepth, through a point 0.25
            ' inside FullChest and 1 above Depth; LocatePtArc places FacingTopPt on it using the
            ' facing width.
            LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth, FacingTopPt)
            AddLineBP(NeckPt, FacingTopPt)

            FacingMidPt.X = -dFacingWidth
            FacingMidPt.Y = FUDartPoint.Y
            AddLineBP(FacingTopPt, FacingMidPt)

            FacingBotPt.X = -dFacingWidth
            FacingBotPt.Y = FinLength
            AddLineBP(FacingMidPt, FacingBotPt)

            FCenterHem.X = 0
            FCenterHem.Y = FinLength

            DrawHemline(FCenterHem, FacingBotPt)

            gActiveCAD.SetLayer(-1, 177)                  ' Sideseam Front
            gActiveCAD.SetColor(-1, colFacingSideFront)

            AddLineBP(FacingTopPt, FacingMidPt)
            AddLineBP(FacingMidPt, FacingBotPt)

            dpP1.X = -(FullChest - 0.25)
            dpP1.Y = Depth + 1

            ' A second point, found with the facing width plus 0.25, serves as the middle of the
            ' arc that carries the lining shoulder on to the underarm corner.
            LocatePtArc(NeckPt, dpP1, FArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, FArmDepth)

            ' The side seam aims at a point 3 beyond FullChest on the hem; Locate with 0.5 sets
            ' FSideHem on the line from that point toward FArmDepth.
            dpP1.X = -(FullChest + 3)
            dpP1.Y = FinLength
            Locate(dpP1, FArmDepth, 0.5, FSideHem)
            AddLineBP(FArmDepth, FSideHem)

            dpP0.X = -(FullChest - 4)
            dpP0.Y = 4.5
            dpP1.X = -(FullChest - 4)
            dpP1.Y = -3

            DrawMarkings(dpP0, dpP1)

            ' The hem curves from the side to the facing edge, with a control point 0.25 beyond
            ' the facing line at FinLength.
            dpP1.X = FacingBotPt.X - 0.25
            dpP1.Y = FinLength
            DrawHemlineCurve(FSideHem, dpP1, FacingBotPt)

            ' Flared front hem seams are drawn only with a positive SeamAll, and before seams are
            ' added to either layer.
            If udtSetting.SeamAll > 0 Then
                DrawFlaredGoredFrontHemline(FArmDepth, FacingBotPt, FSideHem)
            End If

            If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

            dpP0.X = -2
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Facing Front"
            DrawText(dpP0, 129)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Lining Front"
            DrawText(dpP0, 177)

            ' The cape front lining uses a fixed offset of -3, 0 rather than
            ' GetSeparatePiecesFrontOffset.
            dpP0.X = -3
            dpP0.Y = 0
            SeparatePieces(177, dpP0)

            gActiveCAD.SetLayer(-1, 178)                            ' Facing Piece
            gActiveCAD.SetColor(-1, colFacingSideBack)

            ' NeckPt is reused for the back neck. The back underarm corner sits FullChest - 0.5
            ' from centre back; example: body width 20 and FullChest 13.125 give X -7.375.
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            BArmDepth.X = -(gdBodyWidth - (FullChest - 0.5))
            BArmDepth.Y = Depth

            dpP1.X = -(gdBodyWidth - (FullChest - 0.75))
            dpP1.Y = Depth + 1
            ' Same construction as the front shoulder curve, measured from centre back, so the
            ' back facing top point lies the facing width along it.
            LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth, FacingTopPt)

            AddLineBP(NeckPt, FacingTopPt)   ' shoulder dart placement

            FacingBotPt.X = -gdBodyWidth
            FacingBotPt.Y = (udtMeas.Cb - udtSetting.BNeckDepth) - udtSetting.FacingWidth
            FacingMidPt.X = (FacingBotPt.X + 0.25)
            FacingMidPt.Y = FacingBotPt.Y
            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            gActiveCAD.SetLayer(-1, 139)
            gActiveCAD.SetColor(-1, colFacingBack)

            dpP1.X = -(gdBodyWidth - (FullChest - 0.75))
            dpP1.Y = Depth + 1
            LocatePtArc(NeckPt, dpP1, BArmDepth, dFacingWidth + 0.25, P0)
            AddArcBP(FacingTopPt, P0, BArmDepth)

            AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

            ' The back side seam aims 3 beyond FullChest at the hem and is set 0.5 toward
            ' BArmDepth, as on the front.
            dpP1.X = -(gdBodyWidth - (FullChest + 3))
            dpP1.Y = FinLength
            Locate(dpP1, BArmDepth, 0.5, BSideHem)
            AddLineBP(BArmDepth, BSideHem)

            BCenterHem.X = -gdBodyWidth
            BCenterHem.Y = FinLength

            ' The back hem curves from the side to centre back through a control point 3 in from
            ' centre back.
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = FinLength
            DrawHemlineCurve(BSideHem, dpP1, BCenterHem)

            ' The kick pleat uses the front FinLength, since the cape computes no separate back
            ' length.
            If udtStyle.BKickPleat = True Then DrawBackKickPleat(FinLength)

            If (udtSetting.SeamAll > 0) Then

                DrawFlaredBackHemline(BArmDepth, BSideHem, BCenterHem)
                AddSeams(139, colFacingBack, True)
                AddSeams(178, colFacingSideBack, True)

            End If

            dpP0.X = -(gdBodyWidth - 1)
            dpP0.Y = FacingBotPt.Y + 1
            gsPieceName = "Facing Back"
            DrawText(dpP0, 178)

            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Lining Back"
            DrawText(dpP0, 139)

            ' The back lining uses the back offset; the facing then uses an X 3 lower and Y 4.
            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(139, dpP0)
            dpP0.X = dpP0.X - 3
            dpP0.Y = 4
            SeparatePieces(178, dpP0)

        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the paneled front: a front piece on 129 and a side front on 177 split by the torso
    ''' dart, with the side front ending at a panel seam from ArmscyeTop instead of a side seam. It
    ''' then drafts the back and the under-arm panel that fills the gap between them.
    ''' </summary>
    Friend Sub PanelJacketLiningFront()
        'This draws the fully fitted lining pieces for Shirts, Jackets and Coats.

        Try

            giComponentFlag = 2

            gActiveCAD.SetLayer(-1, 129)                            ' Upper Facing Piece
            gActiveCAD.SetColor(-1, colFacingFront)

            GetShirtFinLength(FinLength, HemAllowance)             ' returns completed value for FinLength and 1/2 HemAllowance
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' Here the dart width is half of the DartWidth setting, not the result of
            ' GetFrontDartWidth, and it is doubled for two torso darts.
            dDartWidth = (udtSetting.DartWidth / 2)
            If (udtStyle.NumFTorsoDarts = 2) Then dDartWidth *= 2                'revert to the full Dart Width for placement
            WaistRightDart.X = -(udtSetting.FTorsoDartPosition - dDartWidth)
            WaistRightDart.Y = 0
            WaistLeftDart.X = -(udtSetting.FTorsoDartPosition + dDartWidth)
            WaistLeftDart.Y = 0

            FUDartPoint.X = -udtSetting.FTorsoDartPosition                          ' located for Upper, Lower and Sloper Drafts

            If (udtSetting.FinLength <= udtSetting.HipDepth) Then      ' if the pants aren't flared then draft them this way.
                FUDartPoint.Y = FinLength - udtSetting.CfExtension                         ' lower Front Dart Point (with Pants)
            ElseIf (udtSetting.FinLength > udtSetting.HipDepth) Then                'If the pants are flared then draft them this way.
                FUDartPoint.Y = -(udtSetting.HipDepth)                         ' No Lower Front Dart Point (with Flared Pants)
            End If

            LiningNecklines(FinLength, FinLength, HemAllowance)                     ' draws the Necklines for Upper, Lower and Sloper Drafts

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y

            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            If (udtSetting.ShoulderLength > 0) Then ShoulderPt.Y = gdpFShldPt.Y + 0.25

            Locate(ShoulderPt, NeckPt, (-udtSetting.ShoulderLength), ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt) 'find length adjacent to armscye

            ' UarmMid and ArmscyeTop build the upper armhole. ArmscyeTop, where the panel seam
            ' starts, is kept for the under-arm panel together with LArmMid 0.25 below it.
            UarmMid.X = ShoulderPt.X + 0.125 'distance from the shoulder point
            UarmMid.Y = ShoulderPt.Y - 0.75 'distance from the shoulder point

            ArmscyeTop.X = (UarmMid.X + 0.25) - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - ((ShoulderPt.Y - FArmDepth.Y) / 2) + udtSetting.FChestLevel - udtSetting.Armdrop

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            LegLength = LINELENGTH(NeckPt, ShoulderPt)
            LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

            Locate(NeckPt, ShoulderPt, LegLength, FacingTopPt)

            AddLineBP(NeckPt, FacingTopPt)                                      ' Shoulder Dart

            dpP1.X = FUDartPoint.X
            dpP1.Y = FArmDepth.Y
            AddLineBP(FacingTopPt, dpP1)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, WaistRightDart)
            AddLineBP(WaistRightDart, FUDartPoint)

            If (udtSetting.FinLength > udtSetting.HipDepth) Then       ' draft the extention past the bottom of the dart.
                dpP1.X = FUDartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(FUDartPoint, dpP1)
            End If

            ' For HemShape 4, the line stops at X -3 and 3 is added back, so the stored length
            ' reaches centre front when the dart X is below -3. Example: a dart at -4 gives 1 + 3
            ' = 4.
            Select Case (udtStyle.HemShape)
                Case 4
                    dpP0.X = FUDartPoint.X
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = -3
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    AddLineBP(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1) + 3

                Case Else
                    dpP0.X = 0
                    dpP0.Y = FinLength - udtSetting.CfExtension
                    dpP1.X = FUDartPoint.X
                    dpP1.Y = FinLength - udtSetting.CfExtension
                    DrawHemline(dpP0, dpP1)
                    gdFHemline = LINELENGTH(dpP0, dpP1)

            End Select

            If ((udtSetting.SeamAll > 0) And (Not udtStyle.HemShape = 4)) Then     ' Separate at Hemline
                dpP0.X = FUDartPoint.X - (udtSetting.SeamAll)
                dpP0.Y = FinLength - udtSetting.CfExtension - HemAllowance
                dpP1.X = 0
                dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)

                dpP0.X = FUDartPoint.X - (udtSetting.SeamAll)
                dpP0.Y = FinLength - udtSetting.CfExtension
                dpP1.X = FUDartPoint.X - (udtSetting.SeamAll)
                dpP1.Y = FinLength - udtSetting.CfExtension - HemAllowance
                DrawHemlineSeam(dpP0, dpP1)
            End If

            dpP0.X = -3
            dpP0.Y = Depth + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 129)

            gActiveCAD.SetLayer(-1, 177)                                      ' Side Front Piece
            gActiveCAD.SetColor(-1, colFacingSideFront)

            AddLineBP(FacingTopPt, ShoulderPt)

            dpP1.X = FUDartPoint.X
            dpP1.Y = FArmDepth.Y
            AddLineBP(FacingTopPt, dpP1)

            dpP0.X = FUDartPoint.X
            dpP0.Y = FArmDepth.Y
            AddLineBP(dpP0, WaistLeftDart)
            AddLineBP(FUDartPoint, WaistLeftDart)

            If (udtSetting.FinLength > udtSetting.HipDepth) Then
                dpP1.X = FUDartPoint.X
                dpP1.Y = FinLength - udtSetting.CfExtension
                AddLineBP(FUDartPoint, dpP1)
            End If

            ' Only the upper armhole goes on the side front; the lower part, from ArmscyeTop to
            ' FArmDepth, is drawn on the under-arm panel.
            DrawUpperFrontArmhole(ShoulderPt, UarmMid, ArmscyeTop)
            FilledRectangleMarking(ArmscyeTop)

            ' Panel seam: from ArmscyeTop to the waist half a DartWidth toward centre front, then
            ' to the hem 0.25 beyond ArmscyeTop. Example: ArmscyeTop X -9 and DartWidth 1 give
            ' -8.5 at the waist and -9.25 at the hem.
            dDartWidth = (udtSetting.DartWidth / 2)
            dpP1.X = ArmscyeTop.X + dDartWidth
            dpP1.Y = 0
            AddLineBP(ArmscyeTop, dpP1)

            dpP0.X = ArmscyeTop.X + dDartWidth
            dpP0.Y = 0
            dpP1.X = ArmscyeTop.X - 0.25
            dpP1.Y = FinLength
            AddLineBP(dpP0, dpP1)

            FilledRectangleMarking(dpP0)

            ' The side front hem runs from the dart line to the hem end of the panel seam, curved
            ' when CfExtension is set, as in the fitted front.
            Select Case udtStyle.HemShape
                Case 4 '("Flared")
                    If (udtSetting.CfExtension <> 0) Then
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = FUDartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = ArmscyeTop.X - 0.25
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = ArmscyeTop.X - 0.25
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If (udtSetting.CfExtension <> 0) Then
                        ' Draft the curved Hemline
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = FUDartPoint.X - 0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = ArmscyeTop.X - 0.25
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FUDartPoint.X
                        dpP0.Y = FinLength
                        dpP1.X = ArmscyeTop.X - 0.25
                        dpP1.Y = FinLength
                        DrawHemline(dpP0, dpP1)
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select

            ' Hem box for a straight hem only, spanning from SeamAll past the panel seam's hem end
            ' to SeamAll past the dart line.
            If (udtSetting.SeamAll > 0) Then

                If (udtStyle.HemShape <> 4) Then
                    If (udtSetting.CfExtension = 0) Then

                        dpP0.X = ArmscyeTop.X - 0.25 - udtSetting.SeamAll
                        dpP0.Y = FinLength - HemAllowance
                        dpP1.X = FUDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = FUDartPoint.X + udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = FUDartPoint.X + udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)

                        dpP0.X = ArmscyeTop.X - 0.25 - udtSetting.SeamAll
                        dpP0.Y = FinLength
                        dpP1.X = ArmscyeTop.X - 0.25 - udtSetting.SeamAll
                        dpP1.Y = FinLength - HemAllowance
                        DrawHemlineSeam(dpP0, dpP1)
                    End If
                End If
            End If

            ' The grainline lies 3 outside the dart line, between FinLength + 3 and Depth.
            dpP0.X = FUDartPoint.X - 3
            dpP0.Y = FinLength + 3
            dpP1.X = FUDartPoint.X - 3
            dpP1.Y = Depth
            DrawGrainline(dpP0, dpP1)

            dpP0.X = FUDartPoint.X - 2
            dpP0.Y = Depth
            gsPieceName = "Side Front"
            DrawText(dpP0, 177)
            If (udtSetting.SeamAll > 0) Then AddSeams(129, colFacingFront, True)
            If (udtSetting.SeamAll > 0) Then AddSeams(177, colFacingSideFront, True)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(177, dpP0)

            ' The back must run before the panel, which reads MidBlade2 and BArmDepth from it;
            ' neither routine has a handler, so errors from both are reported here.
            PanelJacketLiningBack()

            PanelJacketLiningUnderArmPanel()


        Catch ex As Exception
            Dim strProc As String = System.Reflection.MethodInfo.GetCurrentMethod().Name
            GeneralError(strProc, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the paneled back: a facing on 178, and a back lining on 139 ending at a back panel
    ''' seam from MidBlade2. It also sets gdBArmTop for the panel.
    ''' </summary>
    Friend Sub PanelJacketLiningBack()

        giComponentFlag = 2
        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        GetShirtFinLength(FinLength, HemAllowance)          ' overrides the default Style Menu choice
        GetChest(FChest, BChest)            ' returns the modified Chest values 
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        dDartWidth = (udtSetting.DartWidth / 2)

        If udtSetting.ShoulderLength > 0 Then
            ShoulderPt.Y = ShoulderPt.Y + udtSetting.ShoulderLength
            gdBShldDiff = 0
        End If

        BNeckPt.X = gdpBNeckPt.X
        BNeckPt.Y = gdpBNeckPt.Y
        ' The shoulder point is placed gdFShLth from the back neck toward gdpBShldPt, so the back
        ' shoulder matches the paneled front.
        Locate(BNeckPt, gdpBShldPt, gdFShLth, ShoulderPt)


        UarmMid.X = ShoulderPt.X - 0.15 + udtSetting.BChestWidth
        UarmMid.Y = ShoulderPt.Y - 0.75 + udtSetting.BChestLevel - udtSetting.Armdrop

        MidBlade2.X = UarmMid.X - 0.1 'distance from the shoulder point
        ' MidBlade2 sits 55% of the way from the shoulder down to Depth. Example: shoulder Y 18
        ' and Depth 10 give 18 - 4.4 = 13.6 before BChestLevel.
        MidBlade2.Y = ShoulderPt.Y - ((ShoulderPt.Y - Depth) * 0.55) + udtSetting.BChestLevel

        gActiveCAD.SetLayer(-1, 178)           ' Facing Piece
        gActiveCAD.SetColor(-1, colFacingSideBack)

        LegLength = LINELENGTH(BNeckPt, ShoulderPt)
        LegLength = (LegLength / 2) + udtSetting.ShoulderDartPos

        Locate(BNeckPt, ShoulderPt, LegLength, FacingTopPt)

        AddLineBP(BNeckPt, FacingTopPt)   ' shoulder dart placement

        FacingBotPt.X = -gdBodyWidth
        FacingBotPt.Y = (udtMeas.Cb - udtSetting.BNeckDepth) - udtSetting.FacingWidth

        FacingMidPt.X = FacingBotPt.X + 0.25
        FacingMidPt.Y = FacingBotPt.Y
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)

        gActiveCAD.SetLayer(-1, 139)
        gActiveCAD.SetColor(-1, colFacingBack)

        AddLineBP(FacingTopPt, ShoulderPt)
        AddArcBP(FacingTopPt, FacingMidPt, FacingBotPt)


        ' The upper back armhole runs from the shoulder to MidBlade2; its length becomes
        ' gdBArmTop, which the panel later adds to its own lower arc.
        AddArcBP(ShoulderPt, UarmMid, MidBlade2)
        gdBArmTop = LENGTHOFARC(ShoulderPt, UarmMid, MidBlade2)
        FilledCircleMarking(MidBlade2)

        ' The back panel seam mirrors the front one: to the waist half a DartWidth toward centre
        ' back, then to the hem 0.25 toward the side.
        dpP1.X = MidBlade2.X - dDartWidth
        dpP1.Y = 0
        AddLineBP(MidBlade2, dpP1)

        dpP0.X = MidBlade2.X - dDartWidth
        dpP0.Y = 0
        dpP1.X = MidBlade2.X + 0.25
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)

        dpP0.X = MidBlade2.X + 0.25
        dpP0.Y = FinLength
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        DrawHemline(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 139)

        ' The hem box spans from SeamAll past the panel seam's hem end to centre back. Seams on
        ' 139 are added inside this branch, and those on 178 just after it.
        If (udtSetting.SeamAll > 0) Then

            dpP0.X = MidBlade2.X + 0.25 + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = MidBlade2.X + 0.25 + udtSetting.SeamAll
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = MidBlade2.X + 0.25 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)

            AddSeams(139, colFacingBack, True)
        End If

        If (udtSetting.SeamAll > 0) Then AddSeams(178, colFacingSideBack, True)

        ' Fixed offsets from BArmDepth set the back pieces apart; gdBackXOffset keeps the X used
        ' for the facing.
        dpP0.X = BArmDepth.X - 10
        dpP0.Y = 0
        SeparatePieces(139, dpP0)

        dpP0.X = BArmDepth.X + 3
        dpP0.Y = 0
        SeparatePieces(178, dpP0)

        gdBackXOffset = dpP0.X
    End Sub

    ''' <summary>
    ''' Draws the side panel on 103 between the two panel seams, using ArmscyeTop, LArmMid and
    ''' FArmDepth from the paneled front and MidBlade2 and BArmDepth from the paneled back.
    ''' </summary>
    Friend Sub PanelJacketLiningUnderArmPanel()
        giComponentFlag = 2
        gActiveCAD.SetLayer(-1, 103)
        gActiveCAD.SetColor(-1, colUSSFront)

        dDartWidth = (udtSetting.DartWidth / 2)
        Dim dXOffset As Double
        ' When the back underarm corner lies nearer X 0 than the front one, the back edge is
        ' shifted by the gap so the two halves of the panel meet. Example: BArmDepth X -9 and
        ' FArmDepth X -10 give a shift of 1. MidBlade2 and BArmDepth are changed in place.
        If (BArmDepth.X > FArmDepth.X) Then
            dXOffset = Math.Abs(BArmDepth.X - FArmDepth.X)
        Else
            dXOffset = 0
        End If

        ' The panel's front edge takes the dart the other way from the side front: to the waist
        ' half a DartWidth toward the side, and 0.25 toward centre front at the hem. The two edges
        ' are therefore a full DartWidth apart at the waist and overlap by 0.5 at the hem.
        dpP1.X = ArmscyeTop.X - dDartWidth
        dpP1.Y = 0
        AddLineBP(ArmscyeTop, dpP1)

        dpP0.X = ArmscyeTop.X - dDartWidth
        dpP0.Y = 0
        dpP1.X = ArmscyeTop.X + 0.25
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)

        ' The lower front armhole is drawn on the panel, and gdFArmLength sums it with gdFArmTop.
        AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
        gdFArmLength = gdFArmTop + gdFArmBot
        FilledRectangleMarking(ArmscyeTop)

        MidBlade2.X -= dXOffset
        BArmDepth.X -= dXOffset

        ' The back edge mirrors the back lining's panel seam in the same way, starting from the
        ' shifted MidBlade2.
        dpP1.X = MidBlade2.X + dDartWidth
        dpP1.Y = 0
        AddLineBP(MidBlade2, dpP1)

        dpP0.X = MidBlade2.X + dDartWidth
        dpP0.Y = 0
        dpP1.X = MidBlade2.X - 0.25
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        FilledRectangleMarking(dpP0)

        dpP1.X = MidBlade2.X
        dpP1.Y = MidBlade2.Y - 0.25
        AddArcBP(MidBlade2, dpP1, BArmDepth)
        ' gdBArmBot is replaced here rather than added to, so gdBArmLength becomes gdBArmTop from
        ' PanelJacketLiningBack plus this arc.
        gdBArmBot = LENGTHOFARC(MidBlade2, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(MidBlade2)

        dpP0.X = MidBlade2.X - 0.25
        dpP0.Y = FinLength
        dpP1.X = ArmscyeTop.X + 0.25
        dpP1.Y = FinLength
        DrawHemline(dpP0, dpP1)

        dpP0.X = -FChest
        dpP0.Y = FinLength + 3
        dpP1.X = -FChest
        dpP1.Y = Depth - 1
        DrawGrainline(dpP0, dpP1)

        dpP0.X = FArmDepth.X
        dpP0.Y = Depth - 2
        gsPieceName = "Side Panel"
        DrawText(dpP0, 103)

        ' The panel's hem box takes its depth from HemWidth rather than HemAllowance.
        If (udtSetting.SeamAll > 0) Then

            dpP0.X = ArmscyeTop.X + 0.25 + udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = ArmscyeTop.X + 0.25 + udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = MidBlade2.X - 0.25 - udtSetting.SeamAll
            dpP0.Y = FinLength
            dpP1.X = MidBlade2.X - 0.25 - udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)

            dpP0.X = ArmscyeTop.X + 0.25 + udtSetting.SeamAll
            dpP0.Y = FinLength - udtSetting.HemWidth
            dpP1.X = MidBlade2.X - 0.25 - udtSetting.SeamAll
            dpP1.Y = FinLength - udtSetting.HemWidth
            DrawHemlineSeam(dpP0, dpP1)
            AddSeams(103, colUSSFront, True)
        End If

        ' The panel is set apart with a fixed offset of -12, 0.
        dpP0.X = -12
        dpP0.Y = 0
        SeparatePieces(103, dpP0)
    End Sub
#End Region

End Module
