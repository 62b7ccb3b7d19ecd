' Builds a style summary as a rich-text document through a DevExpress RichEditDocumentServer,
' saves it to the path in gsSummaryRTF, and loads the result into an on-screen editor.
' PMTCreateSummaries first points the shared doc variable at the server's document and adds
' paragraph and character styles, then writes a title and header table. It branches on
' giGarmentType and on flags in the global records udtStyle, udtSetting, udtStyleText,
' udtGuideText and udtGlobal to choose which sections follow. Each section is the same four steps:
' an optional divider, a SectionTitle header, one line feed, then a table or text helper.
' DisplaySummaries runs one of three builders and loads the file at the matching path only if that
' file exists, so a failed build that deleted its file leaves the editor unloaded by this code.
Imports DevExpress.XtraRichEdit

Module modPMTSummaries
    '***************************************************************************************************
    'Called From: DisplaySummaries
    'Writes the style summary sections for accessories, sloper, shirt, jacket, jumpsuit and pants styles
    'to a document and saves it to gsSummaryRTF.
    'Arguments: None
    'Returns: Nothing

    'Updates:
    '06/20/07 PMTPantsStyleTable added.

    '***************************************************************************************************
    Friend Sub PMTCreateSummaries()
        ' Everything, including the final save, is inside this Try, so a failure at any section
        ' skips the save and goes to the catch block.
        Try
            ' The server is disposed at End Using, after the save, so the document must be fully
            ' built and saved before the block closes.
            Using ds As New DevExpress.XtraRichEdit.RichEditDocumentServer
            ' doc is shared state, not a local. It is set here before any section helper below is
            ' called, and each build replaces it with the new server's document.
            doc = ds.Document
            ' Measurements given to the document API from here on are read as inches. This holds
            ' until the unit is switched to the library's document unit before the photo sections.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            ' Paragraph styles are added before character styles and before any text. This is
            ' because the headers below ask for the "SectionTitle" style by name.
            AddParagraphStyles()
            AddCharacterStyles()
            'Style Summary Header
            InsertHeader("SectionTitle", 1, 0, "Style Summary", "")
            ' This divider follows the main title, ahead of the header table. Every later divider
            ' sits ahead of its own section title instead.
            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
            ' The header table is written for every garment type, before the type-specific
            ' sections.
            CreateSummaryHeaderTable()

            Select Case giGarmentType
                ' This branch has a single style section built by AccessoriesStyleTable. Later
                ' blocks also test giGarmentType <> 9 to leave body measurements, garment
                ' dimensions and measurement photos out of this branch.
                Case 9
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")
                    AppendLineFeedText(1)
                    AccessoriesStyleTable()
                ' In this branch, Seams and Ease comes before Settings. In the branches for types
                ' 2, 4 and 5 the order is reversed, with Settings first.
                Case 1
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")
                    AppendLineFeedText(1)
                    PMTSloperStyleTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    AppendLineFeedText(1)
                    PMTSeamsAndEaseTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    AppendLineFeedText(1)

                    Call PMTSloperSettingsTable()

                    ' Neck and arm shape sections are only considered when UStyle is exactly
                    ' "Fitting Shirt". Any other style in this branch gets neither section,
                    ' whatever the settings hold.
                    Select Case udtStyleText.UStyle
                        Case "Fitting Shirt"
                            ' The test is <> 0, so a negative adjustment counts too. For example,
                            ' FNeckWidth = -0.25 with the other three at 0 still writes the Neck
                            ' Shape section.
                            If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                                If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                                InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                                AppendLineFeedText(1)
                                NeckShapeTable()
                            End If
                            If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                                If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                                InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                                AppendLineFeedText(1)
                                ArmShapeTable()
                            End If

                    End Select

                    ' This is a second, separate Select on the same UStyle. A "Fitting Pants"
                    ' style gets only the crotch check, and a "Fitting Shirt" style never reaches
                    ' it.
                    Select Case udtStyleText.UStyle
                        Case "Fitting Pants"
                            ' Any one of the four crotch values being non-zero is enough, the same
                            ' rule as the neck and arm checks.
                            If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then
                                If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                                InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                                AppendLineFeedText(1)
                                CrotchShapeTable()
                            End If
                    End Select
                ' This branch and the one for type 4 run the same section sequence. The only
                ' difference is the style table, PMTShirtStyleTable here and PMTJacketsStyleTable
                ' there, so a change to one sequence usually needs the same change in the other.
                Case 2
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")
                    AppendLineFeedText(1)
                    PMTShirtStyleTable()
                    ' Yoke sections appear when the style name is "Yoked" or when UYoke is above
                    ' zero. The style table and the settings table are always written as a pair.
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")
                        AppendLineFeedText(1)
                        YokeStylesTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")
                        AppendLineFeedText(1)
                        YokeSettingsTable()
                    End If

                    ' The dart counts use > 0, unlike the shape settings, which use <> 0. A zero
                    ' or negative count on all four fields leaves out both dart sections.
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Or udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Darts")
                        AppendLineFeedText(1)
                        DartsSummaryTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")
                        AppendLineFeedText(1)
                        DartsSettingsTable()
                    End If

                    ' The sleeve style and sleeve settings tables are written together or not at
                    ' all, decided only by SleeveStyle being above zero.
                    If udtStyle.SleeveStyle > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        AppendLineFeedText(1)
                        SleevesStyleTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                        AppendLineFeedText(1)
                        SleeveSettingsTable()
                    End If
                    'Collar Table
                    If udtStyle.CollarStyle > 0 Then
                        ' The collar sections follow the same rule as the sleeves: both tables
                        ' when CollarStyle is above zero, neither otherwise.
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collar")
                        AppendLineFeedText(1)
                        CollarStyleTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collar Settings")
                        AppendLineFeedText(1)
                        CollarSettingsTable()
                    End If

                    'Pocket Table
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
                      Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
                      Or udtStyle.LPocket > 0 Then
                        ' One Pockets section covers all nine pocket fields. It is written once if
                        ' any of Pocket1 to Pocket8 or LPocket is above zero, for example Pocket3
                        ' = 1 with the rest at 0.
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                        AppendLineFeedText(1)
                        PocketSettingsTable()
                    End If

                    'Details Table
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    ' Details, Settings and Seams and Ease are written for every style in this
                    ' branch, with no condition beyond the divider flag.
                    InsertHeader("SectionTitle", 1, 0, "", "Details")
                    AppendLineFeedText(1)
                    DetailsTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    AppendLineFeedText(1)
                    UpperSettingsTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    AppendLineFeedText(1)

                    PMTSeamsAndEaseTable()

                    '07/19/07 sub for Shirt
                    If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                        ' Here the neck and arm shape checks apply to every style in the branch.
                        ' In the type 1 branch the same checks only run for "Fitting Shirt".
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If

                ' This sequence mirrors the type 2 branch line for line after the style table.
                Case 4
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")
                    AppendLineFeedText(1)
                    PMTJacketsStyleTable()
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")
                        AppendLineFeedText(1)
                        YokeStylesTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")
                        AppendLineFeedText(1)
                        YokeSettingsTable()
                    End If

                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Or udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Darts")
                        AppendLineFeedText(1)
                        DartsSummaryTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")
                        AppendLineFeedText(1)
                        DartsSettingsTable()
                    End If

                    If udtStyle.SleeveStyle > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        AppendLineFeedText(1)
                        SleevesStyleTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                        AppendLineFeedText(1)
                        SleeveSettingsTable()
                    End If

                    If udtStyle.CollarStyle > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collar")
                        AppendLineFeedText(1)
                        CollarStyleTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collar Settings")
                        AppendLineFeedText(1)
                        CollarSettingsTable()
                    End If

                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
                      Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
                      Or udtStyle.LPocket > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                        AppendLineFeedText(1)
                        PocketSettingsTable()
                    End If

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Details")
                    AppendLineFeedText(1)
                    DetailsTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    AppendLineFeedText(1)
                    UpperSettingsTable()
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    AppendLineFeedText(1)

                    PMTSeamsAndEaseTable()

                    If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If

                ' This branch writes the upper-body sections of the type 2 and 4 branches. It then
                ' adds Pant Style and Pant Settings from the jumpsuit-specific tables before the
                ' general Settings table.
                Case 5
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")
                    AppendLineFeedText(1)
                    PMTJumpsuitsStyleTable()
                    If udtStyleText.UStyle = "Yoked" Or udtStyle.UYoke > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke")
                        AppendLineFeedText(1)
                        YokeStylesTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Yoke Settings")
                        AppendLineFeedText(1)
                        YokeSettingsTable()
                    End If
                    If udtStyle.FDarts > 0 Or udtStyle.BDarts > 0 Or udtStyle.NumFTorsoDarts > 0 Or udtStyle.NumBTorsoDarts > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Darts")
                        AppendLineFeedText(1)
                        DartsSummaryTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Dart Settings")
                        AppendLineFeedText(1)
                        DartsSettingsTable()
                    End If
                    If udtStyle.SleeveStyle > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        AppendLineFeedText(1)
                        SleevesStyleTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                        AppendLineFeedText(1)
                        SleeveSettingsTable()
                    End If
                    If udtStyle.CollarStyle > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collar")
                        AppendLineFeedText(1)
                        CollarStyleTable()
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Collar Settings")
                        AppendLineFeedText(1)
                        CollarSettingsTable()
                    End If
                    If udtStyle.Pocket1 > 0 Or udtStyle.Pocket2 > 0 Or udtStyle.Pocket3 > 0 Or udtStyle.Pocket4 > 0 _
                      Or udtStyle.Pocket5 > 0 Or udtStyle.Pocket6 > 0 Or udtStyle.Pocket7 > 0 Or udtStyle.Pocket8 > 0 _
                      Or udtStyle.LPocket > 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                        AppendLineFeedText(1)
                        PocketSettingsTable()
                    End If

                    ' Pant Style and Pant Settings have no condition and appear for every style in
                    ' this branch.
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Pant Style")
                    AppendLineFeedText(1)

                    JumpsuitPantsStyleTable()

                    'Pant Settings Table
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Pant Settings")
                    AppendLineFeedText(1)
                    JumpsuitPantsSettingsTable()

                    ' General settings and Seams and Ease come after the pant sections. The three
                    ' shape checks follow.
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    AppendLineFeedText(1)
                    UpperSettingsTable()
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    AppendLineFeedText(1)

                    PMTSeamsAndEaseTable()

                    'Shape Tables
                    If udtSetting.FNeckHeight <> 0 Or udtSetting.FNeckWidth <> 0 Or udtSetting.BNeckWidth <> 0 Or udtSetting.BNeckHeight <> 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                        AppendLineFeedText(1)
                        NeckShapeTable()
                    End If
                    If udtSetting.FChestLevel <> 0 Or udtSetting.FChestWidth <> 0 Or udtSetting.BChestLevel <> 0 Or udtSetting.BChestWidth <> 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                        AppendLineFeedText(1)
                        ArmShapeTable()
                    End If
                    ' This is the only branch that checks all three shape groups: neck, arm and
                    ' crotch.
                    If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                        AppendLineFeedText(1)
                        CrotchShapeTable()
                    End If

                ' The settings here come from PantsSettingsTable, not UpperSettingsTable. The only
                ' shape check is the crotch one, so neck and arm values are ignored for this type.
                Case 6
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style")
                    AppendLineFeedText(1)
                    PMTPantsStyleTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    AppendLineFeedText(1)
                    PantsSettingsTable()

                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    AppendLineFeedText(1)
                    PMTSeamsAndEaseTable()

                    'Shape Tables
                    If udtSetting.FCrotchHeight <> 0 Or udtSetting.FCrotchWidth <> 0 Or udtSetting.BCrotchHeight <> 0 Or udtSetting.BCrotchWidth <> 0 Then
                        ' The crotch rule matches the other branches: any non-zero of the four
                        ' crotch values writes the section.
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                        AppendLineFeedText(1)
                        CrotchShapeTable()
                    End If

            End Select
            'Only included for the regular sizes interface.
            If udtGlobal.InterfaceStyle = 0 Then
                ' VB string comparison treats Nothing the same as an empty string, so either
                ' counts as no text here.
                If (udtStyle.Description <> String.Empty) Then
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Style Description")
                    ' The description is written as indented paragraph text with no table and no
                    ' line feed after its header.
                    AppendIndentedParagraphText(udtStyle.Description, False)
                End If
                If udtStyle.Notes <> String.Empty Then
                    If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                    InsertHeader("SectionTitle", 1, 0, "", "Notes")
                    AppendIndentedParagraphText(udtStyle.Notes, False)
                End If
                ' Body measurements are added only when gsFormFlag is "frmPrint" or "frmSave".
                ' Other form names, including "frmCatalog", skip this part.
                Select Case gsFormFlag
                    Case "frmPrint", "frmSave"
                        If giGarmentType <> 9 Then ' Pants, Shirt, Jacket, Jumpsuit
                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                            InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
                            AppendLineFeedText(1)
                            CreateMeasurementsTable(False)
                            LoadOptionalMeasurementChart()
                            ' And does not short-circuit in VB, so CheckForOptionalData runs
                            ' whatever OptionalDataFlag holds. It runs after
                            ' LoadOptionalMeasurementChart, and both must come out true for the
                            ' section to appear.
                            If udtGlobal.OptionalDataFlag And CheckForOptionalData() Then
                                If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                                InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                                CreateOptionalMeasurementsTable(False)
                            End If
                        End If
                End Select

                ' This second Select repeats the same form test as the one above, so garment
                ' dimensions always follow the body measurements on the same forms.
                Select Case gsFormFlag
                    Case "frmPrint", "frmSave"
                        If giGarmentType <> 9 Then 'Pants, Shirt, Jacket, Jumpsuit
                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                            InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
                            AppendLineFeedText(1)
                            ' Type 5 gets both tables, with a line feed between them, and type 6
                            ' gets only the pants table. Any other type uses the style name: for
                            ' example, type 1 with "Fitting Pants" gets PantsDimensionsTable,
                            ' while type 2 with any style gets GarmentDimensionsTable.
                            Select Case giGarmentType
                                Case 5
                                    GarmentDimensionsTable()
                                    AppendLineFeedText(1)
                                    PantsDimensionsTable()
                                Case 6
                                    PantsDimensionsTable()
                                Case Else
                                    Select Case udtStyleText.UStyle
                                        Case "Fitting Pants"
                                            PantsDimensionsTable()
                                        Case Else
                                            GarmentDimensionsTable()
                                    End Select
                            End Select
                        End If
                End Select
                'Photo pages
                doc.Unit = DevExpress.Office.DocumentUnit.Document
                Select Case gsFormFlag
                    Case "frmPrint", "frmSave", "frmCatalog"
                        If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                        InsertHeader("SectionTitle", 1, 0, "", "Tech Drawings")
                        AppendLineFeedText(1)
                        ' Tech Drawings, unlike the other sections, is not limited by garment type
                        ' and is also written for "frmCatalog". The loaders take rtfSummary as an
                        ' argument along with the shared doc.
                        LoadTechDrawings(rtfSummary)

                        ' Style Photos appears when at least one of the front, back or side view
                        ' fields holds text. With all three empty or Nothing, the whole section,
                        ' header included, is left out.
                        If udtStyle.FrontView <> String.Empty Or udtStyle.BackView <> String.Empty _
                          Or udtStyle.SideView <> String.Empty Then
                            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                            InsertHeader("SectionTitle", 1, 0, "", "Style Photos")
                            AppendLineFeedText(1)
                            LoadStylePics(rtfSummary)
                        End If
                        ' And does not short-circuit here either, but both parts are plain
                        ' comparisons. The section needs a type other than 9 and a collection
                        ' other than "PMB04-B".
                        If giGarmentType <> 9 And gsCollection <> "PMB04-B" Then 'No measurement photos for the PMB04-B collection
                            ' At least one of the three measurement photo fields must hold text.
                            If udtMeas.Photo1 <> String.Empty Or udtMeas.Photo2 <> String.Empty Or udtMeas.Photo3 <> String.Empty Then
                                If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
                                InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
                                AppendLineFeedText(1)
                                LoadMeasPics(rtfSummary)
                            End If
                        End If
                End Select
            End If  'InterfaceStyle = 0
            If udtGuideText.IncludeSectionDividers Then InsertSectionDivider(4, 25)
            InsertCopyright()
            AppendLineFeedText(1)

            ' The document is saved in OpenXml format to the path in gsSummaryRTF, replacing any
            ' earlier file there. DisplaySummaries then loads from that same path.
            ds.SaveDocument(gsSummaryRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End Using
        Catch ex As Exception
            ' Any exception skips the save, so no new file is written. A file left at gsSummaryRTF
            ' by an earlier run is removed, so DisplaySummaries does not load that older summary.
            GeneralError(System.Reflection.MethodBase.GetCurrentMethod().Name, ex)
            ' GeneralError is called before the delete. If the delete itself throws, the exception
            ' leaves this procedure.
            If IO.File.Exists(gsSummaryRTF) Then IO.File.Delete(gsSummaryRTF)
        End Try
    End Sub

    '******************************************************************************************
    'Called from: frmMain.DisplaySummaries
    'Arguments: iSummaryType
    'Displays Summary to the rich text box control for the selected summary type


    Friend Sub DisplaySummaries(iSummaryType As Integer)
        ' Values 1 to 3 each pick a builder and a target editor. Any other value does nothing.
        Select Case iSummaryType
            Case 1
                ' The accessories setup runs only for type 9 and before the build, so its effect
                ' is in place when PMTCreateSummaries reads the shared records.
                If giGarmentType = 9 Then
                    EnableAccessoriesForSummary()
                End If
                ' PMTCreateSummaries handles its own errors and returns normally. Success is
                ' judged only by whether the file exists afterwards.
                PMTCreateSummaries()
                ' If the build failed, the catch block deleted the file, so loading, page styling
                ' and the footer are all skipped. rtfSummary is then not reloaded by this
                ' procedure.
                If IO.File.Exists(gsSummaryRTF) Then  'Jan 8/2008
                    RTFLoadDocument(rtfSummary, gsSummaryRTF)
                    SetRTFPageStyle(rtfSummary)
                    ' The page footer is added only after the document is loaded and the page
                    ' style set, and only for the print, save and catalog forms. It passes the
                    ' style name and True to RTFAddPaginationFooter.
                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave", "frmCatalog"
                            RTFAddPaginationFooter(rtfSummary, udtStyleText.UStyle, True)
                    End Select
                End If

            ' The defaults summary follows the same build-then-check pattern, using gsDefaultsRTF
            ' and rtfDefaults, but with no footer.
            Case 2
                DefaultsSummaries()
                If IO.File.Exists(gsDefaultsRTF) Then
                    RTFLoadDocument(rtfDefaults, gsDefaultsRTF)
                    SetRTFPageStyle(rtfDefaults)
                End If

            ' The dimensions summary follows the same pattern with gsDimensionsRTF and
            ' rtfDimensions. It is loaded and page-styled only when its file exists.
            Case 3
                GarmentDimensionsRTF()
                If IO.File.Exists(gsDimensionsRTF) Then  'jan 5
                    RTFLoadDocument(rtfDimensions, gsDimensionsRTF)
                    SetRTFPageStyle(rtfDimensions)
                End If
        End Select
    End Sub
End Module
