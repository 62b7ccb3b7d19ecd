' Builds the pattern summary document for the current style and loads it, or a defaults or
' dimensions document, into the form's rich-text controls. PMVCreateSummaries writes into a
' DevExpress RichEditDocumentServer through the shared doc variable. It picks sections from the
' garment type, the style name and nonzero values in the shared udt structures, then saves the
' result to the path in gsSummaryRTF. DisplaySummaries calls it and loads that path into
' rtfSummary only if the file exists, so the save at the end of PMVCreateSummaries, or the delete
' in its error handler, decides what gets shown. Most sections follow one order: an optional
' divider, a SectionTitle header, one line feed, then a table.
Imports DevExpress.Office
Imports DevExpress.XtraRichEdit
Imports System.ComponentModel
Imports System.IO

Module modPMVSummaries

    Friend Sub PMVCreateSummaries()

        Try

            ' The server owns the document only inside the Using block, so all content must be
            ' written and saved before End Using disposes it.
            Using server As RichEditDocumentServer = New RichEditDocumentServer()

            ' doc is declared outside this file; it is pointed at this server's document before
            ' any helper below runs, so helpers that write through doc target this document.
            doc = server.Document
            ' Inches stay in effect for every section and table up to the reset to document units
            ' in the InterfaceStyle 0 branch; with any other InterfaceStyle value the unit remains
            ' inches through the save.
            doc.Unit = DocumentUnit.Inch

            ' Both style helpers run before any content is inserted; every header call below
            ' passes the style name "SectionTitle".
            Call AddParagraphStyles()
            Call AddCharacterStyles()

            ' Appending "" turns a Nothing StyleName into an empty string, so the title still
            ' reads "Style Summary: " with no name after it instead of failing.
            Call InsertHeader("SectionTitle", 1, 0, "Style Summary: ", udtStyle.StyleName & "") 'CORRECTED 032622

            ' Every divider uses the same arguments (1, 25) and is gated by the same
            ' IncludeSectionDividers flag, so turning the flag off removes all dividers but keeps
            ' every header and table.
            If udtGuideText.IncludeSectionDividers Then
                Call InsertSectionDivider(1, 25)
            End If

            ' Written for every garment type before the type-specific sections, so it appears even
            ' for a type that matches no Case below.
            Call CreateSummaryHeaderTable()

            ' There is no Case Else: a garment type not listed here, such as COSTUMES, gets no
            ' Style, Settings or Seams and Ease section, only the title and header table above.
            Select Case giGarmentType

                ' Accessories get only a Style section here, and are also excluded further down
                ' from measurements, dimensions and measurement photos.
                Case ACCESSORIES

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)    'single space

                    Call AccessoriesStyleTable()

                ' Slopers always get Style, Settings and Seams and Ease. The two Select Case
                ' blocks that follow add Arm Shape only for Fitting Top and Fitting Leotard and
                ' Crotch Shape only for Fitting Pants, so other sloper styles stop after Seams and
                ' Ease.
                Case SLOPER

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)    'single space

                    Call SloperStyleTable()

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)    'single space

                    Call SloperSettingsTable()

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVSeamsAndEaseTable()

                    Select Case udtStyleText.UStyle

                        Case "Fitting Top", "Fitting Leotard"
                            With udtSetting

                                ' Comparison binds tighter than Not, so each term reads Not (value
                                ' = 0), and Or evaluates all four terms. Example: FChestWidth 0.5
                                ' with the other three at 0 gives True, so Arm Shape is written;
                                ' all four at 0 skips it.
                                If Not .FChestLevel = 0 Or
                                Not .FChestWidth = 0 Or
                                Not .BChestLevel = 0 Or
                                Not .BChestWidth = 0 Then

                                    If udtGuideText.IncludeSectionDividers Then
                                        Call InsertSectionDivider(1, 25)
                                    End If

                                    Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                                    Call AppendLineFeedText(1)    'single space

                                    Call ArmShapeTable()
                                End If
                            End With
                    End Select

                    Select Case udtStyleText.UStyle

                        Case "Fitting Pants"
                            With udtSetting
                                ' Same rule for crotch: the section appears if any of the four
                                ' crotch values is nonzero and is skipped only when all four are
                                ' 0.
                                If Not .FCrotchHeight = 0 Or
                                Not .FCrotchWidth = 0 Or
                                Not .BCrotchHeight = 0 Or
                                Not .BCrotchWidth = 0 Then

                                    If udtGuideText.IncludeSectionDividers Then
                                        Call InsertSectionDivider(1, 25)
                                    End If

                                    Call InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                                    Call AppendLineFeedText(1)    'single space

                                    Call CrotchShapeTable()

                                End If
                            End With
                    End Select

                ' Foundations always get Style, one Settings section and Seams and Ease; Stretch
                ' Settings depends on the style name.
                Case FOUNDATIONS

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)    'single space
                    Call PMVFoundationStylesTable()

                    ' Chooses between the corset settings table and the general foundation
                    ' settings table under the same Settings heading, so exactly one Settings
                    ' section is written for any foundation.
                    Select Case udtStyleText.UStyle
                        Case "Corset Stay 1", "Corset Stay 2", "Waist Cincher", "16th Early Corset 1", "16th Early Corset 2", "16th Late Corset", "17th Corset 1", "17th Corset 2", "18th Corset"

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                            Call AppendLineFeedText(1)    'single space
                            Call PMVCorsetSettingsTable()

                        Case Else

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                            Call AppendLineFeedText(1)    'single space
                            Call PMVFoundationSettingsTable()

                    End Select

                    ' Only the five bra styles listed get Stretch Settings; the empty Case Else
                    ' leaves every other foundation without it.
                    Select Case udtStyleText.UStyle
                        Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra", "Longline Bra", "Seamless Bra"

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Stretch Settings")
                            Call AppendLineFeedText(1)    'single space
                            Call PMVFoundationStretchSpecsTable()

                        Case Else

                    End Select

                    ' Seams and Ease is written for every foundation style, after the optional
                    ' stretch section.
                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVSeamsAndEaseTable()

                ' Activewear order is Style, then Darts, Sleeves, Collars and Pockets only when
                ' used, Settings, Pant Settings for Bodysuit, Seams and Ease, and finally Neck
                ' Shape and Arm Shape when any of their values is nonzero.
                Case ACTIVEWEAR

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVActivewearSummaryTable()

                    ' Either dart count above zero is enough: with FDarts 0 and BDarts 2 the Darts
                    ' section is still written.
                    If udtStyle.FDarts > 0 Or
                    udtStyle.BDarts > 0 Then

                        If udtGuideText.IncludeSectionDividers Then
                            Call InsertSectionDivider(1, 25)
                        End If

                        Call InsertHeader("SectionTitle", 1, 0, "", "Darts") 'CORRECTED 032622

                        Call AppendLineFeedText(1)    'single space

                        Call PMVDartsSummaryTable()
                    End If

                    ' Sleeves and Collars are each added only when their style value is above
                    ' zero, independently of each other.
                    If udtStyle.SleeveStyle > 0 Then    'bodysuits can be without sleeves

                        If udtGuideText.IncludeSectionDividers Then
                            Call InsertSectionDivider(1, 25)
                        End If

                        Call InsertHeader("SectionTitle", 1, 0, "", "Sleeves")
                        Call AppendLineFeedText(1)    'single space
                        Call SleeveSettingsTable()   'CORRECTED 032622

                    End If

                    If udtStyle.CollarStyle > 0 Then    'bodysuits can be without a collar

                        If udtGuideText.IncludeSectionDividers Then
                            Call InsertSectionDivider(1, 25)
                        End If

                        Call InsertHeader("SectionTitle", 1, 0, "", "Collars")
                        Call AppendLineFeedText(1)    'single space
                        Call CollarSettingsTable()

                    End If

                    With udtStyle

                        ' Any one of the eight numbered pockets or LPocket above zero adds the
                        ' Pockets section; all nine at 0 or below skip it.
                        If .Pocket1 > 0 Or
                    .Pocket2 > 0 Or
                    .Pocket3 > 0 Or
                    .Pocket4 > 0 Or
                    .Pocket5 > 0 Or
                    .Pocket6 > 0 Or
                    .Pocket7 > 0 Or
                    .Pocket8 > 0 Or
                    .LPocket > 0 Then

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Pockets") 'CORRECTED 032622
                            Call AppendLineFeedText(1)    'single space
                            Call PocketSettingsTable()   'CORRECTED 032622

                        End If

                    End With

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)    'single space

                    Call UpperSettingsTable()

                    ' Only a style whose name matches "Bodysuit" gets Pant Settings; every other
                    ' activewear style goes straight to Seams and Ease.
                    Select Case udtStyleText.UStyle

                        Case "Bodysuit"

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Pant Settings")
                            Call AppendLineFeedText(1)    'single space

                            Call PMVActivewearPantsSettingsTable()

                    End Select

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVSeamsAndEaseTable()

                    ' Neck Shape comes before Arm Shape, and each is shown when any of its four
                    ' front and back values is nonzero; swimwear repeats the same two checks.
                    With udtSetting
                        If Not .FNeckHeight = 0 Or
                        Not .FNeckWidth = 0 Or
                        Not .BNeckWidth = 0 Or
                        Not .BNeckHeight = 0 Then

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                            Call AppendLineFeedText(1)    'single space

                            Call NeckShapeTable()

                        End If
                    End With

                    With udtSetting
                        If Not .FChestLevel = 0 Or
                        Not .FChestWidth = 0 Or
                        Not .BChestLevel = 0 Or
                        Not .BChestWidth = 0 Then

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                            Call AppendLineFeedText(1)    'single space

                            Call ArmShapeTable()

                        End If
                    End With

                ' Pants always get Style, Settings and Seams and Ease; Crotch Shape is added only
                ' when a crotch value is nonzero.
                Case PANTS

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")    'CORRECTED 032522
                    Call AppendLineFeedText(1)    'single space
                    Call PMVPantsStyleTable()   'CORRECTED 032522

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)    'single space
                    Call PMVPantsSettingsTable()

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVSeamsAndEaseTable()

                    With udtSetting
                        If Not .FCrotchHeight = 0 Or
                        Not .FCrotchWidth = 0 Or
                        Not .BCrotchHeight = 0 Or
                        Not .BCrotchWidth = 0 Then

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Crotch Shape")
                            Call AppendLineFeedText(1)    'single space
                            Call CrotchShapeTable()

                        End If
                    End With

                ' Skirts get exactly three sections, with no conditions.
                Case SKIRTS

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style") 'CORRECTED 032422
                    Call AppendLineFeedText(1)    'single space
                    Call SkirtStyleTable()   'CORRECTED 032422

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)    'single space
                    Call PMVSkirtSettingsTable()

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Seams and Ease") 'CORRECTED 032422
                    Call AppendLineFeedText(1)    'single space
                    Call PMVSeamsAndEaseTable()

                ' Swimwear gets Style and Settings, then Neck Shape and Arm Shape on the same
                ' nonzero tests as activewear; this branch writes no Seams and Ease section.
                Case SWIMWEAR

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Style")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVSwimwearSummaryTable()

                    If udtGuideText.IncludeSectionDividers Then
                        Call InsertSectionDivider(1, 25)
                    End If

                    Call InsertHeader("SectionTitle", 1, 0, "", "Settings")
                    Call AppendLineFeedText(1)    'single space

                    Call PMVSwimwearSettingsTable()

                    With udtSetting

                        If Not .FNeckHeight = 0 Or
                        Not .FNeckWidth = 0 Or
                        Not .BNeckWidth = 0 Or
                        Not .BNeckHeight = 0 Then

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Neck Shape")
                            Call AppendLineFeedText(1)    'single space

                            Call NeckShapeTable()

                        End If
                    End With

                    With udtSetting
                        If Not .FChestLevel = 0 Or
                        Not .FChestWidth = 0 Or
                        Not .BChestLevel = 0 Or
                        Not .BChestWidth = 0 Then

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Arm Shape")
                            Call AppendLineFeedText(1)    'single space

                            Call ArmShapeTable()
                        End If
                    End With

            End Select

            Select Case udtGlobal.InterfaceStyle

                Case 0

                    ' The heading appears only when Description has text. Notes gets its own
                    ' section just below.
                    If Not udtStyle.Description = String.Empty Then

                        If udtGuideText.IncludeSectionDividers Then
                            Call InsertSectionDivider(1, 25)
                        End If

                        Call InsertHeader("SectionTitle", 1, 0, "", "Style Description")
                        Call AppendIndentedParagraphText(udtStyle.Description, False)    'CORRECTED 032522
                    End If

                    If Not udtStyle.Notes = String.Empty Then

                        If udtGuideText.IncludeSectionDividers Then
                            Call InsertSectionDivider(1, 25)
                        End If

                        Call InsertHeader("SectionTitle", 1, 0, "", "Notes")
                        Call AppendIndentedParagraphText(udtStyle.Notes, False)

                    End If

                    ' Measurements and dimensions are written only for frmPrint or frmSave;
                    ' frmCatalog gets pictures further down but no measurements.
                    Select Case gsFormFlag

                        Case "frmPrint", "frmSave"

                            If Not giGarmentType = ACCESSORIES Then    'accessories have no measurements

                                If udtGuideText.IncludeSectionDividers Then
                                    Call InsertSectionDivider(1, 25)
                                End If

                                Call InsertHeader("SectionTitle", 1, 0, "", "Body Measurements")
                                Call AppendLineFeedText(1)    'single space

                                Call CreateMeasurementsTable(False)
                                ' Called whether or not the Optional Data section below is
                                ' written.
                                Call LoadOptionalMeasurementChart()

                                ' And evaluates both sides, so CheckForOptionalData is called even
                                ' when OptionalDataFlag is False; both must be True for Optional
                                ' Data, whose header is not followed by a line feed.
                                If udtGlobal.OptionalDataFlag = True And CheckForOptionalData() Then

                                    If udtGuideText.IncludeSectionDividers Then
                                        Call InsertSectionDivider(1, 25)
                                    End If

                                    Call InsertHeader("SectionTitle", 1, 0, "", "Optional Data")
                                    Call CreateOptionalMeasurementsTable(False)
                                End If

                            End If

                    End Select

                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave"

                            If Not giGarmentType = ACCESSORIES Then    'accessories have no dimensions

                                If udtGuideText.IncludeSectionDividers Then
                                    Call InsertSectionDivider(1, 25)
                                End If

                                Call InsertHeader("SectionTitle", 1, 0, "", "Garment Dimensions")
                                Call AppendLineFeedText(1)    'single space

                                ' Picks the dimensions table by garment type and, for slopers and
                                ' foundations, by style name; Fitting Pants shares the pants table
                                ' and Fitting Bra shares the bra table.
                                Select Case giGarmentType

                                    Case SLOPER

                                        Select Case udtStyleText.UStyle
                                            Case "Fitting Pants"
                                                Call PMVPantsDimensionsTable()
                                            Case "Fitting Bra"
                                                Call BraDimensionsTable()
                                            Case Else
                                                Call FittingGarmentDimensionsTable()
                                        End Select

                                    Case PANTS
                                        Call PMVPantsDimensionsTable()  'dimensions are the same for Slopers and Pants
                                    Case SKIRTS
                                        Call PMVSkirtDimensionsTable()
                                    Case ACTIVEWEAR
                                        Call PMVActivewearDimensionsTable()
                                    ' Seven styles, including Pasties and Decollete, use the bra
                                    ' table here, two more than the five that get Stretch Settings
                                    ' above.
                                    Case FOUNDATIONS

                                        Select Case udtStyleText.UStyle
                                            Case "Underwire Bra", "Unwired Bra", "Full Coverage Bra", "Longline Bra", "Seamless Bra", "Pasties", "Decollete"
                                                Call BraDimensionsTable()
                                            Case Else
                                                Call PMVFoundationDimensionsTable()
                                        End Select

                                    Case SWIMWEAR
                                        Call PMVSwimwearDimensionsTable()
                                    ' A COSTUMES style adds no table under the Garment Dimensions
                                    ' heading written above.
                                    Case COSTUMES
                                    Case ACCESSORIES

                                End Select

                            End If

                    End Select

                    ' Set before the picture loaders, so drawings and photos are placed in
                    ' document units while every section above used inches.
                    doc.Unit = DocumentUnit.Document    'reset to document units

                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave", "frmCatalog"

                            If udtGuideText.IncludeSectionDividers Then
                                Call InsertSectionDivider(1, 25)
                            End If

                            Call InsertHeader("SectionTitle", 1, 0, "", "Tech Drawings")
                            Call AppendLineFeedText(1)    'single space
                            ' The Tech Drawings heading is written unconditionally for these
                            ' forms, and the loader is passed the rtfSummary control rather than
                            ' doc.
                            Call LoadTechDrawings(rtfSummary)

                            ' Style Photos appears when at least one of the three view paths is
                            ' non-empty.
                            If Not udtStyle.FrontView = String.Empty Or
                        Not udtStyle.BackView = String.Empty Or
                        Not udtStyle.SideView = String.Empty Then

                                If udtGuideText.IncludeSectionDividers Then
                                    Call InsertSectionDivider(1, 25)
                                End If

                                Call InsertHeader("SectionTitle", 1, 0, "", "Style Photos")
                                Call AppendLineFeedText(1)    'single space
                                Call LoadStylePics(rtfSummary)

                            End If


                            ' Measurement photos are skipped for accessories and for the
                            ' collection "PMB04-B"; otherwise at least one of the three photo
                            ' paths must be non-empty.
                            If giGarmentType <> ACCESSORIES And gsCollection <> "PMB04-B" Then

                                If Not udtMeas.Photo1 = String.Empty Or
                        Not udtMeas.Photo2 = String.Empty Or
                        Not udtMeas.Photo3 = String.Empty Then

                                    If udtGuideText.IncludeSectionDividers Then
                                        Call InsertSectionDivider(1, 25)
                                    End If

                                    Call InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")
                                    Call AppendLineFeedText(1)    'single space
                                    Call LoadMeasPics(rtfSummary)

                                End If

                            End If

                    End Select

            End Select
            'CORRECTED 060322-BEG
            If udtGuideText.IncludeSectionDividers Then
                Call InsertSectionDivider(1, 25)
            End If

            Call InsertCopyright()
            Call AppendLineFeedText(1)    'single space

            'CORRECTED 060322-END

            server.SaveDocument(gsSummaryRTF, DevExpress.XtraRichEdit.DocumentFormat.[OpenXml])   'CORRECTED 032522
            End Using

        Catch ex As Exception

            ' On failure nothing is saved here. DisplaySummaries only checks that gsSummaryRTF
            ' exists, so a file left by an earlier run is removed rather than loaded.
            ' GetCurrentMethod.Name passes "PMVCreateSummaries" as the error source.
            Dim strErrorSource As String = System.Reflection.MethodBase.GetCurrentMethod.Name
            ' The error is reported before the cleanup, so it is reported even if deleting the
            ' file then fails.
            Call GeneralError(strErrorSource, ex)

            ' The inner Catch discards any delete error, so nothing propagates out of this Sub and
            ' the caller carries on to its File.Exists check.
            Try
                If File.Exists(gsSummaryRTF) Then
                    File.Delete(gsSummaryRTF)
                End If
            Catch delEx As Exception
            End Try

        End Try

    End Sub

    ''' <summary>
    ''' Builds one of three documents and loads it into its own rich-text control: the summary into
    ''' rtfSummary, defaults into rtfDefaults and dimensions into rtfDimensions. Each load is
    ''' guarded by File.Exists on that document's path, so when no file is present the control is
    ''' not reloaded. A value matching none of the three flags does nothing.
    ''' </summary>
    Friend Sub DisplaySummaries(iSummaryType As Integer)

        Select Case iSummaryType
            Case SUMMARY_FLAG

                ' EnableAccessoriesForSummary runs before the build, and only for accessories.
                If giGarmentType = ACCESSORIES Then
                    Call EnableAccessoriesForSummary()
                End If

                Call PMVCreateSummaries()    'rtf document content ready to be loaded into a RichTextbox

                If File.Exists(gsSummaryRTF) Then
                    Call RTFLoadDocument(rtfSummary, gsSummaryRTF)
                    ' The page style is applied after the load, and the footer after both.
                    Call SetRTFPageStyle(rtfSummary)

                    ' A pagination footer carrying the style name is added only for print, save
                    ' and catalog, the same forms that get pictures; the final argument is passed
                    ' as True.
                    Select Case gsFormFlag
                        Case "frmPrint", "frmSave", "frmCatalog"
                            Call RTFAddPaginationFooter(rtfSummary, udtStyleText.UStyle, True)
                    End Select
                End If

            Case DEFAULTS_FLAG

                Call DefaultsSummaries()    'must come first but only once

                ' The defaults file is loaded only if it is present after the call above, and no
                ' pagination footer is added for defaults.
                If File.Exists(gsDefaultsRTF) Then
                    Call RTFLoadDocument(rtfDefaults, gsDefaultsRTF)
                    Call SetRTFPageStyle(rtfDefaults)    'CORRECTED 032422
                End If

            Case DIMENSIONS_FLAG

                Call GarmentDimensions()    'now only accessories must come first but only once

                ' Dimensions get the same guarded load and page style but, like defaults, no
                ' pagination footer.
                If File.Exists(gsDimensionsRTF) Then
                    Call RTFLoadDocument(rtfDimensions, gsDimensionsRTF)    'load formatted text into the temp RichTextBox
                    Call SetRTFPageStyle(rtfDimensions)    'CORRECTED 032422
                End If

        End Select

    End Sub

End Module
