' Fills the designer's style-picker list boxes from the shared udtStyle and udtStyleText state.
' For main styles it reads the Styles table of the SQL Server CE database named by gsDesignerData
' instead. Each loader clears its list, adds the entries allowed by the current style, armhole,
' sleeve, hem, yoke or dart settings, then selects the entry whose text matches the stored choice
' in udtStyleText. LoadSleevesListBox can rewrite udtStyle.SleeveStyle, which
' LoadSleeveCuffsListBox branches on, so a cuff list built before the sleeve list reflects the
' earlier sleeve code. Each method catches its own exceptions and passes them to GeneralError with
' its method name.
Option Explicit On

Imports System.Data.SqlServerCe
Imports DevExpress.XtraEditors

Module modLoadListBoxes
	''' <summary>
	''' Rebuilds lstMainStyles with one entry per non-null value of column sColumn in the Styles
	''' table. Rows come in table order unless gbSortAlphabet is True, in which case they are
	''' ordered by that same column.
	''' </summary>
	Friend Sub LoadMainStylesListBox(ByVal sColumn As String)
		' Image index 0 is attached to every main-style entry.
		Dim iImage As Integer = 0
		Dim sSQL As String
		Dim DataAdapt As SqlCeDataAdapter
		Dim DS As New DataTable
		Dim DR As DataRow
		Dim DBConnection As New SqlCeConnection(gsDesignerData)
	Dim iLoop As Integer
	Dim iCount As Integer

		Try

		With lstMainStyles
				.Items.Clear()
				If gbSortAlphabet = True Then
					' sColumn is joined into the SQL text as an identifier, so it must name a real
					' column of Styles. It is both the sort key and the column whose values are
					' displayed.
					sSQL = "SELECT * FROM Styles ORDER BY " & sColumn
				Else
					sSQL = "SELECT * FROM Styles"
				End If
				' Fill opens the closed connection itself and closes it again afterwards, so no
				' explicit Open or Close is needed here.
				DataAdapt = New SqlCeDataAdapter(sSQL, DBConnection)
				DataAdapt.Fill(DS)

				iCount = DS.Rows.Count
				'Loop thru the recordset counting the number of garments
				For Each DR In DS.Rows
					' iLoop starts at 0 and rises by one per pass, so the indexed row is the same
					' row the For Each has just supplied. For example, on the third pass iLoop is
					' 2 and Rows(2) is the current row.
					DR = DS.Rows.Item(iLoop)
					' Rows whose column is null are skipped, so the list can hold fewer entries
					' than the table has rows. An empty table leaves the list empty.
					If DBNull.Value.Equals(DR(sColumn)) = False Then
						.Items.Add(DR(sColumn).ToString, iImage)
					End If
					iLoop = iLoop + 1
				Next
			End With

		Catch ex As Exception
			Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
			GeneralError(sProcName, ex)
		Finally
			' Both the table and the connection are disposed even when the query throws, after
			' GeneralError has been called.
			DS.Dispose()
			DBConnection.Dispose()
		End Try

	End Sub

    ''' <summary>
    ''' Looks up the style whose garment-type column equals sStyleName and copies that row's
    ''' matching Tags column into iTag. iTag is left untouched when no row matches, when the tag is
    ''' null, or when any error occurs, so callers should give it a default first.
    ''' </summary>
    Friend Sub GetMainStyleTag(ByVal sStyleName As String, ByRef iTag As Integer)
        Dim sSQL As String
        Dim DataAdapt As SqlCeDataAdapter
        Dim DS As New DataTable
        Dim DR As DataRow
        Dim DBConnection As New SqlCeConnection(gsDesignerData)

        Try

            ' The column compared is named by udtStyle.sGarmentType at run time. Only the style
            ' name travels as a parameter; the column name is joined into the text.
            sSQL = "SELECT * FROM Styles WHERE " & udtStyle.sGarmentType & " = @StyleName"
            DataAdapt = New SqlCeDataAdapter(sSQL, DBConnection)
            ' A Nothing name is replaced by an empty string, so it matches only rows whose column
            ' holds an empty string rather than raising an error.
            DataAdapt.SelectCommand.Parameters.AddWithValue("@StyleName", If(sStyleName, String.Empty))
            DataAdapt.Fill(DS)

            ' When several rows share the name, only the first one returned is used.
            If DS.Rows.Count <> 0 Then
                DR = DS.Rows.Item(0)
                ' The tag column name is the garment-type column name with "Tags" appended. For
                ' example, a type column called X is read from column XTags.
                If DBNull.Value.Equals(DR(udtStyle.sGarmentType & "Tags")) = False Then
                    ' CInt throws on a value it cannot convert. The Catch then reports the error
                    ' and iTag keeps its previous value.
                    iTag = CInt(DR(udtStyle.sGarmentType & "Tags"))
                End If
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        Finally
            DS.Dispose()
            DBConnection.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Validates the current sleeve code against the chosen style, then rebuilds lstSleeveStyles
    ''' from udtStyle.ArmholeType. It may force a new sleeve code, enables or disables the list by
    ''' style, and finally selects the stored sleeve, raglan or kimono choice.
    ''' </summary>
    Friend Sub LoadSleevesListBox()
        ' Image index 5 is attached to every sleeve entry.
        Dim iImage As Integer = 5
        Dim sSQL As String
        Dim DS As DataTable
        Dim DR As DataRow
        Dim DBConnection As SqlCeConnection
        Dim iLoop As Integer
        Dim iCount As Integer
        ' The list stays enabled unless the style is one of those named further down.
        Dim bEnabled As Boolean = True

        Try

            'Add in reset of sleeves when changing styles
            If udtStyle.SleeveStyle = 11 And udtStyleText.UStyle <> "Caftan" And udtStyleText.UStyle <> "Oversized" And udtStyleText.UStyle <> "Casual" And udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Oversized Shirt" And udtStyleText.UStyle <> "Hoodie" And udtStyleText.UStyle <> "Straight Arm" Then
                ' Sleeve code 11 survives only for the seven styles named in the condition. For
                ' any other UStyle the sleeve drops back to code 0, "No Sleeve", and gdCapDiff is
                ' cleared along with it.
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 13 survives only for Dolman and Poncho. For example, a style switch from Dolman
            ' to Raglan with SleeveStyle 13 resets it here to 0, and if ArmholeType is 6 the Case
            ' 6 branch below then sets it to 12.
            If udtStyle.SleeveStyle = 13 And udtStyleText.UStyle <> "Dolman" And udtStyleText.UStyle <> "Poncho" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 12 survives only for the Raglan and Warm Up styles.
            If udtStyle.SleeveStyle = 12 And udtStyleText.UStyle <> "Raglan" And udtStyleText.UStyle <> "Warm Up" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 16 survives only for the Kimono style.
            If udtStyle.SleeveStyle = 16 And udtStyleText.UStyle <> "Kimono" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            With lstSleeveStyles
                ' Every branch clears the list before adding entries. Cases 6, 7 and 8 also
                ' overwrite the sleeve code, so the resets above only decide the outcome for the
                ' other armhole types.
                Select Case udtStyle.ArmholeType
                    Case 3 'Faced armholes
                        .Items.Clear()
                        .Items.Add("No Sleeve", iImage)
                        .Items.Add("Binding", iImage)
                        .Items.Add("Set In", iImage)
                        .Items.Add("Bell", iImage)
                        .Items.Add("Cap", iImage)
                        .Items.Add("Pleated", iImage)
                        .Items.Add("Center Placket", iImage)
                    ' Bolero Vest gets the same strapped list without Facing, leaving two entries.
                    Case 4 ' Strapped armhole
                        .Items.Clear()
                        .Items.Add("No Sleeve", iImage)
                        If udtStyleText.UStyle <> "Bolero Vest" Then .Items.Add("Facing", iImage)
                        .Items.Add("Binding", iImage)
                    Case 5 ' Sleeveless Armholes - Dress Shirt and Wrap Shirt and Banded Tank
                        .Items.Clear()
                        .Items.Add("No Sleeve", iImage)
                        .Items.Add("Binding", iImage)
                        .Items.Add("Oversized", iImage)

                        'Add in reset of sleeves when changing styles
                        If udtStyle.SleeveStyle = 11 And udtStyleText.UStyle <> "Caftan" And udtStyleText.UStyle <> "Oversized" And udtStyleText.UStyle <> "Casual" And udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Oversized Shirt" And udtStyleText.UStyle <> "Hoodie" And udtStyleText.UStyle <> "Straight Arm" Then
                            udtStyle.SleeveStyle = 0
                            udtStyleText.SleeveStyle = "No Sleeve"
                            gdCapDiff = 0
                        End If
                    ' The raglan armhole always forces sleeve code 12, "Raglan". The Raglan style
                    ' itself is offered only the three raglan sub-styles, while every other style
                    ' gets the full sleeve list.
                    Case 6 '  Raglan 
                        .Items.Clear()
                        udtStyle.SleeveStyle = 12
                        udtStyleText.SleeveStyle = "Raglan"
                        Select Case udtStyleText.UStyle
                            Case "Raglan"
                                .Items.Add("One Piece", iImage)
                                .Items.Add("Two Piece", iImage)
                                .Items.Add("No Dart", iImage)
                            Case Else
                                .Items.Add("No Sleeve", iImage)
                                .Items.Add("Facing", iImage)
                                .Items.Add("Binding", iImage)
                                .Items.Add("Set In", iImage)
                                .Items.Add("Cap", iImage)
                                .Items.Add("Short Cap", iImage)
                                .Items.Add("Bell", iImage)
                                .Items.Add("Bishop", iImage)
                                .Items.Add("Split", iImage)
                                .Items.Add("Darted Split", iImage)
                                .Items.Add("Pleated", iImage)
                                .Items.Add("Center Placket", iImage)
                                .Items.Add("Two Piece", iImage)
                                .Items.Add("Overarm Seam", iImage)
                        End Select
                    ' This armhole forces code 13, "Dolman". The list then holds only the two
                    ' sub-style shapes, which the selection step matches against KimonoStyle.
                    Case 7 '  Sleeve
                        .Items.Clear()
                        udtStyle.SleeveStyle = 13
                        udtStyleText.SleeveStyle = "Dolman"
                        .Items.Add("Rounded", iImage)
                        .Items.Add("Squared", iImage)
                    ' This armhole forces code 16, "Kimono", with the same two shapes as Case 7.
                    Case 8 '  Short Sleeve
                        .Items.Clear()
                        udtStyle.SleeveStyle = 16
                        udtStyleText.SleeveStyle = "Kimono"
                        .Items.Add("Rounded", iImage)
                        .Items.Add("Squared", iImage)
                    ' Side Placket gets three entries. Every other style gets fifteen, or fourteen
                    ' for Dress Shirt, which omits Facing.
                    Case Else
                        .Items.Clear()
                        Select Case udtStyleText.UStyle
                            Case "Side Placket"
                                .Items.Add("No Sleeve", iImage)
                                .Items.Add("Binding", iImage)
                                .Items.Add("Set In", iImage)
                            Case Else
                                .Items.Add("No Sleeve", iImage)
                                If udtStyleText.UStyle <> "Dress Shirt" Then .Items.Add("Facing", iImage)
                                .Items.Add("Binding", iImage)
                                .Items.Add("Set In", iImage)
                                .Items.Add("Cap", iImage)
                                .Items.Add("Short Cap", iImage)
                                .Items.Add("Bell", iImage)
                                .Items.Add("Bishop", iImage)
                                .Items.Add("Split", iImage)
                                .Items.Add("Darted Split", iImage)
                                .Items.Add("Pleated", iImage)
                                .Items.Add("Center Placket", iImage)
                                .Items.Add("Two Piece", iImage)
                                .Items.Add("Mock Two Piece", iImage)
                                .Items.Add("Overarm Seam", iImage)
                        End Select
                End Select

                'Vests and others does not have sleeves
                Select Case udtStyleText.UStyle
                    ' These styles still receive a filled list, but it is shown disabled.
                    Case "Classic Vest", "Wrap Shirt", "Banded Tank", "Formal Vest", "Overalls", "Bib Top", "Poncho", "Warm Up", "Cape", "Hooded Wrap"
                        bEnabled = False
                End Select
                lstSleeveStyles.Enabled = bEnabled
                ' Codes 13 and 16 share KimonoStyle because both lists hold only Rounded and
                ' Squared. Code 12 uses RaglanStyle. Any other code matches the plain sleeve name,
                ' which the resets above may have just set to "No Sleeve".
                Select Case udtStyle.SleeveStyle
                    Case 13, 16 'Kimono
                        lstSleeveStyles.SelectedItem = udtStyleText.KimonoStyle
                    Case 12 'Raglan
                        lstSleeveStyles.SelectedItem = udtStyleText.RaglanStyle
                    Case Else
                        lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
                End Select
            End With


        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' There is no Finally here because no database objects are opened in this method.
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds lstSleeveCuffStyles from the style, sleeve hem shape, sleeve code and sleeve seam.
    ''' bEnabled switches the cuff list and both cuff size combos together, and when False also
    ''' clears the stored cuff outside style loading.
    ''' </summary>
    Friend Sub LoadSleeveCuffsListBox(ByVal bEnabled As Boolean)
        ' Image index 7 is attached to every cuff entry.
        Dim iImage As Integer = 7
        Dim sImage As String

        Try
            'Clear the list box
            lstSleeveCuffStyles.Items.Clear()
            ' sImage holds the style name, not an image index.
            sImage = udtStyleText.UStyle
            Select Case sImage
                ' Side Placket gets only two cuffs and bypasses the Casing and Roll Up checks
                ' below, because those checks sit inside Case Else.
                Case "Side Placket"
                    lstSleeveCuffStyles.Items.Add("No Cuff", iImage)
                    lstSleeveCuffStyles.Items.Add("Binding", iImage)
                Case Else
                    Select Case udtStyle.SleeveHemShape
                        ' Hem shape 1 is the only shape that offers Facing or Binding. Which of
                        ' them appear depends on the sleeve code.
                        Case 1
                            Select Case udtStyle.SleeveStyle
                                ' Sleeve codes 13 and 16 get Binding and Faced Zipper but no
                                ' Facing.
                                Case 13, 16 'Kimono Sleeve
                                    lstSleeveCuffStyles.Items.Add("No Cuff", iImage)
                                    lstSleeveCuffStyles.Items.Add("Binding", iImage)
                                    lstSleeveCuffStyles.Items.Add("Barrel", iImage)
                                    lstSleeveCuffStyles.Items.Add("Shirt", iImage)
                                    lstSleeveCuffStyles.Items.Add("French", iImage)
                                    lstSleeveCuffStyles.Items.Add("Mock French", iImage)
                                    lstSleeveCuffStyles.Items.Add("Western", iImage)
                                    lstSleeveCuffStyles.Items.Add("Wing", iImage)
                                    lstSleeveCuffStyles.Items.Add("Band", iImage)
                                    lstSleeveCuffStyles.Items.Add("Angled", iImage)
                                    lstSleeveCuffStyles.Items.Add("Tab", iImage)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", iImage)
                                    lstSleeveCuffStyles.Items.Add("Faced Zipper", iImage)
                                ' Code 100 gets Binding but neither Facing nor Faced Zipper.
                                Case 100 '  Skorts
                                    lstSleeveCuffStyles.Items.Add("No Cuff", iImage)
                                    lstSleeveCuffStyles.Items.Add("Binding", iImage)
                                    lstSleeveCuffStyles.Items.Add("Barrel", iImage)
                                    lstSleeveCuffStyles.Items.Add("Shirt", iImage)
                                    lstSleeveCuffStyles.Items.Add("French", iImage)
                                    lstSleeveCuffStyles.Items.Add("Mock French", iImage)
                                    lstSleeveCuffStyles.Items.Add("Western", iImage)
                                    lstSleeveCuffStyles.Items.Add("Wing", iImage)
                                    lstSleeveCuffStyles.Items.Add("Band", iImage)
                                    lstSleeveCuffStyles.Items.Add("Angled", iImage)
                                    lstSleeveCuffStyles.Items.Add("Tab", iImage)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", iImage)
                                Case Else
                                    lstSleeveCuffStyles.Items.Add("No Cuff", iImage)
                                    lstSleeveCuffStyles.Items.Add("Facing", iImage)
                                    lstSleeveCuffStyles.Items.Add("Binding", iImage)
                                    lstSleeveCuffStyles.Items.Add("Barrel", iImage)
                                    lstSleeveCuffStyles.Items.Add("Shirt", iImage)
                                    lstSleeveCuffStyles.Items.Add("French", iImage)
                                    lstSleeveCuffStyles.Items.Add("Mock French", iImage)
                                    lstSleeveCuffStyles.Items.Add("Western", iImage)
                                    lstSleeveCuffStyles.Items.Add("Wing", iImage)
                                    lstSleeveCuffStyles.Items.Add("Band", iImage)
                                    lstSleeveCuffStyles.Items.Add("Angled", iImage)
                                    lstSleeveCuffStyles.Items.Add("Tab", iImage)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", iImage)
                                    lstSleeveCuffStyles.Items.Add("Faced Zipper", iImage)
                            End Select
                        ' Any other hem shape gets twelve cuffs, without Facing or Binding.
                        Case Else

                            lstSleeveCuffStyles.Items.Add("No Cuff", iImage)
                            lstSleeveCuffStyles.Items.Add("Barrel", iImage)
                            lstSleeveCuffStyles.Items.Add("Shirt", iImage)
                            lstSleeveCuffStyles.Items.Add("French", iImage)
                            lstSleeveCuffStyles.Items.Add("Mock French", iImage)
                            lstSleeveCuffStyles.Items.Add("Western", iImage)
                            lstSleeveCuffStyles.Items.Add("Wing", iImage)
                            lstSleeveCuffStyles.Items.Add("Band", iImage)
                            lstSleeveCuffStyles.Items.Add("Angled", iImage)
                            lstSleeveCuffStyles.Items.Add("Tab", iImage)
                            lstSleeveCuffStyles.Items.Add("Ribbing", iImage)
                            lstSleeveCuffStyles.Items.Add("Faced Zipper", iImage)

                    End Select
                    ' The extra cuffs below are added only for sleeve codes outside this list.
                    Select Case udtStyle.SleeveStyle
                        Case 3, 4, 5, 8, 10, 11, 13, 14, 16, 17, 18, 100
                            'Bolero, Classic Vest, Wrap Shirt, Banded Tanks - no setion
                        Case Else
                            ' Casing requires seam 2 and hem shape 1, and is never offered for
                            ' Warm Up or Poncho.
                            If udtStyle.SleeveSeam = 2 And udtStyle.SleeveHemShape = 1 Then
                                If udtStyleText.UStyle <> "Warm Up" And udtStyleText.UStyle <> "Poncho" Then
                                    lstSleeveCuffStyles.Items.Add("Casing", iImage)
                                End If
                            End If
                            ' Roll Up requires hem shape 1 and a seam of 1, 2 or 3. For example,
                            ' sleeve code 2 with seam 2, hem shape 1 and style Raglan gives the
                            ' fourteen Case Else cuffs plus Casing and Roll Up, sixteen entries in
                            ' all.
                            If udtStyle.SleeveHemShape = 1 Then
                                If udtStyleText.UStyle <> "Warm Up" And udtStyleText.UStyle <> "Poncho" Then
                                    Select Case udtStyle.SleeveSeam
                                        Case 1, 2, 3
                                            lstSleeveCuffStyles.Items.Add("Roll Up", iImage)
                                    End Select
                                End If
                            End If
                    End Select
            End Select
            ' The three cuff controls are always switched together.
            lstSleeveCuffStyles.Enabled = bEnabled
            cmbSleeveCuffWidth.Enabled = bEnabled
            cmbSleeveCuffLength.Enabled = bEnabled

            'Added here to handle no sleeves
            If bEnabled = False And gbLoadStyle = False Then
                ' When cuffs are disabled and gbLoadStyle is False, the stored cuff is reset to
                ' code 0, "No Cuff", and the sleeve placket is disabled. When gbLoadStyle is True,
                ' the stored cuff is kept as it is.
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
                EnableSleevePlacket(False)
            End If

            ' Selection happens after the possible reset, so a disabled list shows "No Cuff"
            ' rather than the earlier cuff.
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds lstFNeckStyles from the front yoke flag and yoke seam when a front yoke is set.
    ''' Otherwise it builds the list from the style name and garment type, then selects the stored
    ''' front neckline.
    ''' </summary>
    Friend Sub LoadFrontNecklinesListBox()
        ' Image index 6 is attached to every neckline entry.
        Dim iImage As Integer = 6

        Try
            lstFNeckStyles.Items.Clear()

            ' With a front yoke the style name is ignored and only YokeSeam picks the list: seam 3
            ' gives three entries, seam 2 gives seven, and any other seam gives nine.
            If udtStyle.FYoke = True Then
                Select Case udtStyle.YokeSeam
                    Case 3 'Front No Yoke
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Boat", iImage)
                        End With
                    Case 2 'Front No Yoke
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Boat", iImage)
                            .Items.Add("Vee Boat", iImage)
                        End With
                    Case Else
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Boat", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                        End With
                End Select
                ' Exit Sub leaves before the selection at the end of the method, so the yoke
                ' branch has to select here itself.
                lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
                Exit Sub
            Else 'No Yoke Front

                ' Without a yoke, each style family gets its own fixed list. Any style not named
                ' falls to Case Else.
                Select Case udtStyleText.UStyle
                    Case "Dress Shirt"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                        End With
                    Case "Sweatshirt" 'Add 2/15 - Sweat jacket and Sweatshirt was not in list box sweatshirt added
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Boat", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Tunic", iImage)
                        End With
                    Case "Peplum", "Tail Coat"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Boat", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Shelley", iImage)
                            .Items.Add("Lapel", iImage)
                            .Items.Add("Shawl", iImage)
                            .Items.Add("Surplice", iImage)
                        End With
                    ' Garment type 5 removes Surplice and Band here, leaving twelve entries
                    ' instead of fourteen.
                    Case "Oversized Shirt", "Oversized", "Casual Shirt", "Casual", "Caftan"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Shelley", iImage)
                            .Items.Add("Lapel", iImage)
                            .Items.Add("Shawl", iImage)
                            If giGarmentType <> 5 Then .Items.Add("Surplice", iImage)
                            If giGarmentType <> 5 Then .Items.Add("Band", iImage)
                            .Items.Add("Diagonal", iImage)
                            .Items.Add("Tunic", iImage)
                        End With
                    ' Classic Vest differs from Formal Vest only in adding Shelley and Lapel.
                    ' Neither vest list offers Boat.
                    Case "Classic Vest"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Shelley", iImage)
                            .Items.Add("Lapel", iImage)
                            .Items.Add("Shawl", iImage)
                        End With
                    Case "Formal Vest"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Shawl", iImage)
                        End With
                    Case "Cape"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Shelley", iImage)
                            .Items.Add("Lapel", iImage)
                            .Items.Add("Shawl", iImage)
                            .Items.Add("Surplice", iImage)
                            .Items.Add("Band", iImage)
                            .Items.Add("Diagonal", iImage)
                        End With
                    Case "Raglan"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Lapel", iImage)
                            .Items.Add("Tunic", iImage)
                        End With
                    Case "Leotard", "Bodysuit"
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Boat", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                        End With
                    ' The default list has sixteen entries, or fourteen when giGarmentType is 5.
                    Case Else
                        With lstFNeckStyles
                            .Items.Add("Jewel", iImage)
                            .Items.Add("Jeweled Vee", iImage)
                            .Items.Add("Crew", iImage)
                            .Items.Add("Scoop", iImage)
                            .Items.Add("Straight Vee", iImage)
                            .Items.Add("Curved Vee", iImage)
                            .Items.Add("Boat", iImage)
                            .Items.Add("Vee Boat", iImage)
                            .Items.Add("Square", iImage)
                            .Items.Add("Shelley", iImage)
                            .Items.Add("Lapel", iImage)
                            .Items.Add("Shawl", iImage)
                            'Only show this on 4 - 12 sizes for formal gowns and only
                            'on full length dresses
                            If giGarmentType <> 5 Then .Items.Add("Surplice", iImage)
                            If giGarmentType <> 5 Then .Items.Add("Band", iImage)
                            .Items.Add("Diagonal", iImage)
                            .Items.Add("Tunic", iImage)
                        End With
                End Select
            End If
            ' SelectedItem is matched by text, so the stored neckline must be spelled exactly as
            ' one of the added entries.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' When FDarts is 1, shows a fixed thirteen-entry neckline list without Boat, Vee Boat or
    ''' Tunic. For any other dart setting it falls back to the yoke and style rules of
    ''' LoadFrontNecklinesListBox.
    ''' </summary>
    Friend Sub LoadFrontNecklinesByDartStyles()
        Dim iImage As Integer = 6 'Tabbed Picture

        Try
            Select Case udtStyle.FDarts
                Case 1
                    lstFNeckStyles.Items.Clear()
                    lstFNeckStyles.Items.Add("Jewel", iImage)
                    lstFNeckStyles.Items.Add("Jeweled Vee", iImage)
                    lstFNeckStyles.Items.Add("Crew", iImage)
                    lstFNeckStyles.Items.Add("Scoop", iImage)
                    lstFNeckStyles.Items.Add("Straight Vee", iImage)
                    lstFNeckStyles.Items.Add("Curved Vee", iImage)
                    lstFNeckStyles.Items.Add("Square", iImage)
                    lstFNeckStyles.Items.Add("Shelley", iImage)
                    lstFNeckStyles.Items.Add("Lapel", iImage)
                    lstFNeckStyles.Items.Add("Shawl", iImage)
                    lstFNeckStyles.Items.Add("Surplice", iImage)
                    lstFNeckStyles.Items.Add("Band", iImage)
                    lstFNeckStyles.Items.Add("Diagonal", iImage)
                Case Else
                    ' The called method clears the list, selects the stored neckline itself, and
                    ' reports its own errors.
                    LoadFrontNecklinesListBox()
            End Select
            ' This repeats the selection for the fallback path and makes it for the FDarts 1 list,
            ' which sets no selection of its own.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
