Module modCollectionsSummaries

    ''' <summary>
    ''' Takes no arguments and returns nothing; all input comes from module-level globals and all
    ''' output is the saved file. Errors are reported through GeneralError and not rethrown, so the
    ''' caller cannot tell whether the file was written.
    ''' </summary>
    Friend Sub CollectionsCreateSummaries()

        ' Declared outside the Try and set to Nothing so the Finally block can test it and dispose
        ' it even when the constructor itself throws.
        Dim doc As DevExpress.XtraRichEdit.RichEditDocumentServer = Nothing

        Try
            ' The server has no user interface. The document is built in memory and only written
            ' to disk by SaveDocument near the end.
            doc = New DevExpress.XtraRichEdit.RichEditDocumentServer()

            With doc
                ' Get direct access to the document model.
                modWordGlobals.doc = doc.Document
                ' Inch units are set before any table is built, so sizes the helpers pass to the
                ' document model are read as inches. The unit goes back to Document units only
                ' inside the InterfaceStyle = 0 branch, before the picture sections. When that
                ' branch is skipped, the document stays in inches until it is saved.
                modWordGlobals.doc.Unit = DevExpress.Office.DocumentUnit.Inch
                ' Styles are registered before the first InsertHeader call, because the headers
                ' refer to styles by name, such as "SectionTitle".
                AddParagraphStyles()
                AddCharacterStyles()
                ' The page title is the only header that passes text in the fourth argument. Every
                ' later section header leaves it empty and passes its caption in the fifth.
                InsertHeader("SectionTitle", 1, 0, "Style Summary", "")
                AppendLineFeedText(1)
                ' Each section in this method is guarded by IncludeSectionDividers in the same
                ' way. When the flag is False, sections follow one another with only the header
                ' and line feed between them.
                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(1, 25)
                End If
                ' This line feed runs whether or not the divider was inserted, so the gap before
                ' the header table is the same either way.
                AppendLineFeedText(1)

                ' Create the style summary table for all garment types for all collections
                CreateSummaryHeaderTable()

                ' This select section assigns the garment style summary table
                Select Case modLIBGlobals.giGarmentType
                    ' Garment type 14 has two levels of dispatch. First, a fixed list of early
                    ' corset style names is matched. Any other style then falls through to a
                    ' choice by collection name.
                    Case 14 ' Corsets
                        ' The match is on exact text in udtStyleText.UStyle, so a style name with
                        ' different spelling or case goes to the Case Else branch.
                        Select Case modStructures.udtStyleText.UStyle
                            ' These six named styles get only a Style table (PMBCorsetsTable) and
                            ' a Seams and Ease table. They get no neckline, sleeve or shape
                            ' sections.
                            Case "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset"
                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Style")
                                AppendLineFeedText(1)

                                ' Create the style summary table
                                PMBCorsetsTable()

                                ' Every garment branch places the Seams and Ease section after the
                                ' style or settings tables it builds, except PMB04, the non-pants
                                ' type 20 styles and the pants list, which build none.
                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                                AppendLineFeedText(1)

                                ' Create the settings seams and ease table
                                SeamsAndEaseTable()

                            ' Corset styles not in the list above are handled by collection name.
                            ' Only PMB01 to PMB04 produce tables; any other collection adds
                            ' nothing after the summary header table.
                            Case Else ' create the historic corset summary
                                ' The choice uses udtStyle.CollectionName, while the Garment
                                ' Dimensions and measurement-photo checks later use
                                ' modLIBGlobals.gsCollection. The two are read separately, so they
                                ' must agree for the sections to be consistent.
                                Select Case modStructures.udtStyle.CollectionName
                                    ' PMB01, PMB02 and PMB03 build the same sequence of sections:
                                    ' Style, Neckline Settings, Sleeve Settings, Settings, Seams
                                    ' and Ease, and the optional shapes. Only the summary table
                                    ' method called under Style differs.
                                    Case "PMB01" ' 19th century collection
                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Style")
                                        AppendLineFeedText(1)

                                        ' Create the style summary table
                                        HistoricPMB01SummaryTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Neckline Settings")
                                        AppendLineFeedText(1)

                                        ' Create the neckline summary table
                                        HistoricNeckSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                                        AppendLineFeedText(1)

                                        ' Create the sleeve summary table
                                        HistoricSleeveSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Settings")
                                        AppendLineFeedText(1)

                                        ' Create the settings table
                                        HistoricSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                                        AppendLineFeedText(1)

                                        ' Create the settings seams and ease table
                                        SeamsAndEaseTable()

                                        ' The Neckline Shape and Armhole Shape sections in the
                                        ' historic branches depend on the Boolean flags in
                                        ' udtSumDetails. The type 16/19 and 20 branches decide the
                                        ' same sections from the udtSetting values instead.
                                        If modStructures.udtSumDetails.NeckShape Then
                                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                                InsertSectionDivider(1, 25)
                                            End If
                                            InsertHeader("SectionTitle", 1, 0, "", "Neckline Shape")
                                            AppendLineFeedText(1)

                                            ' Create the settings neckline shape table
                                            NeckShapeTable()
                                        End If

                                        ' Checked on its own, separate from NeckShape, so a style
                                        ' can have an armhole table without a neckline table, or
                                        ' the other way round.
                                        If modStructures.udtSumDetails.ArmShape Then
                                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                                InsertSectionDivider(1, 25)
                                            End If
                                            InsertHeader("SectionTitle", 1, 0, "", "Armhole Shape")
                                            AppendLineFeedText(1)

                                            ArmShapeTable()
                                        End If

                                    ' Same section order as PMB01. The shape sections again depend
                                    ' on the udtSumDetails flags.
                                    Case "PMB02" ' 20th century collection
                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Style")
                                        AppendLineFeedText(1)

                                        ' Create the style summary table
                                        HistoricPMB02SummaryTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Neckline Settings")
                                        AppendLineFeedText(1)

                                        ' Create the neckline summary table
                                        HistoricNeckSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                                        AppendLineFeedText(1)

                                        ' Create the sleeve summary table
                                        HistoricSleeveSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Settings")
                                        AppendLineFeedText(1)

                                        ' Create the settings table
                                        HistoricSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                                        AppendLineFeedText(1)

                                        ' Create the settings seams and ease table
                                        SeamsAndEaseTable()

                                        If modStructures.udtSumDetails.NeckShape Then
                                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                                InsertSectionDivider(1, 25)
                                            End If
                                            InsertHeader("SectionTitle", 1, 0, "", "Neckline Shape")
                                            AppendLineFeedText(1)

                                            ' Create the settings neckline shape table
                                            NeckShapeTable()
                                        End If

                                        If modStructures.udtSumDetails.ArmShape Then
                                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                                InsertSectionDivider(1, 25)
                                            End If
                                            InsertHeader("SectionTitle", 1, 0, "", "Armhole Shape")
                                            AppendLineFeedText(1)

                                            ArmShapeTable()
                                        End If

                                    ' Same section order as PMB01 and PMB02, with
                                    ' HistoricPMB03SummaryTable for the style table.
                                    Case "PMB03" ' 21st Historic collection
                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Style")
                                        AppendLineFeedText(1)

                                        ' Create the style summary table
                                        HistoricPMB03SummaryTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Neckline Settings")
                                        AppendLineFeedText(1)

                                        ' Create the neckline summary table
                                        HistoricNeckSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Sleeve Settings")
                                        AppendLineFeedText(1)

                                        ' Create the sleeve summary table
                                        HistoricSleeveSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Settings")
                                        AppendLineFeedText(1)

                                        ' Create the settings table
                                        HistoricSettingsTable()

                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                                        AppendLineFeedText(1)

                                        ' Create the settings seams and ease table
                                        SeamsAndEaseTable()

                                        If modStructures.udtSumDetails.NeckShape Then
                                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                                InsertSectionDivider(1, 25)
                                            End If
                                            InsertHeader("SectionTitle", 1, 0, "", "Neckline Shape")
                                            AppendLineFeedText(1)

                                            ' Create the settings neckline shape table
                                            NeckShapeTable()
                                        End If

                                        If modStructures.udtSumDetails.ArmShape Then
                                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                                InsertSectionDivider(1, 25)
                                            End If
                                            InsertHeader("SectionTitle", 1, 0, "", "Armhole Shape")
                                            AppendLineFeedText(1)

                                            ArmShapeTable()
                                        End If

                                    ' PMB04 corsets produce only the Style section. No settings,
                                    ' seams or shape tables are added.
                                    Case "PMB04" ' 1930-60 collection
                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Style")
                                        ' For PMB04 the body measurements, garment dimensions and
                                        ' measurement photos are skipped further down as well,
                                        ' because of the separate collection checks there.
                                        AppendLineFeedText(1)

                                        ' Create the style summary table
                                        HistoricPMB04SummaryTable()

                                        ' Theses style do not have these settings or shapes

                                    Case Else
                                        ' Do nothing
                                End Select
                        End Select

                    ' Garment types 16 and 19 share one layout, built from the PMB05 tables:
                    ' Style, Settings, Seams and Ease, then up to five optional sections in a
                    ' fixed order (Neck Shape, Arm Shape, Sleeves, Collars, Pockets).
                    Case 16, 19
                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Style")
                        AppendLineFeedText(1)

                        ' PMB05 Summary Table Block
                        PMB05SummaryTable()

                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Settings")
                        AppendLineFeedText(1)

                        ' PMB05 Settings Table Block
                        PMB05SettingsTable()

                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                        AppendLineFeedText(1)

                        ' Create the settings seams and ease table
                        SeamsAndEaseTable()

                        ' If any neckline shape items are rate
                        If modStructures.udtSetting.FNeckHeight <> Nothing _
                        Or modStructures.udtSetting.FNeckWidth <> Nothing _
                        Or modStructures.udtSetting.BNeckWidth <> Nothing _
                        Or modStructures.udtSetting.BNeckHeight <> Nothing Then
                            ' In VB, comparing a value type to Nothing compares it to that type's
                            ' default value, for example 0 for a numeric field. So this section
                            ' appears when any one of the four neck values is set. For example,
                            ' FNeckHeight = 0.5 with the other three at 0 still adds it.
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                            AppendLineFeedText(1)

                            NeckShapeTable()
                        End If

                        ' If any arm shape items are rate
                        If modStructures.udtSetting.FChestLevel <> Nothing _
                        Or modStructures.udtSetting.FChestWidth <> Nothing _
                        Or modStructures.udtSetting.BChestLevel <> Nothing _
                        Or modStructures.udtSetting.BChestWidth <> Nothing Then
                            ' Same default-value test as the neck block, applied to the four chest
                            ' level and width fields. When all four are at their defaults, the Arm
                            ' Shape section is left out.
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                            AppendLineFeedText(1)

                            ArmShapeTable()
                        End If

                        ' A SleeveStyle of 0 or below means no sleeve section. Any positive style
                        ' number adds the Sleeves header and table.
                        If modStructures.udtStyle.SleeveStyle > 0 Then
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                            AppendLineFeedText(1)

                            SleeveSettingsTable()
                        End If

                        ' Collars follow the same rule: they appear only when CollarStyle is
                        ' greater than 0.
                        If modStructures.udtStyle.CollarStyle > 0 Then
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Collars")
                            AppendLineFeedText(1)

                            ' Create the Collar Settings Table
                            CollarSettingsTable()
                        End If

                        ' The nine pocket slots are combined with Or. Any single slot above 0 adds
                        ' the whole Pockets section, and PocketSettingsTable is still called only
                        ' once.
                        If modStructures.udtStyle.Pocket1 > 0 Or modStructures.udtStyle.Pocket2 > 0 Or
                                modStructures.udtStyle.Pocket3 > 0 Or modStructures.udtStyle.Pocket4 > 0 Or
                                modStructures.udtStyle.Pocket5 > 0 Or modStructures.udtStyle.Pocket6 > 0 Or
                                modStructures.udtStyle.Pocket7 > 0 Or modStructures.udtStyle.Pocket8 > 0 Or
                                modStructures.udtStyle.LPocket > 0 Then
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                            AppendLineFeedText(1)

                            PocketSettingsTable()
                        End If

                    ' Garment type 18 uses its own summary table (PMB06SummaryTable) but reuses
                    ' PMB05SettingsTable for Settings. It has no shape, sleeve or collar sections,
                    ' only Seams and Ease and optional Pockets.
                    Case 18
                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Style")
                        AppendLineFeedText(1)

                        ' Only this summary table differs from the type 16/19 layout; the sections
                        ' after it are the same, minus the optional sections noted above.
                        PMB06SummaryTable()

                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Settings")
                        AppendLineFeedText(1)

                        ' PMB05 Settings Table Block
                        PMB05SettingsTable()

                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                        AppendLineFeedText(1)

                        ' Create the settings seams and ease table
                        SeamsAndEaseTable()

                        If modStructures.udtStyle.Pocket1 > 0 Or modStructures.udtStyle.Pocket2 > 0 Or
                                modStructures.udtStyle.Pocket3 > 0 Or modStructures.udtStyle.Pocket4 > 0 Or
                                modStructures.udtStyle.Pocket5 > 0 Or modStructures.udtStyle.Pocket6 > 0 Or
                                modStructures.udtStyle.Pocket7 > 0 Or modStructures.udtStyle.Pocket8 > 0 Or
                                modStructures.udtStyle.LPocket > 0 Then
                            ' Same nine-slot pocket test as the other branches. When every slot is
                            ' 0 or less, the type 18 output ends with Seams and Ease.
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                            AppendLineFeedText(1)

                            PocketSettingsTable()
                        End If

                    ' Garment type 20 splits by exact style name. The eleven listed pants styles
                    ' get a short layout; every other type 20 style gets the full PMB08 layout.
                    Case 20
                        Select Case modStructures.udtStyleText.UStyle
                            ' Matching is exact text, so a new pants style must be added to this
                            ' list or it will get the full settings layout.
                            Case "Afghan Pants", "Churidaar Pants", "Dhoti Pants", "Harem Pants", "Patiala Pants",
                                "Pegged Harem Pants", "Salwaar Pants", "Slim Harem Pants", "Tulip Pants",
                                "Wrap Over Pants", "Yoked Harem Pants"

                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Style")
                                AppendLineFeedText(1)

                                ' The listed pants styles have no Settings or Seams and Ease
                                ' sections. After the style table, only Pockets can follow.
                                PMB08PantsSummaryTable()

                                If modStructures.udtStyle.Pocket1 > 0 Or modStructures.udtStyle.Pocket2 > 0 Or
                                    modStructures.udtStyle.Pocket3 > 0 Or modStructures.udtStyle.Pocket4 > 0 Or
                                    modStructures.udtStyle.Pocket5 > 0 Or modStructures.udtStyle.Pocket6 > 0 Or
                                    modStructures.udtStyle.Pocket7 > 0 Or modStructures.udtStyle.Pocket8 > 0 Or
                                    modStructures.udtStyle.LPocket > 0 Then
                                    ' Pockets are added here when any of the nine pocket values is
                                    ' above 0.
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                                    AppendLineFeedText(1)

                                    PocketSettingsTable()
                                End If
                                ' Exit Select leaves the inner Select on UStyle. Control then
                                ' continues at the InterfaceStyle check, the same place it would
                                ' reach at the end of this Case anyway.
                                Exit Select

                            ' Any type 20 style not in the pants list follows the same order as
                            ' the type 16/19 branch, but with the PMB08 summary and settings
                            ' tables.
                            Case Else
                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Style")
                                AppendLineFeedText(1)

                                ' The PMB08 tables take the place of the PMB05 ones; the sections
                                ' after them match the type 16/19 branch.
                                PMB08SummaryTable()


                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Settings")
                                AppendLineFeedText(1)

                                ' Settings come before Seams and Ease here, as in every other
                                ' branch that has both.
                                PMB08SettingsTable()

                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                                AppendLineFeedText(1)

                                ' Create the settings seams and ease table
                                SeamsAndEaseTable()

                                ' If any neckline shape items are rate
                                If modStructures.udtSetting.FNeckHeight <> Nothing _
                                Or modStructures.udtSetting.FNeckWidth <> Nothing _
                                Or modStructures.udtSetting.BNeckWidth <> Nothing _
                                Or modStructures.udtSetting.BNeckHeight <> Nothing Then
                                    ' Same default-value test on the four neck fields as in the
                                    ' type 16/19 branch.
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                                    AppendLineFeedText(1)

                                    NeckShapeTable()
                                End If

                                ' If any arm shape items are rate
                                If modStructures.udtSetting.FChestLevel <> Nothing _
                                Or modStructures.udtSetting.FChestWidth <> Nothing _
                                Or modStructures.udtSetting.BChestLevel <> Nothing _
                                Or modStructures.udtSetting.BChestWidth <> Nothing Then
                                    ' Same chest-field test as in the type 16/19 branch. The arm
                                    ' table is added when any of the four fields is non-default.
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                                    AppendLineFeedText(1)

                                    ArmShapeTable()
                                End If

                                If modStructures.udtStyle.SleeveStyle > 0 Then
                                    ' Sleeves, Collars and Pockets follow in the same order and
                                    ' under the same greater-than-zero tests as the type 16/19
                                    ' branch.
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                                    AppendLineFeedText(1)

                                    SleeveSettingsTable()
                                End If

                                If modStructures.udtStyle.CollarStyle > 0 Then
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Collars")
                                    AppendLineFeedText(1)

                                    ' Create the Collar Settings Table
                                    CollarSettingsTable()
                                End If

                                If modStructures.udtStyle.Pocket1 > 0 Or modStructures.udtStyle.Pocket2 > 0 Or
                                    modStructures.udtStyle.Pocket3 > 0 Or modStructures.udtStyle.Pocket4 > 0 Or
                                    modStructures.udtStyle.Pocket5 > 0 Or modStructures.udtStyle.Pocket6 > 0 Or
                                    modStructures.udtStyle.Pocket7 > 0 Or modStructures.udtStyle.Pocket8 > 0 Or
                                    modStructures.udtStyle.LPocket > 0 Then
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Pockets")
                                    AppendLineFeedText(1)

                                    PocketSettingsTable()
                                End If
                        End Select

                    Case Else
                        ' Do nothing
                End Select

                If modStructures.udtGlobal.InterfaceStyle = 0 Then
                    ' Add Style Description and Notes if it exists
                    If modStructures.udtStyle.Description <> String.Empty Then
                        ' The Style Description section appears only when the Description text is
                        ' not empty. The text is added as one indented paragraph, not as a table.
                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Style Description")
                        AppendLineFeedText(1)

                        AppendIndentedParagraphText(modStructures.udtStyle.Description, False)
                    End If

                    ' Notes are checked on their own, so a style can show Notes without a
                    ' Description, or the other way round.
                    If modStructures.udtStyle.Notes <> String.Empty Then
                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                            InsertSectionDivider(1, 25)
                        End If
                        InsertHeader("SectionTitle", 1, 0, "", "Notes")
                        AppendLineFeedText(1)

                        AppendIndentedParagraphText(modStructures.udtStyle.Notes, False)
                    End If

                    ' Body measurements are added for every garment type except type 14. Type 14
                    ' gets them only for the PMB01 to PMB03 collections; PMB04 and any other
                    ' collection produce none.
                    Select Case modLIBGlobals.giGarmentType
                        Case 14
                            Select Case modStructures.udtStyle.CollectionName
                                ' The Select has no Case Else, so type 14 styles in other
                                ' collections skip the measurement and optional-data sections.
                                Case "PMB01", "PMB02", "PMB03"
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
                                    AppendLineFeedText(1)

                                    ' Add Body Measurements Table
                                    CreateMeasurementsTable(False)

                                    ' The optional measurement chart is loaded before
                                    ' CheckForOptionalData is called, so that check runs after the
                                    ' load.
                                    LoadOptionalMeasurementChart()
                                    ' VB's And does not short-circuit, so CheckForOptionalData is
                                    ' called even when OptionalDataFlag is False. Optional Data is
                                    ' added only when both are true.
                                    If modStructures.udtGlobal.OptionalDataFlag And CheckForOptionalData() Then
                                        If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                            InsertSectionDivider(1, 25)
                                        End If
                                        InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                                        AppendLineFeedText(1)

                                        ' Create the Measurement Table
                                        CreateOptionalMeasurementsTable(False)
                                    End If

                            End Select

                        ' For every type other than 14, the Body Measurements table is always
                        ' added in this branch. Optional Data follows under the same two-part test
                        ' as above.
                        Case Else
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
                            AppendLineFeedText(1)

                            ' Add Body Measurements Table
                            CreateMeasurementsTable(False)

                            LoadOptionalMeasurementChart()
                            ' As above, And evaluates both sides before Optional Data is added.
                            If modStructures.udtGlobal.OptionalDataFlag And CheckForOptionalData() Then
                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                                AppendLineFeedText(1)

                                ' Create the Measurement Table
                                CreateOptionalMeasurementsTable(False)
                            End If

                    End Select

                    ' Create the Garment Dimensions Table
                    Select Case modLIBGlobals.gsFormFlag
                        ' Garment Dimensions appear only when printing or saving. Other form
                        ' flags, including "frmCatalog", leave them out.
                        Case "frmPrint", "frmSave"
                            ' This collection test uses gsCollection, not udtStyle.CollectionName,
                            ' so it leaves out dimensions for PMB04 whatever the garment type.
                            If modLIBGlobals.gsCollection <> "PMB04" Then
                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    InsertSectionDivider(1, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
                                AppendLineFeedText(1)

                                ' Type 18 is the only type that gets the skirt dimensions table.
                                ' Every other type uses the general garment table.
                                Select Case modLIBGlobals.giGarmentType
                                    Case 18
                                        ' Add Skirts Dimensions Table
                                        SkirtDimensionsTable()
                                    Case Else
                                        ' Add Garment Dimensions Table
                                        GarmentDimensionsTable()
                                End Select
                            End If
                    End Select

                    ' The unit goes back to Document units before the drawing and photo sections
                    ' are added. Sizes passed after this point are not read as inches.
                    modWordGlobals.doc.Unit = DevExpress.Office.DocumentUnit.Document

                    ' The drawing and photo sections cover "frmCatalog" as well as print and save,
                    ' unlike Garment Dimensions above.
                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave", "frmCatalog"
                            ' Tech Drawings always get a header in this branch. LoadTechDrawings
                            ' is called with rtfSummary and does not check whether any drawing
                            ' exists.
                            If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                InsertSectionDivider(1, 25)
                            End If
                            InsertHeader("SectionTitle", 1, 0, "", "Tech Drawings")
                            AppendLineFeedText(1)

                            ' Copy the drawings to the summary screen
                            LoadTechDrawings(rtfSummary)

                            ' Add only one style pic
                            If modStructures.udtStyle.FrontView <> String.Empty _
                            Or modStructures.udtStyle.BackView <> String.Empty _
                            Or modStructures.udtStyle.SideView <> String.Empty Then
                                ' Style Photos appear when at least one of the front, back or side
                                ' view paths is not empty. The heading says one picture, but
                                ' LoadStylePics gets all three paths through udtStyle.
                                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                    ' This divider call passes 4 as its first argument, where
                                    ' every other call in the method passes 1.
                                    InsertSectionDivider(4, 25)
                                End If
                                InsertHeader("SectionTitle", 1, 0, "", "Style Photos")
                                AppendLineFeedText(1)

                                ' Copy the images to the summary screen
                                LoadStylePics(rtfSummary)
                            End If

                            ' Measurement photos are skipped for garment type 9 and for PMB04. As
                            ' elsewhere, And evaluates both conditions.
                            If modLIBGlobals.giGarmentType <> 9 _
                            And modLIBGlobals.gsCollection <> "PMB04" Then
                                ' Get the measurement chart name
                                Call CheckForMeasurementPhotos(modStructures.udtMeas.ChartName)
                                ' The three photo fields are tested only after
                                ' CheckForMeasurementPhotos has run with the chart name. That call
                                ' must stay before this test.
                                If modStructures.udtMeas.Photo1 <> String.Empty _
                                Or modStructures.udtMeas.Photo2 <> String.Empty _
                                Or modStructures.udtMeas.Photo3 <> String.Empty Then
                                    If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                                        InsertSectionDivider(1, 25)
                                    End If
                                    InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
                                    AppendLineFeedText(1)

                                    ' Copy the measurement photo to the summary screen
                                    LoadMeasPics(rtfSummary)
                                End If
                            End If
                    End Select
                End If

                If modWordGlobals.udtGuideText.IncludeSectionDividers Then
                    InsertSectionDivider(1, 25)
                End If
                InsertCopyright()
                AppendLineFeedText(1)

                ' The output path comes from gsSummaryRTF, but the format passed is OpenXml. If an
                ' exception is thrown earlier, this line is not reached and no file is written.
                doc.SaveDocument(gsSummaryRTF, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

            End With

        Catch ex As Exception
            ' The method's own name is looked up through reflection, so the error report names
            ' this method without a hard-coded string.
            Dim ProcName As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' GeneralError handles the exception and it is not rethrown. Control then goes to
            ' Finally and the method returns normally.
            Call GeneralError(ProcName, ex)
        Finally
            ' The server is disposed on both the success and failure paths.
            If doc IsNot Nothing Then doc.Dispose()
        End Try

    End Sub

End Module
