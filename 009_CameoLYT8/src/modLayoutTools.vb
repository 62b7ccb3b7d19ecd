''' <summary>
''' Layout editing commands that act on entities of the active drawing through gActiveCAD: removing
''' degenerate geometry, mirroring, copying, rotating, scaling and tilting symbols, and clearing
''' undo files. Most commands walk entities with the First/Next or FirstSelected/NextSelected handle
''' cursors, act only on entities of kind 14, and finish with RedrawTool so the view shows the
''' change. The copy and rotate commands reset glCurrUserTool to 0, while DeleteInvalidObjects
''' reports to the user only when glCurrUserTool is 1071.
''' </summary>
Module modLayoutTools
    Private sMsg As String = ""

    ''' <summary>
    ''' Scans every entity, selects those judged invalid, then erases and purges them together.
    ''' Kinds 1, 3 and 8 are judged by length, and kinds 2, 7, 14 and 102 by whether their first
    ''' point has a NaN X; other kinds are never touched.
    ''' </summary>
    Friend Sub DeleteInvalidObjects()
        Dim sPoint As New Point2d
        Dim bFound As Boolean
        Dim lEHandlePrev As Long = -1
        Dim lType As Long
        Dim dLength As Double = 0
        Dim iInvalidCount As Integer = 0

        Try
            bFound = gActiveCAD.First(lEHandlePrev)
            gActiveCAD.DeSelectAll()

            Do While bFound
                lType = gActiveCAD.GetKind(lEHandlePrev)

                Select Case lType
                    Case 1, 3, 8
                        gActiveCAD.EntityLength(lEHandlePrev, dLength)
                        ' Lengths outside 0.15 to 10000 are invalid: 0.1 or 12000 is flagged,
                        ' while 0.15 itself or 500 is kept.
                        If dLength < 0.15 Or dLength > 10000 Then
                            ' The SetSelected result lands in bFound, but the Next call below
                            ' overwrites it, so only Next decides whether the loop continues.
                            bFound = gActiveCAD.SetSelected(lEHandlePrev, True)
                            iInvalidCount += 1
                        End If
                    Case 2, 7, 14, 102
                        modFunctionCalls.GetPointBP(lEHandlePrev, 0, sPoint)
                        If Double.IsNaN(sPoint.X) Then
                            bFound = gActiveCAD.SetSelected(lEHandlePrev, True)
                            iInvalidCount += 1
                        End If
                End Select

                bFound = gActiveCAD.Next(lEHandlePrev)
            Loop

            ' Because the selection was cleared before the scan, anything selected now is exactly
            ' the set flagged above.
            If gActiveCAD.IsAnythingSelected Then
                gActiveCAD.EraseSelected()
                gActiveCAD.PurgeErased()

                ' The count is shown only when the current tool is 1071; under any other tool the
                ' cleanup runs silently.
                If glCurrUserTool = 1071 Then
                    If iInvalidCount > 0 Then
                        sMsg = iInvalidCount & " invalid objects erased."
                        CustomBox(sMsg, 1)
                    End If
                End If

                gActiveCAD.DeSelectAll()
                gActiveCAD.RedrawTool()
            Else
                If glCurrUserTool = 1071 Then
                    sMsg = "No invalid objects were found."
                    CustomBox(sMsg, 1)
                End If
            End If

            Exit Sub
        Catch ex As Exception
            Call GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors each selected kind 14 symbol vertically by toggling its Y scale between 1 and -1 and
    ''' resetting X to 1. Any Y other than -1 becomes -1, so a symbol scaled (2, 2) ends up at (1,
    ''' -1).
    ''' </summary>
    Friend Sub FlipVertical()
        Dim lSymType As Long
        Dim udtPoint2d As New Point2d
        Dim bFound As Boolean
        Dim lEHandlePrev As Long = -1

        Try
            bFound = gActiveCAD.First(lEHandlePrev)
            ' The result of First is discarded; iteration starts from FirstSelected, so only the
            ' selection is visited.
            bFound = gActiveCAD.FirstSelected(lEHandlePrev)

            Do While bFound
                lSymType = gActiveCAD.GetKind(lEHandlePrev)

                If lSymType = 14 Then
                    bFound = gActiveCAD.GetSymScale(lEHandlePrev, udtPoint2d.X, udtPoint2d.Y)

                    If udtPoint2d.Y = -1 Then
                        udtPoint2d.Y = 1
                    Else
                        udtPoint2d.Y = -1
                    End If

                    udtPoint2d.X = 1

                    SetSymbolScaleBP(lEHandlePrev, udtPoint2d)
                End If

                bFound = gActiveCAD.NextSelected(lEHandlePrev)
            Loop

            Call gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Horizontal counterpart of FlipVertical: X toggles between 1 and -1 and Y is reset to 1, so a
    ''' symbol scaled (1, -1) becomes (-1, 1).
    ''' </summary>
    Friend Sub FlipHorizontal()
        Dim lSymType As Long
        Dim udtPoint2d As New Point2d
        Dim bFound As Boolean
        Dim lEHandlePrev As Long = -1

        Try
            bFound = gActiveCAD.First(lEHandlePrev)
            bFound = gActiveCAD.FirstSelected(lEHandlePrev)

            Do While bFound
                lSymType = gActiveCAD.GetKind(lEHandlePrev)

                If lSymType = 14 Then
                    bFound = gActiveCAD.GetSymScale(lEHandlePrev, udtPoint2d.X, udtPoint2d.Y)

                    If udtPoint2d.X = -1 Then
                        udtPoint2d.X = 1
                    Else
                        udtPoint2d.X = -1
                    End If

                    udtPoint2d.Y = 1

                    SetSymbolScaleBP(lEHandlePrev, udtPoint2d)
                End If

                bFound = gActiveCAD.NextSelected(lEHandlePrev)
            Loop

            Call gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Copies each kind 14 entity among the first GetCounter entries of gTempEHandles, one at a
    ''' time. With a counter of 0 the loop body never runs, and only the redraw and tool reset
    ''' happen.
    ''' </summary>
    Friend Sub CopyPattern()
        Dim lSymType As Long
        Dim lEHandle As Long
        Dim udtPtCenter As New Point2d

        Try
            Dim udtPtStart As Point2d
            Dim lCounter As Long = GetCounter()
            Call gActiveCAD.DeSelectAll()

            Dim i As Long

            For i = 0 To CInt(lCounter - 1)
                lEHandle = gTempEHandles(i)
                lSymType = gActiveCAD.GetKind(lEHandle)

                If lSymType = 14 Then
                    gActiveCAD.SetSelected(lEHandle, True)

                    gActiveCAD.ComputeCenter(lEHandle, udtPtCenter.X, udtPtCenter.Y)

                    ' The copy is offset 5 units along X from the center: a center at (10, 20)
                    ' gives a target of (15, 20).
                    udtPtStart.X = udtPtCenter.X + 5
                    udtPtStart.Y = udtPtCenter.Y

                    CopySelectedBP(udtPtCenter, udtPtStart, 1)
                End If

                ' Clearing the selection at the end of every pass means only the current symbol is
                ' selected when CopySelectedBP runs.
                Call gActiveCAD.DeSelectAll()
            Next i

            Call gActiveCAD.RedrawTool()
            glCurrUserTool = 0
            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Does the same copy as CopyPattern, but for each selected kind 14 symbol instead of the
    ''' entries in gTempEHandles.
    ''' </summary>
    Friend Sub CopyPatternOne()
        Dim lType As Long
        Dim lEHandlePrev As Long = -1
        Dim bFound As Boolean
        Dim udtPtCenter As New Point2d

        Try
            bFound = gActiveCAD.First(lEHandlePrev)
            bFound = gActiveCAD.FirstSelected(lEHandlePrev)

            ' Handles are gathered first because the copy loop below clears and resets the
            ' selection that FirstSelected/NextSelected walk.
            Dim lHandles As New System.Collections.Generic.List(Of Long)

            Do While bFound
                lType = gActiveCAD.GetKind(lEHandlePrev)

                If lType = 14 Then
                    lHandles.Add(lEHandlePrev)
                End If

                bFound = gActiveCAD.NextSelected(lEHandlePrev)
            Loop

            For Each lEHandle As Long In lHandles
                Call gActiveCAD.DeSelectAll()
                gActiveCAD.SetSelected(lEHandle, True)

                gActiveCAD.ComputeCenter(lEHandle, udtPtCenter.X, udtPtCenter.Y)

                Dim udtPtStart As Point2d
                udtPtStart.X = udtPtCenter.X + 5
                udtPtStart.Y = udtPtCenter.Y

                CopySelectedBP(udtPtCenter, udtPtStart, 1)
            Next

            Call gActiveCAD.RedrawTool()
            glCurrUserTool = 0
            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' dAngle is in degrees and the symbol angle in radians, so adding 90 to an angle of 0 gives
    ''' about 1.5708.
    ''' </summary>
    Friend Sub RotatePattern(ByVal dAngle As Double)
        Dim lType As Long
        Dim dRotateAngle As Double
        Dim lEHandlePrev As Long = -1

        Try
            Dim bFound As Boolean = gActiveCAD.First(lEHandlePrev)
            bFound = gActiveCAD.FirstSelected(lEHandlePrev)

            Do While bFound
                lType = gActiveCAD.GetKind(lEHandlePrev)

                If lType = 14 Then
                    dRotateAngle = gActiveCAD.GetSymAngle(lEHandlePrev)
                    dRotateAngle = dRotateAngle + DEG2RAD(dAngle)

                    bFound = gActiveCAD.SetSymAngle(lEHandlePrev, dRotateAngle)
                End If

                bFound = gActiveCAD.NextSelected(lEHandlePrev)
            Loop

            Call gActiveCAD.RedrawTool()
            glCurrUserTool = 0
            Exit Sub
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Scales the whole selection by percentages from udtConstraint: direction 1 shrinks and
    ''' direction 2 enlarges. With HorzScale 10 and VertScale 20, direction 1 gives factors (0.9,
    ''' 0.8) and direction 2 gives (1.1, 1.2).
    ''' </summary>
    Friend Sub ScaleSymbols()
        Dim lSelectedEntity As Long = -1
        Dim sPoint As New Point2d

        Try
            Select Case giScaleDirection
                Case 1
                    sPoint.X = (100 - udtConstraint.HorzScale) / 100
                    sPoint.Y = (100 - udtConstraint.VertScale) / 100
                Case 2
                    sPoint.X = (100 + udtConstraint.HorzScale) / 100
                    sPoint.Y = (100 + udtConstraint.VertScale) / 100
            End Select

            If gActiveCAD.IsAnythingSelected = True Then
                gActiveCAD.FirstSelected(lSelectedEntity)
                ' The origin is the center of the first selected entity only, held in the shared
                ' gdpP0, so every selected entity scales about that one point.
                gActiveCAD.ComputeCenter(lSelectedEntity, gdpP0.X, gdpP0.Y)

                ScaleSelectedBP(gdpP0, sPoint)
                gActiveCAD.RedrawTool()
            End If
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Turns each selected kind 14 symbol by one degree. Once its tilt reaches
    ''' udtConstraint.MaxTilt, it turns only when gbOverride is set, and the limit message is shown
    ''' either way, once per symbol.
    ''' </summary>
    Friend Sub TiltPlus()
        Dim lType As Long
        Dim dRotateAngle As Double
        Dim lEHandlePrev As Long = -1
        Dim bFound As Boolean
        Dim dInitialAngle As Double
        Dim dUserTilt As Double = 0

        Try
            bFound = gActiveCAD.First(lEHandlePrev)
            bFound = gActiveCAD.FirstSelected(lEHandlePrev)

            Do While bFound
                lType = gActiveCAD.GetKind(lEHandlePrev)

                If lType = 14 Then
                    dUserTilt = 0
                    ' An XData value of -1 in slot 0 marks slot 1 as holding a user tilt in
                    ' degrees, which is subtracted before the limit test; otherwise the user tilt
                    ' stays 0.
                    Dim lXData1 As Long = gActiveCAD.GetXData(lEHandlePrev, 0)
                    If lXData1 = -1 Then
                        dUserTilt = gActiveCAD.GetXData(lEHandlePrev, 1)
                    End If
                    dRotateAngle = gActiveCAD.GetSymAngle(lEHandlePrev)
                    dInitialAngle = RAD2DEG(dRotateAngle)

                    ' CInt rounds to the nearest integer, so an angle of 15.4 degrees with a user
                    ' tilt of 5 gives 10, which matches a MaxTilt of 10.
                    Dim dCoarseTilt As Double = CInt(dInitialAngle - dUserTilt)
                    If dCoarseTilt = udtConstraint.MaxTilt Then
                        If gbOverride Then
                            dRotateAngle = dRotateAngle + DEG2RAD(1)
                        End If

                        sMsg = "Piece has been rotated to the maximum tilt allowed."
                        CustomBox(sMsg, 1)
                    Else
                        dRotateAngle = dRotateAngle + DEG2RAD(1)
                    End If

                    bFound = gActiveCAD.SetSymAngle(lEHandlePrev, dRotateAngle)
                End If

                bFound = gActiveCAD.NextSelected(lEHandlePrev)
            Loop

            Call gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors TiltPlus: each turn is minus one degree and the limit is -MaxTilt, so with MaxTilt
    ''' 10 a coarse tilt of -10 blocks the turn unless gbOverride is set.
    ''' </summary>
    Friend Sub TiltMinus()
        Dim lType As Long
        Dim dRotateAngle As Double
        Dim lEHandlePrev As Long = -1
        Dim bFound As Boolean
        Dim dInitialAngle As Double
        Dim dUserTilt As Double = 0

        Try
            bFound = gActiveCAD.First(lEHandlePrev)
            bFound = gActiveCAD.FirstSelected(lEHandlePrev)

            Do While bFound
                lType = gActiveCAD.GetKind(lEHandlePrev)

                If lType = 14 Then
                    dUserTilt = 0
                    Dim lXData1 As Long = gActiveCAD.GetXData(lEHandlePrev, 0)
                    If lXData1 = -1 Then
                        dUserTilt = gActiveCAD.GetXData(lEHandlePrev, 1)
                    End If
                    dRotateAngle = gActiveCAD.GetSymAngle(lEHandlePrev)
                    dInitialAngle = RAD2DEG(dRotateAngle)
                    Dim dCoarseTilt As Double = CInt(dInitialAngle - dUserTilt)
                    If dCoarseTilt = -udtConstraint.MaxTilt Then
                        If gbOverride Then
                            dRotateAngle = dRotateAngle - DEG2RAD(1)
                        End If

                        sMsg = "Piece has been rotated to the maximum tilt allowed."
                        CustomBox(sMsg, 1)
                    Else
                        dRotateAngle = dRotateAngle - DEG2RAD(1)
                    End If

                    bFound = gActiveCAD.SetSymAngle(lEHandlePrev, dRotateAngle)
                End If

                bFound = gActiveCAD.NextSelected(lEHandlePrev)
            Loop

            Call gActiveCAD.RedrawTool()
        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Sub KillTempFiles()
        Try
            Dim sSource As String = gsSystemPath & "\Contents\Undo\"
            'UNDO files
            Dim sFile As String
            Dim i As Integer

            ' Deletes TempUndo0.las through TempUndo25.las, 26 names in all; names that do not
            ' exist are skipped by the Exists check.
            For i = 0 To 25
                sFile = sSource & "TempUndo" & i & ".las"

                If System.IO.File.Exists(sFile) Then Kill(sFile)
            Next i

        Catch ex As Exception
            Call GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub
End Module
