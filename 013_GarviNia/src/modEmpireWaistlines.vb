' Draws the empire-line waist seams of bodice front and back pieces into the active CAD drawing,
' one layer and colour at a time. It stores the resulting seam lengths and dart points in shared
' globals. Each routine gets a centre waist height, either from GetEmpireFinLength or from a fin
' length passed in by the caller. When the body side flag is 1 it mirrors the stored side-waist
' and dart points, then draws either a single waist line or two waist segments joined by a dart
' closing line, an arc or ease markings. Seam lengths add only the waist segments, so the dart
' opening is left out. Finished dart points are written back to the gdpEmpire dart globals, so
' those globals hold the incoming points until the end of each routine and the new ones
' afterwards.
Option Strict Off
Option Explicit On
Module modEmpireWaistlines
	''' <summary>
	''' Scratch points. dpP0 is the middle point of the arcs passed to AddArcBP, and dpP2 is the
	''' shifted midpoint that curved dart legs pass through. Each use assigns them first, so no
	''' value carries between routines.
	''' </summary>
	Dim dpP0 As modStructures.Point2d
	Dim dpP2 As modStructures.Point2d
	''' <summary>
	''' Set by EmpireFrontWaistDarts and EmpireBackWaistDarts from the two waist dart points. It is
	''' where the centre dart line starts, and dart shape 2 moves it before the arc is drawn, so its
	''' value after a call may differ from the plain midpoint.
	''' </summary>
	Dim WaistDartCenter As modStructures.Point2d
	''' <summary>
	''' Centre-front waist point sits on X = 0 and centre-back on X = -gdBodyWidth. Each takes its Y
	''' from the fin length used in that call, so the waist line slopes whenever that value differs
	''' from the side waist Y.
	''' </summary>
	Dim CfWaistPt As modStructures.Point2d
	Dim CbWaistPt As modStructures.Point2d
    ''' <summary>
    ''' Centre waist heights filled by GetEmpireFinLength. Routines that take a ByVal parameter of
    ''' the same name use the parameter and ignore these fields.
    ''' </summary>
    Private FrontFinLength As Double
    Private BackFinLength As Double
    ''' <summary>
    ''' Scratch length reused across branches: a dart leg length while the legs are matched, and in
    ''' some branches the centre segment or arc length that is then added into the waist total.
    ''' </summary>
    Private LegLength As Double

    ''' <summary>
    ''' Side-waist end of the waist line after any mirroring for the current body side; it keeps its
    ''' previous value when the side flag matches no case.
    ''' </summary>
    Dim FMidSideWaist As modStructures.Point2d
	Dim BMidSideWaist As modStructures.Point2d
    ''' <summary>
    ''' FUDartPoint and BUDartPoint are the common end of both dart legs, filled by
    ''' GetFrontDartPoint and GetBackDartPoint at the start of each routine.
    ''' </summary>
    Dim FUDartPoint As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Positions of the two ease circle markings used when FDartShape is 2 in
    ''' EmpireFrontWaistlineForWaistDart.
    ''' </summary>
    Dim P0 As modStructures.Point2d
	Dim P1 As modStructures.Point2d
	'------------------------------------------------------------------------
	' This sub will find Empire fin length
	'------------------------------------------------------------------------
	Friend Sub GetEmpireFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)

        ' Returns both fin lengths through ByRef arguments; callers pass the module fields, so
        ' those fields are what change. A waist style of 0 is first rewritten to 1 inside the
        ' shared udtStyle, and that change stays for every later reader.
        If modStructures.udtStyle.FWaistStyle = 0 Then
            modStructures.udtStyle.FWaistStyle = 1
        End If
        If modStructures.udtStyle.BWaistStyle = 0 Then
            modStructures.udtStyle.BWaistStyle = 1
        End If

        ' ULength 3 offsets RaiseWaist by the centre depth, ULength 2 uses RaiseWaist on both
        ' sides, and any other length uses only the depth or the blousing. Example: ULength 3,
        ' FWaistStyle 2, RaiseWaist 2 and CfWaistDepth 0.75 give FrontFinLength 2.75, and style 3
        ' gives 1.25.
        Select Case modStructures.udtStyle.ULength
            Case 3 ' Three quarter
                Select Case modStructures.udtStyle.FWaistStyle
                    Case 1
                        FrontFinLength = modStructures.udtSetting.RaiseWaist
                    Case 2
                        FrontFinLength = modStructures.udtSetting.RaiseWaist + modStructures.udtSetting.CfWaistDepth
                    Case 3
                        FrontFinLength = modStructures.udtSetting.RaiseWaist - modStructures.udtSetting.CfWaistDepth
                End Select

                Select Case modStructures.udtStyle.BWaistStyle
                    Case 1
                        BackFinLength = modStructures.udtSetting.RaiseWaist
                    Case 2
                        BackFinLength = modStructures.udtSetting.RaiseWaist + modStructures.udtSetting.CbWaistDepth
                    Case 3
                        BackFinLength = modStructures.udtSetting.RaiseWaist - modStructures.udtSetting.CbWaistDepth
                End Select

            Case 2 ' Full length
                FrontFinLength = modStructures.udtSetting.RaiseWaist
                BackFinLength = modStructures.udtSetting.RaiseWaist

            ' Style 1 gives minus Blousing, style 2 plus the depth and style 3 minus the depth;
            ' Blousing 0.5 under style 1 gives -0.5. A style above 3 matches no case and leaves
            ' the argument as passed in, which is the module field's previous value.
            Case Else
                Select Case modStructures.udtStyle.FWaistStyle
                    Case 1
                        FrontFinLength = -modStructures.udtSetting.Blousing
                    Case 2
                        FrontFinLength = modStructures.udtSetting.CfWaistDepth
                    Case 3
                        FrontFinLength = -modStructures.udtSetting.CfWaistDepth
                End Select

                Select Case modStructures.udtStyle.BWaistStyle
                    Case 1
                        BackFinLength = -modStructures.udtSetting.Blousing
                    Case 2
                        BackFinLength = modStructures.udtSetting.CbWaistDepth
                    Case 3
                        BackFinLength = -modStructures.udtSetting.CbWaistDepth
                End Select
        End Select
    End Sub
	
	'------------------------------------------------------------------------
	' This sub will construct Empire front waistline
	'------------------------------------------------------------------------
    Friend Sub EmpireFrontWaistline()

        ' Working copies of the stored dart points, mirrored when needed and then moved by the
        ' shaped-waist branch before being stored again.
        Dim RightDartPt As modStructures.Point2d
        Dim LeftDartPt As modStructures.Point2d

        ' Layer and colour are set once here, so every line below, including darts from
        ' EmpireFrontWaistDarts, lands on the front waist layer unless a called routine switches
        ' it.
        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        ' Refreshes both module fin lengths; only FrontFinLength is read in this routine.
        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' FUDartPoint must be fetched before the shaped-waist branch, which builds both dart legs
        ' from it.
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Side 0 uses the stored points as they are. Side 1 negates X, mirroring across centre
        ' front at X = 0, so a side waist at X 7 becomes X -7.
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y
            Case 1 ' flip
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = -gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = -gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y

        End Select

        ' The gap between the two stored dart points decides whether a dart exists. A gap of 0
        ' means they coincide, and the waist is drawn as one line from centre front to side.
        Dim WaistDartDepth As Double = modCalc.LINELENGTH(RightDartPt, LeftDartPt)

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength

        Select Case modStructures.udtStyle.FWaistStyle
            ' Blouse-out keeps the stored dart points unmoved and draws the centre segment, the
            ' side segment and a straight line across the dart opening.
            Case 1 ' blouse out
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    AddLineBP(CfWaistPt, RightDartPt)
                    LegLength = modCalc.LINELENGTH(CfWaistPt, RightDartPt)
                    AddLineBP(LeftDartPt, FMidSideWaist)
                    ' Waist length adds the side segment to the centre segment held in LegLength.
                    ' With 4 and 3 the result is 7, whatever the dart gap.
                    gdFWaistLength = modCalc.LINELENGTH(LeftDartPt, FMidSideWaist) + LegLength
                    AddLineBP(LeftDartPt, RightDartPt)
                End If

            ' Shaped styles recompute RightDartPt through Locate and FindInt from the apex
            ' FUDartPoint and the FMidSideWaist–CfWaistPt segment. Its distance from the apex
            ' becomes LegLength, and LeftDartPt is placed by Locate with that same length so both
            ' legs are built from one value.
            Case 2, 3
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    CfWaistPt.X = 0
                    CfWaistPt.Y = FrontFinLength
                    Locate(FUDartPoint, RightDartPt, 10, RightDartPt) 'a point slightly out from RightDartPt
                    FindInt(FUDartPoint, RightDartPt, FMidSideWaist, CfWaistPt, RightDartPt)
                    LegLength = modCalc.LINELENGTH(FUDartPoint, RightDartPt)
                    Locate(FUDartPoint, LeftDartPt, LegLength, LeftDartPt)
                    AddLineBP(FMidSideWaist, LeftDartPt)
                    AddLineBP(RightDartPt, CfWaistPt)
                    AddLineBP(LeftDartPt, RightDartPt)
                    gdFWaistLength = modCalc.LINELENGTH(FMidSideWaist, LeftDartPt) + modCalc.LINELENGTH(RightDartPt, CfWaistPt)
                End If
        End Select
        ' All three front length globals receive the same value here.
        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        ' Sheath length (ULength 1) hands darts to SheathFrontWaistDarts with no arguments. Other
        ' lengths pass the apex and the dart points just computed, so this call must follow the
        ' branch that moved them. No dart is drawn when NumFTorsoDarts is 0 or less.
        If modStructures.udtStyle.ULength = 1 Then   ' sheath
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
        Else
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                EmpireFrontWaistDarts(FUDartPoint, RightDartPt, LeftDartPt)
            End If
        End If

        ' The mirrored and shaped dart points replace the stored ones. Since side 1 negates X on
        ' entry, a later call on side 1 negates these again: -7 stored is read back as 7.
        gdpEmpireFRDart.X = RightDartPt.X
        gdpEmpireFRDart.Y = RightDartPt.Y
        gdpEmpireFLDart.X = LeftDartPt.X
        gdpEmpireFLDart.Y = LeftDartPt.Y

    End Sub


    '------------------------------------------------------------------------
    ' This sub will construct Empire front waistline for waist darts on front
    '------------------------------------------------------------------------
    Friend Sub EmpireFrontWaistlineForWaistDart(FSideWaist As modStructures.Point2d, WaistLeftDart As modStructures.Point2d)

        ' Only the right dart point comes from the stored global. The side waist and left dart
        ' point come from the caller, and the left one is used without mirroring, so it must
        ' already be on the correct side.
        Dim RightDartPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Side 1 negates X of the caller's side waist and of the stored right dart point; the
        ' right dart Y is copied from the global below on both sides.
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = FSideWaist.X
                FMidSideWaist.Y = FSideWaist.Y

                RightDartPt.X = gdpEmpireFRDart.X

            Case 1 ' flip
                FMidSideWaist.X = -FSideWaist.X
                FMidSideWaist.Y = FSideWaist.Y

                RightDartPt.X = -gdpEmpireFRDart.X
        End Select

        RightDartPt.Y = gdpEmpireFRDart.Y
        WaistLeftDart.Y = WaistLeftDart.Y

        ' Dart gap is measured between the stored right point and the caller's left point; 0 draws
        ' one straight waist line.
        Dim WaistDartDepth As Double = modCalc.LINELENGTH(RightDartPt, WaistLeftDart)

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength

        Select Case modStructures.udtStyle.FWaistStyle
            Case 1 ' blouse out
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    AddLineBP(CfWaistPt, RightDartPt)
                    LegLength = modCalc.LINELENGTH(CfWaistPt, RightDartPt)
                    AddLineBP(WaistLeftDart, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(WaistLeftDart, FMidSideWaist) + LegLength

                    ' FDartShape 2 replaces the dart closing line with two ease circle markings.
                    ' P0 comes from Locate with the right dart point, CfWaistPt and distance 1,
                    ' and P1 from the left dart point, FMidSideWaist and distance 1.
                    Select Case modStructures.udtStyle.FDartShape
                        Case 2
                            Locate(RightDartPt, CfWaistPt, 1, P0)
                            Locate(WaistLeftDart, FMidSideWaist, 1, P1)
                            EaseCircleMarking(P0)
                            EaseCircleMarking(P1)
                        Case Else
                            AddLineBP(WaistLeftDart, RightDartPt)
                    End Select
                End If

            Case 2, 3
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    CfWaistPt.X = 0
                    CfWaistPt.Y = FrontFinLength
                    ' Same leg matching as EmpireFrontWaistline, applied to the caller's left dart
                    ' point, which is replaced by the point Locate gives at the matched leg
                    ' length.
                    Locate(FUDartPoint, RightDartPt, 10, RightDartPt) 'a point slightly out from RightDartPt
                    FindInt(FUDartPoint, RightDartPt, FMidSideWaist, CfWaistPt, RightDartPt)
                    LegLength = modCalc.LINELENGTH(FUDartPoint, RightDartPt)
                    Locate(FUDartPoint, WaistLeftDart, LegLength, WaistLeftDart)
                    AddLineBP(FMidSideWaist, WaistLeftDart)
                    AddLineBP(RightDartPt, CfWaistPt)
                    AddLineBP(WaistLeftDart, RightDartPt)
                    gdFWaistLength = modCalc.LINELENGTH(FMidSideWaist, WaistLeftDart) + modCalc.LINELENGTH(RightDartPt, CfWaistPt)
                End If
        End Select

        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength

        ' Darts are drawn on every call here, without the NumFTorsoDarts or sheath checks that
        ' EmpireFrontWaistline makes.
        EmpireFrontWaistDarts(FUDartPoint, RightDartPt, WaistLeftDart)

        ' Only gdpEmpireFRDart is written back; gdpEmpireFLDart keeps what it held before.
        gdpEmpireFRDart.X = RightDartPt.X
        gdpEmpireFRDart.Y = RightDartPt.Y

    End Sub

    '------------------------------------------------------------------------
    ' This sub will construct Empire back waistline
    '------------------------------------------------------------------------
    Friend Sub EmpireBackWaistline()

        ' Working copies of the stored back dart points; on the back the left point lies toward
        ' centre back and the right one toward the side seam.
        Dim RightDartPt As modStructures.Point2d
        Dim LeftDartPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' BUDartPoint is the common end for both back dart legs built below.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        ' Side 1 mirrors X across the centre-back line X = -gdBodyWidth rather than X = 0: -(W -
        ' |x| + W) equals -2W - x for x at or below 0. Example: gdBodyWidth 8 and a side waist at
        ' X -3 give -13, which is 5 beyond centre back, just as -3 was 5 inside it.
        Select Case giBBodySide
            Case 0 ' original side
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y

                RightDartPt.X = gdpEmpireBRDart.X
                RightDartPt.Y = gdpEmpireBRDart.Y
                LeftDartPt.X = gdpEmpireBLDart.X
                LeftDartPt.Y = gdpEmpireBLDart.Y
            Case 1 ' flip
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y

                ' The mirrored side waist is also written into gdpBSideWaist, so the shared global
                ' changes. A second call on side 1 maps it back: with width 8, -13 gives -(8 - 13
                ' + 8) = -3.
                gdpBSideWaist.X = BMidSideWaist.X

                RightDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                RightDartPt.Y = gdpEmpireBRDart.Y
                LeftDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                LeftDartPt.Y = gdpEmpireBLDart.Y
        End Select

        Dim WaistDartDepth As Double = modCalc.LINELENGTH(RightDartPt, LeftDartPt)

        ' Centre back sits at X = -gdBodyWidth with Y equal to the back fin length.
        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength
        ' For back necklines 26, 28, 36 and 46 with ULength 3 or 2 the gap is forced to 0, so the
        ' waist is one straight line. EmpireBackWaistDarts below still runs whenever
        ' NumBTorsoDarts is above 0.
        Select Case modStructures.udtStyle.BNeckline
            Case 26, 28, 36, 46
                If modStructures.udtStyle.ULength = 3 Or modStructures.udtStyle.ULength = 2 Then
                    WaistDartDepth = 0
                    ' lines won't be drawn if there's no darts
                End If
        End Select

        Select Case modStructures.udtStyle.BWaistStyle
            Case 1 ' blouse out
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdBWaistLength = modCalc.LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    ' Segments run from centre back to the left dart point and from the right dart
                    ' point to the side waist, and a straight line closes the dart.
                    AddLineBP(CbWaistPt, LeftDartPt)
                    AddLineBP(RightDartPt, BMidSideWaist)
                    AddLineBP(RightDartPt, LeftDartPt)
                    gdBWaistLength = modCalc.LINELENGTH(RightDartPt, BMidSideWaist) + modCalc.LINELENGTH(CbWaistPt, LeftDartPt)
                End If
            ' Shaped styles build the legs from the left, centre-back-side point. It is recomputed
            ' through Locate and FindInt from BUDartPoint and the BMidSideWaist–CbWaistPt segment,
            ' and RightDartPt is placed at the same leg length.
            Case 2, 3
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdBWaistLength = modCalc.LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    CbWaistPt.X = -gdBodyWidth
                    CbWaistPt.Y = BackFinLength
                    Locate(BUDartPoint, LeftDartPt, 10, LeftDartPt) 'a point slightly out from LeftDartPt
                    FindInt(BUDartPoint, LeftDartPt, BMidSideWaist, CbWaistPt, LeftDartPt)
                    LegLength = modCalc.LINELENGTH(BUDartPoint, LeftDartPt)
                    Locate(BUDartPoint, RightDartPt, LegLength, RightDartPt)
                    AddLineBP(BMidSideWaist, RightDartPt)
                    AddLineBP(CbWaistPt, LeftDartPt)
                    ' LegLength is reused here for the centre-back segment, so the leg length is
                    ' gone after this line and the total below adds the segment instead.
                    LegLength = modCalc.LINELENGTH(CbWaistPt, LeftDartPt)
                    AddLineBP(LeftDartPt, RightDartPt)
                    gdBWaistLength = modCalc.LINELENGTH(BMidSideWaist, RightDartPt) + LegLength
                End If
        End Select
        gdEmpireBWaistLength = gdBWaistLength
        gdBStWaistLen = gdBWaistLength
        ' Same sheath-or-empire dart choice as the front: SheathBackWaistDarts for ULength 1,
        ' otherwise EmpireBackWaistDarts with the shaped points, both only when NumBTorsoDarts is
        ' above 0.
        If modStructures.udtStyle.ULength = 1 Then   ' sheath
            If modStructures.udtStyle.NumBTorsoDarts > 0 Then
                SheathBackWaistDarts()
            End If
        Else
            If modStructures.udtStyle.NumBTorsoDarts > 0 Then
                EmpireBackWaistDarts(BUDartPoint, RightDartPt, LeftDartPt)
            End If
        End If

        ' The mirrored and shaped back dart points replace the stored ones, and a later call on
        ' side 1 mirrors them again.
        gdpEmpireBRDart.X = RightDartPt.X
        gdpEmpireBRDart.Y = RightDartPt.Y
        gdpEmpireBLDart.X = LeftDartPt.X
        gdpEmpireBLDart.Y = LeftDartPt.Y

    End Sub
    '------------------------------------------------------------------------
    ' This sub will construct Empire princess front waistline
    '------------------------------------------------------------------------
    Friend Sub EmpirePrincessFrontWaistline(LeftDartPt As modStructures.Point2d, RightDartPt As modStructures.Point2d)

        ' Waist ends of the two princess seams, taken from the stored dart globals. The LeftDartPt
        ' and RightDartPt parameters are the other ends of the seam lines drawn down to these
        ' points.
        Dim RightWaistPt As modStructures.Point2d
        Dim LeftWaistPt As modStructures.Point2d

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' Every stored point is shifted by minus udtSetting.Blousing in Y: with Blousing 0.5 a
        ' side waist at Y 0 is used at -0.5. Side 1 also negates X, as in the plain front routine.
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing

                RightWaistPt.X = gdpEmpireFRDart.X
                RightWaistPt.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                LeftWaistPt.X = gdpEmpireFLDart.X
                LeftWaistPt.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
            Case 1 ' flip
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y - udtSetting.Blousing

                RightWaistPt.X = -gdpEmpireFRDart.X
                RightWaistPt.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                LeftWaistPt.X = -gdpEmpireFLDart.X
                LeftWaistPt.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
        End Select

        ' Each princess piece goes on its own layer: the centre-front part on LAY_FRONTWAIST and
        ' the side-front part on LAY_SIDEFRONTWAIST. Both branches switch back to front waist
        ' before they end.
        Select Case modStructures.udtStyle.FWaistStyle
            Case 1
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

                AddLineBP(CfWaistPt, RightWaistPt)

                ' For the Strapless UStyle, the seam line down to the waist is drawn only when
                ' FNeckline is 60; every other UStyle always draws it.
                Select Case modStructures.udtStyleText.UStyle
                    Case "Strapless"
                        If modStructures.udtStyle.FNeckline = 60 Then
                            AddLineBP(RightDartPt, RightWaistPt)
                        End If
                    Case Else
                        AddLineBP(RightDartPt, RightWaistPt)
                End Select

                ' Each seam's waist point gets a circle marking after its seam line.
                CircleMarking(RightWaistPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEFRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

                Select Case modStructures.udtStyleText.UStyle
                    Case "Strapless"
                        If modStructures.udtStyle.FNeckline = 60 Then
                            AddLineBP(LeftDartPt, LeftWaistPt)
                        End If
                    Case Else
                        AddLineBP(LeftDartPt, LeftWaistPt)
                End Select

                CircleMarking(LeftWaistPt)

                AddLineBP(LeftWaistPt, FMidSideWaist)
                ' Length adds the side-front segment to the centre-front segment; the span between
                ' the two seam waist points is left out.
                gdFWaistLength = modCalc.LINELENGTH(LeftWaistPt, FMidSideWaist) + modCalc.LINELENGTH(CfWaistPt, RightWaistPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            Case 2, 3
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                ' Shaped styles rebuild the seam waist points from FUDartPoint as in
                ' EmpireFrontWaistline. RightWaistPt goes through Locate and FindInt, and
                ' LeftWaistPt is placed at the same leg length.
                Locate(FUDartPoint, RightWaistPt, 10, RightWaistPt) 'a point slightly out from RightWaistPt
                FindInt(FUDartPoint, RightWaistPt, FMidSideWaist, CfWaistPt, RightWaistPt)
                LegLength = modCalc.LINELENGTH(FUDartPoint, RightWaistPt)
                Locate(FUDartPoint, LeftWaistPt, LegLength, LeftWaistPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEFRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)

                ' StyleName "19th Mid Gown 2" draws the side segment as an arc whose middle point
                ' sits 0.25 in X from the side waist; other styles draw a straight line.
                Select Case modStructures.udtStyle.StyleName
                    Case "19th Mid Gown 2"
                        dpP0.X = FMidSideWaist.X + 0.25
                        dpP0.Y = FMidSideWaist.Y
                        AddArcBP(FMidSideWaist, dpP0, LeftWaistPt)
                    Case Else
                        AddLineBP(FMidSideWaist, LeftWaistPt)
                End Select

                AddLineBP(LeftDartPt, LeftWaistPt)

                CircleMarking(LeftWaistPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

                AddLineBP(RightDartPt, RightWaistPt)
                CircleMarking(RightWaistPt)

                AddLineBP(RightWaistPt, CfWaistPt)
                gdFWaistLength = modCalc.LINELENGTH(FMidSideWaist, LeftWaistPt) + modCalc.LINELENGTH(RightWaistPt, CfWaistPt)
        End Select
        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        ' The sheath check here needs FrontFinLength exactly 0 and more than one front torso dart.
        ' No empire dart routine is called from this routine in any case.
        If modStructures.udtStyle.ULength = 1 And FrontFinLength = 0 Then
            If modStructures.udtStyle.NumFTorsoDarts > 1 Then
                SheathFrontWaistDarts()
            End If
        End If

        ' The Blousing-shifted points are stored, so a later call subtracts Blousing again: with
        ' 0.5, a stored -0.5 is read back as -1.0.
        gdpEmpireFRDart.X = RightWaistPt.X
        gdpEmpireFRDart.Y = RightWaistPt.Y
        gdpEmpireFLDart.X = LeftWaistPt.X
        gdpEmpireFLDart.Y = LeftWaistPt.Y

    End Sub


    ''' <summary>
    ''' Back counterpart of EmpirePrincessBackWaistline's front version. Points shift by minus
    ''' Blousing, side 1 mirrors across the centre-back line, the centre-back piece goes on
    ''' LAY_BACKWAIST and the side-back piece on LAY_SIDEBACKWAIST. The layer ends on back waist.
    ''' </summary>
    Friend Sub EmpirePrincessBackWaistline()

        Dim HalfWaist As Double = udtMeas.Cf / 3 * 2
        Dim RightDartPt As modStructures.Point2d
        Dim LeftDartPt As modStructures.Point2d

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        ' BUDartPoint is both the leg end for shaping and, outside Strapless styles, the upper end
        ' of the seam lines drawn to the waist.
        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Select Case giBBodySide
            Case 0 ' original side
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing

                RightDartPt.X = gdpEmpireBRDart.X
                RightDartPt.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                LeftDartPt.X = gdpEmpireBLDart.X
                LeftDartPt.Y = gdpEmpireBLDart.Y - udtSetting.Blousing

            Case 1 ' flip
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y - udtSetting.Blousing

                RightDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                RightDartPt.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                LeftDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                LeftDartPt.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
        End Select

        ' Only BWaistStyle 1, 2 and 3 draw; any other value draws no waist and leaves the back
        ' length globals to be copied unchanged below.
        Select Case modStructures.udtStyle.BWaistStyle
            Case 1
                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = BackFinLength

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

                AddLineBP(CbWaistPt, LeftDartPt)

                ' Styles other than Strapless draw each seam line from BUDartPoint to its waist
                ' point; Strapless skips both in this branch.
                If modStructures.udtStyleText.UStyle <> "Strapless" Then AddLineBP(BUDartPoint, LeftDartPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEBACKWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)

                If modStructures.udtStyleText.UStyle <> "Strapless" Then AddLineBP(BUDartPoint, RightDartPt)
                AddLineBP(RightDartPt, BMidSideWaist)
                gdBWaistLength = modCalc.LINELENGTH(RightDartPt, BMidSideWaist) + modCalc.LINELENGTH(CbWaistPt, LeftDartPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

            Case 2, 3

                CbWaistPt.X = -gdBodyWidth
                CbWaistPt.Y = BackFinLength
                ' Shaped styles recompute the centre-back-side point through Locate and FindInt
                ' and place RightDartPt at the same leg length from BUDartPoint.
                Locate(BUDartPoint, LeftDartPt, 10, LeftDartPt) 'a point slightly out from LeftDartPt
                FindInt(BUDartPoint, LeftDartPt, BMidSideWaist, CbWaistPt, LeftDartPt)
                LegLength = modCalc.LINELENGTH(BUDartPoint, LeftDartPt)
                Locate(BUDartPoint, RightDartPt, LegLength, RightDartPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEBACKWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)


                ' StyleName "19th Mid Gown 2" bends the side segment through a point 0.25 minus in
                ' X from the side waist, the opposite sign of the front version.
                Select Case modStructures.udtStyle.StyleName
                    Case "19th Mid Gown 2"
                        dpP0.X = BMidSideWaist.X - 0.25
                        dpP0.Y = BMidSideWaist.Y
                        AddArcBP(BMidSideWaist, dpP0, RightDartPt)
                    Case Else
                        AddLineBP(RightDartPt, BMidSideWaist)
                End Select

                ' Strapless draws the seam lines to the stored gdpEmpireBRDart and gdpEmpireBLDart
                ' instead of BUDartPoint. These globals still hold the incoming points here,
                ' because they are overwritten only at the end of the routine, so that write must
                ' stay last.
                If modStructures.udtStyleText.UStyle <> "Strapless" Then AddLineBP(RightDartPt, BUDartPoint)
                If modStructures.udtStyleText.UStyle = "Strapless" Then AddLineBP(RightDartPt, gdpEmpireBRDart)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
                If modStructures.udtStyleText.UStyle <> "Strapless" Then AddLineBP(LeftDartPt, BUDartPoint)
                If modStructures.udtStyleText.UStyle = "Strapless" Then AddLineBP(LeftDartPt, gdpEmpireBLDart)


                AddLineBP(CbWaistPt, LeftDartPt)

                gdBWaistLength = modCalc.LINELENGTH(BMidSideWaist, RightDartPt) + modCalc.LINELENGTH(LeftDartPt, CbWaistPt)


        End Select
        gdEmpireBWaistLength = gdBWaistLength
        gdBStWaistLen = gdBWaistLength
        ' Sheath darts need BackFinLength exactly 0 and more than one back torso dart.
        If modStructures.udtStyle.ULength = 1 And BackFinLength = 0 Then
            If modStructures.udtStyle.NumBTorsoDarts > 1 Then
                SheathBackWaistDarts()
            End If
        End If

        gdpEmpireBRDart.X = RightDartPt.X
        gdpEmpireBRDart.Y = RightDartPt.Y
        gdpEmpireBLDart.X = LeftDartPt.X
        gdpEmpireBLDart.Y = LeftDartPt.Y

    End Sub

    ''' <summary>
    ''' Draws the front dart between two waist dart points and the apex FUDartPoint on the current
    ''' layer. Dress and shirtdress garments with ULength 2 or 3 always get straight legs. Every
    ''' other case follows FDartShape: 2 draws a single arc across the opening, 1 draws curved legs,
    ''' and any other value draws straight legs. Every case except shape 2 also draws the centre
    ''' line to the apex.
    ''' </summary>
    Friend Sub EmpireFrontWaistDarts(FUDartPoint As modStructures.Point2d, WaistRightDart As modStructures.Point2d, WaistLeftDart As modStructures.Point2d)
        ' Only the Katori Blouse Center UStyle switches layer here, to layer 101 with the
        ' centre-front colour; other styles draw on whatever layer the caller set.
        Select Case modStructures.udtStyleText.UStyle
            Case "Katori Blouse Center"
                gActiveCAD.SetLayer(-1, 101)
                gActiveCAD.SetColor(-1, modLayerConstants.colUCFront)
        End Select

        ' The centre dart line starts at LocateMid1 of the two waist dart points and ends at
        ' FUDartPoint.
        WaistDartCenter = modCalc.LocateMid1(WaistRightDart, WaistLeftDart)

        Select Case modLIBGlobals.giGarmentType
            Case GarmentType.Shirtdress, GarmentType.Dress
                Select Case modStructures.udtStyle.ULength
                    Case 2, 3
                        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                        DrawDartLeg(WaistDartCenter, FUDartPoint)

                    Case Else
                        Select Case modStructures.udtStyle.FDartShape
                            Case 2
                                ' For shape 2 the centre point is moved by Locate with distance
                                ' -0.25 on its line to FUDartPoint. The arc then runs from the
                                ' left dart point through it to the right one, and the
                                ' module-level WaistDartCenter keeps the moved value.
                                Locate(WaistDartCenter, FUDartPoint, -0.25, WaistDartCenter)
                                AddArcBP(WaistLeftDart, WaistDartCenter, WaistRightDart)
                            Case 1
                                ' Each curved leg passes through the midpoint of its own leg from
                                ' LocateMid, shifted 0.25 in X: plus for the right leg and minus
                                ' for the left, so the two legs bow in opposite X directions.
                                LocateMid(WaistRightDart, FUDartPoint, dpP2) 'find waist mid side
                                dpP2.X = dpP2.X + 0.25
                                DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                                LocateMid(WaistLeftDart, FUDartPoint, dpP2) 'find waist mid side
                                dpP2.X = dpP2.X - 0.25
                                DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                                DrawDartLeg(WaistDartCenter, FUDartPoint)
                            Case Else

                                DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                                DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                                DrawDartLeg(WaistDartCenter, FUDartPoint)
                        End Select

                End Select
            Case Else
                ' Non-dress garments use FDartShape for every length, with the same three shapes
                ' as above.
                Select Case modStructures.udtStyle.FDartShape
                    Case 2
                        Locate(WaistDartCenter, FUDartPoint, -0.25, WaistDartCenter)
                        AddArcBP(WaistLeftDart, WaistDartCenter, WaistRightDart)
                    Case 1
                        LocateMid(WaistRightDart, FUDartPoint, dpP2) 'find waist mid side
                        dpP2.X = dpP2.X + 0.25
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistRightDart)
                        LocateMid(WaistLeftDart, FUDartPoint, dpP2) 'find waist mid side
                        dpP2.X = dpP2.X - 0.25
                        DrawCurvedUpperDartLeg(FUDartPoint, dpP2, WaistLeftDart)
                        DrawDartLeg(WaistDartCenter, FUDartPoint)
                    Case Else
                        DrawWaistDartLeg(FUDartPoint, WaistRightDart)
                        DrawWaistDartLeg(FUDartPoint, WaistLeftDart)
                        DrawDartLeg(WaistDartCenter, FUDartPoint)
                End Select
        End Select

    End Sub

    ''' <summary>
    ''' Back darts are always straight: two legs from BUDartPoint to the waist dart points and a
    ''' centre line from the midpoint of those points. There is no garment, shape or layer check, so
    ''' they land on the caller's current layer.
    ''' </summary>
    Friend Sub EmpireBackWaistDarts(ByVal BUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d)
        WaistDartCenter = modCalc.LocateMid1(WaistLeftDart, WaistRightDart)
        DrawDartLeg(BUDartPoint, WaistRightDart)
        DrawDartLeg(BUDartPoint, WaistLeftDart)
        DrawDartLeg(WaistDartCenter, BUDartPoint)
    End Sub

    ''' <summary>
    ''' Repeats EmpireFrontWaistline step for step: layer, fin length, mirroring, dart shaping,
    ''' length globals, dart choice and write-back. A change made to one is not picked up by the
    ''' other.
    ''' </summary>
    Friend Sub EmpireRightFrontWaistline()

        Dim LeftDartPt As modStructures.Point2d
        Dim RightDartPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y

            Case 1 ' flip
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = -gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = -gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y

        End Select

        ' Gap 0 between the stored dart points means no dart, and the waist is one line from
        ' centre front to side.
        Dim WaistDartDepth As Double = modCalc.LINELENGTH(RightDartPt, LeftDartPt)

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength
        Select Case modStructures.udtStyle.FWaistStyle
            Case 1 ' blouse out
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    AddLineBP(CfWaistPt, RightDartPt)
                    LegLength = modCalc.LINELENGTH(CfWaistPt, RightDartPt)
                    AddLineBP(LeftDartPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(LeftDartPt, FMidSideWaist) + LegLength
                    AddLineBP(LeftDartPt, RightDartPt)
                End If
            Case 2, 3
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    CfWaistPt.X = 0
                    CfWaistPt.Y = FrontFinLength
                    ' Same leg matching as EmpireFrontWaistline: RightDartPt recomputed from the
                    ' apex, then LeftDartPt placed at the same leg length.
                    Locate(FUDartPoint, RightDartPt, 10, RightDartPt) 'a point slightly out from RightDartPt
                    FindInt(FUDartPoint, RightDartPt, FMidSideWaist, CfWaistPt, RightDartPt)
                    LegLength = modCalc.LINELENGTH(FUDartPoint, RightDartPt)
                    Locate(FUDartPoint, LeftDartPt, LegLength, LeftDartPt)
                    AddLineBP(FMidSideWaist, LeftDartPt)
                    AddLineBP(RightDartPt, CfWaistPt)
                    AddLineBP(LeftDartPt, RightDartPt)
                    gdFWaistLength = modCalc.LINELENGTH(FMidSideWaist, LeftDartPt) + modCalc.LINELENGTH(RightDartPt, CfWaistPt)
                End If
        End Select
        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        ' Sheath length hands darts to SheathFrontWaistDarts; other lengths draw empire darts from
        ' the shaped points.
        If modStructures.udtStyle.ULength = 1 Then   ' sheath
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                SheathFrontWaistDarts()
            End If
        Else
            If modStructures.udtStyle.NumFTorsoDarts > 0 Then
                EmpireFrontWaistDarts(FUDartPoint, RightDartPt, LeftDartPt)
            End If
        End If

        gdpEmpireFRDart.X = RightDartPt.X
        gdpEmpireFRDart.Y = RightDartPt.Y
        gdpEmpireFLDart.X = LeftDartPt.X
        gdpEmpireFLDart.Y = LeftDartPt.Y

    End Sub

    ''' <summary>
    ''' Uses the FrontFinLength parameter, which hides the module field, and does not call
    ''' GetEmpireFinLength. Only FWaistStyle 1 and 2 draw a waist. Style 3 draws none and leaves the
    ''' front length globals as they were, though gdFStWaistLen is still copied from gdFWaistLength.
    ''' </summary>
    Friend Sub EmpireSariFrontWaistline(ByVal FrontFinLength As Double)

        Dim RightDartPt As modStructures.Point2d
        Dim LeftDartPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y

            Case 1 ' flip
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = -gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = -gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y
        End Select

        Dim WaistDartDepth As Double = modCalc.LINELENGTH(RightDartPt, LeftDartPt)

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength
        ' FUDartPoint Y is reduced by UFDartLength after fetching and before
        ' EmpireFrontWaistDarts, so the drawn dart apex is shifted that far from the point
        ' GetFrontDartPoint returned.
        FUDartPoint.Y = FUDartPoint.Y - udtSetting.UFDartLength

        Select Case modStructures.udtStyle.FWaistStyle
            Case 1 ' blouse out
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else
                    AddLineBP(CfWaistPt, RightDartPt)
                    ' The darted branches sum the length in gdEmpireFWaistLength and copy it to
                    ' gdFWaistLength. The no-dart branches set gdFWaistLength only.
                    gdEmpireFWaistLength = modCalc.LINELENGTH(CfWaistPt, RightDartPt)
                    AddLineBP(LeftDartPt, FMidSideWaist)
                    gdEmpireFWaistLength = gdEmpireFWaistLength + modCalc.LINELENGTH(LeftDartPt, FMidSideWaist)
                    gdFWaistLength = gdEmpireFWaistLength
                    AddLineBP(LeftDartPt, RightDartPt)
                End If
            Case 2
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CfWaistPt, FMidSideWaist)
                    gdFWaistLength = modCalc.LINELENGTH(CfWaistPt, FMidSideWaist)
                Else

                    AddLineBP(FMidSideWaist, LeftDartPt)

                    ' Arc middle point is set 0.25 in X from the right dart point: minus on body
                    ' side 1 and plus otherwise, so the bow follows the mirroring.
                    Select Case giFBodySide
                        Case 1 ' facing right
                            dpP0.X = RightDartPt.X - 0.25
                        Case Else
                            dpP0.X = RightDartPt.X + 0.25
                    End Select

                    dpP0.Y = RightDartPt.Y
                    AddArcBP(RightDartPt, dpP0, CfWaistPt)
                    AddLineBP(LeftDartPt, RightDartPt)

                    ' Length adds the arc length from LENGTHOFARC for the centre segment instead
                    ' of a straight distance.
                    gdEmpireFWaistLength = modCalc.LINELENGTH(FMidSideWaist, LeftDartPt) + modCalc.LENGTHOFARC(RightDartPt, dpP0, CfWaistPt)
                    gdFWaistLength = gdEmpireFWaistLength
                End If
        End Select
        gdFStWaistLen = gdFWaistLength

        ' Darts depend only on NumFTorsoDarts here; this routine has no sheath branch and draws
        ' from the unshaped stored dart points.
        If modStructures.udtStyle.NumFTorsoDarts > 0 Then
            EmpireFrontWaistDarts(FUDartPoint, RightDartPt, LeftDartPt)
        End If

        ' Dart points are stored as mirrored but unshaped, since this routine never moves them.
        gdpEmpireFRDart.X = RightDartPt.X
        gdpEmpireFRDart.Y = RightDartPt.Y
        gdpEmpireFLDart.X = LeftDartPt.X
        gdpEmpireFLDart.Y = LeftDartPt.Y

    End Sub

    ''' <summary>
    ''' Back sari waist using the BackFinLength parameter in place of the module field. It writes
    ''' gdEmpireBWaistLength and copies it to gdBStWaistLen, and gdBWaistLength is not touched.
    ''' BWaistStyle 3 draws no waist.
    ''' </summary>
    Friend Sub EmpireSariBackWaistline(ByVal BackFinLength As Double)
        Dim RightDartPt As modStructures.Point2d
        Dim LeftDartPt As modStructures.Point2d

        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Select Case giBBodySide
            Case 0 ' original side
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y

                RightDartPt.X = gdpEmpireBRDart.X
                RightDartPt.Y = gdpEmpireBRDart.Y
                LeftDartPt.X = gdpEmpireBLDart.X
                LeftDartPt.Y = gdpEmpireBLDart.Y
            Case 1 ' flip
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y

                RightDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                RightDartPt.Y = gdpEmpireBRDart.Y
                LeftDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                LeftDartPt.Y = gdpEmpireBLDart.Y
        End Select

        Dim WaistDartDepth As Double = modCalc.LINELENGTH(RightDartPt, LeftDartPt)

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength
        ' This neckline list has 35 in addition to the four in EmpireBackWaistline; the gap is
        ' forced to 0 only for ULength 3 or 2.
        Select Case modStructures.udtStyle.BNeckline
            Case 26, 28, 35, 36, 46
                If modStructures.udtStyle.ULength = 3 Or modStructures.udtStyle.ULength = 2 Then
                    WaistDartDepth = 0
                    ' lines won't be drawn if there's no darts
                End If
        End Select
        Select Case modStructures.udtStyle.BWaistStyle
            Case 1 ' blouse out
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdEmpireBWaistLength = modCalc.LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    AddLineBP(CbWaistPt, LeftDartPt)
                    AddLineBP(RightDartPt, BMidSideWaist)
                    AddLineBP(RightDartPt, LeftDartPt)
                    gdEmpireBWaistLength = modCalc.LINELENGTH(RightDartPt, BMidSideWaist) + modCalc.LINELENGTH(CbWaistPt, LeftDartPt)
                End If

            Case 2
                If WaistDartDepth = 0 Then
                    ' Has no darts
                    AddLineBP(CbWaistPt, BMidSideWaist)
                    gdEmpireBWaistLength = modCalc.LINELENGTH(CbWaistPt, BMidSideWaist)
                Else
                    AddLineBP(BMidSideWaist, RightDartPt)

                    ' Arc middle point is 0.25 in X from the left dart point: plus on body side 1
                    ' and minus otherwise, the reverse of the front sari routine.
                    Select Case giBBodySide
                        Case 1 ' facing right
                            dpP0.X = LeftDartPt.X + 0.25
                        Case Else
                            dpP0.X = LeftDartPt.X - 0.25
                    End Select

                    dpP0.Y = LeftDartPt.Y
                    AddArcBP(CbWaistPt, dpP0, LeftDartPt)
                    ' LegLength holds the centre-back arc length, which is added to the straight
                    ' side segment below.
                    LegLength = modCalc.LENGTHOFARC(CbWaistPt, dpP0, LeftDartPt)
                    AddLineBP(LeftDartPt, RightDartPt)
                    gdEmpireBWaistLength = modCalc.LINELENGTH(BMidSideWaist, RightDartPt) + LegLength
                End If

        End Select
        gdBStWaistLen = gdEmpireBWaistLength

        ' Back darts are drawn from the unshaped stored points whenever NumBTorsoDarts is above 0.
        If modStructures.udtStyle.NumBTorsoDarts > 0 Then
            EmpireBackWaistDarts(BUDartPoint, RightDartPt, LeftDartPt)
        End If

        gdpEmpireBRDart.X = RightDartPt.X
        gdpEmpireBRDart.Y = RightDartPt.Y
        gdpEmpireBLDart.X = LeftDartPt.X
        gdpEmpireBLDart.Y = LeftDartPt.Y


    End Sub
    '------------------------------------------------------------------------
    ' This subroutine for principal construction file - point to point -
    '------------------------------------------------------------------------
    Friend Sub EmpireSariPrincessFrontWaistline(ByVal FrontFinLength As Double)
        ' Princess sari front, using the FrontFinLength parameter. It has no dart-gap check and
        ' draws no darts, and the stored dart points are used unshaped. When giComponentFlag is 2,
        ' every line goes to the facing layers and colours instead of the bodice ones. FWaistStyle
        ' 3 draws nothing.
        Dim LeftDartPt As modStructures.Point2d
        Dim RightDartPt As modStructures.Point2d

        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y

            Case 1 ' flip
                FMidSideWaist.X = -gdpFSideWaist.X
                FMidSideWaist.Y = gdpFSideWaist.Y

                RightDartPt.X = -gdpEmpireFRDart.X
                RightDartPt.Y = gdpEmpireFRDart.Y
                LeftDartPt.X = -gdpEmpireFLDart.X
                LeftDartPt.Y = gdpEmpireFLDart.Y
        End Select

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength
        Select Case modStructures.udtStyle.FWaistStyle
            Case 1 ' blouse out
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                End Select

                AddLineBP(CfWaistPt, RightDartPt)
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDEFRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEFRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                End Select

                AddLineBP(LeftDartPt, FMidSideWaist)
                gdEmpireFWaistLength = modCalc.LINELENGTH(LeftDartPt, FMidSideWaist) + modCalc.LINELENGTH(CfWaistPt, RightDartPt)
                ' After this line the current layer is front waist, whatever giComponentFlag is.
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)

            Case 2
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDEFRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEFRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                End Select

                AddLineBP(FMidSideWaist, LeftDartPt)
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_FRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingFront)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                End Select

                ' Arc middle point is 0.25 plus in X from the right dart point on both body sides.
                dpP0.X = RightDartPt.X + 0.25
                dpP0.Y = RightDartPt.Y
                AddArcBP(RightDartPt, dpP0, CfWaistPt)
                gdEmpireFWaistLength = modCalc.LINELENGTH(FMidSideWaist, LeftDartPt) + modCalc.LENGTHOFARC(RightDartPt, dpP0, CfWaistPt)
        End Select

        ' Only gdEmpireFWaistLength and gdFStWaistLen are written here; gdFWaistLength is not
        ' touched.
        gdFStWaistLen = gdEmpireFWaistLength

        gdpEmpireFRDart.X = RightDartPt.X
        gdpEmpireFRDart.Y = RightDartPt.Y
        gdpEmpireFLDart.X = LeftDartPt.X
        gdpEmpireFLDart.Y = LeftDartPt.Y


    End Sub
    '------------------------------------------------------------------------
    ' This subroutine for principal construction file - point to point -
    '------------------------------------------------------------------------
    Friend Sub EmpireSariPrincessBackWaistline(ByVal BackFinLength As Double)

        ' Princess sari back, using the BackFinLength parameter. BWaistStyle 1 draws straight
        ' waist segments and both seam lines from BUDartPoint. Styles 2 and 3 draw the side
        ' segment straight, the centre-back segment as an arc, and lines from each dart point to
        ' both BUDartPoint and the stored dart global.
        Dim LeftDartPt As modStructures.Point2d
        Dim RightDartPt As modStructures.Point2d

        GetBackDartPoint(BUDartPoint, BLDartPoint)
        Select Case giBBodySide
            Case 0 ' original side
                BMidSideWaist.X = gdpBSideWaist.X
                BMidSideWaist.Y = gdpBSideWaist.Y

                RightDartPt.X = gdpEmpireBRDart.X
                RightDartPt.Y = gdpEmpireBRDart.Y
                LeftDartPt.X = gdpEmpireBLDart.X
                LeftDartPt.Y = gdpEmpireBLDart.Y

            Case 1 ' flip
                BMidSideWaist.X = -(gdBodyWidth - Math.Abs(gdpBSideWaist.X) + gdBodyWidth)
                BMidSideWaist.Y = gdpBSideWaist.Y

                RightDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBRDart.X) + gdBodyWidth)
                RightDartPt.Y = gdpEmpireBRDart.Y
                LeftDartPt.X = -(gdBodyWidth - Math.Abs(gdpEmpireBLDart.X) + gdBodyWidth)
                LeftDartPt.Y = gdpEmpireBLDart.Y
        End Select

        CbWaistPt.X = -gdBodyWidth
        CbWaistPt.Y = BackFinLength

        Select Case modStructures.udtStyle.BWaistStyle
            Case 1
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_BACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
                End Select

                ' Centre-back segment and its seam line are drawn before switching to the
                ' side-back layer.
                AddLineBP(CbWaistPt, LeftDartPt)
                AddLineBP(BUDartPoint, LeftDartPt)

                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDEBACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEBACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
                End Select

                AddLineBP(BUDartPoint, RightDartPt)
                AddLineBP(RightDartPt, BMidSideWaist)
                gdEmpireBWaistLength = modCalc.LINELENGTH(RightDartPt, BMidSideWaist) + modCalc.LINELENGTH(CbWaistPt, LeftDartPt)
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUBack)


            Case 2, 3
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_SIDEBACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingSideBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEBACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUSBack)
                End Select

                AddLineBP(RightDartPt, BMidSideWaist)
                AddLineBP(RightDartPt, BUDartPoint)
                ' gdpEmpireBRDart still holds the incoming stored point here; the write-back at
                ' the end must stay after these lines.
                AddLineBP(RightDartPt, gdpEmpireBRDart)
                Select Case giComponentFlag
                    Case 2
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FACING_BACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colFacingBack)
                    Case Else
                        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_BACKWAIST)
                        gActiveCAD.SetColor(-1, modLayerConstants.colUBack)
                End Select

                AddLineBP(LeftDartPt, BUDartPoint)
                AddLineBP(LeftDartPt, gdpEmpireBLDart)

                ' Arc middle point is 0.25 minus in X from the left dart point on both body sides.
                dpP0.X = LeftDartPt.X - 0.25
                dpP0.Y = LeftDartPt.Y
                AddArcBP(CbWaistPt, dpP0, LeftDartPt)
                LegLength = modCalc.LENGTHOFARC(CbWaistPt, dpP0, LeftDartPt)

                ' Length adds the straight side segment to the arc length held in LegLength.
                gdEmpireBWaistLength = modCalc.LINELENGTH(BMidSideWaist, RightDartPt) + LegLength
        End Select

        gdBStWaistLen = gdEmpireBWaistLength

        gdpEmpireBRDart.X = RightDartPt.X
        gdpEmpireBRDart.Y = RightDartPt.Y
        gdpEmpireBLDart.X = LeftDartPt.X
        gdpEmpireBLDart.Y = LeftDartPt.Y


    End Sub

    ''' <summary>
    ''' Katori sari front. The caller supplies CenterWaistPt, the side waist and the left dart
    ''' point, and only SideDartPt comes from gdpEmpireFRDart. The front piece runs from centre
    ''' front around the dart to CenterWaistPt, and the side piece from CenterWaistPt to the side
    ''' waist.
    ''' </summary>
    Friend Sub EmpireSariKatoriFrontWaistline(ByVal FrontFinLength As Double, CenterWaistPt As modStructures.Point2d, FSideWaist As modStructures.Point2d, WaistLeftDart As modStructures.Point2d)

        Dim SideDartPt As modStructures.Point2d

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        ' FSideWaist is mirrored for side 1, but WaistLeftDart and CenterWaistPt are used as
        ' passed.
        Select Case giFBodySide
            Case 0 ' original side
                FMidSideWaist.X = FSideWaist.X
                FMidSideWaist.Y = FSideWaist.Y

                SideDartPt.X = gdpEmpireFRDart.X

            Case 1 ' flip
                FMidSideWaist.X = -FSideWaist.X
                FMidSideWaist.Y = FSideWaist.Y

                SideDartPt.X = -gdpEmpireFRDart.X
        End Select

        SideDartPt.Y = gdpEmpireFRDart.Y

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength
        Select Case modStructures.udtStyle.FWaistStyle
            Case 1 ' blouse out
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                AddLineBP(CfWaistPt, SideDartPt)
                AddLineBP(WaistLeftDart, CenterWaistPt)
                AddLineBP(WaistLeftDart, SideDartPt)

                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEFRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                AddLineBP(CenterWaistPt, FMidSideWaist)
                ' Length runs from WaistLeftDart straight to the side waist rather than through
                ' CenterWaistPt, plus the centre segment.
                gdEmpireFWaistLength = modCalc.LINELENGTH(WaistLeftDart, FMidSideWaist) + modCalc.LINELENGTH(CfWaistPt, SideDartPt)
            Case 2, 3
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
                ' Arc middle point is 0.25 plus in X from SideDartPt on both body sides.
                dpP0.X = SideDartPt.X + 0.25
                dpP0.Y = SideDartPt.Y
                AddArcBP(SideDartPt, dpP0, CfWaistPt)
                AddLineBP(WaistLeftDart, SideDartPt)
                AddLineBP(CenterWaistPt, WaistLeftDart)
                gActiveCAD.SetLayer(-1, modLayerConstants.LAY_SIDEFRONTWAIST)
                gActiveCAD.SetColor(-1, modLayerConstants.colUSFront)
                AddLineBP(FMidSideWaist, CenterWaistPt)
                gdEmpireFWaistLength = modCalc.LINELENGTH(FMidSideWaist, WaistLeftDart) + modCalc.LENGTHOFARC(SideDartPt, dpP0, CfWaistPt)
        End Select
        gdFStWaistLen = gdEmpireFWaistLength
        ' Front waist layer is restored before EmpireFrontWaistDarts, which itself changes layer
        ' only for Katori Blouse Center; otherwise the dart would land on the side-front layer set
        ' just above.
        gActiveCAD.SetLayer(-1, modLayerConstants.LAY_FRONTWAIST)
        gActiveCAD.SetColor(-1, modLayerConstants.colUFront)
        ' Darts are drawn on every call, with no NumFTorsoDarts check.
        EmpireFrontWaistDarts(FUDartPoint, SideDartPt, WaistLeftDart)

        ' Only gdpEmpireFRDart is written back.
        gdpEmpireFRDart.X = SideDartPt.X
        gdpEmpireFRDart.Y = SideDartPt.Y

    End Sub

    ''' <summary>
    ''' Takes the side waist, a mid-side waist point and the left dart point from the caller. The
    ''' FMidSideWaist parameter hides the module field, so the shaping and lines use the caller's
    ''' point. Unlike the other sari routines, it calls GetEmpireFinLength and uses the module
    ''' FrontFinLength.
    ''' </summary>
    Friend Sub EmpireSariFrontWaistlineForWaistDart(ByVal FSideWaist As modStructures.Point2d, ByVal FMidSideWaist As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d)

        GetEmpireFinLength(FrontFinLength, BackFinLength)

        GetFrontDartPoint(FUDartPoint, FLDartPoint)

        Dim SideDartPt As modStructures.Point2d

        ' Only SideDartPt is mirrored here; both side-waist points arrive as given.
        Select Case modLIBGlobals.giFBodySide
            Case 0 ' original side

                SideDartPt.X = gdpEmpireFRDart.X


            Case 1 ' flip
                SideDartPt.X = -gdpEmpireFRDart.X
        End Select

        SideDartPt.Y = gdpEmpireFRDart.Y
        WaistLeftDart.Y = WaistLeftDart.Y

        CfWaistPt.X = 0
        CfWaistPt.Y = FrontFinLength

        Select Case udtStyle.FWaistStyle
            Case 1 ' blouse out
                ' Centre and dart lines go on LAY_UPPER_CF_WAIST, and only the
                ' FSideWaist–FMidSideWaist piece goes on LAY_FRONTWAIST.
                gActiveCAD.SetLayer(-1, LAY_UPPER_CF_WAIST)
                gActiveCAD.SetColor(-1, colUCFront)

                AddLineBP(CfWaistPt, SideDartPt)
                LegLength = modCalc.LINELENGTH(CfWaistPt, SideDartPt)
                AddLineBP(WaistLeftDart, FMidSideWaist)
                ' Length measures from WaistLeftDart to FSideWaist, beyond FMidSideWaist where the
                ' drawn segment ends, plus the centre segment.
                gdFWaistLength = modCalc.LINELENGTH(WaistLeftDart, FSideWaist) + LegLength
                AddLineBP(WaistLeftDart, SideDartPt)
                gActiveCAD.SetLayer(-1, LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(FSideWaist, FMidSideWaist)

            Case 2
                CfWaistPt.X = 0
                CfWaistPt.Y = FrontFinLength
                ' Style 2 recomputes SideDartPt from FUDartPoint through Locate and FindInt, then
                ' places WaistLeftDart at the same leg length before drawing. Style 3 matches no
                ' case and draws no waist.
                Locate(FUDartPoint, SideDartPt, 10, SideDartPt) 'a point slightly out from SideDartPt
                FindInt(FUDartPoint, SideDartPt, FMidSideWaist, CfWaistPt, SideDartPt)
                LegLength = modCalc.LINELENGTH(FUDartPoint, SideDartPt)
                Locate(FUDartPoint, WaistLeftDart, LegLength, WaistLeftDart)

                gActiveCAD.SetLayer(-1, LAY_UPPER_CF_WAIST)
                gActiveCAD.SetColor(-1, colUCFront)

                dpP0.X = SideDartPt.X + 0.25
                dpP0.Y = SideDartPt.Y
                AddArcBP(SideDartPt, dpP0, CfWaistPt)
                AddLineBP(FMidSideWaist, WaistLeftDart)
                AddLineBP(WaistLeftDart, SideDartPt)
                gdFWaistLength = modCalc.LINELENGTH(FSideWaist, WaistLeftDart) + modCalc.LINELENGTH(SideDartPt, CfWaistPt)

                gActiveCAD.SetLayer(-1, LAY_FRONTWAIST)
                gActiveCAD.SetColor(-1, colUFront)

                AddLineBP(FSideWaist, FMidSideWaist)

        End Select

        ' Both front length globals take gdFWaistLength, which keeps its earlier value when no
        ' style case ran.
        gdEmpireFWaistLength = gdFWaistLength
        gdFStWaistLen = gdFWaistLength
        ' Darts are drawn on every call from the matched points, with no NumFTorsoDarts check.
        EmpireFrontWaistDarts(FUDartPoint, SideDartPt, WaistLeftDart)

        gdpEmpireFRDart.X = SideDartPt.X
        gdpEmpireFRDart.Y = SideDartPt.Y

    End Sub

End Module
