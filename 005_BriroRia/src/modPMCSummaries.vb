''' <summary>
''' Module that builds the pattern summaries. PMCCreateSummaries writes the style summary into a new
''' document and saves it to gsSummaryRTF. DisplaySummaries builds one of three summary kinds and
''' loads the saved file into its viewer.
''' </summary>
Module modPMCSummaries

	'DESCRIPTION:	-Creates all of the summaries

    Friend Sub PMCCreateSummaries()

        ' Everything in this block writes through the global doc, so every helper called here
        ' depends on doc pointing at this processor's document. An exception anywhere skips the
        ' save at the end and is only reported through GeneralError, so no partial document is
        ' written.
        Try
            ' A new server is created on every call, so each summary starts from an empty document
            ' and the styles are added again each time.
            Using processor As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer()

			'this sets the global variable doc to the document in the rich text edit server
			doc = processor.Document
            'set rich text object to document units (0), inches (1), millimeters (2), centimeters (3), or points (4)
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            'abstract paragraph style and character style
            'from modWordStyles, the paragraphs styles must be added before the character styles
            'their names are used to change the appearance of document elements such as paragraphs
            AddParagraphStyles()
            ' Every InsertHeader call below passes the "SectionTitle" style name, so these two
            ' calls have to run before the first header is inserted.
            AddCharacterStyles()

            'summary title
            'FUNCTION: InsertHeader(ByVal chStyleName As String, _
            'ByVal pCode As Integer, ByVal mCode As Integer, _
            'ByVal bmTitle As String, ByVal amTitle As String) As Boolean
            InsertHeader("SectionTitle", 1, 0, "Style Summary", "")

            ' Every section below follows the same order: optional divider, section header, one
            ' line feed, then its table. A new section should keep that order so its spacing
            ' matches the others. The divider arguments 4 and 25 are the same everywhere.
            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
            'summary header table
            'FUNCTION:  CreateSummaryHeaderTable()
            CreateSummaryHeaderTable()

            ' A garment type not listed in these cases adds no type-specific tables. The document
            ' then holds only the title and the summary header table before the shared sections
            ' that follow this Select.
            Select Case giGarmentType

                ' Accessories get only a style table here. They are also left out later of body
                ' measurements, garment dimensions and measurement photos.
                Case SectionID.Accessories

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    'PMC style table for accessories
                    AccessoriesStyleTable()

                ' Slopers always show style, settings and seams. The arm and crotch sections
                ' further down depend on the exact sloper style name as well as on nonzero shape
                ' values.
                Case SectionID.Slopers

                    '************************************************************************************************************************
                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    AppendLineFeedText(1)
                    PMCSloperStyleTable()
                    '************************************************************************************************************************
                    'sloper settings
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    PMCSloperSettingsTable()
                    '************************************************************************************************************************
                    'sloper seams and ease
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()
                    '************************************************************************************************************************
                    'arm shape summary
                    If udtStyleText.UStyle = "Fitting Top" Or udtStyleText.UStyle = "Fitting Leotard" Then
                        'Flags to add arm shape section
                        If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                            ' Reached only for "Fitting Top" or "Fitting Leotard" when at least
                            ' one of the four chest values differs from zero. A negative value
                            ' also counts, since the test is inequality, not greater than.
                            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                            InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                            AppendLineFeedText(1)
                            ArmShapeTable()
                        End If
                    End If
                    '************************************************************************************************************************
                    'crotch shape
                    If udtStyleText.UStyle = "Fitting Pants" Then
                        'Flags to add shapes section
                        If udtSetting.FCrotchHeight <> 0.0# Or udtSetting.FCrotchWidth <> 0.0# Or udtSetting.BCrotchHeight <> 0.0# Or udtSetting.BCrotchWidth <> 0.0# Then
                            ' Reached only for "Fitting Pants" with at least one nonzero crotch
                            ' value, so a fitting skirt sloper never gets a shape section here.
                            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                            InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")  'Component Placement
                            AppendLineFeedText(1)
                            CrotchShapeTable()
                        End If
                    End If
                    '************************************************************************************************************************
                Case SectionID.Blouses

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    'style table
                    BlousesStyleTable()

                    'yoke tables
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        ' The yoke pair is added when the style name is "Yoked" or a yoke number
                        ' above zero is set. Either condition alone is enough, so a yoke can be
                        ' listed under a style with a different name.
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")  'Component Placement
                        AppendLineFeedText(1)
                        'style table
                        YokeStylesTable()

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")  'Component Placement
                        AppendLineFeedText(1)
                        YokeSettingsTable()

                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    ' Blouses, dresses and jackets always list the dart summary and dart settings,
                    ' even when no darts are set. Only jumpsuits test the dart counts before
                    ' adding the settings table.
                    InsertHeader("SectionTitle", 1, 0, "", "Darts")  'Component Placement
                    AppendLineFeedText(1)
                    DartsSummaryTable()
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")  'Component Placement
                    AppendLineFeedText(1)
                    DartsSettingsTable()

                    ' Sleeve and collar sections depend only on their style numbers being above
                    ' zero. Zero or a negative value leaves the whole section out, header
                    ' included.
                    If udtStyle.SleeveStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")  'Component Placement
                        AppendLineFeedText(1)
                        'sleeve data table
                        SleeveSettingsTable()
                    End If

                    'collar data table
                    If udtStyle.CollarStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collars")  'Component Placement
                        AppendLineFeedText(1)
                        'collar data chart
                        CollarSettingsTable()
                    End If

                    'style data
                    'insert pocket style(s)
                    'FUNCTION: PocketSettingsTable() As Boolean
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        ' Pockets are listed when any of the eight numbered pocket slots or
                        ' LPocket is above zero. One pocket is enough to add the whole section
                        ' with its single table.
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")  'Component Placement
                        AppendLineFeedText(1)
                        'FUNCTION: PocketSettingsTable() As Boolean
                        PocketSettingsTable()
                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Details")  'Component Placement
                    AppendLineFeedText(1)
                    DetailsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    UpperSettingsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()

                    'neck shape summary
                    'Flags to add neck shape section
                    If udtSetting.FNeckHeight <> 0.0# Or udtSetting.FNeckWidth <> 0.0# Or udtSetting.BNeckWidth <> 0.0# Or udtSetting.BNeckHeight <> 0.0# Then
                        ' The neck section appears when any of the four neck values is nonzero.
                        ' The same four-value tests for neck, arm and crotch are repeated in each
                        ' garment type, so a change to one rule has to be made in every copy.
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")  'Component Placement
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If

                    'arm shape summary
                    'Flags to add arm shape section
                    If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If
                    '*****************************************************************************************************************************************************
                Case SectionID.Dresses

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    'style table
                    DressesStyleTable()

                    'style data
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")  'Component Placement
                        AppendLineFeedText(1)
                        'style table
                        YokeStylesTable()

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")  'Component Placement
                        AppendLineFeedText(1)
                        YokeSettingsTable()

                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    ' For dresses this "Skirt" header holds DressSkirtsStyleTable. The "Details"
                    ' header with DetailsTable follows further down.
                    InsertHeader("SectionTitle", 1, 0, "", "Skirt")  'Component Placement
                    AppendLineFeedText(1)
                    'summary
                    DressSkirtsStyleTable()

                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Darts")  'Component Placement
                    AppendLineFeedText(1)
                    'summary
                    DartsSummaryTable()

                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")  'Component Placement
                    AppendLineFeedText(1)
                    DartsSettingsTable()

                    If udtStyle.SleeveStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")  'Component Placement
                        AppendLineFeedText(1)
                        SleeveSettingsTable()
                    End If

                    If udtStyle.CollarStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collars")  'Component Placement
                        AppendLineFeedText(1)
                        CollarSettingsTable()
                    End If

                    'style data
                    'insert pocket style(s)
                    'FUNCTION: PocketSettingsTable() As Boolean
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")  'Component Placement
                        AppendLineFeedText(1)
                        'FUNCTION: PocketSettingsTable() As Boolean
                        PocketSettingsTable()
                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Details")  'Component Placement
                    AppendLineFeedText(1)
                    DetailsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    UpperSettingsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()

                    'Flags to add neck shape section
                    If udtSetting.FNeckHeight <> 0.0# Or udtSetting.FNeckWidth <> 0.0# Or udtSetting.BNeckWidth <> 0.0# Or udtSetting.BNeckHeight <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")  'Component Placement
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If

                    'Flags to add arm shape section
                    If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If
                    '*****************************************************************************************************************************************************
                Case SectionID.Jackets

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    JacketsStyleTable()

                    'style data
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")  'Component Placement
                        AppendLineFeedText(1)
                        'style table
                        YokeStylesTable()

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")  'Component Placement
                        AppendLineFeedText(1)
                        YokeSettingsTable()

                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Darts")  'Component Placement
                    AppendLineFeedText(1)
                    DartsSummaryTable()

                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")  'Component Placement
                    AppendLineFeedText(1)
                    DartsSettingsTable()

                    If udtStyle.SleeveStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")  'Component Placement
                        AppendLineFeedText(1)
                        SleeveSettingsTable()
                    End If

                    'collar data table
                    If udtStyle.CollarStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collars")  'Component Placement
                        AppendLineFeedText(1)
                        'collar data chart
                        CollarSettingsTable()
                    End If

                    'style data
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")  'Component Placement
                        AppendLineFeedText(1)
                        'FUNCTION: PocketSettingsTable() As Boolean
                        PocketSettingsTable()
                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Details")  'Component Placement
                    AppendLineFeedText(1)
                    DetailsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    UpperSettingsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()

                    'Flags to add neck shape section
                    If udtSetting.FNeckHeight <> 0.0# Or udtSetting.FNeckWidth <> 0.0# Or udtSetting.BNeckWidth <> 0.0# Or udtSetting.BNeckHeight <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")  'Component Placement
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If

                    'Flags to add arm shape section
                    If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If
                    '*****************************************************************************************************************************************************
                Case SectionID.PMCJumpsuits

                    'style data
                    'style summary
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    JumpsuitsStyleTable()

                    'style data
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")  'Component Placement
                        AppendLineFeedText(1)
                        'style table
                        YokeStylesTable()

                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")  'Component Placement
                        AppendLineFeedText(1)
                        YokeSettingsTable()

                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Darts")  'Component Placement
                    AppendLineFeedText(1)
                    DartsSummaryTable()

                    'style data
                    If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Skirted Leotard" Then

                        ' For jumpsuits other than "Leotard" and "Skirted Leotard", dart settings
                        ' are shown only when a torso dart count, FDarts or BDarts is above zero.
                        ' The dart summary above is always shown.
                        If udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Or udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Then
                            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                            InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")  'Component Placement
                            AppendLineFeedText(1)
                            DartsSettingsTable()
                        End If

                    End If

                    If udtStyle.SleeveStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")  'Component Placement
                        AppendLineFeedText(1)
                        SleeveSettingsTable()
                    End If

                    'collar data table
                    If udtStyle.CollarStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collars")  'Component Placement
                        AppendLineFeedText(1)
                        'collar data chart
                        CollarSettingsTable()
                    End If

                    'style data
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")  'Component Placement
                        AppendLineFeedText(1)
                        'FUNCTION: PocketSettingsTable() As Boolean
                        PocketSettingsTable()
                    End If

                    ' Leotard styles get no Details section and, further down, no pant style or
                    ' pant settings. The style name must match one of these two strings exactly
                    ' for these sections to be left out.
                    If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Skirted Leotard" Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Details")  'Component Placement
                        AppendLineFeedText(1)
                        DetailsTable()
                    End If
                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    UpperSettingsTable()

                    'style data
                    If udtStyleText.UStyle <> "Leotard" And udtStyleText.UStyle <> "Skirted Leotard" Then
                        ' The pant sections sit between the upper settings and the seams table, so
                        ' a jumpsuit lists its upper body settings first and then its pant part.
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pant Style")  'Component Placement
                        AppendLineFeedText(1)
                        JumpsuitPantsStyleTable()

                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pant Settings")  'Component Placement
                        AppendLineFeedText(1)
                        JumpsuitPantsSettingsTable()
                    End If

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()

                    'Flags to add neck shape section
                    If udtSetting.FNeckHeight <> 0.0# Or udtSetting.FNeckWidth <> 0.0# Or udtSetting.BNeckWidth <> 0.0# Or udtSetting.BNeckHeight <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")  'Component Placement
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If

                    'Flags to add arm shape section
                    If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If

                    'Flags to add crotch shape section
                    If udtSetting.FCrotchHeight <> 0.0# Or udtSetting.FCrotchWidth <> 0.0# Or udtSetting.BCrotchHeight <> 0.0# Or udtSetting.BCrotchWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")  'Component Placement
                        AppendLineFeedText(1)
                        CrotchShapeTable()
                    End If
                    '*****************************************************************************************************************************************************
                Case SectionID.Pants

                    'style data
                    'style summary
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    ' Pants have no neck or arm shape sections; only the crotch shape can follow
                    ' their tables.
                    PantsStyleTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    ' For pants the seams and ease table comes before the settings table, the
                    ' reverse of the upper body garments. Skirts below use the same order as
                    ' pants.
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()

                    'settings table
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    PantsSettingsTable()

                    'style data
                    'Flags to add shapes section
                    If udtSetting.FCrotchHeight <> 0.0# Or udtSetting.FCrotchWidth <> 0.0# Or udtSetting.BCrotchHeight <> 0.0# Or udtSetting.BCrotchWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")  'Component Placement
                        AppendLineFeedText(1)
                        CrotchShapeTable()
                    End If
                    '*****************************************************************************************************************************************************
                Case SectionID.Skirts

                    'style data
                    'style summary
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    'indicates a number of line feeds to insert
                    AppendLineFeedText(1)
                    ' Skirts have their own details and settings tables and no shape sections at
                    ' all.
                    SkirtStyleTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Details")  'Component Placement
                    AppendLineFeedText(1)
                    SkirtDetailsTable()

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    SeamsAndEaseTable()

                    'settings table
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    SkirtSettingsTable()
                    '*****************************************************************************************************************************************************
                Case SectionID.Infants, SectionID.Toddler

                    'style data
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    AppendLineFeedText(1)
                    InfantsStylesTable()

                    ' Infants and toddlers share this case. They use their own sleeve, collar and
                    ' seams tables but the shared pocket, neck, arm and crotch tables.
                    If udtStyle.SleeveStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")  'Component Placement
                        AppendLineFeedText(1)
                        InfantsSleevesTable()
                    End If

                    If udtStyle.CollarStyle > 0 Then
                        'style data
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collars")  'Component Placement
                        AppendLineFeedText(1)
                        InfantsCollarsTable()
                    End If

                    'style data
                    'insert pocket style(s)
                    'FUNCTION: PocketSettingsTable() As Boolean
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 Or udtStyle.LPocket > 0 Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")  'Component Placement
                        AppendLineFeedText(1)
                        'FUNCTION: PocketSettingsTable() As Boolean
                        PocketSettingsTable()
                    End If

                    'style data
                    If giGarmentType = SectionID.Infants Then
                        ' Both branches add the same "Settings" header and differ only in the
                        ' table. One branch always runs, since this case is reached only for these
                        ' two types.
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                        AppendLineFeedText(1)
                        InfantsSettingsTable()
                    ElseIf giGarmentType = SectionID.Toddler Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                        AppendLineFeedText(1)
                        ToddlerSettingsTable()
                    End If

                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")  'Component Placement
                    AppendLineFeedText(1)
                    InfantsSeamsAndEaseTable()

                    'Flags to add neck shape section
                    If udtSetting.FNeckHeight <> 0.0# Or udtSetting.FNeckWidth <> 0.0# Or udtSetting.BNeckWidth <> 0.0# Or udtSetting.BNeckHeight <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")  'Component Placement
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If

                    'Flags to add arm shape section
                    If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If

                    'Flags to add crotch shape section
                    If udtSetting.FCrotchHeight <> 0.0# Or udtSetting.FCrotchWidth <> 0.0# Or udtSetting.BCrotchHeight <> 0.0# Or udtSetting.BCrotchWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")  'Component Placement
                        AppendLineFeedText(1)
                        CrotchShapeTable()
                    End If

                    '*****************************************************************************************************************************************************
                    'PMC Swimwear
                Case SectionID.PMCSwimwear

                    'style information
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'FUNCTION:  InsertHeader(ByVal chStyleName As String, ByVal pCode As Integer, ByVal mCode As Integer, ByVal bmTitle As String, ByVal amTitle As String) As Boolean
                    'chStyleName is the name of the character style in the document
                    'pCode is the index of the paragraph mark
                    'mCode is the index of the character style to apply to the paragraph mark	
                    InsertHeader("SectionTitle", 1, 0, "", "Style")  'Component Placement
                    ' Swimwear has no seams and ease section. After style and settings, only the
                    ' neck and arm shape sections can follow.
                    AppendLineFeedText(1)
                    PMCSwimwearStylesTable()

                    'settings section
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")  'Component Placement
                    AppendLineFeedText(1)
                    PMCSwimwearSettingsTable()

                    'Flags to add neck shape section
                    If udtSetting.FNeckHeight <> 0.0# Or udtSetting.FNeckWidth <> 0.0# Or udtSetting.BNeckWidth <> 0.0# Or udtSetting.BNeckHeight <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")  'Component Placement
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If

                    'Flags to add arm shape section
                    If udtSetting.FChestLevel <> 0.0# Or udtSetting.FChestWidth <> 0.0# Or udtSetting.BChestLevel <> 0.0# Or udtSetting.BChestWidth <> 0.0# Then
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")  'Component Placement
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If

            End Select

            If udtGlobal.InterfaceStyle = 0 Then

                'style description
                If udtStyle.Description <> String.Empty Then

                    ' This section is added only when a description is set. Notes follow under
                    ' their own header.
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'file title
                    InsertHeader("SectionTitle", 1, 0, "", "Style Description")
                    'and style description
                    AppendIndentedParagraphText(udtStyle.Description, False)

                End If

                'notes
                If udtStyle.Notes <> String.Empty Then
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                    'file title
                    InsertHeader("SectionTitle", 1, 0, "", "Notes")
                    'and style notes description
                    AppendIndentedParagraphText(udtStyle.Notes, False)
                End If

                'body measurements and optional body measurements
                Select Case gsFormFlag
                    ' Measurements go only into the print and save outputs. The catalog output
                    ' gets drawings and photos but no measurements or dimensions.
                    Case "frmPrint", "frmSave" '
                        If giGarmentType <> SectionID.Accessories Then
                            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                            'file title
                            InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
                            'line feed
                            AppendLineFeedText(1)
                            'function to enter the data table for standard measurements
                            'FUNCTION: CreateMeasurementsTable(ByVal bInclude As Boolean) As Boolean
                            CreateMeasurementsTable(False)
                            'load the optional measurement scroll chart
                            'PROCEDURE: LoadOptionalMeasurementChart()
                            LoadOptionalMeasurementChart()

                            ' VB And evaluates both sides, so CheckForOptionalData runs even when
                            ' OptionalDataFlag is False. LoadOptionalMeasurementChart has already
                            ' run when this test is made.
                            If udtGlobal.OptionalDataFlag = True And CheckForOptionalData() = True Then
                                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                                'file title
                                InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                                'FUNCTION: CreateOptionalMeasurementsTable() As Boolean
                                CreateOptionalMeasurementsTable(False)
                            End If
                        End If
                End Select

                'garment dimensions
                Select Case gsFormFlag
                    Case "frmPrint", "frmSave" '

                        If giGarmentType <> SectionID.Accessories Then

                            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                            'file title
                            InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
                            ' This single line feed comes before whichever dimension table is
                            ' chosen below, including the case where no table follows.
                            AppendLineFeedText(1)

                            'special case - should probably just do these in the class files
                            'little ease of a total garment does not make sense
                            Select Case giGarmentType
                                ' Slopers choose the table by style name. A sloper style other
                                ' than these three, such as "Fitting Leotard", gets the Garment
                                ' Dimensions header and line feed but no table.
                                Case SectionID.Slopers
                                    Select Case udtStyleText.UStyle
                                        Case "Fitting Top"
                                            GarmentDimensionsTable()
                                        Case "Fitting Pants" 'fiting pants
                                            PantsDimensionsTable()
                                        Case "Fitting Skirt" 'fitting skirt
                                            SkirtDimensionsTable()
                                    End Select
                                ' Jumpsuits list both the upper garment and the pant dimensions,
                                ' separated by one line feed.
                                Case SectionID.PMCJumpsuits
                                    GarmentDimensionsTable()
                                    AppendLineFeedText(1)
                                    PantsDimensionsTable()
                                    '******************************************************************************************************************************
                                Case SectionID.Pants
                                    PantsDimensionsTable()
                                    '******************************************************************************************************************************
                                Case SectionID.Skirts
                                    SkirtDimensionsTable()
                                    '******************************************************************************************************************************
                                Case Else
                                    ' Every other garment type, including blouses, dresses,
                                    ' jackets, infants, toddlers and swimwear, uses the general
                                    ' garment dimensions table.
                                    GarmentDimensionsTable()
                                    '******************************************************************************************************************************
                            End Select
                        End If
                End Select

                'reset summary unit of measure from inches to document units
                'set rich text object to document units (0), inches (1), millimeters (2), centimeters (3), or points (4)
                doc.Unit = DevExpress.Office.DocumentUnit.Document

                'tech drawings
                Select Case gsFormFlag
                    ' All tables above were written with inches as the unit. From the reset just
                    ' before this Select, content is inserted in document units, so any size
                    ' passed from here on must be in those units.
                    Case "frmPrint", "frmSave", "frmCatalog" '

                        ' Tech drawings are added for print, save and catalog outputs for every
                        ' garment type. Accessories are included, unlike the measurement sections.
                        If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                        'file title
                        InsertHeader("SectionTitle", 1, 0, "", "Tech Drawings")
                        AppendLineFeedText(1)
                        'insert technical drawings into document below summary
                        'FUNCTION: LoadTechDrawings(ByVal rtf As RichTextBox) As Boolean
                        LoadTechDrawings(rtfSummary)

                        'if style photos are available paste them into document
                        'PROCEDURE: LoadStylePics(ByVal rtf As RichTextBox)
                        If udtStyle.FrontView <> String.Empty Or _
                              udtStyle.BackView <> String.Empty Or _
                                 udtStyle.SideView <> String.Empty Then
                            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                            'file tile
                            InsertHeader("SectionTitle", 1, 0, "", "Style Photos")
                            'line feeds
                            AppendLineFeedText(1)
                            'FUNCTION: LoadStylePics(ByVal rtf As RichTextBox)
                            LoadStylePics(rtfSummary)
                        End If
                        'PROCEDURE: LoadMeasPics(ByVal rtf As RichTextBox)
                        If giGarmentType <> SectionID.Accessories And gsCollection <> "PMB04-B" Then
                            ' Measurement photos are left out for accessories and for the
                            ' "PMB04-B" collection. Otherwise they are added only when at least
                            ' one of the three photo paths is set.
                            If udtMeas.Photo1 <> String.Empty Or _
                                  udtMeas.Photo2 <> String.Empty Or _
                                     udtMeas.Photo3 <> String.Empty Then
                                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
                                'measurement photos
                                InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
                                AppendLineFeedText(1)
                                'FUNCTION: LoadMeasPics(ByVal rtf As Windows.Forms.RichTextBox)
                                LoadMeasPics(rtfSummary)
                            End If
                        End If

                End Select

            End If

            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(4, 25)
            'support information
            InsertCopyright()
            'line feed
            AppendLineFeedText(1)
            'end of the document

            'save document to the summary file
            processor.SaveDocument(gsSummaryRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End Using

        Catch excError As System.Exception
            ' The name is read at run time so the report always names this procedure, even after a
            ' rename.
            Dim sProcName As String
            sProcName = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, excError)
        End Try

    End Sub

    ''' <summary>
    ''' Builds and shows one summary: 1 is the style summary, 2 the defaults and 3 the garment
    ''' dimensions. Any other value does nothing and leaves the viewers as they are.
    ''' </summary>
    Friend Sub DisplaySummaries(ByVal iSummaryType As Integer)

        Select Case iSummaryType
            Case 1
                ' For accessories, EnableAccessoriesForSummary runs before the summary is built.
                ' For other types it is not called.
                If giGarmentType = SectionID.Accessories Then EnableAccessoriesForSummary()
#If VELROVEX Then
                ' 013's collections (Historic 14, Deco 16, 18 and 19, Ethnic 20) have their own summary.
                If giGarmentType >= 14 Then CollectionsCreateSummaries() Else PMCCreateSummaries()
#Else
                PMCCreateSummaries()
#End If

                'if the summary RTF exist then load it into the RichText and format it
                If IO.File.Exists(gsSummaryRTF) = True Then
                    ' The viewer is loaded only if the file exists. If the build failed, a file
                    ' saved by an earlier call can still be present and is shown instead.
                    RTFLoadDocument(rtfSummary, gsSummaryRTF)
                    SetRTFPageStyle(rtfSummary)
                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave", "frmCatalog"
                            ' Only print, save and catalog outputs get the pagination footer,
                            ' which is passed the style name. The on-screen summary has no footer.
                            RTFAddPaginationFooter(rtfSummary, udtStyleText.UStyle, True)
                    End Select

                End If

            ' Defaults and dimensions follow the same build, check, load and page style steps, but
            ' they never get a footer, whatever gsFormFlag holds.
            Case 2
                DefaultsSummaries()
                'if the summary RTF exist then load it into the RichText and format it
                If IO.File.Exists(gsDefaultsRTF) = True Then
                    RTFLoadDocument(rtfDefaults, gsDefaultsRTF)
                    SetRTFPageStyle(rtfDefaults)
                End If

            Case 3 'dimensions
                GarmentDimensions()
                'if the summary RTF exist then load it into the RichText and format it
                If IO.File.Exists(gsDimensionsRTF) = True Then
                    RTFLoadDocument(rtfDimensions, gsDimensionsRTF)
                    SetRTFPageStyle(rtfDimensions)
                End If
        End Select

    End Sub

End Module
