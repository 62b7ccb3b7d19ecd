' Computes waist dart widths from the waist and hip measures and draws the darts as lines through
' the active CAD engine. Each width is the hip less an ease allowance less the waist, split evenly
' over the style's dart count. The drawing subs fetch the measures and dart points, call a width
' function, then place each dart's legs and center line from that width. All routines share
' module-level fields (BWDart, FWDart, WaistLeftDart, WaistRightDart, WaistDartCenter, dpP0), so
' each width function also overwrites the field the drawing code reads next.
Option Strict Off
Option Explicit On

Imports System.Data.SqlServerCe
Imports VB = Microsoft.VisualBasic
Imports CADEngineCameo.NET

Partial Module modSheathWaistDarts

    ''' <summary>
    ''' Draws one to four back waist darts as pleats, each with two vertical legs from the waist
    ''' down to the tip depth plus a vertical center line. The cascading Select blocks draw the
    ''' second dart for 2–4 darts, the third for 3–4 and the fourth only for 4. Each dart starts
    ''' ptDiff to the right of the previous right leg, with the same width and a tip 0.25 higher per
    ''' step. Example: BUDartPoint.X = 5 and BWDart = 1 give legs at 4.5 and 5.5. With two darts,
    ''' the second has legs at 7.5 and 8.5 and a center at 8.
    ''' </summary>
    Friend Sub JumpsuitBackWaistPleats(ByVal CbWaistPt As modStructures.Point2d)

        GetBackDartPoint(BUDartPoint, BLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)

        BWDart = GetBackWaistDartWidth(BWaist, BHip)
        ' A dart narrower than 1/8 is not drawn at all, and none of the extra darts are drawn
        ' either.
        If BWDart < 0.125 Then Exit Sub
        WaistLeftDart.X = BUDartPoint.X - (BWDart / 2)
        WaistLeftDart.Y = CbWaistPt.Y
        WaistRightDart.X = BUDartPoint.X + (BWDart / 2)
        WaistRightDart.Y = CbWaistPt.Y
        ' Only the X of the midpoint is kept; Y is then replaced by the tip depth below the waist.
        WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
        WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength
        ' dpP0 is a scratch point at the leg's X and the tip's Y, so each leg is a vertical line
        ' rather than converging to a point.
        dpP0.X = WaistRightDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistRightDart)
        dpP0.X = WaistLeftDart.X
        dpP0.Y = WaistDartCenter.Y
        DrawDartLeg(dpP0, WaistLeftDart)
        dpP0.X = WaistDartCenter.X
        dpP0.Y = WaistRightDart.Y
        DrawDartCenter(dpP0, WaistDartCenter)

        Dim ptDiff As Double

        ' Fewer darts get wider spacing: 2, 1.5 and 1 for 2, 3 and 4 darts. Any other count leaves
        ' ptDiff at 0, but no later block uses it then.
        Select Case udtStyle.NumBWaistDarts

            Case 2
                ptDiff = 2
            Case 3
                ptDiff = 1.5
            Case 4
                ptDiff = 1
        End Select

        Select Case udtStyle.NumBWaistDarts

            Case 2, 3, 4
                ' Positions chain from the previous dart's right leg, so these blocks must run in
                ' this order.
                WaistLeftDart.X = WaistRightDart.X + ptDiff
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.25
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
        End Select

        Select Case udtStyle.NumBWaistDarts

            Case 3, 4
                WaistLeftDart.X = WaistRightDart.X + ptDiff
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter.X = WaistLeftDart.X + (BWDart / 2)
                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                ' The third dart's tip sits 0.5 above the first dart's tip depth.
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.5
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
        End Select

        Select Case udtStyle.NumBWaistDarts

            Case 4
                WaistLeftDart.X = WaistRightDart.X + ptDiff
                WaistRightDart.X = WaistLeftDart.X + BWDart
                WaistDartCenter = LocateMid1(WaistRightDart, WaistLeftDart)
                WaistDartCenter.Y = CbWaistPt.Y - udtSetting.LBDartLength + 0.75
                dpP0.X = WaistRightDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistRightDart)
                dpP0.X = WaistLeftDart.X
                dpP0.Y = WaistDartCenter.Y
                DrawDartLeg(dpP0, WaistLeftDart)
                dpP0.X = WaistDartCenter.X
                dpP0.Y = WaistRightDart.Y
                DrawDartCenter(dpP0, WaistDartCenter)
        End Select

    End Sub

    ''' <summary>
    ''' Draws the front waist dart for a historic sheath and rotates its left side about the upper
    ''' dart point by -dAngle. It follows one of two paths, depending on whether the dart's lower
    ''' leg meets the hem. For 2–4 torso darts it adds one more dart 2.25 to the left. At the end it
    ''' restores the unrotated first-dart points for later callers.
    ''' </summary>
    Friend Sub HistoricSheathFrontDartsForWaist(ByVal dAngle As Double)

        Dim CTDblLine As modStructures.Point2d

        ' Cleared here so that only GetFrontDartPointHemInt, called below, can set it.
        gbFDartHemInt = False

        GetSkirtFinLength(FrontFinLength, BackFinLength, SideFrontFinLength, SideBackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        GetWaist(FWaist, BWaist)
        GetHip(FHip, BHip)
        BustCupAdjustment(BustAdj)

        ' giFBodySide picks the sign of X, negative for the front and positive for the back. The
        ' side waist sits 0.75 inside the hip. Other values leave these points as they were.
        Select Case giFBodySide
            Case 0 'will be Front of the Dress . . .
                FSideWaist.X = -(FHip - 0.75)
                FSideWaist.Y = 0
                FSideHip.X = -FHip
                FSideHip.Y = -udtSetting.HipDepth

            Case 1 'will be Back of Dress
                FSideWaist.X = FHip - 0.75
                FSideWaist.Y = 0
                FSideHip.X = FHip
                FSideHip.Y = -udtSetting.HipDepth
        End Select

        ' Example: FHip 10, FWaist 7 and two torso darts give (9.25 - 7) / 2 = 1.125.
        FWDart = ((FHip - 0.75) - FWaist) / udtStyle.NumFTorsoDarts
        If FWDart < 0.125 Then Exit Sub
        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0
        FSideHem.X = -FHip
        FSideHem.Y = SideFrontFinLength
        CfHem.X = 0
        CfHem.Y = FrontFinLength
        ' Sets gbFDartHemInt and FDartPt when the dart line reaches the hem line from CfHem to
        ' FSideHem.
        GetFrontDartPointHemInt(WaistRightDart, FLDartPoint, CfHem, FSideHem, FDartPt)
        ' Moves the lower dart point 0.5 past the hem intersection.
        If gbFDartHemInt = True Then FLDartPoint.Y = FDartPt.Y + 0.5
        If gbFDartHemInt = True Then
            CalcFrontDartHemInt(CfHem, FSideWaist, FSideHip, FSideHem, WaistRightDart, WaistLeftDart, FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            ' LinePt, given the current leg length and -dAngle, writes the rotated point back over
            ' its input. Only the left side is rotated, so the right leg keeps its original
            ' position.
            LinePt(FUDartPoint, WaistLeftDart, LegLength, (-dAngle), WaistLeftDart)
            LegLength = LINELENGTH(FUDartPoint, gdpLeftDartInt1)
            LinePt(FUDartPoint, gdpLeftDartInt1, LegLength, (-dAngle), gdpLeftDartInt1)
            DrawDartLeg(WaistRightDart, gdpRightDartInt1)
            DrawWaistDartLeg(WaistLeftDart, gdpLeftDartInt1)
        Else

            ' Without a hem intersection, the right leg runs from the lower point to the waist and
            ' then straight down to the front finished length.
            AddLineBP(FLDartPoint, WaistRightDart)
            gdpRightDartInt1.X = FLDartPoint.X
            gdpRightDartInt1.Y = FrontFinLength
            ' For this style only, the hem end is pulled back toward the lower dart point by half
            ' the CF waist depth.
            If udtStyle.StyleName = "19th Late Gown" Then
                Locate(gdpRightDartInt1, FLDartPoint, (udtSetting.CfWaistDepth / 2), gdpRightDartInt1)
            End If
            AddLineBP(FLDartPoint, gdpRightDartInt1)


            ' The lower point is rotated first, so the left leg drawn below joins the rotated
            ' points.
            LegLength = LINELENGTH(FUDartPoint, FLDartPoint)
            LinePt(FUDartPoint, FLDartPoint, LegLength, (-dAngle), FLDartPoint)
            LegLength = LINELENGTH(FUDartPoint, WaistLeftDart)
            LinePt(FUDartPoint, WaistLeftDart, LegLength, (-dAngle), WaistLeftDart)

            ' Rotated left-side lines go on layer 102 in colUSFront; the unrotated right side goes
            ' on layer 100 in colUFront.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(FLDartPoint, WaistLeftDart)
            dpP0.X = FUDartPoint.X
            dpP0.Y = FrontFinLength
            LegLength = LINELENGTH(FUDartPoint, gdpRightDartInt1)
            ' The left hem end is the right hem end rotated about the upper dart point, so both
            ' lower legs keep equal length.
            LinePt(FUDartPoint, gdpRightDartInt1, LegLength, (-dAngle), gdpLeftDartInt1)
            AddLineBP(gdpLeftDartInt1, FLDartPoint)
        End If

        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        AddLineBP(FUDartPoint, WaistRightDart)
        gActiveCAD.SetLayer(-1, 102)
        gActiveCAD.SetColor(-1, colUSFront)
        AddLineBP(FUDartPoint, WaistLeftDart)
        ' Counts 3 and 4 still add only one extra dart. Its pivot, CTDblLine, is rebuilt from
        ' settings, and its upper point sits 2.25 left of and 1 below that pivot before all its
        ' points are rotated about it.
        Select Case udtStyle.NumFTorsoDarts
            Case 2, 3, 4
                WaistLeftDart.X = FUDartPoint.X - (FWDart / 2) - 2.25
                WaistLeftDart.Y = 0
                WaistRightDart.X = FUDartPoint.X + (FWDart / 2) - 2.25
                WaistRightDart.Y = 0
                CTDblLine.X = -udtSetting.DartPtHorz
                CTDblLine.Y = udtMeas.Cf + 2.75 - udtSetting.DartPtVert + BustAdj - udtSetting.UFDartLength
                FUDartPoint.X = CTDblLine.X - 2.25
                FUDartPoint.Y = CTDblLine.Y - 1
                FLDartPoint.X = FUDartPoint.X
                LegLength = LINELENGTH(FUDartPoint, CTDblLine)
                LinePt(CTDblLine, FUDartPoint, LegLength, (-dAngle), FUDartPoint)
                ' In the hem case the legs end at the second dart's intersection points, and the
                ' center line runs to their midpoint.
                If gbFDartHemInt = True Then
                    LegLength = LINELENGTH(CTDblLine, WaistRightDart)
                    LinePt(CTDblLine, WaistRightDart, LegLength, (-dAngle), WaistRightDart)
                    LegLength = LINELENGTH(CTDblLine, gdpRightDartInt2)
                    LinePt(CTDblLine, gdpRightDartInt2, LegLength, (-dAngle), gdpRightDartInt2)
                    DrawDartLeg(WaistRightDart, gdpRightDartInt2)
                    LegLength = LINELENGTH(CTDblLine, WaistLeftDart)
                    LinePt(CTDblLine, WaistLeftDart, LegLength, (-dAngle), WaistLeftDart)
                    LegLength = LINELENGTH(CTDblLine, gdpLeftDartInt2)
                    LinePt(CTDblLine, gdpLeftDartInt2, LegLength, (-dAngle), gdpLeftDartInt2)
                    DrawDartLeg(WaistLeftDart, gdpLeftDartInt2)
                    LocateMid(gdpRightDartInt2, gdpLeftDartInt2, WaistDartCenter)
                    DrawDartCenter(FUDartPoint, WaistDartCenter)
                Else
                    LegLength = LINELENGTH(CTDblLine, WaistRightDart)
                    LinePt(CTDblLine, WaistRightDart, LegLength, (-dAngle), WaistRightDart)
                    LegLength = LINELENGTH(CTDblLine, FLDartPoint)
                    LinePt(CTDblLine, FLDartPoint, LegLength, (-dAngle), FLDartPoint)
                    DrawDartLeg(FLDartPoint, WaistRightDart)
                    LegLength = LINELENGTH(CTDblLine, WaistLeftDart)
                    LinePt(CTDblLine, WaistLeftDart, LegLength, (-dAngle), WaistLeftDart)
                    DrawDartLeg(FLDartPoint, WaistLeftDart)
                    DrawDartCenter(FUDartPoint, FLDartPoint)
                End If
                DrawDartLeg(FUDartPoint, WaistRightDart)
                DrawDartLeg(FUDartPoint, WaistLeftDart)
        End Select

        ' Restores the unrotated first-dart points, because the steps above moved FUDartPoint,
        ' FLDartPoint and the waist points.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        WaistLeftDart.X = FUDartPoint.X - (FWDart / 2)
        WaistLeftDart.Y = 0
        WaistRightDart.X = FUDartPoint.X + (FWDart / 2)
        WaistRightDart.Y = 0
    End Sub

    ''' <summary>
    ''' Front torso dart width: the ease is 1 when WaistFit is 3, otherwise 0.75. Example: FHip 10,
    ''' FWaist 7, WaistFit 3 and two darts give (10 - 1 - 7) / 2 = 1. A count outside 0–4 returns
    ''' whatever FWDart already held.
    ''' </summary>
    Friend Function GetFrontDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double

        Select Case udtStyle.WaistFit
            Case 3
                Select Case udtStyle.NumFTorsoDarts
                    Case 0 : FWDart = 0
                    Case 1 : FWDart = FHip - 1 - FWaist
                    Case 2 : FWDart = (FHip - 1 - FWaist) / 2
                    Case 3 : FWDart = (FHip - 1 - FWaist) / 3
                    Case 4 : FWDart = (FHip - 1 - FWaist) / 4
                End Select

            Case Else

                Select Case udtStyle.NumFTorsoDarts
                    Case 0 : FWDart = 0
                    Case 1 : FWDart = FHip - 0.75 - FWaist
                    Case 2 : FWDart = (FHip - 0.75 - FWaist) / 2
                    Case 3 : FWDart = (FHip - 0.75 - FWaist) / 3
                    Case 4 : FWDart = (FHip - 0.75 - FWaist) / 4
                End Select

        End Select
        Return FWDart

    End Function

    ''' <summary>
    ''' Same as the front torso width but keyed on NumFWaistDarts, with a fixed 0.75 ease.
    ''' </summary>
    Friend Function GetFrontWaistDartWidth(ByVal FWaist As Double, ByVal FHip As Double) As Double

        Select Case udtStyle.NumFWaistDarts
            Case 0 : FWDart = 0
            Case 1 : FWDart = FHip - 0.75 - FWaist
            Case 2 : FWDart = (FHip - 0.75 - FWaist) / 2
            Case 3 : FWDart = (FHip - 0.75 - FWaist) / 3
            Case 4 : FWDart = (FHip - 0.75 - FWaist) / 4
        End Select
        Return FWDart
    End Function

    ''' <summary>
    ''' Back counterpart of GetFrontDartWidth, keyed on NumBTorsoDarts and writing the shared
    ''' BWDart.
    ''' </summary>
    Friend Function GetBackDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double

        Select Case udtStyle.WaistFit
            Case 3
                Select Case udtStyle.NumBTorsoDarts
                    Case 0 : BWDart = 0
                    Case 1 : BWDart = BHip - 1 - BWaist
                    Case 2 : BWDart = (BHip - 1 - BWaist) / 2
                    Case 3 : BWDart = (BHip - 1 - BWaist) / 3
                    Case 4 : BWDart = (BHip - 1 - BWaist) / 4
                End Select

            Case Else
                Select Case udtStyle.NumBTorsoDarts
                    Case 0 : BWDart = 0
                    Case 1 : BWDart = BHip - 0.75 - BWaist
                    Case 2 : BWDart = (BHip - 0.75 - BWaist) / 2
                    Case 3 : BWDart = (BHip - 0.75 - BWaist) / 3
                    Case 4 : BWDart = (BHip - 0.75 - BWaist) / 4
                End Select

        End Select
        Return BWDart
    End Function

    ''' <summary>
    ''' Used by JumpsuitBackWaistPleats. Example: BHip 9, BWaist 6 and three darts give (9 - 0.75 -
    ''' 6) / 3 = 0.75. A count outside 0–4 returns the earlier BWDart.
    ''' </summary>
    Friend Function GetBackWaistDartWidth(ByVal BWaist As Double, ByVal BHip As Double) As Double

        Select Case udtStyle.NumBWaistDarts
            Case 0 : BWDart = 0
            Case 1 : BWDart = BHip - 0.75 - BWaist
            Case 2 : BWDart = (BHip - 0.75 - BWaist) / 2
            Case 3 : BWDart = (BHip - 0.75 - BWaist) / 3
            Case 4 : BWDart = (BHip - 0.75 - BWaist) / 4

        End Select

        Return BWDart
    End Function

End Module
