' Fills the DevExpress list boxes used to pick garment features (main styles, sleeves, cuffs,
' front and back necklines, bodice, skirt and pants). Each loader clears its list, builds the
' entries from the current codes in udtStyle and the matching texts in udtStyleText, and then
' selects the stored text. Two methods read the Styles table of a SQL Server Compact database
' through the connection string gsDesignerData. LoadSleevesListBox can rewrite
' udtStyle.SleeveStyle, its text and gdCapDiff, and LoadSleeveCuffsListBox branches on
' SleeveStyle. A cuff list built before the sleeve load can therefore reflect a sleeve code that
' the sleeve load then changes. Each method catches its own exceptions and passes them, with its
' own name, to GeneralError.
Imports DevExpress.XtraEditors
Imports System.Data.SqlServerCe

''' <summary>
''' The module declares no fields of its own. Every method reads and writes shared names such as
''' udtStyle, udtStyleText, gdCapDiff, giGarmentType and the list and combo controls, so what each
''' method produces depends on what the caller set in them beforehand.
''' </summary>
Module modLoadListBoxes

    ''' <summary>
    ''' sColumn does two jobs: it is the ORDER BY column when sorting is on, and it is the column
    ''' whose values become the list entries. It must name a column of Styles. If it doesn't, the
    ''' query or the Item lookup throws, the error goes to GeneralError, and the list stays empty or
    ''' partly filled. An empty Styles table also gives an empty list.
    ''' </summary>
    Friend Sub LoadMainStylesListBox(ByVal sColumn As String)
        '********************************************************
        'Purpose: This module will load the Item object of
        '       lstStyles from data taken from the Styles
        '       database table
        '
        '*********************************************************

        Const NULL_IMAGE_LIST_INDEX As Integer = 1

        Dim sSelect As String '-String to select a table
        Dim i As Integer
        ' The connection is created but never opened here. DataAdapter.Fill opens a closed
        ' connection and closes it again when it finishes, so the Finally block only has to
        ' dispose it.
        Dim cnnBLB As New SqlCeConnection(gsDesignerData)
        Dim dtrBLB As DataRow
        Dim dtaBLB As SqlCeDataAdapter
        ' This table receives the whole Styles result set. It is disposed in the Finally block
        ' whether or not loading succeeded.
        Dim dtsBLB As New DataTable

        Try

            ' Clearing first means a repeat call replaces the entries instead of appending a
            ' second copy.
            lstMainStyles.Items.Clear()

            ' When gbSortAlphabet is False there is no ORDER BY, so the entries follow whatever
            ' order the database returns rows in, and SQL does not guarantee that order.
            If gbSortAlphabet Then
                ' A column name cannot be passed as a query parameter, so sColumn goes straight
                ' into the query text and must be a plain column name.
                sSelect = "SELECT * FROM Styles ORDER BY " & sColumn
            Else
                sSelect = "SELECT * FROM Styles"
            End If
            'Query for a list of styles
            dtaBLB = New SqlCeDataAdapter(sSelect, cnnBLB)
            ' Fill runs the SELECT and copies every returned row into dtsBLB before the loop reads
            ' anything.
            dtaBLB.Fill(dtsBLB)

            Dim iNbrStyles As Integer = dtsBLB.Rows.Count
            i = 0
            ' i starts at 0 and goes up by one on each pass, in step with the For Each. Rows(i)
            ' inside the loop therefore returns the same row the loop has just supplied, so each
            ' row is visited exactly once, in table order.
            For Each dtrBLB In dtsBLB.Rows
                'Return each row of the table
                dtrBLB = dtsBLB.Rows(i)

                With dtrBLB
                    ' Rows whose sColumn value is null are skipped, so the list can be shorter
                    ' than the table. For example, five rows with one null value give four
                    ' entries. Duplicate values are each added, so the same name can appear twice.
                    If Not IsDBNull(.Item(sColumn)) Then
                        ' ToString turns non-text column values, such as numbers, into their text
                        ' form before they are added with this method's image index.
                        lstMainStyles.Items.Add(.Item(sColumn).ToString(), NULL_IMAGE_LIST_INDEX)
                    End If
                End With
                i = i + 1
            Next
        Catch exc As Exception
            ' Reflection supplies this method's own name, so the report passed to GeneralError
            ' says where the failure happened without a hand-typed string that could drift from
            ' the real name.
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        Finally
            ' Finally runs after both success and the Catch, so the table and connection are
            ' released on every path out of the Try.
            dtsBLB.Dispose()
            cnnBLB.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The result comes back only through the ByRef iTag. It is left untouched when no row matches,
    ''' when the tag column is null, or when any error occurs, so the caller's value stays in place
    ''' in all those cases.
    ''' </summary>
    Friend Sub GetMainStyleTag(ByVal sStyleName As String, ByRef iTag As Integer)
        '********************************************************
        'Purpose: This module will get the tag for the selected
        '       garment type
        '
        '*********************************************************
        Dim sSelect As String '-String to select a table
        Dim i As Integer
        Dim cnnBLB As New SqlCeConnection(gsDesignerData)
        Dim dtrBLB As DataRow
        Dim dtaBLB As SqlCeDataAdapter
        Dim dtsBLB As New DataTable

        ' The filter column is named by udtStyle.sGarmentType. If that field held X, the query
        ' would be SELECT * FROM Styles WHERE X = @StyleName and the tag would be read from column
        ' XTags. A garment type that names no real column makes Fill throw, and the error is
        ' handled below.
        Try

            'SELECT GarmentTypeTags from Styles WHERE StyleName = 'sStyleName'
            sSelect = "SELECT * FROM Styles WHERE " & udtStyle.sGarmentType & " = @StyleName"
            'Query for a list of styles
            dtaBLB = New SqlCeDataAdapter(sSelect, cnnBLB)
            ' The style name goes in as a parameter rather than as part of the query text.
            ' If(sStyleName, String.Empty) turns a Nothing name into an empty string, which
            ' matches only rows holding an empty string, not rows where the column is NULL.
            dtaBLB.SelectCommand.Parameters.AddWithValue("@StyleName", If(sStyleName, String.Empty))
            dtaBLB.Fill(dtsBLB)

            ' When several rows match, only the first returned row is used and the rest are
            ' ignored.
            If dtsBLB.Rows.Count <> 0 Then
                'Return the first row of the table
                dtrBLB = dtsBLB.Rows(0)

                With dtrBLB
                    ' The tag column name is built by appending "Tags" to the same garment-type
                    ' string that names the filter column, so both columns must exist for a tag to
                    ' be read.
                    If Not IsDBNull(.Item(udtStyle.sGarmentType & "Tags")) Then
                        ' CInt accepts numeric values and numeric text and rounds halves to the
                        ' even number, so 2.5 becomes 2 and 3.5 becomes 4. A value CInt cannot
                        ' convert throws and is caught below, leaving iTag unchanged.
                        iTag = CInt(.Item(udtStyle.sGarmentType & "Tags"))
                    End If
                End With
            End If

        Catch exc As Exception
            ' The reported name is "GetMainStyleTag", found at run time in the same way as in the
            ' loader above.
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        Finally
            ' Disposal happens on success and on failure alike. The data adapter is only
            ' referenced locally.
            dtsBLB.Dispose()
            cnnBLB.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Works in three phases. First it clears sleeve codes that the current UStyle does not allow.
    ''' Then it builds the list from udtStyle.ArmholeType, and armhole types 6 to 8 force a cut-on
    ''' sleeve code. Finally it decides whether the list is enabled and selects the text that
    ''' matches the resulting code. It writes udtStyle.SleeveStyle, udtStyleText.SleeveStyle and
    ''' gdCapDiff as side effects.
    ''' </summary>
    Friend Sub LoadSleevesListBox()
        '***************************************************************
        '* This module will need to get some basic information from
        '* the splash screen tables before loading this listbox.
        '*  Things like Measurement System, Garment type, Garment Name,
        '*  Sub-Type( if applicable. A Dress could also have a Top) and Style 
        '*  Name for the main Piece, (ie:  a pantsuit could have a different style for the pants
        '*  and Jacket or a dress could have a different style skirt and top and 
        '*  possibly a jacket as an option).
        '***************************************************************

        Const NULL_IMAGE_LIST_INDEX As Integer = 5

        ' The list is enabled unless the UStyle check near the end switches it off.
        Dim bEnabled As Boolean = True

        Try

            ' Clearing first means the armhole cases below build a fresh list on every call.
            lstSleeveStyles.Items.Clear()

            ' Sleeve code 29 survives only for the UStyle names listed here. For any other UStyle
            ' it is reset to 0 with "No Sleeve". For example, code 29 with UStyle "Hoodie" is
            ' kept, while code 29 with UStyle "Dolman" becomes 0. VB's And evaluates every
            ' comparison, which is harmless here because they are all plain string tests.
            If udtStyle.SleeveStyle = 29 And udtStyleText.UStyle <> "Caftan" And udtStyleText.UStyle <> "Oversized" And udtStyleText.UStyle <> "Casual" And udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Oversized Shirt" And udtStyleText.UStyle <> "Hoodie" And udtStyleText.UStyle <> "Straight Arm" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                ' Each reset in this method clears three things together, the code, its text and
                ' gdCapDiff, so the numeric choice, the displayed choice and the cap value stay in
                ' agreement.
                gdCapDiff = 0
            End If

            ' Code 33 is kept only when UStyle is "Dolman" or "Poncho"; otherwise it becomes "No
            ' Sleeve".
            If udtStyle.SleeveStyle = 33 And udtStyleText.UStyle <> "Dolman" And udtStyleText.UStyle <> "Poncho" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' Code 32 is kept only when UStyle is "Raglan" or "Warm Up"; otherwise it becomes "No
            ' Sleeve".
            If udtStyle.SleeveStyle = 32 And udtStyleText.UStyle <> "Raglan" And udtStyleText.UStyle <> "Warm Up" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If
            ' Code 34 is kept only for UStyle "Kimono". These four checks run before the armhole
            ' cases, so a code forced by cases 6 to 8 below is not checked against UStyle again
            ' during this call.
            If udtStyle.SleeveStyle = 34 And udtStyleText.UStyle <> "Kimono" Then
                udtStyle.SleeveStyle = 0
                udtStyleText.SleeveStyle = "No Sleeve"
                gdCapDiff = 0
            End If

            ' ArmholeType chooses which set of sleeve entries is offered. Any value other than 2
            ' through 8 falls into the general Case Else list.
            Select Case udtStyle.ArmholeType

                ' Armhole type 2 offers fifteen entries, including Split, Shaped Two Piece and
                ' Flared Gored, which armhole type 3 does not offer.
                Case 2

                    lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Set In", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Split", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Darted Split", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Fit/Flare", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Bell", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Bishop", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Full Cap", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Slit", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Shaped Two Piece", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Flared Gored", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Ruched", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Center Placket", NULL_IMAGE_LIST_INDEX)

                Case 3

                    'Load Set In Sleeve Armhole block listing
                    lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Set In", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Bell", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Full Cap", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Fit/Flare", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Slit", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Center Placket", NULL_IMAGE_LIST_INDEX)

                ' Armhole type 4 offers only the two no-sleeve finishes.
                Case 4

                    lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)

                ' Armhole type 5 adds "Oversized" to the two no-sleeve finishes.
                Case 5

                    lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                    lstSleeveStyles.Items.Add("Oversized", NULL_IMAGE_LIST_INDEX)

                    If udtStyle.SleeveStyle = 29 And udtStyleText.UStyle <> "Caftan" And udtStyleText.UStyle <> "Oversized" And udtStyleText.UStyle <> "Casual" And udtStyleText.UStyle <> "Casual Shirt" And udtStyleText.UStyle <> "Oversized Shirt" And udtStyleText.UStyle <> "Hoodie" And udtStyleText.UStyle <> "Straight Arm" Then
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                    End If

                ' Armhole type 6 adds no entries, so the list stays empty. It forces code 32, and
                ' the selection at the end then matches RaglanStyle against that empty list.
                ' gdCapDiff is not touched on this path.
                Case 6

                    udtStyle.SleeveStyle = 32
                    udtStyleText.SleeveStyle = "Raglan"

                Case 7

                    ' Armhole type 7 forces code 33 with the text "Dolman" whatever sleeve was
                    ' chosen before, and then picks the entries by UStyle.
                    udtStyle.SleeveStyle = 33
                    udtStyleText.SleeveStyle = "Dolman"

                    Select Case udtStyleText.UStyle

                        Case "Dolman"

                            ' For a Dolman UStyle only the shape entries are offered. Because the
                            ' code is now 33, the final selection matches udtStyleText.KimonoStyle
                            ' against these two.
                            lstSleeveStyles.Items.Add("Rounded", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Squared", NULL_IMAGE_LIST_INDEX)

                        Case Else
                            ' Other UStyles get eleven entries. "Facing" appears only in this list
                            ' and the matching one for armhole type 8.
                            lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Facing", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Set In", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Short Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Bell", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Bishop", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Split", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Darted Split", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)

                    End Select

                Case 8

                    ' Armhole type 8 works like type 7, but forces code 34 with the text "Kimono",
                    ' and a Kimono UStyle gets only the two shape entries.
                    udtStyle.SleeveStyle = 34
                    udtStyleText.SleeveStyle = "Kimono"

                    Select Case udtStyleText.UStyle

                        Case "Kimono"

                            lstSleeveStyles.Items.Add("Rounded", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Squared", NULL_IMAGE_LIST_INDEX)

                        Case Else
                            ' This is the same eleven-entry fallback as armhole type 7 gives, for
                            ' UStyles other than "Kimono".
                            lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Facing", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Set In", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Short Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Bell", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Bishop", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Split", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Darted Split", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)

                    End Select

                Case Else
                    ' All other armhole types, including 0 and 1, choose the list by UStyle.
                    Select Case udtStyleText.UStyle

                        Case "Off Shoulder"

                            ' An Off Shoulder UStyle gets three entries: the two no-sleeve
                            ' finishes and "Off Shoulder".
                            lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Off Shoulder", NULL_IMAGE_LIST_INDEX)

                        Case Else


                            ' This is the full list. It has thirty-three entries, or thirty-one
                            ' when FNeckline is 14, because the two cut-on entries are then left
                            ' out.
                            lstSleeveStyles.Items.Add("No Sleeve", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Set In", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Darted Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Bell", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Bishop", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Split", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Darted Split", NULL_IMAGE_LIST_INDEX)
                            ' Cut On Cap and Cut On Flared are offered only when FNeckline is not
                            ' 14. Each has its own test with the same condition.
                            If udtStyle.FNeckline <> 14 Then
                                lstSleeveStyles.Items.Add("Cut On Cap", NULL_IMAGE_LIST_INDEX)
                            End If
                            If udtStyle.FNeckline <> 14 Then
                                lstSleeveStyles.Items.Add("Cut On Flared", NULL_IMAGE_LIST_INDEX)
                            End If
                            lstSleeveStyles.Items.Add("Full Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Short Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Puffed Cap", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Puff", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Cowl", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Center Placket", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Slit", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Circle", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Half Circle", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Shaped Two Piece", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Leg O Mutton", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Juliet", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Ruched", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Shirred", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Lantern", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Flange", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Short Flange", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Fit/Flare", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Flared Gored", NULL_IMAGE_LIST_INDEX)
                            lstSleeveStyles.Items.Add("Off Shoulder", NULL_IMAGE_LIST_INDEX)

                    End Select

            End Select

            ' These UStyle names lock the sleeve list. The entries and the selection are still
            ' set; only the Enabled state changes.
            Select Case udtStyleText.UStyle

                Case "Strapless", "Sundress", "Halter", "Warm Up", "Yoga Top", "Sport Bra"
                    bEnabled = False

            End Select

            ' For front neckline code 14, sleeve code 16 is cleared to "No Sleeve". This runs
            ' after the list is built, so the selection below then looks for "No Sleeve".
            Select Case udtStyle.FNeckline
                Case 14
                    If udtStyle.SleeveStyle = 16 Then
                        udtStyle.SleeveStyle = 0
                        udtStyleText.SleeveStyle = "No Sleeve"
                        gdCapDiff = 0
                    End If
            End Select

            ' The Enabled state is set only after the list has been filled and the codes adjusted.
            lstSleeveStyles.Enabled = bEnabled

            ' The text to highlight depends on the final code: 32 uses RaglanStyle, 33 and 34
            ' share KimonoStyle, and any other code uses the sleeve text. For example, armhole
            ' type 8 with UStyle "Kimono" leaves code 34, so KimonoStyle is matched against
            ' Rounded and Squared.
            Select Case udtStyle.SleeveStyle
                'case SleeveStyle = Cut-on sleeve (Raglan, Kimono, Dolman)

                Case 32
                    lstSleeveStyles.SelectedItem = udtStyleText.RaglanStyle
                Case 33, 34
                    lstSleeveStyles.SelectedItem = udtStyleText.KimonoStyle   'same as Dolman 
                Case Else
                    lstSleeveStyles.SelectedItem = udtStyleText.SleeveStyle
            End Select


        Catch exc As Exception
            ' A failure anywhere above leaves the list as far as it got, and the codes keep any
            ' resets already made.
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try
    End Sub

    ''' <summary>
    ''' The caller's bEnabled decides whether the cuff list and both cuff combos can be used. The
    ''' base list comes from SleeveSeam, then SleeveHemShape, then SleeveStyle. A second pass
    ''' appends "Casing" and "Roll Up", and then the stored cuff text is selected.
    ''' </summary>
    Friend Sub LoadSleeveCuffsListBox(ByVal bEnabled As Boolean)

        Const NULL_IMAGE_LIST_INDEX As Integer = 7

        Try

            ' Call is optional VB syntax here and has no effect. The list is emptied before
            ' rebuilding.
            Call lstSleeveCuffStyles.Items.Clear()

            Select Case udtStyle.SleeveSeam

                ' Sleeve seams 4 and 5 always get the same eleven-entry list, whatever the hem
                ' shape and sleeve code.
                Case 4, 5

                    lstSleeveCuffStyles.Items.Add("No Cuff", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Wing", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Band", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Stand Out", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Fold Back", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Flounce", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Offset Flounce", NULL_IMAGE_LIST_INDEX)
                    lstSleeveCuffStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)

                Case Else

                    ' For the other seams, hem shape 1 gets the longer lists and any other hem
                    ' shape gets the lists further below.
                    Select Case udtStyle.SleeveHemShape

                        Case 1

                            Select Case udtStyle.SleeveStyle

                                ' With hem shape 1, these sleeve codes get twenty-one entries,
                                ' without "Facing" or "Faced Zipper".
                                Case 14, 15, 18, 30, 31, 35, 38

                                    lstSleeveCuffStyles.Items.Add("No Cuff", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Barrel", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Shirt", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Mock French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Western", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Wing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Band", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Angled", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tab", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Stand Out", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Fold Back", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tie", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Offset Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", NULL_IMAGE_LIST_INDEX)

                                Case 33, 34

                                    ' Codes 33 and 34 get the same twenty-one entries plus "Faced
                                    ' Zipper", twenty-two in all.
                                    lstSleeveCuffStyles.Items.Add("No Cuff", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Barrel", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Shirt", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Mock French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Western", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Wing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Band", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Angled", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tab", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Stand Out", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Fold Back", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tie", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Offset Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Faced Zipper", NULL_IMAGE_LIST_INDEX)
                                Case Else

                                    ' All other codes with hem shape 1 get "Facing" right after
                                    ' "No Cuff", twenty-two entries in all, with no "Faced
                                    ' Zipper".
                                    lstSleeveCuffStyles.Items.Add("No Cuff", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Facing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Barrel", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Shirt", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Mock French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Western", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Wing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Band", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Angled", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tab", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Stand Out", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Fold Back", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tie", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Offset Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", NULL_IMAGE_LIST_INDEX)

                            End Select

                        ' Any hem shape other than 1 is handled here.
                        Case Else

                            Select Case udtStyle.SleeveStyle

                                Case 14, 15, 18, 30, 31, 35, 38

                                    ' The same code group as above gets only the short
                                    ' eleven-entry list, the same one that seams 4 and 5 get.
                                    lstSleeveCuffStyles.Items.Add("No Cuff", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Wing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Band", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Stand Out", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Fold Back", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Offset Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)

                                Case Else

                                    ' Every other code gets twenty-two entries ending with "Faced
                                    ' Zipper", so codes 33 and 34 receive this list with any hem
                                    ' shape.
                                    lstSleeveCuffStyles.Items.Add("No Cuff", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Binding", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Barrel", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Shirt", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Mock French", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Western", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Wing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Band", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Angled", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tab", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Stand Out", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Fold Back", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Petal", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Tie", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Pleated", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ruffle", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Offset Flounce", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Ribbing", NULL_IMAGE_LIST_INDEX)
                                    lstSleeveCuffStyles.Items.Add("Faced Zipper", NULL_IMAGE_LIST_INDEX)

                            End Select

                    End Select

            End Select


            ' These additions come after the base list, so "Casing" and "Roll Up" always appear at
            ' the end. For example, code 10 with seam 2, hem shape 1 and UStyle "Casual" gives 22
            ' base entries plus Casing and Roll Up, 24 in all. The same code with seam 4 gives
            ' just the 11 base entries.
            Select Case udtStyle.SleeveStyle

                ' These sleeve codes never receive "Casing" or "Roll Up".
                Case 6, 9, 11, 12, 22, 23, 29, 33, 34, 39, 40, 41, 100

                    'No special parameters

                Case 8

                    ' Code 8 gets "Casing" only for seam 2 with hem shape 1, with no UStyle check,
                    ' and never gets "Roll Up".
                    If udtStyle.SleeveSeam = 2 And udtStyle.SleeveHemShape = 1 Then

                        lstSleeveCuffStyles.Items.Add("Casing", NULL_IMAGE_LIST_INDEX)

                    End If

                Case Else

                    ' For the remaining codes, "Casing" also needs seam 2 with hem shape 1, and it
                    ' is withheld for Warm Up and Poncho styles.
                    If udtStyle.SleeveSeam = 2 And udtStyle.SleeveHemShape = 1 Then

                        If udtStyleText.UStyle <> "Warm Up" And udtStyleText.UStyle <> "Poncho" Then

                            lstSleeveCuffStyles.Items.Add("Casing", NULL_IMAGE_LIST_INDEX)

                        End If

                    End If

                    ' "Roll Up" needs hem shape 1 and seam 1, 2 or 3, with the same Warm Up and
                    ' Poncho exclusion. So seam 2 with hem shape 1 can receive both additions.
                    If udtStyle.SleeveHemShape = 1 Then

                        If udtStyleText.UStyle <> "Warm Up" And udtStyleText.UStyle <> "Poncho" Then

                            Select Case udtStyle.SleeveSeam

                                Case 1, 2, 3

                                    lstSleeveCuffStyles.Items.Add("Roll Up", NULL_IMAGE_LIST_INDEX)

                            End Select

                        End If

                    End If

            End Select


            ' All three cuff controls follow the one flag, so the cuff style, width and length are
            ' enabled or disabled together.
            lstSleeveCuffStyles.Enabled = bEnabled
            cmbSleeveCuffWidth.Enabled = bEnabled
            cmbSleeveCuffLength.Enabled = bEnabled

            ' When gbLoadStyle is True, a stored cuff is kept even while the controls are
            ' disabled. When it is False, a disabled cuff is reset to code 0 before selection.
            If Not bEnabled And gbLoadStyle = False Then 'select a new sleeve will zero this field before reload
                udtStyle.SleeveCuff = 0
                udtStyleText.SleeveCuff = "No Cuff"
            End If
            ' Every base list starts with "No Cuff", so the reset text is always present to be
            ' selected.
            lstSleeveCuffStyles.SelectedItem = udtStyleText.SleeveCuff

        Catch exc As Exception
            ' If the method fails, the Enabled settings and the cuff reset may not have been
            ' applied.
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try

    End Sub

    ''' <summary>
    ''' The list is chosen first by giGarmentType (12 against every other type), then by
    ''' BodiceStyle, and only then by UStyle. Because BodiceStyle is checked first, a Bodysuit with
    ''' a Halter bodice gets the Halter list, not the Bodysuit list.
    ''' </summary>
    Friend Sub LoadFrontNecklinesListBox()
        '***************************************************************
        '* This procedure loads the Front Necklines Listbox
        '*
        '***************************************************************
        Const NULL_IMAGE_LIST_INDEX As Integer = 6

        Try

            lstFNeckStyles.Items.Clear()

            Select Case giGarmentType

                ' For garment type 12 only the bodice style matters. A Spaghetti Strap bodice gets
                ' two entries, and any other bodice gets eight.
                Case 12

                    Select Case udtStyleText.BodiceStyle

                        Case "Spaghetti Strap"
                            lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)

                        Case Else
                            lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Jeweled Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Boat", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)

                    End Select

                Case Else

                    ' For the other garment types, three bodice styles each get their own list
                    ' before UStyle is considered.
                    Select Case udtStyleText.BodiceStyle

                        Case "Spaghetti Strap"

                            lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)

                        ' A Raglan bodice gets seven entries, including "Keyhole" but not "Boat".
                        Case "Raglan"

                            lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)

                        ' A Halter bodice gets nine entries, adding "Crew" and "Boat" to the
                        ' Raglan set.
                        Case "Halter"

                            lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Crew", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Boat", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                            lstFNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)

                        Case Else

                            ' For the remaining bodices, UStyle picks between the short sport
                            ' list, the bodysuit list and the full list.
                            Select Case udtStyleText.UStyle

                                Case "Sport Bra"

                                    ' A Sport Bra offers four entries.
                                    lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)

                                Case "Bodysuit", "Leotard"

                                    ' Bodysuit and Leotard get eighteen entries, which is the full
                                    ' list without "Heart", "Plunge", "Teardrop" and "Tunic".
                                    lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Jeweled Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Crew", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Boat", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Vee Boat", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Shelley", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Sally", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Triangle", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Diamond", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Horseshoe", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Oval", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Scalloped", NULL_IMAGE_LIST_INDEX)

                                Case Else

                                    ' The full list has twenty-two entries.
                                    lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Jeweled Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Crew", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Boat", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Vee Boat", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Shelley", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Sally", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Triangle", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Diamond", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Horseshoe", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Heart", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Oval", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Plunge", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Scalloped", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Teardrop", NULL_IMAGE_LIST_INDEX)
                                    lstFNeckStyles.Items.Add("Tunic", NULL_IMAGE_LIST_INDEX)

                            End Select

                    End Select

            End Select

            ' The stored front neckline text is highlighted in whichever list was just built.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch exc As Exception
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try

    End Sub

    ''' <summary>
    ''' When FDarts is 1, a fixed eight-entry list is used, whatever the garment type, bodice or
    ''' UStyle. Any other dart code falls back to the full loader above.
    ''' </summary>
    Friend Sub LoadFrontNecklinesByDartStyles()
        '***************************************************************
        '* This procedure loads the front Neckline Listbox
        '*
        '***************************************************************

        Const NULL_IMAGE_LIST_INDEX As Integer = 6

        Try
            If udtStyle.FDarts = 1 Then
                'Load either Darted or Non-Darted front necklines

                lstFNeckStyles.Items.Clear()
                ' This darted list is the Halter bodice list without "Boat".
                lstFNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Crew", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Sweetheart", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                lstFNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)
            Else
                ' The delegated loader clears and fills the list itself and also sets the
                ' selection.
                Call LoadFrontNecklinesListBox() 'Display full range of necklines
            End If
            ' For the darted branch this is the only selection made. After delegation it sets the
            ' same stored text again.
            lstFNeckStyles.SelectedItem = udtStyleText.FNeckline

        Catch exc As Exception
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try


    End Sub

    ''' <summary>
    ''' The list is chosen by garment type 12 against every other type, and then by UStyle. For some
    ''' styles, BDarts and BodiceStyle decide whether "Racing" is added.
    ''' </summary>
    Friend Sub LoadBackNecklinesListBox()
        '***************************************************************
        '* This Procedure Loads the Back Neckline List Box
        '*
        '***************************************************************
        Const NULL_IMAGE_LIST_INDEX As Integer = 6

        Try

            lstBNeckStyles.Items.Clear()

            Select Case giGarmentType

                Case 12

                    ' For garment type 12, a Bikini gets the six common entries, and every other
                    ' UStyle also gets "Racing".
                    Select Case udtStyleText.UStyle

                        Case "Bikini"

                            lstBNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)

                        Case Else

                            lstBNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Racing", NULL_IMAGE_LIST_INDEX)

                    End Select

                Case Else

                    Select Case udtStyleText.UStyle

                        ' These four UStyles get only the six common entries.
                        Case "Bike Shirt", "Panel Shirt", "Sweatshirt", "Scarf Wrap"

                            lstBNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)

                        Case Else

                            ' Other UStyles get nine entries, adding "Plunge", "Wide Diamond" and
                            ' "Wide Vee".
                            lstBNeckStyles.Items.Add("Jewel", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Scoop", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Straight Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Curved Vee", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Square", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Keyhole", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Plunge", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Wide Diamond", NULL_IMAGE_LIST_INDEX)
                            lstBNeckStyles.Items.Add("Wide Vee", NULL_IMAGE_LIST_INDEX)

                            ' "Racing" is appended only when BDarts is neither 1 nor 2 and the
                            ' bodice is not "Tank". For example, BDarts 0 with a Classic bodice
                            ' gives ten entries, and BDarts 2 gives nine.
                            Select Case udtStyle.BDarts
                                Case 1, 2
                                    'Do Nothing
                                Case Else
                                    If udtStyleText.BodiceStyle = "Tank" Then
                                        'Do Nothing
                                    Else
                                        lstBNeckStyles.Items.Add("Racing", NULL_IMAGE_LIST_INDEX)
                                    End If
                            End Select
                    End Select

            End Select
            ' The stored back neckline text is highlighted after the list is built.
            lstBNeckStyles.SelectedItem = udtStyleText.BNeckline

        Catch exc As Exception
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try


    End Sub

    ''' <summary>
    ''' The list depends on garment type 12 against every other type, and on UStyle. For type 12,
    ''' only three UStyles produce any entries.
    ''' </summary>
    Friend Sub LoadBodiceStylesListBox()
        '***************************************************************
        '* This Procedure Loads the Bodice Style list Box
        '*
        '***************************************************************

        Const NULL_IMAGE_LIST_INDEX As Integer = 8

        Try
            lstBodiceStyle.Items.Clear()

            Select Case giGarmentType

                Case 12

                    Select Case udtStyleText.UStyle ' Foundation garment
                        ' A Maillot gets eight entries, including "Cut Out" and "Plunge", which no
                        ' other list here has.
                        Case "Maillot"
                            lstBodiceStyle.Items.Add("Tank", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Bandeau", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Halter", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Cut Out", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Plunge", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("One Shoulder", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Ballerina", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Spaghetti Strap", NULL_IMAGE_LIST_INDEX)
                        ' A Tankini gets six entries, the Maillot list without "Cut Out" and
                        ' "Plunge".
                        Case "Tankini"
                            lstBodiceStyle.Items.Add("Tank", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Bandeau", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Halter", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("One Shoulder", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Ballerina", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Spaghetti Strap", NULL_IMAGE_LIST_INDEX)
                        ' A Bikini gets nine entries and drops "Ballerina" in favour of the band,
                        ' seamless and string options.
                        Case "Bikini"
                            lstBodiceStyle.Items.Add("Tank", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Bandeau", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Halter", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("One Shoulder", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Spaghetti Strap", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Gathered Band", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Horizontal Band", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Seamless", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("String", NULL_IMAGE_LIST_INDEX)
                        ' Any other UStyle in garment type 12 leaves the list empty, so the
                        ' selection below finds nothing to highlight.
                        Case Else
                            'Do Nothing
                    End Select

                Case Else

                    Select Case udtStyleText.UStyle

                        Case "Bodysuit"

                            ' A Bodysuit gets six entries, without "One Shoulder" and "Ballerina".
                            lstBodiceStyle.Items.Add("Classic", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Halter", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Bandeau", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Spaghetti Strap", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Raglan", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Tank", NULL_IMAGE_LIST_INDEX)

                        Case Else

                            ' Every other UStyle gets eight entries.
                            lstBodiceStyle.Items.Add("Classic", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Halter", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Bandeau", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("One Shoulder", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Ballerina", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Spaghetti Strap", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Raglan", NULL_IMAGE_LIST_INDEX)
                            lstBodiceStyle.Items.Add("Tank", NULL_IMAGE_LIST_INDEX)

                    End Select

            End Select

            ' The stored bodice text is selected. LoadFrontNecklinesListBox reads the same
            ' BodiceStyle text to choose its neckline list.
            lstBodiceStyle.SelectedItem = udtStyleText.BodiceStyle

        Catch exc As Exception
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Which entries are offered depends only on udtStyle.ULength and, for two length codes, on
    ''' UStyle. The entries are the same in both branches apart from "No Skirt".
    ''' </summary>
    Friend Sub LoadSkirtStylesListBox()
        '***************************************************************
        '* This Procedure Loads the Skirt Style list Box
        '*
        '***************************************************************

        Const NULL_IMAGE_LIST_INDEX As Integer = 8

        Try
            lstSkirtStyles.Items.Clear()

            Select Case udtStyle.ULength

                ' For length codes 1 and 2, "No Skirt" is offered only to Leotard and Tankini
                ' styles. It is added before the other entries, so the order matches the other
                ' branch.
                Case 1, 2

                    Select Case udtStyleText.UStyle

                        Case "Leotard", "Tankini"

                            lstSkirtStyles.Items.Add("No Skirt", NULL_IMAGE_LIST_INDEX)

                    End Select

                    lstSkirtStyles.Items.Add("Classic", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Gored", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Gathered", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Flounced", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Scarf Hem", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Slash Waist", NULL_IMAGE_LIST_INDEX)

                Case Else

                    ' Every other length code always offers "No Skirt" first, followed by the same
                    ' seven skirt styles.
                    lstSkirtStyles.Items.Add("No Skirt", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Classic", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Gored", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Gathered", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Flounced", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Handkerchief", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Scarf Hem", NULL_IMAGE_LIST_INDEX)
                    lstSkirtStyles.Items.Add("Slash Waist", NULL_IMAGE_LIST_INDEX)
            End Select

            ' The skirt selection uses udtStyleText.LStyle, the same text field the pant list
            ' selects from.
            lstSkirtStyles.SelectedItem = udtStyleText.LStyle

        Catch exc As Exception
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try

    End Sub

    ''' <summary>
    ''' Length code 0 gets five entries, and every other code gets seven.
    ''' </summary>
    Friend Sub LoadPantStylesListBox()
        '***************************************************************
        '* This Procedure Loads the PantStyles list Box
        '*
        '***************************************************************
        Const NULL_IMAGE_LIST_INDEX As Integer = 9

        Try
            lstPantStyle.Items.Clear()

            Select Case udtStyle.ULength

                Case 0

                    ' Length code 0 leaves out "Princess" and "Side Panel".
                    lstPantStyle.Items.Add("Classic", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Bike Pants", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Chevron", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Briefs", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Booty Shorts", NULL_IMAGE_LIST_INDEX)

                Case Else

                    ' The other length codes offer all seven pant styles.
                    lstPantStyle.Items.Add("Classic", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Bike Pants", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Chevron", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Princess", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Side Panel", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Briefs", NULL_IMAGE_LIST_INDEX)
                    lstPantStyle.Items.Add("Booty Shorts", NULL_IMAGE_LIST_INDEX)

            End Select

            ' LStyle is shared with the skirt list, so the same stored text is matched against
            ' whichever of the two lists is being loaded.
            lstPantStyle.SelectedItem = udtStyleText.LStyle

        Catch exc As Exception
            ' A failure here leaves the pant list as far as it got, with no selection made.
            Dim sProcedure As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcedure, exc)
        End Try
    End Sub

End Module
