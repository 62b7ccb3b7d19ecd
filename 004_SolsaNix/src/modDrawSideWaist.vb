''' <summary>
''' Draws the side seam and waist line for the front and back bodice, in plain and princess-seam
''' variants, and stores the resulting lengths in globals. A fitted waist (WaistFit 3) moves the
''' side waist point onto the arm depth point and draws nothing. Otherwise, ULength 2 raises the
''' waist before drawing, and ULength 1 or 2 adds a waist line from the centre, at X 0 for the front
''' and -gdBodyWidth for the back. The princess routines switch CAD layer and colour between
''' segments, and all four routines share dpP0 as scratch.
''' </summary>
Module modDrawSideWaist
    Private dpP0 As Point2d

    Friend Sub DrawFrontSideWaist(ByRef FSideWaist As Point2d, FArmDepth As Point2d, FrontFinLength As Double)

        'Draw Front Side Waist Line 
        'Front
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
        Else
            If udtStyle.ULength = 2 Then
                ' Locate is given udtSetting.RaiseWaist as the distance and writes back into
                ' FSideWaist. Y is then forced to RaiseWaist itself, so a raise of 2 leaves Y at
                ' 2.
                Locate(FSideWaist, FArmDepth, udtSetting.RaiseWaist, FSideWaist)
                FSideWaist.Y = udtSetting.RaiseWaist
            End If
            AddLineBP(FArmDepth, FSideWaist)
            dpP0.X = 0
            dpP0.Y = FrontFinLength
            If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then AddLineBP(dpP0, FSideWaist)
            ' The waist length is stored even when ULength leaves the waist line undrawn.
            gdFWaistLength = LINELENGTH(dpP0, FSideWaist)
            ' The side seam length is recorded only for body side 0; other sides keep the earlier
            ' value.
            If giFBodySide = 0 Then
                gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
            End If
        End If

    End Sub

    Friend Sub DrawBackSideWaist(ByRef BSideWaist As Point2d, BArmDepth As Point2d, BackFinLength As Double)

        'Draw Back Side Waist Line 
        Select Case udtStyle.WaistFit
            Case 3 'Fitted
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
            Case Else
                If udtStyle.ULength = 2 Then
                    Locate(BSideWaist, BArmDepth, udtSetting.RaiseWaist, BSideWaist)
                    BSideWaist.Y = udtSetting.RaiseWaist
                End If
                AddLineBP(BArmDepth, BSideWaist)
                dpP0.X = -gdBodyWidth
                dpP0.Y = BackFinLength
                If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then AddLineBP(dpP0, BSideWaist)
                ' gdBWaistLength is stored for every ULength, and this routine records no back
                ' side seam length.
                gdBWaistLength = LINELENGTH(dpP0, BSideWaist)
        End Select

    End Sub

    Friend Sub DrawFrontPrincessSideWaist(ByRef FSideWaist As Point2d, FArmDepth As Point2d, FUDartPoint As Point2d,
                                          WaistRightDart As Point2d, WaistLeftDart As Point2d, FrontFinLength As Double)

        'Draw Front Side Waist Line 
        'Front
        If udtStyle.WaistFit = 3 Then
            FSideWaist.X = FArmDepth.X
            FSideWaist.Y = FArmDepth.Y
        Else
            If udtStyle.ULength = 2 Then
                Locate(FSideWaist, FArmDepth, udtSetting.RaiseWaist, FSideWaist)
                FSideWaist.Y = udtSetting.RaiseWaist
                ' The dart legs are moved toward FUDartPoint the same way. Because they are passed
                ' ByVal, only this call's drawing uses the raised positions.
                Locate(WaistRightDart, FUDartPoint, udtSetting.RaiseWaist, WaistRightDart)
                Locate(WaistLeftDart, FUDartPoint, udtSetting.RaiseWaist, WaistLeftDart)
                WaistRightDart.Y = udtSetting.RaiseWaist
                WaistLeftDart.Y = udtSetting.RaiseWaist
            End If
            ' The layer and colour persist after each set, so the side segment drawn after the
            ' centre waist segment must switch back to layer 102.
            gActiveCAD.SetLayer(-1, 102)
            gActiveCAD.SetColor(-1, colUSFront)
            AddLineBP(FArmDepth, FSideWaist)

            If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                gActiveCAD.SetLayer(-1, 100)
                gActiveCAD.SetColor(-1, colUFront)
                dpP0.X = 0
                dpP0.Y = FrontFinLength
                AddLineBP(dpP0, WaistRightDart)
                gActiveCAD.SetLayer(-1, 102)
                gActiveCAD.SetColor(-1, colUSFront)
                AddLineBP(WaistLeftDart, FSideWaist)
            End If
            ' Unlike the plain front, the princess front records the side seam length for every
            ' body side.
            gdFSideseamLength = LINELENGTH(FArmDepth, FSideWaist)
        End If

    End Sub
    Friend Sub DrawBackPrincessSideWaist(ByRef BSideWaist As Point2d, BArmDepth As Point2d, BUDartPoint As Point2d,
                                          WaistRightDart As Point2d, WaistLeftDart As Point2d, BackFinLength As Double)

        'Draw Back Side Waist Line 
        Select Case udtStyle.WaistFit
            Case 3 'Fitted
                BSideWaist.X = BArmDepth.X
                BSideWaist.Y = BArmDepth.Y
            Case Else
                If udtStyle.ULength = 2 Then
                    Locate(BSideWaist, BArmDepth, udtSetting.RaiseWaist, BSideWaist)
                    BSideWaist.Y = udtSetting.RaiseWaist
                    Locate(WaistRightDart, BUDartPoint, udtSetting.RaiseWaist, WaistRightDart)
                    Locate(WaistLeftDart, BUDartPoint, udtSetting.RaiseWaist, WaistLeftDart)
                    WaistRightDart.Y = udtSetting.RaiseWaist
                    WaistLeftDart.Y = udtSetting.RaiseWaist
                End If

                gActiveCAD.SetLayer(-1, 105)
                gActiveCAD.SetColor(-1, colUSBack)
                AddLineBP(BArmDepth, BSideWaist)

                If udtStyle.ULength = 1 Or udtStyle.ULength = 2 Then
                    gActiveCAD.SetLayer(-1, 104)
                    gActiveCAD.SetColor(-1, colUBack)
                    dpP0.X = -gdBodyWidth
                    dpP0.Y = BackFinLength
                    ' The back centre segment ends at WaistLeftDart and the side segment starts at
                    ' WaistRightDart, the reverse of the front, where the centre segment meets
                    ' WaistRightDart.
                    AddLineBP(dpP0, WaistLeftDart)
                    gActiveCAD.SetLayer(-1, 105)
                    gActiveCAD.SetColor(-1, colUSBack)
                    AddLineBP(WaistRightDart, BSideWaist)
                End If
        End Select

    End Sub
End Module
