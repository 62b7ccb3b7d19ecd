' Builds printable report documents for styles, materials, vendors, spec sheets, pattern and
' sewing spec sheets, cost sheets and a styles overview, using the DevExpress
' RichEditDocumentServer. Each public Print routine makes a fresh server, points the shared doc
' field at its Document, registers styles, and then adds sections. Content comes from global
' record structures such as udtStyle, udtMaterial and udtSpecSheet, which must be loaded before
' the call. Optional sections appear only when their source field is non-empty or non-zero. The
' private image helpers and the company footer write into that same shared doc, and the result is
' saved as OpenXml only when a file name is given.
#Region "Imports"
Imports Cameo8.modControlArrays
Imports Cameo8.modGlobals
Imports Cameo8.modSMGlobals
Imports Cameo8.modStructures
Imports DevExpress.Export.Xl
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraRichEdit
#End Region
Module modSMReports
#Region "Variables"
    ''' <summary>
    ''' Report folder for the current image lookup, filled per call by GetReportsFilePath and shared
    ''' by every routine here. File names are appended straight onto it with no separator added, so
    ''' each lookup must refresh it before building a path.
    ''' </summary>
    Dim sImagePath As String
    ''' <summary>
    ''' Full path of the single image about to be placed. It is overwritten by each routine that
    ''' places one image, including the company logo in the footer.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Always 0; it is passed as the indent argument to every InsertSectionDivider call so all
    ''' dividers line up the same way.
    ''' </summary>
    Private ReadOnly iIndent As Integer = 0
