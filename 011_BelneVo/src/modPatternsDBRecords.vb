' Reads and writes pattern-piece data for the current style in the Styles table of the SQL Server
' Compact store at gsStylesData. Both routines find the row by udtStyle.StyleNum and
' udtGlobal.BodyType. LoadPatternRecord fills udtPatterns from the first matching row, and
' UpdateTagsDone writes TagsDone back to that same row.
Imports System.Data.SqlServerCe

Module modPatternsDBRecords

    ''' <summary>
    ''' Fills udtPatterns from the Styles row. PieceNames, PieceTypes and BodySide are stored as
    ''' comma-separated text and split into one array entry per piece. When no row matches, the
    ''' method returns and udtPatterns stays as it was.
    ''' </summary>
    Friend Sub LoadPatternRecord()
        Dim I, i2 As Integer
        Dim sStr1 As String = ""
        Dim sStr2 As String = ""
        Dim e As Integer

        Dim conn As New SqlCeConnection(gsStylesData)
        Using oTable As New DataTable
            Try
                Dim sql As String = "SELECT * FROM Styles WHERE StyleNum = @StyleNum" &
                                    " AND BodyType = @BodyType"
                Dim oAdapter As SqlCeDataAdapter = New SqlCeDataAdapter(sql, conn)
                oAdapter.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
                oAdapter.SelectCommand.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
                ' Fill opens and closes the connection by itself, so conn is never opened here.
                oAdapter.Fill(oTable)
                Dim oRow As DataRow

                If oTable.Rows.Count = 0 Then Return

                oRow = oTable.Rows(0)
                If Not DBNull.Value.Equals(oRow("NumPieces")) Then udtPatterns.NumPieces = oRow("NumPieces")
                If Not DBNull.Value.Equals(oRow("TagsDone")) Then udtPatterns.TagsDone = oRow("TagsDone")
                ' ReDim takes an upper bound, so each array has NumPieces + 1 slots. The loops
                ' fill only indexes 0 to NumPieces - 1.
                ReDim udtPatterns.PieceNames(udtPatterns.NumPieces)

                If Not DBNull.Value.Equals(oRow("PieceNames")) Then sStr1 = oRow("PieceNames")

                For I = 0 To udtPatterns.NumPieces - 1
                    If e = 0 Then
                        e = 1
                    Else
                        e = i2 + 1
                    End If
                    ' e is the start of the current field: 1 the first time, then one past the
                    ' last comma. Mid takes the text up to the next comma. For example,
                    ' "Front,Back," with 2 pieces gives "Front" and "Back".
                    i2 = InStr(e, sStr1, ",", CompareMethod.Binary)

                    If i2 > 0 Then sStr2 = Mid(sStr1, e, i2 - e)

                    udtPatterns.PieceNames(I) = sStr2
                Next I

                sStr1 = ""
                sStr2 = ""
                i2 = 0
                e = 0
                ReDim udtPatterns.PieceTypes(udtPatterns.NumPieces)
                If Not DBNull.Value.Equals(oRow("PieceTypes")) Then sStr1 = oRow("PieceTypes")

                For I = 0 To udtPatterns.NumPieces - 1
                    If e = 0 Then
                        e = 1
                    Else
                        e = i2 + 1
                    End If
                    i2 = InStr(e, sStr1, ",", CompareMethod.Binary)

                    If i2 > 0 Then sStr2 = Mid(sStr1, e, i2 - e)

                    udtPatterns.PieceTypes(I) = sStr2
                Next I

                sStr1 = ""
                sStr2 = ""
                i2 = 0
                e = 0
                ReDim udtPatterns.BodySide(udtPatterns.NumPieces)
                If Not DBNull.Value.Equals(oRow("BodySide")) Then sStr1 = oRow("BodySide")

                For I = 0 To udtPatterns.NumPieces - 1
                    If e = 0 Then
                        e = 1
                    Else
                        e = i2 + 1
                    End If
                    i2 = InStr(e, sStr1, ",", CompareMethod.Binary)

                    If i2 > 0 Then sStr2 = Mid(sStr1, e, i2 - e)

                    udtPatterns.BodySide(I) = CInt(sStr2)
                Next I

                ' The Styles table keeps no darts per piece, so every piece starts with none.
                ReDim udtPatterns.NumDarts(udtPatterns.NumPieces), udtPatterns.CenterDart(udtPatterns.NumPieces), udtPatterns.NeckDart(udtPatterns.NumPieces)
                ReDim udtPatterns.ShoulderDart(udtPatterns.NumPieces), udtPatterns.ArmscyeDart(udtPatterns.NumPieces), udtPatterns.SideDart(udtPatterns.NumPieces)
                ReDim udtPatterns.AboveWaistDart(udtPatterns.NumPieces), udtPatterns.BelowWaistDart(udtPatterns.NumPieces)

            Catch ex As Exception
                Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
                GeneralError(sProcName, ex)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Saves udtPatterns.TagsDone to the Styles row for the current style number and body type.
    ''' Errors are reported through GeneralError and are not rethrown.
    ''' </summary>
    Friend Sub UpdateTagsDone()
        Dim conn As New SqlCeConnection(gsStylesData)
        Dim Comm As New SqlCeCommand

        Try
            Comm.Connection = conn
            conn.Open()

            Dim sUpdate As String = "UPDATE Styles SET TagsDone = @TagsDone" &
                                    " WHERE StyleNum = @StyleNum" &
                                    " AND BodyType = @BodyType"
            Comm.CommandText = sUpdate
            Comm.Parameters.AddWithValue("@TagsDone", udtPatterns.TagsDone)
            ' A Nothing style number is sent as an empty string, so the parameter always has a
            ' value.
            Comm.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
            Comm.Parameters.AddWithValue("@BodyType", udtGlobal.BodyType)
            Comm.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            ' The connection is closed in Finally, so it is released even when the update fails.
            conn.Close()
        End Try
    End Sub

End Module
