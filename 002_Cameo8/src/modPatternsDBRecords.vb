''' <summary>
''' Reads and writes the pattern-sheet columns of the Styles table in the SQL Server CE database
''' named by gsStylesData, for the row that matches udtStyle.StyleNum and udtGlobal.BodyType. The
''' loaders fill the shared udtPatterns and udtStyle structures from that row. The update routines
''' write those structures, or giChangeTagsDone, back to it, so the structures must hold current
''' values before a save. The three per-piece lists are stored as comma-terminated strings, which
''' LoadPatternRecord splits and UpdatePatternRecord rebuilds. Every routine reports exceptions
''' through GeneralError instead of rethrowing them.
''' </summary>
Module modPatternsDBRecords

#Region "PatternSheet TABLE"

   ''' <summary>
   ''' Returns True when at least one Styles row matches the current style number and body type. On
   ''' any exception GeneralError is called and the result stays False. The data adapter opens and
   ''' closes the connection itself during Fill, so no explicit Open is needed.
   ''' </summary>
   Friend Function CheckForPatternRecord() As Boolean

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBAdapter As SqlServerCe.SqlCeDataAdapter
      Dim myDataTable As DataTable

      ' Initalizations
      CheckForPatternRecord = False

      myDataTable = New DataTable
      Try
         ' Get style record
         sSQLCommand = "SELECT * FROM Styles " & "WHERE StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBAdapter = New SqlServerCe.SqlCeDataAdapter(sSQLCommand, DBConnection)
         ' A Nothing style number is sent as an empty string rather than as a null parameter
         ' value.
         DBAdapter.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
         DBAdapter.Fill(myDataTable)
         If myDataTable.Rows.Count <> 0 Then
            CheckForPatternRecord = True
         End If
      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         myDataTable.Dispose()
      End Try

   End Function

   ''' <summary>
   ''' Only the first matching row is used, and numeric columns that are DBNull leave the existing
   ''' udtPatterns values untouched. NumPieces is read before the lists because it sets both the
   ''' array sizes and how many items are split out of each string.
   ''' </summary>
   Friend Sub LoadPatternRecord()

      ' Function loads the udtPatterns structure from the Styles DB table

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBAdapter As SqlServerCe.SqlCeDataAdapter
      Dim myDataTable As DataTable
      Dim myDataRow As DataRow

      Dim tstr = ""
      Dim tmpstr = ""
      Dim iend As Integer
      Dim istart As Integer

      myDataTable = New DataTable
      Try
         ' Get style record
         sSQLCommand = "SELECT * FROM Styles " & "WHERE StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBAdapter = New SqlServerCe.SqlCeDataAdapter(sSQLCommand, DBConnection)
         DBAdapter.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
         DBAdapter.Fill(myDataTable)

         If myDataTable.Rows.Count <> 0 Then

            ' Get patterns record
            myDataRow = myDataTable.Rows(0)

            ' Load variables
            If Not DBNull.Value.Equals(myDataRow("NumPieces")) Then udtPatterns.NumPieces = CInt(myDataRow("NumPieces"))
            If Not DBNull.Value.Equals(myDataRow("TagsDone")) Then udtPatterns.TagsDone = CInt(myDataRow("TagsDone"))
            If Not DBNull.Value.Equals(myDataRow("RulesDone")) Then udtPatterns.RulesDone = CInt(myDataRow("RulesDone"))

            ' Load piece names
            ReDim udtPatterns.PieceNames(udtPatterns.NumPieces)
            If Not DBNull.Value.Equals(myDataRow("PieceNames")) Then tstr = myDataRow("PieceNames").ToString
            ' Walks the comma-terminated string item by item, with istart as the 1-based start and
            ' iend as the position of the next comma. Example: "Front,Back," with NumPieces 2
            ' gives istart 1 and iend 6, so Mid(1, 5) = "Front". Then istart 7 and iend 11 give
            ' Mid(7, 4) = "Back". When no comma is found, the slot receives whatever tmpstr
            ' already held.
            For cnt = 0 To udtPatterns.NumPieces - 1
               If istart = 0 Then
                  istart = 1
               Else
                  istart = iend + 1
               End If
               iend = InStr(istart, tstr, ",")
               If iend > 0 Then tmpstr = Mid(tstr, istart, iend - istart)
               udtPatterns.PieceNames(cnt) = tmpstr
            Next
            ' The cursor and buffers are reset so the next list starts parsing at position 1
            ' rather than continuing from this list's offsets. If the next column is DBNull, its
            ' items come out as empty strings.
            tstr = ""
            tmpstr = ""
            iend = 0
            istart = 0

            ' Load piece types (mirrored, upgrade, etc)
            ReDim udtPatterns.PieceTypes(udtPatterns.NumPieces)
            If Not DBNull.Value.Equals(myDataRow("PieceTypes")) Then tstr = myDataRow("PieceTypes").ToString
            For cnt = 0 To udtPatterns.NumPieces - 1
               If istart = 0 Then
                  istart = 1
               Else
                  istart = iend + 1
               End If
               iend = InStr(istart, tstr, ",")
               If iend > 0 Then tmpstr = Mid(tstr, istart, iend - istart)
               udtPatterns.PieceTypes(cnt) = tmpstr
            Next
            Dim iupgradedFlg = InStr(tstr, "UPGRADED", vbTextCompare)
            tstr = ""
            tmpstr = ""
            iend = 0
            istart = 0

            'Load body sides
            ReDim udtPatterns.BodySide(udtPatterns.NumPieces)
            ' The column value is converted to String implicitly on assignment to tstr.
            If Not DBNull.Value.Equals(myDataRow("BodySide")) Then tstr = myDataRow("BodySide")
            For cnt = 0 To udtPatterns.NumPieces - 1
               If istart = 0 Then
                  istart = 1
               Else
                  istart = iend + 1
               End If
               iend = InStr(istart, tstr, ",")
               If iend > 0 Then tmpstr = Mid(tstr, istart, iend - istart)
               udtPatterns.BodySide(cnt) = tmpstr
            Next

         End If

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         myDataTable.Dispose()
      End Try

   End Sub

   ''' <summary>
   ''' Writes NumPieces, TagsDone, RulesDone and the three lists as separate UPDATE statements on
   ''' one open connection, with no transaction. An exception partway through leaves the earlier
   ''' columns already saved. Each list array must have at least NumPieces elements; otherwise the
   ''' index error ends up in GeneralError.
   ''' </summary>
   Friend Sub UpdatePatternRecord()

      ' Function saves the udtPatterns structure to the Styles DB table

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBCommand As New SqlServerCe.SqlCeCommand
      Dim idx As Integer

      Try

         ' Open the connection
         DBCommand.Connection = DBConnection
         DBConnection.Open()
         ' @StyleNum is added once and stays on the command for every statement below; only
         ' CommandText changes between executions.
         DBCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))

         ' Update the numpieces
         sSQLCommand = "UPDATE Styles SET NumPieces = " & udtPatterns.NumPieces & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' Update tags and rules done
         If udtPatterns.TagsDone = 0 Then udtPatterns.TagsDone = -1
         If udtPatterns.TagsDone > udtPatterns.NumPieces Then udtPatterns.TagsDone = -1
         sSQLCommand = "UPDATE Styles SET TagsDone = " & udtPatterns.TagsDone & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' RulesDone gets the same rule as TagsDone: 0 or over-range becomes -1.
         If udtPatterns.RulesDone = 0 Then udtPatterns.RulesDone = -1
         If udtPatterns.RulesDone > udtPatterns.NumPieces Then udtPatterns.RulesDone = -1
         sSQLCommand = "UPDATE Styles SET RulesDone = " & udtPatterns.RulesDone & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' Save piece names
         Dim Buffer = ""
         For idx = 0 To udtPatterns.NumPieces - 1
            Buffer &= udtPatterns.PieceNames(idx)
            Buffer &= ","
         Next

         ' @Buffer is added only here. The body-side and piece-type saves reuse the same parameter
         ' by replacing its Value.
         DBCommand.Parameters.AddWithValue("@Buffer", Buffer)
         sSQLCommand = "UPDATE Styles SET PieceNames = @Buffer " & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         'Save body sides
         Buffer = ""
         For idx = 0 To udtPatterns.NumPieces - 1
            Buffer &= udtPatterns.BodySide(idx)
            Buffer &= ","
         Next

         DBCommand.Parameters("@Buffer").Value = Buffer
         sSQLCommand = "UPDATE Styles SET BodySide = @Buffer " & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         'Save piece types (mirrored, upgraded, etc)
         Buffer = ""
         For idx = 0 To udtPatterns.NumPieces - 1
            Buffer &= udtPatterns.PieceTypes(idx)
            Buffer &= ","
         Next

         DBCommand.Parameters("@Buffer").Value = Buffer
         sSQLCommand = "UPDATE Styles SET PieceTypes = @Buffer " & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         'Close the connection
         DBConnection.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Stores the global giChangeTagsDone, not udtPatterns.TagsDone, and applies no range
   ''' normalisation.
   ''' </summary>
   Friend Sub UpdateTagsDone()

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBCommand As New SqlServerCe.SqlCeCommand

      Try

         ' Open the connection
         DBCommand.Connection = DBConnection
         DBConnection.Open()
         DBCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))

         ' Create the SQL statement to update tagsdone flag
         sSQLCommand = "UPDATE Styles SET TagsDone = " & giChangeTagsDone & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         'Close the connection
         DBConnection.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Stores udtPatterns.RulesDone as it stands, without the 0 or over-range to -1 rule that
   ''' UpdatePatternRecord applies.
   ''' </summary>
   Friend Sub UpdateRulesDone()

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBCommand As New SqlServerCe.SqlCeCommand

      Try

         ' Open the connection
         DBCommand.Connection = DBConnection
         DBConnection.Open()
         DBCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))

         ' Create the SQL statement to update rulesdone flag
         sSQLCommand = "UPDATE Styles SET RulesDone = " & udtPatterns.RulesDone & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         'Close the connection
         DBConnection.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Resets both MGRGradingDone and CGRGradingDone to 'False' for the current style and body type,
   ''' using two statements on the same command.
   ''' </summary>
   Friend Sub UpdateStyleGradingDone()

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBCommand As New SqlServerCe.SqlCeCommand

      Try

         ' Open the connection
         DBCommand.Connection = DBConnection
         DBConnection.Open()
         DBCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))

         ' Update the flag to false
         sSQLCommand = "UPDATE Styles SET MGRGradingDone = 'False'WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         sSQLCommand = "UPDATE Styles SET CGRGradingDone = 'False'WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         'Close the connection
         DBConnection.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Concatenating the Boolean into the SQL text turns it into "True" or "False", so the column
   ''' receives that word as a quoted string.
   ''' </summary>
   Friend Sub SavePatternSheetFlag()

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBCommand As New SqlServerCe.SqlCeCommand

      Try

         ' Open the connection
         DBCommand.Connection = DBConnection
         DBConnection.Open()
         DBCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))

         ' Save the flag
         sSQLCommand = "UPDATE Styles SET PatternSheet = '" & udtStyle.PatternSheet & "'WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         'Close the connection
         DBConnection.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Empties the NumPieces, PieceNames, PieceTypes and NumDarts columns; BodySide is left as
   ''' stored. TagsDone and RulesDone are reset to -1, both in memory and in the table, only when
   ''' udtStyle.PatternSheet is False.
   ''' </summary>
   Friend Sub DeletePatternSheetRecord()

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBCommand As New SqlServerCe.SqlCeCommand

      Try

         ' Open the connection
         DBCommand.Connection = DBConnection
         DBConnection.Open()
         DBCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))

         ' Clear the numpieces field
         sSQLCommand = "UPDATE Styles SET NumPieces = 0WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' Clear the piecenames record
         sSQLCommand = "UPDATE Styles SET PieceNames = ''WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' Clear the piecetypes record
         sSQLCommand = "UPDATE Styles SET PieceTypes = ''WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' Clear the numdarts field
         sSQLCommand = "UPDATE Styles SET NumDarts = ''WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBCommand.CommandText = sSQLCommand
         DBCommand.ExecuteNonQuery()

         ' Clear tagsdone and rulesdone if were outta pattern mode
         If udtStyle.PatternSheet = False Then
            udtPatterns.TagsDone = -1
            sSQLCommand = "UPDATE Styles SET TagsDone = " & udtPatterns.TagsDone & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

            DBCommand.CommandText = sSQLCommand
            DBCommand.ExecuteNonQuery()

            udtPatterns.RulesDone = -1
            sSQLCommand = "UPDATE Styles SET RulesDone = " & udtPatterns.RulesDone & "WHERE " & "StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

            DBCommand.CommandText = sSQLCommand
            DBCommand.ExecuteNonQuery()
         End If

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         'Close the connection
         DBConnection.Close()
      End Try

   End Sub

   ''' <summary>
   ''' Sets udtStyle.PatternSheet from the first matching row via CBool. When no row matches, or the
   ''' column is DBNull, the existing in-memory value is kept.
   ''' </summary>
   Friend Sub LoadPatternSheetFlag()

      Dim DBConnection As New SqlServerCe.SqlCeConnection(gsStylesData)
      Dim sSQLCommand As String
      Dim DBAdapter As SqlServerCe.SqlCeDataAdapter
      Dim myDataTable As DataTable
      Dim myDataRow As DataRow

      myDataTable = New DataTable
      Try
         ' Get style record
         sSQLCommand = "SELECT * FROM Styles " & "WHERE StyleNum = @StyleNum AND " & "BodyType = " & udtGlobal.BodyType

         DBAdapter = New SqlServerCe.SqlCeDataAdapter(sSQLCommand, DBConnection)
         DBAdapter.SelectCommand.Parameters.AddWithValue("@StyleNum", If(udtStyle.StyleNum, ""))
         DBAdapter.Fill(myDataTable)
         If myDataTable.Rows.Count <> 0 Then

            ' Get patterns record
            myDataRow = myDataTable.Rows(0)

            ' Load variable
            If Not DBNull.Value.Equals(myDataRow("PatternSheet")) Then udtStyle.PatternSheet = CBool(myDataRow("PatternSheet"))

         End If

      Catch ex As Exception
         GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
      Finally
         myDataTable.Dispose()
      End Try

   End Sub
#End Region

End Module
