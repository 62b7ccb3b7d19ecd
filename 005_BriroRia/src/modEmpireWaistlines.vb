' Drafts the empire waistline for the front, plain back and princess back bodice pieces, drawing
' lines into the active CAD document and publishing the resulting waist lengths. Each waistline
' routine first gets the center front and center back heights from GetEmpireFinLength and fetches
' the upper dart apex. It then drops the stored side-waist and dart points by the blousing and
' mirrors them for side 1. Next it draws the waist segments for the chosen waist style, totals the
' waist length without the dart intake, and hands off to dart drawing. Finally it writes the
' shifted dart points back to the shared globals.
#Region "imports"
Imports CADENGINENETLib
Imports BriroRia.modStructures
Imports BriroRia.modCalculations
Imports BriroRia.modDartCalculations
Imports BriroRia.modGlobalConstants
Imports BriroRia.modLIBGlobals
Imports BriroRia.modMarkings
Imports BriroRia.modFunctionCalls
Imports BriroRia.modSheathWaistDarts
Imports BriroRia.modLayerConstants
Imports BriroRia.modNotchConstants
#End Region

Module modEmpireWaistlines

    ''' <summary>
    ''' Module-level working points shared by the routines below; CfWaistPt and CbWaistPt are reset
    ''' on each call, and WaistDartCenter is overwritten by whichever dart routine runs last.
    ''' </summary>
    Dim WaistDartCenter As Point2d, CfWaistPt As Point2d, CbWaistPt As Point2d
    ''' <summary>
    ''' FrontFinLength and BackFinLength are refilled by GetEmpireFinLength at the start of every
    ''' waistline routine; LegLength is scratch storage reused for dart leg and waist segment
    ''' lengths.
    ''' </summary>
    Dim FrontFinLength As Double, BackFinLength As Double, LegLength As Double
    Dim FMidSideWaist As Point2d, BMidSideWaist As Point2d
    Dim FUDartPoint As Point2d, FLDartPoint As Point2d
    Dim BUDartPoint As Point2d, BLDartPoint As Point2d

    ''' <summary>
    ''' Sets the center front and center back heights from the upper length and waist style,
    ''' treating an unset style (0) as style 1 and writing that default back into udtStyle. The
    ''' parameters shadow the module fields of the same names, and a style outside 1 to 3 leaves the
    ''' caller's value unchanged because ByRef keeps it.
    ''' </summary>
    Friend Sub GetEmpireFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)
        If udtStyle.FWaistStyle = 0 Then udtStyle.FWaistStyle = 1
        If udtStyle.BWaistStyle = 0 Then udtStyle.BWaistStyle = 1
        Select Case udtStyle.ULength
            ' Upper length 3 starts from RaiseWaist: style 2 adds the center depth and style 3
            ' subtracts it, e.g. RaiseWaist 2 and CfWaistDepth 0.5 give 2.5 or 1.5.
            Case 3
                Select Case udtStyle.FWaistStyle
                    Case 1
                        FrontFinLength = udtSetting.RaiseWaist
                    Case 2
                        FrontFinLength = udtSetting.RaiseWaist + udtSetting.CfWaistDepth
                    Case 3
                        FrontFinLength = udtSetting.RaiseWaist - udtSetting.CfWaistDepth
                End Select
                Select Case udtStyle.BWaistStyle
                    Case 1
                        BackFinLength = udtSetting.RaiseWaist
                    Case 2
                        BackFinLength = udtSetting.RaiseWaist + udtSetting.CbWaistDepth
                    Case 3
                        BackFinLength = udtSetting.RaiseWaist - udtSetting.CbWaistDepth
                End Select
            Case 2
                FrontFinLength = udtSetting.RaiseWaist
                BackFinLength = udtSetting.RaiseWaist
            ' Any other upper length measures from zero, so style 1 gives minus the blousing and
            ' styles 2 and 3 give plus or minus the center depth.
            Case Else
                Select Case udtStyle.FWaistStyle
                    Case 1
                        FrontFinLength = -udtSetting.Blousing
                    Case 2
                        FrontFinLength = udtSetting.CfWaistDepth
                    Case 3
                        FrontFinLength = -udtSetting.CfWaistDepth
                End Select
                Select Case udtStyle.BWaistStyle
                    Case 1
                        BackFinLength = -udtSetting.Blousing
                    Case 2
                        BackFinLength = udtSetting.CbWaistDepth
                    Case 3
                        BackFinLength = -udtSetting.CbWaistDepth
                End Select
                ' A belted piece overrides the waist style: with RaiseWaist 2 and KickPleatHeight
                ' 1.5 the fin length becomes 3.5, whatever the style chose above.
                If udtStyle.BeltedFront = True Then FrontFinLength = udtSetting.RaiseWaist + udtSetting.KickPleatHeight
                If udtStyle.BeltedBack = True Then BackFinLength = udtSetting.RaiseWaist + udtSetting.KickPleatHeight
        End Select
    End Sub

    Friend Sub EmpireFrontWaistline()
        Dim RightDart As Point2d, LeftDart As Point2d
        Dim HypLen As Double
        ' Front waist lines go on layer 100 in the upper-front color; the back routine uses layer
        ' 104.
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Side 0 keeps the stored X and side 1 negates it to draw the opposite half; in both cases
        ' every point drops by the blousing.
        Select Case giFBodySide
            Case 0
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing
                RightDart.X = gdpEmpireFRDart.X
                RightDart.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                LeftDart.X = gdpEmpireFLDart.X
                LeftDart.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
            Case 1
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing
                RightDart.X = -gdpEmpireFRDart.X
                RightDart.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                LeftDart.X = -gdpEmpireFLDart.X
                LeftDart.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
        End Select
        ' Distance between the two waist dart points; zero means they coincide, so the dart is
        ' folded in and the waist is one straight line.
        HypLen = LINELENGTH(RightDart, LeftDart)
        CfWaistPt.X = 0
        ' Center front sits on X = 0 at the fin height from GetEmpireFinLength.
        CfWaistPt.Y = FrontFinLength
        Select Case udtStyle.FWaistStyle
            Case 1
                If HypLen = 0 Then 'dart folded in waistline
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FMidSideWaist)
                Else 'darts are on the angle
                    ' The waist is drawn as two segments with the dart opening bridged by its own
                    ' line, and only the two segments are counted, so the dart intake is excluded
                    ' from the length.
                    AddLineBP(CfWaistPt, RightDart)
                    LegLength = LINELENGTH(CfWaistPt, RightDart)
                    AddLineBP(LeftDart, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(LeftDart, FMidSideWaist) + LegLength
                    AddLineBP(LeftDart, RightDart)
                End If
                Exit Select
            Case 2, 3
                If HypLen = 0 Then 'side waist point and center front and side are in line
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    CfWaistPt.X = 0
                    CfWaistPt.Y = FrontFinLength
                    ' Locate and FindInt reposition the right dart point where its leg from the
                    ' apex meets the straight line from side waist to center front, so it lands on
                    ' the new waistline.
                    Locate(FUDartPoint, RightDart, 10, RightDart) 'can use up dart
                    FindInt(FUDartPoint, RightDart, FMidSideWaist, CfWaistPt, RightDart)
                    LegLength = LINELENGTH(FUDartPoint, RightDart)
                    ' The left point is then placed LegLength from the apex along its own leg,
                    ' keeping both legs equal; a right leg of 8 puts the left point 8 from the
                    ' apex.
                    Locate(FUDartPoint, LeftDart, LegLength, LeftDart)

                    AddLineBP(FMidSideWaist, LeftDart)
                    AddLineBP(RightDart, CfWaistPt)
                    AddLineBP(LeftDart, RightDart)

                    gdFWaistLength = LINELENGTH(FMidSideWaist, LeftDart) + LINELENGTH(RightDart, CfWaistPt)
                End If
        End Select
        ' The same front length is published to both globals.
        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength

        ' Sheath darts run only for upper length 1 with a zero center front fin, e.g. style 2 with
        ' CfWaistDepth 0; otherwise empire darts also need a real dart opening (HypLen above
        ' zero).
        If udtStyle.ULength = 1 And FrontFinLength = 0 Then
            If udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
        Else
            If udtStyle.NumFTorsoDarts > 0 And HypLen > 0 Then
                EmpireFrontWaistDarts(FUDartPoint, RightDart, LeftDart)
            End If
        End If
        ' The shifted, and for side 1 mirrored, points replace the globals, so a later call starts
        ' from these values and drops them by the blousing again.
        gdpEmpireFRDart.X = RightDart.X : gdpEmpireFRDart.Y = RightDart.Y
        gdpEmpireFLDart.X = LeftDart.X : gdpEmpireFLDart.Y = LeftDart.Y
    End Sub

    ''' <summary>
    ''' Mirrors the front steps on layer 104 with center back at X = -gdBodyWidth; because the back
    ''' lies at negative X, LeftDart is the center-back-side point and RightDart the side-seam one.
    ''' </summary>
    Friend Sub EmpireBackWaistline()
        Dim RightDart As Point2d, LeftDart As Point2d
        Dim HypLen As Double
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Select Case giBBodySide
            Case 0
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing
                RightDart.X = gdpEmpireBRDart.X
                RightDart.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                LeftDart.X = gdpEmpireBLDart.X
                LeftDart.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
            Case 1
                ' Side 1 mirrors across center back: with gdBodyWidth 20 and a side waist X of
                ' -15, the result is -(20 - 15 + 20) = -25, five beyond X = -20 as the original
                ' was five short of it.
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing
                RightDart.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                RightDart.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                LeftDart.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                LeftDart.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
        End Select
        HypLen = LINELENGTH(RightDart, LeftDart)
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength
        Select Case udtStyle.BWaistStyle
            Case 1
                If HypLen = 0 Then
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdBWaistLength = LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    AddLineBP(CbWaistPt, LeftDart)
                    LegLength = LINELENGTH(CbWaistPt, LeftDart)
                    AddLineBP(RightDart, BMidSideWaist)
                    gdBWaistLength = LINELENGTH(RightDart, BMidSideWaist) + LegLength
                    AddLineBP(RightDart, LeftDart)
                End If
                Exit Select
            Case 2, 3
                If HypLen = 0 Then
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdBWaistLength = LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    CbWaistPt.X = -gdBodyWidth
                    CbWaistPt.Y = BackFinLength
                    ' Moves the center-back-side dart point onto the straight side-to-center-back
                    ' line, then sets the side point at the same distance from the apex.
                    Locate(BUDartPoint, LeftDart, 10, LeftDart)
                    FindInt(BUDartPoint, LeftDart, BMidSideWaist, CbWaistPt, LeftDart)
                    LegLength = LINELENGTH(BUDartPoint, LeftDart)
                    Locate(BUDartPoint, RightDart, LegLength, RightDart)

                    AddLineBP(BMidSideWaist, RightDart)
                    AddLineBP(CbWaistPt, LeftDart)
                    LegLength = LINELENGTH(CbWaistPt, LeftDart)
                    AddLineBP(LeftDart, RightDart)
                    gdBWaistLength = LINELENGTH(BMidSideWaist, RightDart) + LegLength
                End If
        End Select
        gdEmpireBWaistLength = gdBWaistLength
        gdBStWaistLen = gdBWaistLength
        ' Same dart dispatch rule as the front, using BackFinLength and NumBTorsoDarts.
        If udtStyle.ULength = 1 And BackFinLength = 0 Then
            'sheath back waist darts
            If udtStyle.NumBTorsoDarts > 0 Then
                SheathBackWaistDarts()
            End If
        Else
            If udtStyle.NumBTorsoDarts > 0 And HypLen > 0 Then
                EmpireBackWaistDarts(BUDartPoint, RightDart, LeftDart)
            End If
        End If

        gdpEmpireBRDart.X = RightDart.X : gdpEmpireBRDart.Y = RightDart.Y
        gdpEmpireBLDart.X = LeftDart.X : gdpEmpireBLDart.Y = LeftDart.Y
    End Sub

    ''' <summary>
    ''' Princess back variant where the dart legs become panel seams: lines to LeftDart go on back
    ''' layer 104, those to RightDart on side-back layer 105. There is no HypLen check, so the legs
    ''' are drawn even when the dart points coincide.
    ''' </summary>
    Friend Sub EmpirePrincessBackWaistline()
        Dim RightDart As Point2d, LeftDart As Point2d
        Dim WaistRev As Double = udtMeas.Cb * 0.44
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Select Case giBBodySide
            Case 0
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing
                RightDart.X = gdpEmpireBRDart.X
                RightDart.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                LeftDart.X = gdpEmpireBLDart.X
                LeftDart.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
            Case 1
                ' Like the plain back, the princess back also mirrors the side waist point
                ' across center back.
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing
                RightDart.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                RightDart.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                LeftDart.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                LeftDart.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
        End Select
        ' No layer is set before this Select, so a waist style outside 1 to 3 draws nothing and
        ' the length globals receive the previous gdBWaistLength.
        Select Case udtStyle.BWaistStyle
            Case 1
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = BackFinLength
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(CbWaistPt, LeftDart)
                AddLineBP(BUDartPoint, LeftDart)
                ' Side-back segments go on layer 105 in the side-back color, then the layer
                ' returns to 104 so any following drawing lands on the back layer.
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(BUDartPoint, RightDart)
                AddLineBP(RightDart, BMidSideWaist)
                gdBWaistLength = LINELENGTH(RightDart, BMidSideWaist) + LINELENGTH(CbWaistPt, LeftDart)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                Exit Select
            Case 2, 3
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = BackFinLength
                Locate(BUDartPoint, LeftDart, 10, LeftDart)
                FindInt(BUDartPoint, LeftDart, BMidSideWaist, CbWaistPt, LeftDart)
                LegLength = LINELENGTH(BUDartPoint, LeftDart)
                Locate(BUDartPoint, RightDart, LegLength, RightDart)
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(RightDart, BMidSideWaist)
                AddLineBP(RightDart, BUDartPoint)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(LeftDart, BUDartPoint)
                AddLineBP(CbWaistPt, LeftDart)
                ' Counts only the back and side-back waist segments, leaving out the gap between
                ' the two dart points.
                gdBWaistLength = LINELENGTH(BMidSideWaist, RightDart) + LINELENGTH(LeftDart, CbWaistPt)
        End Select
        gdEmpireBWaistLength = gdBWaistLength
        gdBStWaistLen = gdBWaistLength
        ' Unlike the other routines, sheath darts here need more than one back torso dart and have
        ' no length or fin condition.
        If udtStyle.NumBTorsoDarts > 1 Then
            SheathBackWaistDarts()
        End If
        gdpEmpireBRDart.X = RightDart.X : gdpEmpireBRDart.Y = RightDart.Y
        gdpEmpireBLDart.X = LeftDart.X : gdpEmpireBLDart.Y = LeftDart.Y
    End Sub

    ''' <summary>
    ''' Draws both dart legs from the apex to the waist points, then a center line from the midpoint
    ''' of the waist opening back to the apex, stored in the shared WaistDartCenter.
    ''' </summary>
    Friend Sub EmpireFrontWaistDarts(ByVal FUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)
        DrawDartLeg(FUDartPoint, WaistRightDart)
        DrawDartLeg(FUDartPoint, WaistLeftDart)
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        DrawDartLeg(WaistDartCenter, FUDartPoint)
    End Sub

    ''' <summary>
    ''' Back counterpart; taking the midpoint left-to-right yields the same point as the front's
    ''' right-to-left order.
    ''' </summary>
    Friend Sub EmpireBackWaistDarts(ByVal BUDartPoint As Point2d, ByVal WaistRightDart As Point2d, ByVal WaistLeftDart As Point2d)
        DrawDartLeg(BUDartPoint, WaistRightDart)
        DrawDartLeg(BUDartPoint, WaistLeftDart)
        LocateMid(WaistLeftDart, WaistRightDart, WaistDartCenter)
        DrawDartLeg(WaistDartCenter, BUDartPoint)
    End Sub

End Module
