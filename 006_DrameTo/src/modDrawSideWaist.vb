Option Explicit On

Imports DrameTo.modLayerConstants
Imports DrameTo.modLIBGlobals
Imports DrameTo.modFunctionCalls
Imports DrameTo.modCalculations
Imports DrameTo.modStructures
Module modDrawSideWaist
    ''' <summary>
    ''' All four routines share this scratch point, and each one overwrites it before use.
    ''' </summary>
    Dim dpP0 As Point2d

    Friend Sub DrawFrontSideWaist(ByRef FSideWaist As Point2d,
                                  ByVal FArmDepth As Point2d,
                                  ByVal FrontFinLength As Double)
        'This routine will draw front body wasit line.
        'Find out FSideWaist and FrontSideSeam length.
        'Two cases are managed here.
        'case 1: If waist is tight then set front waist at armdepth
        ' and no back and front sideseam
        'case 2: normal case

        If udtStyle.WaistFit = 3 Then
            ' The side waist collapses onto the arm depth point and nothing is drawn; the waist
            ' and side seam lengths keep the values they already held.
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
            Exit Sub
        End If

        AddLineBP(FArmDepth, FSideWaist)

        'This line pass from pattern origin, for calculating fSideWaist & bSideWaist to
        'find Front & Back Waist length.
        dpP0.X = 0.0#
        ' The waist length is measured from (0, FrontFinLength) to the side waist.
        dpP0.Y = FrontFinLength
        gdFWaistLength = LINELENGTH(dpP0, FSideWaist)


        'find sideseam length
        If giFBodySide = 0 Then
            ' The side seam length is recorded only when giFBodySide is 0.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        End If
    End Sub


    Friend Sub DrawBackSideWaist(ByRef BSideWaist As Point2d,
                                 ByVal BArmDepth As Point2d,
                                 ByVal BackFinLength As Double)
        'This routine will draw back body wasit line.
        'Purpose:
        ' 1) To calculate Backwaist length.

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
            Exit Sub
        End If

        AddLineBP(BArmDepth, BSideWaist)

        ' The back waist starts at (-gdBodyWidth, BackFinLength), one body width left of the front
        ' start point.
        dpP0.X = -gdBodyWidth
        dpP0.Y = BackFinLength

        gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
    End Sub


    Friend Sub DrawFrontPrincessSideWaist(ByRef FSideWaist As Point2d,
                                          ByVal FArmDepth As Point2d,
                                          ByVal FUDartPoint As Point2d,
                                          ByVal WaistRightDart As Point2d,
                                          ByVal WaistLeftDart As Point2d,
                                          ByVal FrontFinLength As Double)
        'This routine will draw front body waist line, and
        'find front side seam length.

        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
            Exit Sub
        End If

        If udtStyle.ULength = 3 Then
            ' The side waist and both dart points are moved by RaiseWaist and then have their Y
            ' set to RaiseWaist exactly; the dart points are ByVal, so only FSideWaist reaches the
            ' caller.
            Locate(FSideWaist, FArmDepth, udtSetting.RaiseWaist, FSideWaist)
            FSideWaist.Y = udtSetting.RaiseWaist

            Locate(WaistRightDart, FUDartPoint, udtSetting.RaiseWaist, WaistRightDart)
            Locate(WaistLeftDart, FUDartPoint, udtSetting.RaiseWaist, WaistLeftDart)

            WaistRightDart.Y = udtSetting.RaiseWaist
            WaistLeftDart.Y = udtSetting.RaiseWaist
        End If

        gActiveCAD.SetLayer(-1, lyUSFront)
        gActiveCAD.SetColor(-1, colUSFront)
        AddLineBP(FArmDepth, FSideWaist)

        ' The waist is drawn in two pieces, from the start point to the right dart and from the
        ' left dart to the side, so the dart opening stays undrawn.
        If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
            gActiveCAD.SetLayer(-1, lyUFront)
            gActiveCAD.SetColor(-1, colUFront)

            dpP0.X = 0.0#
            dpP0.Y = FrontFinLength
            AddLineBP(dpP0, WaistRightDart)

            gActiveCAD.SetLayer(-1, lyUSFront)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(WaistLeftDart, FSideWaist)
        End If

        ' This is recorded on every call, unlike in DrawFrontSideWaist, and gdFWaistLength is not
        ' set here.
        gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
    End Sub


    Friend Sub DrawBackPrincessSideWaist(ByRef BSideWaist As Point2d,
                                         ByVal BArmDepth As Point2d,
                                         ByVal BUDartPoint As Point2d,
                                         ByVal WaistRightDart As Point2d,
                                         ByVal WaistLeftDart As Point2d,
                                         ByVal BackFinLength As Double)
        'This routine will draw back body waist line.

        If udtStyle.WaistFit = 3 Then
            BSideWaist.X = BArmDepth.X
            BSideWaist.Y = BArmDepth.Y
            Exit Sub
        End If

        If udtStyle.ULength = 3 Then
            Locate(BSideWaist, BArmDepth, udtSetting.RaiseWaist, BSideWaist)
            BSideWaist.Y = udtSetting.RaiseWaist

            Locate(WaistRightDart, BUDartPoint, udtSetting.RaiseWaist, WaistRightDart)
            Locate(WaistLeftDart, BUDartPoint, udtSetting.RaiseWaist, WaistLeftDart)

            WaistRightDart.Y = udtSetting.RaiseWaist
            WaistLeftDart.Y = udtSetting.RaiseWaist
        End If

        gActiveCAD.SetLayer(-1, lyUSBack)
        gActiveCAD.SetColor(-1, colUSBack)
        AddLineBP(BArmDepth, BSideWaist)

        If udtStyle.ULength = 1 Or udtStyle.ULength = 3 Then
            ' This mirrors the front: the first piece ends at the left dart and goes on the
            ' lyUBack layer, and the side piece goes on the lyUSBack layer.
            gActiveCAD.SetLayer(-1, lyUBack)
            gActiveCAD.SetColor(-1, colUBack)

            dpP0.X = -gdBodyWidth
            dpP0.Y = BackFinLength
            AddLineBP(dpP0, WaistLeftDart)

            gActiveCAD.SetLayer(-1, lyUSBack)
            gActiveCAD.SetColor(-1, colUSBack)
            AddLineBP(WaistRightDart, BSideWaist)
        End If
    End Sub

End Module
