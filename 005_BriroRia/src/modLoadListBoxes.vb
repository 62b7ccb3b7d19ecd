' Rebuilds the DevExpress image list boxes for garment styles, sleeves, sleeve cuffs and front
' necklines, and then selects the entry that matches the current choice. Style names come from the
' Styles table in the SQL Server Compact database named by gsDesignerData. The other lists are
' fixed in code and chosen from the shared udtStyle and udtStyleText state and the garment menu.
' Several loaders also write back to that shared state when the current choice does not fit, for
' example by resetting the sleeve to No Sleeve or by forcing a raglan or kimono sleeve. The cuff
' list reads udtStyle.SleeveStyle, which LoadSleevesListBox may change, so a cuff list built
' before the sleeve loader runs can reflect a sleeve that was reset afterwards. Every method
' catches its own exceptions and passes them to GeneralError, so a caller never sees a failure and
' may be left with a partly filled list.
Imports DevExpress.XtraEditors
Imports System.Reflection

Module modLoadListBoxes
	'*****************************************************************************************
	'Procedure : LoadMainStylesListBox
	'Purpose   : LOADS THE NAMES OF THE GARMENT STYLES INTO THE LISTBOX USED TO SELECT A NEW STYLE
	'Called By : menu selection
	'Calls     : none
	'****************************************************************************************
	Friend Sub LoadMainStylesListBox(sColumn As String)
		' Clears lstMainStyles and adds one entry for each Styles row, taking the text from the
		' column named by sColumn. i is the image index given to every entry, so all styles show
		' the same image, number 1.
		Dim i As Integer = 1
		Dim iCount As Integer
		Dim Connection As New SqlServerCe.SqlCeConnection(gsDesignerData)
		Dim sSQL As String
		Dim dt As New DataTable
		Dim dr As DataRow
		' Counts rows alongside the For Each loop, starting at 0. Because of this, dt.Rows(iRow)
		' at the top of the loop returns the same row that the loop has just handed out.
		Dim iRow As Integer


		Try
			' Clearing first means a repeat call replaces the list instead of adding to it.
			CType(lstMainStyles, ImageListBoxControl).Items.Clear()

			If gbSortAlphabet = True Then
				' sColumn goes into the SQL text as a column name, so it must name a real Styles
				' column. An unknown name makes the query fail; control then goes to the Catch and
				' the list stays empty. When gbSortAlphabet is False, no ORDER BY is sent and rows
				' arrive in whatever order the database returns them.
				sSQL = "SELECT * FROM Styles ORDER BY " & sColumn
			Else
				sSQL = "SELECT * FROM Styles"
			End If

			Dim daSuppliers As New SqlServerCe.SqlCeDataAdapter(sSQL, Connection)
			' Fill opens a closed connection itself and closes it again afterwards, so no explicit
			' Open is needed here.
			daSuppliers.Fill(dt)

			iCount = dt.Rows.Count

			For Each dr In dt.Rows

				' This reassignment keeps dr on the current row because iRow moves in step with
				' the enumeration.
				dr = dt.Rows(iRow)

				'check for null data
				If Not DBNull.Value.Equals(dr(sColumn)) Then

					' Rows whose sColumn value is DBNull are skipped, so the list can hold fewer
					' entries than dt.Rows.Count.
					With CType(lstMainStyles, ImageListBoxControl)
						.Items.Add(dr(sColumn).ToString, i)
					End With

				End If

				' The counter moves forward whether or not the row was null, so it never falls
				' behind the loop.
				iRow = iRow + 1

			Next dr

		Catch ex As Exception
			' GetCurrentMethod returns this Sub, so GeneralError receives the name
			' LoadMainStylesListBox. The exception is not rethrown, and the caller carries on with
			' whatever entries were added before the failure.
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		Finally
			' The Finally block runs after success, after an error and after an early exit, so the
			' table and the connection are always released here.
			dt.Dispose()
			Connection.Dispose()
		End Try

	End Sub
	'*****************************************************************************************
	'Procedure : GetMainStyleTag
	'
	'Purpose   :  GETS THE TAG NUMBER FROM THE STYLES TABLE USED FILTER MEASUREMENTS
	'
	'Called By :
	'
	'Calls     :
	'****************************************************************************************
	Friend Sub GetMainStyleTag(sStyleName As String, ByRef iTag As Integer)
		' Finds the Styles row whose column named by udtStyle.sGarmentType equals sStyleName, and
		' copies that row's companion column (the same name with Tags appended) into iTag. For
		' example, with a garment-type value of X the query is SELECT * FROM Styles WHERE X =
		' @StyleName, and the tag is read from column XTags. iTag is ByRef and is written only
		' when a matching row exists and its tag is not null, so callers should set a default
		' before calling.
		Dim Connection As New SqlServerCe.SqlCeConnection(gsDesignerData)
		Dim dt As New DataTable
		Dim dr As DataRow
		Dim sSQL As String

		Try
			' Only the column name is joined into the SQL text. The style name travels as a
			' parameter, so quotes or other characters in it cannot change the query.
			sSQL = "SELECT * FROM Styles WHERE " & udtStyle.sGarmentType & " = @StyleName"
			Dim daSuppliers As New SqlServerCe.SqlCeDataAdapter(sSQL, Connection)
			' A Nothing style name is sent as an empty string, so it matches rows whose column
			' holds an empty string.
			daSuppliers.SelectCommand.Parameters.AddWithValue("@StyleName", If(sStyleName, ""))
			daSuppliers.Fill(dt)
			' Exit Try leaves the Try block, but the Finally block still runs. With no match, iTag
			' keeps the value the caller passed in.
			If dt.Rows.Count = 0 Then Exit Try
			' When several rows share the style name, only the first row in the returned order is
			' used.
			dr = dt.Rows(0)

			If Not DBNull.Value.Equals(dr(udtStyle.sGarmentType & "Tags")) Then
				' The cell is converted implicitly from Object to Integer. A value that cannot be
				' converted throws before the assignment, so iTag is left unchanged and the error
				' goes to GeneralError.
				iTag = dr(udtStyle.sGarmentType & "Tags")
			End If

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		Finally
			dt.Dispose()
			Connection.Dispose()
		End Try


	End Sub
	'*****************************************************************************************
