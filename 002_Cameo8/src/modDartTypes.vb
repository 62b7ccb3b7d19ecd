' Stores the per-piece dart settings of the current pattern in the Styles row chosen by
' udtStyle.StyleNum and udtGlobal.BodyType, in the SQL CE database at gsStylesData. Each dart
' column holds one integer per piece as text, with every value followed by a comma, so values 2, 0
' and 1 are stored as "2,0,1,". UpdateDartTypesRecord writes the udtPatterns arrays in that form,
' LoadDartTypesRecord parses them back, and RemoveDartTypesFromArray rewrites them without one
' deleted piece. The piece counts in udtPatterns.NumPieces or giPrevPieceNum must be set before
' calling, and every failure goes to GeneralError instead of reaching the caller.
Imports System.Reflection
Imports System.Data.SqlServerCe

Module modDartTypes

    ''' <summary>
    ''' Returns True when the Styles row matching the current style and body type holds a NumDarts
    ''' value, and False when that value is null, none matches or the query throws.
    ''' </summary>
    Friend Function CheckForDartTypes() As Boolean

        ' The adapter's Fill opens this connection and closes it again by itself, so it is never
        ' opened here.
        Dim cn As New SqlCeConnection(gsStylesData)

        Dim qryString As String
        Dim ds As New DataTable

        Try

            qryString = "SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            Dim da As New SqlCeDataAdapter(qryString, cn)
            ' A Nothing StyleNum is sent as an empty string so the parameter always carries a
            ' value; every routine in this module selects the row by this same key pair.
            da.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.Fill(ds)

            If ds.Rows.Count = 0 Then Exit Function
            ' This tests the first matching row's value, so a null NumDarts keeps the result False.
            If Not DBNull.Value.Equals(ds.Rows(0)("NumDarts")) Then CheckForDartTypes = True

        Catch ex As Exception
            ' The method name comes from reflection, so GeneralError reports the right routine
            ' without a hard-coded string.
            Dim methodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        Finally
            ' Only the table needs disposing here, since Fill has already returned the connection
            ' to its closed state.
            ds.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Writes each udtPatterns dart array to its Styles column, one UPDATE per column, through a
    ''' single command whose key parameters are bound once. Elements 0 to NumPieces - 1 are written,
    ''' so every array must hold at least NumPieces entries; with NumPieces 0 each column is set to
    ''' an empty string.
    ''' </summary>
    Friend Sub UpdateDartTypesRecord()

        'Updates dart types to Styles Table.

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim cmd As New SqlCeCommand
        Dim qryString As String
        Dim X As Integer
        Dim Y As String = ""

        Try

            cmd.Connection = cn
            cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            ' One open connection serves all eight updates and is closed in Finally. They run
            ' without a transaction, so if a later update throws, the columns written before it
            ' stay changed.
            cn.Open()

            'CenterDart --------------------------------------------------------------------------------

            For X = 0 To udtPatterns.NumPieces - 1
                ' For values 2, 0 and 1 the loop builds "2,0,1,"; the comma after the last value
                ' is what LoadDartTypesRecord needs to find the end of that item.
                Y &= udtPatterns.CenterDart(X)
                Y &= ","
            Next

            ' The list goes into the statement as a quoted string literal, while the row key still
            ' comes from the parameters bound above.
            qryString = "UPDATE Styles SET CenterDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'NeckDart --------------------------------------------------------------------------------

            Y = ""
            ' Y was cleared just before this loop so this column's list does not start with the
            ' previous column's text; the same reset precedes every later loop.
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.NeckDart(X)
                Y &= ","
            Next

            qryString = "UPDATE Styles SET NeckDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'ShoulderDart --------------------------------------------------------------------------------

            Y = ""
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.ShoulderDart(X)
                Y &= ","
            Next

            qryString = "UPDATE Styles SET ShoulderDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'ArmscyeDart --------------------------------------------------------------------------------

            Y = ""
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.ArmscyeDart(X)
                Y &= ","
            Next

            qryString = "UPDATE Styles SET ArmscyeDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'SideDart --------------------------------------------------------------------------------

            Y = ""
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.SideDart(X)
                Y &= ","
            Next

            qryString = "UPDATE Styles SET SideDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'AboveWaistDart --------------------------------------------------------------------------------

            Y = ""
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.AboveWaistDart(X)
                Y &= ","
            Next

            qryString = "UPDATE Styles SET AboveWaistDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'BelowWaistDart --------------------------------------------------------------------------------

            Y = ""
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.BelowWaistDart(X)
                Y &= ","
            Next

            qryString = "UPDATE Styles SET BelowWaistDart = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

            'NumDarts --------------------------------------------------------------------------------

            Y = ""
            For X = 0 To udtPatterns.NumPieces - 1
                Y &= udtPatterns.NumDarts(X)
                Y &= ","
            Next

            ' NumDarts is the column CheckForDartTypes tests, and it is written after the other
            ' seven, so an error in any earlier update leaves it untouched.
            qryString = "UPDATE Styles SET NumDarts = '" & Y & "'WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            cmd.CommandText = qryString
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Dim methodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        Finally
            cn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads the matching Styles row and rebuilds each dart array from its comma-terminated text.
    ''' Every array is re-created with ReDim and no Preserve, giving indices 0 to NumPieces filled
    ''' with zeros, so values from a previous style are discarded and the top slot stays 0. Pieces
    ''' beyond the stored list, empty items and null columns all load as 0.
    ''' </summary>
    Friend Sub LoadDartTypesRecord()
        'Loads udtStyle dart types from Styles Table.

        Dim cn As New SqlCeConnection(gsStylesData)
        Dim qryString As String
        Dim ds As New DataTable
        Dim dr As DataRow
        Dim X, iPos As Integer
        Dim sList As String = ""
        Dim sListItem As String = ""
        Dim iStartPoint As Integer

        Try

            qryString = "SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            Dim da As New SqlCeDataAdapter(qryString, cn)
            da.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.Fill(ds)

            ' Without a matching row the routine returns before any ReDim, so the arrays keep
            ' whatever they held.
            If ds.Rows.Count = 0 Then Exit Sub
            dr = ds.Rows(0)

            'NumDarts --------------------------------------------------------------------------------

            If Not DBNull.Value.Equals(dr("NumDarts")) Then sList = dr("NumDarts").ToString()
            ReDim udtPatterns.NumDarts(udtPatterns.NumPieces)

            For X = 0 To udtPatterns.NumPieces - 1
                ' iStartPoint is 0 only on the first pass, so parsing starts at character 1; after
                ' that it starts just past the comma found last time. Trace for "2,0,1," and three
                ' pieces: start 1, comma at 2, item "2"; start 3, comma at 4, item "0"; start 5,
                ' comma at 6, item "1".
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                ' When the list has fewer items than NumPieces, the start runs past its end and
                ' the remaining pieces get 0: "2," with three pieces loads 2, 0, 0, because iPos
                ' stays 2 and each later start is 3.
                If iStartPoint > Len(sList) Then udtPatterns.NumDarts(X) = 0 : GoTo end_loop
                iPos = InStr(iStartPoint, sList, ",")
                ' Mid$ takes the characters between the start and the comma, so each item must be
                ' followed by a comma, as the writers in this module produce.
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                ' An empty item, as in "2,,1,", leaves the element at its ReDim value 0. CInt
                ' throws on non-numeric text, which sends control to the Catch with the later
                ' columns not re-created.
                If sListItem <> "" Then udtPatterns.NumDarts(X) = CInt(sListItem)
