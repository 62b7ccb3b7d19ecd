' Grades pattern pieces by copying each selected CAD entity with its base points shifted by
' offsets from grade rules stored in the styles database. StartCGRGrade walks the pieces and, for
' each one, calls SelectPieces and then GradeCGRPattern. GradeCGRPattern reads the handles in
' glTempHandle, looks up the rule numbers kept in each entity's extended data slots 1 to 3 through
' GetRule1, GetRule2 and GetRule3, and draws a shifted copy. Those lookups hand their results back
' through module-level arrays, so each GetRule call must come before the point it moves is offset.
' Each copy is stamped with a piece code, which ShowGradeRules later uses to label that piece's
' entities with their rule numbers.
Imports System.Data.SqlServerCe
Module modGradeCGRStyles
    ''' <summary>
    ''' Created once, when the module is first used, from whatever gsStylesData holds at that
    ''' moment; later changes to gsStylesData don't reach it. Each da.Fill opens and closes it
    ''' around its query.
    ''' </summary>
    Private ReadOnly Conn As New SqlCeConnection(gsStylesData)
    ''' <summary>
    ''' Offset buffers for an entity's first, second and third base point, filled by GetRule1,
    ''' GetRule2 and GetRule3 in drawing units. Only element 0 is written and read.
    ''' </summary>
    Private ReadOnly XCoor1(20) As Double
    Private ReadOnly YCoor1(20) As Double
    Private ReadOnly XCoor2(20) As Double
    Private ReadOnly YCoor2(20) As Double
    Private ReadOnly XCoor3(20) As Double
    Private ReadOnly YCoor3(20) As Double

    ''' <summary>
    ''' Grades every piece of udtPatterns in turn, then clears the selection on frmAlter's CAD
    ''' control. giPieceCounter is not reset here, so piece codes continue from whatever value it
    ''' held on entry.
    ''' </summary>
    Friend Sub StartCGRGrade()
        'A routine to loop through the grading design ( tagged pattern pieces and grade rules
        'a similar procedure is needed for alteration grading which needs to be done after this
        'subroutine is called and could call graderules at the appropriate time
        'Depending on number of different pattern pieces call graderules for each one


        Dim intPieceNum As Integer

        ' One pass per piece. The loop index itself is unused; the current piece is tracked
        ' through giPieceCounter.
        For intPieceNum = 0 To udtPatterns.NumPieces - 1
            SelectPieces()
            GradeCGRPattern()    'Grades all base points in a specific pattern to new base
            ' Advanced after grading, so a piece's copies carry the code from the value before the
            ' increment; for example, the first piece, at counter 0, gets code 10.
            giPieceCounter = giPieceCounter + 1
            giNumPoints = 0
        Next

        'Finished grading, do some cleanup
        frmAlter.CAD1.DeSelectAll()

    End Sub
    ''' <summary>
    ''' Loads the offsets for an entity's first base point. It reads the rule number from extended
    ''' data slot 1 and selects the MTFClients rows with that rule and the current chart name. Each
    ''' row's Coordinate, divided by udtGlobal.dUnits, goes into XCoor1 or YCoor1 according to its
    ''' XY column. The arrays are cleared first, so nothing from the previous entity carries over.
    ''' </summary>
    Private Sub GetRule1(ByVal EHandle As Long)
        Dim i As Integer, n As Integer
        Dim RuleNo As Integer
        Dim sSQL As String
        Dim dt As New DataTable

        Dim dr As DataRow
        Dim bEof As Boolean = False
        Array.Clear(XCoor1, 0, XCoor1.Length)
        Array.Clear(YCoor1, 0, YCoor1.Length)
        RuleNo = gActiveCAD.GetXData(EHandle, 1)
        Try
            'Building the query to get the grade rule coordinates for the chart
            sSQL = "SELECT * FROM MTFClients WHERE Rules = " & RuleNo & " and Name = @Name"
            'Opening Data Connection to Database
            Dim da As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, Conn)
            ' Only the chart name is bound as a parameter; the rule number is an integer
            ' concatenated into the SQL text above.
            da.SelectCommand.Parameters.AddWithValue("@Name", udtMeas.ChartName)
            'Fill the DataAdapter and run the query
            da.Fill(dt)

            ' With no matching rows the offsets stay 0. With several X
            ' or Y rows each writes the same element and the last one wins.
            For Each dr In dt.Rows
                'Determining if the value is an X or a Y coordinate
                dr = dt.Rows(n)
                ' Rows whose XY is neither X nor Y are skipped, and a null XY makes CStr throw
                ' into the Catch. For example, a Coordinate of 10 with dUnits 2 stores 5.
                If CStr(dr("XY")) = "X" Then
                    'Fill the correct array with the coordinate 
                    XCoor1(i) = (dr("Coordinate") / udtGlobal.dUnits)
                ElseIf CStr(dr("XY")) = "Y" Then
                    'Fill the correct array with the coordinate 
                    YCoor1(i) = (dr("Coordinate") / udtGlobal.dUnits)
                End If
                'Increment Counters
                n = n + 1
            Next         'Record Counter
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        Finally
            ' Runs on success and failure alike. After an exception, the arrays keep only the rows
            ' stored before it, with zeros elsewhere.
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup as GetRule1, but for the second base point: the rule comes from slot 2 and the
    ''' results go to XCoor2 and YCoor2.
    ''' </summary>
    Private Sub GetRule2(ByVal EHandle As Long)
        Dim i As Integer, n As Integer
        Dim RuleNo As Integer
        Dim sSQL As String
        Dim dt As New DataTable
        Array.Clear(XCoor2, 0, XCoor2.Length)
        Array.Clear(YCoor2, 0, YCoor2.Length)
        RuleNo = gActiveCAD.GetXData(EHandle, 2)
        Try
            'Building the query to get the grade rule coordinates for the chart
            sSQL = "SELECT * FROM MTFClients WHERE Rules = " & RuleNo & " and Name = @Name"
            'Opening Data Connection to Database
            Dim da As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, Conn)
            da.SelectCommand.Parameters.AddWithValue("@Name", udtMeas.ChartName)
            'Fill the DataAdapter and run the query
            da.Fill(dt)
            Dim dr As DataRow

            For Each dr In dt.Rows
                'Determining if the value is an X or a Y coordinate
                dr = dt.Rows(n)
                If CStr(dr("XY")) = "X" Then
                    'Fill the correct array with the coordinate 
                    XCoor2(i) = (dr("Coordinate") / udtGlobal.dUnits)
                ElseIf CStr(dr("XY")) = "Y" Then
                    'Fill the correct array with the coordinate 
                    YCoor2(i) = (dr("Coordinate") / udtGlobal.dUnits)
                End If
                'Increment Counters
                n = n + 1
            Next         'Record Counter
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Same lookup for the third base point, which only arcs (kind 8) use: the rule comes from slot
    ''' 3 and the results go to XCoor3 and YCoor3.
    ''' </summary>
    Private Sub GetRule3(ByVal EHandle As Long)
        Dim i As Integer, n As Integer
        Dim RuleNo As Integer
        Dim sSQL As String
        Dim dt As New DataTable
        Array.Clear(XCoor3, 0, XCoor3.Length)
        Array.Clear(YCoor3, 0, YCoor3.Length)
        RuleNo = gActiveCAD.GetXData(EHandle, 3)
        Try
            'Building the query to get the grade rule coordinates for the chart
            sSQL = "SELECT * FROM MTFClients WHERE Rules = " & RuleNo & " and Name = @Name"
            'Opening Data Connection to Database
            Dim da As SqlCeDataAdapter = New SqlCeDataAdapter(sSQL, Conn)
            da.SelectCommand.Parameters.AddWithValue("@Name", udtMeas.ChartName)
            'Fill the DataAdapter and run the query
            da.Fill(dt)
            Dim dr As DataRow

            For Each dr In dt.Rows
                'Determining if the value is an X or a Y coordinate
                dr = dt.Rows(n)
                If CStr(dr("XY")) = "X" Then
                    'Fill the correct array with the coordinate 
                    XCoor3(i) = (dr("Coordinate") / udtGlobal.dUnits)
                ElseIf CStr(dr("XY")) = "Y" Then
                    'Fill the correct array with the coordinate 
                    YCoor3(i) = (dr("Coordinate") / udtGlobal.dUnits)
                End If
                'Increment Counters
                n = n + 1
            Next         'Record Counter
        Catch ex As Exception
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()
            GeneralError(sProcName, ex)
        Finally
            dt.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Redraws each entity in glTempHandle as a new entity moved by its grade-rule offsets. It
    ''' copies layer, colour and line type from the source, then stamps the copy's extended data
    ''' slot 0 with the piece code. An error anywhere stops the remaining entities and is reported
    ''' through GeneralError.
    ''' </summary>
    Friend Sub GradeCGRPattern()
        Dim lKind As Long
        Dim i As Integer
        Dim iEntity As Integer
        Dim iPieceCode As Integer
        Dim vPoint As Point2d
        Dim vPoint1 As Point2d
        Dim bRet As Boolean
        Dim vArc1 As Point2d
        Dim vArc2 As Point2d
        Dim vArc3 As Point2d
        Dim lColor As Color
        Dim lRed, lGreen, lBlue As Long
        Dim ltype As Long
        Dim lHandle As Long
        Dim lEHandle As Long
        Dim lPieceNum As Long
        Dim lSpotColor As Long
        Dim lLayer As Long
        Dim sText As String
        Dim Angle As Double
        Dim Height As Double
        Dim sFont As String
        Dim nJust As Short
        Dim szName As String
        Dim lAngle As Double
        Try
            ' Bounds the loop below, so glTempHandle must hold at least this many handles.
            giEntityCount = GetCGRCounter()     'Calculate Number of Entities to Measure!

            ' Uses handle -1, the same form used below to set layer, colour and line type just
            ' before each Add call.
            gActiveCAD.SetLineWidth(-1, glEWidth)
            For iEntity = 0 To giEntityCount - 1

                lEHandle = glTempHandle(iEntity)
                If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)
                ' Overwritten with the new piece code before anything is stored, so the source's
                ' slot 0 value never reaches the copy.
                lSpotColor = gActiveCAD.GetXData(lEHandle, 0)
                lKind = gActiveCAD.GetKind(lEHandle)
                lLayer = gActiveCAD.GetLayer(lEHandle)
                gActiveCAD.GetColorRGB(lEHandle, lRed, lGreen, lBlue)
                lColor = Color.FromArgb(CInt(lRed), CInt(lGreen), CInt(lBlue))
                ltype = gActiveCAD.GetLineType(lEHandle)
                lPieceNum = gActiveCAD.GetXData(lEHandle, 5)
                ' Zeroed per entity, so a kind that fills fewer points doesn't reuse coordinates
                ' from the previous entity.
                vPoint.x = 0
                vPoint.y = 0
                vPoint1.x = 0
                vPoint1.y = 0
                vArc1.x = 0
                vArc1.y = 0
                ' Two-point entities drawn with AddLineBP: point 0 takes the slot 1 rule and point
                ' 1 the slot 2 rule. For example, base (10, 5) with offsets X 0.5 and Y -0.25
                ' becomes (10.5, 4.75).
                If lKind = 1 Then
                    GetRule1(lEHandle)
                    GetPointBP(lEHandle, 0, vPoint)
                    GetRule2(lEHandle)
                    GetPointBP(lEHandle, 1, vPoint1)

                    ' i keeps its default 0, the element the GetRule routines fill.
                    vPoint.x = vPoint.x + XCoor1(i)
                    vPoint.y = vPoint.y + YCoor1(i)
                    vPoint1.x = vPoint1.x + XCoor2(i)
                    vPoint1.y = vPoint1.y + YCoor2(i)
                    gActiveCAD.SetLayer(-1, lLayer)
                    gActiveCAD.SetColor(-1, lColor)
                    gActiveCAD.SetLineType(-1, ltype)
                    AddLineBP(vPoint, vPoint1)

                    ' Last puts the handle of the most recently added entity into lEHandle, so the
                    ' stamp below lands on the copy.
                    bRet = gActiveCAD.Last(lEHandle)
                    If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)

                    ' The next line is string concatenation, not addition: the code's digits are
                    ' followed by 43 and converted back to a number. Counter 0 gives 1043 and
                    ' counter 5 gives 1543; ShowGradeRules reads the first two digits back as the
                    ' piece code.
                    iPieceCode = giPieceCounter + 10
                    lSpotColor = iPieceCode & 43
                    ' Each step after Last runs only if the previous one succeeded.
                    If bRet Then bRet = gActiveCAD.SetXData(lEHandle, 0, lSpotColor)
                ElseIf lKind = 8 Then

                    ' Three-point entities drawn with AddArcBP, each point shifted by its own rule
                    ' from slots 1, 2 and 3.
                    GetRule1(lEHandle)
                    GetPointBP(lEHandle, 0, vPoint)
                    GetRule2(lEHandle)
                    GetPointBP(lEHandle, 1, vPoint1)
                    GetRule3(lEHandle)
                    GetPointBP(lEHandle, 2, vArc1)

                    vPoint.x = vPoint.x + XCoor1(i)
                    vPoint.y = vPoint.y + YCoor1(i)
                    vPoint1.x = vPoint1.x + XCoor2(i)
                    vPoint1.y = vPoint1.y + YCoor2(i)
                    vArc1.x = vArc1.x + XCoor3(i)
                    vArc1.y = vArc1.y + YCoor3(i)

                    gActiveCAD.SetLayer(-1, lLayer)
                    gActiveCAD.SetColor(-1, lColor)
                    gActiveCAD.SetLineType(-1, ltype)

                    AddArcBP(vPoint, vPoint1, vArc1)

                    bRet = gActiveCAD.Last(lEHandle)
                    If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)

                    iPieceCode = giPieceCounter + 10
                    lSpotColor = iPieceCode & 43
                    If bRet Then bRet = gActiveCAD.SetXData(lEHandle, 0, lSpotColor)

                ElseIf lKind = 3 Then

                    ' Two-point entities drawn with AddCircleBP, graded the same way as lines.
                    GetRule1(lEHandle)
                    GetPointBP(lEHandle, 0, vPoint)
                    GetRule2(lEHandle)
                    GetPointBP(lEHandle, 1, vPoint1)

                    vPoint.x = vPoint.x + XCoor1(i)
                    vPoint.y = vPoint.y + YCoor1(i)
                    vPoint1.x = vPoint1.x + XCoor2(i)
                    vPoint1.y = vPoint1.y + YCoor2(i)
                    gActiveCAD.SetLayer(-1, lLayer)
                    gActiveCAD.SetColor(-1, lColor)
                    gActiveCAD.SetLineType(-1, ltype)

                    AddCircleBP(vPoint, vPoint1)

                    bRet = gActiveCAD.Last(lEHandle)
                    If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)

                    iPieceCode = giPieceCounter + 10
                    lSpotColor = iPieceCode & 43
                    If bRet Then bRet = gActiveCAD.SetXData(lEHandle, 0, lSpotColor)

                ElseIf lKind = 2 Then
                    ' Single-point entities: one rule, with layer and colour copied but no line
                    ' type.
                    GetRule1(lEHandle)
                    GetPointBP(lEHandle, 0, vPoint)

                    vPoint.x = vPoint.x + XCoor1(i)
                    vPoint.y = vPoint.y + YCoor1(i)
                    gActiveCAD.SetLayer(-1, lLayer)
                    gActiveCAD.SetColor(-1, lColor)
                    AddPointBP(vPoint)

                    bRet = gActiveCAD.Last(lEHandle)
                    If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)

                    iPieceCode = giPieceCounter + 10
                    lSpotColor = iPieceCode & 43
                    If bRet Then bRet = gActiveCAD.SetXData(lEHandle, 0, lSpotColor)

                ElseIf lKind = 7 Then
                    ' Text is copied without any offset, keeping its angle, font, height and
                    ' justification, and always drawn in black rather than its original colour.
                    GetPointBP(lEHandle, 0, vPoint)
                    Angle = gActiveCAD.GetTextAngle(lEHandle)
                    sFont = gActiveCAD.GetTextFont(lEHandle)
                    Height = gActiveCAD.GetTextHeight(lEHandle)
                    nJust = gActiveCAD.GetTextJustification(lEHandle)
                    sText = gActiveCAD.GetTextString(lEHandle)
                    gActiveCAD.SetTextAngle(-1, Angle)
                    gActiveCAD.SetTextFont(-1, sFont)
                    gActiveCAD.SetTextHeight(-1, Height)
                    gActiveCAD.SetTextJustification(-1, nJust)
                    vPoint.x = vPoint.x
                    vPoint.y = vPoint.y
                    lColor = Color.Black
                    gActiveCAD.SetLayer(-1, lLayer)
                    gActiveCAD.SetColor(-1, lColor)
                    AddTextBP(vPoint, sText)

                    bRet = gActiveCAD.Last(lEHandle)
                    If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)

                    iPieceCode = giPieceCounter + 10
                    lSpotColor = iPieceCode & 43
                    If bRet Then bRet = gActiveCAD.SetXData(lEHandle, 0, lSpotColor)
                ElseIf lKind = 14 Then
                    ' Symbols are moved by the slot 1 rule. AddSymbolBP receives only the name and
                    ' point, so the source angle is applied to the inserted copy afterwards.
                    GetRule1(lEHandle)
                    GetPointBP(lEHandle, 0, vPoint)
                    vPoint.x = vPoint.x + XCoor1(i)
                    vPoint.y = vPoint.y + YCoor1(i)
                    szName = gActiveCAD.GetSymbolName(lEHandle)
                    lAngle = gActiveCAD.GetSymAngle(lEHandle)
                    gActiveCAD.SetLayer(-1, lLayer)
                    AddSymbolBP(szName, vPoint)
                    bRet = gActiveCAD.Last(lEHandle)
                    If bRet Then bRet = gActiveCAD.SetCurrentEntity(lEHandle)
                    ' Not guarded by bRet, so this result alone decides whether the stamp below is
                    ' written.
                    bRet = gActiveCAD.SetSymAngle(lEHandle, lAngle)
                    iPieceCode = giPieceCounter + 10
                    lSpotColor = iPieceCode & 43
                    If bRet Then bRet = gActiveCAD.SetXData(lEHandle, 0, lSpotColor)
                End If
            Next iEntity
            ' Afterwards the current layer goes back to 1 and the view zooms to all entities.
            gActiveCAD.SetLayer(-1, 1)
            gActiveCAD.ZoomAllTool()

        Catch ex As Exception
            '*********************************************************************************************

            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod.Name()

            '*********************************************************************************************
            GeneralError(sProcName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Labels every entity stamped with piece codes 10 to giPieceCounter + 9 by writing its rule
    ''' numbers as text at its base points, on layer 47. Each piece makes a full First-to-Next pass
    ''' over all entities, so the work grows with pieces times entities. The layer is left at 47
    ''' afterwards.
    ''' </summary>
    Friend Sub ShowGradeRules()
        'This is a subroutine to view the graderules on a pattern that has been graded. For checking
        'purposes for compatible rules being assigned to a piece etc. Should be temporary or used to
        'verify rules before grading.

        Dim lEHandle As Long
        Dim BaseCoor1 As Point2d
        Dim BaseCoor2 As Point2d
        Dim BaseCoor3 As Point2d
        Dim bRet As Boolean
        Dim Rule1 As Long
        Dim Rule2 As Long
        Dim Rule3 As Long
        Dim lKind As Long
        Dim i As Integer
        Dim iPiece As Integer
        Dim lSpotColor As Long
        Dim iCode As Integer

        gActiveCAD.SetLayer(-1, 47)

        For iPiece = 0 To giPieceCounter - 1
            bRet = gActiveCAD.First(lEHandle)
            While bRet = True
                lSpotColor = gActiveCAD.GetXData(lEHandle, 0)
                ' Takes the first two characters of the stamped number; for example, 1543 gives
                ' 15, which matches iPiece 5.
                iCode = Mid(lSpotColor, 1, 2)
                If iCode = iPiece + 10 Then
                    lKind = gActiveCAD.GetKind(lEHandle)
                    Select Case lKind
                        ' Lines and circles carry two rules, arcs three, and points and symbols
                        ' one; text entities get no labels.
                        Case 1, 3
                            GetPointBP(lEHandle, 0, BaseCoor1)
                            GetPointBP(lEHandle, 1, BaseCoor2)
                            Rule1 = gActiveCAD.GetXData(lEHandle, 1)
                            Rule2 = gActiveCAD.GetXData(lEHandle, 2)
                            AddTextBP(BaseCoor1, CStr(Rule1))
                            AddTextBP(BaseCoor2, CStr(Rule2))
                        Case 8
                            GetPointBP(lEHandle, 0, BaseCoor1)
                            GetPointBP(lEHandle, 1, BaseCoor2)
                            GetPointBP(lEHandle, 2, BaseCoor3)
                            Rule1 = gActiveCAD.GetXData(lEHandle, 1)
                            Rule2 = gActiveCAD.GetXData(lEHandle, 2)
                            Rule3 = gActiveCAD.GetXData(lEHandle, 3)
                            AddTextBP(BaseCoor1, CStr(Rule1))
                            AddTextBP(BaseCoor2, CStr(Rule2))
                            AddTextBP(BaseCoor3, CStr(Rule3))
                        Case 2, 14
                            GetPointBP(lEHandle, 0, BaseCoor1)
                            Rule1 = gActiveCAD.GetXData(lEHandle, 1)
                            AddTextBP(BaseCoor1, CStr(Rule1))
                    End Select
                End If
                bRet = gActiveCAD.Next(lEHandle)
            End While
        Next iPiece
    End Sub
End Module
