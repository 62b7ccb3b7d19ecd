''' <summary>
''' Mirrors the current selection about a horizontal or vertical axis through the centre of its view
''' window, chosen by glCurrUserTool, then restores the previous zoom and clears the selection and
''' tool state.
''' </summary>
Module modEditorRotateTools


    Friend Sub FlipSelected()
        Dim dpPt0 As Point2d
        Dim dpPtn As Point2d
        Dim dpMidPoint As Point2d
        Dim dpReturn As Point2d

        Try
            ' Zooming to the selection makes the window's midpoint serve as the mirror centre.
            gActiveCAD.ZoomSelectedTool()
            Call GetCurrentZoomBP(dpPt0, dpPtn)
            dpMidPoint.X = dpPt0.X + ((dpPtn.X - dpPt0.X) / 2)
            dpMidPoint.Y = dpPt0.Y + ((dpPtn.Y - dpPt0.Y) / 2)

            ' The second axis point sits one unit from the midpoint: to the right for 2083, giving
            ' a horizontal axis, and above for 2089, giving a vertical one.
            Select Case glCurrUserTool
                Case 2083
                    dpReturn.X = dpMidPoint.X + 1
                    dpReturn.Y = dpMidPoint.Y
                Case 2089
                    dpReturn.X = dpMidPoint.X
                    dpReturn.Y = dpMidPoint.Y + 1
            End Select

            Call MirrorSelectedBP(dpMidPoint, dpReturn, False)

            'Zoom to previous zoom window
            gActiveCAD.ZoomPreviousTool()

            gActiveCAD.DeSelectAll()
            gActiveCAD.AbortOperation()

            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = ""

        Catch ex As Exception
            Dim sProcName As String = Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
End Module