end_loop:
            Next

            'CenterDart --------------------------------------------------------------------------------

            iStartPoint = 0
            ' Resetting iStartPoint to 0 above makes this column start at character 1 again; iPos
            ' is not reset because it is only read once iStartPoint is nonzero. Clearing sListItem
            ' keeps the previous column's last item from being reused when no comma is found.
            sList = ""
            sListItem = ""
            ReDim udtPatterns.CenterDart(udtPatterns.NumPieces)

            ' A null column leaves sList empty, so the first start already exceeds its length and
            ' every piece loads as 0.
            If Not DBNull.Value.Equals(dr("CenterDart")) Then sList = dr("CenterDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.CenterDart(X) = 0 : GoTo end_loop2
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.CenterDart(X) = CInt(sListItem)
end_loop2:
            Next

            'NeckDart --------------------------------------------------------------------------------

            iStartPoint = 0
            sList = ""
            sListItem = ""
            ReDim udtPatterns.NeckDart(udtPatterns.NumPieces)

            If Not DBNull.Value.Equals(dr("NeckDart")) Then sList = dr("NeckDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.NeckDart(X) = 0 : GoTo end_loop3
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.NeckDart(X) = CInt(sListItem)
end_loop3:
            Next

            'ShoulderDart --------------------------------------------------------------------------------

            iStartPoint = 0
            sList = ""
            sListItem = ""
            ReDim udtPatterns.ShoulderDart(udtPatterns.NumPieces)

            If Not DBNull.Value.Equals(dr("ShoulderDart")) Then sList = dr("ShoulderDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.ShoulderDart(X) = 0 : GoTo end_loop4
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.ShoulderDart(X) = CInt(sListItem)
end_loop4:
            Next

            'ArmscyeDart --------------------------------------------------------------------------------

            iStartPoint = 0
            sList = ""
            sListItem = ""
            ReDim udtPatterns.ArmscyeDart(udtPatterns.NumPieces)

            If Not DBNull.Value.Equals(dr("ArmscyeDart")) Then sList = dr("ArmscyeDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.ArmscyeDart(X) = 0 : GoTo end_loop5
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.ArmscyeDart(X) = CInt(sListItem)
end_loop5:
            Next

            'SideDart --------------------------------------------------------------------------------

            iStartPoint = 0
            sList = ""
            sListItem = ""
            ReDim udtPatterns.SideDart(udtPatterns.NumPieces)

            If Not DBNull.Value.Equals(dr("SideDart")) Then sList = dr("SideDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.SideDart(X) = 0 : GoTo end_loop6
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.SideDart(X) = CInt(sListItem)
end_loop6:
            Next

            'AboveWaistDart --------------------------------------------------------------------------------

            iStartPoint = 0
            sList = ""
            sListItem = ""
            ReDim udtPatterns.AboveWaistDart(udtPatterns.NumPieces)

            If Not DBNull.Value.Equals(dr("AboveWaistDart")) Then sList = dr("AboveWaistDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.AboveWaistDart(X) = 0 : GoTo end_loop7
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.AboveWaistDart(X) = CInt(sListItem)
end_loop7:
            Next

            'BelowWaistDart --------------------------------------------------------------------------------

            iStartPoint = 0
            sList = ""
            sListItem = ""
            ReDim udtPatterns.BelowWaistDart(udtPatterns.NumPieces)

            ' BelowWaistDart is parsed last by the same steps, so a conversion error in any
            ' earlier column leaves this array as it was before the call.
            If Not DBNull.Value.Equals(dr("BelowWaistDart")) Then sList = dr("BelowWaistDart").ToString()

            For X = 0 To udtPatterns.NumPieces - 1
                If iStartPoint = 0 Then iStartPoint = 1 Else iStartPoint = iPos + 1
                If iStartPoint > Len(sList) Then udtPatterns.BelowWaistDart(X) = 0 : GoTo end_loop8
                iPos = InStr(iStartPoint, sList, ",")
                If iPos > 0 Then sListItem = Mid$(sList, iStartPoint, iPos - iStartPoint)
                If sListItem <> "" Then udtPatterns.BelowWaistDart(X) = CInt(sListItem)
end_loop8:
            Next

        Catch ex As Exception
            Dim methodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        Finally
            ' As in CheckForDartTypes, only the table is disposed, since Fill has already closed
            ' the connection.
            ds.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Rewrites the stored dart lists without the deleted piece, reading the in-memory arrays as
    ''' they stood before the deletion: indices 0 to giPrevPieceNum - 1 except giPieceIndexDeleted.
    ''' For CenterDart {4, 7, 9}, giPrevPieceNum 3 and deleted index 1, the column becomes "4,9,",
    ''' so later pieces move down one slot. The udtPatterns arrays themselves are left unchanged;
    ''' only the row is updated.
    ''' </summary>
    Friend Sub RemoveDartTypesFromArray()

        'Removes dart types from Styles table when a piece is deleted.

        Dim cn As New SqlCeConnection(gsStylesData)

        Dim qryString As String
        Dim ds As New DataTable
        Dim dr As DataRow
        Dim X As Integer
        Dim Y As String = ""

        Try

            qryString = "SELECT * FROM Styles WHERE StyleNum = @StyleNum AND BodyType = @BodyType"
            Dim da As New SqlCeDataAdapter(qryString, cn)
            da.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            da.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            da.Fill(ds)

            ' With no matching row nothing is written and giPieceCounter is not reset.
            If ds.Rows.Count = 0 Then Exit Sub
            dr = ds.Rows(0)

            'CenterDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                ' If giPieceIndexDeleted lies outside 0 to giPrevPieceNum - 1, no piece is skipped
                ' and each list is rewritten whole.
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.CenterDart(X) : Y &= ","
            Next

            ' The DataRow only holds the new lists until the UPDATE below reads them; the adapter
            ' never writes the row back itself.
            dr("CenterDart") = Y
            Y = ""

            'NeckDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.NeckDart(X) : Y &= ","
            Next

            dr("NeckDart") = Y
            Y = ""

            'ShoulderDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.ShoulderDart(X) : Y &= ","
            Next

            dr("ShoulderDart") = Y
            Y = ""

            'ArmscyeDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.ArmscyeDart(X) : Y &= ","
            Next

            dr("ArmscyeDart") = Y
            Y = ""

            'SideDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.SideDart(X) : Y &= ","
            Next

            dr("SideDart") = Y
            Y = ""

            'AboveWaistDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.AboveWaistDart(X) : Y &= ","
            Next

            dr("AboveWaistDart") = Y
            Y = ""

            'BelowWaistDart --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.BelowWaistDart(X) : Y &= ","
            Next

            dr("BelowWaistDart") = Y
            Y = ""

            'NumDarts --------------------------------------------------------------------------------

            For X = 0 To giPrevPieceNum - 1
                If X <> giPieceIndexDeleted Then Y &= udtPatterns.NumDarts(X) : Y &= ","
            Next

            dr("NumDarts") = Y
            Y = ""

            ' Here every value goes in as a parameter, and all eight columns change in one
            ' statement, so either every list is replaced or none is.
            Dim cmd As New SqlCeCommand("UPDATE Styles SET CenterDart = @CenterDart, NeckDart = @NeckDart, ShoulderDart = @ShoulderDart, ArmscyeDart = @ArmscyeDart, SideDart = @SideDart, AboveWaistDart = @AboveWaistDart, BelowWaistDart = @BelowWaistDart, NumDarts = @NumDarts WHERE StyleNum = @StyleNum AND BodyType = @BodyType", cn)
            ' Each value parameter is named "@" plus its column name and takes its value from the
            ' staged row.
            For Each sCol As String In {"CenterDart", "NeckDart", "ShoulderDart", "ArmscyeDart", "SideDart", "AboveWaistDart", "BelowWaistDart", "NumDarts"}
                cmd.Parameters.AddWithValue("@" & sCol, dr(sCol))
            Next
            cmd.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            cmd.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            ' The connection is opened only now because Fill managed its own opening above;
            ' Finally closes it on every path.
            cn.Open()
            cmd.ExecuteNonQuery()

            ' giPieceCounter is zeroed only after the update succeeds; an exception skips this
            ' line and leaves the counter as it was.
            giPieceCounter = 0

        Catch ex As Exception
            Dim methodName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(methodName, ex)
        Finally
            cn.Close()
            ds.Dispose()
        End Try


    End Sub

End Module
