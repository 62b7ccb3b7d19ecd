Option Explicit On
Imports Microsoft.VisualBasic.ControlChars
Module modDartTools
    Dim sMsg As String

    ''' <summary>
    ''' Rebuilds a dart from the picked points gdpP0 to gdpP3. Erases the entity glEHandle0 and
    ''' draws three legs meeting at the intersection AIPt.
    ''' </summary>
    Friend Sub TrueDart()

        Dim AIPt As Point2d
        Dim MidPt As Point2d
        Dim pGetId As Long = -1

        Try
            'sets a mid point on the facing side of the dart
            Call LocateMid(gdpP1, gdpP3, MidPt)
            'constructs a line to the correct point for intersection
            Call FindInt(gdpP1, gdpP0, gdpP2, MidPt, AIPt)

            gActiveCAD.SetErased(glEHandle0, True)

            'construct the dart lines
            Call AddLineBP(gdpP1, AIPt)
            Call AddLineBP(gdpP3, AIPt)
            Call AddLineBP(gdpP2, AIPt)

            ' Last returns the newest entity, so only the leg from gdpP2 gets layer 40 and
            ' colDartLeg. The other two legs keep the current defaults.
            If gActiveCAD.Last(pGetId) Then 'Set to current entity
                gActiveCAD.SetCurrentEntity(pGetId)
                gActiveCAD.SetLayer(pGetId, 40)
                gActiveCAD.SetColor(pGetId, colDartLeg)
            End If

            gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            'reset the tool variables
            glPrevUserTool = glCurrUserTool
            ' Clearing the current tool ends it, and the old value stays in glPrevUserTool.
            glCurrUserTool = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the dart apex dDistance along glEHandle0 from the facing point gdpP3, then redraws the
    ''' backing line and both legs to the new apex.
    ''' </summary>
    Friend Sub MoveDartPoint(ByRef dDistance As Double)

        Dim A As Point2d
        Dim B As Point2d
        Dim C As Point2d
        Dim D As Point2d
        Dim E As Point2d
        Dim I As Point2d
        Dim K As Point2d
        Dim N As Point2d
        Dim O As Point2d

        Try
            'find out where dart facing point is, use that as a constant
            A.X = gdpP3.X : A.Y = gdpP3.Y

            'backing side points are found
            Call GetPointBP(glEHandle0, 0, N)
            Call GetPointBP(glEHandle0, 1, O)

            'leg #1 points
            Call GetPointBP(glEHandle1, 0, D)
            Call GetPointBP(glEHandle1, 1, E)

            'leg #2 points
            Call GetPointBP(glEHandle2, 0, I)
            Call GetPointBP(glEHandle2, 1, K)

            'determine which side of the dart moves
            'check first point
            If N.X = A.X And N.Y = A.Y Then
                C.X = O.X : C.Y = O.Y
            ElseIf O.X = A.X And O.Y = A.Y Then
                C.X = N.X : C.Y = N.Y
            Else
                ' Neither end of glEHandle0 equals gdpP3 exactly (no tolerance), so warn and leave
                ' the drawing unchanged.
                sMsg = My.Resources.str806
                Call CustomBox(sMsg, MsgBoxOk)
                Exit Sub
            End If

            'move the line and apex dart point
            Call LocatePt(glEHandle0, A, dDistance, B) 'the moved point calc
            ' D, E, I, K and the backing ends were read before erasing, and the erase comes before
            ' the adds so the new lines replace the old ones.
            gActiveCAD.SetErased(glEHandle0, True)
            gActiveCAD.SetErased(glEHandle1, True)
            gActiveCAD.SetErased(glEHandle2, True)
            ' Handle -1 sets the defaults for lines added next, so all three new lines get layer
            ' 40 and colDartLeg until the reset below.
            gActiveCAD.SetLayer(-1, 40) 'Sets the layer for the next line
            gActiveCAD.SetColor(-1, colDartLeg)
            Call AddLineBP(C, B)

            'start new dart sides
            If D.X = A.X And D.Y = A.Y Then
                ' The leg end that is not the facing point A is kept. If D is not A, D is kept
                ' without checking E.
                C.X = E.X : C.Y = E.Y
            Else
                C.X = D.X : C.Y = D.Y
            End If
            Call AddLineBP(C, B)
            If I.X = A.X And I.Y = A.Y Then
                C.X = K.X : C.Y = K.Y
            Else
                C.X = I.X : C.Y = I.Y
            End If
            Call AddLineBP(C, B)

            'set tool variables to revert to previous status
            Dim x As Boolean = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            ' An exception before this point leaves layer 40 and colDartLeg as the defaults.
            gActiveCAD.SetLayer(-1, Obj.Layer) 'set to standard layer
            gActiveCAD.SetColor(-1, Obj.Color) 'set to standard color
            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Like TrueDart, but for a pleat. Takes the midpoints of gdpP1-gdpP3 and gdpP2-gdpP4 and draws
    ''' three lines to AIPt with the current layer and colour.
    ''' </summary>
    Friend Sub TruePleats()
        Dim AIPt As Point2d
        Dim MidPt1 As Point2d
        Dim MidPt2 As Point2d

        Try
            'sets mid points for both sides of the pleat
            Call LocateMid(gdpP1, gdpP3, MidPt1)
            Call LocateMid(gdpP2, gdpP4, MidPt2)
            Call FindInt(gdpP1, gdpP0, MidPt2, MidPt1, AIPt)

            'constructs the pleat lines from intersection point
            gActiveCAD.SetErased(glEHandle0, True)

            Call AddLineBP(MidPt2, AIPt)
            Call AddLineBP(gdpP1, AIPt)
            Call AddLineBP(gdpP3, AIPt)

            'reset the tool variables
            Dim x As Boolean = gActiveCAD.DeSelectAll()
            gActiveCAD.RedrawTool()

            glPrevUserTool = glCurrUserTool
            glCurrUserTool = 0
            lblCmd.Text = String.Empty

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(ThisMethod, ex)
        End Try
    End Sub
End Module
