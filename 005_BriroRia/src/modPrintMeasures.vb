''' <summary>
''' Builds the body-measurements report as a Word document and can show it in the rtfSummary viewer.
''' PrintMeasurementsRTF points the shared modWordGlobals.doc at a new document server and adds
''' styles, a cover title, header and measurement tables, then optional data, notes and photos, each
''' block optionally preceded by a divider. It saves the result as OpenXml, then runs
''' RTFLoadDocument, SetRTFPageStyle and RTFAddPaginationFooter in that order.
''' GetOptionalMeasurmentsRowCount counts the non-zero values in udtOptionalChart.
''' </summary>
Module modPrintMeasures

    'PURPOSE: Print the Measurements Report as RTF
    'Requires:

    Friend Sub PrintMeasurementsRTF(sFileName As String, bBlankTable As Boolean, bLoadDocument As Boolean)
        Try

            Dim doc As DevExpress.XtraRichEdit.RichEditDocumentServer = New DevExpress.XtraRichEdit.RichEditDocumentServer
            ' After this assignment the shared doc field in modWordGlobals refers to this report's
            ' document rather than the one created when that module loaded.
            modWordGlobals.doc = doc.Document
            doc.Document.Unit = DevExpress.Office.DocumentUnit.Inch

            'CREATE NEEDED PARAGRAPH STYLES
            '------------------------------------------------------------------
            AddParagraphStyles()
            AddCharacterStyles()

            'COVER INFO
            '------------------------------------------------------------------
            InsertCoverTitle("", "Body Measurements")
            AppendLineFeedText(1)

            'CREATE HEADER AREA WITH CLIENT INFO
            '------------------------------------------------------------------
            CreateMeasurementsHeaderTable(False)
            If udtGuideText.IncludeSectionDividers = True Then
                InsertSectionDivider(4, 25)
            End If

            'CREATE MEASUREMENTS TABLE
            '------------------------------------------------------------------
            CreateMeasurementsTable(bBlankTable)

            'CREATE OPTIONAL MEASUREMENTS TABLE
            '------------------------------------------------------------------
            LoadOptionalMeasurementChart()
            ' And binds tighter than Or, so this reads (flag And data check) Or bBlankTable: a
            ' blank form always gets the optional section. Because VB's And and Or do not
            ' short-circuit, CheckForOptionalData runs even when the flag is False.
            If udtGlobal.OptionalDataFlag = True And CheckForOptionalData() = True Or bBlankTable = True Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(4, 25)
                End If
                InsertCoverTitle("", "Optional Data")
                CreateOptionalMeasurementsTable(bBlankTable)
            End If

            'NOTES
            '----------------------------------------------------------------
            If udtMeas.Notes <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(4, 25)
                End If
                InsertTextWithLabel("Notes:", "", 0)
                AppendIndentedParagraphText(udtMeas.Notes, False)
            End If

            'LOAD IMAGES
            '------------------------------------------------------------------
            If udtMeas.Photo1 <> "" Or udtMeas.Photo2 <> "" Or udtMeas.Photo3 <> "" Then
                If udtGuideText.IncludeSectionDividers = True Then
                    InsertSectionDivider(4, 25)
                End If
                InsertHeader("SectionTitle", 1, 0, "", "Measurement Photos")

                'add blank line
                AppendLineFeedText(1)
                LoadMeasPics(rtfSummary)

            End If

            'add blank line
            AppendLineFeedText(1)

            'CLEANUP ROUTINES
            '==========================================================================
            doc.Document.Unit = DevExpress.Office.DocumentUnit.Document
            ' An empty file name skips the save; the File.Exists test below then fails as well, so
            ' nothing is loaded into the viewer.
            If sFileName <> "" Then
                doc.SaveDocument(sFileName, DevExpress.XtraRichEdit.DocumentFormat.OpenXml)
            End If

            'LOAD REPORT INTO DOCUMENT VIEWER
            '------------------------------------------------------------------
            If bLoadDocument = True Then
                If System.IO.File.Exists(sFileName) = True Then
                    RTFLoadDocument(rtfSummary, sFileName)
                    ' The order matters: the footer routine overrides the top margin of later
                    ' sections, which SetRTFPageStyle would overwrite if it ran afterwards.
                    SetRTFPageStyle(rtfSummary)

                    If bBlankTable = False Then
                        ' Filled reports show the chart name before the page number; a blank form
                        ' shows only the page number.
                        RTFAddPaginationFooter(rtfSummary, udtMeas.ChartName, True)
                    Else
                        RTFAddPaginationFooter(rtfSummary, "", True)
                    End If

                End If
            End If

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try
    End Sub

    'PURPOSE: Return the number of optional meaurements rows
    'Requires:  Optional Measurements table loaded

    Friend Function GetOptionalMeasurmentsRowCount() As Integer

        ' i starts at 0, so the result ranges from 0 to 20; for example, a chart with only
        ' KneeLength and Meas3 set returns 2.
        Dim i As Integer

        'add cells in for loading
        With udtOptionalChart
            If .ShortLength <> 0 Then i = i + 1
            If .KneeLength <> 0 Then i = i + 1
            If .FloorLength <> 0 Then i = i + 1
            If .InseamLength <> 0 Then i = i + 1
            If .KneeDepth <> 0 Then i = i + 1
            If .SideseamFloor <> 0 Then i = i + 1
            If .UnderBust <> 0 Then i = i + 1
            If .HighHipCir <> 0 Then i = i + 1
            If .ElbowLength <> 0 Then i = i + 1
            If .WristLength <> 0 Then i = i + 1
            If .Meas1 <> 0 Then i = i + 1
            If .Meas2 <> 0 Then i = i + 1
            If .Meas3 <> 0 Then i = i + 1
            If .Meas4 <> 0 Then i = i + 1
            If .Meas5 <> 0 Then i = i + 1
            If .Meas6 <> 0 Then i = i + 1
            If .Meas7 <> 0 Then i = i + 1
            If .Meas8 <> 0 Then i = i + 1
            If .Meas9 <> 0 Then i = i + 1
            If .Meas10 <> 0 Then i = i + 1
        End With

        'return
        GetOptionalMeasurmentsRowCount = i

    End Function

End Module
