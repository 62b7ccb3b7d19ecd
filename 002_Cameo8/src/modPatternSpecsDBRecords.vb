' Reads and writes the current pattern spec sheet, held in the shared udtPatternSpecSheet
' structure, as a row of the PatternSpecTables table in the SQL Server Compact database named by
' gsSpecsData. It also fills the material group combo, the fabric combo and the trim tree from the
' database named by gsMaterialsData. Every spec query finds its row by the sheet's Name plus
' udtGlobal.BodyType, so both must be set before any call. SavePatternSpecSheetRecord inserts the
' row with its counts and then hands off to UpdatePatternSpecSheetRecord, which writes each
' per-piece and per-trim array into its own column as a comma-terminated string.
' LoadPatternSpecSheetRecord reads the counts first and then splits those strings back into the
' arrays. Every routine passes exceptions to GeneralError with its own name and returns normally
' instead of rethrowing.
Imports System.Data.SqlServerCe

Module modPatternSpecsDBRecords
	''' <summary>
	''' Holds the node most recently added by SetTrimsTree; it is replaced on every call and is not
	''' read anywhere else in this module.
	''' </summary>
	Private RootNode As TreeNode

	''' <summary>
	''' Returns True only when at least one row matches the sheet's Name and the current BodyType.
	''' With no match, or when the query throws and GeneralError handles it, the function falls
	''' through and returns the Boolean default of False. The data adapter opens and closes the
	''' connection itself during Fill, so no explicit Open is needed.
	''' </summary>
	Friend Function CheckForPatternSpecTableName() As Boolean
        'see if the table exists already
        Dim cnSpecsDB As New SqlCeConnection(gsSpecsData)
        Dim sSQL As String
        Dim da As SqlCeDataAdapter
        Dim dt As New DataTable

		Try
			' Single quotes in the name are doubled so that a name such as O'Neil stays inside the
			' string literal; BodyType is concatenated as a bare number.
			sSQL = "SELECT * FROM PatternSpecTables WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			da = New SqlCeDataAdapter(sSQL, cnSpecsDB)

			da.Fill(dt)

			If dt.Rows.Count <> 0 Then
				CheckForPatternSpecTableName = True
				Exit Function
			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
		End Try

	End Function

	''' <summary>
	''' Creates the row for a sheet and then fills in its remaining columns. It inserts without
	''' checking for an existing row; CheckForPatternSpecTableName is the routine here that detects
	''' one, and LoadPatternSpecSheetRecord reads only the first matching row.
	''' </summary>
	Friend Sub SavePatternSpecSheetRecord()
		Dim cnSpecs As New SqlCeConnection(gsSpecsData)
		Dim cmd As New SqlCeCommand
		Dim sSQL As String

		Try
			cmd.Connection = cnSpecs
			cnSpecs.Open()

			' Only the key columns and the two counts go in here; the list, image, comment and
			' date columns are left for the update that follows.
			sSQL = "INSERT INTO PatternSpecTables(TableName, BodyType, PatternCount, TrimCount) "
			sSQL += "VALUES ('" & Replace(udtPatternSpecSheet.Name, "'", "''") & "', " & udtGlobal.BodyType & ", "
			sSQL += udtPatternSpecSheet.PatternCount & ", " & udtPatternSpecSheet.TrimCount & ")"

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			' Runs after the insert so its UPDATE statements have a row to match. It opens its own
			' connection, so this one stays open but idle until the Finally closes it.
			UpdatePatternSpecSheetRecord()

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			cnSpecs.Close()
		End Try

	End Sub

	''' <summary>
	''' Rewrites every data column of the existing row for the current sheet, issuing one UPDATE per
	''' column on a single open connection. The statements are not wrapped in a transaction, so if
	''' one throws, the columns before it keep their new values and those after it keep their old
	''' ones. If no row matches, each UPDATE affects zero rows.
	''' </summary>
	Friend Sub UpdatePatternSpecSheetRecord()
		Dim cnSpecs As New SqlCeConnection(gsSpecsData)
		Dim cmd As New SqlCeCommand
		Dim sSQL As String

		Try
			cmd.Connection = cnSpecs
			cnSpecs.Open()

			Dim sTemp As String
			sTemp = ""

			' Each list is stored as its entries, each followed by a comma, taken only up to
			' PatternCount. With PatternCount 3 and pieces Front, Back and Sleeve, the column gets
			' Front,Back,Sleeve, and a count of 0 stores an empty string. Entries must not contain
			' commas, because LoadPatternSpecSheetRecord splits on every comma.
			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.PieceNames(x)
				sTemp += ","
			Next

			' Quotes are escaped on the joined string as a whole, which also covers any quote
			' inside a single entry.
			sSQL = "UPDATE PatternSpecTables SET PieceNames = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.PatternQty(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET PatternQty = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.MaterialGroup(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET MaterialGroup = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.MaterialName(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET MaterialName = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.PatternCut(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET PatternCut = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.PatternFuse(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET PatternFuse = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.PatternCount - 1
				sTemp += udtPatternSpecSheet.PatternComments(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET PatternComments = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			' The trim lists run to TrimCount rather than PatternCount, so the two groups of
			' arrays can have different lengths.
			For x = 0 To udtPatternSpecSheet.TrimCount - 1
				sTemp += udtPatternSpecSheet.TrimName(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET TrimName = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.TrimCount - 1
				sTemp += udtPatternSpecSheet.TrimQty(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET TrimQty = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.TrimCount - 1
				sTemp += udtPatternSpecSheet.TrimSize(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET TrimSize = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.TrimCount - 1
				sTemp += udtPatternSpecSheet.TrimUnits(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET TrimUnits = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.TrimCount - 1
				sTemp += udtPatternSpecSheet.TrimSizeUnits(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET TrimSizeUnits = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sTemp = ""

			For x = 0 To udtPatternSpecSheet.TrimCount - 1
				sTemp += udtPatternSpecSheet.TrimComments(x)
				sTemp += ","
			Next

			sSQL = "UPDATE PatternSpecTables SET TrimComments = '" & Replace(sTemp, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sSQL = "UPDATE PatternSpecTables SET Comments = '" & Replace(udtPatternSpecSheet.Comments, "'", "''") & "'"
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

			'===========================================
			sSQL = "UPDATE PatternSpecTables SET "
			' This last statement writes the image, comment and date fields and rewrites both
			' counts, so the counts in the row match the lists just written.
			sSQL += "Image1 = '" & Replace(udtPatternSpecSheet.Image1, "'", "''") & "', "
			sSQL += "Image2 = '" & Replace(udtPatternSpecSheet.Image2, "'", "''") & "', "
			sSQL += "Image3 = '" & Replace(udtPatternSpecSheet.Image3, "'", "''") & "', "
			sSQL += "Comments = '" & Replace(udtPatternSpecSheet.Comments, "'", "''") & "', "
			sSQL += "DateCreated = '" & Replace(udtPatternSpecSheet.DateCreated, "'", "''") & "', "
			' These counts are what LoadPatternSpecSheetRecord uses to decide how many entries to
			' split out of each list column.
			sSQL += "PatternCount = " & udtPatternSpecSheet.PatternCount & ", "
			sSQL += "TrimCount = " & udtPatternSpecSheet.TrimCount
			sSQL += "WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			cnSpecs.Close()
		End Try

	End Sub

	''' <summary>
	''' Copies the matching row into udtPatternSpecSheet. If no row matches, it returns without
	''' touching the structure. A scalar column that is DBNull leaves its field at its previous
	''' value, while a DBNull list column yields empty entries. The target arrays are written up to
	''' the loaded counts, so they must already hold at least PatternCount and TrimCount slots, or
	''' the index error ends the load at that point.
	''' </summary>
	Friend Sub LoadPatternSpecSheetRecord()
        'pull the info out of the DB and put it into the arrays for the PatternSpecTable
        Dim s As String
        Dim sTemp As String
        Dim i As Integer
        Dim iOffset As Integer
        Dim cnSpecs As New SqlCeConnection(gsSpecsData)
        Dim sSQL As String
        Dim drSpecs As DataRow
        Dim da As SqlCeDataAdapter
        Dim dt As New DataTable

		Try
			' Uses the same key as CheckForPatternSpecTableName, so a sheet found there is the one
			' loaded here.
			sSQL = "SELECT * FROM PatternSpecTables WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			da = New SqlCeDataAdapter(sSQL, cnSpecs)

			da.Fill(dt)

			' Only the first matching row is used, even if several share the name and body type.
			If dt.Rows.Count = 0 Then
				Exit Sub
			Else
				drSpecs = dt.Rows(0)
			End If

			' The counts are loaded first because every split loop below runs up to them.
			If System.DBNull.Value.Equals(drSpecs.Item("PatternCount")) = False Then udtPatternSpecSheet.PatternCount = drSpecs.Item("PatternCount")
			If System.DBNull.Value.Equals(drSpecs.Item("TrimCount")) = False Then udtPatternSpecSheet.TrimCount = drSpecs.Item("TrimCount")
			If System.DBNull.Value.Equals(drSpecs.Item("Image1")) = False Then udtPatternSpecSheet.Image1 = drSpecs.Item("Image1")
			If System.DBNull.Value.Equals(drSpecs.Item("Image2")) = False Then udtPatternSpecSheet.Image2 = drSpecs.Item("Image2")
			If System.DBNull.Value.Equals(drSpecs.Item("Image3")) = False Then udtPatternSpecSheet.Image3 = drSpecs.Item("Image3")
			If System.DBNull.Value.Equals(drSpecs.Item("Comments")) = False Then udtPatternSpecSheet.Comments = drSpecs.Item("Comments")
			If System.DBNull.Value.Equals(drSpecs.Item("DateCreated")) = False Then udtPatternSpecSheet.DateCreated = drSpecs.Item("DateCreated")

			'-----------------------------------------------------------------
			'Lets get the piece names
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("PieceNames")) = False Then s = drSpecs.Item("PieceNames")

			' Walks the comma-terminated list one entry per slot. iOffset starts at 1 for the
			' first entry and afterwards moves just past the previous comma, and Mid takes the
			' text in between. For Front,Back, the first pass finds the comma at 6 and takes 5
			' characters from position 1, giving Front; the second pass starts at 7, finds the
			' comma at 11 and takes Back. Two adjacent commas give an empty entry.
			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				' When no further comma is found, i is 0 and sTemp keeps its last value, so a slot
				' past the stored entries repeats the previous entry. The next pass then searches
				' from position 1 again, since iOffset becomes 0 plus 1. An empty column gives
				' empty strings throughout, because sTemp starts empty.
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.PieceNames(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the PatternQty
			'-----------------------------------------------------------------
			s = ""
			' Each block resets s, sTemp, iOffset and i so that one column's parse state does not
			' carry into the next.
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("PatternQty")) = False Then s = drSpecs.Item("PatternQty")

			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.PatternQty(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the MaterialGroup
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			' This column alone is read with ToString; the others rely on implicit conversion of
			' the item to String.
			If System.DBNull.Value.Equals(drSpecs.Item("MaterialGroup")) = False Then s = drSpecs.Item("MaterialGroup").ToString

			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.MaterialGroup(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the MaterialName
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("MaterialName")) = False Then s = drSpecs.Item("MaterialName")

			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.MaterialName(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the PatternCut
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("PatternCut")) = False Then s = drSpecs.Item("PatternCut")

			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.PatternCut(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the PatternFuse
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("PatternFuse")) = False Then s = drSpecs.Item("PatternFuse")

			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.PatternFuse(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the PatternComments
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("PatternComments")) = False Then s = drSpecs.Item("PatternComments")

			For x As Integer = 0 To udtPatternSpecSheet.PatternCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.PatternComments(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the TrimName
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("TrimName")) = False Then s = drSpecs.Item("TrimName")

			' Trim columns are split up to TrimCount, the value loaded from the row above.
			For x As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.TrimName(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the TrimQty
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("TrimQty")) = False Then s = drSpecs.Item("TrimQty")

			For x As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.TrimQty(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the TrimSize
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("TrimSize")) = False Then s = drSpecs.Item("TrimSize")

			For x As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.TrimSize(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the TrimUnits
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("TrimUnits")) = False Then s = drSpecs.Item("TrimUnits")

			For x As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.TrimUnits(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the TrimSizeUnits
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("TrimSizeUnits")) = False Then s = drSpecs.Item("TrimSizeUnits")

			For x As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.TrimSizeUnits(x) = sTemp
			Next

			'-----------------------------------------------------------------
			'Lets get the TrimComments
			'-----------------------------------------------------------------
			s = ""
			sTemp = ""
			iOffset = 0
			i = 0

			If System.DBNull.Value.Equals(drSpecs.Item("TrimComments")) = False Then s = drSpecs.Item("TrimComments")

			For x As Integer = 0 To udtPatternSpecSheet.TrimCount - 1
				If iOffset = 0 Then
					iOffset = 1
				Else
					iOffset = i + 1
				End If

				i = InStr(iOffset, s, ",")
				If i > 0 Then sTemp = Mid(s, iOffset, i - iOffset)
				udtPatternSpecSheet.TrimComments(x) = sTemp
			Next

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Deletes every row matching the sheet's Name and the current BodyType, so any duplicates left
	''' by repeated saves are removed together. Rows with the same name under another body type are
	''' left untouched.
	''' </summary>
	Friend Sub DeletePatternSpecSheet()
		Dim cnSpecsDB As New SqlCeConnection(gsSpecsData)
		Dim cmd As New SqlCeCommand
		Dim sSQL As String

		Try
			cmd.Connection = cnSpecsDB
			cnSpecsDB.Open()

			sSQL = "DELETE FROM PatternSpecTables WHERE TableName = '" & Replace(udtPatternSpecSheet.Name, "'", "''") & "' AND BodyType = " & udtGlobal.BodyType

			cmd.CommandText = sSQL
			cmd.ExecuteNonQuery()

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			cnSpecsDB.Close()
		End Try

	End Sub

	''' <summary>
	''' Refills cboMaterialGroup with the names of material groups whose Type is Material, in name
	''' order. The list is cleared only after the query succeeds, so a failed query leaves the old
	''' items in place.
	''' </summary>
	Friend Sub LoadPatternSpecsMaterialGroupsCombo()
		Dim cnMaterialsDB As New SqlCeConnection(gsMaterialsData)
		Dim sSQL As String
		Dim dt As New DataTable
		Dim dr As DataRow
		Dim i As Integer
		Dim sType As String
		Dim da As SqlCeDataAdapter

		sType = "Material"

		Try
			sSQL = "SELECT * FROM MaterialGroups WHERE Type = '" & sType & "' ORDER BY Name"

			da = New SqlCeDataAdapter(sSQL, cnMaterialsDB)

			da.Fill(dt)

			cboMaterialGroup.Properties.Items.Clear()

			' The loop reads each row through the counter i rather than the loop variable; both
			' advance together, so dr is always the current row.
			For Each row As Object In dt.Rows
				dr = dt.Rows(i)
				sType = dr("Type")
				' The Type check repeats the WHERE filter, and rows with a null Name are skipped.
				' VB's And evaluates both sides, and neither side can throw here.
				If System.DBNull.Value.Equals(dr("Name")) = False And sType = "Material" Then
					cboMaterialGroup.Properties.Items.Add(CStr(dr("Name")))
				End If
				i += 1
			Next

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Refills cboSpecFabrics with the names of active materials in the given group, sorted by
	''' name. sGroup is quote-escaped, so a group name containing an apostrophe still matches.
	''' </summary>
	Friend Sub LoadPatternSpecsFabricsCombo(ByVal sGroup As String)
		Dim cnMaterialsDB As New SqlCeConnection(gsMaterialsData)
		Dim sSQL As String
		Dim dt As New DataTable
		Dim dr As DataRow
		Dim i As Integer

		Dim da As SqlCeDataAdapter

		Try
			sSQL = "SELECT * FROM Materials WHERE MaterialGroup = '" & Replace(sGroup, "'", "''") & "' ORDER BY Name"

			da = New SqlCeDataAdapter(sSQL, cnMaterialsDB)

			da.Fill(dt)

			cboSpecFabrics.Properties.Items.Clear()

			If dt.Rows.Count > 0 Then
				For Each row As DataRow In dt.Rows
					dr = dt.Rows(i)
					' CBool on a DBNull Active value throws, which ends the fill at that row;
					' GeneralError reports it and the combo keeps the names added so far.
					If CBool(dr("Active")) Then
						cboSpecFabrics.Properties.Items.Add(CStr(dr("Name")))
					End If
					i += 1
				Next
			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Rebuilds tvTrims as a flat list of active materials whose Type is Trim or Notion. The query
	''' has no filter or ORDER BY, so nodes follow the table's returned order.
	''' </summary>
	Friend Sub LoadPatternSpecsTrimsListBox()
		Dim cnMaterialsDB As New SqlCeConnection(gsMaterialsData)
		Dim sSQL As String
		Dim dt As New DataTable
		Dim dr As DataRow
		Dim i As Integer
		Dim sType As String

		Dim da As SqlCeDataAdapter

		Try
			sSQL = "SELECT * FROM Materials"

			da = New SqlCeDataAdapter(sSQL, cnMaterialsDB)

			da.Fill(dt)

			tvTrims.Nodes.Clear()

			If dt.Rows.Count > 0 Then
				For Each row As DataRow In dt.Rows
					' i counts every row of Materials, including inactive and non-trim rows, so
					' the index passed on is the row's position in the whole table, not its
					' position among trims.
					dr = dt.Rows(i)
					If CBool(dr("Active")) Then
						sType = CStr(dr("Type"))
						'Just assign a number here for whatever the Notion number it can hold
						'there is no way there will be this many notions
						'we can worry about this later
						If sType = "Trim" Or sType = "Notion" Then
							' The row position becomes the image choice in SetTrimsTree; for
							' example, a trim in the fourth row of the table is passed 3 and gets
							' image 3.
							SetTrimsTree(CStr(dr("Name")), i)
						End If
					End If
					i += 1
				Next
			End If

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			dt.Dispose()
		End Try

	End Sub

	''' <summary>
	''' Adds one top-level node per call, with the upper-cased name as both its text and its Tag,
	''' and picks its image from the row index i.
	''' </summary>
	Private Sub SetTrimsTree(ByVal sTrimName As String, ByVal i As Integer)

		Dim iOffset As Integer

		Try
			' Indexes above 9 are shifted down by 10 only once: row 12 uses image 2, row 9 keeps
			' image 9, and row 25 becomes 15.
			If i > 9 Then
				iOffset = i - 10
			Else
				iOffset = i
			End If

			' A newly added root node has no children for ExpandAll to open; EnsureVisible scrolls
			' the tree so the newest trim is in view.
			RootNode = tvTrims.Nodes.Add(CStr(sTrimName.ToUpper))
			RootNode.Tag = CStr(sTrimName.ToUpper)
			RootNode.ImageIndex = iOffset
			RootNode.SelectedImageIndex = iOffset
			RootNode.ExpandAll()
			RootNode.EnsureVisible()

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		End Try

	End Sub

End Module
