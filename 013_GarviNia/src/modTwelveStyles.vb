' Drafts gown, bliaut, corsage, corset and hip girdle pattern pieces as lines, arcs, markings and
' text on CAD layers: 100 for fronts, 104 for backs, 119 for separately cut sleeves and 108 for
' the girdle. Front and back share one coordinate frame: hems sit at negative Y given by negated
' finished lengths, fronts run from the centre front at X = 0 toward negative X, and backs run
' from the centre back at X = -gdBodyWidth toward the side seam. Points and lengths live in
' module-level fields and globals that persist between calls, so most back routines read what
' their matching front left behind (shoulder length, wrist point, side-seam length, ShoulderPt,
' BackFinLength) and the front must be drafted first. Each routine sets layer and colour, draws
' the outline, labels it through gsPieceName and adds seam allowance when udtSetting.SeamAll is
' positive. The back routines then shift their layer with SeparatePieces and copy that shift into
' gdBackXOffset.
Option Strict Off
Option Explicit On
Module modTwelveStyles
    ''' <summary>
    ''' Top ends of the centre-front and centre-back lines in the corset routines; each one sits 1
    ''' above or 1 below the armhole depth level.
    ''' </summary>
    Private CfNeckPt As Point2d
    Private CbNeckPt As Point2d

    ''' <summary>
    ''' These five points are passed only to CalcSheathSideBustDartKnits in CorsageFront; nothing
    ''' else in this module reads them.
    ''' </summary>
    Private SideDartCenter As Point2d 'BIAS CUT
    Private SideDartPt As Point2d 'BIAS CUT
    Private FUDartPoint As Point2d 'BIAS CUT
    Private SideBottom As Point2d 'BIAS CUT
    Private SideTop As Point2d 'BIAS CUT
    ''' <summary>
    ''' Back armhole depth corner; in the back routines it is the top of the side seam, measured
    ''' from the centre back at -gdBodyWidth.
    ''' </summary>
    Private BArmDepth As Point2d
    Private CfHem As Point2d
    Private CbHem As Point2d
    Private FSideHem As Point2d
    Private BSideHem As Point2d

    ''' <summary>
    ''' Set by TwelveMidBliautFront1 and TwelveMidBliautFront3 as the NeckPt-to-FShldArmPt length
    ''' and read by their back routines to place BArmDepth.X, so it is zero until one of those
    ''' fronts has run.
    ''' </summary>
    Private dShoulderLength As Double
    Private FArmDepth As Point2d
    ''' <summary>
    ''' Filled by BustCupAdjustment in CorsageFront and BliautCorsetFront; the other fronts hand
    ''' DrawNecklineFront whatever value it already holds, which is zero until one of those two has
    ''' run.
    ''' </summary>
    Private BustAdj As Double
    Private ArmscyeTop As Point2d
    Private ArmscyeBottom As Point2d
    Private ShoulderLeft As Point2d
    Private ShoulderRight As Point2d
    ''' <summary>
    ''' NeckPt and ShoulderPt are copied from the gdp globals after the neckline is drawn; several
    ''' routines then move ShoulderPt out along the shoulder line, and TwelveLateGownBack reads
    ''' ShoulderPt.Y before reloading it.
    ''' </summary>
    Private NeckPt As Point2d
    Private ShoulderPt As Point2d
    ''' <summary>
    ''' Corner at the side X (FArmDepth.X, or BArmDepth.X on the gown back) level with TopWristPt;
    ''' the shoulder and sleeve-top line runs to it from NeckPt.
    ''' </summary>
    Private FShldArmPt As Point2d
    Private LArmMid As Point2d
    Private UarmMid As Point2d
    Private FSideWaist As Point2d
    Private BSideWaist As Point2d
    ''' <summary>
    ''' Filled by the fronts; TwelveMidBliautBack1 and TwelveMidBliautBack3 use its Y without
    ''' recomputing it.
    ''' </summary>
    Private TopWristPt As Point2d
    Private BottomWristPt As Point2d
    ''' <summary>
    ''' Finished lengths are held as negative Y values, so a FinLength of 40 gives a hem line at Y =
    ''' -40; the two side lengths are filled only by GetSkirtFinLength and are not read here.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    Private SideFrontFinLength As Double
    Private SideBackFinLength As Double
    ''' <summary>
    ''' Scratch points reused for arc middle points, marking ends, text anchors and layer offsets;
    ''' their values carry no meaning from one step to the next.
    ''' </summary>
    Private dpP0 As Point2d
    Private dpP1 As Point2d
    Private dpP2 As Point2d
    ''' <summary>
    ''' Flare angle returned by INCHtoRAD from the HemFlare inch amount; fronts rotate the hem
    ''' corner by -dAngle and backs by +dAngle.
    ''' </summary>
    Private dAngle As Double
    Private FChest As Double
    Private BChest As Double
    ''' <summary>
    ''' Means different things per routine: a Y level below the shoulder in the gowns, a plain
    ''' length (Bicep + 2) / 2 in the bliauts 1 and 3, and half of Cb in the corsage.
    ''' </summary>
    Private Depth As Double
    Private FHip As Double
    Private BHip As Double
    Private FWaist As Double
    Private BWaist As Double
    ''' <summary>
    ''' Scratch points: P0 is the sleeve underarm end or a marking point, P1 the back corner level
    ''' with the front wrist.
    ''' </summary>
    Private P0 As Point2d
    Private P1 As Point2d
    ''' <summary>
    ''' Side seam length kept while the hem corner is rotated for flare or relocated toward the
    ''' sleeve cuff, so only its direction changes.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>
    ''' Drafts the early gown front on layer 100: a shoulder line from the neck to a corner above
    ''' the side, a side seam from armhole depth through the waist to a curved hem, and then a
    ''' sleeve chosen by DolmanSleeveStyle. It sets gdFShLth and gdFSideseamLength, which
    ''' TwelveEarlyGownBack reads, so it must run before that routine.
    ''' </summary>
    Friend Sub TwelveEarlyGownFront()

        'enter empire gown parameters and style.
        Try
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            'set up measurements
            FrontFinLength = -udtSetting.FinLength
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            ' FrontFinLength was set just above with no train, unlike the back; DrawNecklineFront
            ' has to run before the copies below because they read gdpFNeckPt and gdpFShldPt,
            ' which it leaves behind.
            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Example: ShoulderPt.Y 16 and Bicep 12 give Depth = 16 - 7 - 1.5 = 7.5, and an
            ' Armdrop of 1 puts FArmDepth.Y at 6.5.
            Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2) - 1.5
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            ' The hem corner starts straight below the armhole corner, not below the narrower
            ' waist point; the flare or cuff cases below may move it.
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            ' gdFShLth is a global that the back routines reuse in place of their own shoulder
            ' length.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' TopWristPt is placed from NeckPt through ShoulderPt at SleeveLength + 6 + shoulder
            ' length; SleeveLength 20 and shoulder 5 give a distance of 31.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            BottomWristPt.X = TopWristPt.X
            ' The bottom wrist sits straight below the top wrist by half the sleeve hem
            ' circumference, so a SleeveHemCir of 12 puts it 6 lower.
            BottomWristPt.Y = TopWristPt.Y - (udtSetting.SleeveHemCir / 2)

            ' Same X as the armhole corner and same Y as the top wrist, so the shoulder line ends
            ' directly above FArmDepth.
            FShldArmPt.X = FArmDepth.X
            FShldArmPt.Y = TopWristPt.Y
            AddLineBP(NeckPt, FShldArmPt)
            ' With SleeveSeam 8 or 9 the vertical edge from FShldArmPt down to FArmDepth is drawn;
            ' any other value leaves it open.
            Select Case udtStyle.SleeveSeam
                Case 8, 9
                    AddLineBP(FShldArmPt, FArmDepth)
            End Select
            AddLineBP(FArmDepth, FSideWaist)

            'ADD the sleeves to the Empire Gown
            'sleeve 1 is shell shaped, lays over the shoulder
            Select Case udtStyle.DolmanSleeveStyle
                ' Styles 1 to 3 with SleeveSeam 8 or 9 only add hem flare; with any other seam the
                ' hem corner is re-aimed at a point 6 below the bottom wrist at the unchanged side
                ' length; other styles only add flare when HemlineSweep is 2.
                Case 1 To 3
                    Select Case udtStyle.SleeveSeam
                        Case 8, 9 'front
                            'change FSideHem to figure for fullness at the bottom
                            If udtStyle.HemlineSweep = 2 Then
                                LegLength = LINELENGTH(FSideWaist, FSideHem)
                                ' INCHtoRAD turns HemFlare inches on this seam into an angle, and
                                ' LinePt redraws FSideHem at the same LegLength from the waist,
                                ' rotated by -dAngle.
                                dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                            End If
                        Case Else 'cuff
                            ' LegLength is taken before the move so Locate can put the new hem
                            ' corner at the old seam length along the line toward dpP0.
                            LegLength = LINELENGTH(FSideWaist, FSideHem)
                            dpP0.X = BottomWristPt.X
                            dpP0.Y = BottomWristPt.Y - 6

                            Locate(FSideWaist, dpP0, LegLength, FSideHem)
                    End Select
                Case Else
                    If udtStyle.HemlineSweep = 2 Then
                        LegLength = LINELENGTH(FSideWaist, FSideHem)
                        dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                        LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
                    End If
            End Select

            ' gdFSideseamLength is taken after any flare or cuff move, so it is the length the
            ' back side seam is laid out with.
            AddLineBP(FSideWaist, FSideHem)
            'ADD EMPIRE WAIST CF TO BIAS CF
            gdFSideseamLength = LINELENGTH(FSideWaist, FSideHem)

            ' The hem arc's middle point lies 0.25 toward the side from CfHem.
            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y
            AddArcBP(CfHem, dpP1, FSideHem)

            '******************************************************************************'
            'Add Front Markings and Text
            '******************************************************************************'

            dpP0.X = FArmDepth.X + 4
            ' The label sits 4 inside the armhole corner at its depth.
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' SleeveSeam 7 draws the sleeve on the front layer 100 in the front colour; any other
            ' value puts it on sleeve layer 119 in colSleeve. A DolmanSleeveStyle outside 1 to 5
            ' draws no sleeve.
            Select Case udtStyle.SleeveSeam
                Case 7
                    Select Case udtStyle.DolmanSleeveStyle
                        Case 1
                            TwelveEarlyGownSleeve1(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 2
                            DolmanSleeve2(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 3
                            DolmanSleeve3(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 4
                            DolmanSleeve4(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                        Case 5
                            DolmanSleeve5(FShldArmPt, TopWristPt, FArmDepth, 100, colUFront)
                    End Select
                Case Else
                    Select Case udtStyle.DolmanSleeveStyle
                        Case 1
                            TwelveEarlyGownSleeve1(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 2
                            DolmanSleeve2(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 3
                            DolmanSleeve3(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 4
                            DolmanSleeve4(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                        Case 5
                            DolmanSleeve5(FShldArmPt, TopWristPt, FArmDepth, 119, colSleeve)
                    End Select
            End Select

            '******************************************************************************'
            'Add Seams and Facing
            '******************************************************************************'
            If udtSetting.SeamAll > 0 Then

                ' The third argument is True in the gown, bliaut and corsage pieces and False for
                ' the girdle and corsets.
                AddSeams(100, colUFront, True)
            End If
        Catch ex As System.Exception
            ' Errors are reported through GeneralError under this routine's name; drafting stops
            ' at the failing step and what was already drawn stays.
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the early gown back on layer 104 as a mirror of the front, with the centre-back hem
    ''' lowered by TrainLength. It reads gdFShLth and gdFSideseamLength left by TwelveEarlyGownFront
    ''' and lays the back side seam out at the front's length.
    ''' </summary>
    Friend Sub TwelveEarlyGownBack()
        Try
            'draw Back , Marking And Seams
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 104) 'BROWN
            gActiveCAD.SetColor(-1, colUBack)

            ' Example: FinLength 40 and TrainLength 10 put the back hem at Y = -50, while the
            ' front hem is at -40.
            BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)

            DrawNecklineBack(BackFinLength, 104, colUBack)
            NeckPt.X = gdpBNeckPt.X
            NeckPt.Y = gdpBNeckPt.Y
            ShoulderPt.X = gdpBShldPt.X
            ShoulderPt.Y = gdpBShldPt.Y

            Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2) - 1.5

            ' With gdBodyWidth 20 and BChest 9 the side corner is at X = -11, 9 from the centre
            ' back at -20.
            BArmDepth.X = -(gdBodyWidth - BChest)
            BArmDepth.Y = Depth - udtSetting.Armdrop
            BSideWaist.X = -(gdBodyWidth - BWaist)
            BSideWaist.Y = 0
            BSideHem.X = BArmDepth.X
            BSideHem.Y = BackFinLength
            CbHem.X = -gdBodyWidth
            CbHem.Y = BackFinLength


            ' Uses the front shoulder length gdFShLth, so the back sleeve top ends the same
            ' distance out as the front.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            BottomWristPt.X = TopWristPt.X
            BottomWristPt.Y = TopWristPt.Y - (udtSetting.SleeveHemCir / 2)
            FShldArmPt.X = BArmDepth.X
            FShldArmPt.Y = TopWristPt.Y
            AddLineBP(NeckPt, FShldArmPt)

            Select Case udtStyle.SleeveSeam
                Case 8, 9
                    AddLineBP(FShldArmPt, BArmDepth)
            End Select
            AddLineBP(BArmDepth, BSideWaist)


            'sleeves end here
            Select Case udtStyle.DolmanSleeveStyle
                Case 1 To 3
                    Select Case udtStyle.SleeveSeam
                        Case 8, 9 'front
                            'change FSideHem to figure for fullness at the bottom
                            If udtStyle.HemlineSweep = 2 Then
                                LegLength = LINELENGTH(BSideWaist, BSideHem)
                                dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
                                ' The rotation is +dAngle because the back side seam faces the
                                ' opposite way from the front's in this frame.
                                LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                            End If
                        Case Else 'cuff
                            LegLength = LINELENGTH(BSideWaist, BSideHem)
                            dpP0.X = BottomWristPt.X
                            dpP0.Y = BottomWristPt.Y - 6
                            Locate(BSideWaist, dpP0, LegLength, BSideHem)
                    End Select
                Case Else
                    If udtStyle.HemlineSweep = 2 Then
                        LegLength = LINELENGTH(BSideWaist, BSideHem)
                        dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
                        LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
                    End If
            End Select

            ' BSideHem is re-placed from BSideWaist at gdFSideseamLength, the front side-seam
            ' length, after any flare or cuff move.
            Locate(BSideWaist, BSideHem, gdFSideseamLength, BSideHem)
            AddLineBP(BSideWaist, BSideHem)

            ' The arc's middle point is 0.25 toward the side from CbHem, mirroring the front's
            ' -0.25.
            dpP1.X = CbHem.X + 0.25
            dpP1.Y = CbHem.Y
            AddArcBP(CbHem, dpP1, BSideHem)

            '******************************************************************************'
            'Add Back Markings and Text
            '******************************************************************************'

            dpP0.X = CbHem.X + 4
            dpP0.Y = BArmDepth.Y
            gsPieceName = "Back"
            DrawText(dpP0, 104)

            ' The back draws a sleeve only when SleeveSeam is 7; otherwise the sleeve exists only
            ' on layer 119 from the front.
            Select Case udtStyle.SleeveSeam
                Case 7
                    Select Case udtStyle.DolmanSleeveStyle
                        Case 1
                            TwelveEarlyGownSleeve1(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 2
                            DolmanSleeve2(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 3
                            DolmanSleeve3(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 4
                            DolmanSleeve4(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                        Case 5
                            DolmanSleeve5(FShldArmPt, TopWristPt, BArmDepth, 104, colUBack)
                    End Select
            End Select

            If udtSetting.SeamAll > 0 Then
                AddSeams(104, colUBack, True)
            End If
            ' The back layer is moved left by twice (SleeveLength + 8); SleeveLength 20 gives an
            ' offset of -56.
            dpP0.X = -((udtSetting.SleeveLength + 8) * 2)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)

            ' The same shift is published in gdBackXOffset.
            gdBackXOffset = dpP0.X
        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Drafts a mid-length bliaut front on layer 100 with doubled FinLength and a separate sleeve
    ''' on layer 119 that shares the FArmDepth-FShldArmPt edge. It sets dShoulderLength and
    ''' TopWristPt, which TwelveMidBliautBack1 reads, so it must run first.
    ''' </summary>
    Friend Sub TwelveMidBliautFront1()

        'Mid Length Bliaut connects with a cf front fastening seam
        Try
            'Front With Darts And Seams
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' FinLength 20 gives a hem at Y = -40; BackFinLength is set to match, though
            ' TwelveMidBliautBack1 recomputes the same value.
            FrontFinLength = -(udtSetting.FinLength * 2)
            BackFinLength = FrontFinLength


            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            ' Here Depth is a plain length, not a level below the shoulder: Bicep 12 gives Depth 7
            ' and an armhole corner at Y = 7 / 3, about 2.33.
            Depth = (udtMeas.Bicep + 2) / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth / 3

            FSideWaist.X = -FWaist
            ' The waist drops below Y = 0 by a third of Cf, so Cf 15 puts it at Y = -5.
            FSideWaist.Y = -(udtMeas.Cf / 3)

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            ' BottomWristPt starts half the hem circumference back toward NeckPt, then LinePt
            ' recomputes it at that distance from TopWristPt turned by -gdRAngle.
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            FShldArmPt.X = FArmDepth.X
            FShldArmPt.Y = TopWristPt.Y
            AddLineBP(NeckPt, FShldArmPt)
            ' Saved for TwelveMidBliautBack1, which places its armhole corner at NeckPt.X plus
            ' this length.
            dShoulderLength = LINELENGTH(NeckPt, FShldArmPt)
            AddLineBP(FArmDepth, FShldArmPt)

            '******************************************************************************'
            ''Style Sleeve Let
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            AddLineBP(FShldArmPt, TopWristPt)
            ' The armhole edge is drawn again on layer 119 so the sleeve piece also has it as a
            ' boundary.
            AddLineBP(FArmDepth, FShldArmPt)
            AddLineBP(TopWristPt, BottomWristPt)

            ' The sleeve's underarm end sits 7 left of the armhole corner; the SeparatePieces call
            ' at the end moves layer 119 by the same 7.
            P0.X = FArmDepth.X - 7
            P0.Y = FArmDepth.Y
            AddLineBP(FArmDepth, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 1
            ' The underarm curve runs from the bottom wrist through a point 1 below P0 to P0.
            AddArcBP(BottomWristPt, dpP0, P0)

            '******************************************************************************'
            ''Add markings
            '******************************************************************************'
            dpP0.X = P0.X
            ' Two marking lines run from the wrist level down, one at P0.X and one halfway across
            ' at 3.5 left of the armhole corner.
            dpP0.Y = TopWristPt.Y
            DrawMarkings(dpP0, P0)
            dpP0.X = FArmDepth.X - 3.5
            dpP0.Y = TopWristPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FArmDepth.Y
            DrawMarkings(dpP0, dpP1)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            AddLineBP(FArmDepth, FSideWaist)

            dpP0.X = FSideHem.X
            dpP0.Y = FSideHem.Y + 0.25
            ' The side runs as an arc from waist to hem through a point 0.25 above the hem corner.
            AddArcBP(FSideWaist, dpP0, FSideHem)
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y
            AddLineBP(CfHem, FSideHem)

            dpP0.X = FArmDepth.X
            ' The seam length is measured from a point Bicep + 1 below the shoulder at the armhole
            ' X down to the side waist at Y = 0, plus the undoubled FinLength. Example: (-10, 3)
            ' to (-8, 0) is about 3.61, plus 20 gives 23.61.
            dpP0.Y = ShoulderPt.Y - (udtMeas.Bicep + 1)
            dpP1.X = FSideWaist.X
            dpP1.Y = 0

            gdFSideseamLength = LINELENGTH(dpP0, dpP1) + udtSetting.FinLength

            '******************************************************************************'
            'Add Front Markings and Text
            '******************************************************************************'

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y + 3
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            ' The sleeve label goes on layer 119, 5 left of the armhole corner.
            dpP0.X = FArmDepth.X - 5
            dpP0.Y = FArmDepth.Y + 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 119)

            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

            ' Moves only the sleeve layer, clear of the front piece.
            dpP0.X = -7
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the matching bliaut back on layer 104 from dShoulderLength and TopWristPt left by
    ''' TwelveMidBliautFront1, so that front must run first. There is no Try block, so errors reach
    ''' the caller.
    ''' </summary>
    Friend Sub TwelveMidBliautBack1()

        'Mid Length Bliaut connects with a cf front fastening seam

        gActiveCAD.SetLayer(-1, 104) 'BROWN
        gActiveCAD.SetColor(-1, colUBack)

        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BackFinLength = -(udtSetting.FinLength * 2)
        DrawNecklineBack(BackFinLength, 104, colUBack)

        'now figure the fin backs
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Depth = (udtMeas.Bicep + 2) / 2
        ' The back armhole corner is placed at the front shoulder length out from the back neck;
        ' NeckPt.X -17 and dShoulderLength 12 give X = -5.
        BArmDepth.X = NeckPt.X + dShoulderLength
        BArmDepth.Y = Depth / 3
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -(udtMeas.Cf / 3)
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength

        ' P1 is the back corner level with the front's top wrist, giving the back the same
        ' shoulder slope as the front.
        P1.X = BArmDepth.X
        P1.Y = TopWristPt.Y
        AddLineBP(NeckPt, P1)
        AddLineBP(BArmDepth, P1)

        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 0.25
        AddArcBP(BSideWaist, dpP0, BSideHem)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y
        ' The hem is a straight line from centre back to side hem.
        AddLineBP(CbHem, BSideHem)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y + 3
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The back layer is moved left by twice SleeveLength, for example -40 for SleeveLength 20.
        dpP0.X = -(udtSetting.SleeveLength * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Draws a flat hip girdle band on layer 108 running (FWaist + BWaist) * 2 along Y = 0 with
    ''' edges at Y = 5 and -5, then labels it, adds seams, rotates it by 90 and shifts the layer.
    ''' There is no Try block, so errors reach the caller.
    ''' </summary>
    Friend Sub HipGirdle()

        gActiveCAD.SetLayer(-1, 108) 'BROWN
        gActiveCAD.SetColor(-1, colLFront)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' The left end arc runs from (-1, 5) through (0, 0) to (-1, -5), so the end bows 1 inward
        ' at the middle.
        dpP0.X = -1
        dpP0.Y = 5
        dpP1.X = 0
        dpP1.Y = 0
        dpP2.X = dpP0.X
        dpP2.Y = -5
        AddArcBP(dpP0, dpP1, dpP2)
        ' With FWaist 7 and BWaist 7 the band is 28 long; this right end arc has its corners at 29
        ' and its middle at 28, bowing inward like the left end.
        dpP0.X = (FWaist + BWaist) * 2 + 1
        dpP0.Y = 5
        dpP1.X = (FWaist + BWaist) * 2
        dpP1.Y = 0
        dpP2.X = dpP0.X
        dpP2.Y = -5
        AddArcBP(dpP0, dpP1, dpP2)

        ' Top edge from the left corner to the right corner through (-0.5, 5.125), 0.125 above the
        ' corners; the bottom edge below mirrors it at -5.125.
        dpP0.X = -1
        dpP0.Y = 5
        dpP1.X = dpP0.X / 2
        dpP1.Y = 5.125
        dpP2.X = (FWaist + BWaist) * 2 + 1
        dpP2.Y = 5
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -1
        dpP0.Y = -5
        dpP1.X = dpP0.X / 2
        dpP1.Y = -5.125
        dpP2.X = (FWaist + BWaist) * 2 + 1
        dpP2.Y = -5
        AddArcBP(dpP0, dpP1, dpP2)

        ' The marking line runs the full band length along the centre Y = 0.
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = (FWaist + BWaist) * 2
        dpP1.Y = 0
        DrawMarkings(dpP0, dpP1)

        '******************************************************************************'
        'add text to piece
        '******************************************************************************'

        dpP0.X = 5
        dpP0.Y = -1
        gsPieceName = "Hip Girdle"
        DrawText(dpP0, 108)

        '******************************************************************************'
        ''Add Seams
        '******************************************************************************'

        If udtSetting.SeamAll > 0 Then
            AddSeams(108, colLFront, False)
        End If

        ' Rotates about dpP0, which still holds the label anchor (5, -1).
        RotatePieces(108, dpP0, 90)
        ' The layer is then shifted by 1.75 times the waist sum, 24.5 for a sum of 14, and 10
        ' down.
        dpP0.X = (FWaist + BWaist) * 1.75
        dpP0.Y = -10
        SeparatePieces(108, dpP0)

    End Sub


    ''' <summary>
    ''' Drafts a straight-sided bliaut front on layer 100 whose shoulder line runs to twice the
    ''' shoulder length, plus a sleeve on layer 119 with three gathering reference arcs. Layer 119
    ''' is not separated here; TwelveMidBliautBack2 moves it.
    ''' </summary>
    Friend Sub TwelveMidBliautFront2()

        'Mid Length Bliaut connects with a cf front fastening seam
        Try
            'Front With Darts And Seams
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

            ' GetFrontChestHipStraight supplies one chest width for the whole side, so the waist
            ' and hem corners take FArmDepth.X.
            GetFrontChestHipStraight(FChest, FHip)

            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2) - 1.5
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength


            '***************************************************************
            'Figure Sleeve Top and botom wrist
            '***************************************************************
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The distance uses twice the shoulder length: SleeveLength 20 and gdFShLth 5 give 36.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + (gdFShLth * 2), TopWristPt)
            ' ShoulderPt is moved out to twice the shoulder length along the line to the wrist, 10
            ' for a shoulder of 5, and marked with a filled rectangle.
            Locate(NeckPt, TopWristPt, (gdFShLth * 2), ShoulderPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)
            ' Only X is overridden, to 2 left of the armhole side; Y stays as LinePt set it.
            BottomWristPt.x = FArmDepth.x - 2
            AddLineBP(NeckPt, ShoulderPt)
            AddLineBP(FArmDepth, ShoulderPt)

            FilledrectangleMarking(ShoulderPt)

            'change FSideHem to figure for fullness at the bottom
            If udtStyle.HemlineSweep = 2 Then
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            End If

            ' The side seam is drawn from the armhole corner straight to the possibly flared hem
            ' corner, without a waist point.
            AddLineBP(FArmDepth, FSideHem)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            ' The hem is curved only when flared, with its middle point 0.25 from CfHem; otherwise
            ' it is straight.
            If udtStyle.HemlineSweep = 2 Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If

            '******************************************************************************'
            'Add Front Markings and Text
            '******************************************************************************'

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            '******************************************************************************'
            ''Sketch Style Sleeve
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 119)
            ' The sleeve outline runs ShoulderPt to TopWristPt, the shared armhole edge, a wrist
            ' arc through a point 0.25 below the top wrist, and the underarm line to
            ' BottomWristPt.
            gActiveCAD.SetColor(-1, colSleeve)

            AddLineBP(ShoulderPt, TopWristPt)
            AddLineBP(FArmDepth, ShoulderPt)
            FilledrectangleMarking(ShoulderPt)
            dpP0.X = TopWristPt.X
            dpP0.Y = TopWristPt.Y - 0.25
            AddArcBP(TopWristPt, dpP0, BottomWristPt)
            ' The wrist edge is half the sleeve, so its length doubled is kept as gdFinWrist; a 6
            ' inch edge gives 12.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2
            AddLineBP(FArmDepth, BottomWristPt)

            '****************************************************'
            'draw reference lines for sleeve gathering
            '****************************************************'
            'now draw some sleeve markings
            Locate(FArmDepth, BottomWristPt, 3, P0)
            ' The three gathering arcs each pair a point 3, 6 or 9 along the underarm with a point
            ' the same distance left of ShoulderPt, curving through a point 0.25 below the upper
            ' end.
            dpP0.X = ShoulderPt.X - 3
            dpP0.Y = ShoulderPt.Y

            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 0.25
            DrawArcMarkings(dpP0, dpP1, P0)


            Locate(FArmDepth, BottomWristPt, 6, P0)
            dpP0.X = ShoulderPt.X - 6
            dpP0.Y = ShoulderPt.Y

            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 0.25
            DrawArcMarkings(dpP0, dpP1, P0)


            Locate(FArmDepth, BottomWristPt, 9, P0)
            dpP0.X = ShoulderPt.X - 9
            dpP0.Y = ShoulderPt.Y

            dpP1.X = dpP0.X
            dpP1.Y = dpP0.Y - 0.25
            DrawArcMarkings(dpP0, dpP1, P0)

            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            '******************************************************************************'
            'Add Seams and Facing
            '******************************************************************************'
            If udtSetting.SeamAll > 0 Then
                ' Seams are added to the body and sleeve layers separately, each only when SeamAll
                ' is positive.
                AddSeams(100, colUFront, True)
            End If

            'Add Sleeve Seam Allownace
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the straight-sided bliaut back on layer 104, reusing gdFShLth from
    ''' TwelveMidBliautFront2, and shifts both the back and the sleeve layer. There is no Try block,
    ''' so errors reach the caller.
    ''' </summary>
    Friend Sub TwelveMidBliautBack2()

        'Mid Length Bliaut connects with a cf front fastening seam
        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        ' Like the front, one back chest width serves the whole side seam.
        GetBackChestHipStraight(BChest, BHip)

        CbHem.X = -gdBodyWidth
        ' Only the centre-back hem drops by TrainLength; the side hem stays at BackFinLength, so
        ' the hem line slopes down toward the centre back.
        CbHem.Y = BackFinLength - udtSetting.TrainLength
        DrawNecklineBack(BackFinLength, 104, colUBack)
        gActiveCAD.SetLayer(-1, 104) 'BROWN
        gActiveCAD.SetColor(-1, colUBack)

        'now figure the fin backs
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2) - 1.5
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        BSideHem.Y = BackFinLength

        ' Uses the front's gdFShLth, so the back sleeve top reaches as far as the front's.
        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + (gdFShLth * 2), TopWristPt)
        ' ShoulderPt is pushed out to twice the shoulder length along its own line before the
        ' shoulder is drawn and marked.
        Locate(NeckPt, ShoulderPt, (gdFShLth * 2), ShoulderPt)
        AddLineBP(NeckPt, ShoulderPt)
        AddLineBP(BArmDepth, ShoulderPt)
        FilledrectangleMarking(ShoulderPt)

        'change BSideHem to figure for fullness at the bottom
        If udtStyle.HemlineSweep = 2 Then
            LegLength = LINELENGTH(BSideWaist, BSideHem)
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            ' The flare is +dAngle, opposite to the front's, because the back side seam faces the
            ' other way.
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
        End If

        AddLineBP(BArmDepth, BSideHem)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y
        If udtStyle.HemlineSweep = 2 Then
            AddArcBP(CbHem, dpP1, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' gdBodyWidth + BSideHem.X is the back width at the hem; unflared with BChest 10 it gives
        ' -25, and flare changes it.
        dpP0.X = -((gdBodyWidth + BSideHem.X) * 2.5)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        ' The sleeve layer is moved a third as far, -8.33 in the example, and gdBackXOffset
        ' receives this sleeve shift, not the back's.
        dpP0.X = dpP0.X / 3
        dpP0.Y = 0
        SeparatePieces(119, dpP0)
        gdBackXOffset = dpP0.X
    End Sub


    ''' <summary>
    ''' Drafts a bliaut front like TwelveMidBliautFront1 but with a single FinLength, a straight
    ''' side seam from the armhole corner with optional flare, and a curved hem only when flared. It
    ''' sets dShoulderLength and TopWristPt for TwelveMidBliautBack3.
    ''' </summary>
    Friend Sub TwelveMidBliautFront3()

        'Mid Length Bliaut connects with a Side front fastening seam
        Try
            'Front With Darts And Seams
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            'Figure the neck points and dart points.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            ' Unlike the first bliaut front, the length is not doubled: FinLength 40 gives Y =
            ' -40.
            FrontFinLength = -(udtSetting.FinLength)
            BackFinLength = FrontFinLength


            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Depth = (udtMeas.Bicep + 2) / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth / 3

            FSideWaist.X = -FWaist
            FSideWaist.Y = -(udtMeas.Cf / 3)

            FSideHem.X = -FHip
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength


            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            'sleeve top is top of trapazoid and sleeve bottom is bottom
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            FShldArmPt.X = FArmDepth.X
            FShldArmPt.Y = TopWristPt.Y
            AddLineBP(NeckPt, FShldArmPt)
            dShoulderLength = LINELENGTH(NeckPt, FShldArmPt)
            AddLineBP(FArmDepth, FShldArmPt)

            '******************************************************************************'
            ''Style Sleeve Let
            '******************************************************************************'

            gActiveCAD.SetLayer(-1, 119)
            gActiveCAD.SetColor(-1, colSleeve)

            AddLineBP(FShldArmPt, TopWristPt)
            AddLineBP(FArmDepth, FShldArmPt)
            AddLineBP(TopWristPt, BottomWristPt)

            P0.X = FArmDepth.X - 7
            P0.Y = FArmDepth.Y
            AddLineBP(FArmDepth, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - 1
            AddArcBP(BottomWristPt, dpP0, P0)

            '******************************************************************************'
            ''Add markings
            '******************************************************************************'

            dpP0.X = P0.X
            dpP0.Y = TopWristPt.Y
            DrawMarkings(dpP0, P0)
            dpP0.X = FArmDepth.X - 3.5
            dpP0.Y = TopWristPt.Y
            dpP1.X = dpP0.X
            dpP1.Y = FArmDepth.Y
            DrawMarkings(dpP0, dpP1)


            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            'change FSideHem to figure for fullness at the bottom
            If udtStyle.HemlineSweep = 2 Then
                ' FSideWaist is the pivot for the flare angle even though the side line drawn
                ' below skips the waist point.
                LegLength = LINELENGTH(FSideWaist, FSideHem)
                dAngle = INCHtoRAD(FSideWaist, FSideHem, udtSetting.HemFlare)
                LinePt(FSideWaist, FSideHem, LegLength, -dAngle, FSideHem)
            End If

            ' The side seam runs straight from the armhole corner to the hem corner.
            AddLineBP(FArmDepth, FSideHem)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y


            ' The hem arc's middle point lies 0.25 toward the side from CfHem, used only when
            ' flared.
            If udtStyle.HemlineSweep = 2 Then
                AddArcBP(CfHem, dpP1, FSideHem)
            Else
                AddLineBP(CfHem, FSideHem)
            End If

            '******************************************************************************'
            'Add Front Markings and Text
            '******************************************************************************'

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y + 3
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = FArmDepth.X - 5
            dpP0.Y = FArmDepth.Y + 3
            gsPieceName = "Sleeve"
            DrawText(dpP0, 119)

            '******************************************************************************'
            ''Add Seam Allowance
            '******************************************************************************'
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            'Add Sleeve Seam Allownace
            If udtSetting.SeamAll > 0 Then
                AddSeams(119, colSleeve, True)
            End If

            ' Moves only the sleeve layer 7 left, the same distance P0 sits from the armhole
            ' corner.
            dpP0.X = -7
            dpP0.Y = 0
            SeparatePieces(119, dpP0)

        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the bliaut back matching TwelveMidBliautFront3, using its dShoulderLength and
    ''' TopWristPt, with a train only at the centre back. There is no Try block, so errors reach the
    ''' caller.
    ''' </summary>
    Friend Sub TwelveMidBliautBack3()


        'Mid Lenfth Bliaut connects with a Side Back fastening seam

        gActiveCAD.SetLayer(-1, 104) 'BROWN
        gActiveCAD.SetColor(-1, colUBack)

        'Figure the neck points and dart points.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        ' The neckline is drawn with the train included, and BackFinLength is then reset without
        ' it for the side hem.
        BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
        DrawNecklineBack(BackFinLength, 104, colUBack)
        ' Example: FinLength 40 and TrainLength 10 draw the neckline to -50, put the side hem at
        ' -40 and the centre-back hem at -50.
        BackFinLength = -(udtSetting.FinLength)
        'now figure the fin backs
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        Depth = (udtMeas.Bicep + 2) / 2
        ' The armhole corner sits dShoulderLength out from the back neck point, as in
        ' TwelveMidBliautBack1.
        BArmDepth.X = NeckPt.X + dShoulderLength
        BArmDepth.Y = Depth / 3


        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = -(udtMeas.Cf / 3)


        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength
        CbHem.X = -gdBodyWidth
        ' Only the centre-back hem carries the train.
        CbHem.Y = BackFinLength - udtSetting.TrainLength

        P1.X = BArmDepth.X
        P1.Y = TopWristPt.Y

        AddLineBP(NeckPt, P1)

        AddLineBP(BArmDepth, P1)

        'change BSideHem to figure for fullness at the bottom
        If udtStyle.HemlineSweep = 2 Then
            LegLength = LINELENGTH(BSideWaist, BSideHem)
            dAngle = INCHtoRAD(BSideWaist, BSideHem, udtSetting.HemFlare)
            LinePt(BSideWaist, BSideHem, LegLength, dAngle, BSideHem)
        End If

        AddLineBP(BArmDepth, BSideHem)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        If udtStyle.HemlineSweep = 2 Then
            AddArcBP(CbHem, dpP1, BSideHem)
        Else
            AddLineBP(CbHem, BSideHem)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y + 3
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The back layer is moved left by three times SleeveLength, for example -60 for
        ' SleeveLength 20.
        dpP0.X = -(udtSetting.SleeveLength * 3)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub


    ''' <summary>
    ''' Drafts a late gown front on layer 100 where one line from the neck to the top wrist serves
    ''' as both shoulder and sleeve top, with an underarm corner, a side seam that is always flared,
    ''' and a curved hem. It leaves ShoulderPt, BackFinLength and gdFShLth for TwelveLateGownBack.
    ''' </summary>
    Friend Sub TwelveLateGownFront()
        'ankle length fasinating gown

        Try
            'Front With Darts And Seams
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            ' One chest width serves the whole side, so the waist and hem corners take
            ' FArmDepth.X.
            GetFrontChestHipStraight(FChest, FHip)

            FrontFinLength = -(udtSetting.FinLength)
            BackFinLength = -(udtSetting.FinLength)

            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y

            Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2) - 1.5
            FArmDepth.X = -FChest
            ' The armhole is set 2 lower than in the early gown: Depth 7.5 and Armdrop 1 give Y =
            ' 4.5.
            FArmDepth.Y = (Depth - 2) - udtSetting.Armdrop

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = 0
            FSideHem.X = FArmDepth.X
            FSideHem.Y = FrontFinLength
            CfHem.X = 0
            CfHem.Y = FrontFinLength

            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' Distance SleeveLength + 6 + shoulder length from the neck; with no body corner the
            ' sleeve grows straight out of the shoulder.
            Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
            Locate(TopWristPt, NeckPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
            LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, -gdRAngle, BottomWristPt)

            ' The single neck-to-wrist line replaces a separate shoulder line.
            AddLineBP(NeckPt, TopWristPt)
            ' ShoulderPt is re-placed at the shoulder length along that line and marked;
            ' TwelveLateGownBack later reads its Y.
            Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
            FilledrectangleMarking(ShoulderPt)
            AddLineBP(TopWristPt, BottomWristPt)
            ' The wrist edge is half the sleeve, so twice its length is kept as gdFinWrist.
            gdFinWrist = LINELENGTH(TopWristPt, BottomWristPt) * 2

            ' The underarm corner sits at half the top wrist X, level with the bottom wrist;
            ' TopWristPt.X -30 puts it at -15. The underarm runs from the armhole corner to it and
            ' then out to the wrist.
            P0.X = TopWristPt.X / 2
            P0.Y = BottomWristPt.Y
            AddLineBP(P0, FArmDepth)
            AddLineBP(P0, BottomWristPt)

            AddLineBP(FArmDepth, FSideWaist)

            ' Unlike the other routines, the flare here is applied without checking HemlineSweep,
            ' and it pivots on the armhole corner rather than the waist.
            LegLength = LINELENGTH(FArmDepth, FSideHem)
            dAngle = INCHtoRAD(FArmDepth, FSideHem, udtSetting.HemFlare)
            LinePt(FArmDepth, FSideHem, LegLength, -dAngle, FSideHem)

            ' The side is drawn in two pieces, armhole to waist and waist to the rotated hem
            ' corner.
            AddLineBP(FSideWaist, FSideHem)

            dpP1.X = CfHem.X - 0.25
            dpP1.Y = CfHem.Y

            AddArcBP(CfHem, dpP1, FSideHem)

            '******************************************************************************'
            'Add Front Markings and Text
            '******************************************************************************'

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            '******************************************************************************'
            'Add Seams and Facing
            '******************************************************************************'
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the late gown back on layer 104. It reads ShoulderPt.Y and BackFinLength left by
    ''' TwelveLateGownFront before reloading either, so that front must run first. There is no Try
    ''' block, so errors reach the caller.
    ''' </summary>
    Friend Sub TwelveLateGownBack()

        gActiveCAD.SetLayer(-1, 104) 'BROWN
        gActiveCAD.SetColor(-1, colUBack)

        ' One back chest width serves the whole side seam.
        GetBackChestHipStraight(BChest, BHip)

        ' ShoulderPt still holds the front's relocated shoulder point here; the back one is loaded
        ' only after the neckline is drawn.
        Depth = ShoulderPt.Y - ((udtMeas.Bicep + 2) / 2) - 1.5

        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = (Depth - 2) - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        BSideHem.X = BArmDepth.X
        ' BackFinLength still holds the front's -FinLength here, so the side hem has no train and
        ' the centre-back hem is TrainLength lower.
        BSideHem.Y = BackFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength - udtSetting.TrainLength

        ' The neckline is drawn to the full train length, then BackFinLength goes back to the
        ' plain length.
        BackFinLength = -(udtSetting.FinLength + udtSetting.TrainLength)
        DrawNecklineBack(BackFinLength, 104, colUBack)

        BackFinLength = -(udtSetting.FinLength)

        'now figure the fin backs
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y


        Locate(NeckPt, ShoulderPt, udtSetting.SleeveLength + 6 + gdFShLth, TopWristPt)
        Locate(NeckPt, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(NeckPt, TopWristPt)
        Locate(NeckPt, TopWristPt, gdFShLth, ShoulderPt)
        FilledrectangleMarking(ShoulderPt)

        ' The bottom wrist starts half the hem circumference from the top wrist toward ShoulderPt,
        ' then LinePt turns it by +gdRAngle, the opposite sign to the front.
        Locate(TopWristPt, ShoulderPt, udtSetting.SleeveHemCir / 2, BottomWristPt)
        LinePt(TopWristPt, BottomWristPt, udtSetting.SleeveHemCir / 2, gdRAngle, BottomWristPt)
        AddLineBP(TopWristPt, BottomWristPt)

        ' The underarm corner X is the negated half of the top wrist X, level with the bottom
        ' wrist.
        P0.X = -(TopWristPt.X / 2)
        P0.Y = BottomWristPt.Y
        AddLineBP(P0, BArmDepth)
        AddLineBP(BottomWristPt, P0)

        AddLineBP(BArmDepth, BSideWaist)

        LegLength = LINELENGTH(BArmDepth, BSideHem)
        dAngle = INCHtoRAD(BArmDepth, BSideHem, udtSetting.HemFlare)
        LinePt(BArmDepth, BSideHem, LegLength, dAngle, BSideHem)

        AddLineBP(BSideWaist, BSideHem)
        ' A rectangle marking is placed at the midpoint of the side seam.
        LocateMid(BSideWaist, BSideHem, P0)
        RectangleMarking(P0)

        dpP1.X = CbHem.X + 0.25
        dpP1.Y = CbHem.Y

        AddArcBP(CbHem, dpP1, BSideHem)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The back layer is moved left by twice the back width at the hem, which the flare
        ' changes.
        dpP0.X = -((gdBodyWidth + BSideHem.X) * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub


    ''' <summary>
    ''' Drafts the corsage front on layer 100 from the fitted-bodice helpers: side waist, armhole
    ''' corner, shoulder and armhole curve come from calculation routines, then a straight side to
    ''' the waist, a side arc to the hip and a straight hem. It sets gdFSideseamLength, which
    ''' CorsageBack passes to CalcBackArmDepth.
    ''' </summary>
    Friend Sub CorsageFront()
        'this is a corsage garment that comes from the waist/hip
        'the cf garment comes from underneath
        'the Cb is cut as a separate piece

        Try
            'Front With Darts And Seams
            '******************************************************************************'
            giFBodySide = 0
            ' giFBodySide is cleared to 0 before the helper calls below.
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            ' BustAdj is filled here and used both to raise the armhole corner and by
            ' DrawNecklineFront.
            BustCupAdjustment(BustAdj)
            'Figure the neck points and dart points.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' The side waist comes from GetFrontSideWaist and FArmDepth from
            ' CalcSheathSideBustDartKnits, not from the fixed formulas the gowns use.
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
            CalcSheathSideBustDartKnits(FUDartPoint, SideTop, SideBottom, FSideWaist, FArmDepth, SideDartCenter, SideDartPt)

            FrontFinLength = -(udtSetting.FinLength)

            Depth = udtMeas.Cb / 2
            ' The armhole corner is raised by twice the bust adjustment, so BustAdj 0.5 raises it
            ' by 1.
            FArmDepth.Y = FArmDepth.Y + (BustAdj * 2)


            CfHem.X = 0
            CfHem.Y = FrontFinLength
            FSideHem.X = -FHip
            FSideHem.Y = CfHem.Y


            ' Drawn after the hem points are set and before CalcFrontShoulderPt, which works from
            ' NeckPt and ShoulderPt.
            DrawNecklineFront(0, FrontFinLength, BustAdj, 100, colUFront)

            'get front shoulder point
            CalcFrontShoulderPt(NeckPt, ShoulderPt)

            'find any depth points of bodice
            CalcFrontArmhole(FArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)

            'Draw The Right Front Shoulder
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            'draw the armhole'
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth, UarmMid, ArmscyeTop, ArmscyeBottom, LArmMid)
            '******************************************************************************'
            'Empire Side Waist
            '******************************************************************************'

            'ADD EMPIRE WAIST CF TO BIAS CF
            AddLineBP(FArmDepth, FSideWaist)
            ' The straight armhole-to-waist length; CorsageBack hands it to CalcBackArmDepth so
            ' the back side seam is built from it.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            '******************************************************************************'
            'HEMLINE
            '******************************************************************************'

            dpP0.X = FSideHem.X
            ' The side runs from the waist to the hip hem as an arc through a point 0.25 above the
            ' hem corner.
            dpP0.Y = FSideHem.Y + 0.25
            AddArcBP(FSideWaist, dpP0, FSideHem)

            AddLineBP(CfHem, FSideHem)

            '******************************************************************************'
            'Add Front Markings and Text
            '******************************************************************************'

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Corsage Front"
            DrawStyleText(dpP0, 100)


            '******************************************************************************'
            'Add Seams and Facing
            '******************************************************************************'
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If


        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the corsage back on layer 104 from the back-bodice helpers, placing the armhole
    ''' corner through CalcBackArmDepth with the front side-seam length. There is no Try block, so
    ''' errors reach the caller.
    ''' </summary>
    Friend Sub CorsageBack()
        'this is a corsage garment that comes from the waist/hip
        'the cf garment comes from underneath
        'the Cb is cut as a separate piece

        giBBodySide = 0
        'should be empire waisted
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        ' GetBackSideWaist supplies the back side waist point from the chest, waist and hip
        ' widths.
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        BackFinLength = -(udtSetting.FinLength)

        Depth = udtMeas.Cb / 2

        BArmDepth.X = -(gdBodyWidth - BChest)
        ' This first armhole corner is the back chest width in from the centre back at half Cb,
        ' before CalcBackArmDepth works on it.
        BArmDepth.Y = Depth

        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = CbHem.Y

        ' Needs gdFSideseamLength from CorsageFront, so that front must run first.
        CalcBackArmDepth(gdFSideseamLength, BSideWaist, BArmDepth)

        ' The neckline is drawn before layer and colour are set, but it receives layer 104 and
        ' colUBack as arguments.
        DrawNecklineBack(BackFinLength, 104, colUBack)

        gActiveCAD.SetLayer(-1, 104) 'BROWN
        gActiveCAD.SetColor(-1, colUBack)

        ' A local CbNeckPt holds the back neck point for the shoulder and armhole calls.
        Dim CbNeckPt As Point2d
        CbNeckPt.X = gdpBNeckPt.X
        CbNeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(CbNeckPt, ShoulderPt)

        '******************************************************************************'
        'MID-BACK ARMSCYE
        '******************************************************************************'


        CalcBackArmhole(ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid, ArmscyeBottom)
        DrawBackArmhole(CbNeckPt, ShoulderPt, BArmDepth, UarmMid, ArmscyeTop, LArmMid)


        '******************************************************************************'
        '****  BACK SIDE WAIST **** Stiching line
        '******************************************************************************'

        AddLineBP(BArmDepth, BSideWaist)

        '******************************************************************************'
        'HEMLINE
        '******************************************************************************'

        dpP0.X = BSideHem.X
        dpP0.Y = BSideHem.Y + 0.25
        AddArcBP(BSideWaist, dpP0, BSideHem)

        AddLineBP(CbHem, BSideHem)


        dpP0.X = -(gdBodyWidth - 3)
        ' The label is placed 2 above Depth, half of Cb, and 3 in from the centre back.
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then

            AddSeams(104, colUBack, True)
        End If

        ' The back layer is moved 7 left.
        dpP0.X = -7
        dpP0.Y = 0

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

    ''' <summary>
    ''' Drafts the corset front on layer 100 from the armhole level down to a hem just below the
    ''' waist, with a centre-front line drawn by closure type, curved top and side edges meeting at
    ''' the waist, and a curved hem.
    ''' </summary>
    Friend Sub BliautCorsetFront()

        'Put the fitted corset
        'different style with only the diagional straps'
        'that do not cross at the back center
        Try
            '******************************************************************************'
            gActiveCAD.SetLayer(-1, 100) 'BROWN
            gActiveCAD.SetColor(-1, colUFront)

            ' BustAdj is filled here, though the corset outline below does not use it.
            BustCupAdjustment(BustAdj)

            'Figure the neck points and dart points.
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)

            FArmDepth.X = -FChest
            ' CInt rounds half to even, so Cb 15 gives 4.5 rounded to 4, while Cb 16 gives 4.8
            ' rounded to 5; the armhole level steps in whole inches before Armdrop is taken off.
            FArmDepth.Y = CInt(udtMeas.Cb * 0.3) - udtSetting.Armdrop

            CfNeckPt.X = 0
            ' The centre-front top sits 1 above the armhole corner.
            CfNeckPt.Y = FArmDepth.Y + 1
            FSideWaist.X = -FWaist
            FSideWaist.Y = 0
            FSideHem.X = -FHip
            ' The side hem sits 1 above the centre-front hem.
            FSideHem.Y = -udtSetting.FinLength + 1

            CfHem.X = 0
            CfHem.Y = -udtSetting.FinLength


            'Draw the CF line
            Select Case udtStyle.UClosure
                ' Closure 17 draws the centre front as a cutting line and records its length in
                ' gdCBLength; any other closure draws it as a marking.
                Case 17 'pointed front closure
                    AddLineBP(CfNeckPt, CfHem)
                    gdCBLength = LINELENGTH(CfNeckPt, CfHem)
                Case Else
                    DrawMarkings(CfNeckPt, CfHem)
                    ' For a marked centre front, DrawCF adds short lines of SeamAll length beyond
                    ' the top and the hem.
                    If udtSetting.SeamAll > 0 Then
                        dpP1.X = CfNeckPt.X
                        dpP1.Y = CfNeckPt.Y + udtSetting.SeamAll
                        DrawCF(CfNeckPt, dpP1)

                        dpP1.X = CfHem.X
                        dpP1.Y = CfHem.Y - udtSetting.SeamAll
                        DrawCF(CfHem, dpP1)
                    End If
            End Select

            'Side Front Waist
            dpP1.X = -0.25
            ' The top edge is an arc from the centre front to the armhole corner through a point
            ' 0.25 to the side of CfNeckPt.
            dpP1.Y = CfNeckPt.Y
            AddArcBP(CfNeckPt, dpP1, FArmDepth)

            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y + 0.25
            ' The side is two arcs meeting at the waist, the upper one through a point 0.25 above
            ' it and the lower one through a point 0.25 below it.
            AddArcBP(FArmDepth, dpP0, FSideWaist)
            dpP0.X = FSideWaist.X
            dpP0.Y = FSideWaist.Y - 0.25
            AddArcBP(FSideHem, dpP0, FSideWaist)

            'Center Front
            dpP0.X = -0.25
            ' The hem arc bends through a point 0.25 toward the side from CfHem.
            dpP0.Y = CfHem.Y
            AddArcBP(CfHem, dpP0, FSideHem)

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y - 1
            gsPieceName = "Corset Front"
            DrawStyleText(dpP0, 100)

            If udtSetting.SeamAll > 0 Then
                ' Seams are added with False here, as for the girdle.
                AddSeams(100, colUFront, False)
            End If

        Catch ex As System.Exception
            Dim sModule As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sModule, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Drafts the corset back on layer 104 as a mirror of the corset front, with the centre back
    ''' optionally set in by 1 for lacing and drawn as a cutting line or a marking by closure type.
    ''' There is no Try block, so errors reach the caller.
    ''' </summary>
    Friend Sub BliautCorsetBack()
        'this is a 18th century front closing corset
        'all 4 corners go to back shoulder
        Dim dCBNeckAdj As Double

        gActiveCAD.SetLayer(-1, 104) 'BROWN
        gActiveCAD.SetColor(-1, colUBack)

        'draw Back , Marking And Seams
        '******************************************************************************'
        'Figure the neck points and dart points.
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)


        ' When LacingAdj is set, the centre back at both neck and hem moves 1 toward the side:
        ' gdBodyWidth 20 puts it at X = -19 instead of -20.
        If udtStyle.LacingAdj Then
            dCBNeckAdj = 1
        End If
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' Uses the same CInt rounding as the front, so front and back armhole corners sit at the
        ' same level.
        BArmDepth.Y = CInt(udtMeas.Cb * 0.3) - udtSetting.Armdrop
        CbNeckPt.X = -(gdBodyWidth - dCBNeckAdj)
        ' The centre-back top sits 1 below the armhole corner, where the front's centre top sits 1
        ' above.
        CbNeckPt.Y = CInt(udtMeas.Cb * 0.3) - udtSetting.Armdrop - 1
        BSideWaist.X = -(gdBodyWidth - BWaist)
        BSideWaist.Y = 0
        CbHem.X = -(gdBodyWidth - dCBNeckAdj)
        CbHem.Y = -udtSetting.FinLength
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = CbHem.Y + 1
        ' Closure 16 draws the centre back as a cutting line; any other value draws a marking with
        ' SeamAll-length DrawCF lines beyond each end.
        Select Case udtStyle.BClosure
            Case 16
                AddLineBP(CbNeckPt, CbHem)
            Case Else 'regular back closure
                DrawMarkings(CbNeckPt, CbHem)
                If udtSetting.SeamAll > 0 Then
                    dpP1.X = CbNeckPt.X
                    dpP1.Y = CbNeckPt.Y + udtSetting.SeamAll
                    DrawCF(CbNeckPt, dpP1)

                    dpP1.X = CbHem.X
                    dpP1.Y = CbHem.Y - udtSetting.SeamAll
                    DrawCF(CbHem, dpP1)
                End If
        End Select

        ' Unlike the front, gdCBLength is set here for every closure type.
        gdCBLength = LINELENGTH(CbNeckPt, CbHem)
        dpP1.X = CbNeckPt.X + 0.25
        dpP1.Y = CbNeckPt.Y
        ' The top edge is an arc from the centre back to the armhole corner through a point 0.25
        ' toward the side.
        AddArcBP(CbNeckPt, dpP1, BArmDepth)

        dpP0.X = BSideWaist.X
        dpP0.Y = BSideWaist.Y + 0.25
        AddArcBP(BArmDepth, dpP0, BSideWaist)
        LegLength = LENGTHOFARC(BArmDepth, dpP0, BSideWaist)

        dpP0.X = BSideWaist.X
        dpP0.Y = BSideWaist.Y - 0.25
        ' The side is two arcs meeting at the waist, each through a point 0.25 above or below it;
        ' the side hem is 1 above the centre-back hem.
        AddArcBP(BSideHem, dpP0, BSideWaist)

        dpP0.X = CbHem.X + 0.25
        dpP0.Y = CbHem.Y
        AddArcBP(CbHem, dpP0, BSideHem)

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BArmDepth.Y - 2
        gsPieceName = "Corset Back"
        DrawText(dpP0, 104)

        If udtSetting.SeamAll > 0 Then

            AddSeams(104, colUBack, False)
        End If

        ' The back layer is moved 5 left.
        dpP0.X = -5
        dpP0.Y = 0

        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X

    End Sub

End Module
