''' <summary>
''' Flips the current selection in place about a line through the middle of the view zoomed to that
''' selection. It then restores the previous zoom, clears the selection and resets the active tool
''' so the command ends. The tool code picks the mirror line: 2083 gives a horizontal line through
''' the center and 2089 a vertical one.
''' </summary>
Module modRotateTools

  Friend Sub FlipSelected()
    Try
      '************************************************************************************************
      'PURPOSE:Flip selected object(s)
      'NOTES: Used for Grading, PDS & Layouts
      '************************************************************************************************
      Dim ulMirrorPt As Point2d
      Dim ulMirrorPt2 As Point2d
      'Get Current Zoom
      gActiveCAD.ZoomSelectedTool()
      GetCurrentZoomBP(ulMirrorPt, ulMirrorPt2)
      '1. Find Center point
      Dim udtCenterPoint As Point2d
      ' This is the midpoint of the two view corners, so for corners (2,4) and (10,8) the center
      ' is (6,6).
      udtCenterPoint.X = ulMirrorPt.X + ((ulMirrorPt2.X - ulMirrorPt.X) / 2)
      udtCenterPoint.Y = ulMirrorPt.Y + ((ulMirrorPt2.Y - ulMirrorPt.Y) / 2)
      Dim udtMirrorEnd As Point2d 'second point of mirror line
      Select Case glCurrUserTool
        Case 2083
          ' The end point lies one unit from the center, so only the line's direction matters, not
          ' its length.
          udtMirrorEnd.X = udtCenterPoint.X + 1
          udtMirrorEnd.Y = udtCenterPoint.Y
        Case 2089
          udtMirrorEnd.X = udtCenterPoint.X
          udtMirrorEnd.Y = udtCenterPoint.Y + 1
      End Select

      MirrorSelectedBP(udtCenterPoint, udtMirrorEnd, False)
      gActiveCAD.ZoomPreviousTool()
      gActiveCAD.DeSelectAll()
      gActiveCAD.AbortOperation()

      glPrevUserTool = glCurrUserTool
      glCurrUserTool = 0
      lblCmd.Text = String.Empty

    Catch ex As Exception
      Dim strEr As String
      strEr = System.Reflection.MethodBase.GetCurrentMethod.Name()
      GeneralError(strEr, ex)
      Return
    End Try
  End Sub



End Module
