''' <summary>
''' Recolours the entities listed in the shared gTempEHandles array according to their CAD layer,
''' and checks whether any of them sits on layer 1. Both routines read only the first iEntityCount
''' handles, so the caller must fill gTempEHandles first. Errors are reported through GeneralError
''' instead of being raised.
''' </summary>
Module modAAConvertCameo

    Friend Sub ConvertCameoColors(iEntityCount As Long)
        Dim i As Long
        Dim lCurLayer As Long

        Try

            For i = 0 To iEntityCount - 1
                lCurLayer = gActiveCAD.GetLayer(gTempEHandles(i))
                ' Layers 100 and above are left with their current colour. Below 100, layer 1
                ' becomes DodgerBlue, 14 Green, 6 Magenta, and any other layer DimGray.
                If lCurLayer < 100 Then
                    Select Case lCurLayer
                        Case 1
                            gActiveCAD.SetColor((gTempEHandles(i)), System.Drawing.Color.DodgerBlue)
                        Case 14
                            gActiveCAD.SetColor((gTempEHandles(i)), System.Drawing.Color.Green)
                        Case 6
                            gActiveCAD.SetColor((gTempEHandles(i)), System.Drawing.Color.Magenta)
                        Case Else
                            gActiveCAD.SetColor((gTempEHandles(i)), System.Drawing.Color.DimGray)
                    End Select
                End If
            Next i

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

    Friend Function CheckForCutLines(iEntityCount As Long) As Boolean
        Dim i As Long
        Dim lCurLayer As Long

        Try

            ' The loop stops at the first entity on layer 1. If there is none, or an exception
            ' comes first, the function returns its default of False.
            For i = 0 To iEntityCount - 1
                lCurLayer = gActiveCAD.GetLayer(gTempEHandles(i))
                If lCurLayer = 1 Then
                    CheckForCutLines = True
                    Exit Function
                End If
            Next i

        Catch ex As Exception
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Function


End Module
