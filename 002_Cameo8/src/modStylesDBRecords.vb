' Reads and writes rows of the Styles table in a SQL Server Compact database at gsStylesData, and
' turns them into the style tree, list view and combo box, or into the shared udtStyle record.
' Each loader pulls the whole table ordered by StyleNum and filters rows in code against udtShow
' or udtGlobal settings, handing accepted rows to SetStyleTree or SetPatternSetupTree. A single
' style is keyed by udtStyle.StyleNum together with udtGlobal.BodyType in every select, update and
' delete. AddStyleSheet chains the parts: CheckForStyleRecord decides between UpdateStyleRecord
' and SaveStyleRecord, and SaveStyleRecord itself finishes by calling UpdateStyleRecord. The tree
' and record methods share module fields rather than passing state between them.
Imports System.Data.SqlServerCe
Module modStylesDBRecords
    ''' <summary>
    ''' Holds the text of the last validation prompt AddStyleSheet shows through CustomBox.
    ''' </summary>
    Private sMsg As String = Nothing
    ''' <summary>
    ''' Child node most recently added by SetStyleTree or SetPatternSetupTree; it is reused for
    ''' every child, so it only ever refers to the last one built.
    ''' </summary>
    Private Nodx As TreeNode = Nothing
    ''' <summary>
    ''' Top node for the style currently being added to tvStyles, overwritten on every call to
    ''' either tree builder.
    ''' </summary>
    Private RootNode As TreeNode = Nothing

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a quoted SQL literal; for example O'Neil
    ''' becomes O''Neil, which the database reads back as O'Neil. Every string typed by the user
    ''' passes through this before being concatenated into SQL in this module.
    ''' </summary>
    Private Function SqlText(sValue As String) As String
        Return Replace(sValue, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds tvStyles from scratch with one root node per style that passes the udtShow filters.
    ''' Rows arrive sorted by StyleNum, so the tree appears in that order.
    ''' </summary>
    Friend Sub LoadStylesListBox()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim SQLString As String
        Dim StylesRS As New DataTable
        Dim recStylesRS As DataRow
        Dim I As Integer
        Try
            ' The tree is emptied before the query runs, so if the query fails the tree is left
            ' empty rather than holding stale entries.
            modSMControlArrays.tvStyles.Nodes.Clear()
            SQLString = "SELECT * FROM Styles ORDER BY StyleNum"
            Dim MyCommand = New SqlCeDataAdapter(SQLString, MyConnection)
            ' Fill opens and closes the connection itself when it is handed a closed one, which is
            ' why no Open or Close call appears around it.
            MyCommand.Fill(StylesRS)

            For Each recStylesRS In StylesRS.Rows
                recStylesRS = StylesRS.Rows(I)
                ' ShowView picks the filter. With 1, only rows whose StyleActive is true are kept.
                ' With 2, rows are kept whose DateCreated falls between ShowFrom and ShowTo, both
                ' ends included, whether active or not. Any other value applies only the body
                ' type, season and garment type checks.
                If udtShow.ShowView = 1 Then
                    If recStylesRS("StyleActive") Then
                        If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                            ' A setting of "All" matches every season. Otherwise the text must
                            ' match exactly, so "Spring" does not match "spring". The garment type
                            ' check below works the same way.
                            If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                    ' A DBNull in BodyType, Season or GarmentType makes CInt or
                                    ' CStr throw. That ends the loop and goes to GeneralError, and
                                    ' the styles added before that row stay in the tree.
                                    SetStyleTree(recStylesRS("StyleNum"), recStylesRS("StyleActive"), recStylesRS("StyleName"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                End If
                            End If
                        End If
                    End If

                ElseIf udtShow.ShowView = 2 Then
                    ' The date test is inclusive at both ends. With ShowFrom and ShowTo on the
                    ' same day, only styles stamped that day pass, assuming the stored date has no
                    ' time part.
                    If CDate(recStylesRS("DateCreated")) >= udtShow.ShowFrom And CDate(recStylesRS("DateCreated")) <= udtShow.ShowTo Then
                        If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                            If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                    SetStyleTree(recStylesRS("StyleNum"), recStylesRS("StyleActive"), recStylesRS("StyleName"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                End If
                            End If
                        End If
                    End If
                Else
                    ' This is the unfiltered view: every style of the current body type, season
                    ' and garment type is shown, active or not.
                    If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                        If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                            If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                SetStyleTree(recStylesRS("StyleNum"), recStylesRS("StyleActive"), recStylesRS("StyleName"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                            End If
                        End If
                    End If
                End If
                I += 1
            Next recStylesRS
        Catch ex As Exception
            ' The name of the failing method is passed so GeneralError can report where the
            ' exception arose.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Only the DataTable is disposed here. The adapter and connection go out of scope when
            ' the method returns.
            StylesRS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Adds one ListViewItem to lvwStyles for every row in Styles, without filtering. The columns
    ''' are the style number, body type name, garment type, season, and Yes or No status flags.
    ''' </summary>
    Friend Sub LoadStyleViewerListBox()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim SQLString, sBodyType As String
        Dim StylesRS As New DataTable
        Dim recStylesRS As DataRow
        ' iCounter tracks the same row as the For Each and serves only to re-read it by index.
        Dim iCounter As Integer
        Dim recVTDATA As ListViewItem
        Try
            SQLString = "SELECT * FROM Styles ORDER BY StyleNum"
            Dim MyCommand = New SqlCeDataAdapter(SQLString, MyConnection)
            MyCommand.Fill(StylesRS)

            For Each recStylesRS In StylesRS.Rows
                recStylesRS = StylesRS.Rows(iCounter)
                recVTDATA = New ListViewItem With {
                    .Text = CStr(recStylesRS("StyleNum"))
                }
                ' This writes to the shared udtGlobal.BodyType for each row. After the loop it
                ' holds the last row's body type, or an earlier row's value if the last one was
                ' null, so any code that relies on it should reset it afterward.
                If Not DBNull.Value.Equals(recStylesRS("BodyType")) Then
                    udtGlobal.BodyType = CInt(recStylesRS("BodyType"))
                End If
                sBodyType = GetBodyType()
                recVTDATA.SubItems.Add(sBodyType)
                ' A null column adds no subitem at all, so on that row every later value sits one
                ' column to the left of its heading.
                If Not DBNull.Value.Equals(recStylesRS("GarmentType")) Then
                    recVTDATA.SubItems.Add(CStr(recStylesRS("GarmentType")))
                End If

                If Not DBNull.Value.Equals(recStylesRS("Season")) Then
                    recVTDATA.SubItems.Add(CStr(recStylesRS("Season")))
                End If

                If Not DBNull.Value.Equals(recStylesRS("Schedule")) Then
                    ' Schedule and the other bit columns are converted with CBool and worded by
                    ' GetYesNo.
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("Schedule"))))
                End If

                If Not DBNull.Value.Equals(recStylesRS("PatternSheet")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("PatternSheet"))))
                End If

                ' Tags are counted as done when TagsDone equals NumPieces. A new row from
                ' SaveStyleRecord has TagsDone -1 and NumPieces 0, so it shows No here. A style
                ' with 6 pieces and 6 tags shows Yes. Neither column is null-checked, so a null in
                ' either throws and stops the load.
                If CInt(recStylesRS("TagsDone")) = CInt(recStylesRS("NumPieces")) Then
                    recVTDATA.SubItems.Add("Yes")
                Else
                    recVTDATA.SubItems.Add("No")
                End If

                ' Works like the tags column, comparing RulesDone with NumPieces. A new style
                ' starts at -1 against 0, so it shows No.
                If CInt(recStylesRS("RulesDone")) = CInt(recStylesRS("NumPieces")) Then
                    recVTDATA.SubItems.Add("Yes")
                Else
                    recVTDATA.SubItems.Add("No")
                End If

                ' And and AndAlso bind tighter than Or, so this reads as (CGR not null and true)
                ' Or (MGR not null and true). Either grading alone makes the column Yes; both must
                ' be false or null for No.
                If Not DBNull.Value.Equals(recStylesRS("CGRGradingDone")) AndAlso CBool(recStylesRS("CGRGradingDone")) Or Not DBNull.Value.Equals(recStylesRS("MGRGradingDone")) AndAlso CBool(recStylesRS("MGRGradingDone")) Then
                    recVTDATA.SubItems.Add("Yes")
                Else
                    recVTDATA.SubItems.Add("No")
                End If

                If Not DBNull.Value.Equals(recStylesRS("LayoutSaved")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("LayoutSaved"))))
                End If

                If Not DBNull.Value.Equals(recStylesRS("SpecSheet")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("SpecSheet"))))
                End If

                If Not DBNull.Value.Equals(recStylesRS("SewingSpecSheet")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("SewingSpecSheet"))))
                End If

                If Not DBNull.Value.Equals(recStylesRS("CostSheet")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("CostSheet"))))
                End If

                If Not DBNull.Value.Equals(recStylesRS("PatternSpecSheet")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("PatternSpecSheet"))))
                End If

                If Not DBNull.Value.Equals(recStylesRS("StyleActive")) Then
                    recVTDATA.SubItems.Add(GetYesNo(CBool(recStylesRS("StyleActive"))))
                End If

                ' Items.Add returns the item it was given, so the Tag set next points the item at
                ' itself.
                Dim lvw As ListViewItem = modSMControlArrays.lvwStyles.Items.Add(recVTDATA)
                lvw.Tag = recVTDATA
                ' Only the local reference is cleared. The item stays in the list view.
                recVTDATA = Nothing

                iCounter += 1
            Next recStylesRS
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            StylesRS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Fills tvStyles for pattern sheet setup from active styles only, using SetPatternSetupTree so
    ''' the root icon reflects whether a pattern sheet exists. Date range, body type, season and
    ''' garment type are filtered as in LoadStylesListBox.
    ''' </summary>
    Friend Sub LoadPatternSheetSetupListbox()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim SQLString As String
        Dim StylesRS As New DataTable
        Dim recStylesRS As DataRow
        Dim I As Integer
        Try
            ' The tree is cleared before the query, so a failed query leaves it empty.
            modSMControlArrays.tvStyles.Nodes.Clear()
            SQLString = "SELECT * FROM Styles ORDER BY StyleNum"
            Dim MyCommand = New SqlCeDataAdapter(SQLString, MyConnection)
            MyCommand.Fill(StylesRS)

            For Each recStylesRS In StylesRS.Rows
                recStylesRS = StylesRS.Rows(I)
                ' The column value is an Object here, converted to Boolean at run time; a null
                ' StyleActive throws and ends the load.
                If recStylesRS("StyleActive") Then
                    ' Unlike LoadStylesListBox, only view 2 applies a date range. Every other
                    ' ShowView value falls to the Else branch with no date test.
                    If udtShow.ShowView = 2 Then
                        If CDate(recStylesRS("DateCreated")) >= udtShow.ShowFrom And CDate(recStylesRS("DateCreated")) <= udtShow.ShowTo Then
                            ' The two flags choose the rows. Both true shows every style, only
                            ' ShowPatternSheets shows styles that have a pattern sheet, and only
                            ' ShowNoPatternSheets shows those without one. With both false, no
                            ' branch matches and nothing is added.
                            If udtShow.ShowPatternSheets And udtShow.ShowNoPatternSheets Then
                                If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                                    If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                        If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                            SetPatternSetupTree(recStylesRS("StyleNum"), recStylesRS("PatternSheet"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                        End If
                                    End If
                                End If
                            ElseIf udtShow.ShowPatternSheets And Not udtShow.ShowNoPatternSheets Then
                                If recStylesRS("PatternSheet") Then
                                    If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                                        If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                            If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                                SetPatternSetupTree(recStylesRS("StyleNum"), recStylesRS("PatternSheet"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                            End If
                                        End If
                                    End If
                                End If
                            ElseIf Not udtShow.ShowPatternSheets And udtShow.ShowNoPatternSheets Then
                                ' CBool(...) = False keeps rows whose PatternSheet is false. A
                                ' null PatternSheet makes CBool throw, which ends the load.
                                If CBool(recStylesRS("PatternSheet")) = False Then
                                    If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                                        If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                            If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                                SetPatternSetupTree(recStylesRS("StyleNum"), recStylesRS("PatternSheet"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    Else
                        ' This block repeats the three pattern sheet cases from the dated branch,
                        ' without the DateCreated test.
                        If udtShow.ShowPatternSheets And udtShow.ShowNoPatternSheets Then
                            If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                                If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                    If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                        SetPatternSetupTree(recStylesRS("StyleNum"), recStylesRS("PatternSheet"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                    End If
                                End If
                            End If
                        ElseIf udtShow.ShowPatternSheets And Not udtShow.ShowNoPatternSheets Then
                            If recStylesRS("PatternSheet") Then
                                If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                                    If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                        If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                            SetPatternSetupTree(recStylesRS("StyleNum"), recStylesRS("PatternSheet"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                        End If
                                    End If
                                End If
                            End If
                        ElseIf Not udtShow.ShowPatternSheets And udtShow.ShowNoPatternSheets Then
                            If CBool(recStylesRS("PatternSheet")) = False Then
                                If CInt(recStylesRS("BodyType")) = udtShow.ShowBodyType Then
                                    If CStr(recStylesRS("Season")) = udtShow.ShowSeason Or udtShow.ShowSeason = "All" Then
                                        If CStr(recStylesRS("GarmentType")) = udtShow.ShowGarmentType Or udtShow.ShowGarmentType = "All" Then
                                            SetPatternSetupTree(recStylesRS("StyleNum"), recStylesRS("PatternSheet"), recStylesRS("GarmentType"), recStylesRS("Season"), recStylesRS("Upgraded"))
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
                I += 1
            Next recStylesRS
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            StylesRS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Returns True when at least one Styles row has the current udtStyle.StyleNum and
    ''' udtGlobal.BodyType. The same style number under a different body type counts as a separate
    ''' record.
    ''' </summary>
    Friend Function CheckForStyleRecord() As Boolean
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim SQLString As String
        Dim StylesRS As New DataTable
        Try
            ' BodyType is concatenated as a bare number and StyleNum as a quoted, escaped string.
            ' A style number of AB'1 with body type 2 produces WHERE StyleNum = 'AB''1' AND
            ' BodyType = 2.
            SQLString = "SELECT * FROM Styles WHERE StyleNum = '" & SqlText(udtStyle.StyleNum) & "' AND BodyType = " & udtGlobal.BodyType
            Dim MyCommand = New SqlCeDataAdapter(SQLString, MyConnection)
            MyCommand.Fill(StylesRS)

            If StylesRS.Rows.Count <> 0 Then
                ' The function's return value starts as False. It is set only when rows are found,
                ' so an empty result or an exception caught below both return False.
                CheckForStyleRecord = True
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            StylesRS.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Inserts a new Styles row from udtStyle and udtGlobal.BodyType, stamped with today's date.
    ''' Progress columns are seeded with fixed values: TagsDone and RulesDone -1, piece and dart
    ''' counts 0, piece and dart text empty, and every done flag 'False'. It then calls
    ''' UpdateStyleRecord to write the columns the insert leaves out.
    ''' </summary>
    Friend Sub SaveStyleRecord()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim MyCommand = New SqlCeCommand
        Dim SQLString As String
        Try
            MyCommand.Connection = MyConnection
            MyConnection.Open()
            ' Concatenating a VB Boolean gives the text True or False, so StyleActive is written
            ' the same way as the literal 'False' flags. The date is written as short date text in
            ' the current culture.
            SQLString = "INSERT INTO Styles(StyleNum, BodyType, StyleType, StyleName, Season, StyleActive, GarmentType, DateCreated, SizeRange, CGRTableName, MGRTableName, TagsDone, RulesDone, NumPieces, NumDarts, PieceNames, PieceTypes, BodySide, CenterDart, NeckDart, ArmscyeDart, ShoulderDart, SideDart, AboveWaistDart, BelowWaistDart, CGRGradingDone, MGRGradingDone, MTFDone, CGRGradeMethod, MGRGradeMethod, Upgraded, LayoutSaved) VALUES ('" & SqlText(udtStyle.StyleNum) & "', " & udtGlobal.BodyType & ", " & udtStyle.StyleType & ", '" & SqlText(udtStyle.StyleName) & "', '" & SqlText(udtStyle.Season) & "', '" & udtStyle.StyleActive & "', '" & SqlText(udtStyle.sGarmentType) & "', '" & Today.ToShortDateString & "', '" & SqlText(udtStyle.SizeRange) & "', '" & SqlText(udtStyle.CGRTableName) & "', '" & SqlText(udtStyle.MGRTableName) & "', -1, -1, 0, 0, '', '', '', '', '', '', '', '', '', '', 'False', 'False', 'False', 'False', 'False', 'False', 'False')"
            MyCommand.CommandText = SQLString
            MyCommand.ExecuteNonQuery()
            ' These flags are reset to match the values just inserted, so UpdateStyleRecord does
            ' not write a previous style's sheet flags onto the new row.
            udtStyle.CGRGradingDone = False
            udtStyle.MGRGradingDone = False
            udtStyle.MTFDone = False
            udtStyle.PatternSheet = False
            udtStyle.SpecSheet = False
            udtStyle.SewingSpecSheet = False
            udtStyle.CostSheet = False
            udtStyle.PatternSpecSheet = False
            ' UpdateStyleRecord opens its own connection, and it runs while this method's
            ' connection is still open. It fills Description, Sketch, TechDrawing, Schedule,
            ' Colors and ColorPalette, and it refreshes the tree if frmStyles is showing.
            UpdateStyleRecord()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            ' Close runs even when Open failed. Closing a connection that was never opened does
            ' not throw.
            MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites the descriptive and sheet flag columns of the row matching udtStyle.StyleNum and
    ''' udtGlobal.BodyType from udtStyle. StyleNum, BodyType, DateCreated and the grading and
    ''' progress columns are left as they are. If no row matches, nothing changes and no error is
    ''' raised.
    ''' </summary>
    Friend Sub UpdateStyleRecord()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim MyCommand = New SqlCeCommand
        Dim SQLString As String
        Try
            MyCommand.Connection = MyConnection
            MyConnection.Open()

            ' Text fields are escaped with SqlText. Boolean flags are concatenated straight in as
            ' True or False, and BodyType as a number. The closing quote of ColorPalette ends the
            ' literal, so WHERE can follow it directly.
            SQLString = "UPDATE Styles SET " _
                            & "StyleName = '" & SqlText(udtStyle.StyleName) & "', " _
                            & "Season = '" & SqlText(udtStyle.Season) & "', " _
                            & "StyleActive = '" & udtStyle.StyleActive & "', " _
                            & "GarmentType = '" & SqlText(udtStyle.sGarmentType) & "', " _
                            & "Description = '" & SqlText(udtStyle.Description) & "', " _
                            & "Sketch = '" & SqlText(udtStyle.Sketch) & "', " _
                            & "TechDrawing = '" & SqlText(udtStyle.TechDrawing) & "', " _
                            & "PatternSheet = '" & udtStyle.PatternSheet & "', " _
                            & "SpecSheet = '" & udtStyle.SpecSheet & "', " _
                            & "SewingSpecSheet = '" & udtStyle.SewingSpecSheet & "', " _
                            & "CostSheet = '" & udtStyle.CostSheet & "', " _
                            & "PatternSpecSheet = '" & udtStyle.PatternSpecSheet & "', " _
                            & "Schedule = '" & udtStyle.Schedule & "', " _
                            & "SizeRange = '" & SqlText(udtStyle.SizeRange) & "', " _
                            & "Colors = '" & SqlText(udtStyle.Colors) & "', " _
                            & "ColorPalette = '" & SqlText(udtStyle.ColorPaletteName) & "'" _
                            & "WHERE StyleNum = '" & SqlText(udtStyle.StyleNum) & "' AND BodyType = " & udtGlobal.BodyType
            MyCommand.CommandText = SQLString
            MyCommand.ExecuteNonQuery()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            MyConnection.Close()
        End Try
        ' The tree refresh happens after the Finally, so it runs even when the update failed and
        ' the error was already reported.
        If frmStyles.Visible Then
            LoadStylesListBox()
        End If
    End Sub

    ''' <summary>
    ''' Copies the Styles row for udtStyle.StyleNum and udtGlobal.BodyType into the fields of
    ''' udtStyle. Only the first row is used if more than one matches. When no row matches, udtStyle
    ''' is left untouched.
    ''' </summary>
    Friend Sub LoadStyleRecord()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim SQLString As String
        Dim StylesRS As New DataTable
        Dim recStylesRS As DataRow
        Try
            SQLString = "SELECT * FROM Styles WHERE StyleNum = '" & SqlText(udtStyle.StyleNum) & "' AND BodyType = " & udtGlobal.BodyType
            Dim MyCommand = New SqlCeDataAdapter(SQLString, MyConnection)
            MyCommand.Fill(StylesRS)

            If StylesRS.Rows.Count <> 0 Then
                recStylesRS = StylesRS.Rows(0)
                ' Each field is copied only when its column is not null. A null column leaves the
                ' value udtStyle already held, which may come from a previously loaded style
                ' unless ClearStyleSheet ran first.
                If Not DBNull.Value.Equals(recStylesRS("StyleName")) Then
                    udtStyle.StyleName = recStylesRS("StyleName")
                End If
                If Not DBNull.Value.Equals(recStylesRS("Season")) Then
                    udtStyle.Season = recStylesRS("Season")
                End If
                If Not DBNull.Value.Equals(recStylesRS("GarmentType")) Then
                    udtStyle.sGarmentType = recStylesRS("GarmentType")
                End If
                If Not DBNull.Value.Equals(recStylesRS("DateCreated")) Then
                    ' DateCreated is trimmed and stored as text. ClearStyleSheet resets it to an
                    ' empty string.
                    udtStyle.DateCreated = Trim(recStylesRS("DateCreated"))
                End If
                If Not DBNull.Value.Equals(recStylesRS("StyleActive")) Then
                    udtStyle.StyleActive = recStylesRS("StyleActive")
                End If
                If Not DBNull.Value.Equals(recStylesRS("SizeRange")) Then
                    udtStyle.SizeRange = recStylesRS("SizeRange")
                End If
                If Not DBNull.Value.Equals(recStylesRS("CGRTableName")) Then
                    udtStyle.CGRTableName = recStylesRS("CGRTableName")
                End If
                If Not DBNull.Value.Equals(recStylesRS("MGRTableName")) Then
                    udtStyle.MGRTableName = recStylesRS("MGRTableName")
                End If
                If Not DBNull.Value.Equals(recStylesRS("CGRGradingDone")) Then
                    udtStyle.CGRGradingDone = recStylesRS("CGRGradingDone")
                End If
                If Not DBNull.Value.Equals(recStylesRS("MGRGradingDone")) Then
                    udtStyle.MGRGradingDone = recStylesRS("MGRGradingDone")
                End If
                If Not DBNull.Value.Equals(recStylesRS("MTFDone")) Then
                    udtStyle.MTFDone = recStylesRS("MTFDone")
                End If
                If Not DBNull.Value.Equals(recStylesRS("Description")) Then
                    udtStyle.Description = recStylesRS("Description")
                End If

                If Not DBNull.Value.Equals(recStylesRS("Sketch")) Then
                    udtStyle.Sketch = recStylesRS("Sketch")
                End If

                If Not DBNull.Value.Equals(recStylesRS("TechDrawing")) Then
                    udtStyle.TechDrawing = recStylesRS("TechDrawing")
                End If

                If Not DBNull.Value.Equals(recStylesRS("PatternSheet")) Then
                    udtStyle.PatternSheet = recStylesRS("PatternSheet")
                End If

                If Not DBNull.Value.Equals(recStylesRS("SpecSheet")) Then
                    udtStyle.SpecSheet = recStylesRS("SpecSheet")
                End If

                If Not DBNull.Value.Equals(recStylesRS("SewingSpecSheet")) Then
                    udtStyle.SewingSpecSheet = recStylesRS("SewingSpecSheet")
                End If

                If Not DBNull.Value.Equals(recStylesRS("CostSheet")) Then
                    udtStyle.CostSheet = recStylesRS("CostSheet")
                End If

                If Not DBNull.Value.Equals(recStylesRS("PatternSpecSheet")) Then
                    udtStyle.PatternSpecSheet = recStylesRS("PatternSpecSheet")
                End If

                If Not DBNull.Value.Equals(recStylesRS("Schedule")) Then
                    udtStyle.Schedule = recStylesRS("Schedule")
                End If
                If Not DBNull.Value.Equals(recStylesRS("Colors")) Then
                    udtStyle.Colors = recStylesRS("Colors")
                End If
                If Not DBNull.Value.Equals(recStylesRS("ColorPalette")) Then
                    udtStyle.ColorPaletteName = recStylesRS("ColorPalette")
                End If

                If Not DBNull.Value.Equals(recStylesRS("Upgraded")) Then
                    udtStyle.Upgraded = recStylesRS("Upgraded")
                End If
                If Not DBNull.Value.Equals(recStylesRS("StyleType")) Then
                    udtStyle.StyleType = recStylesRS("StyleType")
                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            StylesRS.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Deletes every Styles row matching udtStyle.StyleNum and udtGlobal.BodyType, then rebuilds
    ''' tvStyles. Schedules, sheets and files are deleted separately by DeleteStyleSheet.
    ''' </summary>
    Friend Sub DeleteStyleRecord()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim MyCommand = New SqlCeCommand
        Dim SQLString As String
        Try
            MyCommand.Connection = MyConnection
            MyConnection.Open()
            SQLString = "DELETE FROM Styles WHERE StyleNum = '" & SqlText(udtStyle.StyleNum) & "' AND BodyType = " & udtGlobal.BodyType
            MyCommand.CommandText = SQLString
            MyCommand.ExecuteNonQuery()
            ' The tree is reloaded inside the Try, so a failed delete skips the reload and leaves
            ' the tree as it was.
            LoadStylesListBox()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            MyConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Validates the form, then inserts or updates the style and its schedule, so calling it a
    ''' second time for the same style updates rather than duplicates. Validation stops at the first
    ''' missing value, in the order style number, garment type, season, showing one message each
    ''' time.
    ''' </summary>
    Friend Sub AddStyleSheet()
        Try
            ' The style number is checked on the text box, but the record is keyed on
            ' udtStyle.StyleNum. The two must already agree before this runs.
            If modSMControlArrays.txtStyleNum.Text = "" Then
                sMsg = "Please enter a style number."
                CustomBox(sMsg, 1)
                Exit Sub
            ElseIf udtStyle.sGarmentType = "" Then
                sMsg = "Please select a garment type."
                CustomBox(sMsg, 1)
                Exit Sub
            ElseIf udtStyle.Season = "" Then
                sMsg = "Please select a season."
                CustomBox(sMsg, 1)
                Exit Sub
            End If

            ' Name and description are copied from the form into udtStyle before the save, because
            ' UpdateStyleRecord writes them from udtStyle.
            udtStyle.StyleName = modSMControlArrays.txtStyleName.Text
            udtStyle.Description = modSMControlArrays.txtDescription.Text

            ' For a new style, SaveStyleRecord already refreshes the tree through
            ' UpdateStyleRecord when frmStyles is visible. The explicit LoadStylesListBox reload
            ' below it runs regardless.
            If CheckForStyleRecord() Then
                UpdateStyleRecord()
            Else
                SaveStyleRecord()
                LoadStylesListBox()
            End If

            ' The schedule is saved after the style row, so it is written even if the style save
            ' failed; that failure is reported inside those methods and not rethrown here.
            If CheckForStyleScheduleRecord() Then
                UpdateStyleScheduleRecord()
            Else
                SaveStyleScheduleRecord()
            End If
            modSMControlArrays.txtStyleNum.Focus()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            ' Errors here go to GeneralErrorNoDialog, unlike the database methods above, which use
            ' GeneralError.
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets the style sheet form and udtStyle to a blank new style. StyleActive is set to True
    ''' and the created date box is set to today. udtStyle.StyleNum and udtGlobal.BodyType are not
    ''' touched, so the record key survives the clear.
    ''' </summary>
    Friend Sub ClearStyleSheet()
        ' On Error Resume Next skips any failing line and carries on, so one missing control or
        ' picture box does not stop the rest of the reset.
        On Error Resume Next
        Dim X As Integer

        ' The schedule and the CAD drawing are cleared before the text boxes, so the form is
        ' emptied from the drawing inward.
        ClearStyleSchedule()
        frmStyles.CAD1.ClearDrawing()
        frmStyles.CAD1.RedrawTool()
        'Clear Style Sheet
        modSMControlArrays.tvPatterns.Nodes.Clear()
        modSMControlArrays.txtStyleNum.Text = ""
        modSMControlArrays.txtStyleName.Text = ""
        modSMControlArrays.cboSeasons.Text = ""
        modSMControlArrays.cboGarmentType.Text = ""
        modSMControlArrays.txtDescription.Text = ""
        modSpecControlArrays.txtColors.Text = ""
        modSMControlArrays.txtDate.Text = Today.ToString
        udtStyle.StyleActive = True
        modSMControlArrays.chkStyleActive.Checked = udtStyle.StyleActive
        modControlArrays.picPhoto(1).Image = Nothing
        modControlArrays.picPhoto(2).Image = Nothing
        udtStyle.StyleName = ""
        udtStyle.Season = ""
        udtStyle.Colors = ""
        udtStyle.sGarmentType = ""
        udtStyle.Description = ""
        udtStyle.DateCreated = ""
        udtStyle.SizeRange = ""
        udtStyle.CGRGradingDone = False
        udtStyle.MGRGradingDone = False
        udtStyle.MTFDone = False
        udtStyle.PatternSheet = False
        udtStyle.SpecSheet = False
        udtStyle.SewingSpecSheet = False
        udtStyle.CostSheet = False
        udtStyle.PatternSpecSheet = False
        udtStyle.Sketch = ""
        udtStyle.TechDrawing = ""
        udtStyle.ColorPaletteName = ""
        ' Resets the ten colour slots 0 through 9: each colour is dropped, its swatch is made
        ' white and disabled, and NumColors is then set to 0.
        For X = 0 To 9
            udtColor.Color(X) = Nothing
            modSpecControlArrays.picColors(X).BackColor = Color.White
            modSpecControlArrays.picColors(X).Enabled = False
        Next X
        udtColor.NumColors = 0

    End Sub

    ''' <summary>
    ''' Removes a style and everything derived from it, in order: the Styles row, its schedule, both
    ''' spec tables, the cost sheet, the pattern spec sheet, its reports and files. It then reloads
    ''' the tree and clears the form.
    ''' </summary>
    Friend Sub DeleteStyleSheet()
        Try
            DeleteStyleRecord()
            DeleteStyleSchedule()
            ' The sheets are named after this style as frmSpecSetup names them, not after the last sheet opened
            udtSpecSheet.Name = If(CheckForInvalidTableName(udtStyle.StyleNum) OrElse CheckFirstLetterInTableName(udtStyle.StyleNum), "A_", "") & udtStyle.StyleNum
            ' The cost sheet and pattern spec sheet reuse the same derived name. For a style
            ' number S it is A_S when either table name check flags S, and plain S otherwise.
            udtCosting.Name = udtSpecSheet.Name : udtPatternSpecSheet.Name = udtSpecSheet.Name
            ' Type 0 and then type 1 select the two spec tables that DeleteSpecTable removes under
            ' the same name. The type is left at 1 afterward.
            udtSpecSheet.Type = 0
            DeleteSpecTable()
            udtSpecSheet.Type = 1
            DeleteSpecTable()
            DeleteCostSheet()
            DeletePatternSpecSheet()
            KillStyleReports()
            KillStyleFiles()
            ' The tree is rebuilt after every file and table deletion has run, so it reflects the
            ' final state. ClearStyleSheet comes last, blanking the form and the udtStyle fields.
            LoadStylesListBox()
            ClearStyleSheet()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralErrorNoDialog(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one root node for a style with fixed-order children: UPGRADED if flagged, the style
    ''' name if not empty, then garment type and season. Every node's Tag holds the upper-cased
    ''' style number, so whichever node is clicked resolves to its style. For example, ab12, active,
    ''' with no name, garment Dress and season Spring gives root AB12 with image 1 and two children,
    ''' "Garment Type: Dress" and "Season: Spring".
    ''' </summary>
    Private Sub SetStyleTree(sStyleNum As String, bActive As Boolean, sStyleName As String, sGarmentType As String, sSeason As String, bUpgraded As Boolean)
        RootNode = modSMControlArrays.tvStyles.Nodes.Add(sStyleNum.ToUpper)
        RootNode.Tag = sStyleNum.ToUpper

        ' The root icon reflects whether the style is active: image 0 for inactive and 1 for
        ' active. A Select Case on a Boolean covers both values.
        Select Case bActive
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case True
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select
        If bUpgraded Then
            Nodx = RootNode.Nodes.Add("UPGRADED")
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = sStyleNum.ToUpper
        End If

        If sStyleName <> "" Then
            Nodx = RootNode.Nodes.Add(sStyleName)
            Nodx.ImageIndex = 4
            Nodx.SelectedImageIndex = 4
            Nodx.Tag = sStyleNum.ToUpper
        End If
        Nodx = RootNode.Nodes.Add("Garment Type: " & sGarmentType)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sStyleNum.ToUpper
        Nodx = RootNode.Nodes.Add("Season: " & sSeason)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sStyleNum.ToUpper
        ' Expanding and scrolling happen per style when StylesExpand is set, so the last style
        ' added ends up scrolled into view.
        If udtShow.StylesExpand Then
            RootNode.ExpandAll()
            RootNode.EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Builds the same node shape as SetStyleTree, with three differences: the root icon shows
    ''' whether a pattern sheet exists rather than whether the style is active, no style name child
    ''' is added, and the garment type and season children carry the bare values without labels.
    ''' </summary>
    Private Sub SetPatternSetupTree(sStyleNum As String, bPatternSheet As Boolean, sGarmentType As String, sSeason As String, bUpgraded As Boolean)

        RootNode = modSMControlArrays.tvStyles.Nodes.Add(sStyleNum.ToUpper)
        RootNode.Tag = sStyleNum.ToUpper

        ' Image 0 marks a style with no pattern sheet and image 1 a style that has one.
        Select Case bPatternSheet
            Case False
                RootNode.ImageIndex = 0
                RootNode.SelectedImageIndex = 0
            Case True
                RootNode.ImageIndex = 1
                RootNode.SelectedImageIndex = 1
        End Select
        If bUpgraded Then
            Nodx = RootNode.Nodes.Add("UPGRADED")
            Nodx.ImageIndex = 7
            Nodx.SelectedImageIndex = 7
            Nodx.Tag = sStyleNum.ToUpper
        End If
        Nodx = RootNode.Nodes.Add(sGarmentType)
        Nodx.ImageIndex = 2
        Nodx.SelectedImageIndex = 2
        Nodx.Tag = sStyleNum.ToUpper
        Nodx = RootNode.Nodes.Add(sSeason)
        Nodx.ImageIndex = 3
        Nodx.SelectedImageIndex = 3
        Nodx.Tag = sStyleNum.ToUpper

        If udtShow.StylesExpand Then
            RootNode.ExpandAll()
            RootNode.EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Refills cboStyles with the style numbers of styles that are active, have the current
    ''' udtGlobal.BodyType and already have a pattern sheet. The list keeps the StyleNum order of
    ''' the query.
    ''' </summary>
    Friend Sub LoadStylesComboBox()
        Dim MyConnection = New SqlCeConnection(gsStylesData)
        Dim SQLString As String
        Dim StylesRS As New DataTable
        Dim recStylesRS As DataRow
        Dim I As Integer
        Try
            ' The combo box items are cleared before the query, so a failed query leaves the list
            ' empty.
            modSpecControlArrays.cboStyles.Properties.Items.Clear()
            SQLString = "SELECT * FROM Styles ORDER BY StyleNum"
            Dim MyCommand = New SqlCeDataAdapter(SQLString, MyConnection)
            MyCommand.Fill(StylesRS)

            For Each recStylesRS In StylesRS.Rows
                recStylesRS = StylesRS.Rows(I)
                ' All three tests run through run-time Boolean conversion of the column values, so
                ' a null in StyleActive or PatternSheet throws and ends the load at that row.
                If recStylesRS("StyleActive") Then
                    If CInt(recStylesRS("BodyType")) = udtGlobal.BodyType Then
                        If recStylesRS("PatternSheet") Then
                            modSpecControlArrays.cboStyles.Properties.Items.Add(CStr(recStylesRS("StyleNum")))
                        End If
                    End If
                End If
                I += 1
            Next recStylesRS
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        Finally
            StylesRS.Dispose()
        End Try
    End Sub

End Module
