' Drafts the upper bodice front and back, optional front and back belts, and the peplum or tail
' pieces below the waist as CAD geometry, with each piece on its own layer and then moved apart
' with Separatepieces. PeplumFront and PeplumBack are the entry points. Each one takes
' measurements through GetChest, GetWaist and GetHip, draws the bodice, and then dispatches on the
' belt flags and udtStyleText to the belt, straight peplum or tail-coat routines. The pieces
' depend on globals in a fixed order: PeplumFront sets gdFSideseamLength and gdFWaistLength, and
' PeplumBack reads the side seam length and sets gdBWaistLength and gdBackXOffset before the back
' belt and back peplum use them. Centre front lies at X = 0 with the body toward negative X,
' centre back lies at X = -gdBodyWidth, the waist sits near Y = RaiseWaist and the peplum hem is
' at negative Y.
Option Strict Off
Option Explicit On
Module modPeplumStyles
    ''' <summary>
    ''' Holds the result of gActiveCAD.Last after a centre line is drawn, so mirror-line data is
    ''' attached only when a last entity handle was obtained.
    ''' </summary>
    Dim bReturnVal As Boolean
    ''' <summary>
    ''' These module-level points and measurements are shared by every routine below, and several
    ''' routines overwrite the same names (FSideWaist, FHip, BSideWaist and others). A value read
    ''' here therefore reflects whichever routine set it last.
    ''' </summary>
    Dim FMidHip, BMidHip, CfWaistPt, CbWaistPt, FSideHem, BSideHem As Point2d
    Dim FSideHip, BSideHip, BUDartPoint As Point2d
    Dim FArmDepth, BArmDepth As Point2d

    ''' <summary>
    ''' These first hold the bodice waist height (RaiseWaist, plus BeltWidth when belted).
    ''' TailCoatPeplum and StraightPeplumFront later reuse them as the negative hem height.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double

    Dim ShoulderLeft, ShoulderRight, NeckPt, ShoulderPt As Point2d
    Dim WaistLeftDart, WaistRightDart, CfHem, CbHem As Point2d
    Dim BChest As Double
    ''' <summary>
    ''' dpP0 to dpP3 are scratch points. Each routine sets them before drawing with them, so calls
    ''' in between may change them freely.
    ''' </summary>
    Dim BSideWaist, dpP0, dpP1, dpP2, dpP3 As Point2d
    Dim FChest, Depth, FWaist As Double
    Dim FSideWaist, FUDartPoint As Point2d
    Dim LegLength As Double
    Dim Int1, P0, P1, P2 As Point2d
    Dim FWDart, FHip, BHip, BWaist, HemAllowance, FExtension, BExtension, BWDart As Double

    ''' <summary>
    ''' Drafts the front bodice on layer 100, then the front belt and the front peplum depending on
    ''' flags. It must run before PeplumBack, which sizes the back side seam from gdFSideseamLength
    ''' set here. Any exception is passed to GeneralError with this method's name and is not
    ''' rethrown.
    ''' </summary>
    Friend Sub PeplumFront()
        ' BELTED is a constant True used as the Select value, so each Case below tests whether the
        ' style flag equals True.
        Dim BELTED As Boolean = True
        Try
            gActiveCAD.SetLayer(-1, 100)
            gActiveCAD.SetColor(-1, colUFront)

            ' Belted example: BeltWidth 2 and RaiseWaist 0.5 put the front waistline at Y = 2.5;
            ' unbelted it stays at 0.5.
            Select Case BELTED
                Case udtStyle.BeltedFront
                    FrontFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    FrontFinLength = udtSetting.RaiseWaist
            End Select

            ' BackFinLength is not used again in this routine; PeplumBack computes it the same
            ' way.
            Select Case BELTED
                Case udtStyle.BeltedBack
                    BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
                Case Else
                    BackFinLength = udtSetting.RaiseWaist
            End Select
            GetChest(FChest, BChest)
            GetWaist(FWaist, BWaist)
            GetHip(FHip, BHip)
            GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)

            FUDartPoint.X = -udtSetting.FTorsoDartPosition
            FUDartPoint.Y = udtSetting.UFDartLength
            HemAllowance = udtSetting.SeamAll
            ' Example: Cf 17 and Cb 15 give 17 - 5 - 1 = 11 as the Y of the underarm point before
            ' Armdrop lowers it.
            Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1

            FArmDepth.X = -FChest 'will also adjust for 3 piece armhole in subroutine
            FArmDepth.Y = Depth - udtSetting.Armdrop

            ' The side waist is lifted to the bodice waistline, so the side seam and the waist
            ' line both end at the raised or belted height.
            FSideWaist.Y = FrontFinLength

            FWDart = GetFrontDartWidth()
            ' The dart legs sit half a dart width either side of the dart point on the waistline.
            ' For example, position 3 and width 1 give X = -3.5 and -2.5.
            WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
            WaistLeftDart.Y = FSideWaist.Y
            WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
            WaistRightDart.Y = FSideWaist.Y
            ' gdpFNeckPt and gdpFShldPt are read right after this call and become the ends of the
            ' shoulder line.
            PeplumFrontNeckline(FrontFinLength, 100, colUFront)
            NeckPt.X = gdpFNeckPt.X
            NeckPt.Y = gdpFNeckPt.Y
            ShoulderPt.X = gdpFShldPt.X
            ShoulderPt.Y = gdpFShldPt.Y
            ' A positive shoulder length raises the shoulder end by 0.25 before Locate recomputes
            ' ShoulderPt from it, NeckPt and the negated length. Locate writes its result back
            ' into ShoulderPt.
            If udtSetting.ShoulderLength > 0 Then
                ShoulderPt.Y = gdpFShldPt.Y + 0.25
            End If
            Locate(ShoulderPt, NeckPt, -udtSetting.ShoulderLength, ShoulderPt)
            DrawFrontShoulderLine(NeckPt, ShoulderPt, ShoulderRight, ShoulderLeft)
            DrawFrontArmhole(NeckPt, ShoulderPt, FChest, FArmDepth)

            'from 3 piece armhole - this should work for 1 piece armhole & blocks too
            AddLineBP(FArmDepth, FSideWaist)
            ' Front side seam from the underarm to the side waist. A belted front adds BeltWidth
            ' to it, and PeplumBack places the back underarm at this distance from the back side
            ' waist.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            If udtStyle.BeltedFront Then gdFSideseamLength += udtSetting.BeltWidth

            ' The waist line is horizontal from centre front at X = 0 to the side waist, so its
            ' length is just the distance from 0 to FSideWaist.X.
            dpP0.X = 0
            dpP0.Y = FSideWaist.Y

            AddLineBP(dpP0, FSideWaist)
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)

            ' gdFWaistLength becomes the finished waist: the drawn length minus the intake of
            ' every front torso dart. For example, 8 - 1 × 2 = 6 for two darts of width 1. The
            ' belt and peplum routines size their waist edges from it.
            If udtStyle.NumFTorsoDarts > 0 Then
                PeplumFrontWaistDarts(FUDartPoint, WaistRightDart, WaistLeftDart)
                gdFWaistLength -= FWDart * udtStyle.NumFTorsoDarts
            End If

            dpP0.X = FArmDepth.X + 4
            dpP0.Y = FArmDepth.Y + 2
            gsPieceName = "Front"
            DrawStyleText(dpP0, 100)
            If udtSetting.SeamAll > 0 Then
                AddSeams(100, colUFront, True)
            End If
            ' The belt is drawn after gdFWaistLength is final, because BeltFront sizes itself from
            ' that global.
            If udtStyle.BeltedFront = True Then
                BeltFront()
            End If

            ' A tail coat draws no front peplum here; its tails come from TailCoatPeplum, which
            ' PeplumBack calls. Split shares StraightPeplumFront with Straight, and that routine
            ' branches on the style itself. Waistband has no matching case in PeplumBack.
            Select Case udtStyleText.UStyle
                Case "Tail Coat"

                Case Else
                    Select Case udtStyleText.PeplumStyle
                        Case "Straight"
                            StraightPeplumFront(FSideWaist, FHip)
                        Case "Split"
                            StraightPeplumFront(FSideWaist, FHip)
                        Case "Waistband"
                            PeplumWaistband()
                    End Select
            End Select

        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            Call GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Drafts the back bodice on layer 104, then the back belt and the back peplum or tail-coat
    ''' tails. It reads gdFSideseamLength, so PeplumFront must run first. It has no error handler,
    ''' so exceptions reach the caller.
    ''' </summary>
    Friend Sub PeplumBack()
        Dim ShoulderMidPoint As Point2d
        Dim BELTED As Boolean = True
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)

        Select Case BELTED
            Case udtStyle.BeltedBack
                BackFinLength = udtSetting.BeltWidth + udtSetting.RaiseWaist
            Case Else
                BackFinLength = udtSetting.RaiseWaist
        End Select
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        ' The back is measured from centre back at X = -gdBodyWidth, so positions given from
        ' centre back are subtracted from gdBodyWidth. For example, width 20 and dart position 3
        ' put the dart point at X = -17.
        BUDartPoint.X = -(gdBodyWidth - udtSetting.BTorsoDartPosition)
        BUDartPoint.Y = udtSetting.UBDartLength

        Depth = udtMeas.Cf - (udtMeas.Cb / 3) - 1
        BArmDepth.X = -(gdBodyWidth - BChest) 'will also adjust for 3 piece armhole in subroutine
        BArmDepth.Y = Depth - udtSetting.Armdrop
        BSideWaist.Y = BackFinLength

        BWDart = GetBackDartWidth()

        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = BSideWaist.Y
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = BSideWaist.Y

        PeplumBackNeckline(BackFinLength, 104, colUBack)

        ShoulderPt.X = gdpBShldPt.X
        ShoulderPt.Y = gdpBShldPt.Y
        ' BArmDepth is reset without Armdrop and then replaced by Locate, which places it from
        ' BSideWaist using the front side seam length. A belted back subtracts BeltWidth, so with
        ' both pieces belted the length passed equals the drawn front seam line.
        BArmDepth.X = -(gdBodyWidth - BChest) 'will also adjust for 3 piece armhole in subroutine
        BArmDepth.Y = Depth
        Select Case udtStyle.BeltedBack
            Case BELTED
                Locate(BSideWaist, BArmDepth, gdFSideseamLength - udtSetting.BeltWidth, BArmDepth)
            Case Else
                Locate(BSideWaist, BArmDepth, gdFSideseamLength, BArmDepth)
        End Select

        DrawBackShoulderLine(ShoulderMidPoint, ShoulderPt)
        DrawBackArmhole(ShoulderMidPoint, ShoulderPt, BArmDepth)

        'from 3 piece armhole - this should work for 1 piece armhole & blocks too
        AddLineBP(BArmDepth, BSideWaist)

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y

        AddLineBP(dpP0, BSideWaist)
        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)

        ' gdBWaistLength is the back waist less the intake of every back torso dart. BeltBack and
        ' StraightPeplumBack size their waist edges from it.
        If udtStyle.NumBTorsoDarts > 0 Then
            PeplumBackWaistDarts(WaistRightDart, WaistLeftDart)
            gdBWaistLength -= BWDart * udtStyle.NumBTorsoDarts
        End If

        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = Depth + 2
        gsPieceName = "Back"
        DrawText(dpP0, 104)
        If udtSetting.SeamAll > 0 Then
            AddSeams(104, colUBack, True)
        End If

        ' The offset returned here moves the back bodice and is stored in gdBackXOffset. BeltBack
        ' and StraightPeplumBack read it to place their pieces in the same column, so it must be
        ' set before they run.
        GetSeparatePiecesBackOffset(dpP0)
        Separatepieces(104, dpP0)
        gdBackXOffset = dpP0.X

        If udtStyle.BeltedBack = True Then
            BeltBack()
        End If

        ' Tail Coat draws the front and back tails as one piece. Straight and Split share
        ' StraightPeplumBack, and any other peplum style draws no back peplum.
        Select Case udtStyleText.UStyle
            Case "Tail Coat"
                TailCoatPeplum()
            Case Else
                Select Case udtStyleText.PeplumStyle
                    Case "Straight"
                        StraightPeplumBack(BSideWaist, BHip)
                    Case "Split"
                        StraightPeplumBack(BSideWaist, BHip)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Draws the front peplum on layer 131 from the bodice side waist down to the hem at
    ''' -FinLength, shaped over the hip. The parameters shadow the module fields FSideWaist and
    ''' FHip, so inside this routine those names refer to the parameters.
    ''' </summary>
    Friend Sub StraightPeplumFront(ByVal FSideWaist As Point2d, ByVal FHip As Double)
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        GetExtensions(FExtension, BExtension)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        FrontFinLength = -(udtSetting.FinLength)   'FinLength cannot be rebuilt for front as includes hem allowance
        HemAllowance = udtSetting.SeamAll
        Dim WaistRaise As Double
        WaistRaise = udtSetting.RaiseWaist
        ' The incoming side waist is at the bodice waist height, which includes BeltWidth when
        ' belted. Taking the belt off brings it back to RaiseWaist (for example 2.5 - 2 = 0.5),
        ' level with CfWaistPt.
        If udtStyle.BeltedFront Then
            FSideWaist.Y = FSideWaist.Y - udtSetting.BeltWidth
        End If

        ' The centre-front edge is drawn with the unraised hem; Split then raises the hem by 2.
        ' With FinLength 8, the slit edge runs from (-2, -8) to centre front at the waist, the
        ' side hem sits at Y = -6, and the hem line joins (-2, -8) to the side hem.
        PeplumFrontExtension(FrontFinLength, FExtension)
        If udtStyleText.PeplumStyle = "Split" Then
            FrontFinLength += 2
        End If

        ' The side waist moves in to the finished front waist length, so the peplum waist matches
        ' the bodice after its darts are removed.
        FSideWaist.X = -gdFWaistLength
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        CfWaistPt.X = 0
        CfWaistPt.Y = WaistRaise
        AddLineBP(CfWaistPt, FSideWaist)
        FSideHip.X = FSideHem.X

        ' When HipDepth is at least FinLength, the hip lies at or below the hem, and the side goes
        ' to the hem in one arc built with a point 0.25 above the hem. Otherwise the side arcs to
        ' hip level at -HipDepth and then runs straight down to the hem.
        If udtSetting.HipDepth >= udtSetting.FinLength Then
            FMidHip.X = FSideHem.X
            FMidHip.Y = FSideHem.Y + 0.25

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHem)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHem)
            End Select
        Else
            FSideHip.Y = -udtSetting.HipDepth
            FMidHip.X = FSideHip.X
            FMidHip.Y = FSideHip.Y + 0.25
            ' In both branches, WaistFit 3 ignores the hip point and draws one straight line from
            ' waist to hem.
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(FSideWaist, FSideHem)
                Case Else
                    AddArcBP(FSideWaist, FMidHip, FSideHip)
                    AddLineBP(FSideHip, FSideHem)
            End Select
        End If

        ' Split starts the hem at the slit corner (-2, FrontFinLength - 2), which is the unraised
        ' hem height; other styles start it at centre front.
        Select Case udtStyleText.PeplumStyle
            Case "Split"
                dpP0.X = -2
                dpP0.Y = FrontFinLength - 2
                AddLineBP(dpP0, FSideHem)
            Case Else
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                AddLineBP(dpP0, FSideHem)
        End Select
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If

        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Peplum Front"
        DrawText(dpP0, 131)

        ' A cummerbund midriff moves the peplum 8 down instead of 4.
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = 0
                dpP0.Y = -8
            Case Else
                dpP0.X = 0
                dpP0.Y = -4
        End Select

        Separatepieces(131, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the back peplum on layer 132, measured from centre back at X = -gdBodyWidth and sized
    ''' from gdBWaistLength and BHip. It must follow PeplumBack, which sets gdBWaistLength and
    ''' gdBackXOffset.
    ''' </summary>
    Friend Sub StraightPeplumBack(ByVal BSideWaist As Point2d, ByVal BHip As Double)
        gActiveCAD.SetLayer(-1, 132)
        gActiveCAD.SetColor(-1, colYBack)
        ' This local Double shadows the module's BackFinLength, which is not changed.
        Dim BackFinLength As Double = -(udtSetting.FinLength)
        HemAllowance = udtSetting.SeamAll
        ' The Split raise of 2 is applied before the back extension is drawn, so the centre-back
        ' edge ends at the raised hem.
        If udtStyleText.PeplumStyle = "Split" Then
            BackFinLength += 2
        End If
        If udtStyle.BeltedBack Then
            BSideWaist.Y = BSideWaist.Y - udtSetting.BeltWidth
        End If

        ' PeplumBackExtension calls GetExtensions on its own BExtension parameter before drawing.
        PeplumBackExtension(BackFinLength, 0, HemAllowance)
        ' Example: gdBodyWidth 20 and gdBWaistLength 7 put the side waist at X = -13. The side hem
        ' uses BHip the same way.
        BSideWaist.X = -(gdBodyWidth - gdBWaistLength)
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength

        dpP0.X = -gdBodyWidth
        dpP0.Y = BSideWaist.Y

        AddLineBP(dpP0, BSideWaist)
        BSideHip.X = BSideHem.X

        ' The hip shaping follows the same rules as the front, with positions measured from centre
        ' back.
        If udtSetting.HipDepth >= udtSetting.FinLength Then
            BMidHip.X = BSideHem.X
            BMidHip.Y = BSideHem.Y + 0.25

            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHem)
                Case Else
                    AddArcBP(BSideWaist, BMidHip, BSideHem)
            End Select
        Else
            BSideHip.Y = -udtSetting.HipDepth
            BMidHip.X = BSideHip.X
            BMidHip.Y = BSideHip.Y + 0.25
            Select Case udtStyle.WaistFit
                Case 3
                    AddLineBP(BSideWaist, BSideHem)
                Case Else
                    AddArcBP(BSideWaist, BMidHip, BSideHip)
                    AddLineBP(BSideHip, BSideHem)
            End Select
        End If

        ' The hem runs from centre back to the side hem, with no slit offset for Split.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength
        AddLineBP(dpP0, BSideHem)

        If udtSetting.SeamAll > 0 Then
            AddSeams(132, colYBack, True)
        End If

        dpP0.X = -(gdBodyWidth - 2)
        dpP0.Y = -2
        gsPieceName = "Peplum Back"
        DrawText(dpP0, 132)

        ' For a cummerbund the peplum is placed at -FHip, the module's front hip value, rather
        ' than at gdBackXOffset.
        Select Case udtStyleText.MidriffStyle
            Case "Cummerbund"
                dpP0.X = -FHip
                dpP0.Y = -8
            Case Else
                dpP0.X = gdBackXOffset
                dpP0.Y = -4
        End Select
        Separatepieces(132, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the centre-front edge of the front peplum from RaiseWaist down to FrontFinLength,
    ''' shaped by the peplum style and udtStyle.UClosure. The parameters shadow the module fields of
    ''' the same names. Extensions are drawn toward positive X, beyond centre front.
    ''' </summary>
    Friend Sub PeplumFrontExtension(ByVal FrontFinLength As Double, ByVal FExtension As Double)
        Select Case udtStyleText.PeplumStyle
            Case "Split"
                dpP0.X = -2
                dpP0.Y = FrontFinLength
                dpP1.X = 0
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
            Case Else
                Select Case udtStyle.UClosure
                    ' Closure 0 draws only the centre-front line, inset by SeamAll at both ends,
                    ' and tags it as the mirror line when a last entity handle is returned.
                    Case 0
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength - udtSetting.SeamAll
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
                        DrawCF(dpP0, dpP1)
                        'added to  set CF mirror line xdata
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then SetMirrorLineXData(glEHandle0)
                    ' Closure 4 closes a rectangle three extensions wide; for example, FExtension
                    ' 1 puts its outer edge at X = 3.
                    Case 4
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist
                        DrawCF(dpP0, dpP1)
                        dpP0.X = FExtension * 3
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension * 3
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension * 3
                        dpP1.Y = udtSetting.RaiseWaist
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension * 3
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)

                    ' Closures 1, 2 and 10 draw the same rectangle one extension wide. Closures 3,
                    ' 12 and 14 get a plain line at X = 0 without centre-front marking, and other
                    ' closure values draw no edge.
                    Case 1, 2, 10
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist
                        DrawCF(dpP0, dpP1)
                        dpP0.X = FExtension
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = udtSetting.RaiseWaist
                        dpP1.X = FExtension
                        dpP1.Y = udtSetting.RaiseWaist
                        AddLineBP(dpP0, dpP1)
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = FExtension
                        dpP1.Y = FrontFinLength
                        AddLineBP(dpP0, dpP1)
                    Case 3, 12, 14
                        dpP0.X = 0
                        dpP0.Y = FrontFinLength
                        dpP1.X = 0
                        dpP1.Y = udtSetting.RaiseWaist
                        AddLineBP(dpP0, dpP1)
                End Select
            End Select
    End Sub

    ''' <summary>
    ''' Draws the centre-back edge of the back peplum according to udtStyle.BClosure, with
    ''' extensions toward more negative X beyond -gdBodyWidth. KICKPLEAT is a constant True used to
    ''' test udtStyle.BKickPleat.
    ''' </summary>
    Friend Sub PeplumBackExtension(ByVal BackFinLength As Double, ByVal BExtension As Double, ByVal HemAllowance As Double)
        Dim KICKPLEAT As Boolean = True
        GetExtensions(FExtension, BExtension)
        Select Case udtStyle.BClosure
            Case 1, 2
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
            ' Closures 3 and 4 draw the centre back, an extension rectangle BExtension wide, and a
            ' hemline across the extension. With seam allowance, the hem seam lies HemAllowance
            ' below the hem and reaches SeamAll past the extension edge.
            Case 3, 4
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -gdBodyWidth
                dpP1.Y = udtSetting.RaiseWaist
                DrawCB(dpP0, dpP1)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = udtSetting.RaiseWaist
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = udtSetting.RaiseWaist
                AddLineBP(dpP0, dpP1)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                dpP1.X = -(gdBodyWidth + BExtension)
                dpP1.Y = BackFinLength
                DrawHemline(dpP0, dpP1)
                If udtSetting.SeamAll > 0 Then
                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = BackFinLength - HemAllowance
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                    dpP0.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP0.Y = BackFinLength
                    dpP1.X = -(gdBodyWidth + BExtension + udtSetting.SeamAll)
                    dpP1.Y = BackFinLength - HemAllowance
                    DrawHemlineSeam(dpP0, dpP1)
                End If
            Case Else
                ' Other closures get a kick pleat when the flag is True. Otherwise they get the
                ' centre-back line, inset by SeamAll at both ends and tagged as the mirror line.
                Select Case udtStyle.BKickPleat
                    Case KICKPLEAT
                        DrawBackKickPleat(BackFinLength)
                    Case Else
                        dpP0.X = -gdBodyWidth
                        dpP0.Y = BackFinLength - udtSetting.SeamAll
                        dpP1.X = -gdBodyWidth
                        dpP1.Y = udtSetting.RaiseWaist + udtSetting.SeamAll
                        DrawCB(dpP0, dpP1)
                        bReturnVal = gActiveCAD.Last(glEHandle0)
                        If bReturnVal Then
                            SetMirrorLineXData(glEHandle0)
                        End If
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws the front belt as a separate piece on layer 144, from centre front at X = 0 across the
    ''' finished front waist, BeltWidth high. The midriff style can lengthen it or heighten it, and
    ''' marks gathers, vertical pleats or horizontal cummerbund pleats inside it.
    ''' </summary>
    Friend Sub BeltFront()
        gActiveCAD.SetLayer(-1, 144)
        gActiveCAD.SetColor(-1, colFBelt)

        GetExtensions(FExtension, BExtension)
        Dim BeltWidth As Double = udtSetting.BeltWidth, TopBeltLength As Double = gdFWaistLength, FWaistLength As Double = gdFWaistLength
        Dim t, pw As Double
        Dim i As Integer = 0
        ' Gathered multiplies the length by 2.5, so 8 becomes 20. Pleated adds four pleat widths,
        ' so 8 with pleat 1 becomes 12. Cummerbund uses the belt width rounded by CInt as its
        ' pleat count and adds one pleat width of height per pleat; width 3 and pleat 0.5 give 3
        ' pleats and a height of 4.5.
        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                FWaistLength *= 2.5
                TopBeltLength = FWaistLength
            Case "Pleated"
                i = 4
                pw = udtSetting.PleatWidth
                FWaistLength += i * udtSetting.PleatWidth
                TopBeltLength = gdFWaistLength + i * udtSetting.PleatWidth
            Case "Cummerbund"
                i = CInt(BeltWidth)
                pw = udtSetting.PleatWidth
                BeltWidth += udtSetting.PleatWidth * i
        End Select
        ' Closure 4 triples the module field FExtension, matching the three-width front extension
        ' drawn for the peplum.
        If udtStyle.UClosure = 4 Then
            FExtension *= 3
        End If
        Dim p0, p1, p2 As Point2d
        dpP0.X = 0
        dpP0.Y = 0
        p1.X = 0
        p1.Y = BeltWidth
        ' Closures 12 and 14 fall to Case Else here and get the centre-front mirror line. Block
        ' garments (type 5) get a plain line instead.
        Select Case udtStyle.UClosure
            Case 1, 2, 4, 5, 10
                DrawCF(dpP0, p1)
                dpP0.X = FExtension
                dpP0.Y = p1.Y
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = p1.Y
                dpP1.X = FExtension
                dpP1.Y = p1.Y
                AddLineBP(dpP0, dpP1)

                dpP0.X = 0
                dpP0.Y = 0
                dpP1.X = FExtension
                dpP1.Y = 0
                AddLineBP(dpP0, dpP1)
            Case 3
                AddLineBP(dpP0, p1)
            Case Else
                If giGarmentType = 5 Then
                    'blocks
                    AddLineBP(dpP0, p1)
                Else
                    dpP0.X = 0
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = 0
                    dpP1.Y = BeltWidth + udtSetting.SeamAll
                    DrawCF(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If
                End If
        End Select
        ' In every midriff case above, TopBeltLength equals FWaistLength, so the side edge from
        ' (-FWaistLength, BeltWidth) to (-TopBeltLength, 0) is vertical.
        dpP1.X = -FWaistLength
        dpP1.Y = BeltWidth
        AddLineBP(p1, dpP1)
        dpP0.X = -FWaistLength
        dpP0.Y = BeltWidth
        dpP1.X = -TopBeltLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = 0
        dpP0.Y = 0
        dpP1.X = -TopBeltLength
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Cummerbund: i horizontal pleats are spaced BeltWidth/(i+1) apart. Each has a centre line
        ' plus legs half a pleat width above and below it, running from the extension edge to the
        ' side edge found by FindInt. Height 4.5 with 3 pleats gives centres at 1.125, 2.25 and
        ' 3.375; a count of 0 draws none.
        If udtStyleText.MidriffStyle = "Cummerbund" Then
            p0.X = -FWaistLength
            p0.Y = BeltWidth
            p1.X = -TopBeltLength
            p1.Y = 0
            p2.Y = BeltWidth / (i + 1)
            p2.X = 0
            For j As Integer = 1 To i
                dpP0.X = FExtension
                dpP0.Y = p2.Y + t
                dpP1.X = -FWaistLength
                dpP1.Y = p2.Y + t
                FindInt(dpP0, dpP1, p0, p1, Int1)
                DrawPleatCenter(dpP0, Int1)
                dpP0.X = FExtension
                dpP0.Y = p2.Y - (udtSetting.PleatWidth / 2) + t
                dpP1.X = -FWaistLength
                dpP1.Y = p2.Y - (udtSetting.PleatWidth / 2) + t
                FindInt(dpP0, dpP1, p0, p1, Int1)
                DrawDartLeg(dpP0, Int1)
                dpP0.X = FExtension
                dpP0.Y = p2.Y + (udtSetting.PleatWidth / 2) + t
                dpP1.X = -FWaistLength
                dpP1.Y = p2.Y + (udtSetting.PleatWidth / 2) + t
                FindInt(dpP0, dpP1, p0, p1, Int1)
                DrawDartLeg(dpP0, Int1)
                t += (BeltWidth / (i + 1))
            Next j
        ElseIf udtStyleText.MidriffStyle = "Pleated" Then
            p2.X = -(pw * 1.5)
            p2.Y = BeltWidth

            For j As Integer = 1 To i
                dpP0.X = p2.X - t
                dpP0.Y = BeltWidth
                dpP1.X = p2.X - t
                dpP1.Y = 0
                DrawPleatCenter(dpP0, dpP1)
                dpP0.X = (p2.X - (pw / 2)) - t
                dpP0.Y = BeltWidth
                dpP1.X = (p2.X - (pw / 2)) - t
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)
                dpP0.X = (p2.X + (pw / 2)) - t
                dpP0.Y = BeltWidth
                dpP1.X = (p2.X + (pw / 2)) - t
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)
                t += (FWaistLength / (i + 1))
            Next j
        End If
        dpP0.X = -(FWaistLength / 2)
        dpP0.Y = BeltWidth / 2
        gsPieceName = "Belt Front"
        DrawText(dpP0, 144)

        If udtSetting.SeamAll > 0 Then
            AddSeams(144, colFBelt, True)
        End If
        ' With this offset added, the belt's top edge at Y = BeltWidth lands at Y = RaiseWaist.
        dpP0.Y = -(BeltWidth - udtSetting.RaiseWaist)
        dpP0.X = 0
        Separatepieces(144, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the back belt on layer 145. It reads gdBackXOffset as set by PeplumBack, which calls
    ''' it after that is set.
    ''' </summary>
    Friend Sub BeltBack()
        ' Mirrors BeltFront about centre back: the belt runs from X = -gdBodyWidth toward the side
        ' by the finished back waist, with the same midriff adjustments.
        gActiveCAD.SetLayer(-1, 145)
        gActiveCAD.SetColor(-1, colBPeplum)
        GetExtensions(FExtension, BExtension)
        Dim BeltWidth As Double = udtSetting.BeltWidth, TopBeltLength As Double = gdBWaistLength, BWaistLength As Double = gdBWaistLength
        Dim t, pw As Double
        Dim i As Integer = 0

        Select Case udtStyleText.MidriffStyle
            Case "Gathered"
                BWaistLength = BWaistLength * 2.5
                TopBeltLength = BWaistLength
            Case "Pleated"
                i = 4
                pw = udtSetting.PleatWidth
                BWaistLength = BWaistLength + (i * udtSetting.PleatWidth)
                TopBeltLength = gdBWaistLength + (i * udtSetting.PleatWidth)
            Case "Cummerbund"
                i = CInt(BeltWidth)
                pw = udtSetting.PleatWidth
                BeltWidth = BeltWidth + udtSetting.PleatWidth * i
        End Select
        Dim p0, p1, p2 As Point2d
        ' These centre-back points are reassigned in every branch below before any of them is
        ' drawn.
        dpP0.X = -gdBodyWidth
        dpP0.Y = -udtSetting.SeamAll
        p1.X = -gdBodyWidth
        p1.Y = BeltWidth + udtSetting.SeamAll
        If giGarmentType = 5 Then
            'blocks
            dpP0.X = -gdBodyWidth
            dpP0.Y = 0
            p1.X = -gdBodyWidth
            p1.Y = BeltWidth
            AddLineBP(dpP0, p1)
        Else
            ' Closures 3 and 4 draw an extension rectangle BExtension wide beyond centre back.
            ' Closures 1 and 2 draw a plain edge, and closure 0 draws the inset centre-back mirror
            ' line. Other values draw no centre-back edge.
            Select Case udtStyle.BClosure
                Case 3, 4
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BeltWidth
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = 0
                    DrawCB(dpP0, dpP1)
                    dpP0.X = -(gdBodyWidth + BExtension)
                    dpP0.Y = 0
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = BeltWidth
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = 0
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BeltWidth
                    dpP1.X = -(gdBodyWidth + BExtension)
                    dpP1.Y = BeltWidth
                    AddLineBP(dpP0, dpP1)
                Case 1, 2
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BeltWidth
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = 0
                    AddLineBP(dpP0, dpP1)
                Case 0
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = -udtSetting.SeamAll
                    dpP1.X = -gdBodyWidth
                    dpP1.Y = BeltWidth + udtSetting.SeamAll
                    DrawCB(dpP0, dpP1)
                    bReturnVal = gActiveCAD.Last(glEHandle0)
                    If bReturnVal Then
                        SetMirrorLineXData(glEHandle0)
                    End If
            End Select
        End If
        dpP0.X = -gdBodyWidth
        dpP0.Y = BeltWidth
        dpP1.X = -(gdBodyWidth - BWaistLength)
        dpP1.Y = BeltWidth
        AddLineBP(dpP0, dpP1)
        dpP0.X = -(gdBodyWidth - BWaistLength)
        dpP0.Y = BeltWidth
        dpP1.X = -(gdBodyWidth - TopBeltLength)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        dpP0.X = -gdBodyWidth
        dpP0.Y = 0
        dpP1.X = -(gdBodyWidth - TopBeltLength)
        dpP1.Y = 0
        AddLineBP(dpP0, dpP1)
        ' Cummerbund pleats run from the extension edge at -(gdBodyWidth + BExtension) to the side
        ' edge, spaced as in BeltFront.
        If udtStyleText.MidriffStyle = "Cummerbund" Then
            p0.X = -(gdBodyWidth - BWaistLength)
            p0.Y = BeltWidth
            p1.X = -(gdBodyWidth - TopBeltLength)
            p1.Y = 0
            p2.Y = BeltWidth / (i + 1)
            p2.X = 0
            For j As Integer = 1 To i
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = p2.Y + t
                dpP1.X = -(gdBodyWidth - BWaistLength)
                dpP1.Y = p2.Y + t
                FindInt(dpP0, dpP1, p0, p1, Int1)
                DrawPleatCenter(dpP0, Int1)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = p2.Y - (udtSetting.PleatWidth / 2) + t
                dpP1.X = -(gdBodyWidth - BWaistLength)
                dpP1.Y = p2.Y - (udtSetting.PleatWidth / 2) + t
                FindInt(dpP0, dpP1, p0, p1, Int1)
                DrawDartLeg(dpP0, Int1)
                dpP0.X = -(gdBodyWidth + BExtension)
                dpP0.Y = p2.Y + (udtSetting.PleatWidth / 2) + t
                dpP1.X = -(gdBodyWidth - BWaistLength)
                dpP1.Y = p2.Y + (udtSetting.PleatWidth / 2) + t
                FindInt(dpP0, dpP1, p0, p1, Int1)
                DrawDartLeg(dpP0, Int1)
                t += (BeltWidth / (i + 1))
            Next j
        ElseIf udtStyleText.MidriffStyle = "Pleated" Then
            p2.X = -(gdBodyWidth - (pw * 1.5))
            p2.Y = BeltWidth

            For j As Integer = 1 To i
                dpP0.X = p2.X + t
                dpP0.Y = BeltWidth
                dpP1.X = p2.X + t
                dpP1.Y = 0
                DrawPleatCenter(dpP0, dpP1)
                dpP0.X = (p2.X - (pw / 2)) + t
                dpP0.Y = BeltWidth
                dpP1.X = (p2.X - (pw / 2)) + t
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)
                dpP0.X = (p2.X + (pw / 2)) + t
                dpP0.Y = BeltWidth
                dpP1.X = (p2.X + (pw / 2)) + t
                dpP1.Y = 0
                DrawDartLeg(dpP0, dpP1)
                t += (BWaistLength / (i + 1))
            Next j
        End If
        dpP0.X = -(gdBodyWidth - 3)
        dpP0.Y = BeltWidth / 2
        gsPieceName = "Belt Back"
        DrawText(dpP0, 145)
        If udtSetting.SeamAll > 0 Then
            AddSeams(145, colBPeplum, True)
        End If
        dpP0.X = gdBackXOffset
        dpP0.Y = -(BeltWidth - udtSetting.RaiseWaist)
        Separatepieces(145, dpP0)
    End Sub

    ''' <summary>
    ''' Draws the tail-coat tails as one piece on layer 131, from the front extension edge at the
    ''' waist to centre back. The piece has a pleat allowance beyond centre back and a curved hem.
    ''' It refreshes its own measurements and overwrites the module's fin lengths, side points and
    ''' hem points.
    ''' </summary>
    Friend Sub TailCoatPeplum()
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        GetExtensions(FExtension, BExtension)
        GetChest(FChest, BChest)
        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        GetFrontSideWaist(FChest, FWaist, FHip, FSideWaist)
        GetBackSideWaist(BChest, BWaist, BHip, BSideWaist)

        FrontFinLength = -(udtSetting.FinLength) 'FinLength cannot be rebuilt for front as includes hem allowance
        BackFinLength = -(udtSetting.FinLength)
        HemAllowance = udtSetting.SeamAll
        Dim WaistRaise As Double
        WaistRaise = udtSetting.RaiseWaist
        ' Waist points come from gdFrontWaist and gdBackWaist, with the back measured in from
        ' centre back. CfWaistPt sits at the front extension edge, not at X = 0.
        FSideWaist.X = -gdFrontWaist
        FSideWaist.Y = WaistRaise
        FSideHem.X = -FHip
        FSideHem.Y = FrontFinLength
        BSideWaist.X = -(gdBodyWidth - gdBackWaist)
        BSideWaist.Y = WaistRaise
        BSideHem.X = -(gdBodyWidth - BHip)
        BSideHem.Y = BackFinLength
        CfWaistPt.X = FExtension
        CfWaistPt.Y = FSideWaist.Y
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BSideWaist.Y
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        CbHem.X = -gdBodyWidth
        CbHem.Y = BackFinLength
        gActiveCAD.SetLayer(-1, 131)
        gActiveCAD.SetColor(-1, colYFront)
        AddLineBP(CfWaistPt, FSideWaist)
        DrawCB(CbWaistPt, CbHem)
        ' With PleatWidth 1, the allowance box reaches X = -gdBodyWidth - 2 from waist to hem, and
        ' the pleat centre line is at -gdBodyWidth - 1.
        dpP0.X = CbWaistPt.X - (udtSetting.PleatWidth * 2)
        dpP0.Y = CbWaistPt.Y
        AddLineBP(CbWaistPt, dpP0)
        dpP1.X = CbHem.X - (udtSetting.PleatWidth * 2)
        dpP1.Y = CbHem.Y
        AddLineBP(dpP0, dpP1)
        AddLineBP(CbHem, dpP1)
        dpP0.X = CbWaistPt.X - udtSetting.PleatWidth
        dpP0.Y = CbWaistPt.Y
        dpP1.X = CbHem.X - udtSetting.PleatWidth
        dpP1.Y = CbHem.Y
        DrawPleatCenter(dpP0, dpP1)
        ' Unless WaistFit is 3, a dart is taken midway between the front and back side waists,
        ' with its point LBDartLength below the waist.
        If udtStyle.WaistFit <> 3 Then
            LocateMid(FSideWaist, BSideWaist, P0)
            dpP0.X = P0.X
            dpP0.Y = P0.Y - udtSetting.LBDartLength
            DrawDartLeg(FSideWaist, dpP0)
            DrawDartLeg(BSideWaist, dpP0)
        End If
        AddLineBP(FSideWaist, BSideWaist)
        AddLineBP(CbWaistPt, BSideWaist)

        ' P0 is a third of the way from the centre-back hem toward the back side hem. P1 is a
        ' third back from the side hem, lifted 1 above it, and dpP0 sits 0.25 beyond P0 at hem
        ' level. The front arc runs from the waist corner down to P1 through P2, which is set 0.05
        ' in from and 1 below that corner.
        LegLength = LINELENGTH(CbHem, BSideHem)
        Locate(CbHem, BSideHem, LegLength / 3, P0)
        Locate(BSideHem, CbHem, LegLength / 3, P1)
        P1.Y = BSideHem.Y + 1
        dpP0.X = P0.X + 0.25
        dpP0.Y = CbHem.Y
        LocatePtArc(P1, dpP0, P0, -0.25, P2)
        P2.X = CfWaistPt.X - 0.05
        P2.Y = CfWaistPt.Y - 1
        AddLineBP(CbHem, P0)
        AddArcBP(P0, dpP0, P1)
        AddArcBP(CfWaistPt, P2, P1)
        ' Separatepieces on layer 132 shifts whatever is on the back peplum layer by (-FHip, -4)
        ' before the tails themselves are moved.
        If udtSetting.SeamAll > 0 Then
            AddSeams(131, colYFront, True)
        End If
        dpP0.X = -FHip
        dpP0.Y = -4
        Separatepieces(132, dpP0)
        dpP0.X = -4
        dpP0.Y = -2
        gsPieceName = "Tails"
        DrawText(dpP0, 131)

        If udtStyle.BeltedFront Or udtStyle.BeltedBack Then
            dpP0.X = 0
            dpP0.Y = -(4 + udtSetting.BeltWidth)  'provides 4" from waist to belt top, then + belt
        Else
            dpP0.X = 0
            dpP0.Y = -4 'Provides 4" of space between waistline & piece
        End If
        Separatepieces(131, dpP0)

    End Sub


End Module
