''' <summary>
''' Flips, rotates and fills symbol entities in the current selection. The flip and rotate routines
''' share one pattern. If nothing is selected, they show a message through CustomBox and stop.
''' Otherwise they walk the selection with FirstSelected and NextSelected, change only entities of
''' kind egSYMBOL, and redraw once at the end. sMsg carries the text for those messages, and
''' FillSymbol looks only at the first selected entity.
''' </summary>
Module modEditorSymbolTools
    Private sMsg As String = ""

    Friend Sub FlipHorizontal()
        Dim lKind As Long
        Dim dScale As Point2d
        Dim bReturn As Boolean
        Dim lEh As Long = -1

        Try
            If gActiveCAD.IsAnythingSelected() = False Then
                sMsg = "Please select a symbol to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            bReturn = gActiveCAD.First(lEh)
            ' The loop condition comes from FirstSelected and then NextSelected, which also
            ' replaces the value GetSymScale stores in bReturn inside the loop.
            bReturn = gActiveCAD.FirstSelected(lEh)

            Do While bReturn = True
                lKind = gActiveCAD.GetKind(lEh)
                If lKind = EntityType.egSYMBOL Then
                    bReturn = gActiveCAD.GetSymScale(lEh, dScale.X, dScale.Y)
                    ' A scale of exactly -1 returns to 1. Any other value, such as 2 or -2,
                    ' is negated, so the size of the scale is kept.
                    If dScale.X = -1 Then
                        dScale.X = 1
                    Else
                        dScale.X = -dScale.X
                    End If
                    ' Both scale values are passed back, so only X changes and Y keeps the value
                    ' just read.
                    Call SetSymbolScaleBP(lEh, dScale)
                End If
                bReturn = gActiveCAD.NextSelected(lEh)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Works like FlipHorizontal, but on the symbol's Y scale.
    ''' </summary>
    Friend Sub FlipVertical()
        Dim lKind As Long
        Dim dScale As Point2d
        Dim bReturn As Boolean
        Dim lEh As Long = -1

        Try
            If gActiveCAD.IsAnythingSelected() = False Then
                sMsg = "Please select a symbol to flip."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            bReturn = gActiveCAD.First(lEh)
            bReturn = gActiveCAD.FirstSelected(lEh)

            Do While bReturn = True
                lKind = gActiveCAD.GetKind(lEh)
                If lKind = EntityType.egSYMBOL Then
                    bReturn = gActiveCAD.GetSymScale(lEh, dScale.X, dScale.Y)
                    ' Exactly -1 becomes 1; any other value is negated, so 0.5 becomes -0.5 and -2
                    ' becomes 2.
                    If dScale.Y = -1 Then
                        dScale.Y = 1
                    Else
                        dScale.Y = -dScale.Y
                    End If
                    Call SetSymbolScaleBP(lEh, dScale)
                End If
                bReturn = gActiveCAD.NextSelected(lEh)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub RotateSymbols()
        Dim lKind As Long
        Dim dAngle As Double
        Dim bReturn As Boolean
        Dim lEh As Long = -1

        Try
            If gActiveCAD.IsAnythingSelected() = False Then
                sMsg = "Please select a symbol to rotate."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            bReturn = gActiveCAD.First(lEh)
            bReturn = gActiveCAD.FirstSelected(lEh)

            Do While bReturn = True
                lKind = gActiveCAD.GetKind(lEh)
                If lKind = EntityType.egSYMBOL Then
                    dAngle = gActiveCAD.GetSymAngle(lEh)
                    ' Each call adds 45 degrees, converted to radians by DEG2RAD. The angle is not
                    ' wrapped, so eight calls raise the stored value by a full turn of about 6.283
                    ' radians.
                    dAngle = dAngle + DEG2RAD(45.0)
                    bReturn = gActiveCAD.SetSymAngle(lEh, dAngle)
                End If
                bReturn = gActiveCAD.NextSelected(lEh)
            Loop

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub


    ''' <summary>
    ''' Fills the first selected entity with FillColor when it is a symbol (the docker's fill
    ''' button, as 011's modSymbolTools); anything else gets a message.
    ''' </summary>
    Friend Sub FillSymbol(ByVal FillColor As System.Drawing.Color)
        Dim EHandle As Long = -1
        ' Only the first selected entity is examined, and there is no separate empty-selection
        ' check; the symbol test alone decides between filling and the message.
        Dim bResult As Boolean = gActiveCAD.FirstSelected(EHandle)
        If gActiveCAD.GetKind(EHandle) = EntityType.egSYMBOL Then
            ' Fill display is switched on before the entity's fill flag and colour are set. The
            ' selection is then cleared and the view redrawn.
            gActiveCAD.SetFillDisplay(True)
            gActiveCAD.SetEntityFillFlag(EHandle, True)
            gActiveCAD.SetColor(EHandle, FillColor)
            bResult = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
        Else
            CustomBox("Please select a symbol to fill.", CustomBoxStyle.ButtonsOK)
        End If
    End Sub

End Module
