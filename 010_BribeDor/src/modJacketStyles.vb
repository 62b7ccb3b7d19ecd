' Builds garment pattern pieces as lines, arcs, markings and labels in the active CAD drawing,
' working from the measurements in udtMeas and the options in udtSetting and udtStyle. The pieces
' are a jacket, cardigan, cape, bolero, trench coat with accessories, hooded jacket, poncho and
' jeans jacket. Fronts go on layer 100 with X = 0 at centre front and the side at negative X;
' backs go on layer 104, measured from centre back at X = -gdBodyWidth, and are then moved aside
' with SeparatePieces. Several front routines end by calling their back routine, and some backs
' read globals the front just set, such as gdFShLth, so the front must run first. All routines
' share the module-level points and lengths below as scratch state, so each call overwrites what
' the previous one left there. Routines with a Try block report failures to GeneralError under
' their own name; the rest pass exceptions to their caller.
Option Strict Off
Option Explicit On
Imports DevExpress.XtraRichEdit.Layout
Imports DevExpress.XtraRichEdit.Model
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Math
Module modJacketStyles
    ''' <summary>
    ''' Receives the result of gActiveCAD.Last, which supplies the handle of the entity just added;
    ''' a mirror-line or copy-count tag is attached only when that lookup returns True.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' Module-level point that JeansJacketBack uses as the centre-back point at yoke height;
    ''' JeansJacketFront declares a local of the same name, which hides this field inside that
    ''' routine.
    ''' </summary>
    Dim CbNeckPt As Point2d
    ''' <summary>
    ''' Declared Integer, so under Option Strict Off the negated Double fin lengths assigned here
    ''' are rounded to whole units with banker's rounding: a fin length of 20.5 is stored as -20 and
    ''' 21.5 as -22.
    ''' </summary>
    Dim FrontFinLength, BackFinLength As Integer
    Dim ShoulderLeft, ShoulderRight, WaistLeftDart, WaistRightDart, BNeckPt As Point2d
    Dim YokeDepth As Double
    ''' <summary>
    ''' Scratch points reused by every routine for the ends and control points of each line or arc;
    ''' calls such as GetSeparatePiecesBackOffset also write into dpP0, so no value in them survives
    ''' from one drawing step to the next.
    ''' </summary>
    Dim dpP0, dpP1, dpP2, MidShlth, NeckPt, ShoulderPt As Point2d
    Dim Neck, Depth, FExtension As Double
    Dim BExtension As Double
    Dim DartPoint, FArmDepth As Point2d
    Dim FChest, FHip As Double
    Dim BHip As Double
    Dim FWaist As Double
    Dim BWaist As Double
    Dim ArmscyeTop, BArmDepth, BSideWaist As Point2d
    Dim FinLength As Double
    Dim FSideWaist, UArmMid, LArmMid As Point2d
    Dim Cb, Fb, BShHt, Bsw, CbWaist, BChest As Double
    Dim P0, P1, P2 As Point2d
    Dim LegLength, HemAllowance As Double
    ''' <summary>
    ''' Draws the one-piece jacket front on layer 100: the shared neckline and shoulder routines run
    ''' first, then this routine adds an underarm extension, a curved side seam, optional waist
    ''' darts, a hem chosen by HemShape and CfExtension, optional hem allowance lines and the label.
    ''' It does not draw the back, and ClassicJacketBack adds to the gdBArmBot value set here, so
    ''' this routine must run before it.
    ''' </summary>
    Friend Sub ClassicJacketFront() 'Draws Tuxedo Jacket Front
        Try 'set needed constants and variables
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            ' Chest-line height, shared by the jacket, cardigan, bolero and trench coat routines:
            ' with Cf = 18 and Cb = 18, Depth = 18 - 6 - 1 = 11, and an Armdrop of 1 puts the
            ' underarm point at Y = 10.
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1 'define pattern front
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            DartPoint.X = -udtSetting.FTorsoDartPosition
            DartPoint.Y = FinLength
            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront) 'draws front neckline
            ' The neck and shoulder points are read from the globals gdpFNeckPt and gdpFShldPt
            ' after the neckline has been drawn, so any later change to the shoulder affects only
            ' the local copies.
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' When ShoulderLength is positive, the shoulder end is raised 0.25 before Locate
            ' repositions it along the neck–shoulder line by -ShoulderLength; with ShoulderLength
            ' 0, Locate is called with a zero distance.
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            ' Measured after the Locate adjustment, so gdFShLth reflects the adjusted shoulder and
            ' not the point the neckline routine left.
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth) 'draws front shoulder
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth) 'draws front armseye
            ' Underarm extension: the armhole is carried 0.75 further out and 0.25 higher than
            ' FArmDepth, for example from (-10, 10) to (-10.75, 10.25). The length of that short
            ' line, about 0.79, is written to gdBArmBot, and ClassicJacketBack later adds its
            ' armhole arc to that value.
            dpP0.X = FArmDepth.X - 0.75
            dpP0.Y = FArmDepth.Y + 0.25
            AddLineBP(FArmDepth, dpP0)
            gdBArmBot = LINELENGTH(FArmDepth, dpP0)
            ' Side seam arc from the extended underarm, through 0.5 beyond the arm point at Y = 0,
            ' to 0.75 beyond it at hem level; every hemline variant below starts or ends at that
            ' same X.
            dpP1.X = FArmDepth.X - 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.75
            dpP2.Y = FinLength
            AddArcBP(dpP0, dpP1, dpP2)
            If udtStyle.NumFTorsoDarts > 0 Then DrawFrontWaistDarts() 'draws front waist darts
            ' HemShape 4 ends the front edge of the hem at X = -3 instead of at centre front;
            ' every other HemShape value runs it to X = 0.
            Select Case udtStyle.HemShape
                Case 4
                    ' With a centre-front extension, the hem becomes an arc that starts
                    ' CfExtension from the hem level at the front edge, bends through a control
                    ' point 0.25 further out and ends at the side hem point; its arc length is
                    ' stored in gdFHemline.
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = -3
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FArmDepth.X - 0.75
                        dpP0.Y = FinLength
                        dpP1.X = -3
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        ' Adds back the 3 left off at the front, so gdFHemline still measures to
                        ' centre front: with FArmDepth.X = -10 the line runs from -10.75 to -3
                        ' (7.75 long) and gdFHemline becomes 10.75.
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = 0
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.75
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FArmDepth.X - 0.75
                        dpP0.Y = FinLength
                        dpP1.X = 0
                        dpP1.Y = FinLength
                        ' HemlineTreatment 0 draws the hem with DrawHemline and any other value
                        ' draws a plain line; in both cases gdFHemline is the straight
                        ' side-to-centre-front distance.
                        Select Case udtStyle.HemlineTreatment
                            Case 0
                                DrawHemline(dpP0, dpP1) 'draws front jacket hemline
                            Case Else
                                AddLineBP(dpP0, dpP1)
                        End Select
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If

            End Select
            ' AddSeams always runs when SeamAll is positive, but the extra hem allowance lines are
            ' drawn only when HemShape is not 4, HemlineTreatment is 0 and CfExtension is 0.
            If udtSetting.SeamAll > 0 Then 'if jacket has seam allowances, draw them
                AddSeams(100, colUFront, True)
                Select Case udtStyle.HemShape
                    Case 4
                    Case Else
                        Select Case udtStyle.HemlineTreatment
                            Case 0
                                If udtSetting.CfExtension = 0 Then
                                    ' Two DrawHemlineSeam lines are drawn: one across the piece at
                                    ' HemAllowance from the hem, from the side seam pushed out by
                                    ' SeamAll to centre front, and one down the side from hem
                                    ' level to that line. SeamAll 0.625 and HemAllowance 1.5 put
                                    ' their corner at (FArmDepth.X - 1.375, FinLength - 1.5).
                                    dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                                    dpP0.Y = FinLength - HemAllowance
                                    dpP1.X = 0
                                    dpP1.Y = FinLength - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                    dpP0.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                                    dpP0.Y = FinLength
                                    dpP1.X = FArmDepth.X - 0.75 - udtSetting.SeamAll
                                    dpP1.Y = FinLength - HemAllowance
                                    DrawHemlineSeam(dpP0, dpP1)
                                End If
                        End Select
                End Select
            End If
            ' The label sits 4 in from centre front on the chest line.
            dpP0.X = -4
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
        Catch ex As Exception
            ' GetCurrentMethod supplies this routine's name, so the error report names
            ' ClassicJacketFront whichever called routine actually failed.
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the jacket back on layer 104 from centre back, builds the armhole in two parts,
    ''' completes the armhole length totals, then moves the piece aside and records its X offset in
    ''' gdBackXOffset. gdBArmBot is added to rather than reset, so its total includes whatever
    ''' ClassicJacketFront stored there. There is no Try block, so exceptions reach the caller.
    ''' </summary>
    Friend Sub ClassicJacketBack() 'Draws Tuxedo Jacket Back
        gActiveCAD.SetLayer(-1, 104) 'set needed constants and variables
        gActiveCAD.SetColor(-1, colUBack)
        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        ' Back chest point measured in from centre back: gdBodyWidth 30 and BChest 10 give X =
        ' -20, 10 away from centre back at -30.
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop

        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack) 'draw back neckline
        ' Layer and colour are set again after the neckline call, so the entities that follow go
        ' to layer 104 in the back colour whatever the neckline routine left active.
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Dim BackNeck As Point2d
        BackNeck.X = gdpBNeckPt.X
        BackNeck.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        DrawBackShoulderLine(BackNeck, ShoulderPt) 'draw back shoulder
        ' Upper armhole guide points: UArmMid is 0.125 in from the shoulder and 0.75 below it.
        ' ArmscyeTop is halfway between the shoulder and arm-depth heights, shifted by BChestWidth
        ' and BChestLevel and lowered by Armdrop a second time. With shoulder Y 16, BArmDepth.Y 10
        ' and zero width and level settings, it sits at Y = 13 - Armdrop.
        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel - udtSetting.Armdrop
        LArmMid.X = ArmscyeTop.X
        LArmMid.Y = ArmscyeTop.Y - 0.25
        DrawUpperBackArmhole(ShoulderPt, UArmMid, ArmscyeTop) 'draw upper armhole
        dpP0.X = BArmDepth.X - 1.25
        dpP0.Y = BArmDepth.Y + 0.375
        AddArcBP(ArmscyeTop, LArmMid, dpP0)
        ' Adds the lower back armhole arc to the front underarm segment already in gdBArmBot;
        ' gdBArmLength then combines that with the upper part held in gdBArmTop.
        gdBArmBot = gdBArmBot + LENGTHOFARC(ArmscyeTop, LArmMid, dpP0)
        FilledCircleMarking(ArmscyeTop)
        gdBArmLength = gdBArmTop + gdBArmBot

        ' Back side seam arc from the lowered underarm end, through 0.75 toward centre back at Y =
        ' 0, out to 0.5 beyond the arm point at hem level; the hemline below ends at that same
        ' point.
        dpP1.X = BArmDepth.X - 0.75
        dpP1.Y = 0
        dpP2.X = BArmDepth.X + 0.5
        dpP2.Y = FinLength
        AddArcBP(dpP0, dpP1, dpP2)

        dpP0.X = -gdBodyWidth 'draw back hemline
        dpP0.Y = FinLength
        Select Case udtStyle.HemlineTreatment
            Case 0
                DrawHemline(dpP0, dpP2)
            Case Else
                AddLineBP(dpP0, dpP2)
        End Select
        ' The back hemline length is the straight distance from centre back to the side hem point,
        ' whichever hem treatment drew it.
        gdBHemline = LINELENGTH(dpP0, dpP2)
        If udtStyle.NumBTorsoDarts > 0 Then DrawBackWaistDarts() 'draws back waist darts if any
        If udtStyle.BKickPleat Then DrawBackKickPleat(FinLength) 'draws back kick pleat if any

        If udtSetting.SeamAll > 0 Then 'draws seam allowances if any
            AddSeams(104, colUBack, True)
            Select Case udtStyle.HemlineTreatment
                Case 0
                    ' For HemlineTreatment 0, the hem allowance is drawn as a line down the side,
                    ' SeamAll outside the hem end, and a line across at HemAllowance from the hem
                    ' back to centre back.
                    dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
                    dpP1.Y = FinLength
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = BArmDepth.X + 0.5 + udtSetting.SeamAll
                    dpP0.Y = FinLength - HemAllowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = FinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                Case Else
            End Select
        End If


        ' GetSeparatePiecesBackOffset fills dpP0 with the move applied by SeparatePieces, and its
        ' X is kept in gdBackXOffset.
        dpP0.X = -(gdBodyWidth - 2) 'writes text
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0) 'outputs back offset and separates pieces
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws the cardigan front in the same way as ClassicJacketFront, but without an underarm
    ''' extension and with a side seam that curves inward at the waist. It then calls CardiganBack
    ''' inside the same Try, so a failure while drawing the back is reported under this routine's
    ''' name.
    ''' </summary>
    Friend Sub CardiganFront() 'Draws Cardigan Front
        Try 'set needed constants and variables
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetShirtFinLength(FinLength, HemAllowance)
            GetExtensions(FExtension, BExtension)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1 'define pattern front
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            DartPoint.X = -udtSetting.FTorsoDartPosition
            DartPoint.Y = FinLength

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront) 'draws front neckline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, MidShlth, MidShlth) 'draws front shoulder
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth) 'draws front armhole
            ' Side seam arc from the arm point, through 0.5 toward centre front at Y = 0, to 0.5
            ' beyond the arm point at the hem; every hem variant below uses that hem X of
            ' FArmDepth.X - 0.5.
            dpP1.X = FArmDepth.X + 0.5
            dpP1.Y = 0
            dpP2.X = FArmDepth.X - 0.5
            dpP2.Y = FinLength
            AddArcBP(FArmDepth, dpP1, dpP2)

            Select Case udtStyle.HemShape
                Case 4
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = -3
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -3.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.5
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FArmDepth.X - 0.5
                        dpP0.Y = FinLength
                        dpP1.X = -3
                        dpP1.Y = FinLength
                        AddLineBP(dpP0, dpP1)
                        ' As in the classic front, 3 is added for the gap at centre front:
                        ' FArmDepth.X = -10 gives a line from -10.5 to -3, 7.5 long, so gdFHemline
                        ' is 10.5.
                        gdFHemline = LINELENGTH(dpP0, dpP1) + 3
                    End If
                Case Else
                    If udtSetting.CfExtension <> 0 Then
                        dpP0.X = 0
                        dpP0.Y = FinLength - udtSetting.CfExtension
                        dpP1.X = -0.25
                        dpP1.Y = FinLength - udtSetting.CfExtension
                        dpP2.X = FArmDepth.X - 0.5
                        dpP2.Y = FinLength
                        AddArcBP(dpP0, dpP1, dpP2)
                        gdFHemline = LENGTHOFARC(dpP0, dpP1, dpP2)
                    Else
                        dpP0.X = FArmDepth.X - 0.5
                        dpP0.Y = FinLength
                        dpP1.X = 0
                        dpP1.Y = FinLength
                        ' The plain cardigan hem always uses DrawHemline; HemlineTreatment is not
                        ' consulted here.
                        DrawHemline(dpP0, dpP1) 'draws front hemline
                        gdFHemline = LINELENGTH(dpP0, dpP1)
                    End If
            End Select
            If udtSetting.SeamAll > 0 Then 'draws seam allowances
                AddSeams(100, colUFront, True)
                Select Case udtStyle.HemShape
                    Case 4
                    Case Else
                        ' Hem allowance lines are drawn whenever HemShape is not 4 and CfExtension
                        ' is 0, whatever the HemlineTreatment.
                        If udtSetting.CfExtension = 0 Then
                            dpP0.X = FArmDepth.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FinLength - HemAllowance
                            dpP1.X = 0
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                            dpP0.X = FArmDepth.X - 0.5 - udtSetting.SeamAll
                            dpP0.Y = FinLength
                            dpP1.X = FArmDepth.X - 0.5 - udtSetting.SeamAll
                            dpP1.Y = FinLength - HemAllowance
                            DrawHemlineSeam(dpP0, dpP1)
                        End If
                End Select
            End If
            dpP0.X = -4 'writes text
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' The back is drawn only after the front is finished, from inside this routine's Try
            ' block.
            CardiganBack() 'draws back of jacket
        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the cardigan back from centre back using DrawBackArmhole. The side seam curves 0.5
    ''' toward centre back at Y = 0 and ends 0.25 beyond the arm point at the hem. The hem is always
    ''' drawn with DrawHemline, and fixed hem allowance lines are added whenever SeamAll is
    ''' positive. The piece is then moved aside and its offset stored in gdBackXOffset.
    ''' </summary>
    Friend Sub CardiganBack() 'Draws Cardigan Back
        gActiveCAD.SetLayer(-1, 104) 'set needed constants and variables
        gActiveCAD.SetColor(-1, colUBack)
        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1 'define pattern back
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack) 'draw back neckline
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Dim BackNeck As Point2d
        BackNeck.X = gdpBNeckPt.X
        BackNeck.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(BackNeck, ShoulderPt) 'draw back shoulder
        DrawBackArmhole(BackNeck, ShoulderPt, BArmDepth) 'draw back armhole
        dpP1.X = BArmDepth.X - 0.5
        dpP1.Y = 0
        dpP2.X = BArmDepth.X + 0.25
        dpP2.Y = FinLength
        AddArcBP(BArmDepth, dpP1, dpP2)
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength

        DrawHemline(dpP0, dpP2) 'draws hemline
        gdBHemline = LINELENGTH(dpP0, dpP2)
        If udtStyle.BKickPleat Then DrawBackKickPleat(FinLength) 'draws back kick pleat
        If udtSetting.SeamAll > 0 Then 'draws seam allowances
            AddSeams(104, colUBack, True)
            dpP0.X = BArmDepth.X + 0.25 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = BArmDepth.X + 0.25 + udtSetting.SeamAll
            dpP1.Y = FinLength
            DrawHemlineSeam(dpP0, dpP1)
            dpP0.X = BArmDepth.X + 0.25 + udtSetting.SeamAll
            dpP0.Y = FinLength - HemAllowance
            dpP1.X = -gdBodyWidth
            dpP1.Y = FinLength - HemAllowance
            DrawHemlineSeam(dpP0, dpP1)
        End If

        dpP0.X = -(gdBodyWidth - 2) 'writes text
        dpP0.Y = Depth
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0) 'outputs back offset and separates pieces
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws a cape front on layer 100 and back on layer 104 with no sleeve or separate shoulder
    ''' seam. Each piece is an arc from the neck point to a widened arm point, a straight side
    ''' flaring outward, and a curved hem back to the centre line. It does not call
    ''' GetShirtFinLength, and the neckline routines receive HemWidth as the hem allowance.
    ''' </summary>
    Friend Sub Cape()
        Try
            gActiveCAD.SetLayer(-1, 100) 'Set the current layer.
            gActiveCAD.SetColor(-1, colUFront) 'Set the current color.
            ' The cape hem sits at the negated FinLength setting, so a fin length of 20 puts the
            ' hem at Y = -20.
            FinLength = -udtSetting.FinLength
            ' The cape chest line is two thirds of Cf less 2, for example Cf 18 gives Depth 10.
            Depth = udtMeas.Cf / 3 * 2 - 2
            Dim halfChest, Chest As Double
            Dim FrontSidePt, BackSidePt As Point2d
            ' Cape width is a quarter of chest plus ease, plus 0.5, then enlarged by a quarter:
            ' ChestCir 38 and ChestEase 4 give 42 / 4 + 0.5 = 11 and Chest = 13.75.
            halfChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4 + 0.5
            Chest = halfChest + halfChest / 4 'chest width is half chest width + 1/4

            FArmDepth.X = -Chest
            FArmDepth.Y = Depth
            DrawNecklineFront(FinLength, udtSetting.HemWidth, 100, colUFront)

            dpP1.X = -(Chest - 0.25)
            dpP1.Y = Depth + 1
            ' The shoulder-to-arm edge is a single arc from the front neck point to the arm point,
            ' bowed by a control point 0.25 inside the chest width and 1 above the chest line.
            AddArcBP(gdpFNeckPt, dpP1, FArmDepth)

            ' The side flare is derived with Locate from a hem-level point 3 beyond the chest
            ' width, the arm point and a distance of 0.5; FrontSidePt then starts the curved hem
            ' that ends at centre front.
            dpP1.X = -(Chest + 3)
            dpP1.Y = FinLength
            Locate(dpP1, FArmDepth, 0.5, FrontSidePt)
            AddLineBP(FArmDepth, FrontSidePt)
            Dim HemCenter As Point2d

            HemCenter.X = 0
            HemCenter.Y = FinLength
            dpP1.X = -3
            dpP1.Y = FinLength
            DrawHemlineCurve(FrontSidePt, dpP1, HemCenter)

            ' Grainline drawn with DrawMarkings, 4 in from the chest width, from Y = 4.5 down to Y
            ' = -3.
            dpP0.X = -(Chest - 4)
            dpP0.Y = 4.5
            dpP1.X = -(Chest - 4)
            dpP1.Y = -3
            DrawMarkings(dpP0, dpP1) 'draw grainline

            ' DrawFlaredFrontHemline runs only when there are seam allowances, and it runs before
            ' AddSeams.
            If udtSetting.SeamAll > 0 Then 'if seam allowances
                DrawFlaredFrontHemline(FArmDepth, FrontSidePt, HemCenter)
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -5 'text
            dpP0.Y = Depth
            gsPieceName = "Cape Front"
            DrawStyleText(dpP0, 100)
            gActiveCAD.SetLayer(-1, 104) 'Set the current layer 104.
            gActiveCAD.SetColor(-1, colUBack) 'Set the current color colUBack.
            DrawNecklineBack(FinLength, udtSetting.HemWidth, 104, colUBack) 'Draw neckline for back.

            gActiveCAD.SetLayer(-1, 104) 'Set the current layer 104.
            gActiveCAD.SetColor(-1, colUBack) 'Set the current color colUBack.
            ' The back arm point is 0.5 narrower than the front, measured from centre back:
            ' gdBodyWidth 30 and Chest 13.75 put it at X = -16.75.
            BArmDepth.X = -(gdBodyWidth - (Chest - 0.5))
            BArmDepth.Y = Depth
            dpP1.X = -(gdBodyWidth - (Chest - 0.75))
            dpP1.Y = Depth + 1
            AddArcBP(gdpBNeckPt, dpP1, BArmDepth) 'Draw armhole.

            dpP1.X = -(gdBodyWidth - (Chest + 3))
            dpP1.Y = FinLength
            Locate(dpP1, BArmDepth, 0.5, BackSidePt) 'Draw back armhole side.
            AddLineBP(BArmDepth, BackSidePt)
            Dim HemCenter2 As Point2d

            HemCenter2.X = -gdBodyWidth
            HemCenter2.Y = FinLength
            dpP1.X = -(gdBodyWidth - 3)
            dpP1.Y = FinLength
            DrawHemlineCurve(BackSidePt, dpP1, HemCenter2)
            If udtStyle.BKickPleat Then
                DrawBackKickPleat(FinLength)
            End If 'If back kick pleat exists, draw it.

            If udtSetting.SeamAll > 0 Then
                DrawFlaredBackHemline(BArmDepth, BackSidePt, HemCenter2)
                AddSeams(104, colUBack, True)
            End If

            dpP0.X = -(gdBodyWidth - 2) 'text
            dpP0.Y = Depth
            gsPieceName = "Cape Back"
            DrawText(dpP0, 104)
            ' The cape back is moved by the standard back offset, but dpP0.X is not copied to
            ' gdBackXOffset here.
            GetSeparatePiecesBackOffset(dpP0)
            SeparatePieces(104, dpP0)
        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a short bolero front that ends at the waist line (FinLength 0) and has a curved front
    ''' opening in place of a straight centre front, then calls BoleroBack inside the same Try. The
    ''' neck and shoulder points come from CalcNeckShoulderPoints rather than a neckline-drawing
    ''' routine, and the hem allowance is simply SeamAll.
    ''' </summary>
    Friend Sub BoleroFront() 'Draws Bolero Front
        Try 'set needed constants and variables
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            FinLength = 0
            HemAllowance = udtSetting.SeamAll
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            DartPoint.X = -udtSetting.FTorsoDartPosition
            ' The front opening reaches 0.5 from centre front at half of Cf, for example Y = 9 for
            ' Cf 18.
            DartPoint.Y = udtMeas.Cf - udtMeas.Cf / 2
            FArmDepth.X = -FChest
            FArmDepth.Y = Depth - udtSetting.Armdrop
            CalcNeckShoulderPoints() 'define pattern front
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' Front opening: an arc from the neck point to (-0.5, Cf / 2), whose control point is
            ' found with Locate 1 from the lower end and then shifted 0.25 toward centre front.
            dpP0.X = -0.5
            dpP0.Y = DartPoint.Y
            Locate(dpP0, gdpFNeckPt, 1, dpP1)
            dpP1.X = dpP1.X + 0.25
            AddArcBP(gdpFNeckPt, dpP1, dpP0) 'draws front neckline
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt) 'draws front shoulder
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth) 'draws front armhole 
            ' The side seam narrows by 1 toward centre front between the arm point and Y = 0, so
            ' arm X -10 gives side waist X -9. The lower edge is an arc from the opening end to
            ' that side waist point, through a control point 0.25 inside it.
            FSideWaist.X = FArmDepth.X + 1
            FSideWaist.Y = 0
            AddLineBP(FArmDepth, FSideWaist) 'draws front side seam
            dpP0.X = -0.5
            dpP0.Y = DartPoint.Y
            dpP1.X = FSideWaist.X + 0.25
            dpP1.Y = FSideWaist.Y
            AddArcBP(dpP0, dpP1, FSideWaist)
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            dpP0.X = -4
            dpP0.Y = gdpFShldPt.Y - 3
            dpP1.X = -4
            dpP1.Y = 4
            ' Grainline 4 from centre front, running from 3 below the shoulder point down to Y =
            ' 4.
            DrawGrainline(dpP0, dpP1)
            dpP0.X = -5
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            BoleroBack() 'call subroutine to draw bolero back
        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the bolero back. The centre back neck height is Cb, set in this routine.
    ''' </summary>
    Friend Sub BoleroBack() 'Draws Bolero Back
        gActiveCAD.SetLayer(-1, 104) 'set needed constants and variables
        gActiveCAD.SetColor(-1, colUBack)
        ' FinLength 0 makes both the centre-back line and the lower edge end on the waist line at
        ' Y = 0.
        FinLength = 0
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1 'define pattern back
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth - udtSetting.Armdrop
        ' Both Calc routines run before the global back neck and shoulder points are read;
        ' BoleroFront calls only CalcNeckShoulderPoints.
        CalcNeckline()
        CalcNeckShoulderPoints()
        ' With Cb 18 and BNeckDepth 1, Cb becomes 17, and the centre-back line runs from there
        ' down to Y = 0.
        Cb = udtMeas.Cb - udtSetting.BNeckDepth
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        DrawBackShoulderLine(NeckPt, ShoulderPt) 'draws back shoulder
        DrawBackArmhole(NeckPt, ShoulderPt, BArmDepth) 'draws back armhole
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        ' Back neck arc from centre back, through a control point 0.5 + BNeckWidth out and
        ' BNeckHeight above Cb, to the neck end of the shoulder.
        dpP1.X = -gdBodyWidth + 0.5 + udtSetting.BNeckWidth
        dpP1.Y = Cb + udtSetting.BNeckHeight
        AddArcBP(dpP0, dpP1, gdpBNeckPt)
        ' The back side seam moves 1 toward centre back at Y = 0, so front and back each narrow by
        ' 1 between chest and waist.
        BSideWaist.X = BArmDepth.X - 1
        BSideWaist.Y = 0
        AddLineBP(BArmDepth, BSideWaist) 'draws back side seam
        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        AddLineBP(dpP0, BSideWaist)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        ' Seam allowances are added before GetSeparatePiecesBackOffset reuses dpP0 for the move.
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        GetSeparatePiecesBackOffset(dpP0) 'output back offset and separates pieces
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws the trench coat front on layer 100, then draws the remaining trench coat pieces in
    ''' this order: back, belt, epaulettes, sleeve straps only when SleeveCuff is 0, and belt loops.
    ''' The side seam and hem come from DrawTorsoFront, which receives the arm point and ArmscyeTop.
    ''' gdFShLth set here sizes the back shoulder and the epaulettes, so those pieces depend on this
    ''' routine running first.
    ''' </summary>
    Friend Sub TrenchCoatFront()

        Try
            gActiveCAD.SetLayer(-1, 100) 'Set the current layer.
            gActiveCAD.SetColor(-1, colUFront) 'Set the current color.
            GetShirtFinLength(FinLength, HemAllowance)
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetWaist(FWaist, BWaist)

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FinLength
            ' The arm point is derived with Locate from the chest point (-FChest, Depth), the hip
            ' point at hem level and Armdrop, then raised 0.5; the side waist point shares its X.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FSideWaist.X = FArmDepth.X
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.Y = 0
            ' The side seam length is measured from the raised arm point straight down to Y = 0,
            ' before FSideWaist is moved up to the arm point further on.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            DrawNecklineFront(FinLength, HemAllowance, 100, colUFront) 'draws front neckline
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt) 'calculate front key lengths for armhole pattern

            ' Front armhole guide points: UArmMid is 0.125 toward centre front and 0.75 below the
            ' shoulder. ArmscyeTop is halfway between the shoulder and arm-point heights, moved
            ' outward by FChestWidth and up by FChestLevel. Shoulder Y 16 and arm Y 10.5 give Y
            ' 13.25 before FChestLevel.
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderPt, ShoulderPt) 'draws front shoulder
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth) 'draws front armhole

            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
            DrawTorsoFront(FArmDepth, ArmscyeTop)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If

            dpP0.X = -4 'text
            dpP0.Y = FArmDepth.Y
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            ' The back must follow the front here because TrenchCoatBack uses gdFShLth to build
            ' its shoulder.
            TrenchCoatBack()
            TrenchCoatBelt()
            TrenchCoatEpaulettes()
            If udtStyle.SleeveCuff = 0 Then TrenchCoatSleeveStraps()
            TrenchCoatBeltLoops()
        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the trench coat back on layer 104 and moves it aside. It resets giBBodySide to 0,
    ''' takes its arm height from the global gdpFArmDepth instead of computing it, and builds the
    ''' back shoulder from the front shoulder length gdFShLth, so it relies on TrenchCoatFront
    ''' having run. The side seam and hem come from DrawTorsoBack.
    ''' </summary>
    Friend Sub TrenchCoatBack()

        gActiveCAD.SetLayer(-1, 104) 'Set the current layer 104.
        gActiveCAD.SetColor(-1, colUBack)
        giBBodySide = 0
        GetShirtFinLength(FinLength, HemAllowance)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        BArmDepth.X = -(gdBodyWidth - BChest)
        ' The back arm height is copied from the global front arm depth so front and back side
        ' seams start at the same level.
        BArmDepth.Y = gdpFArmDepth.Y
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = 0
        DrawNecklineBack(FinLength, HemAllowance, 104, colUBack) 'Draw neckline for back.

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        Dim BackNeck As Point2d
        BackNeck.X = gdpBNeckPt.X
        BackNeck.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' The back shoulder is rebuilt with Locate from the back neck point, the neckline
        ' routine's shoulder point and gdFShLth, then drawn as a straight line.
        Locate(BackNeck, ShoulderPt, gdFShLth, ShoulderPt)
        AddLineBP(BackNeck, ShoulderPt)

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ' Unlike ClassicJacketBack, Armdrop is not subtracted again when placing ArmscyeTop here.
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        DrawBackArmhole(BackNeck, ShoulderPt, BArmDepth) 'Draw armhole.

        ' The side point is set at the arm point, both X and Y, just before DrawTorsoBack receives
        ' BArmDepth.
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BArmDepth.Y
        DrawTorsoBack(BArmDepth) 'Draw back torso.

        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
    End Sub
    ''' <summary>
    ''' Draws a one-piece hooded jacket front: a hood extension above the neck, a centre-front line
    ''' with a parallel edge 5 beyond it, a shoulder line that continues straight into the sleeve to
    ''' the cuff, a curved underarm and a straight hem at hip width. It then calls HoodedJacketBack
    ''' inside the same Try; the back reads gdFShLth as set here.
    ''' </summary>
    Friend Sub HoodedJacketFront()
        Dim Gusset As Point2d
        Dim Gusset2 As Point2d
        Try
            gActiveCAD.SetLayer(-1, 100) 'Set the current layer.
            gActiveCAD.SetColor(-1, colUFront) 'Set the current color.
            ' The hem is at Y = -FinLength, held in the Integer FrontFinLength, and the hem
            ' allowance is HemWidth.
            FrontFinLength = -udtSetting.FinLength
            HemAllowance = udtSetting.HemWidth
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            CalcNeckline()
            CalcNeckShoulderPoints()

            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' The neck point is repositioned with Locate by 0.75 along the neck–shoulder line and
            ' the shoulder by -1, then the shoulder is raised 0.5; gdFShLth is measured after all
            ' three changes.
            Locate(NeckPt, ShoulderPt, 0.75, NeckPt)
            Locate(ShoulderPt, NeckPt, -1, ShoulderPt)
            ShoulderPt.Y = ShoulderPt.Y + 0.5
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            FArmDepth.X = -FHip
            FArmDepth.Y = Depth

            ' Centre front runs from the hood top at Cf + 17 (35 for Cf 18) down to the hem. A
            ' parallel edge 5 beyond it at positive X covers the same height, and the top edge
            ' joins X = -2.25 to that edge.
            dpP0.X = 0
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = 0
            dpP1.Y = FrontFinLength
            DrawCF(dpP0, dpP1)
            dpP0.X = 5
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = 5
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -2.25
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = 5
            dpP1.Y = udtMeas.Cf + 17
            AddLineBP(dpP0, dpP1)

            ' Hood front curve: an arc from the hood top at X = -2.25 down to 8 above the neck
            ' point, then a straight segment down to 2 above it.
            dpP0.X = -2.25
            dpP0.Y = udtMeas.Cf + 17
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 8.25
            dpP2.X = NeckPt.X
            dpP2.Y = NeckPt.Y + 8
            AddArcBP(dpP0, dpP1, dpP2)
            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 8
            AddLineBP(dpP0, dpP1)

            ' The neckline is an arc from 2 above the neck point to a point Locate gives 2 along
            ' the neck–shoulder line, then a straight line on to the shoulder.
            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2
            dpP1.X = NeckPt.X
            dpP1.Y = NeckPt.Y + 1.75
            Locate(NeckPt, ShoulderPt, 2, dpP2)
            AddArcBP(dpP0, dpP1, dpP2)
            AddLineBP(dpP2, ShoulderPt)

            ' Notches at 2 and 8 above the neck point; HoodedJacketBack notches the hood at Cb + 8
            ' and at 6 along its neck arc.
            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 2
            DrawTriangleMarking(dpP0) 'draw neckline markings
            dpP0.X = NeckPt.X
            dpP0.Y = NeckPt.Y + 8
            DrawTriangleMarking(dpP0)

            RectangleMarking(ShoulderPt)
            ' The sleeve top continues the shoulder line to Gusset at shoulder length plus
            ' SleeveLength from the neck point, for example 6 + 24 = 30. LinePt with -gdRAngle
            ' then sets the cuff end Gusset2, half of SleeveHemCir from Gusset.
            Locate(NeckPt, ShoulderPt, gdFShLth + udtSetting.SleeveLength, Gusset) 'draw top of hooded jacket front
            AddLineBP(ShoulderPt, Gusset)
            Locate(Gusset, ShoulderPt, udtSetting.SleeveHemCir / 2, Gusset2)
            LinePt(Gusset, Gusset2, udtSetting.SleeveHemCir / 2, -gdRAngle, Gusset2)
            AddLineBP(Gusset, Gusset2)
            LinePt(Gusset2, Gusset, udtSetting.SleeveHemCir / 2, -gdRAngle, P0)
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            FindInt(Gusset2, P0, FArmDepth, dpP1, P1)
            ' The underarm corner at FArmDepth is replaced by an arc. P1 and P2 lie 6 from the
            ' corner along the side and toward Gusset2, and the control point P0 lies 2.5 from it,
            ' turned by -gdRAngle / 2. Straight lines then join the hem side point to P1 and the
            ' cuff to P2.
            Locate(FArmDepth, dpP1, 2.5, P0)
            LinePt(FArmDepth, P0, 2.5, -(gdRAngle / 2), P0)
            Locate(FArmDepth, dpP1, 6, P1)
            Locate(FArmDepth, Gusset2, 6, P2)
            AddArcBP(P1, P0, P2)
            AddLineBP(dpP1, P1)
            AddLineBP(Gusset2, P2)

            ' The hem runs straight across from the edge at X = 5 to the hip-width side.
            dpP0.X = 5
            dpP0.Y = FrontFinLength
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            AddLineBP(dpP0, dpP1)

            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            HoodedJacketBack()
        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the hooded jacket back on layer 104 and the hood on layer 132. It computes its own
    ''' chest, hip, centre-back and shoulder geometry instead of calling GetChest or GetHip, and it
    ''' overwrites the globals gdpBNeckPt, gdpBShldPt and gdBNeckLength. Neck and shoulder heights
    ''' are copied from gdpFNeckPt and gdpFShldPt, and the shoulder length comes from gdFShLth. With
    ''' no Try block, a failure surfaces in HoodedJacketFront's handler when this is called from
    ''' there.
    ''' </summary>
    Friend Sub HoodedJacketBack()
        FinLength = -udtSetting.FinLength
        ' Quarter chest and quarter hip are both set to the larger value, so the back side is
        ' straight: 42 and 40 around (with ease) give 10.5 for both.
        BChest = (udtMeas.ChestCir + udtSetting.ChestEase) / 4
        BHip = (udtMeas.HipCir + udtSetting.HipEase) / 4
        Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
        If BChest > BHip Then
            BHip = BChest
        Else
            BChest = BHip
        End If
        ' The centre-back height simplifies to Depth + Cb / 2 + 0.375, so Depth 11 and Cb 18 give
        ' 20.375; Fb is 1.625 higher (22) and is used as the neck-point height.
        Cb = Depth + 1 - udtMeas.Cb / 2 + udtMeas.Cb - 0.625
        Fb = Cb + 1.625
        Bsw = udtMeas.BWidth / 2 + gdDesignEase
        ' Shoulder rise by Pythagoras from the slope length gdBSlope and the half back width plus
        ' ease: gdBSlope 10 and Bsw 8 give 6. If Bsw exceeds gdBSlope, Math.Sqrt receives a
        ' negative number and returns NaN.
        BShHt = Sqrt((gdBSlope ^ 2) - (Bsw ^ 2))
        ' Neck width is ((NeckCir + 1) / 2 - 1) / 2, so NeckCir 15 gives 3.5; the neck point sits
        ' 0.25 less than that from centre back.
        Neck = ((udtMeas.NeckCir + 1) / 2 - 1) / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        NeckPt.X = -(gdBodyWidth - (Neck - 0.25))
        NeckPt.Y = Fb
        ShoulderPt.X = -(gdBodyWidth - Bsw)
        ShoulderPt.Y = BShHt
        ' The back neck and shoulder globals are rebuilt with Locate using NeckWidth and gdFShLth
        ' + 0.75. They are then given the front heights, and the neck point is moved by 0.75 along
        ' the shoulder, matching the 0.75 neck shift in HoodedJacketFront.
        Locate(NeckPt, ShoulderPt, udtSetting.NeckWidth, gdpBNeckPt)
        Locate(gdpBNeckPt, ShoulderPt, gdFShLth + 0.75, gdpBShldPt)
        gdpBNeckPt.Y = gdpFNeckPt.Y
        gdpBShldPt.Y = gdpFShldPt.Y
        Locate(gdpBNeckPt, gdpBShldPt, 0.75, gdpBNeckPt)
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        dpP0.X = -gdBodyWidth
        ' The centre-back line extends SeamAll past the neck and the hem so it runs through the
        ' allowances; its handle is fetched straight after drawing so it can be tagged as the
        ' mirror line.
        dpP0.Y = Cb + udtSetting.SeamAll
        dpP1.X = -gdBodyWidth
        dpP1.Y = FinLength - udtSetting.SeamAll
        DrawCB(dpP0, dpP1)

        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0) 'mark this line as the mirror line
        dpP0.X = -(gdBodyWidth - 0.25)
        dpP0.Y = Cb / 2
        DrawCBText(dpP0)
        ' The back neck arc runs from centre back to 0.5 above the neck end of the shoulder; its
        ' arc length goes to gdBNeckLength and is reused below as a horizontal distance on the
        ' hood.
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.5)
        dpP1.Y = Cb
        dpP2.X = gdpBNeckPt.X
        dpP2.Y = gdpBNeckPt.Y + 0.5
        AddArcBP(dpP0, dpP1, dpP2)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        dpP0.X = gdpBNeckPt.X
        dpP0.Y = gdpBNeckPt.Y + 0.5
        Locate(gdpBShldPt, gdpBNeckPt, 0.25, dpP1)
        AddArcBP(dpP0, dpP1, gdpBShldPt)
        RectangleMarking(gdpBShldPt)
        Dim Gusset, Gusset2 As Point2d
        ' The sleeve and underarm follow the same steps as the front, but with +gdRAngle because
        ' the back piece extends in the opposite direction.
        Locate(gdpBNeckPt, gdpBShldPt, gdFShLth + udtSetting.SleeveLength, Gusset)
        AddLineBP(gdpBShldPt, Gusset)
        Locate(Gusset, gdpBShldPt, udtSetting.SleeveHemCir / 2, Gusset2)
        LinePt(Gusset, Gusset2, udtSetting.SleeveHemCir / 2, gdRAngle, Gusset2)
        AddLineBP(Gusset, Gusset2) 'draws top of hooded jacket back

        LinePt(Gusset2, Gusset, udtSetting.SleeveHemCir / 2, gdRAngle, P0)
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        FindInt(Gusset2, P0, BArmDepth, dpP1, P1)
        Locate(BArmDepth, dpP1, 2.5, P0)
        LinePt(BArmDepth, P0, 2.5, gdRAngle / 2, P0)
        Locate(BArmDepth, dpP1, 6, P1)
        Locate(BArmDepth, Gusset2, 6, P2)
        AddArcBP(P1, P0, P2)
        AddLineBP(dpP1, P1)
        AddLineBP(Gusset2, P2)

        dpP0.X = -gdBodyWidth
        dpP0.Y = FinLength
        dpP1.X = -(gdBodyWidth - BHip)
        dpP1.Y = FinLength
        AddLineBP(dpP0, dpP1) 'draws bottom of hooded jacket back

        ' Hood on layer 132: its neck edge spans gdBNeckLength horizontally from centre back, so
        ' it matches the back neck arc length. Its back curve bulges 0.75 beyond the centre-back
        ' line at Cb + 8 and rises to the crown at Cb + 14.5, 5.5 in from centre back.
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -(gdBodyWidth - 0.25)
        dpP1.Y = Cb
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = Cb + 0.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -gdBodyWidth
        dpP0.Y = Cb
        dpP1.X = -gdBodyWidth
        dpP1.Y = Cb + 0.25
        dpP2.X = -(gdBodyWidth + 0.75)
        dpP2.Y = Cb + 8
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth + 0.75)
        dpP0.Y = Cb + 8
        dpP1.X = -(gdBodyWidth - 5.25)
        dpP1.Y = Cb + 14.5
        dpP2.X = -(gdBodyWidth - 5.5)
        dpP2.Y = Cb + 14.5
        AddArcBP(dpP0, dpP1, dpP2)
        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 14.5
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = Cb + 8
        AddLineBP(dpP0, dpP1)

        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 8
        DrawTriangleMarking(dpP0) 'draws back neckline marking
        dpP0.X = -(gdBodyWidth - 5.5)
        dpP0.Y = Cb + 8
        dpP1.X = -(gdBodyWidth - 5.5)
        dpP1.Y = Cb + 7.75
        dpP2.X = -(gdBodyWidth - gdBNeckLength)
        dpP2.Y = Cb + 0.5
        AddArcBP(dpP0, dpP1, dpP2)
        ' LocatePtArc places the second hood notch 6 along the neck arc from its upper end.
        LocatePtArc(dpP0, dpP1, dpP2, 6, P0)
        DrawTriangleMarking(P0)
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Cb / 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = Cb + 7.75
        gsPieceName = "Hood"
        DrawText(dpP0, 132)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(132, colYBack, True)

        ' The back is shifted left by twice SleeveLength and the hood by twice gdShWrist and 2 up;
        ' gdBackXOffset is not updated here.
        dpP0.X = -(udtSetting.SleeveLength * 2)
        dpP0.Y = 0
        SeparatePieces(104, dpP0)
        dpP0.X = -(gdShWrist * 2)
        dpP0.Y = 2
        SeparatePieces(132, dpP0)
    End Sub
    ''' <summary>
    ''' Draws half of the trench coat belt on layer 144 as a rectangle from X = 0 to centre back at
    ''' -BeltLength, tags its centre-back line as the mirror line, and moves the piece above the
    ''' body pieces.
    ''' </summary>
    Friend Sub TrenchCoatBelt()
        gActiveCAD.SetLayer(-1, 144)
        gActiveCAD.SetColor(-1, colFBelt)
        Dim BeltLength, BeltHeight As Double
        ' The half-belt length is 1.5 times the waist divided by 2, so WaistCir 32 gives 24; the
        ' belt is two strap widths tall.
        BeltLength = (udtMeas.WaistCir * 1.5) / 2 'calculates length of trench coat belt
        BeltHeight = udtSetting.StrapWidth * 2
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = BeltHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = -BeltLength
        ' The centre-back line extends SeamAll beyond both long edges.
        dpP0.Y = -udtSetting.SeamAll
        dpP1.X = -BeltLength
        dpP1.Y = BeltHeight + udtSetting.SeamAll
        DrawCB(dpP0, dpP1) 'draws center back seam of trench coat belt
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0) 'mark this line as the mirror line
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -BeltLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = BeltHeight
        dpP1.X = -BeltLength
        dpP1.Y = BeltHeight
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then AddSeams(144, colFBelt, False)
        dpP0.X = -(BeltLength / 2)
        dpP0.Y = BeltHeight / 2
        gsPieceName = "Belt"
        DrawText(dpP0, 144)
        ' The belt goes to Y = Cf + 5; the straps, epaulettes and loops are placed higher using
        ' multiples of StrapWidth.
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + 5
        SeparatePieces(144, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a fixed 12 by 3 sleeve strap rectangle on layer 124; its size ignores the measurements
    ''' and StrapWidth, which only sets where it is placed (Cf + 5 + 5 strap widths).
    ''' </summary>
    Friend Sub TrenchCoatSleeveStraps()
        gActiveCAD.SetLayer(-1, 124)
        gActiveCAD.SetColor(-1, colCuff)
        Dim StrapLength, StrapWidth As Double
        StrapLength = 12 'calculates length and width of trench coat sleeve straps
        StrapWidth = 3
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -StrapLength
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -StrapLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = -StrapLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then AddSeams(124, colCuff, False)
        dpP0.X = -(StrapLength / 2)
        dpP0.Y = StrapWidth / 2
        gsPieceName = "Sleeve Straps"
        DrawText(dpP0, 124)
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + 5 + udtSetting.StrapWidth * 5
        SeparatePieces(124, dpP0)
    End Sub
    ''' <summary>
    ''' Draws one epaulette on layer 143: a rectangle gdFShLth long and 1.5 wide, closed at X = 0 by
    ''' a point reaching 1 beyond it, with the first point line tagged with a copy count of 3. It
    ''' depends on gdFShLth from TrenchCoatFront.
    ''' </summary>
    Friend Sub TrenchCoatEpaulettes()
        gActiveCAD.SetLayer(-1, 143)
        gActiveCAD.SetColor(-1, colStraps)
        Dim EpauletteLength, StrapWidth As Double
        EpauletteLength = gdFShLth
        StrapWidth = 1.5
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 1
        dpP1.Y = StrapWidth / 2
        AddLineBP(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 3)

        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = 1
        dpP1.Y = StrapWidth / 2
        AddLineBP(dpP0, dpP1) 'calculates length and width of epaulettes
        dpP0.X = -EpauletteLength
        dpP0.Y = 0
        dpP1.X = -EpauletteLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -EpauletteLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = StrapWidth
        dpP1.X = -EpauletteLength
        dpP1.Y = StrapWidth
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then AddSeams(143, colStraps, False)
        dpP0.X = -(EpauletteLength / 2)
        dpP0.Y = StrapWidth / 2
        gsPieceName = "Epaulette"
        DrawText(dpP0, 143)
        dpP0.X = 0
        dpP0.Y = udtMeas.Cf + 5 + udtSetting.StrapWidth * 3
        SeparatePieces(143, dpP0)
    End Sub
    ''' <summary>
    ''' Belt loop rectangle of StrapWidth + 1 by 1, so StrapWidth 1.5 gives 2.5 by 1; it is placed
    ''' at the epaulettes' height and shifted left by three loop widths.
    ''' </summary>
    Friend Sub TrenchCoatBeltLoops()
        gActiveCAD.SetLayer(-1, 135)
        gActiveCAD.SetColor(-1, colWaistband)
        Dim LoopWidth, LoopHeight As Double
        LoopWidth = udtSetting.StrapWidth + 1
        LoopHeight = 1
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = 0
        dpP1.Y = LoopHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = -LoopWidth
        dpP0.Y = 0
        dpP1.X = -LoopWidth
        dpP1.Y = LoopHeight
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -LoopWidth
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = LoopHeight
        dpP1.X = -LoopWidth
        dpP1.Y = LoopHeight
        AddLineBP(dpP0, dpP1)
        If udtSetting.SeamAll > 0 Then AddSeams(135, colWaistband, False)
        dpP0.X = -(LoopWidth / 1.5)
        dpP0.Y = LoopHeight / 2
        gsPieceName = "Belt Loops"
        DrawText(dpP0, 135)
        dpP0.X = -(LoopWidth * 3)
        dpP0.Y = udtMeas.Cf + 5 + udtSetting.StrapWidth * 3
        SeparatePieces(135, dpP0)
    End Sub
    ''' <summary>
    ''' Draws a poncho front and back. On each, a straight line runs from the neck past the shoulder
    ''' to an over-arm point, a cuff-width edge drops at an angle of gdRAngle, and a line slopes
    ''' down to a hem point. The back copies the front's over-arm height and hem length so the two
    ''' pieces match.
    ''' </summary>
    Friend Sub Poncho()
        Dim FNeckFold, Gusset, Gusset2, LowFrontNeck As Point2d
        Dim EpauletteLength, Fabric, FrontExt As Double
        Try
            gActiveCAD.SetLayer(-1, 100) 'Set the current layer.
            gActiveCAD.SetColor(-1, colUFront) 'Set the current color.
            GetHip(FHip, BHip) 'determine hip
            Depth = udtMeas.Cf - udtMeas.Cb / 3 - 1
            FrontFinLength = -udtSetting.FinLength 'set needed constants and variables
            BackFinLength = FrontFinLength
            ' EpauletteLength here is the over-arm extension beyond the shoulder, SleeveLength +
            ' 6.
            EpauletteLength = udtSetting.SleeveLength + 6
            HemAllowance = udtSetting.SeamAll
            ' Fabric is half of SleeveCuffLength when there is a cuff, otherwise half of
            ' SleeveHemCir.
            If udtStyle.SleeveCuff > 0 Then 'determine if wrist is cuff with its length or sleeve with the length of the wrist gathered into cuff presently circumference dependent
                Fabric = udtSetting.SleeveCuffLength / 2
            Else
                Fabric = udtSetting.SleeveHemCir / 2
            End If
            GetExtensions(FrontExt, BExtension)
            DrawNecklineFront(FrontFinLength, HemAllowance, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y + 0.5
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            ' The over-arm line runs from the neck point to Gusset at shoulder length plus
            ' extension, for example 6 + 30 = 36; its length is stored as gdSleeveOverarmLength.
            Locate(NeckPt, ShoulderPt, EpauletteLength + gdFShLth, Gusset) 'define neckline center line
            AddLineBP(NeckPt, Gusset)
            gdSleeveOverarmLength = LINELENGTH(NeckPt, Gusset)
            Locate(Gusset, ShoulderPt, Fabric, Gusset2)
            LinePt(Gusset, Gusset2, Fabric, -gdRAngle, Gusset2)
            AddLineBP(Gusset, Gusset2)
            ' The front hem ends halfway between centre front and Gusset in X, so Gusset.X -34
            ' gives -17; gdFHemline is the hem length from X = 0 to that point.
            FNeckFold.X = Gusset.X / 2
            FNeckFold.Y = FrontFinLength
            AddLineBP(Gusset2, FNeckFold)

            dpP0.X = 0
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, FNeckFold)
            gdFHemline = LINELENGTH(dpP0, FNeckFold)
            dpP0.X = 0
            dpP0.Y = 0
            dpP1.X = -2
            dpP1.Y = 0
            DrawMarkings(dpP0, dpP1)

            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True) 'draws poncho seam allowances
            dpP0.X = -(FHip - 2)
            dpP0.Y = Depth
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            DrawNecklineBack(BackFinLength, HemAllowance, 104, colUBack) 'draws back neckline
            gActiveCAD.SetLayer(-1, 104)
            gActiveCAD.SetColor(-1, colUBack)
            BNeckPt.X = gdpBNeckPt.X
            BNeckPt.Y = gdpBNeckPt.Y
            LowFrontNeck.X = gdpBShldPt.X
            LowFrontNeck.Y = gdpBShldPt.Y + 0.5
            ' Back over-arm: the direction point is set gdFShLth from the back neck. Gusset is
            ' placed at the front over-arm length, forced to the front Gusset's height, then
            ' placed again at that length along the new direction, so the back over-arm line keeps
            ' the front's length.
            Locate(BNeckPt, LowFrontNeck, gdFShLth, LowFrontNeck)
            Dim FrontGusset As Point2d = Gusset
            Locate(BNeckPt, LowFrontNeck, EpauletteLength + gdFShLth, Gusset)
            Gusset.Y = FrontGusset.Y
            Locate(BNeckPt, Gusset, EpauletteLength + gdFShLth, Gusset) 'define neckline center line
            AddLineBP(BNeckPt, Gusset)
            Locate(Gusset, LowFrontNeck, Fabric, Gusset2)
            LinePt(Gusset, Gusset2, Fabric, gdRAngle, Gusset2)
            AddLineBP(Gusset, Gusset2)
            Dim BNeckFold As Point2d
            ' The back hem ends gdFHemline from centre back, so front and back hems are the same
            ' length.
            BNeckFold.X = -(gdBodyWidth - gdFHemline)
            BNeckFold.Y = FrontFinLength
            AddLineBP(Gusset2, BNeckFold)
            dpP0.X = -gdBodyWidth
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, BNeckFold) 'draws poncho back hemline
            If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True) 'draws poncho seam allowances
            dpP0.X = -(gdBodyWidth - 2)
            dpP0.Y = Depth
            gsPieceName = "Back"
            DrawText(dpP0, 104) 'adds text to back

            ' The back is moved left by three sleeve lengths; gdBackXOffset is not set.
            dpP0.X = -(udtSetting.SleeveLength * 3)
            dpP0.Y = 0
            SeparatePieces(104, dpP0)

        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws a poncho cut on the centre-front fold at positive X. The outer edge is at X = 0 and
    ''' the fold at X = ChestCir / 2, and the piece is Cb + FinLength tall, with a neck curve cut
    ''' from the fold corner. ChestCir 40, Cb 18 and FinLength 20 give a fold at 20, a height of 38
    ''' and a neck opening 5 wide and 4 deep.
    ''' </summary>
    Friend Sub PonchoFront() 'Draws Poncho on CF
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        dpP0.X = 0
        dpP0.Y = udtMeas.Cb + udtSetting.FinLength
        dpP1.X = 0
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = udtMeas.Cb + udtSetting.FinLength
        dpP1.X = udtMeas.ChestCir / 2 - 5
        dpP1.Y = udtMeas.Cb + udtSetting.FinLength
        ' The top edge stops 5 short of the fold, where the neck curve ends.
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = udtMeas.ChestCir / 2
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = udtMeas.ChestCir / 2
        ' The centre-front fold line reaches SeamAll above the neck corner and SeamAll below Y =
        ' 0; its handle is fetched straight after drawing so it can be tagged as the mirror line.
        dpP0.Y = udtMeas.Cb + udtSetting.FinLength - 4 + udtSetting.SeamAll
        dpP1.X = udtMeas.ChestCir / 2
        dpP1.Y = -udtSetting.SeamAll 'draws center front seam of poncho
        DrawCF(dpP0, dpP1)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetMirrorLineXData(glEHandle0) 'mark this line as the mirror line
        dpP0.X = udtMeas.ChestCir / 2
        dpP0.Y = udtMeas.Cb + udtSetting.FinLength - 4
        dpP1.X = udtMeas.ChestCir / 2 - 0.25
        dpP1.Y = udtMeas.Cb + udtSetting.FinLength - 4
        dpP2.X = udtMeas.ChestCir / 2 - 5
        dpP2.Y = udtMeas.Cb + udtSetting.FinLength
        AddArcBP(dpP0, dpP1, dpP2)
        bReturnVal = gActiveCAD.Last(glEHandle0)
        If bReturnVal Then SetNumCopiesXData(glEHandle0, 1)
        ' The same neck arc length is stored as both the front and back neck length.
        gdFNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        gdBNeckLength = LENGTHOFARC(dpP0, dpP1, dpP2)
        dpP0.X = 0
        ' Markings at 0.67 of the height, from the outer edge to a third of the half chest.
        dpP0.Y = (udtMeas.Cb + udtSetting.FinLength) * 0.67
        dpP1.X = udtMeas.ChestCir / 2 / 3
        dpP1.Y = (udtMeas.Cb + udtSetting.FinLength) * 0.67
        DrawMarkings(dpP0, dpP1)
        dpP0.X = udtMeas.ChestCir / 2 / 2
        dpP0.Y = (udtMeas.Cb + udtSetting.FinLength) / 2
        gsPieceName = "Poncho on CF Fold"
        DrawText(dpP0, 100)
        If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, False)
    End Sub
    ''' <summary>
    ''' Draws the jeans jacket front as three panels below the yoke from ArmscyeYokeFront: the
    ''' centre-front panel on layer 100, the middle panel on 102 and the side panel with the lower
    ''' armhole on 103. It moves the middle and side panels aside, then calls JeansJacketBack inside
    ''' the same Try.
    ''' </summary>
    Friend Sub JeansJacketFront()
        Try
            GetChest(FChest, BChest)
            GetHip(FHip, BHip)
            GetExtensions(FExtension, BExtension)
            CalcNeckline()
            CalcNeckShoulderPoints()
            ' The body length is capped at 4 below Y = 0: FinLength 6 gives -4 and FinLength 3
            ' gives -3.
            If udtSetting.FinLength > 4 Then
                FrontFinLength = -4
            Else
                FrontFinLength = -udtSetting.FinLength
            End If
            HemAllowance = udtSetting.SeamAll

            ' The three Depth lines reduce to Cb / 2 - 0.625 whatever Cf is, so Cb 18 gives 8.375.
            Depth = ((udtMeas.Cf / 3) * 2)
            CbWaist = Depth + 1 - udtMeas.Cb / 2
            Depth = Depth - (CbWaist - 0.375)
            dpP0.X = -FChest
            dpP0.Y = Depth
            dpP1.X = -FHip
            dpP1.Y = FrontFinLength
            ' The arm point is derived as in TrenchCoatFront: Locate along chest-to-hip with
            ' Armdrop, then raised 0.5.
            Locate(dpP0, dpP1, udtSetting.Armdrop, FArmDepth)
            FArmDepth.Y = FArmDepth.Y + 0.5
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FrontFinLength
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)

            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            If udtSetting.ShoulderLength > 0 Then ShoulderPt.Y = gdpFShldPt.Y + 0.25
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            gdFShLth = LINELENGTH(NeckPt, ShoulderPt)
            UArmMid.X = ShoulderPt.X + 0.125
            UArmMid.Y = ShoulderPt.Y - 0.75
            ArmscyeTop.X = UArmMid.X + 0.25 - udtSetting.FChestWidth
            ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - FArmDepth.Y) / 2 + udtSetting.FChestLevel
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' The yoke seam lies at ArmscyeTop's height, and all three panels start below it.
            YokeDepth = ArmscyeTop.Y
            ArmscyeYokeFront(ShoulderPt, ArmscyeTop, UArmMid, YokeDepth)
            ' This local CbNeckPt hides the module field; here it is the centre-front point at
            ' yoke height (X = 0).
            Dim CfNeckPt, CbNeckPt, CfHemPt As Point2d
            CfNeckPt.X = 0
            CfNeckPt.Y = udtMeas.Cf - udtSetting.FNeckDepth

            CfHemPt.X = 0
            CfHemPt.Y = FrontFinLength - udtSetting.CfExtension
            CbNeckPt.X = 0
            CbNeckPt.Y = YokeDepth
            ' The panel seams straddle half of LegLength, the distance from the centre-front neck
            ' point to ArmscyeTop. LegLength 9 puts them at X = -6 and -3 at the yoke and -5.25
            ' and -3.75 at the hem, so the middle panel narrows from 3 to 1.5.
            LegLength = LINELENGTH(CfNeckPt, ArmscyeTop)
            ShoulderLeft.X = -(LegLength / 2 + 1.5)
            ShoulderLeft.Y = CbNeckPt.Y
            ShoulderRight.X = -(LegLength / 2 - 1.5)
            ShoulderRight.Y = CbNeckPt.Y
            WaistRightDart.X = -(LegLength / 2 - 0.75)
            WaistRightDart.Y = CfHemPt.Y
            WaistLeftDart.X = -(LegLength / 2 + 0.75)
            WaistLeftDart.Y = CfHemPt.Y
            ' The front waist length is taken at hem level, from the centre-front hem point
            ' (offset by CfExtension) to the side.
            gdFWaistLength = LINELENGTH(CfHemPt, FSideWaist)
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)
            DrawAlternateCenterFront(CbNeckPt, FrontFinLength, FExtension, HemAllowance, 100, colUFront)
            AddLineBP(CbNeckPt, ShoulderRight)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(CfHemPt, WaistRightDart)

            ' The middle panel on layer 102 is the four-sided strip between the two seam lines;
            ' the side panel on layer 103 runs from the left seam to the armhole and side seam.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(ShoulderRight, ShoulderLeft)
            AddLineBP(ShoulderRight, WaistRightDart)
            AddLineBP(ShoulderLeft, WaistLeftDart)
            AddLineBP(WaistRightDart, WaistLeftDart)
            dpP0.X = ShoulderLeft.X + 1
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            gActiveCAD.SetLayer(-1, 103)
            gActiveCAD.SetColor(-1, colUSSFront)
            AddLineBP(ShoulderLeft, ArmscyeTop)
            AddLineBP(ShoulderLeft, WaistLeftDart)
            LArmMid.X = ArmscyeTop.X
            LArmMid.Y = ArmscyeTop.Y - 0.25
            ' Lower armhole arc from ArmscyeTop to the arm point; gdFArmLength adds it to
            ' gdFArmTop.
            AddArcBP(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmBot = LENGTHOFARC(ArmscyeTop, LArmMid, FArmDepth)
            gdFArmLength = gdFArmTop + gdFArmBot
            FilledRectangleMarking(ArmscyeTop)
            gdFSideseamLength = LINELENGTH(FSideWaist, FArmDepth)
            AddLineBP(FSideWaist, FArmDepth)
            AddLineBP(WaistLeftDart, FSideWaist)
            dpP0.X = FArmDepth.X + 3
            dpP0.Y = FArmDepth.Y
            dpP1.X = dpP0.X
            dpP1.Y = FrontFinLength + 3
            DrawGrainline(dpP0, dpP1)
            dpP0.X = ShoulderRight.X + 0.5
            dpP0.Y = ShoulderRight.Y - 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)

            dpP0.X = ShoulderLeft.X + 0.5
            dpP0.Y = ShoulderRight.Y - 2
            gsPieceName = "Center Front"
            DrawText(dpP0, 102)
            dpP0.X = FArmDepth.X + 2
            dpP0.Y = ShoulderRight.Y - 2
            gsPieceName = "Side Front"
            DrawText(dpP0, 103)
            If udtSetting.SeamAll > 0 Then AddSeams(100, colUFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(102, colUSFront, True)
            If udtSetting.SeamAll > 0 Then AddSeams(103, colUSSFront, True)
            ' GetSeparatePiecesFrontOffset fills dpP0; the middle panel moves by that offset and
            ' the side panel 3 further left with Y reset to 0, while the centre-front panel stays
            ' in place.
            GetSeparatePiecesFrontOffset(dpP0)
            SeparatePieces(102, dpP0)
            dpP0.X = dpP0.X - 3
            dpP0.Y = 0
            SeparatePieces(103, dpP0)
            JeansJacketBack()
        Catch ex As Exception
            Dim methodName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the back as a centre-back panel on layer 104 and a side-back panel with the lower
    ''' armhole on layer 105, below the ArmscyeYokeBack yoke. It moves both aside, records
    ''' gdSideBackXOffset and gdBackXOffset, then sets WaistbandWidth to 1.5 and calls
    ''' JeansJacketWaistband.
    ''' </summary>
    Friend Sub JeansJacketBack()
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        CalcNeckShoulderPoints()

        ' The same cap as the front: the body ends no more than 4 below Y = 0.
        If udtSetting.FinLength > 4 Then
            BackFinLength = -4
        Else
            BackFinLength = -udtSetting.FinLength
        End If
        HemAllowance = udtSetting.SeamAll

        ' Depth is Cb / 2 here. BArmDepth.Y starts at that height for placing ArmscyeTop and is
        ' lowered by Armdrop only later, so the armhole top ignores Armdrop while the armhole arc
        ' and side seam use the lowered point.
        Depth = udtMeas.Cb / 2
        BArmDepth.X = -(gdBodyWidth - BChest)
        BArmDepth.Y = Depth
        NeckPt.X = gdpBNeckPt.X
        NeckPt.Y = gdpBNeckPt.Y
        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y

        UArmMid.X = ShoulderPt.X - 0.125
        UArmMid.Y = ShoulderPt.Y - 0.75
        ArmscyeTop.X = UArmMid.X - 0.25 + udtSetting.BChestWidth
        ArmscyeTop.Y = ShoulderPt.Y - (ShoulderPt.Y - BArmDepth.Y) / 2 + udtSetting.BChestLevel
        YokeDepth = ArmscyeTop.Y
        GetExtensions(FExtension, BExtension)
        ArmscyeYokeBack(NeckPt, ShoulderPt, UArmMid, ArmscyeTop, YokeDepth)
        Dim CbLeg, CbHemLeg As Point2d
        CbLeg.X = -gdBodyWidth
        CbLeg.Y = YokeDepth
        CbHemLeg.X = -gdBodyWidth
        CbHemLeg.Y = BackFinLength
        ' The two back panels meet at a single hem point LegLength / 2 from centre back. The
        ' yoke-level seam point is a third of LegLength from ArmscyeTop toward centre back, so
        ' LegLength 12 gives 4 and 6.
        LegLength = LINELENGTH(CbLeg, ArmscyeTop)
        ShoulderLeft.X = ArmscyeTop.X - LegLength / 3
        ShoulderLeft.Y = YokeDepth
        WaistLeftDart.X = CbHemLeg.X + LegLength / 2
        WaistLeftDart.Y = CbHemLeg.Y
        WaistRightDart.X = WaistLeftDart.X
        WaistRightDart.Y = CbHemLeg.Y
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.X = BArmDepth.X
        BSideWaist.Y = BackFinLength
        gdBWaistLength = LINELENGTH(CbHemLeg, BSideWaist)

        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        CbNeckPt.X = -gdBodyWidth
        CbNeckPt.Y = YokeDepth
        ' The module-level CbNeckPt is set to the centre-back point at yoke height for
        ' DrawAlternateCenterBack.
        DrawAlternateCenterBack(CbNeckPt, BackFinLength, HemAllowance, BExtension, 104, colUBack)
        'Draw back legs and lines
        AddLineBP(CbLeg, ShoulderLeft) 'backWaist To shoulder
        AddLineBP(ShoulderLeft, WaistLeftDart)
        AddLineBP(CbHemLeg, WaistLeftDart)

        'draw side back
        gActiveCAD.SetLayer(-1, 105)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(ShoulderLeft, ArmscyeTop)
        AddLineBP(ShoulderLeft, WaistRightDart)

        dpP1.X = ArmscyeTop.X
        dpP1.Y = ArmscyeTop.Y - 0.25
        AddArcBP(ArmscyeTop, dpP1, BArmDepth)
        gdBArmBot = LENGTHOFARC(ArmscyeTop, dpP1, BArmDepth)
        gdBArmLength = gdBArmTop + gdBArmBot
        FilledCircleMarking(ArmscyeTop)
        AddLineBP(BArmDepth, BSideWaist)
        AddLineBP(WaistRightDart, BSideWaist)
        dpP0.X = BArmDepth.X - 3
        dpP0.Y = BArmDepth.Y
        dpP1.X = BArmDepth.X - 3
        dpP1.Y = BackFinLength + 3
        DrawGrainline(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - 1)
        dpP0.Y = ShoulderLeft.Y - 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        dpP0.X = ShoulderLeft.X + 0.5
        dpP0.Y = ShoulderLeft.Y - 2
        gsPieceName = "Side Back"
        DrawText(dpP0, 105)
        If udtSetting.SeamAll > 0 Then AddSeams(104, colUBack, True)
        If udtSetting.SeamAll > 0 Then AddSeams(105, colUSBack, True)
        ' The side back is moved by the back offset and that X is saved in gdSideBackXOffset; the
        ' back panel then goes 3 further left and its X becomes gdBackXOffset.
        GetSeparatePiecesBackOffset(dpP0)
        SeparatePieces(105, dpP0)
        gdSideBackXOffset = dpP0.X
        dpP0.X = dpP0.X - 3
        SeparatePieces(104, dpP0)
        gdBackXOffset = dpP0.X
        ' Overwrites the WaistbandWidth setting with 1.5 before the waistband is drawn, so the
        ' setting still holds 1.5 afterwards.
        udtSetting.WaistbandWidth = 1.5
        JeansJacketWaistband()
    End Sub
End Module
