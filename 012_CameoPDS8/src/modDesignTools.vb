Option Explicit On

Module modDesignTools
    ''' <summary>
    ''' Set by GetSlashCount, and holds the count from its last run.
    ''' </summary>
    Dim iSlashCount As Integer

    ''' <summary>
    ''' Rotates the selection about gdpP1 by dPercentVal percent of the angle CalcAngle gives for
    ''' gdpP1, gdpP2, gdpP3. Example: an angle of 20 at 50 percent gives 10, or -10 when
    ''' iRotateDirection is 1. Any other direction value keeps the angle positive.
    ''' </summary>
    Friend Sub DartTransfer(ByRef dPercentVal As Double, ByRef iRotateDirection As Integer)
        Dim dTransferAngle As Double

        Try
            dTransferAngle = CalcAngle(gdpP1, gdpP2, gdpP3)
            ' Taking the magnitude first means the sign comes only from iRotateDirection, whatever
            ' order the points were picked in.
            If dTransferAngle < 0 Then dTransferAngle = -dTransferAngle 'Always set to positive angle first

            dTransferAngle = dTransferAngle * (dPercentVal / 100)
            If iRotateDirection = 1 Then dTransferAngle = -dTransferAngle 'Then adjust to negative angle if needed

            RotateSelectedBP(gdpP1, dTransferAngle)

            gActiveCAD.RedrawTool()

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ThisMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the selection dDistance along one axis: 0 is +Y, 1 is +X, 2 is -Y and 3 is -X. Any
    ''' other value leaves the offset at zero. There is no Try block, so errors reach the caller.
    ''' </summary>
    Friend Sub SlashMove(ByRef dDistance As Double, ByRef iSlashDirection As Integer)
        Dim SlashDistance As Point2d

        If iSlashDirection = 0 Then
            SlashDistance.X = 0
            SlashDistance.Y = dDistance
        ElseIf iSlashDirection = 2 Then
            SlashDistance.X = 0
            SlashDistance.Y = -dDistance
        ElseIf iSlashDirection = 1 Then
            SlashDistance.X = dDistance
            SlashDistance.Y = 0
        ElseIf iSlashDirection = 3 Then
            SlashDistance.X = -dDistance
            SlashDistance.Y = 0
        End If

        ' BasePt is never assigned, so it stays at its default.
        Dim BasePt As Point2d
        MoveSelectedBP(BasePt, SlashDistance)
        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Rotates the selection about gdpP0 by the angle CalcRotationAngle returns for dDistance.
    ''' Direction 1 negates that angle, and any value other than 0 or 1 gives a zero rotation.
    ''' </summary>
    Friend Sub SlashPivot(ByRef dDistance As Double, ByRef iSlashDirection As Integer)

        Dim dSlashDegree As Double = 0

        'calculate slash rotation angle
        If iSlashDirection = 0 Then
            dSlashDegree = CalcRotationAngle(dDistance)
        ElseIf iSlashDirection = 1 Then
            dSlashDegree = CalcRotationAngle(dDistance)
            dSlashDegree = -dSlashDegree
        End If

        'rotate active line bp at the selected point
        RotateSelectedBP(gdpP0, dSlashDegree)
        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Adds a fold-out of width OffsetDist at line glEHandle0 (A), using lines glEHandle1 (B) and
    ''' glEHandle2 (C), which must each share an end with A. Draws one new line from each shared end
    ''' and a line joining their far ends.
    ''' </summary>
    Friend Sub CreateFoldOut(ByVal OffsetDist As Double, iFoldDirection As Integer)
        Dim EA1 As Point2d
        Dim EA2 As Point2d
        Dim EB1 As Point2d
        Dim EB2 As Point2d
        Dim EC1 As Point2d
        Dim EC2 As Point2d
        Dim NewPt1 As Point2d
        Dim NewPt2 As Point2d
        Dim AddPt1 As Point2d
        Dim AddPt2 As Point2d
        Dim dAngle As Double
        Dim ReferPt As Point2d

        Dim lEntKind As Long    'Determines the what type of line is selected

        lEntKind = gActiveCAD.GetKind(glEHandle0)
        ' For an arc the second end is read from point index 2, and for other kinds from index 1.
        If lEntKind = objArcs Then
            Call GetPointBP(glEHandle0, 0, EA1)
            Call GetPointBP(glEHandle0, 2, EA2)
        Else
            Call GetPointBP(glEHandle0, 0, EA1)
            Call GetPointBP(glEHandle0, 1, EA2)
        End If

        lEntKind = gActiveCAD.GetKind(glEHandle1)
        If lEntKind = objArcs Then
            Call GetPointBP(glEHandle1, 0, EB1)
            Call GetPointBP(glEHandle1, 2, EB2)
        Else
            Call GetPointBP(glEHandle1, 0, EB1)
            Call GetPointBP(glEHandle1, 1, EB2)
        End If

        lEntKind = gActiveCAD.GetKind(glEHandle2)
        If lEntKind = objArcs Then
            Call GetPointBP(glEHandle2, 0, EC1)
            Call GetPointBP(glEHandle2, 2, EC2)
        Else
            Call GetPointBP(glEHandle2, 0, EC1)
            Call GetPointBP(glEHandle2, 1, EC2)
        End If

        'Need to round all points down to 3 decimal places to avoid correction error
        EA1.X = Math.Round(EA1.X, 3)
        EA1.Y = Math.Round(EA1.Y, 3)
        EA2.X = Math.Round(EA2.X, 3)
        EA2.Y = Math.Round(EA2.Y, 3)
        EB1.X = Math.Round(EB1.X, 3)
        EB1.Y = Math.Round(EB1.Y, 3)
        EB2.X = Math.Round(EB2.X, 3)
        EB2.Y = Math.Round(EB2.Y, 3)
        EC1.X = Math.Round(EC1.X, 3)
        EC1.Y = Math.Round(EC1.Y, 3)
        EC2.X = Math.Round(EC2.X, 3)
        EC2.Y = Math.Round(EC2.Y, 3)

        ' 0 and 1 run the same code, as do 2 and 3. The first pair measures against a horizontal
        ' reference and the second against a vertical one. Any other value adds nothing.
        Select Case iFoldDirection
            Case 0, 1

                'Move the first line segment if it is selected and set the second line after
                If EB1.X = EA1.X And EB1.Y = EA1.Y Then
                    'Point 1 shares point of line A1
                    Call Locate(EB1, EB2, OffsetDist, NewPt1)
                    ' Branches are tried in the order A1-B1, A2-B2, A2-B1, A1-B2, and only the
                    ' first match runs. NewPt1 is OffsetDist along B from the shared end, and
                    ' ReferPt is OffsetDist toward -X from that end. If B shares no end with A,
                    ' AddPt1 stays at its default.
                    ReferPt.X = EA1.X - OffsetDist : ReferPt.Y = EA1.Y
                    dAngle = CalcAngle(EA1, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA1, AddPt1)
                ElseIf EB2.X = EA2.X And EB2.Y = EA2.Y Then
                    'Point 2 shares point of line A2
                    Call Locate(EB2, EB1, OffsetDist, NewPt1)
                    ReferPt.X = EA2.X - OffsetDist : ReferPt.Y = EA2.Y
                    dAngle = CalcAngle(EA2, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA2, AddPt1)
                ElseIf EB1.X = EA2.X And EB1.Y = EA2.Y Then
                    'Point 1 shares point of line A2
                    Call Locate(EB1, EB2, OffsetDist, NewPt1)
                    ReferPt.X = EA2.X - OffsetDist : ReferPt.Y = EA2.Y
                    dAngle = CalcAngle(EA2, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA2, AddPt1)
                ElseIf EB2.X = EA1.X And EB2.Y = EA1.Y Then
                    'Point 2 shares point of line A1
                    Call Locate(EB2, EB1, OffsetDist, NewPt1)
                    ReferPt.X = EA1.X - OffsetDist : ReferPt.Y = EA1.Y
                    dAngle = CalcAngle(EA1, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA1, AddPt1)
                End If

                'Move the second line segment if it is selected - opposite of first segment
                If EC1.X = EA1.X And EC1.Y = EA1.Y Then
                    'Point 1 shares point of line A1
                    Call Locate(EC1, EC2, OffsetDist, NewPt2)
                    ' ReferPt lies on the +X side here, opposite to the -X side used for B.
                    ReferPt.X = EA1.X + OffsetDist : ReferPt.Y = EA1.Y
                    dAngle = CalcAngle(EA1, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    ' Copying Y from AddPt1 makes the joining line horizontal. This relies on a B
                    ' branch having set AddPt1.
                    AddPt2.Y = AddPt1.Y 'Rectify the argument to match the first argument
                    Call AddLineBP(EA1, AddPt2)
                ElseIf EC2.X = EA2.X And EC2.Y = EA2.Y Then
                    'Point 2 shares point of line A2
                    Call Locate(EC2, EC1, OffsetDist, NewPt2)
                    ReferPt.X = EA2.X + OffsetDist : ReferPt.Y = EA2.Y
                    dAngle = CalcAngle(EA2, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    AddPt2.Y = AddPt1.Y 'Rectify the argument to match the first argument
                    Call AddLineBP(EA2, AddPt2)
                ElseIf EC1.X = EA2.X And EC1.Y = EA2.Y Then
                    'Point 1 shares point of line A2
                    Call Locate(EC1, EC2, OffsetDist, NewPt2)
                    ReferPt.X = EA2.X + OffsetDist : ReferPt.Y = EA2.Y
                    dAngle = CalcAngle(EA2, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    AddPt2.Y = AddPt1.Y 'Rectify the argument to match the first argument
                    Call AddLineBP(EA2, AddPt2)
                ElseIf EC2.X = EA1.X And EC2.Y = EA1.Y Then
                    'Point 2 shares point of line A1
                    Call Locate(EC2, EC1, OffsetDist, NewPt2)
                    ReferPt.X = EA1.X + OffsetDist : ReferPt.Y = EA1.Y
                    dAngle = CalcAngle(EA1, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    AddPt2.Y = AddPt1.Y 'Rectify the argument to match the first argument
                    Call AddLineBP(EA1, AddPt2)
                End If

                ' Joins the ends of the two new lines. It is added even when no branch matched.
                Call AddLineBP(AddPt1, AddPt2)

            Case 2, 3

                'Move the first line segment if it is selected and set the second line after
                If EB1.X = EA1.X And EB1.Y = EA1.Y Then
                    'Point 1 shares point of line A1
                    Call Locate(EB1, EB2, OffsetDist, NewPt1)
                    ' Same steps as above, with ReferPt offset in Y: -Y for B here and +Y for C
                    ' below.
                    ReferPt.X = EA1.X : ReferPt.Y = EA1.Y - OffsetDist
                    dAngle = CalcAngle(EA1, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA1, AddPt1)
                ElseIf EB2.X = EA2.X And EB2.Y = EA2.Y Then
                    'Point 2 shares point of line A2
                    Call Locate(EB2, EB1, OffsetDist, NewPt1)
                    ReferPt.X = EA2.X : ReferPt.Y = EA2.Y - OffsetDist
                    dAngle = CalcAngle(EA2, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA2, AddPt1)
                ElseIf EB1.X = EA2.X And EB1.Y = EA2.Y Then
                    'Point 1 shares point of line A2
                    Call Locate(EB1, EB2, OffsetDist, NewPt1)
                    ReferPt.X = EA2.X : ReferPt.Y = EA2.Y - OffsetDist
                    dAngle = CalcAngle(EA2, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA2, AddPt1)
                ElseIf EB2.X = EA1.X And EB2.Y = EA1.Y Then
                    'Point 2 shares point of line A1
                    Call Locate(EB2, EB1, OffsetDist, NewPt1)
                    ReferPt.X = EA1.X : ReferPt.Y = EA1.Y - OffsetDist
                    dAngle = CalcAngle(EA1, NewPt1, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt1, OffsetDist, dAngle * 2, AddPt1)  'Calc the correct rotational artgument
                    Call AddLineBP(EA1, AddPt1)
                End If

                'Move the second line segment if it is selected - opposite of first segment
                If EC1.X = EA1.X And EC1.Y = EA1.Y Then
                    'Point 1 shares point of line A1
                    Call Locate(EC1, EC2, OffsetDist, NewPt2)
                    ReferPt.X = EA1.X : ReferPt.Y = EA1.Y + OffsetDist
                    dAngle = CalcAngle(EA1, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    ' Copying X from AddPt1 makes the joining line vertical.
                    AddPt2.X = AddPt1.X 'Rectify the argument to match the first argument
                    Call AddLineBP(EA1, AddPt2)
                ElseIf EC2.X = EA2.X And EC2.Y = EA2.Y Then
                    'Point 2 shares point of line A2
                    Call Locate(EC2, EC1, OffsetDist, NewPt2)
                    ReferPt.X = EA2.X : ReferPt.Y = EA2.Y + OffsetDist
                    dAngle = CalcAngle(EA2, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    AddPt2.X = AddPt1.X 'Rectify the argument to match the first argument
                    Call AddLineBP(EA2, AddPt2)
                ElseIf EC1.X = EA2.X And EC1.Y = EA2.Y Then
                    'Point 1 shares point of line A2
                    Call Locate(EC1, EC2, OffsetDist, NewPt2)
                    ReferPt.X = EA2.X : ReferPt.Y = EA2.Y + OffsetDist
                    dAngle = CalcAngle(EA2, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA2, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    AddPt2.X = AddPt1.X 'Rectify the argument to match the first argument
                    Call AddLineBP(EA2, AddPt2)
                ElseIf EC2.X = EA1.X And EC2.Y = EA1.Y Then
                    'Point 2 shares point of line A1
                    Call Locate(EC2, EC1, OffsetDist, NewPt2)
                    ReferPt.X = EA1.X : ReferPt.Y = EA1.Y + OffsetDist
                    dAngle = CalcAngle(EA1, NewPt2, ReferPt)  'Calc the angle between line and reference axis
                    Call LinePt(EA1, NewPt2, OffsetDist, dAngle * 2, AddPt2)  'Calc the correct rotational artgument
                    AddPt2.X = AddPt1.X 'Rectify the argument to match the first argument
                    Call AddLineBP(EA1, AddPt2)
                End If

                Call AddLineBP(AddPt1, AddPt2)

        End Select

        gActiveCAD.RedrawTool()

    End Sub

    ''' <summary>
    ''' Counts the selected entities into iSlashCount and stores their handles in gTempEHandles.
    ''' </summary>
    Friend Sub GetSlashCount()
        Dim pGetId As Long

        iSlashCount = 0

        Try
            'Determine how many lines are selected
            Dim bResult As Boolean
            bResult = gActiveCAD.First(pGetId)
            ' Only the FirstSelected result drives the loop, because it overwrites the First
            ' result.
            bResult = gActiveCAD.FirstSelected(pGetId)
            Do While bResult
                iSlashCount = iSlashCount + 1
                bResult = gActiveCAD.NextSelected(pGetId)
            Loop

            'Resize Array to hold all the Slashed Entities
            ReDim gTempEHandles(iSlashCount)

            'Fill Array with ID's of the Entities that have been calculated
            If gActiveCAD.FirstSelected(pGetId) Then
                ' The ReDim with upper bound iSlashCount clears the array and gives iSlashCount +
                ' 1 slots, so the last slot stays empty. With nothing selected the array keeps one
                ' empty slot. The count from the first pass sets the loop length.
                For ctr = 0 To iSlashCount - 1
                    ' The handle stored comes from GetCurrentEntity after each selection step, not
                    ' from pGetId.
                    gActiveCAD.GetCurrentEntity(gTempEHandles(ctr))
                    gActiveCAD.NextSelected(pGetId)
                Next
            End If

        Catch ex As Exception
            Dim ThisMethod As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(ThisMethod, ex)
        End Try
    End Sub

End Module