'Procedure : LoadSleevesListBox
'Purpose   : RESTORES THE COMPLETE LIST OF SLEEVES FOR LATER SELECTS THE LIST OF AVAILABLE
'                     SLEEVES BASED ON THE DESIGN
'Called By : SizesFinished.vb, MainStyles.Sub SelectStyleNumber
'Calls     : none
'*****************************************************************************************
	Friend Sub LoadSleevesListBox()
		' Works in four stages on the shared style state. First it drops a sleeve style that the
		' current garment style cannot carry. Next it rebuilds lstSleeveStyles from the armhole
		' type; some armhole types also force a sleeve style. Then it decides whether the list is
		' enabled, and finally it selects the current text. i is the image index (5) for every
		' item, and bEnabled starts True so that only the style and neckline checks below can turn
		' the list off.
		Dim i As Integer = 5
		Dim bEnabled As Boolean = True

		Try

			' Each of the five checks that open this method resets the sleeve when it is one that
			' only certain garment styles allow. For example, a CasualPoncho sleeve survives only
			' with Caftan, Oversized, Casual, Casual Shirt, Oversized Shirt, Hoodie or Straight
			' Arm, so switching the style to Peasant resets it. The remaining rules keep
			' PeasantFullCap only for Peasant, DeepArmhole only for Dolman or Poncho, Raglan only
			' for Raglan or Warm Up, and Kimono only for Kimono.
			If udtStyle.SleeveStyle = eSleeveStyles.CasualPoncho And
			   udtStyleText.UStyle <> "Caftan" And
			   udtStyleText.UStyle <> "Oversized" And
			   udtStyleText.UStyle <> "Casual" And
			   udtStyleText.UStyle <> "Casual Shirt" And
			   udtStyleText.UStyle <> "Oversized Shirt" And
			   udtStyleText.UStyle <> "Hoodie" And
			   udtStyleText.UStyle <> "Straight Arm" Then
				' The enum value, the display text and gdCapDiff are reset together so the three
				' stay consistent. Every sleeve reset in this method writes all three.
				udtStyle.SleeveStyle = 0
				udtStyleText.SleeveStyle = "No Sleeve"
				gdCapDiff = 0
			End If
			If udtStyle.SleeveStyle = eSleeveStyles.PeasantFullCap And udtStyleText.UStyle <> "Peasant" Then
				udtStyle.SleeveStyle = 0
				udtStyleText.SleeveStyle = "No Sleeve"
				gdCapDiff = 0
			End If

			If udtStyle.SleeveStyle = eSleeveStyles.DeepArmhole And _
			   udtStyleText.UStyle <> "Dolman" And _
			   udtStyleText.UStyle <> "Poncho" Then
				udtStyle.SleeveStyle = 0
				udtStyleText.SleeveStyle = "No Sleeve"
				gdCapDiff = 0
			End If

			If udtStyle.SleeveStyle = eSleeveStyles.Raglan And _
			   udtStyleText.UStyle <> "Raglan" And
			   udtStyleText.UStyle <> "Warm Up" Then
				udtStyle.SleeveStyle = 0
				udtStyleText.SleeveStyle = "No Sleeve"
				gdCapDiff = 0
			End If

			If udtStyle.SleeveStyle = eSleeveStyles.Kimono And udtStyleText.UStyle <> "Kimono" Then
				udtStyle.SleeveStyle = 0
				udtStyleText.SleeveStyle = "No Sleeve"
				gdCapDiff = 0
			End If

			'select all applicable menu choices base on armhole type selected.
			If udtStyle.ArmholeType = SetIn Then

				' Set-in armholes: Side Placket gets only three basic choices. Every other style
				' gets the long list, with Facing left out for Dress Shirt.
				With lstSleeveStyles
				.Items.Clear()
				End With

				'Bertha style sleeves are not supported when armhole type is set in (For now, maybe later)
				Select Case udtStyleText.UStyle
					Case "Side Placket"
						lstSleeveStyles.Items.Add("No Sleeve", i)
						lstSleeveStyles.Items.Add("Binding", i)
						lstSleeveStyles.Items.Add("Set In", i)
					Case Else
						With lstSleeveStyles
						.Items.Add("No Sleeve", i)
						If udtStyleText.UStyle <> "Dress Shirt" Then lstSleeveStyles.Items.Add("Facing", i)
						.Items.Add("Binding", i)
						.Items.Add("Set In", i)
						.Items.Add("Split", i)
						.Items.Add("Bell", i)
						.Items.Add("Bishop", i)
						.Items.Add("Full Cap", i)
						.Items.Add("Pleated", i)
						.Items.Add("Slit", i)
						.Items.Add("Mock Two Piece", i)
						.Items.Add("Ruched", i)
						.Items.Add("Ruffle", i)
						.Items.Add("Short Flange", i)
						.Items.Add("Flared Gored", i)
						.Items.Add("Fit/Flare", i)
						.Items.Add("Center Placket", i)
						End With
						End Select

			ElseIf udtStyle.ArmholeType = Drawstring Then

				' A drawstring armhole gets one fixed short list whatever the garment style.
				With lstSleeveStyles
				.Items.Clear()
				.Items.Add("No Sleeve", i)
				.Items.Add("Binding", i)
				.Items.Add("Set In", i)
				.Items.Add("Bell", i)
				.Items.Add("Full Cap", i)
				.Items.Add("Pleated", i)
				.Items.Add("Fit/Flare", i)
				.Items.Add("Slit", i)
				.Items.Add("Center Placket", i)
				End With

			ElseIf udtStyle.ArmholeType = Halter Then

				' Halter armholes offer only finishing options, and Facing is dropped for Pinafore
				' Vest.
				With lstSleeveStyles
				.Items.Clear()
				.Items.Add("No Sleeve", i)
				If udtStyleText.UStyle <> "Pinafore Vest" Then .Items.Add("Facing", i)
				.Items.Add("Binding", i)
				End With

			ElseIf udtStyle.ArmholeType = Strapless Then

				' Strapless armholes offer No Sleeve, Binding (except for Hoodie) and Oversized.
				With lstSleeveStyles
				.Items.Clear()
				.Items.Add("No Sleeve", i)
				If udtStyleText.UStyle <> "Hoodie" Then .Items.Add("Binding", i)
				.Items.Add("Oversized", i)


				' Applies the CasualPoncho rule from the top of the method again inside the
				' strapless branch. It changes only the shared state, not the list that was just
				' built.
				If udtStyle.SleeveStyle = eSleeveStyles.CasualPoncho And
					udtStyleText.UStyle <> "Caftan" And
					   udtStyleText.UStyle <> "Oversized" And
					   udtStyleText.UStyle <> "Casual" And
					   udtStyleText.UStyle <> "Casual Shirt" And
					   udtStyleText.UStyle <> "Oversized Shirt" And
					   udtStyleText.UStyle <> "Hoodie" And
					   udtStyleText.UStyle <> "Straight Arm" Then
					udtStyle.SleeveStyle = 0
					udtStyleText.SleeveStyle = "No Sleeve"
					gdCapDiff = 0
				End If
				End With

			ElseIf udtStyle.ArmholeType = Raglan Then
				With lstSleeveStyles
				.Items.Clear()
				' A raglan armhole forces the sleeve style to Raglan whatever was chosen before,
				' overriding any reset made above. For a Raglan garment style the list then holds
				' raglan sub-styles (One Piece, Two Piece, No Dart) instead of sleeve names, which
				' is why the final selection reads RaglanStyle.
				udtStyle.SleeveStyle = eSleeveStyles.Raglan
				udtStyleText.SleeveStyle = "Raglan"

				Select Case udtStyleText.UStyle
					Case "Raglan"
						.Items.Add("One Piece", i)
						.Items.Add("Two Piece", i)
						.Items.Add("No Dart", i)
					Case Else
						.Items.Add("No Sleeve", i)
						.Items.Add("Facing", i)
						.Items.Add("Binding", i)
						.Items.Add("Set In", i)
						.Items.Add("Cap", i)
						.Items.Add("Short Cap", i)
						.Items.Add("Bell", i)
						.Items.Add("Bishop", i)
						.Items.Add("Split", i)
						.Items.Add("Pleated", i)
						.Items.Add("Center Placket", i)
						.Items.Add("Mock Two Piece", i)
						.Items.Add("Overarm Seam", i)
				End Select
				End With

			ElseIf udtStyle.ArmholeType = DeepArmhole Then
				With lstSleeveStyles
				.Items.Clear()
				' A deep armhole forces the DeepArmhole sleeve with the text Dolman. The list
				' holds only the Rounded and Squared shapes, which the final selection matches
				' against KimonoStyle.
				udtStyle.SleeveStyle = eSleeveStyles.DeepArmhole
				udtStyleText.SleeveStyle = "Dolman"
				.Items.Add("Rounded", i)
				.Items.Add("Squared", i)
				End With

			ElseIf udtStyle.ArmholeType = NarrowArmhole Then
				With lstSleeveStyles
				.Items.Clear()
				' A narrow armhole forces the Kimono sleeve and offers the same two shapes, also
				' selected from KimonoStyle.
				udtStyle.SleeveStyle = eSleeveStyles.Kimono
				udtStyleText.SleeveStyle = "Kimono"
				.Items.Add("Rounded", i)
				.Items.Add("Squared", i)
				End With

			ElseIf udtStyle.ArmholeType = CutOnFlared Then
				' Cut-on-flared armholes force the peasant full-cap sleeve and skip the list
				' entirely. lstSleeveStyles is neither cleared nor refilled, so it keeps whatever
				' items the previous call left in it.
				udtStyle.SleeveStyle = eSleeveStyles.PeasantFullCap
				udtStyleText.SleeveStyle = "Peasant"

			Else
				' Any other armhole type gets the broadest sleeve list.
				With lstSleeveStyles
				.Items.Clear()
					.Items.Add("No Sleeve", i)
					.Items.Add("Facing", i)
					.Items.Add("Binding", i)
					.Items.Add("Set In", i)
					.Items.Add("Darted Cap", i)
					.Items.Add("Petal", i)
					.Items.Add("Bell", i)
					.Items.Add("Bishop", i)
					.Items.Add("Split", i)
					.Items.Add("Full Cap", i)
					.Items.Add("Short Cap", i)
					.Items.Add("Puffed Cap", i)
					.Items.Add("Puff", i)
					.Items.Add("Cut On Cap", i)
					.Items.Add("Cut On Flared", i)
					.Items.Add("Mock Two Piece", i)
					.Items.Add("Cowl", i)
					.Items.Add("Pleated", i)
					.Items.Add("Center Placket", i)
					.Items.Add("Slit", i)
					.Items.Add("Half Circle", i)
					.Items.Add("Leg O Mutton", i)
					.Items.Add("Juliet", i)
					.Items.Add("Lantern", i)
					.Items.Add("Ruched", i)
					.Items.Add("Ruffle", i)
					.Items.Add("Flange", i)
					.Items.Add("Short Flange", i)
					.Items.Add("Fit/Flare", i)
					.Items.Add("Flared Gored", i)
					.Items.Add("Overarm Seam", i)
				End With

			End If

			' These garment styles disable the sleeve list but leave its items and the stored
			' sleeve as they are. Of the checks from here to the enable line, only the halter
			' neckline also clears the sleeve value.
			Select Case udtStyleText.UStyle
				Case "Pinafore", "Formal Vest", "Overalls", "Bib Top", "Tie Top", "Strapless", _
				 "Classic Vest", "Sundress", "Halter", "Peasant", "Pinafore Vest", "Poncho", _
				 "Warm Up", "Shrug", "Cape", "Capelet", "Swing Cape", "Layered Cape", "Deco Cape", "Pleated Capelet", _
				 "Petal Capelet", "Cloak", "Hooded Wrap", "Crossover Wrap"
					bEnabled = False
			End Select

			Select Case udtStyle.FNeckline
				' A halter neckline both disables the list and resets the sleeve to No Sleeve,
				' even though the list was already filled above.
				Case eNeckline.HalterNeck
					bEnabled = False
					udtStyle.SleeveStyle = 0
					udtStyleText.SleeveStyle = "No Sleeve"
					gdCapDiff = 0
				Case eNeckline.PeterPan
					Select Case udtStyle.SleeveStyle
						' A Peter Pan neckline rejects only the CutOnCap and SlitCap sleeves. The
						' stored value is reset, but the list items are not changed.
						Case eSleeveStyles.CutOnCap, eSleeveStyles.SlitCap
							'not allowed style
							udtStyle.SleeveStyle = 0
							udtStyleText.SleeveStyle = "No Sleeve"
							gdCapDiff = 0
					End Select
			End Select

			' The enabled state is applied only after both checks, so either one can turn the list
			' off.
			lstSleeveStyles.Enabled = bEnabled

			' The selection runs last so that it sees the sleeve style after every reset and
			' forced value above. The raglan, deep and narrow armhole lists hold sub-style or
			' shape names, so those cases select from RaglanStyle or KimonoStyle; every other case
			' matches the sleeve text. For example, a narrow armhole forces Kimono above, so
			' KimonoStyle, such as Squared, is selected.
			Select Case udtStyle.SleeveStyle
				Case eSleeveStyles.Raglan
					CType(lstSleeveStyles, BaseListBoxControl).SelectedItem = udtStyleText.RaglanStyle

				Case eSleeveStyles.DeepArmhole, eSleeveStyles.Kimono
					CType(lstSleeveStyles, BaseListBoxControl).SelectedItem = udtStyleText.KimonoStyle

				Case Else
					CType(lstSleeveStyles, BaseListBoxControl).SelectedItem = udtStyleText.SleeveStyle

			End Select

		Catch ex As Exception
			' Because the resets are written before the later steps, an error here can leave the
			' shared sleeve state partly updated.
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub
	'*****************************************************************************************
	'Procedure : LoadSleeveCuffsListBox
	'Purpose   : RESTORES THE LIST OF SLEEVE CUFFS THAT MAY APPLY.
	'Called By : SizesLoad, cmbSleeves_ValueItems
	'Calls     : none
	'*****************************************************************************************
	Friend Sub LoadSleeveCuffsListBox(bEnabled As Boolean)
		' Rebuilds lstSleeveCuffStyles in two passes over the shared state. The first pass builds
		' a base list chosen by sleeve seam, hem shape and sleeve style. The second pass appends
		' the optional Casing and Roll Up entries at the end. bEnabled comes from the caller and
		' controls the cuff list and both cuff-size combos; i is the image index (7) for every
		' item.
		Dim i As Integer = 7
		Try
			CType(lstSleeveCuffStyles, ImageListBoxControl).Items.Clear()

			Select Case udtStyleText.UStyle
				' Side Placket gets only No Cuff and Binding. The extras pass sits inside the Case
				' Else, so Side Placket never gets Casing or Roll Up.
				Case "Side Placket"
					lstSleeveCuffStyles.Items.Add("No Cuff", i)
					lstSleeveCuffStyles.Items.Add("Binding", i)
				Case Else
					Select Case udtStyle.SleeveSeam
						' Raglan and princess seams get the short list of decorative cuffs
						' whatever the hem shape or sleeve style.
						Case eSleeveSeam.Raglan, eSleeveSeam.PrincessSeam
							With lstSleeveCuffStyles
								.Items.Add("No Cuff", i)
								.Items.Add("Binding", i)
								.Items.Add("Wing", i)
								.Items.Add("Band", i)
								.Items.Add("Stand Out", i)
								.Items.Add("Fold Back", i)
								.Items.Add("Petal", i)
								.Items.Add("Ruffle", i)
								.Items.Add("Flounce", i)
								.Items.Add("Offset Flounce", i)
								.Items.Add("Handkerchief", i)
							End With
						Case Else
							Select Case udtStyle.SleeveHemShape
								' With a straight hem, the sleeve style picks between three fuller
								' lists.
								Case eSleeveHemShape.Straight
									Select Case udtStyle.SleeveStyle
										' Deep armhole and kimono sleeves get the full cuff list
										' without Facing or Faced Zipper.
										Case eSleeveStyles.DeepArmhole, eSleeveStyles.Kimono
											With lstSleeveCuffStyles
												.Items.Add("No Cuff", i)
												.Items.Add("Binding", i)
												.Items.Add("Barrel", i)
												.Items.Add("Shirt", i)
												.Items.Add("French", i)
												.Items.Add("Mock French", i)
												.Items.Add("Western", i)
												.Items.Add("Wing", i)
												.Items.Add("Band", i)
												.Items.Add("Angled", i)
												.Items.Add("Tab", i)
												.Items.Add("Stand Out", i)
												.Items.Add("Fold Back", i)
												.Items.Add("Petal", i)
												.Items.Add("Tie", i)
												.Items.Add("Pleated", i)
												.Items.Add("Ruffle", i)
												.Items.Add("Flounce", i)
												.Items.Add("Offset Flounce", i)
												.Items.Add("Handkerchief", i)
												.Items.Add("Ribbing", i)
											End With

										' Flared sleeves with a straight hem add Faced Zipper.
										' PeasantFullCap appears here but not in the shaped-hem
										' flared set below, so with any other hem shape it falls
										' to that block's fuller Case Else list.
										Case eSleeveStyles.Ruffle, eSleeveStyles.RuffledFlare, eSleeveStyles.Flare, eSleeveStyles.PeasantFullCap, eSleeveStyles.ShortFlare, eSleeveStyles.FitFlare, eSleeveStyles.Peasant, eSleeveStyles.FlaredGored
											With lstSleeveCuffStyles
												.Items.Add("No Cuff", i)
												.Items.Add("Binding", i)
												.Items.Add("Barrel", i)
												.Items.Add("Shirt", i)
												.Items.Add("French", i)
												.Items.Add("Mock French", i)
												.Items.Add("Western", i)
												.Items.Add("Wing", i)
												.Items.Add("Band", i)
												.Items.Add("Angled", i)
												.Items.Add("Tab", i)
												.Items.Add("Stand Out", i)
												.Items.Add("Fold Back", i)
												.Items.Add("Petal", i)
												.Items.Add("Tie", i)
												.Items.Add("Pleated", i)
												.Items.Add("Ruffle", i)
												.Items.Add("Flounce", i)
												.Items.Add("Offset Flounce", i)
												.Items.Add("Handkerchief", i)
												.Items.Add("Ribbing", i)
												.Items.Add("Faced Zipper", i)
											End With
										' Other sleeves with a straight hem get Facing instead of
										' Faced Zipper.
										Case Else
											With lstSleeveCuffStyles
												.Items.Add("No Cuff", i)
												.Items.Add("Facing", i)
												.Items.Add("Binding", i)
												.Items.Add("Barrel", i)
												.Items.Add("Shirt", i)
												.Items.Add("French", i)
												.Items.Add("Mock French", i)
												.Items.Add("Western", i)
												.Items.Add("Wing", i)
												.Items.Add("Band", i)
												.Items.Add("Angled", i)
												.Items.Add("Tab", i)
												.Items.Add("Stand Out", i)
												.Items.Add("Fold Back", i)
												.Items.Add("Petal", i)
												.Items.Add("Tie", i)
												.Items.Add("Pleated", i)
												.Items.Add("Ruffle", i)
												.Items.Add("Flounce", i)
												.Items.Add("Offset Flounce", i)
												.Items.Add("Handkerchief", i)
												.Items.Add("Ribbing", i)
											End With
									End Select
								Case Else
									Select Case udtStyle.SleeveStyle
										' Flared sleeves with a shaped hem get only the short
										' decorative list, with none of the shirt-type cuffs such
										' as Barrel, Shirt or French.
										Case eSleeveStyles.Ruffle, eSleeveStyles.RuffledFlare, eSleeveStyles.Flare, eSleeveStyles.ShortFlare, eSleeveStyles.FitFlare, eSleeveStyles.Peasant, eSleeveStyles.FlaredGored
											With lstSleeveCuffStyles
												.Items.Add("No Cuff", i)
												.Items.Add("Binding", i)
												.Items.Add("Wing", i)
												.Items.Add("Band", i)
												.Items.Add("Stand Out", i)
												.Items.Add("Fold Back", i)
												.Items.Add("Petal", i)
												.Items.Add("Ruffle", i)
												.Items.Add("Flounce", i)
												.Items.Add("Offset Flounce", i)
												.Items.Add("Handkerchief", i)
											End With
										' Other sleeves with a shaped hem get the full list with
										' Faced Zipper but without Facing.
										Case Else
											With lstSleeveCuffStyles
												.Items.Add("No Cuff", i)
												.Items.Add("Binding", i)
												.Items.Add("Barrel", i)
												.Items.Add("Shirt", i)
												.Items.Add("French", i)
												.Items.Add("Mock French", i)
												.Items.Add("Western", i)
												.Items.Add("Wing", i)
												.Items.Add("Band", i)
												.Items.Add("Angled", i)
												.Items.Add("Tab", i)
												.Items.Add("Stand Out", i)
												.Items.Add("Fold Back", i)
												.Items.Add("Petal", i)
												.Items.Add("Tie", i)
												.Items.Add("Pleated", i)
												.Items.Add("Ruffle", i)
												.Items.Add("Flounce", i)
												.Items.Add("Offset Flounce", i)
												.Items.Add("Handkerchief", i)
												.Items.Add("Ribbing", i)
												.Items.Add("Faced Zipper", i)
											End With
									End Select
							End Select
					End Select

					' The extras are added after the base list, so Casing and Roll Up always
					' appear last. For the body and armhole styles listed in the first case
					' nothing is appended, but the base list built above is kept.
					Select Case udtStyle.SleeveStyle
						Case eSleeveStyles.Apron, eSleeveStyles.Bodysuit, eSleeveStyles.ButterflyTop, eSleeveStyles.CaplessTunic, _
						 eSleeveStyles.Caplet, eSleeveStyles.HammockApron, eSleeveStyles.MeditationTunic, _
						 eSleeveStyles.SwingTop, eSleeveStyles.TankDress, eSleeveStyles.DeepArmhole, eSleeveStyles.Kimono, _
						 eSleeveStyles.PeasantFullCap, eSleeveStyles.CasualPoncho
							' ALL THESE ARE NOT APPLICABLE TO SLEEVE CUFFS AND NO ITEMS ARE ADDED TO THIS LISTBOX
						Case eSleeveStyles.Palazzo
							' Palazzo gets Casing for a disk seam with a straight hem, without the
							' Warm Up and Poncho exclusion, and it never gets Roll Up.
							If udtStyle.SleeveSeam = eSleeveSeam.DiskSeam And udtStyle.SleeveHemShape = eSleeveHemShape.Straight Then lstSleeveCuffStyles.Items.Add("Casing", i)
						Case Else
							' Worked cases: a disk-seam, straight-hem sleeve on a style other than
							' Warm Up or Poncho passes both tests below and gets Casing and then
							' Roll Up. An in-seam straight sleeve gets only Roll Up. Any hem that
							' is not straight gets neither.
							If udtStyle.SleeveSeam = eSleeveSeam.DiskSeam And udtStyle.SleeveHemShape = eSleeveHemShape.Straight Then
								If udtStyleText.UStyle <> "Warm Up" And
									udtStyleText.UStyle <> "Poncho" Then _
							 lstSleeveCuffStyles.Items.Add("Casing", i)
							End If
							If udtStyle.SleeveHemShape = eSleeveHemShape.Straight Then
								If udtStyleText.UStyle <> "Warm Up" And
								   udtStyleText.UStyle <> "Poncho" Then
									Select Case udtStyle.SleeveSeam
										Case eSleeveSeam.InSeam, eSleeveSeam.Armscye, eSleeveSeam.DiskSeam
											lstSleeveCuffStyles.Items.Add("Roll Up", i)
									End Select
								End If
							End If
					End Select
			End Select

			' One flag enables or disables the cuff list and both cuff-size combos together.
			lstSleeveCuffStyles.Enabled = bEnabled
			cmbSleeveCuffWidth.Enabled = bEnabled
			cmbSleeveCuffLength.Enabled = bEnabled

			' DID USER SELECT *NO SLEEVE* DRAFT OPTION. IF SO DISABLE SLEEVES AND SLEEVE CUFF OPTIONS
			If bEnabled = False And gbLoadStyle = False Then
				' The stored cuff is cleared and the sleeve placket turned off only when the list
				' is disabled outside a style load. While gbLoadStyle is True, the saved cuff is
				' kept so the selection below can show it.
				udtStyle.SleeveCuff = 0
				udtStyleText.SleeveCuff = "No Cuff"
				EnableSleevePlacket(False)
			End If

			' Selecting after the possible reset means a cleared cuff shows as No Cuff.
			CType(lstSleeveCuffStyles, BaseListBoxControl).SelectedItem = udtStyleText.SleeveCuff

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub
	'*****************************************************************************************
	'Procedure : LoadFrontNecklinesListBoxes
	'Purpose   : RESTORES THE LIST OF NECKLINES BASED ON THE STYLE THAT WAS SELECTED AND 
	'             THE FRONT NECKLINE THAT APPLIES OF ITS INCLUSION IN THE STYLES NECKLINE TYPE LIST
	'Called By : SizesLoad, CollarsStyles, EstablishNecklineType, SelectFrontNecklines, 
	'            EstablishFrontNeckline
	'Calls     : none
	'*****************************************************************************************
	Friend Sub LoadFrontNecklinesListBox()
		' Picks the front neckline list first by main garment menu. For other menus it then checks
		' whether the front has a yoke and chooses by yoke seam or by garment style. Every path
		' that fills the list ends by selecting udtStyleText.FNeckline, and i is the image index
		' (6) for every item. Clearing first means each call replaces the list.
		Dim i As Integer = 6

		Try
			If lstFNeckStyles IsNot Nothing Then CType(lstFNeckStyles, ImageListBoxControl).Items.Clear()

			Select Case giGarmentType
				Case eMainGarmentMenus.Swimwear
					' Swimwear always gets the same five necklines, whatever the style or yoke.
					With lstFNeckStyles
						.Items.Add("Jewel", i)
						.Items.Add("Scoop", i)
						.Items.Add("Straight Vee", i)
						.Items.Add("Sweetheart", i)
						.Items.Add("Square", i)
					End With
					CType(lstFNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.FNeckline
				Case (eMainGarmentMenus.Wedding)
					' Wedding capelets get six necklines; every other wedding style gets the same
					' six plus Lapel.
					Select Case udtStyleText.UStyle
						Case "Capelet"
							With lstFNeckStyles
								.Items.Add("Jewel", i)
								.Items.Add("Jeweled Vee", i)
								.Items.Add("Scoop", i)
								.Items.Add("Straight Vee", i)
								.Items.Add("Sweetheart", i)
								.Items.Add("Square", i)
							End With
						Case Else
							With lstFNeckStyles
								.Items.Add("Jewel", i)
								.Items.Add("Jeweled Vee", i)
								.Items.Add("Scoop", i)
								.Items.Add("Straight Vee", i)
								.Items.Add("Sweetheart", i)
								.Items.Add("Square", i)
								.Items.Add("Lapel", i)
							End With
					End Select
					CType(lstFNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.FNeckline
				Case Else
					' With a front yoke, only the yoke seam decides and the garment style is
					' ignored. A princess-line yoke allows three necklines, an indicator-line yoke
					' seven, and any other seam ten.
					If udtStyle.FYoke = True Then
						Select Case udtStyle.YokeSeam
							Case eLineNames.PrincessLine
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Crew", i)
									.Items.Add("Boat", i)
								End With
							Case eLineNames.IndicatorLine
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
								End With
							Case Else
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
								End With
						End Select

						If lstFNeckStyles IsNot Nothing Then CType(lstFNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.FNeckline
					Else
						' Without a yoke, the garment style decides. Styles not named here fall to
						' the Case Else list.
						Select Case (udtStyleText.UStyle)

							Case "Side Placket"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Funnel", i)
									.Items.Add("Built Up", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Surplice", i)
									.Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									.Items.Add("Diagonal", i)
								End With

							' Puzzle and Deco allow only the three high, plain necklines, the same
							' as a princess-line yoke.
							Case "Puzzle", "Deco"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Crew", i)
									.Items.Add("Boat", i)
								End With

							Case "Ribbing Inset"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
								End With

							Case "Weskit"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									.Items.Add("Diagonal", i)
								End With

							Case "Panel", "Blazer"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									.Items.Add("Diagonal", i)
								End With

							Case "Box"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									.Items.Add("Vee Front", i)
									.Items.Add("Diagonal", i)
								End With

							' These cropped and tailed styles match the broad list but leave out
							' Band, Vee Front and Draped.
							Case "Peplum", "Tail Coat", "Crop Top", "Cropped"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Surplice", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									.Items.Add("Diagonal", i)
								End With

							Case "Tie Front"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
								End With

							' These loose styles leave out Boat and Vee Boat. Under the
							' SpecialEvent menu they also drop Surplice, Band and Vee Front.
							Case "Oversized Shirt", "Oversized", "Casual Shirt", "Casual", "Caftan"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									' The SpecialEvent test is repeated for each item it drops, so
									' the remaining items keep their order.
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Surplice", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Vee Front", i)
									.Items.Add("Diagonal", i)
								End With

							' Pinafore and formal vests leave out Boat, Shelley, Sally and
							' Horseshoe.
							Case "Pinafore Vest", "Formal Vest", "Pinafore"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
								End With

							Case "Classic Vest"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
								End With

							Case "Yoked Swing", "Cape", "Swing Cape", "Poncho"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									.Items.Add("Surplice", i)
									.Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									.Items.Add("Diagonal", i)
								End With

							Case "Capelet"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
								End With

							Case "Halter"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Surplice", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Vee Front", i)
									.Items.Add("Diagonal", i)
								End With

							Case "Dolman", "Kimono", "Jumper"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Surplice", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Vee Front", i)
									.Items.Add("Diagonal", i)
								End With

							' Raglan keeps Vee Front except under SpecialEvent, but it has no
							' Boat, Shawl or Surplice.
							Case "Raglan"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Lapel", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Vee Front", i)
								End With

							Case "Leotard", "Bodysuit"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Stepped", i)
								End With

							Case "Skirted Leotard"
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
								End With

							' Worked counts for this default list: any menu other than Menswear or
							' SpecialEvent gets all 25 necklines. Menswear drops only Draped,
							' giving 24. SpecialEvent drops Draped, Surplice, Band and Vee Front,
							' giving 21.
							Case Else
								With lstFNeckStyles
									.Items.Add("Jewel", i)
									.Items.Add("Jeweled Vee", i)
									.Items.Add("Crew", i)
									.Items.Add("Scoop", i)
									.Items.Add("Straight Vee", i)
									.Items.Add("Curved Vee", i)
									.Items.Add("Boat", i)
									.Items.Add("Vee Boat", i)
									.Items.Add("Sweetheart", i)
									.Items.Add("Square", i)
									.Items.Add("Shelley", i)
									.Items.Add("Sally", i)
									If giGarmentType <> (eMainGarmentMenus.Menswear) And giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Draped", i)
									.Items.Add("Triangle", i)
									.Items.Add("Keyhole", i)
									.Items.Add("Diamond", i)
									.Items.Add("Horseshoe", i)
									.Items.Add("Lapel", i)
									.Items.Add("Shawl", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Surplice", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Band", i)
									.Items.Add("Stepped", i)
									.Items.Add("Taj", i)
									If giGarmentType <> (eMainGarmentMenus.SpecialEvent) Then _
										 .Items.Add("Vee Front", i)
									.Items.Add("Diagonal", i)
								End With
						End Select
						' The yoked and non-yoked paths both end with this selection, so the
						' current neckline is shown whichever list was built.
						If lstFNeckStyles IsNot Nothing Then CType(lstFNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.FNeckline
					End If
			End Select

		Catch ex As Exception
			' The exception is not rethrown, so a failure part-way leaves a partly filled neckline
			' list.
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub 'LoadFrontNecklinesListBoxes
	'*****************************************************************************************
	'Procedure : LoadFrontNecklinesByDartStyles
	'Purpose   : RESTORES THE LIST OF NECKLINES BASED ON THE STYLE THAT WAS SELECTED AND 
	'             THE FRONT NECKLINE THAT APPLIES OF ITS INCLUSION IN THE STYLES NECKLINE TYPE LIST
	'Called By : EstablishNecklineType
	'Calls     : none
	'*****************************************************************************************
	Friend Sub LoadFrontNecklinesByDartStyles()
		' Double and hypar front darts get their own fixed neckline lists, which ignore the
		' garment menu, yoke and style. Any other dart type falls back to
		' LoadFrontNecklinesListBox. Hypar adds Boat, Vee Boat, Funnel, Built Up and Straight,
		' which the double list does not have. Both lists add Sally last, so it appears at the end
		' instead of next to Shelley.
		Dim i As Integer = 6

		Try

			Select Case udtStyle.FDarts
				Case Darts.Double
					With lstFNeckStyles
				.Items.Clear()
				.Items.Add("Jewel", i)
						.Items.Add("Jeweled Vee", i)
						.Items.Add("Crew", i)
						.Items.Add("Scoop", i)
						.Items.Add("Straight Vee", i)
						.Items.Add("Curved Vee", i)
						.Items.Add("Sweetheart", i)
						.Items.Add("Square", i)
						.Items.Add("Shelley", i)
						.Items.Add("Triangle", i)
						.Items.Add("Keyhole", i)
						.Items.Add("Diamond", i)
						.Items.Add("Lapel", i)
						.Items.Add("Shawl", i)
						.Items.Add("Surplice", i)
						.Items.Add("Band", i)
						.Items.Add("Stepped", i)
						.Items.Add("Taj", i)
						.Items.Add("Diagonal", i)
						.Items.Add("Sally", i)
			End With
				Case Darts.Hypar
					With lstFNeckStyles
						.Items.Clear()
						.Items.Add("Jewel", i)
						.Items.Add("Jeweled Vee", i)
						.Items.Add("Crew", i)
						.Items.Add("Scoop", i)
						.Items.Add("Straight Vee", i)
						.Items.Add("Curved Vee", i)
						.Items.Add("Boat", i)
						.Items.Add("Vee Boat", i)
						.Items.Add("Sweetheart", i)
						.Items.Add("Square", i)
						.Items.Add("Funnel", i)
						.Items.Add("Built Up", i)
						.Items.Add("Shelley", i)
						.Items.Add("Triangle", i)
						.Items.Add("Keyhole", i)
						.Items.Add("Diamond", i)
						.Items.Add("Lapel", i)
						.Items.Add("Shawl", i)
						.Items.Add("Surplice", i)
						.Items.Add("Band", i)
						.Items.Add("Straight", i)
						.Items.Add("Stepped", i)
						.Items.Add("Taj", i)
						.Items.Add("Diagonal", i)
						.Items.Add("Sally", i)
					End With
				Case Else
					' The fallback clears and refills the list and selects FNeckline itself, so
					' the selection that follows repeats it with the same value.
					LoadFrontNecklinesListBox()
			End Select

			' This line is the only selection for the two dart lists, which do not select anything
			' inside their own cases.
			CType(lstFNeckStyles, BaseListBoxControl).SelectedItem = udtStyleText.FNeckline

		Catch ex As Exception
			Dim sProcName As String = MethodBase.GetCurrentMethod().Name
			GeneralError(sProcName, ex)

		End Try

	End Sub

End Module
