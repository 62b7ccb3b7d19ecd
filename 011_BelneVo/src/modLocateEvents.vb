''' <summary>
''' The Locate Point panel of frmDocker (fraLP): option 0 puts a point at the distance in txtLP0
''' (current units) from the start of the selected object; option 1 divides the selected object
''' into the number of equal parts in txtLP1 and puts a point at each division.
''' </summary>
Module modLocateEvents

    Friend Sub LocatePointsEvent(ByVal iLocatePointType As Integer)
        Dim lHandle As Long
        Dim dpStart, dpReturn As Point2d
        Try
            If gActiveCAD.FirstSelected(lHandle) = False Then
                CustomBox("Please select an object.", 1)
                Exit Sub
            End If
            gActiveCAD.GetPoint(lHandle, 0, dpStart.X, dpStart.Y)

            Select Case iLocatePointType
                Case 0
                    If frmDocker.txtLP0.Text = "" OrElse Not IsNumeric(frmDocker.txtLP0.Text) Then
                        CustomBox("Please enter the distance.", 1)
                        Exit Sub
                    End If
                    gdPrevLocateDist = CDbl(frmDocker.txtLP0.Text)
                    LocatePt(lHandle, dpStart, CDbl(frmDocker.txtLP0.Text) / udtGlobal.dUnits, dpReturn)
                    gActiveCAD.AddPoint(dpReturn.X, dpReturn.Y)
                Case 1
                    If frmDocker.txtLP1.Text = "" OrElse Not IsNumeric(frmDocker.txtLP1.Text) OrElse CInt(frmDocker.txtLP1.Text) < 1 Then
                        CustomBox("Please enter the number of parts.", 1)
                        Exit Sub
                    End If
                    Dim iParts As Integer = CInt(frmDocker.txtLP1.Text)
                    Dim dLength As Double = 0
                    gActiveCAD.EntityLength(lHandle, dLength)
                    For i As Integer = 1 To iParts - 1
                        LocatePt(lHandle, dpStart, dLength * i / iParts, dpReturn)
                        gActiveCAD.AddPoint(dpReturn.X, dpReturn.Y)
                    Next
            End Select

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()
            CloseDocker()

        Catch ex As Exception
            GeneralErrorNoDialog(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
        End Try
    End Sub

End Module
