' Builds, trims and shows rich-text reports through DevExpress. RTFLoadDocument loads a file into
' an off-screen RichEditDocumentServer, deletes a blank last page and hands the result to the
' visible RichEditControl as an in-memory RTF stream. SetRTFPageStyle then applies orientation,
' paper size, units and margins from the global settings to each section. RTFAddPaginationFooter
' writes a centered footer with a page-number field, and an optional watermark, into the first
' section and links later sections to it. PrintRTFDocument styles the shared preview form held in
' ctrlPrintSys and shows a link's document in it. Each routine catches and logs its own errors
' instead of passing them to the caller.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraBars
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Native

Module modPrintDocs

    'PURPOSE: Print a RTF document with the DevExpress print engine
    'Requires:  None

    Friend Sub PrintRTFDocument(bModal As Boolean, PrintLink As PrintableComponentLink)

        Try
            ' With no print system there is no preview form to configure, so the routine ends
            ' without any message.
            If IsNothing(ctrlPrintSys) = True Then Exit Sub
            ' The preview form is configured before the document is created, so these window
            ' settings apply to the preview opened below.
            ctrlPrintSys.PreviewFormEx.AllowFormSkin = True
            ctrlPrintSys.PreviewFormEx.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)
            ctrlPrintSys.PreviewFormEx.MinimizeBox = False
            ctrlPrintSys.PreviewFormEx.MaximizeBox = False
            ctrlPrintSys.PreviewFormEx.ShowInTaskbar = False
            ctrlPrintSys.PreviewFormEx.HelpButton = True

            'INITIATE PRINT AND PREVIEW DOCUMENT
            '------------------------------------------------------------------
            If IsNothing(PrintLink) = True Then Exit Sub
            ' The pages are built first so that the margins window and the preview have content to
            ' work on.
            PrintLink.CreateDocument()
            PrintLink.PrintingSystem.ExecCommand(PrintingSystemCommand.ShowMarginsWindow)
            ' True shows a blocking dialog; any other value makes the preview form an MDI child of
            ' frmMain, and ShowPreview returns at once.
            Select Case bModal
                Case True
                    PrintLink.ShowPreviewDialog()
                Case Else
                    ctrlPrintSys.PreviewFormEx.MdiParent = frmMain
                    PrintLink.ShowPreview()
            End Select

        Catch ex As Exception
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    'PURPOSE: Set the page style in the RTF preview/print control
    'Requires:  none

    Friend Sub SetRTFPageStyle(rtfCtrl As RichEditControl)

        Try
            Dim i As Integer
            Dim iSections As Integer = rtfCtrl.Document.Sections.Count

            If IsNothing(rtfCtrl) = True Then Exit Sub
            ' Every section gets the same settings; a document with no sections leaves the loop
            ' body unrun.
            For i = 0 To iSections - 1
                rtfCtrl.Document.Sections(i).Page.Landscape = gbLandscapeMode
                ' A units value of 1 selects millimeters with A4 paper; any other value selects
                ' inches with Letter.
                Select Case udtGlobal.iUnits
                    Case 1
                        rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Millimeter
                        rtfCtrl.Document.Sections(i).Page.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.A4
                    Case Else
                        rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Inch
                        rtfCtrl.Document.Sections(i).Page.PaperKind = DevExpress.Drawing.Printing.DXPaperKind.Letter
                End Select

                ' The margins are read in the unit set just above, so udtGuideText margins must
                ' hold millimeters in metric mode and inches otherwise; a value of 1 means 1 mm in
                ' one mode and 1 inch in the other.
                rtfCtrl.Document.Sections(i).Margins.Left = udtGuideText.marginLeft
                rtfCtrl.Document.Sections(i).Margins.Right = udtGuideText.marginRight
                rtfCtrl.Document.Sections(i).Margins.Top = udtGuideText.marginTop
                rtfCtrl.Document.Sections(i).Margins.Bottom = udtGuideText.marginBottom
            Next

        Catch ex As Exception
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    'PURPOSE: Load an RTF document based on file name
    'Requires: File exists in order to load

    Friend Sub RTFLoadDocument(rtfCtrl As RichEditControl, sFileName As String)

        Try
            If IsNothing(rtfCtrl) = True Then Exit Sub
            ' The file is cleaned on an off-screen server, so the visible control is touched only
            ' once the finished content is ready; Using disposes the server afterwards.
            Using wordProcessor As New RichEditDocumentServer

            'LOAD DOCUMENT
            '---------------------------------------------------------------------------------------
            With wordProcessor
                ' A missing or unreadable file throws here and is handled by GeneralError at the
                ' end of the routine.
                .LoadDocument(sFileName)

                'set the document units 
                '***************************************************************************
                rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Document

                'remove any white space on the last page; don't rely on settings or changes may not reflect in the output
                '***************************************************************************
                Dim page As LayoutPage
                ' Counts the layout pages: GetPage returns Nothing past the last page, so a 3-page
                ' document gives GetPage(3) = Nothing and ends with i = 3.
                Dim i As Integer
                i = 0
                page = .DocumentLayout.GetPage(i)
                Do Until IsNothing(page)
                    i = i + 1
                    page = .DocumentLayout.GetPage(i)
                Loop

                ' A single-page document is never trimmed, even when it is blank.
                If i > 1 Then
                    Dim pageAreas As LayoutPageAreaCollection = .DocumentLayout.GetPage(i - 1).PageAreas
                    ' The range starts one position before the last page's first area and runs to
                    ' one past its last area. For areas starting at 500 with a final area of
                    ' length 40, this gives start 499 and length 500 + 40 - 500 + 1 = 41, which
                    ' includes the break that pushed text onto that page.
                    Dim lastPageDocumentRange As DevExpress.XtraRichEdit.API.Native.DocumentRange = .Document.CreateRange(pageAreas(0).Range.Start - 1, pageAreas(pageAreas.Count - 1).Range.Start + pageAreas(pageAreas.Count - 1).Range.Length - pageAreas(0).Range.Start + 1)
                    Dim lastPageText As String = .Document.GetText(lastPageDocumentRange)

                    ' Carriage returns and line feeds are stripped and the rest is trimmed; if
                    ' nothing remains, the page held only empty lines, and the whole range is
                    ' deleted.
                    If lastPageText.Replace(vbCr, String.Empty).Replace(vbLf, String.Empty).Trim = String.Empty Then
                        .Document.Delete(lastPageDocumentRange)
                    End If
                End If

                'insert the document option into the rtf viewer
                '***************************************************************************
                Using strmDocument As New IO.MemoryStream()
                    ' Writing leaves the stream position at its end, so the stream is rewound to 0
                    ' before the control reads it; without the Seek the control would load
                    ' nothing.
                    .SaveDocument(strmDocument, DocumentFormat.Rtf)
                    strmDocument.Seek(0, IO.SeekOrigin.Begin)
                    rtfCtrl.LoadDocument(strmDocument, DocumentFormat.Rtf)
                End Using

            End With
            End Using

        Catch ex As Exception
            GeneralError(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

    'PURPOSE: Add a footer with centered pagination
    'Requires: bWatermark is either true (watermark image added when the file exists) or false for no image
    'Watermark image:
    '       gsSystemPath\Help\Images\Misc\HelpWatermark.png [for demo version]
    '       gsSystemPath\Styles\Reports\ company watermark [for release version]

    Friend Sub RTFAddPaginationFooter(rtfCtrl As RichEditControl, sFooter As String, bWatermark As Boolean)

        Try
            'load watermark image based on registered status and if file exists
            Dim sImage As String
            ' The image path is chosen by release mode: the help watermark when it is off, and the
            ' company's watermark file under Styles\Reports when it is on.
            If gbReleaseMode = False Then
                sImage = gsSystemPath & "\Help\Images\Misc\HelpWatermark.png"
            Else
                sImage = gsSystemPath & "\Styles\Reports\" & udtCompany.Watermark
            End If

            If IsNothing(rtfCtrl) = True Then Exit Sub
            ' BeginUpdate batches the changes, and the nested Finally blocks make sure
            ' EndUpdateFooter and EndUpdate run even if a step throws, so the control and the
            ' footer are not left open for editing.
            rtfCtrl.BeginUpdate()
            Try

            'FOOTER SETTINGS
            '-----------------------------------------------
            Dim sect As Section = rtfCtrl.Document.Sections.Item(0)
            ' Only the first section's footer is written here; later sections reuse it through the
            ' linking loop below.
            Dim footer As SubDocument = sect.BeginUpdateFooter()
            Try

            'add footer
            footer.InsertText(footer.CreatePosition(footer.Range.End.ToInt), sFooter & " ")
            ' The PAGE field is appended after the text and a space, so a footer text of "Chart A"
            ' shows "Chart A 1", "Chart A 2" and so on once Fields.Update fills it in.
            Dim page As Field = footer.Fields.Create(footer.CreatePosition(footer.Range.End.ToInt), "PAGE")

            'add watermark effects
            If bWatermark = True Then
                ' A missing image file leaves the footer without a watermark and raises no error.
                If System.IO.File.Exists(sImage) = True Then
                    Using imgWatermark As Image = Image.FromFile(sImage)
                    ' The picture is inserted as a new Bitmap copy, so the image loaded from the
                    ' file can be disposed when the Using block ends. The offsets are read in the
                    ' document's current unit, which SetRTFPageStyle sets, so that routine must
                    ' run first.
                    Dim shpWatermark As DevExpress.XtraRichEdit.API.Native.Shape = footer.Shapes.InsertPicture(footer.CreatePosition(footer.Range.End.ToInt), New Bitmap(imgWatermark))
                    Select Case udtGlobal.iUnits
                        Case 1
                            shpWatermark.OffsetX = 180
                            shpWatermark.OffsetY = 280
                        Case Else
                            shpWatermark.OffsetX = 7.25
                            shpWatermark.OffsetY = 10.375
                    End Select
                    End Using

                End If
            End If

            'format pagination
            With footer
                ' The formatting covers the whole footer range, so the text, the page number and
                ' the picture's paragraph all become bold, 8-point Verdana, centered.
                Dim fcp As CharacterProperties = .BeginUpdateCharacters(.Range)
                fcp.Bold = True
                fcp.FontSize = 8
                fcp.FontName = "Verdana"
                fcp.ForeColor = Color.DarkSlateGray
                .EndUpdateCharacters(fcp)

                Dim pp As ParagraphProperties = .BeginUpdateParagraphs(.Range)
                pp.Alignment = ParagraphAlignment.Center
                .EndUpdateParagraphs(pp)
            End With

            ' Turning off the separate first-page footer lets page 1 show the same pagination as
            ' the other pages.
            sect.DifferentFirstPage = False

            'end update footer and pagination
            footer.Fields.Update()
            Finally
            sect.EndUpdateFooter(footer)
            End Try
            Finally
            rtfCtrl.EndUpdate()
            End Try

            'link footer of all additional sections
            '-----------------------------------------------
            Dim i As Integer
            ' For every section after the first, the top margin is set to 0.25 inch (its
            ' millimeter equivalent in mm mode), replacing the marginTop from SetRTFPageStyle.
            For i = 1 To rtfCtrl.Document.Sections.Count - 1
                With rtfCtrl.Document.Sections.Item(i)
                    .Margins.Top = If(udtGlobal.iUnits = 1, 0.25F * 25.4F, 0.25F)
                    ' Each section links to the one before it, so the chain leads back to the
                    ' footer of section 0; 0.25F * 25.4F gives 6.35 mm in metric mode.
                    .LinkFooterToPrevious()
                    .DifferentFirstPage = False
                End With
            Next

        Catch ex As Exception
            ' Errors are logged through GeneralErrorNoDialog rather than passed to the caller.
            GeneralErrorNoDialog(Reflection.MethodBase.GetCurrentMethod.Name, ex)
        End Try

    End Sub

End Module
