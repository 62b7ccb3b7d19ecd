' Drafts the bodice pieces of yoked dresses on the active CAD drawing. There is one routine for
' each yoke type: shoulder, armscye, chest, neckline, a decorative princess front and a tuxedo
' front. Each routine first refills the shared module fields from the measurement getters, then
' builds the points, passes the yoke outline to a matching yoke routine, and draws what lies
' outside the yoke: the center line, any remaining armscye, the side seam and the waistline.
' Fronts are drawn on layer 100 with center front at X = 0 and the side toward negative X. Backs
' are drawn on layer 104 with center back at X = -gdBodyWidth and the side toward positive X, so
' back offsets and gather angles take the opposite sign. The back routines read gdFShLth and,
' except for the chest yoke, gdFSideseamLength, which the front routines write, so the matching
' front must be drafted first for the back to follow the front's shoulder and side seam.
Option Strict Off
Option Explicit On

Imports DevExpress.Utils.CommandLine
Imports DevExpress.XtraRichEdit.Model
Imports PLUSCOM24

Module modDressesYoked

    ''' <summary>
    ''' Each routine fills FrontFinLength and BackFinLength by calling GetDressWaistLength at its
    ''' start. YokeDepth is the height of the yoke seam on the center line; each routine derives it
    ''' its own way before passing it on.
    ''' </summary>
    Dim FrontFinLength, YokeDepth As Double
    ''' <summary>
    ''' These points are shared by every routine in the module, so a point such as ShoulderPt holds
    ''' whichever piece was drafted last. FArmDepth and BArmDepth are the front and back underarm
    ''' corners, where the lower armscye arc meets the side seam.
    ''' </summary>
    Dim FArmDepth, BArmDepth, FUDartPoint, ShoulderPt, NeckPt, BNeckPt As Point2d
    ''' <summary>
    ''' UArmMid and LArmMid are the middle points of the upper and lower three-point armscye arcs.
    ''' They are created 0.75 below ShoulderPt and 0.25 below ArmscyeTop before any gather shift
    ''' moves them.
    ''' </summary>
    Dim UArmMid, LArmMid As Point2d
    ''' <summary>
    ''' Only DressTuxedoYoke uses CbWaist, as an intermediate value in deriving its underarm height.
    ''' </summary>
    Dim CbWaist As Double
    ''' <summary>
    ''' FSideWaist and BSideWaist are the bottom ends of the drawn side seams. The two dart points
    ''' are used only by DressDecoFront and by the peplum branch of DressTuxedoYoke.
    ''' </summary>
    Dim FSideWaist, BSideWaist, WaistRightDart, WaistLeftDart As Point2d
    ''' <summary>
    ''' ArmscyeTop is where the upper and lower armscye arcs meet and where the piece's marking is
    ''' placed. MidShlth is set and used only in DressDecoFront.
    ''' </summary>
    Dim ArmscyeTop, MidShlth As Point2d
    Dim BChest As Double
    ''' <summary>
    ''' Scratch points reused for arc middle points, label positions, markings and piece offsets;
    ''' they are reassigned freely within a routine, so read them only right after setting them.
    ''' </summary>
    Dim dpP0, dpP1, dpP2 As Point2d
    ''' <summary>
    ''' Depth is 0.44 of the center back measurement in every routine except the tuxedo draft. It
    ''' sets the underarm height and the Y of most piece labels. LegLength is scratch for a single
    ''' distance at a time.
    ''' </summary>
    Dim FChest, Depth, FWaist, LegLength As Double
    Dim P0 As Point2d
    Dim BackFinLength, FWDart As Double
    ''' <summary>
    ''' dAngle holds the angle INCHtoRAD derives from the gather width; it is reused by each LinePt
    ''' call that spreads the bodice for gathers.
    ''' </summary>
    Dim FHip, BHip, dAngle As Double
    Dim SideBottom As Point2d
    Dim BWaist As Double
    ''' <summary>
    ''' Within this module HemAllowance is assigned only in DressDecoFront, and only to zero; every
    ''' routine passes it to the center front or center back drawing call.
    ''' </summary>
    Dim HemAllowance As Double
    ''' <summary>
    ''' Filled by GetExtensions and passed to DrawAlternateCenterFront or DrawAlternateCenterBack to
    ''' set the center line extension of the piece.
    ''' </summary>
    Dim FExtension, BExtension As Double

    ''' <summary>
    ''' Drafts the bodice front under a yoke whose seam runs from the center front at YokeDepth up
    ''' to the shoulder point. The bodice keeps the shoulder line and full armscye, which are
    ''' widened or turned for yoke gathers.
    ''' </summary>
    Friend Sub DressShoulderYokeFront()

        Try

            ' The getters run first because every point below is built from their results.
            ' GetFrontSideWaist takes the chest, waist and hip values, so it must follow those
            ' three calls.
            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)  'get side waist
            GetFrontDartPoint(FUDartPoint, dpP0)                 'get front dart point 
            CalcNeckline()                                          'get neck circumference
            CalcNeckShoulderPoints()
            ' Example: Cb = 16 gives Depth = 7.04. With Cf = 14 and Armdrop = 1, the underarm
            ' below lands at Y = 14 - 7.04 - 1 = 5.96.
            Depth = udtMeas.Cb * 0.44                    'back armscye at underarm

            With FArmDepth
                .X = -FChest                             'underarm
                .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            End With

            GetExtensions(FExtension, BExtension)
            ' CalcEmpireFrontDarts is given FArmDepth, so the underarm must be placed first.
            ' Blousing is subtracted from FSideWaist only after the dart calculation, which lowers
            ' the side waist end by that amount.
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            With NeckPt                                   'start with neck center
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X                           'Initially shoulder at nominal shoulder level from body
                .Y = gdpFShldPt.Y
            End With

            'set shoulder lane 1/4" above shoulder level
            If udtSetting.ShoulderLength > 0 Then
                ' The shoulder end is raised 0.25 only when a shoulder length is set. Locate then
                ' re-places ShoulderPt from the ShoulderPt–NeckPt pair and the negated
                ' ShoulderLength.
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' gdFShLth is measured from the final neck and shoulder points, so it reflects the
            ' actual drawn shoulder, including when ShoulderLength is zero. The back routines
            ' re-place their shoulder point with this length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            With UArmMid                          'basic .5" back from from shoulder at bottom
                ' UArmMid sits 0.125 toward center front and 0.75 below the shoulder. The back
                ' routines use -0.125 because their side lies toward positive X.
                .X = ShoulderPt.X + 0.125
                .Y = ShoulderPt.Y - 0.75
            End With

            With ArmscyeTop
                ' X starts 0.25 toward center front from UArmMid, then moves toward the side by
                ' FChestWidth. Y is halfway between shoulder and underarm, raised by FChestLevel
                ' and lowered by Armdrop. Example: shoulder Y 13, underarm Y 5.96, FChestLevel 0
                ' and Armdrop 1 give 13 - 3.52 - 1 = 8.48.
                .X = UArmMid.X + 0.25 - udtSetting.FChestWidth
                .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            End With

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            ' Example: Cf 14, FNeckDepth 3 and FYokeDepth 2 put the yoke seam at Y = 9 on center
            ' front.
            YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - udtSetting.FYokeDepth
            ' The yoke routine is called before the gather block below shifts ShoulderPt, so it
            ' receives the shoulder point without any gather shift.
            ShoulderYokeFront(NeckPt, ShoulderPt, YokeDepth)

            Dim midpt, NYoke, CfFin, FYoke As Point2d

            With midpt
                .X = 0
                .Y = udtMeas.Cf - udtSetting.FNeckDepth
            End With

            With CfFin
                .X = 0
                .Y = FrontFinLength - udtSetting.CfExtension
            End With

            With FYoke
                .X = 0
                ' FYoke is the center front end of the yoke seam and the starting point handed to
                ' DrawAlternateCenterFront, so the bodice center line begins at the yoke rather
                ' than at the neck.
                .Y = YokeDepth
            End With

            ' The outline added from here on goes to layer 100, the same number later passed to
            ' AddSeams for the front.
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(FYoke, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            '-----------------------------------------------------------------------------------------
            'moved over from modGenetateFrontBodice

            Select Case udtStyle.WaistFit

                ' WaistFit 3 slides the shoulder, both armscye points and the underarm toward the
                ' side by YokeGathers, a plain horizontal widening. Example: FArmDepth.X = -5 with
                ' YokeGathers 1 becomes -6.
                Case 3                                      'above waist

                    If udtSetting.YokeGathers <> 0 Then     'gathers at neck edge placed at front above waist

                        ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
                        UArmMid.X = UArmMid.X - udtSetting.YokeGathers
                        ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                        FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers

                    End If

                Case Else

                    If udtSetting.YokeGathers <> 0 Then  'gather at shoulder seam placed at front above waist

                        ' For any other waist fit, dAngle comes from the side waist, the underarm
                        ' and the gather width. Each point is then passed to LinePt from
                        ' FSideWaist with its own current distance to FSideWaist and the same
                        ' angle, so all four points are moved by one shared angle from the side
                        ' waist.
                        dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                        LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                        LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)

                        LegLength = LINELENGTH(UArmMid, FSideWaist)
                        LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)

                        LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                        LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                        ' Only the X of ArmscyeTop keeps the LinePt move. Its Y is recomputed with
                        ' the halfway formula from the moved ShoulderPt and from FArmDepth, which
                        ' is not moved until the next step.
                        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

                        LegLength = LINELENGTH(FArmDepth, FSideWaist)
                        LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)

                    End If

            End Select

            ' Style 2 draws the yoke seam as a three-point arc whose middle point is 0.25 in from
            ' center front at yoke level; every other style draws a straight seam.
            Select Case udtStyle.YokeStyle

                Case 2                                       'curved side seam

                    With dpP1
                        .X = -0.25
                        .Y = FYoke.Y
                    End With
                    AddArcBP(ShoulderPt, dpP1, FYoke)

                Case Else                                   'straight side seam
                    AddLineBP(FYoke, ShoulderPt)

            End Select

            ' The armscye is two arcs meeting at ArmscyeTop. Their lengths are stored separately
            ' and summed into gdFArmLength.
            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

            ' LArmMid is rebuilt because the gather step may have moved ArmscyeTop; the copy made
            ' earlier would leave the lower arc's middle point at the old position.
            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            ' Fronts mark ArmscyeTop with a filled rectangle and the back routines use a filled
            ' circle, so the two armscyes can be told apart.
            FilledRectangleMarking(ArmscyeTop)

            AddLineBP(FSideWaist, FArmDepth)
            ' This length is measured after the gather step moved FArmDepth. The back routines
            ' place BArmDepth at this distance from their side waist, so the back side seam
            ' matches the gathered front.
            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

            ' The side waist is published to gdpFSideWaist before EmpireFrontWaistline is called.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            EmpireFrontWaistline()

            ' The label is placed 4 units toward the side from center front, at Y = Depth.
            dpP0.X = -4.0
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            ' Seam allowances are added to layer 100 only when SeamAll is positive; with zero or
            ' less, only the cut lines remain.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception

            ' The method name is read by reflection so GeneralError can report which draft failed.
            ' Nothing in the Finally block removes entities already added, so a partial outline
            ' stays on the drawing.
            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the shoulder yoke, drawn on layer 104. It has no Try block, so
    ''' exceptions reach the caller. It re-places its shoulder and side seam from the front's
    ''' gdFShLth and gdFSideseamLength.
    ''' </summary>
    Friend Sub DressShoulderYokeBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44                    'back armscye 

        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            ' The back underarm uses Cf, like the front, so both underarms start at the same
            ' height. Its X is BChest to the positive side of the center back line.
            .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        End With

        ' The side waist is first lowered by the blousing and re-placed by Locate using
        ' BackFinLength. BArmDepth is then re-placed from it with the front side seam length, and
        ' finally the side waist Y is set to BackFinLength. These calls are order dependent: each
        ' Locate uses the point the previous one produced.
        BSideWaist.Y = -udtSetting.Blousing
        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BackFinLength

        With BNeckPt                                   'start with neck center
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X                           'Initially shoulder at nominal shoulder level from body
            .Y = gdpBShldPt.Y
        End With

        ' The back shoulder point is re-placed from the back neck point using the front shoulder
        ' length gdFShLth, so front and back shoulder seams are sized from the same value.
        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        With UArmMid                          'basic .5" back from from shoulder at bottom
            ' Mirror of the front offsets: the upper arc middle point moves 0.125 away from the
            ' side, and ArmscyeTop moves toward the side by adding BChestWidth.
            .X = ShoulderPt.X - 0.125
            .Y = ShoulderPt.Y - 0.75
        End With

        With ArmscyeTop

            .X = UArmMid.X - 0.25 + udtSetting.BChestWidth
            .Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        End With

        ' Example: Cb 16, BNeckDepth 1 and BYokeDepth 4 put the back yoke seam at Y = 11 on center
        ' back.
        YokeDepth = udtMeas.Cb - udtSetting.BNeckDepth - udtSetting.BYokeDepth
        GetExtensions(FExtension, BExtension)
        ShoulderYokeBack(BNeckPt, ShoulderPt, YokeDepth)

        Dim NYoke, CbExt, CbFin As Point2d

        With NYoke
            .X = -gdBodyWidth
            .Y = YokeDepth
        End With

        With CbFin                                           'center fin point
            .X = -gdBodyWidth
            .Y = BackFinLength - udtSetting.CbExtension
        End With

        With CbExt                                    'center extension point
            .X = -gdBodyWidth
            ' CbExt sits on the center back line at yoke depth. It is the upper end of the bodice
            ' center back and the start handed to DrawAlternateCenterBack.
            .Y = YokeDepth
        End With

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(CbExt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        '-----------------------------------------------------------------------------------------
        'moved over from modGenerateBackBody

        Select Case udtStyle.WaistFit

            Case 3                                      'raised above the waistline

                ' This raised-waist shift runs even when YokeGathers is zero, which leaves X
                ' unchanged. BArmDepth.Y is then reset to the plain underarm height, discarding
                ' the height the side seam Locate gave it.
                ShoulderPt.X = ShoulderPt.X + udtSetting.YokeGathers
                UArmMid.X = UArmMid.X + udtSetting.YokeGathers
                ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            Case Else

                ' The back uses -dAngle because its side lies toward positive X. The points are
                ' otherwise moved the same way as on the front.
                dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                LegLength = LINELENGTH(ShoulderPt, BSideWaist)
                LinePt(BSideWaist, ShoulderPt, LegLength, -dAngle, ShoulderPt)

                LegLength = LINELENGTH(UArmMid, BSideWaist)
                LinePt(BSideWaist, UArmMid, LegLength, -dAngle, UArmMid)

                LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
                LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
                ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

        End Select

        ' Style 2 arcs the yoke seam through a point 0.25 to the side of center back at yoke
        ' level; other styles draw it straight.
        Select Case udtStyle.YokeStyle

            Case 2                                       'curved yoke seam

                With dpP1
                    .X = -(gdBodyWidth - 0.25)
                    .Y = CbExt.Y
                End With

                AddArcBP(ShoulderPt, dpP1, CbExt)

            Case Else                                   'straight yoke seam

                AddLineBP(CbExt, ShoulderPt)

        End Select

        AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
        ' The back armscye arcs are measured the same way as the front, into gdBArmTop, gdBArmBot
        ' and their sum gdBArmLength.
        gdBArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

        With dpP1
            .X = ArmscyeTop.X
            .Y = ArmscyeTop.Y - 0.25
        End With

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        ' The back side waist is published before EmpireBackWaistline runs.
        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        AddLineBP(BSideWaist, BArmDepth)                      'back side seam line

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' GetSeparatePiecesBackOffset overwrites dpP0, which held the label position.
        ' SeparatePieces is given layer 104 and that offset, and its X part is kept in
        ' gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Front setup is the same as for the shoulder yoke, but here the yoke takes the shoulder and
    ''' upper armscye. The yoke seam runs from center front to ArmscyeTop, and only the lower
    ''' armscye arc is drawn on this bodice.
    ''' </summary>
    Friend Sub DressArmscyeYokeFront()

        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)  'get side waist
            GetFrontDartPoint(FUDartPoint, dpP0)                 'get front dart point 
            CalcNeckline()                                          'get neck circumference
            CalcNeckShoulderPoints()
            Depth = udtMeas.Cb * 0.44                    'back armscye at underarm

            With FArmDepth
                .X = -FChest                             'underarm
                .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            End With

            GetExtensions(FExtension, BExtension)
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            With NeckPt                                   'start with neck center
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X                           'Initially shoulder at nominal shoulder level from body
                .Y = gdpFShldPt.Y
            End With

            'set shoulder lane 1/4" above shoulder level
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            With UArmMid                          'basic .5" back from from shoulder at bottom
                .X = ShoulderPt.X + 0.125
                .Y = ShoulderPt.Y - 0.75
            End With

            With ArmscyeTop
                .X = UArmMid.X + 0.25 - udtSetting.FChestWidth
                .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            End With

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            Select Case udtStyle.YokeStyle

                Case 1, 4               'standard, dart
                    ' Styles 1 and 4 put the yoke seam level with ArmscyeTop. Other styles drop it
                    ' by FYokeDepth; for example, ArmscyeTop.Y 8.48 and FYokeDepth 1.5 give 6.98.
                    YokeDepth = ArmscyeTop.Y

                Case Else
                    YokeDepth = ArmscyeTop.Y - udtSetting.FYokeDepth

            End Select

            ' The yoke routine is called before the gather step, so it receives ArmscyeTop and
            ' UArmMid without any gather shift.
            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, YokeDepth)

            Dim midpt, NYoke, CfFin, FYoke As Point2d

            With midpt
                .X = 0
                .Y = udtMeas.Cf - udtSetting.FNeckDepth
            End With

            With CfFin
                .X = 0
                .Y = FrontFinLength - udtSetting.CfExtension
            End With

            With FYoke
                .X = 0
                .Y = YokeDepth
            End With

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(FYoke, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            '-----------------------------------------------------------------------------------------
            'moved over from modGenetateFrontBodice

            Select Case udtStyle.WaistFit

                Case 3                                      'above waist

                    ' Only ArmscyeTop and FArmDepth are moved, because the shoulder and upper
                    ' armscye are not drawn on this piece.
                    ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers

                Case Else

                    dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                    LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                    LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                    ' The Y recalculation uses ShoulderPt, which this routine never moves, so only
                    ' the underarm side of the halfway formula changes.
                    ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)

            End Select

            Select Case udtStyle.YokeStyle      'with armscye

                Case 2                                       'curved side seam

                    With dpP1
                        .X = -0.25
                        .Y = FYoke.Y
                    End With
                    AddArcBP(ArmscyeTop, dpP1, FYoke)

                Case Else                                   'straight side seam
                    AddLineBP(FYoke, ArmscyeTop)

                    ' The dart yoke gets a circle marking 0.5 toward the side from center front,
                    ' on the yoke seam.
                    If udtStyle.YokeStyle = 4 Then              'dart yoke
                        With dpP0
                            .X = FYoke.X - 0.5
                            .Y = FYoke.Y
                        End With
                        CircleMarking(dpP0)
                    End If

            End Select

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' Only the lower arc is measured here. gdFArmTop is not assigned in this routine, so
            ' the total uses the value it already held.
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)
            ' The side seam length is stored after the gather step and before the side seam is
            ' drawn, for the back routines to match.
            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            AddLineBP(FSideWaist, FArmDepth)

            EmpireFrontWaistline()

            dpP0.X = -4.0
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception

            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the armscye yoke. The side seam and shoulder are fitted to the front
    ''' exactly as in the shoulder yoke back, and only the lower armscye is drawn.
    ''' </summary>
    Friend Sub DressArmscyeYokeBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44                    'back armscye 

        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        End With

        BSideWaist.Y = -udtSetting.Blousing
        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BackFinLength

        With BNeckPt                                   'start with neck center
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X                           'Initially shoulder at nominal shoulder level from body
            .Y = gdpBShldPt.Y
        End With

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        With UArmMid                          'basic .5" back from from shoulder at bottom
            .X = ShoulderPt.X - 0.125
            .Y = ShoulderPt.Y - 0.75
        End With

        With ArmscyeTop

            .X = UArmMid.X - 0.25 + udtSetting.BChestWidth
            .Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        End With

        Select Case udtStyle.YokeStyle

            Case 1, 4               'standard, dart
                ' Same rule as the front, using BYokeDepth: styles 1 and 4 put the seam at
                ' ArmscyeTop height, and other styles go lower by BYokeDepth.
                YokeDepth = ArmscyeTop.Y

            Case Else
                YokeDepth = ArmscyeTop.Y - udtSetting.BYokeDepth

        End Select

        GetExtensions(FExtension, BExtension)
        ArmscyeYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)

        Dim CbYoke, CbExt, CbFin As Point2d

        With CbYoke
            .X = -gdBodyWidth
            .Y = YokeDepth
        End With

        With CbFin                                           'center fin point
            .X = -gdBodyWidth
            .Y = BackFinLength - udtSetting.CbExtension
        End With

        With CbExt                                    'center extension point
            .X = -gdBodyWidth
            .Y = YokeDepth
        End With

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(CbExt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        '-----------------------------------------------------------------------------------------
        'moved over from modGenerateBackBody

        Select Case udtStyle.WaistFit

            Case 3                                      'raised above the waistline

                ' The raised-waist shift moves only the points drawn on this piece and then
                ' restores the plain underarm height.
                ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            Case Else

                dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
                LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
                ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

        End Select

        Select Case udtStyle.YokeStyle

            Case 2

                'get arc to hold yoke points and fin point

                With dpP1
                    .X = -(gdBodyWidth - 0.25)
                    .Y = CbExt.Y
                End With

                ' The style 2 arc runs from ArmscyeTop through a point 0.25 to the side of center
                ' back, ending on center back at yoke height.
                AddArcBP(ArmscyeTop, dpP1, CbExt)

            Case Else
                AddLineBP(CbExt, ArmscyeTop)

        End Select

        With dpP1
            .X = ArmscyeTop.X
            .Y = ArmscyeTop.Y - 0.25
        End With

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        ' As on the front, gdBArmTop is not assigned here, so the back armscye total adds only a
        ' newly measured lower arc to the value it already held.
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)

        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        AddLineBP(BSideWaist, BArmDepth)                      'back side seam line

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' The chest yoke ends on the side seam below the underarm, so the yoke carries the whole
    ''' armscye and this routine draws no armscye. The bodice outline is the yoke seam, the side
    ''' seam up to the yoke corner, the center front and the waist.
    ''' </summary>
    Friend Sub DressChestYokeFront()

        Dim FChYoke As Point2d

        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)  'get side waist
            GetFrontDartPoint(FUDartPoint, dpP0)                 'get front dart point 
            CalcNeckline()                                          'get neck circumference
            CalcNeckShoulderPoints()
            Depth = udtMeas.Cb * 0.44                    'back armscye at underarm

            With FArmDepth
                .X = -FChest                             'underarm
                .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            End With

            GetExtensions(FExtension, BExtension)
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            With NeckPt                                   'start with neck center
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X                           'Initially shoulder at nominal shoulder level from body
                .Y = gdpFShldPt.Y
            End With

            'set shoulder lane 1/4" above shoulder level
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            With UArmMid                          'basic .5" back from from shoulder at bottom
                .X = ShoulderPt.X + 0.125
                .Y = ShoulderPt.Y - 0.75
            End With

            With ArmscyeTop
                .X = UArmMid.X + 0.25 - udtSetting.FChestWidth
                .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            End With

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            ' FChYoke, the yoke corner on the side seam, is derived by Locate from FArmDepth,
            ' FSideWaist and FYokeDepth.
            Locate(FArmDepth, FSideWaist, udtSetting.FYokeDepth, FChYoke)

            Dim midpt, NYoke, CfFin, FYoke As Point2d

            With midpt
                .X = 0
                .Y = udtMeas.Cf - udtSetting.FNeckDepth
            End With

            With CfFin
                .X = 0
                .Y = FrontFinLength - udtSetting.CfExtension
            End With

            With FYoke
                .X = 0
                ' The center front end of the seam starts level with the side corner, making a
                ' horizontal seam unless a style lowers it.
                .Y = FChYoke.Y
            End With

            ChestYokeFront(ShoulderPt, FChYoke, ArmscyeTop, UArmMid, LArmMid, FArmDepth)
            ' The gather width is added to the side corner only after ChestYokeFront has received
            ' FChYoke. For example, X = -6 with YokeGathers 1 becomes -7, widening the bodice at
            ' the seam.
            FChYoke.X = FChYoke.X - udtSetting.YokeGathers

            Select Case udtStyle.YokeStyle

                Case 2, 3

                    FYoke.X = 0
                    ' Styles 2 and 3 drop the center front end by FYokeDepth below the side
                    ' corner, slanting or curving the seam. For example, a corner at Y 4 with
                    ' FYokeDepth 1.5 puts the center front end at 2.5.
                    FYoke.Y = FChYoke.Y - udtSetting.FYokeDepth

            End Select

            DrawAlternateCenterFront(FYoke, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            'now do the front half of the yoke 

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'get arc to hold FCh yoke point and fin point

            Select Case udtStyle.YokeStyle

                Case 2

                    With dpP1
                        .X = -0.25
                        .Y = FYoke.Y
                    End With

                    ' Style 2 arcs from the side corner through a point 0.25 in from center front
                    ' to FYoke; other styles use a straight line.
                    AddArcBP(FChYoke, dpP1, FYoke)

                Case Else
                    AddLineBP(FYoke, FChYoke)

            End Select

            'now do the waist side seam line

            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

            ' The side waist is published here. The stored side seam length still spans side waist
            ' to underarm, even though the drawn side seam stops at FChYoke.
            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y
            ' The bodice side seam ends at the yoke corner, because the part above belongs to the
            ' yoke.
            AddLineBP(FSideWaist, FChYoke)

            EmpireFrontWaistline()

            dpP0.X = -4.0
            ' The label is placed 1 unit below FYoke rather than at Depth, keeping it under the
            ' yoke seam.
            dpP0.Y = FYoke.Y - 1.0
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception

            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the chest yoke. Unlike the other back routines, it neither applies
    ''' blousing nor re-places BArmDepth from the front side seam length, so BSideWaist and
    ''' BArmDepth stay where the getters and the underarm formula put them.
    ''' </summary>
    Friend Sub DressChestYokeBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44                    'back armscye 

        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        End With

        With BNeckPt                                   'start with neck center
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X                           'Initially shoulder at nominal shoulder level from body
            .Y = gdpBShldPt.Y
        End With

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        With UArmMid                          'basic .5" back from from shoulder at bottom
            .X = ShoulderPt.X - 0.125
            .Y = ShoulderPt.Y - 0.75
        End With

        With ArmscyeTop

            .X = UArmMid.X - 0.25 + udtSetting.BChestWidth
            .Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        End With

        GetExtensions(FExtension, BExtension)

        Dim CbChYoke, CbYoke, CbExt, CbFin As Point2d

        ' CbChYoke, the back yoke corner on the side seam, is derived by Locate from BArmDepth,
        ' BSideWaist and BYokeDepth.
        Locate(BArmDepth, BSideWaist, udtSetting.BYokeDepth, CbChYoke)

        With CbYoke
            .X = -gdBodyWidth
            .Y = YokeDepth
        End With

        With CbFin                                           'center fin point
            .X = -gdBodyWidth
            .Y = BackFinLength - udtSetting.CbExtension
        End With

        With CbExt                                    'center extension point
            .X = -gdBodyWidth
            ' CbExt starts level with the side corner, giving a horizontal back yoke seam unless a
            ' style lowers it.
            .Y = CbChYoke.Y
        End With

        ChestYokeBack(BNeckPt, ShoulderPt, CbChYoke, UArmMid, ArmscyeTop, BArmDepth)
        ' The back gather width is added, toward positive X, only after ChestYokeBack has received
        ' the corner point.
        CbChYoke.X = CbChYoke.X + udtSetting.YokeGathers

        Select Case udtStyle.YokeStyle

            Case 2, 3
                CbExt.X = -gdBodyWidth
                ' Styles 2 and 3 drop the center back end by BYokeDepth, as on the front.
                CbExt.Y = CbChYoke.Y - udtSetting.BYokeDepth

        End Select

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(CbExt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        Select Case udtStyle.YokeStyle

            ' Style 3 and the default branch draw the same straight seam; they differ only in
            ' whether CbExt was lowered above. Style 2 uses an arc through a point 0.25 from
            ' center back.
            Case 3
                AddLineBP(CbExt, CbChYoke)

            Case 2

                'get arc to hold yoke points and fin point
                With dpP1
                    .X = -(gdBodyWidth - 0.25)
                    .Y = CbExt.Y
                End With

                AddArcBP(CbExt, dpP1, CbChYoke)

            Case Else

                With dpP0
                    .X = -gdBodyWidth
                    .Y = CbChYoke.Y
                End With

                AddLineBP(CbExt, CbChYoke)

        End Select

        'now do the waist side seam line

        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y
        ' The back side seam ends at the yoke corner, matching the front.
        AddLineBP(BSideWaist, CbChYoke)

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 2.0)
        ' The back label is placed 2 units in from center back and 1 unit below the center back
        ' end of the yoke seam.
        dpP0.Y = CbExt.Y - 1.0
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Cuts the front into three pieces: an upper front on layer 101, a center front on layer 100
    ''' and a side front on layer 102. The right dart leg and the princess line meet at FUDart. This
    ''' routine also draws the back neckline and center back on layer 104, and adds a front belt for
    ''' peplum or belted styles.
    ''' </summary>
    Friend Sub DressDecoFront()

        Dim midpt, NYoke, CfFin, FYoke, FUDart, FLDart, CfUFin, CfLYoke As Point2d

        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)  'get side waist

            GetFrontDartPoint(FUDartPoint, dpP0)                 'get front dart point 

            CalcNeckline()                                          'get neck circumference
            CalcNeckShoulderPoints()
            Depth = udtMeas.Cb * 0.44                    'back armscye at underarm

            With FArmDepth
                .X = -FChest                             'underarm
                .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            End With

            ' With no seam allowance, HemAllowance is zeroed before CfFin is set from it below.
            If udtSetting.SeamAll = 0 Then HemAllowance = 0
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            ' The back neckline and center back are drawn from this front routine. The center back
            ' call comes after GetEmpireFinLength, while the neckline call comes before it.
            DrawBackNeckline(BackFinLength, 104, colUBack)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            DrawCenterBack(BackFinLength, HemAllowance, BExtension, 104, colUBack)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing


            ' The empire dart ends are copied from the shared globals after CalcEmpireFrontDarts
            ' has run; they anchor both dart legs drawn below.
            With WaistRightDart
                .X = gdpEmpireFRDart.X
                .Y = gdpEmpireFRDart.Y
            End With

            With WaistLeftDart
                .X = gdpEmpireFLDart.X
                .Y = gdpEmpireFLDart.Y
            End With

            With NeckPt                                   'start with neck center
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X                           'Initially shoulder at nominal shoulder level from body
                .Y = gdpFShldPt.Y
            End With

            'set shoulder lane 1/4" above shoulder level
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            With UArmMid                          'basic .5" back from from shoulder at bottom
                .X = ShoulderPt.X + 0.125
                .Y = ShoulderPt.Y - 0.75
            End With

            With ArmscyeTop
                .X = UArmMid.X + 0.25 - udtSetting.FChestWidth
                .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            End With

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            ' DecoYokeFront receives only the neck and shoulder points. It runs before YokeDepth
            ' is set, and its depth is fixed 5 units below the front neck. Example: Cf 14 and
            ' FNeckDepth 3 give YokeDepth = 6.
            DecoYokeFront(NeckPt, ShoulderPt)
            YokeDepth = udtMeas.Cf - udtSetting.FNeckDepth - 5.0


            'set up the front darted yoke entities
            With midpt
                .X = 0
                .Y = udtMeas.Cf - udtSetting.FNeckDepth
            End With

            With CfFin
                .X = 0
                .Y = FrontFinLength - udtSetting.CfExtension - HemAllowance
            End With

            With FYoke
                .X = 0
                .Y = YokeDepth
            End With

            With CfUFin
                .X = -2.0
                ' CfUFin is the upper front's corner, 2 units toward the side and 2 units above
                ' YokeDepth; with YokeDepth 6 it is at (-2, 8).
                .Y = YokeDepth + 2.0
            End With

            'draw shoulder
            gActiveCAD.SetLayer(-1, 101)
            ' The upper front piece goes on layer 101 with its own color, so AddSeams and
            ' SeparatePieces can address it separately.
            gActiveCAD.SetColor(-1, colUCFront)

            ' MidShlth is obtained from LocateMid on NeckPt and ShoulderPt. The upper front's top
            ' edge runs from CfUFin to MidShlth and then along the shoulder to ShoulderPt.
            LocateMid(NeckPt, ShoulderPt, MidShlth)
            AddLineBP(CfUFin, MidShlth)
            AddLineBP(MidShlth, ShoulderPt)

            'draw arm scye
            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)

            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
            ' CfLYoke is placed from FArmDepth toward FSideWaist at half the side seam length. It
            ' closes the upper front and starts the princess line of the side front.
            Locate(FArmDepth, FSideWaist, gdFSideseamLength / 2, CfLYoke)

            AddLineBP(CfUFin, CfLYoke)
            AddLineBP(FArmDepth, CfLYoke)


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' FUDart comes from FindInt, given the right dart leg (WaistRightDart to FUDartPoint)
            ' and the CfUFin–CfLYoke edge. It is a corner of both the center front and side front
            ' pieces.
            FindInt(WaistRightDart, FUDartPoint, CfUFin, CfLYoke, FUDart)

            DrawMarkings(FYoke, CfFin)

            ' The center front piece runs from FYoke up to CfUFin, along the upper front edge to
            ' FUDart, and down the right dart leg to the waist.
            AddLineBP(FYoke, CfUFin)
            AddLineBP(CfUFin, FUDart)
            AddLineBP(FUDart, FUDartPoint)
            AddLineBP(WaistRightDart, FUDartPoint)

            'split the right waist dart to build a princess seam with the back 

            gActiveCAD.SetLayer(-1, 102)
            ' FUDart to FUDartPoint is drawn again on layer 102, so both the center front and the
            ' side front own that edge. The left dart leg and the princess line form the rest of
            ' the side front.
            gActiveCAD.SetColor(-1, colUSFront)

            AddLineBP(FUDart, FUDartPoint)                          'draw left waist dart legs
            AddLineBP(WaistLeftDart, FUDartPoint)

            AddLineBP(CfLYoke, FUDart)                          'draw princess line to lower yoke
            AddLineBP(FSideWaist, CfLYoke)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            ' The side waist is published before the princess waistline is drawn.
            EmpirePrincessFrontWaistline()

            ' Each of the three pieces gets its own label: the front label goes beside FUDart, and
            ' the upper and side front labels are set in from the underarm.
            dpP0.X = FUDart.X + 1.0
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FUDart.Y + 1.0
            gsPieceName = "Upper Front"

            DrawText(dpP0, 101)

            dpP0.X = FArmDepth.X + 2
            dpP0.Y = CfLYoke.Y - 1.0
            gsPieceName = "Side Front"

            DrawText(dpP0, 102)

            ' Seam allowances are added to all three front layers only when SeamAll is positive.
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(101, colUCFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(102, colUSFront, True)
            End If

            ' The upper front is moved by a fixed (-4, 4) and the side front by the offset
            ' GetSeparatePiecesFrontOffset returns; the center front layer is left in place.
            dpP0.X = -4
            dpP0.Y = 4
            SeparatePieces(101, dpP0)

            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)

            ' A front belt is added for the peplum length or when the style is already belted.
            If (udtStyle.ULength = 2 Or udtStyle.BeltedFront) Then BeltFront()

        Catch ex As Exception

            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' The neckline yoke seam is horizontal at the front neck depth, so the yoke carries the
    ''' shoulder and upper armscye. The bodice draws a straight seam from center front to
    ''' ArmscyeTop, then the lower armscye.
    ''' </summary>
    Friend Sub DressNecklineYokeFront()

        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)  'get side waist
            GetFrontDartPoint(FUDartPoint, dpP0)                 'get front dart point 
            CalcNeckline()                                          'get neck circumference
            CalcNeckShoulderPoints()
            Depth = udtMeas.Cb * 0.44                    'back armscye at underarm

            With FArmDepth
                .X = -FChest                             'underarm
                .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
            End With

            GetExtensions(FExtension, BExtension)
            CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
            GetEmpireFinLength(FrontFinLength, BackFinLength)
            FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing

            With NeckPt                                   'start with neck center
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X                           'Initially shoulder at nominal shoulder level from body
                .Y = gdpFShldPt.Y
            End With

            'set shoulder lane 1/4" above shoulder level
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            With UArmMid                          'basic .5" back from from shoulder at bottom
                .X = ShoulderPt.X + 0.125
                .Y = ShoulderPt.Y - 0.75
            End With

            With ArmscyeTop
                .X = UArmMid.X + 0.25 - udtSetting.FChestWidth
                .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop
            End With

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With


            Dim FXoke, NYoke, CfFin, FYoke, FChYoke, FUDart As Point2d

            With FXoke
                .X = 0
                ' FXoke.Y is the yoke seam height, Cf - FNeckDepth. For example, Cf 14 and
                ' FNeckDepth 3 give Y = 11, and FYoke copies it onto the center front line.
                .Y = udtMeas.Cf - udtSetting.FNeckDepth
            End With

            With CfFin
                .X = 0
                .Y = FrontFinLength - udtSetting.CfExtension
            End With

            With FYoke
                .X = 0
                .Y = FXoke.Y
            End With

            ' NecklineYokeFront receives only the seam's Y and the shoulder and armscye points,
            ' before the gather step moves ArmscyeTop.
            NecklineYokeFront(ShoulderPt, ArmscyeTop, UArmMid, FXoke.Y)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(FYoke, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            '-----------------------------------------------------------------------------------------
            'moved over from modGenetateFrontBodice

            Select Case udtStyle.WaistFit

                Case 3                                      'above waist

                    ' Only ArmscyeTop and the underarm move for raised-waist gathers, because the
                    ' shoulder is not drawn on this piece.
                    ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                    FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers

                Case Else

                    dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                    LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                    LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                    ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel - udtSetting.Armdrop

                    LegLength = LINELENGTH(FArmDepth, FSideWaist)
                    LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)

            End Select

            ' The yoke seam is always straight here, with no YokeStyle choice.
            AddLineBP(FYoke, ArmscyeTop)

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            ' As in the armscye yoke, only the lower arc is measured, and gdFArmTop keeps the
            ' value it already held.
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)
            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            AddLineBP(FSideWaist, FArmDepth)

            EmpireFrontWaistline()

            dpP0.X = -4.0
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As Exception

            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        Finally

        End Try

    End Sub

    ''' <summary>
    ''' Back counterpart of the neckline yoke. The side seam and shoulder are fitted to the front as
    ''' in the shoulder yoke back, and the seam sits at the back neck depth.
    ''' </summary>
    Friend Sub DressNecklineYokeBack()

        GetDressWaistLength(FrontFinLength, BackFinLength)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)
        Depth = udtMeas.Cb * 0.44                    'back armscye 

        With BArmDepth
            .X = -(gdBodyWidth - BChest)
            .Y = udtMeas.Cf - Depth - udtSetting.Armdrop
        End With

        BSideWaist.Y = -udtSetting.Blousing
        Locate(BSideWaist, BArmDepth, BackFinLength, BSideWaist)
        Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        BSideWaist.Y = BackFinLength

        With BNeckPt                                   'start with neck center
            .X = gdpBNeckPt.X
            .Y = gdpBNeckPt.Y
        End With

        With ShoulderPt
            .X = gdpBShldPt.X                           'Initially shoulder at nominal shoulder level from body
            .Y = gdpBShldPt.Y
        End With

        Locate(BNeckPt, ShoulderPt, gdFShLth, ShoulderPt)

        With UArmMid                          'basic .5" back from from shoulder at bottom
            .X = ShoulderPt.X - 0.125
            .Y = ShoulderPt.Y - 0.75
        End With

        With ArmscyeTop

            .X = UArmMid.X - 0.25 + udtSetting.BChestWidth
            .Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        End With

        Dim CbXoke, CbYoke, CbExt, CbFin As Point2d

        With CbXoke
            .X = -gdBodyWidth
            ' Example: Cb 16 and BNeckDepth 1 put the back neckline yoke seam at Y = 15 on center
            ' back.
            .Y = udtMeas.Cb - udtSetting.BNeckDepth
        End With

        With CbFin                                           'center fin point
            .X = -gdBodyWidth
            .Y = BackFinLength - udtSetting.CbExtension
        End With

        With CbExt                                    'center extension point
            .X = -gdBodyWidth
            .Y = CbXoke.Y
        End With

        GetExtensions(FExtension, BExtension)
        NecklineYokeBack(BNeckPt, ShoulderPt, UArmMid, ArmscyeTop, CbXoke.Y)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        DrawAlternateCenterBack(CbExt, BackFinLength, HemAllowance, BExtension, 104, colUBack)

        '-----------------------------------------------------------------------------------------
        'moved over from modGenerateBackBody

        Select Case udtStyle.WaistFit

            Case 3                                      'raised above the waistline

                ArmscyeTop.X = ArmscyeTop.X + udtSetting.YokeGathers
                BArmDepth.X = BArmDepth.X + udtSetting.YokeGathers
                ' The raised-waist branch resets BArmDepth.Y to the plain underarm height after
                ' the X shift, as in the other backs.
                BArmDepth.Y = udtMeas.Cf - Depth - udtSetting.Armdrop

            Case Else

                dAngle = INCHtoRAD(BSideWaist, BArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                LegLength = LINELENGTH(ArmscyeTop, BSideWaist)
                LinePt(BSideWaist, ArmscyeTop, LegLength, -dAngle, ArmscyeTop)
                ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop

                LegLength = LINELENGTH(BArmDepth, BSideWaist)
                LinePt(BSideWaist, BArmDepth, LegLength, -dAngle, BArmDepth)

        End Select

        ' A straight back seam runs from center back to ArmscyeTop; this draft has no curved
        ' style.
        AddLineBP(CbExt, ArmscyeTop)

        With dpP1
            .X = ArmscyeTop.X
            .Y = ArmscyeTop.Y - 0.25
        End With

        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot

        FilledCircleMarking(ArmscyeTop)


        gdpBSideWaist.X = BSideWaist.X
        gdpBSideWaist.Y = BSideWaist.Y

        AddLineBP(BSideWaist, BArmDepth)                      'back side seam line

        EmpireBackWaistline()

        dpP0.X = -(gdBodyWidth - 2.0)
        dpP0.Y = Depth
        gsPieceName = "Back"

        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub
    ''' <summary>
    ''' Front-only tuxedo yoke draft with its own underarm math. For the peplum length it replaces
    ''' the empire darts with dart legs and a side waist at the fin length, and adds a front belt.
    ''' It writes udtStyle.BeltedFront, so that style setting stays changed after the call.
    ''' </summary>
    Friend Sub DressTuxedoYoke()

        Dim ShoulderDart As Point2d

        Try

            GetDressWaistLength(FrontFinLength, BackFinLength)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()                                          'get neck circumference
            CalcNeckShoulderPoints()
            ' Example: Cf 15 gives a bust level of 10. With Cb 16, CbWaist = 10 + 1 - 8 = 3, and
            ' Depth becomes 10 - (3 - 0.375) = 7.375.
            Depth = udtMeas.Cf / 3 * 2                   ' bust level here

            CbWaist = Depth + 1.0 - udtMeas.Cb / 2               'center back waistline
            Depth = Depth - (CbWaist - 0.375)

            With dpP0                                   'underarm
                .X = -FChest
                .Y = Depth
            End With

            With dpP1
                .X = -FHip
                .Y = FrontFinLength
            End With

            ' The underarm is derived by Locate from the point at chest width and Depth toward the
            ' hip point at the fin length, using Armdrop. This is the only place Armdrop enters
            ' this draft.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)

            Select Case udtStyle.ULength
                Case 2 'peplum

                    udtStyle.BeltedFront = True
                    FSideWaist.X = -(FHip - 0.75)
                    FSideWaist.Y = 0
                    ' In the peplum branch the dart legs straddle FUDartPoint.X by half the dart
                    ' width. For example, FWDart 2 puts them 1 unit to each side.
                    FWDart = GetFrontDartWidth(FWaist, FHip)
                    WaistLeftDart.X = FUDartPoint.X - FWDart / 2
                    WaistLeftDart.Y = 0
                    WaistRightDart.X = FUDartPoint.X + FWDart / 2
                    WaistRightDart.Y = 0

                    ' Each dart end and the side waist are re-placed by Locate toward their upper
                    ' point using FrontFinLength, then their Y is set to FrontFinLength so all
                    ' three end on the same level.
                    Locate(WaistRightDart, FUDartPoint, FrontFinLength, WaistRightDart)
                    Locate(WaistLeftDart, FUDartPoint, FrontFinLength, WaistLeftDart)

                    Locate(FSideWaist, FArmDepth, FrontFinLength, FSideWaist)
                    FSideWaist.Y = FrontFinLength
                    WaistRightDart.Y = FrontFinLength
                    WaistLeftDart.Y = FrontFinLength

                Case Else

                    ' Without a peplum, the belt flag is cleared and the empire darts and blousing
                    ' are applied as in the other fronts.
                    udtStyle.BeltedFront = False
                    CalcEmpireFrontDarts(FArmDepth, FUDartPoint, FrontFinLength, FWaist, FHip, FSideWaist)
                    GetEmpireFinLength(FrontFinLength, BackFinLength)
                    FSideWaist.Y = FSideWaist.Y - udtSetting.Blousing
            End Select

            With NeckPt                                   'start with neck center
                .X = gdpFNeckPt.X
                .Y = gdpFNeckPt.Y
            End With

            With ShoulderPt
                .X = gdpFShldPt.X                           'Initially shoulder at nominal shoulder level from body
                .Y = gdpFShldPt.Y
            End With

            'set shoulder lane 1/4" above shoulder level
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)

            LegLength = gdFShLth / 2 + udtSetting.ShoulderDartPos
            ' ShoulderDart lies along the shoulder from NeckPt. For example, gdFShLth 5 and
            ' ShoulderDartPos 0.5 give a distance of 3. The yoke takes the neck side of the
            ' shoulder, and the bodice keeps the part from ShoulderDart out to ShoulderPt.
            Locate(NeckPt, ShoulderPt, LegLength, ShoulderDart)

            With UArmMid                          'basic .5" back from from shoulder at bottom
                .X = ShoulderPt.X + 0.125
                .Y = ShoulderPt.Y - 0.75
            End With

            With ArmscyeTop
                .X = UArmMid.X + 0.25 - udtSetting.FChestWidth
                ' Unlike the other drafts, Armdrop is not subtracted here, because it already
                ' shaped FArmDepth.
                .Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            End With

            With LArmMid
                .X = ArmscyeTop.X
                .Y = ArmscyeTop.Y - 0.25
            End With

            ' FYokeDepth is used directly as the seam's Y, not as an offset below the neck.
            YokeDepth = udtSetting.FYokeDepth

            TuxedoYokeFront(NeckPt, ShoulderDart, YokeDepth)

            Dim midpt, NYoke, CfFin, FYoke As Point2d

            With midpt
                .X = 0
                .Y = udtMeas.Cf - udtSetting.FNeckDepth
            End With

            With CfFin
                .X = 0
                .Y = FrontFinLength - udtSetting.CfExtension
            End With

            With FYoke
                .X = 0
                .Y = YokeDepth
            End With

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            DrawAlternateCenterFront(FYoke, FrontFinLength, FExtension, HemAllowance, 100, colUFront)

            '-----------------------------------------------------------------------------------------
            'moved over from modGenetateFrontBodice

            Select Case udtStyle.WaistFit

                Case 3                                      'above waist

                    If udtSetting.YokeGathers <> 0 Then     'gathers at neck edge placed at front above waist

                        ShoulderPt.X = ShoulderPt.X - udtSetting.YokeGathers
                        UArmMid.X = UArmMid.X - udtSetting.YokeGathers
                        ArmscyeTop.X = ArmscyeTop.X - udtSetting.YokeGathers
                        FArmDepth.X = FArmDepth.X - udtSetting.YokeGathers

                    End If


                Case Else

                    If udtSetting.YokeGathers <> 0 Then  'gather at shoulder seam placed at front above waist

                        dAngle = INCHtoRAD(FSideWaist, FArmDepth, udtSetting.YokeGathers)                 'angle for gathers

                        LegLength = LINELENGTH(ShoulderPt, FSideWaist)
                        LinePt(FSideWaist, ShoulderPt, LegLength, dAngle, ShoulderPt)

                        LegLength = LINELENGTH(UArmMid, FSideWaist)
                        LinePt(FSideWaist, UArmMid, LegLength, dAngle, UArmMid)

                        LegLength = LINELENGTH(ArmscyeTop, FSideWaist)
                        LinePt(FSideWaist, ArmscyeTop, LegLength, dAngle, ArmscyeTop)
                        ' As in the other drafts, the Y of ArmscyeTop is recomputed after the
                        ' gather move, here without Armdrop.
                        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel

                        LegLength = LINELENGTH(FArmDepth, FSideWaist)
                        LinePt(FSideWaist, FArmDepth, LegLength, dAngle, FArmDepth)

                    End If

            End Select

            ' This shoulder segment is the only part of the shoulder line on the bodice.
            AddLineBP(ShoulderPt, ShoulderDart)

            Select Case udtStyle.YokeStyle

                Case 2                                       'curved side seam

                    With dpP0
                        ' Style 2 builds a corner point P0 along the line from dpP0 toward
                        ' ShoulderDart, at the distance from dpP0 to center front, then arcs from
                        ' center front through a point 0.25 in to P0. Example: ShoulderDart.X -4
                        ' puts dpP0 at X -3 with a distance of 3.
                        .X = ShoulderDart.X + 1.0
                        .Y = YokeDepth
                    End With

                    With dpP1
                        .X = 0                              'CF
                        .Y = YokeDepth
                    End With

                    LegLength = LINELENGTH(dpP0, dpP1)
                    Locate(dpP0, ShoulderDart, LegLength, P0)

                    AddLineBP(P0, ShoulderDart)

                    With dpP2
                        .X = -0.25
                        .Y = YokeDepth
                    End With

                    AddArcBP(dpP1, dpP2, P0)

                Case 3                                      'curved side seam

                    ' Style 3 runs a single straight seam from center front at yoke depth to
                    ' ShoulderDart.
                    With dpP0
                        .X = 0
                        .Y = YokeDepth
                    End With
                    AddLineBP(dpP0, ShoulderDart)

                Case Else                                   'straight side seam

                    ' The default style draws two straight segments meeting at dpP0: up to
                    ' ShoulderDart, and across to center front.
                    With dpP0
                        .X = ShoulderDart.X + 1.0
                        .Y = YokeDepth
                    End With

                    With dpP1
                        .X = 0
                        .Y = YokeDepth
                    End With

                    AddLineBP(dpP0, ShoulderDart)
                    AddLineBP(dpP0, dpP1)

            End Select

            dpP0.X = 0
            dpP0.Y = FArmDepth.Y

            AddArcBP(ShoulderPt, UArmMid, ArmscyeTop)
            gdFArmTop = LENGTHOFARC(ShoulderPt, UArmMid, ArmscyeTop)

            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25

            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot

            FilledRectangleMarking(ArmscyeTop)
            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)

            ' For a raised waist the side waist takes the underarm X, making the drawn side seam
            ' vertical. The stored side seam length was measured before this change.
            If udtStyle.WaistFit = 3 Then FSideWaist.X = FArmDepth.X

            gdpFSideWaist.X = FSideWaist.X
            gdpFSideWaist.Y = FSideWaist.Y

            AddLineBP(FSideWaist, FArmDepth)

            Select Case udtStyle.ULength

                Case 2                                  ' peplum

                    ' The peplum waist is a straight line from center front to the side waist at
                    ' fin length, optionally with darts.
                    With dpP0
                        .X = 0
                        .Y = FSideWaist.Y
                    End With

                    AddLineBP(dpP0, FSideWaist)

                    If udtStyle.NumFTorsoDarts > 0 Then
                        ' With darts, the empire waist length is taken from the line only when
                        ' belted, and gdFWaistLength is the full front waist.
                        PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                        If udtStyle.BeltedFront Then gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                        gdFWaistLength = FWaist

                    Else
                        ' Without darts, the empire length is the line itself, and the waist
                        ' length is either the full front waist or that line, depending on the
                        ' belt flag.
                        gdEmpireFWaistLength = LINELENGTH(dpP0, FSideWaist)
                        If udtStyle.BeltedFront Then
                            gdFWaistLength = FWaist
                        Else
                            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
                        End If
                    End If

                    ' gdFStWaistLen copies whichever front waist length was chosen.
                    gdFStWaistLen = gdFWaistLength
                Case Else
                    EmpireFrontWaistline()

            End Select

            dpP0.X = FArmDepth.X + 3.0
            dpP0.Y = Depth
            gsPieceName = "Front"

            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            ' After seams, the peplum length forces the belted flag and the full front waist
            ' length again before BeltFront runs. Any other length clears the flag, so the style
            ' setting always ends matching ULength.
            If udtStyle.ULength = 2 Then                    'belted peplum, add front waistband
                udtStyle.BeltedFront = True
                gdFWaistLength = FWaist
                gdFStWaistLen = gdFWaistLength
                BeltFront()
            Else
                udtStyle.BeltedFront = False
            End If

        Catch ex As Exception
            ' Failures are reported through GeneralError under this method's name, and whatever
            ' was already drawn stays on the drawing.
            Dim sMethod As String
            sMethod = System.Reflection.MethodBase.GetCurrentMethod.Name
            GeneralError(sMethod, ex)
        Finally

        End Try

    End Sub

End Module
