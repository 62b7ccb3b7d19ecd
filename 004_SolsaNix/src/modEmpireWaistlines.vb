' Drafts the empire waistline of the front and back upper bodice in the active CAD drawing, either
' as one straight line or, for princess styles, as two pieces split at a waist dart.
' GetEmpireFinLength runs first in every waistline routine and sets the vertical offset of the
' center front or center back point. Each routine then picks the side waist point, mirrors it for
' body side 1, draws segments on set layers and colors, and copies the finished length into
' several shared length globals. The princess routines read the shared empire dart points and then
' overwrite them with the points where the darts meet the waistline.
Option Strict Off
Option Explicit On
Module modEmpireWaistlines
    ''' <summary>
    ''' Midpoint of the dart opening, overwritten by each call of EmpireFrontWaistDarts or
    ''' EmpireBackWaistDarts.
    ''' </summary>
    Dim WaistDartCenter As modStructures.Point2d
    Dim CfWaistPt As modStructures.Point2d
    Dim CbWaistPt As modStructures.Point2d
    ''' <summary>
    ''' Filled through ByRef by GetEmpireFinLength; becomes the Y of the center front and center
    ''' back waist points.
    ''' </summary>
    Dim FrontFinLength As Double
    Dim BackFinLength As Double
    ''' <summary>
    ''' Leg length measured on the dart leg fitted to the waistline first, then reused for the other
    ''' leg so both legs are equal.
    ''' </summary>
    Dim LegLength As Double

    ''' <summary>
    ''' Filled by GetFrontDartPoint and GetBackDartPoint; the upper points act as the dart apex when
    ''' the waist dart legs are fitted.
    ''' </summary>
    Dim FUDartPoint As modStructures.Point2d
    Dim FLDartPoint As modStructures.Point2d
    Dim BUDartPoint As modStructures.Point2d
    Dim BLDartPoint As modStructures.Point2d

    ''' <summary>
    ''' Outputs depend on ULength and the waist styles. Example with ULength 2, RaiseWaist 3 and
    ''' CfWaistDepth 1: FWaistStyle 1 gives 3, style 2 gives 4, style 3 gives 2. A style value
    ''' outside 1 to 3 leaves the ByRef argument as the caller passed it.
    ''' </summary>
    Friend Sub GetEmpireFinLength(ByRef FrontFinLength As Double, ByRef BackFinLength As Double)
        ' A zero style is written back into the shared style as 1, so the style Select Cases in
        ' the princess routines also take the style 1 branch.
        If (modStructures.udtStyle.FWaistStyle = 0) Then
            modStructures.udtStyle.FWaistStyle = 1
        End If
        If (modStructures.udtStyle.BWaistStyle = 0) Then
            modStructures.udtStyle.BWaistStyle = 1
        End If

        Select Case modStructures.udtStyle.ULength
            Case 2
                Select Case modStructures.udtStyle.FWaistStyle
                    Case 1
                        FrontFinLength = (modStructures.udtSetting.RaiseWaist)
                    Case 2
                        FrontFinLength = (modStructures.udtSetting.RaiseWaist) + (modStructures.udtSetting.CfWaistDepth)
                    Case 3
                        FrontFinLength = (modStructures.udtSetting.RaiseWaist) - (modStructures.udtSetting.CfWaistDepth)
                End Select
                Select Case modStructures.udtStyle.BWaistStyle
                    Case 1
                        BackFinLength = (modStructures.udtSetting.RaiseWaist)
                    Case 2
                        BackFinLength = (modStructures.udtSetting.RaiseWaist) + (modStructures.udtSetting.CbWaistDepth)
                    Case 3
                        BackFinLength = (modStructures.udtSetting.RaiseWaist) - (modStructures.udtSetting.CbWaistDepth)
                End Select
            ' ULength 4 ignores both waist styles and the depths.
            Case 4
                FrontFinLength = modStructures.udtSetting.RaiseWaist
                BackFinLength = modStructures.udtSetting.RaiseWaist
            Case Else
                Select Case modLIBGlobals.giGarmentType
                    Case 12
                        ' For garment type 12 only these three style texts set values. Any other
                        ' text leaves both fin lengths unchanged.
                        Select Case modStructures.udtStyleText.UStyle
                            Case "Maillot"
                                FrontFinLength = 0
                                BackFinLength = 0
                            Case "Bikini"
                                FrontFinLength = (modStructures.udtSetting.RaiseWaist)
                                BackFinLength = (modStructures.udtSetting.RaiseWaist)
                            Case "Tankini"
                                FrontFinLength = 0
                                BackFinLength = 0
                        End Select
                    Case Else
                        ' Here depth alone is used, with no RaiseWaist. Style 3 negates it, so
                        ' CfWaistDepth 1 gives -1.
                        Select Case modStructures.udtStyle.FWaistStyle
                            Case 1
                                FrontFinLength = 0
                            Case 2
                                FrontFinLength = modStructures.udtSetting.CfWaistDepth
                            Case 3
                                FrontFinLength = -(modStructures.udtSetting.CfWaistDepth)
                        End Select
                        Select Case modStructures.udtStyle.BWaistStyle
                            Case 1
                                BackFinLength = 0
                            Case 2
                                BackFinLength = modStructures.udtSetting.CbWaistDepth
                            Case 3
                                BackFinLength = -(modStructures.udtSetting.CbWaistDepth)
                        End Select
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Draws one straight front waistline on layer 100, from center front at X 0 to the side waist
    ''' point.
    ''' </summary>
    Friend Sub EmpireFrontWaistline()
        Dim SideWaistPt As modStructures.Point2d
        gActiveCAD.SetLayer(-1, 100)
        gActiveCAD.SetColor(-1, colUFront)
        ' Both fin lengths are refreshed, although only the front value is used in this routine.
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        ' ULength 2 uses the empire side waist point; every other length uses the ordinary front
        ' side waist.
        Select Case modStructures.udtStyle.ULength
            Case 2
                If giFBodySide = 1 Then
                    SideWaistPt.X = -gdpEmpireFSideWaist.X      'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpEmpireFSideWaist.X
                End If
                SideWaistPt.Y = gdpEmpireFSideWaist.Y
            Case Else
                ' Body side 1 negates X, mirroring about X 0. A side waist X of 8 becomes -8.
                If giFBodySide = 1 Then
                    SideWaistPt.X = -gdpFSideWaist.X      'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpFSideWaist.X
                End If
                SideWaistPt.Y = gdpFSideWaist.Y
        End Select
        CfWaistPt.X = 0 : CfWaistPt.Y = FrontFinLength
        AddLineBP(CfWaistPt, SideWaistPt)

        ' The same length goes into four globals so later steps can read whichever name they use.
        gdFWaistLength = LINELENGTH(CfWaistPt, SideWaistPt)
        gdEmpireFWaistLength = LINELENGTH(CfWaistPt, SideWaistPt)      'Record length to be used when dart is drawn
        gdFStWaistLen = gdEmpireFWaistLength
        gdUFWaistLength = gdFWaistLength
    End Sub

    ''' <summary>
    ''' Back counterpart of EmpireFrontWaistline, drawn on layer 104. The center back sits at the
    ''' far end of the body width.
    ''' </summary>
    Friend Sub EmpireBackWaistline()
        Dim SideWaistPt As modStructures.Point2d
        gActiveCAD.SetLayer(-1, 104)
        gActiveCAD.SetColor(-1, colUBack)
        GetEmpireFinLength(FrontFinLength, BackFinLength)
        Select Case modStructures.udtStyle.ULength
            Case 2
                If giBBodySide = 1 Then
                    ' For side 1 the X is -(2*gdBodyWidth - |X|), which reflects it about X =
                    ' -gdBodyWidth. With width 10 and X -3 it becomes -17.
                    SideWaistPt.X = -((gdBodyWidth - System.Math.Abs(gdpEmpireBSideWaist.X)) + gdBodyWidth)     'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpEmpireBSideWaist.X
                End If
                SideWaistPt.Y = gdpEmpireBSideWaist.Y
            Case Else
                If giBBodySide = 1 Then
                    SideWaistPt.X = -((gdBodyWidth - System.Math.Abs(gdpBSideWaist.X)) + gdBodyWidth)     'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpBSideWaist.X
                End If
                SideWaistPt.Y = gdpBSideWaist.Y
        End Select
        ' With gdBodyWidth 10 and gdCbIndent 0.5, center back X is -9.5.
        CbWaistPt.X = -(gdBodyWidth - gdCbIndent) : CbWaistPt.Y = BackFinLength
        AddLineBP(CbWaistPt, SideWaistPt)

        gdBWaistLength = LINELENGTH(CbWaistPt, SideWaistPt)
        gdEmpireBWaistLength = gdBWaistLength      'Record length to be used when dart is drawn
        gdBStWaistLen = gdBWaistLength
        gdUBWaistLength = gdBWaistLength
    End Sub

    ''' <summary>
    ''' Front princess waistline. The center front piece goes on layer 100 and the side front piece
    ''' on layer 102. The passed dart points are joined to the waist dart points, and the waist
    ''' length leaves out the dart opening.
    ''' </summary>
    Friend Sub EmpirePrincessFrontWaistline(ByVal LeftDartPt As modStructures.Point2d, ByVal RightDartPt As modStructures.Point2d)
        Dim WaistRightDart As modStructures.Point2d
        Dim WaistLeftDart As modStructures.Point2d
        Dim SideWaistPt As modStructures.Point2d

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetFrontDartPoint(FUDartPoint, FLDartPoint)
        ' The dart waist points start from the stored empire dart points lowered by Blousing. A
        ' body side other than 0 or 1 leaves them at (0,0).
        Select Case giFBodySide
            Case 0
                WaistRightDart.X = gdpEmpireFRDart.X : WaistRightDart.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                WaistLeftDart.X = gdpEmpireFLDart.X : WaistLeftDart.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
            Case 1
                WaistRightDart.X = -gdpEmpireFRDart.X : WaistRightDart.Y = gdpEmpireFRDart.Y - udtSetting.Blousing
                WaistLeftDart.X = -gdpEmpireFLDart.X : WaistLeftDart.Y = gdpEmpireFLDart.Y - udtSetting.Blousing
        End Select
        Select Case modStructures.udtStyle.ULength
            Case 2
                If giFBodySide = 1 Then
                    SideWaistPt.X = -gdpEmpireFSideWaist.X      'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpEmpireFSideWaist.X
                End If
                SideWaistPt.Y = gdpEmpireFSideWaist.Y
            Case Else
                If giFBodySide = 1 Then
                    SideWaistPt.X = -gdpFSideWaist.X      'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpFSideWaist.X
                End If
                SideWaistPt.Y = gdpFSideWaist.Y
        End Select
        ' Style 1 keeps the lowered dart points as they are. Styles 2 and 3 move them onto the
        ' sloped line from center front to side waist.
        Select Case modStructures.udtStyle.FWaistStyle
            Case 1
                CfWaistPt.X = 0 : CfWaistPt.Y = FrontFinLength
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(CfWaistPt, WaistRightDart)
                AddLineBP(RightDartPt, WaistRightDart)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(LeftDartPt, WaistLeftDart)                  'Draw left dart to waistline
                AddLineBP(WaistLeftDart, SideWaistPt)
                gdFWaistLength = LINELENGTH(WaistLeftDart, SideWaistPt) + LINELENGTH(CfWaistPt, WaistRightDart)
                ' Restores the front layer and color for whatever is drawn next.
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
            Case 2, 3
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                CfWaistPt.X = 0 : CfWaistPt.Y = FrontFinLength
                ' The right leg from the apex is set to 10 first, then intersected with the
                ' side-to-center-front waistline.
                Locate(FUDartPoint, WaistRightDart, 10#, WaistRightDart)
                FindInt(FUDartPoint, WaistRightDart, SideWaistPt, CfWaistPt, WaistRightDart)
                ' The fitted right leg length is copied to the left leg so both dart legs match.
                LegLength = LINELENGTH(FUDartPoint, WaistRightDart)
                Locate(FUDartPoint, WaistLeftDart, LegLength, WaistLeftDart)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(SideWaistPt, WaistLeftDart)
                AddLineBP(LeftDartPt, WaistLeftDart)
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                AddLineBP(RightDartPt, WaistRightDart)
                AddLineBP(WaistRightDart, CfWaistPt)
                ' Only the two pieces outside the dart are summed, so the dart intake is not
                ' counted as waistline.
                gdFWaistLength = LINELENGTH(SideWaistPt, WaistLeftDart) + LINELENGTH(WaistRightDart, CfWaistPt)
        End Select
        gdEmpireFWaistLength = gdFWaistLength       'Record length to be used when dart is drawn
        gdFStWaistLen = gdFWaistLength
        gdUFWaistLength = gdFWaistLength

        ' The shared dart globals now hold the waistline dart points. Each call lowers them by
        ' Blousing again before writing back.
        gdpEmpireFRDart.X = WaistRightDart.X
        gdpEmpireFRDart.Y = WaistRightDart.Y

        gdpEmpireFLDart.X = WaistLeftDart.X
        gdpEmpireFLDart.Y = WaistLeftDart.Y
    End Sub

    ''' <summary>
    ''' Back princess waistline, mirroring the front with the roles swapped. The left dart point
    ''' lies on the center back piece (layer 104) and the right on the side back piece (layer 105).
    ''' </summary>
    Friend Sub EmpirePrincessBackWaistline()
        Dim WaistRightDart As modStructures.Point2d
        Dim WaistLeftDart As modStructures.Point2d
        Dim SideWaistPt As modStructures.Point2d
        Dim CenterBack As Double

        CenterBack = modStructures.udtMeas.Cb / 2

        GetEmpireFinLength(FrontFinLength, BackFinLength)
        GetBackDartPoint(BUDartPoint, BLDartPoint)

        Select Case giBBodySide
            Case 0
                WaistRightDart.X = gdpEmpireBRDart.X : WaistRightDart.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                WaistLeftDart.X = gdpEmpireBLDart.X : WaistLeftDart.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
            Case 1
                ' Same reflection about X = -gdBodyWidth as the side waist point for body side 1.
                WaistRightDart.X = -((gdBodyWidth - System.Math.Abs(gdpEmpireBRDart.X)) + gdBodyWidth)
                WaistRightDart.Y = gdpEmpireBRDart.Y - udtSetting.Blousing
                WaistLeftDart.X = -((gdBodyWidth - System.Math.Abs(gdpEmpireBLDart.X)) + gdBodyWidth)
                WaistLeftDart.Y = gdpEmpireBLDart.Y - udtSetting.Blousing
        End Select
        Select Case udtStyle.ULength
            Case 2
                If giBBodySide = 1 Then
                    SideWaistPt.X = -((gdBodyWidth - System.Math.Abs(gdpEmpireBSideWaist.X)) + gdBodyWidth)     'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpEmpireBSideWaist.X
                End If
                SideWaistPt.Y = gdpEmpireBSideWaist.Y
            Case Else
                If giBBodySide = 1 Then
                    SideWaistPt.X = -((gdBodyWidth - System.Math.Abs(gdpBSideWaist.X)) + gdBodyWidth)     'Since the waist is rotated, the point is treated as another side body
                Else
                    SideWaistPt.X = gdpBSideWaist.X
                End If
                SideWaistPt.Y = gdpBSideWaist.Y
        End Select

        CbWaistPt.X = -(gdBodyWidth - gdCbIndent)
        CbWaistPt.Y = BackFinLength

        Select Case udtStyle.BWaistStyle
            Case 1
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(CbWaistPt, WaistLeftDart)
                ' Both back dart legs run to the upper dart point, unlike the front, which uses
                ' the passed points.
                AddLineBP(BUDartPoint, WaistLeftDart)
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(BUDartPoint, WaistRightDart)
                AddLineBP(WaistRightDart, SideWaistPt)
                gdBWaistLength = LINELENGTH(WaistRightDart, SideWaistPt) + LINELENGTH(CbWaistPt, WaistLeftDart)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
            Case 2, 3
                ' The left leg is fitted to the waistline first here and its length copied to the
                ' right leg, the reverse of the front order.
                Locate(BUDartPoint, WaistLeftDart, 10#, WaistLeftDart)
                FindInt(BUDartPoint, WaistLeftDart, SideWaistPt, CbWaistPt, WaistLeftDart)
                LegLength = LINELENGTH(BUDartPoint, WaistLeftDart)
                Locate(BUDartPoint, WaistRightDart, LegLength, WaistRightDart)
                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(WaistRightDart, SideWaistPt)
                AddLineBP(WaistRightDart, BUDartPoint)
                gActiveCAD.SetLayer(-1, 104)
                gActiveCAD.SetColor(-1, colUBack)
                AddLineBP(WaistLeftDart, BUDartPoint)
                AddLineBP(CbWaistPt, WaistLeftDart)
                ' The dart intake between the two dart points is left out of the back waist
                ' length.
                gdBWaistLength = LINELENGTH(SideWaistPt, WaistRightDart) + LINELENGTH(WaistLeftDart, CbWaistPt)
        End Select
        gdEmpireBWaistLength = gdBWaistLength       'Record length to be used when dart is drawn
        gdBStWaistLen = gdBWaistLength
        gdUBWaistLength = gdBWaistLength

        gdpEmpireBRDart.X = WaistRightDart.X
        gdpEmpireBRDart.Y = WaistRightDart.Y

        gdpEmpireBLDart.X = WaistLeftDart.X
        gdpEmpireBLDart.Y = WaistLeftDart.Y
    End Sub

    ''' <summary>
    ''' Draws both dart legs from the apex to the waist points, then a center line from the middle
    ''' of the dart opening to the apex. The parameter hides the module field of the same name.
    ''' </summary>
    Friend Sub EmpireFrontWaistDarts(ByVal FUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d)

        DrawDartLeg(FUDartPoint, WaistRightDart)
        DrawDartLeg(FUDartPoint, WaistLeftDart)
        LocateMid(WaistRightDart, WaistLeftDart, WaistDartCenter)
        DrawDartLeg(WaistDartCenter, FUDartPoint)
    End Sub
    Friend Sub EmpireBackWaistDarts(ByVal BUDartPoint As modStructures.Point2d, ByVal WaistRightDart As modStructures.Point2d, ByVal WaistLeftDart As modStructures.Point2d)
        DrawDartLeg(BUDartPoint, WaistRightDart)
        DrawDartLeg(BUDartPoint, WaistLeftDart)
        ' The endpoints are given in the reverse order of the front call, but the midpoint is the
        ' same.
        LocateMid(WaistLeftDart, WaistRightDart, WaistDartCenter)
        DrawDartLeg(WaistDartCenter, BUDartPoint)
    End Sub
End Module