#End Region

    ''' <summary>
    ''' Produces the style record from udtStyle in this order: a cover title, a summary table, the
    ''' description, the record table, and then optional milestones with pattern names, the
    ''' schedule, the color palette, the pattern image and the sketches. The company footer comes
    ''' last. Pattern, color and image sections depend on the flags and names in udtStyle, and some
    ''' of them load further records into globals as a side effect.
    ''' </summary>
    Friend Sub PrintStyleRecordRTF(sFileName As String)
        Dim iHeight As Integer
        Dim sPatternNames As String = ""

        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            ' Every insert and table helper below writes through the shared doc, so this
            ' assignment must come before any of them. Otherwise content would go into whichever
            ' document doc last pointed to.
            doc = rtfEdit.Document
            ' Tables and spacing built before the later switch to Document units are measured in
            ' inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            LoadCompanyInfo()
            GetBodyType()

            InsertCoverTitle("Style Record:   ", udtStyle.StyleNum)

            ' Section dividers follow one pattern throughout this module: a divider goes just
            ' before a section, and only when udtGuideText.IncludeSectionDividers is set.
            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
            InsertHeader("SectionTitle", 1, 0, "", "Style Summary")
            AppendLineFeedText(1)
            CreateStylesHeaderTable()

            ' The description block is skipped entirely when empty, so no orphan label is printed.
            If udtStyle.Description <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtStyle.Description, False)
            End If

            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
            InsertHeader("SectionTitle", 1, 0, "", "Style Record")
            AppendLineFeedText(1)
            CreateStyleRecordTable()

            If udtStyle.PatternSheet = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                LoadPatternRecord()

                ' Joins piece names with ", " between them and none after the last. For example, 3
                ' pieces A, B, C give "A, B, C". With NumPieces 0 the loop never runs and the
                ' Pattern Names label is still printed, followed by empty text.
                For iRow As Integer = 0 To udtPatterns.NumPieces - 1 Step 1
                    sPatternNames = sPatternNames & udtPatterns.PieceNames(iRow)
                    If iRow <> udtPatterns.NumPieces - 1 Then sPatternNames = sPatternNames & ", "
                Next

                InsertHeader("SectionTitle", 1, 0, "", "Milestones")
                AppendLineFeedText(1)
                CreatePatternSheetRecordTable()

                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Pattern Names:", "", 0)
                AppendIndentedParagraphText(sPatternNames, False)
            End If

            If udtStyle.Schedule = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Style Schedule")
                AppendLineFeedText(1)
                CreateScheduleTableRTF()
            End If

            ' Switches units back to Document before the palette and image helpers run. Everything
            ' above this line was laid out in inches.
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtStyle.ColorPaletteName <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Color Palette")
                ' LoadColorRecord looks up the palette by udtColor.Name, so the name has to be
                ' copied in first. The load overwrites the global udtColor for any later caller.
                udtColor.Name = udtStyle.ColorPaletteName
                LoadColorRecord()
                iHeight = udtColor.NumColors

                ' Five or fewer colors fit in one table. More are split into a first table of 5
                ' starting at index 0 and a second table holding the rest, starting at index 5.
                ' For example, 8 colors give CreateColorPaletteTable(5, 4, 0) and then (3, 4, 5),
                ' with a blank line before each table.
                If udtColor.NumColors <= 5 Then
                    CreateColorPaletteTable(udtColor.NumColors, udtColor.NumColors - 1, 0)
                Else
                    AppendLineFeedText(1)
                    CreateColorPaletteTable(5, 4, 0)
                    AppendLineFeedText(1)
                    CreateColorPaletteTable(udtColor.NumColors - 5, 4, 5)
                End If
            End If

            If udtStyle.PatternSheet = True Then
                ' The pattern image is expected at <Patterns folder><StyleNum>_Pattern.png. The
                ' whole section, header included, is added only if that file exists.
                GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sImagePath)
                sImageName = sImagePath & udtStyle.StyleNum & "_Pattern.png"

                If FileExists(sImageName) = True Then
                    If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                    InsertHeader("SectionTitle", 1, 0, "", "Patterns")
                    AppendLineFeedText(1)
                    PlaceImageWithCaptionBelowNoTable475(sImageName, "")
                End If
            End If

            ' The Images section appears if either a sketch or a tech drawing is named.
            ' PlaceStyleSketches then decides between one image and two.
            If udtStyle.Sketch <> "" Or udtStyle.TechDrawing <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Images")
                AppendLineFeedText(1)
                PlaceStyleSketches()
            End If

            PrintCompanyInfo()
            AppendLineFeedText(1)

            ' Saving is optional: an empty name builds the document in memory and discards it when
            ' rtfEdit goes out of scope. The format is OpenXml regardless of the extension in
            ' sFileName.
            If sFileName <> "" Then
                rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

        Catch ex As Exception
            ' Any exception stops building at that point, and the file is not saved. The method
            ' name is found by reflection so GeneralError can report where the failure happened.
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the material record from udtMaterial: a summary, then description, fiber content,
    ''' vendor details, purchase details, color palette and swatch images. Each section after the
    ''' summary is included only when its field is set. Vendor and color sections load udtVendor and
    ''' udtColor as a side effect.
    ''' </summary>
    Friend Sub PrintMaterialRecordRTF(sFileName As String)
        Try
            Dim iHeight As Integer

            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            AddParagraphStyles()
            AddCharacterStyles()

            LoadCompanyInfo()

            InsertCoverTitle("Material Record:   ", udtMaterial.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, 0, "", "Material Summary")
            AppendLineFeedText(1)
            CreateMaterialsSummaryTable()

            If udtMaterial.Description <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Description:", "", 0)
                AppendIndentedParagraphText(udtMaterial.Description, False)
            End If

            If udtMaterial.Fibers <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Fiber Content:", "", 0)
                AppendIndentedParagraphText(udtMaterial.Fibers, False)
            End If
            If udtMaterial.VendorName <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                ' LoadVendorRecord looks up by udtVendor.VendorName, so the material's vendor name
                ' is copied in before loading. Any vendor already held in udtVendor is replaced.
                udtVendor.VendorName = udtMaterial.VendorName
                LoadVendorRecord()
                InsertHeader("SectionTitle", 1, 0, "", "Vendor Details")
                AppendLineFeedText(1)
                CreateMaterialVendorTable()
            End If

            ' Purchase details are shown only for a non-zero quantity. A negative quantity still
            ' shows them.
            If udtMaterial.Quantity <> 0 Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Purchase Details")
                AppendLineFeedText(1)
                CreateMaterialPurchaseTable()
            End If

            If udtMaterial.ColorName <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Color Palette: " & udtMaterial.ColorName)
                AppendLineFeedText(1)
                udtColor.Name = udtMaterial.ColorName
                LoadColorRecord()
                iHeight = udtColor.NumColors

                ' Uses the same 5-color split as the style record, for example 7 colors give
                ' tables of 5 and 2. Here no line feed separates the two tables, and units are
                ' still inches at this point because the switch comes after the palette.
                If udtColor.NumColors <= 5 Then
                    CreateColorPaletteTable(udtColor.NumColors, udtColor.NumColors - 1, 0)
                Else
                    CreateColorPaletteTable(5, 4, 0)
                    CreateColorPaletteTable(udtColor.NumColors - 5, 4, 5)
                End If
            End If

            doc.Unit = DevExpress.Office.DocumentUnit.Document
            ' Either a swatch image or a stripe/plaid name triggers the Images section, and
            ' PlaceMaterialsSwatch picks the layout.
            If udtMaterial.ImageName <> "" Or udtMaterial.StripePlaidName <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Images")
                AppendLineFeedText(1)
                PlaceMaterialsSwatch()
            End If

            PrintCompanyInfo()
            AppendLineFeedText(1)

            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the vendor record from udtVendor: a cover title, the vendor table, optional notes
    ''' and the company footer. It does not call GetBodyType or switch units back to Document.
    ''' </summary>
    Friend Sub PrintVendorRTF(sFileName As String)
        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            LoadCompanyInfo()

            InsertCoverTitle("Vendor Record:   ", udtVendor.VendorName)
            AppendLineFeedText(1)
            CreateVendorTable()

            If udtVendor.Notes <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtVendor.Notes, False)
            End If

            PrintCompanyInfo()
            AppendLineFeedText(1)

            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces a specification sheet from udtSpecSheet: a summary with the comma-joined size list,
    ''' optional notes, the pattern image when udtStyle.PatternSheet is set, and up to three spec
    ''' images. Unlike the other reports, it ends with a line feed and no company footer.
    ''' </summary>
    Friend Sub PrintSpecSheetRTF(sFileName As String)
        Dim sStylesPath As String = ""
        Dim sSizes As String = ""

        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            ' ReDim gives an upper bound of SizeCount, so SizeCount 4 yields indices 0 to 4. The
            ' array is cleared on every call because Preserve is not used.
            ReDim gdSpecSizeArray(udtSpecSheet.SizeCount)

            AddParagraphStyles()
            AddCharacterStyles()
            LoadCompanyInfo()
            GetBodyType()

            ' Same join as the pattern names: sizes S, M, L become "S, M, L". A SizeCount of 0
            ' passes an empty string to the header table.
            For iRow As Integer = 0 To udtSpecSheet.SizeCount - 1 Step 1
                sSizes = sSizes & udtSpecSheet.Sizes(iRow)
                If iRow <> udtSpecSheet.SizeCount - 1 Then sSizes = sSizes & ", "
            Next

            If udtStyle.PatternSheet = True Then GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sStylesPath)
            InsertCoverTitle("Specification Sheet:   ", udtSpecSheet.Name)
            AppendLineFeedText(1)

            InsertHeader("SectionTitle", 1, 0, "", "Summary")
            AppendLineFeedText(1)
            CreateSpecSheetHeaderTable(sSizes)

            If udtSpecSheet.Comments <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtSpecSheet.Comments, False)
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            ' The pattern section here is gated on udtStyle and named after udtStyle.StyleNum, not
            ' on anything in udtSpecSheet, so udtStyle must hold the matching style. If the image
            ' file is missing, the header is still printed.
            If udtStyle.PatternSheet = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Patterns")
                AppendLineFeedText(1)
                GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sImagePath)
                sImageName = sImagePath & udtStyle.StyleNum & "_Pattern.png"
                If IO.File.Exists(sImageName) = True Then PlaceImageWithCaptionBelowNoTable475(sImageName, "")
            End If

            If udtSpecSheet.Image1 <> "" Or udtSpecSheet.Image2 <> "" Or udtSpecSheet.Image3 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                ' The "Spec" report type selects the Spec image folder and the Front View, Back
                ' View and Details captions inside PlaceSpecImages.
                PlaceSpecImages(udtSpecSheet.Image1, udtSpecSheet.Image2, udtSpecSheet.Image3, "Spec")
            End If

            AppendLineFeedText(1)
            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the sewing specification sheet: a header table dated from udtSpecSheet.DateCreated,
    ''' optional notes, and the sequence-of-operations table, which is always present. Then come the
    ''' optional pattern image, the spec images from the Sewing Spec folder, and the footer. It
    ''' reads udtSpecSheet just like the plain spec sheet.
    ''' </summary>
    Friend Sub PrintSewingSpecSheetRTF(sFileName As String)
        Dim sStylesPath As String = ""

        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            AddParagraphStyles()
            AddCharacterStyles()
            LoadCompanyInfo()
            GetBodyType()

            GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)
            If udtStyle.PatternSheet = True Then GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sStylesPath)

            InsertCoverTitle("Sewing Specification Sheet:   ", udtSpecSheet.Name)
            AppendLineFeedText(1)
            CreateSewingSpecSheetHeaderTable(udtSpecSheet.DateCreated)

            If udtSpecSheet.Comments <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtSpecSheet.Comments, False)
            End If

            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
            InsertHeader("SectionTitle", 1, 0, "", "Sequence of Operations")
            AppendLineFeedText(1)
            ' The operations table is built while units are still inches. The switch to Document
            ' units follows right after it, before any image is placed.
            CreateSewingSpecSheetTable()
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtStyle.PatternSheet = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Patterns")
                AppendLineFeedText(1)
                GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sImagePath)
                sImageName = sImagePath & udtStyle.StyleNum & "_Pattern.png"
                If IO.File.Exists(sImageName) = True Then PlaceImageWithCaptionBelowNoTable475(sImageName, "")
            End If

            If udtSpecSheet.Image1 <> "" Or udtSpecSheet.Image2 <> "" Or udtSpecSheet.Image3 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                PlaceSpecImages(udtSpecSheet.Image1, udtSpecSheet.Image2, udtSpecSheet.Image3, "Sewing Spec")
            End If
            PrintCompanyInfo()
            AppendLineFeedText(1)

            If sFileName <> "" Then
                rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the pattern specification sheet from udtPatternSpecSheet: a header table, pattern
    ''' and trim lists when their counts are positive, notes, an optional pattern image, up to three
    ''' images captioned Image 1 to 3, and the footer. The header reuses the sewing spec header
    ''' builder with this sheet's creation date.
    ''' </summary>
    Friend Sub PrintPatternSpecSheetRTF(sFileName As String)
        Dim sStylesPath As String = ""

        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch

            AddParagraphStyles()
            AddCharacterStyles()
            LoadCompanyInfo()
            GetBodyType()

            GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)
            If udtStyle.PatternSheet = True Then GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sStylesPath)

            InsertCoverTitle("Pattern Specification Sheet:   ", udtPatternSpecSheet.Name)
            AppendLineFeedText(1)
            CreateSewingSpecSheetHeaderTable(udtPatternSpecSheet.DateCreated)

            If udtPatternSpecSheet.PatternCount > 0 Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Patterns List")
                AppendLineFeedText(1)
                CreatePatternsListTable()
            End If

            If udtPatternSpecSheet.TrimCount > 0 Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Trims List")
                AppendLineFeedText(1)
                CreateTrimsListTable()
            End If

            If udtPatternSpecSheet.Comments <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtPatternSpecSheet.Comments, False)
            End If
            doc.Unit = DevExpress.Office.DocumentUnit.Document

            If udtStyle.PatternSheet = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Patterns")
                AppendLineFeedText(1)
                GetReportsFilePath("Patterns", udtFilePaths.ReportCurrPath, sImagePath)
                ' Unlike the other reports, the image file is named after
                ' udtPatternSpecSheet.Name, while the section is still gated on
                ' udtStyle.PatternSheet. For example, a sheet named X looks for X_Pattern.png in
                ' the Patterns folder.
                sImageName = sImagePath & udtPatternSpecSheet.Name & "_Pattern.png"
                If IO.File.Exists(sImageName) = True Then PlaceImageWithCaptionBelowNoTable475(sImageName, "")
            End If

            If udtPatternSpecSheet.Image1 <> "" Or udtPatternSpecSheet.Image2 <> "" Or udtPatternSpecSheet.Image3 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                PlaceSpecImages(udtPatternSpecSheet.Image1, udtPatternSpecSheet.Image2, udtPatternSpecSheet.Image3, "Pattern Spec")
            End If

            PrintCompanyInfo()
            AppendLineFeedText(1)

            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the cost sheet from udtCosting: a header dated from DateCreated, inline notes, a
    ''' materials list when MaterialCount is above 0, and then labor costs, the cost summary and the
    ''' footer. The labor and summary sections are added every time, even with no materials.
    ''' </summary>
    Friend Sub PrintCostSheetRTF(sFileName As String)
        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()

            LoadCompanyInfo()
            GetBodyType()

            InsertCoverTitle("Cost Sheet:   ", udtCosting.Name)
            AppendLineFeedText(1)
            CreateSewingSpecSheetHeaderTable(udtCosting.DateCreated)

            If udtCosting.Comments <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                ' Notes are passed straight into the label call with a final argument of 1. The
                ' other reports pass an empty label value and add the text separately with
                ' AppendIndentedParagraphText.
                InsertTextWithLabel("Notes:", udtCosting.Comments, 1)
            End If

            If udtCosting.MaterialCount > 0 Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                InsertHeader("SectionTitle", 1, 0, "", "Materials")
                AppendLineFeedText(1)
                CreateMaterialsListTable()
            End If

            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
            InsertHeader("SectionTitle", 1, 0, "", "Labor Costs")
            AppendLineFeedText(1)
            CreateLaborCostTable()

            If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
            InsertHeader("SectionTitle", 1, 0, "", "Cost Summary")
            AppendLineFeedText(1)
            CreateCostSummaryTable()

            PrintCompanyInfo()
            AppendLineFeedText(1)

            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Produces the styles overview: a single section title and the table built by
    ''' CreateViewerTable, followed by the footer. There is no cover title or divider, and no record
    ''' globals are read directly here.
    ''' </summary>
    Friend Sub PrintViewerRTF(sFileName As String)
        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            doc.Unit = DevExpress.Office.DocumentUnit.Inch
            AddParagraphStyles()
            AddCharacterStyles()
            LoadCompanyInfo()
            InsertHeader("SectionTitle", 1, 0, "", "Styles Overview")
            AppendLineFeedText(1)
            CreateViewerTable()

            PrintCompanyInfo()
            AppendLineFeedText(1)

            If sFileName <> "" Then rtfEdit.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralError(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the material's swatch and stripe/plaid images under the Images header. The swatch name
    ''' is used as stored, with its own extension, while the stripe/plaid name gets ".png" appended.
    ''' The Material and Stripe folders are looked up separately.
    ''' </summary>
    Private Sub PlaceMaterialsSwatch()
        ' When both images exist, they are placed as a captioned pair, with the second caption
        ' being the stripe/plaid name. This branch places both without checking that the files
        ' exist and without a divider.
        If (udtMaterial.ImageName <> "") And (udtMaterial.StripePlaidName <> "") Then
            GetReportsFilePath("Material", udtFilePaths.ReportCurrPath, sImagePath)
            Dim sImage1 As String = sImagePath & udtMaterial.ImageName
            GetReportsFilePath("Stripe", udtFilePaths.ReportCurrPath, sImagePath)
            Dim sImage2 As String = sImagePath & udtMaterial.StripePlaidName & ".png"
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage1, sImage2, "Swatch", udtMaterial.StripePlaidName)
        ElseIf udtMaterial.ImageName <> "" Then
            GetReportsFilePath("Material", udtFilePaths.ReportCurrPath, sImagePath)
            sImageName = sImagePath & udtMaterial.ImageName

            If IO.File.Exists(sImageName) = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                PlaceImageWithCaptionBelowNoTable475(sImageName, "Swatch")
            End If
        ElseIf udtMaterial.StripePlaidName <> "" Then
            GetReportsFilePath("Stripe", udtFilePaths.ReportCurrPath, sImagePath)
            sImageName = sImagePath & udtMaterial.StripePlaidName & ".png"

            If IO.File.Exists(sImageName) = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                PlaceImageWithCaptionBelowNoTable475(sImageName, udtMaterial.StripePlaidName)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the style's sketch and tech drawing under the Images header, each from its own report
    ''' folder (Style and Tech Drawing). File names are used as stored in udtStyle with no extension
    ''' added.
    ''' </summary>
    Private Sub PlaceStyleSketches()
        ' When both are named, they go into one captioned pair with no existence check. When only
        ' one is named, it is placed alone, under a divider, and only if the file exists.
        If (udtStyle.Sketch <> "") And (udtStyle.TechDrawing <> "") Then
            GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)
            Dim sImage1 As String = sImagePath & udtStyle.Sketch
            GetReportsFilePath("Tech Drawing", udtFilePaths.ReportCurrPath, sImagePath)
            Dim sImage2 As String = sImagePath & udtStyle.TechDrawing
            PlaceImagesTwoWithCaptionWORD(rtfEdit, sImage1, sImage2, "Sketch", "Tech Drawing")
        ElseIf udtStyle.Sketch <> "" Then
            GetReportsFilePath("Style", udtFilePaths.ReportCurrPath, sImagePath)
            sImageName = sImagePath & udtStyle.Sketch

            If IO.File.Exists(sImageName) = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                PlaceImageWithCaptionBelowNoTable475(sImageName, "Sketch")
            End If
        ElseIf udtStyle.TechDrawing <> "" Then
            GetReportsFilePath("Tech Drawing", udtFilePaths.ReportCurrPath, sImagePath)
            sImageName = sImagePath & udtStyle.TechDrawing

            If IO.File.Exists(sImageName) = True Then
                If udtGuideText.IncludeSectionDividers = True Then InsertSectionDivider(2, iIndent)
                PlaceImageWithCaptionBelowNoTable475(sImageName, "Tech Drawing")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Places up to three images for a spec-type report from the folder that matches sReportType,
    ''' stacked in order 1, 2, 3. Any other report type places nothing. Each image is skipped
    ''' silently when its name is empty or the file is missing, so later images still appear.
    ''' </summary>
    Private Sub PlaceSpecImages(sImage1 As String, sImage2 As String, sImage3 As String, sReportType As String)
        Select Case sReportType

            Case "Spec"
                GetReportsFilePath("Spec", udtFilePaths.ReportCurrPath, sImagePath)

                If sImage1 <> "" Or sImage2 <> "" Or sImage3 <> "" Then
                    ' VB And does not short-circuit, so File.Exists also runs on the bare folder
                    ' path when the name is empty. File.Exists returns False for a directory, so
                    ' an empty name is still skipped.
                    If sImage1 <> "" And IO.File.Exists(sImagePath & sImage1) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage1, "Front View")
                    If sImage2 <> "" And IO.File.Exists(sImagePath & sImage2) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage2, "Back View")
                    If sImage3 <> "" And IO.File.Exists(sImagePath & sImage3) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage3, "Details")
                End If

            Case "Pattern Spec"
                GetReportsFilePath("Pattern Spec", udtFilePaths.ReportCurrPath, sImagePath)

                If sImage1 <> "" Or sImage2 <> "" Or sImage3 <> "" Then
                    ' Pattern spec images get generic numbered captions instead of the view names
                    ' used by the other two report types.
                    If sImage1 <> "" And IO.File.Exists(sImagePath & sImage1) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage1, "Image 1")
                    If sImage2 <> "" And IO.File.Exists(sImagePath & sImage2) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage2, "Image 2")
                    If sImage3 <> "" And IO.File.Exists(sImagePath & sImage3) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage3, "Image 3")
                End If

            Case "Sewing Spec"
                GetReportsFilePath("Sewing Spec", udtFilePaths.ReportCurrPath, sImagePath)

                If sImage1 <> "" Or sImage2 <> "" Or sImage3 <> "" Then
                    If sImage1 <> "" And IO.File.Exists(sImagePath & sImage1) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage1, "Front View")
                    If sImage2 <> "" And IO.File.Exists(sImagePath & sImage2) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage2, "Back View")
                    If sImage3 <> "" And IO.File.Exists(sImagePath & sImage3) = True Then PlaceImageWithCaptionBelowNoTable475(sImagePath & sImage3, "Details")
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Appends the company footer to the current doc from udtCompany, which LoadCompanyInfo fills
    ''' at the start of each report. The company name always prints, while each later line prints
    ''' only when its leading field is set. The logo is added last if its file exists.
    ''' </summary>
    Friend Sub PrintCompanyInfo()
        Dim sWebsite As String = udtCompany.Website
        Try
            If udtGuideText.IncludeSectionDividers = True Then InsertDivider()
            AppendFooterText(udtCompany.Name)
            If udtCompany.Address1 <> "" Then AppendFooterText(udtCompany.Address1 & " " & udtCompany.Address2)
            If udtCompany.City <> "" Then AppendFooterText(udtCompany.City & " " & udtCompany.State & " " & udtCompany.ZipCode)
            ' Email appears only on the phone line, so an email with no phone is left out.
            ' Address2, State and ZipCode likewise print only when Address1 or City is set.
            If udtCompany.Phone <> "" Then AppendFooterText(udtCompany.Phone & "  /  " & udtCompany.Email)
            If udtCompany.Website <> "" Then AppendFooterText(udtCompany.Website)
            AppendLineFeedText(1)
            If udtCompany.Logo <> "" Then
                ' Logos are looked up under the system path's Styles\Reports folder, not under the
                ' per-report folders that GetReportsFilePath returns.
                sImageName = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
                If IO.File.Exists(sImageName) = True Then PlaceLogoImage()
                AppendLineFeedText(1)
            End If

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            ' A footer failure is reported through GeneralErrorNoDialog and does not propagate.
            ' The calling report goes on and still saves.
            GeneralErrorNoDialog(sFunctionName, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the same footer content as PrintCompanyInfo, but in its own new document, and always
    ''' saves it to a fixed file under Contents\Summary. It repoints the shared doc at that new
    ''' document, so doc no longer refers to any report built earlier. Units are left at the
    ''' server's default because the unit is never set here.
    ''' </summary>
    Friend Sub CreateCompanyInfo()
        Dim sWebsite As String = udtCompany.Website
        Try
            Dim rtfEdit As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            doc = rtfEdit.Document
            AddParagraphStyles()
            AddCharacterStyles()

            If udtGuideText.IncludeSectionDividers = True Then InsertDivider()
            AppendFooterText(udtCompany.Name)
            If udtCompany.Address1 <> "" Then AppendFooterText(udtCompany.Address1 & " " & udtCompany.Address2)
            If udtCompany.City <> "" Then AppendFooterText(udtCompany.City & " " & udtCompany.State & " " & udtCompany.ZipCode)
            If udtCompany.Phone <> "" Then AppendFooterText(udtCompany.Phone & "  /  " & udtCompany.Email)
            If udtCompany.Website <> "" Then AppendFooterText(udtCompany.Website)
            AppendLineFeedText(1)
            If udtCompany.Logo <> "" Then
                sImageName = gsSystemPath & "\Styles\Reports\" & udtCompany.Logo
                If IO.File.Exists(sImageName) = True Then PlaceLogoImage()
                AppendLineFeedText(1)
            End If

            ' The output path is built from gsSystemPath and is saved over on each call, in
            ' OpenXml format.
            Dim sFilePath As String = gsSystemPath & "\Contents\Summary\sCompany.docx"
            If sFilePath <> "" Then rtfEdit.SaveDocument(sFilePath, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)

        Catch ex As Exception
            Dim sFunctionName As String = System.Reflection.MethodInfo.GetCurrentMethod.Name
            GeneralErrorNoDialog(sFunctionName, ex)
        End Try
    End Sub

End Module
