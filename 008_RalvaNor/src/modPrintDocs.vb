' Prepares rich-text documents for printing. RTFLoadDocument loads an RTF file into a
' RichEditControl through an off-screen document server and drops a blank last page.
' SetRTFPageStyle sets each section's paper, orientation and margins. RTFAddPaginationFooter adds
' a centred footer with a page number and an optional watermark. PrintRTFDocument shows the
' preview for a component link. udtGlobal.iUnits is shared state: it picks millimetres and A4 or
' inches and Letter, and it also picks the watermark offsets.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.XtraRichEdit.API.Layout
Imports DevExpress.XtraRichEdit.API.Fields
Imports DevExpress.XtraRichEdit.API
Imports DevExpress.Office
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.Office.Utils
Imports System.IO
Imports CADEngineCameo.NET
Imports DevExpress.Drawing.Printing
Imports DevExpress.Drawing.Core
Imports DevExpress.Utils
Module modPrintDocs
	'***********************************************************************************************
	' Procedure:  PrintRTFDocument
	' Purpose:    Applies the preview form settings and displays the print preview
	' Arguments:  bModal		Show the preview as a dialog or as an MDI child
	'             PrintLink		The link holding the document to print
	'***********************************************************************************************
	Friend Sub PrintRTFDocument(ByVal bModal As Boolean, ByVal PrintLink As PrintableComponentLink)

		' Used as the Case value, so the Select Case on bModal shows a modal dialog when bModal is
		' True and an MDI child preview otherwise.
		Dim bStyleOption As Boolean = True

		Try

			If Not IsNothing(ctrlPrintSys) Then

				' These form settings are applied before PrintLink is checked, so they take effect
				' even when no link is passed.
				ctrlPrintSys.PreviewFormEx.AllowFormSkin = True
				ctrlPrintSys.PreviewFormEx.LookAndFeel.SetSkinStyle(udtGlobal.SkinName)

				ctrlPrintSys.PreviewFormEx.MinimizeBox = False
				ctrlPrintSys.PreviewFormEx.MaximizeBox = False
				ctrlPrintSys.PreviewFormEx.ShowInTaskbar = False
				ctrlPrintSys.PreviewFormEx.HelpButton = True

				If Not IsNothing(PrintLink) Then

					' The document has to be built from the link before the command and the
					' preview act on its printing system.
					PrintLink.CreateDocument()

					PrintLink.PrintingSystem.ExecCommand(CType(52, PrintingSystemCommand))

					Select Case bModal
						Case bStyleOption
							PrintLink.ShowPreviewDialog()
						Case Else
							' The non-modal preview is hosted inside frmMain as an MDI child.
							ctrlPrintSys.PreviewFormEx.MdiParent = frmMain

							PrintLink.ShowPreview()
					End Select

				End If

			End If

		Catch ex As Exception

			GeneralErrorNoDialog(reflection.MethodInfo.GetCurrentMethod.Name, ex)

		End Try

	End Sub
	'***************************************************************************************************************************************************************************************************************************
	' Procedure:	SetRTFPageStyle
	' Purpose:		Sets orientation, units, paper size and margins of every section
	' Arguments:	rtfCtrl		The control containing the RTF document
	'***************************************************************************************************************************************************************************************************************************
	Friend Sub SetRTFPageStyle(ByVal rtfCtrl As Global.DevExpress.XtraRichEdit.RichEditControl)
		Try

			Dim			nIndex As Integer
			Dim			lCount As Integer		=	rtfCtrl.Document.Sections.Count

			If Not IsNothing(rtfCtrl) Then

				For nIndex = 0 To (lCount - 1)

					rtfCtrl.Document.Sections(nIndex).Page.Landscape = gbLandscapeMode

					' Any value other than Metric falls to the Else branch, so Imperial and
					' unrecognised values both give inches and Letter paper.
					Select Case	udtGlobal.iUnits

						Case		enumUOM.Metric

									' Document.Unit is set before the margins below, so the
									' udtGuideText margin values are read as millimetres here and
									' as inches in the Else branch.
									rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Millimeter

									rtfCtrl.Document.Sections(nIndex).Page.PaperKind = DXPaperKind.A4

						Case Else	' Imperial system

									rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Inch

									rtfCtrl.Document.Sections(nIndex).Page.PaperKind = DXPaperKind.Letter

					End Select

					rtfCtrl.Document.Sections(nIndex).Margins.Left = udtGuideText.marginLeft

					rtfCtrl.Document.Sections(nIndex).Margins.Right = udtGuideText.marginRight

					rtfCtrl.Document.Sections(nIndex).Margins.Top = udtGuideText.marginTop

					rtfCtrl.Document.Sections(nIndex).Margins.Bottom = udtGuideText.marginBottom

				Next nIndex

			End If

		Catch ex As Exception

			GeneralErrorNoDialog(reflection.MethodInfo.GetCurrentMethod.Name, ex)

		End Try

	End Sub
	'***************************************************************************************************************************************************************************************************************************
	' Procedure:    RTFLoadDocument
	' Purpose:      Loads an RTF file into the control, removing a blank last page
	' Arguments:    rtfCtrl		The control containing the RTF document
	'               sFileName	The name of the RTF file
	'***************************************************************************************************************************************************************************************************************************
	Friend Sub RTFLoadDocument(ByVal rtfCtrl As Global.DevExpress.XtraRichEdit.RichEditControl, ByVal sFileName As String)
		Try
			Dim rtfDoc As RichEditDocumentServer
			Dim lPageCount As Integer

			If Not IsNothing(rtfCtrl) Then

				' A separate server loads the file so its layout can be read and edited before the
				' control receives the result.
				rtfDoc = New RichEditDocumentServer()
				Using rtfDoc

				rtfDoc.LoadDocument(sFileName)

				rtfCtrl.Document.Unit = DevExpress.Office.DocumentUnit.Document

				' Pages are fetched as 0, 1, 2 and so on until GetPage returns Nothing, so a
				' three-page file ends with lPageCount at 3.
				Dim sPage As LayoutPage = rtfDoc.DocumentLayout.GetPage(lPageCount)

				Do While Not sPage Is Nothing
					lPageCount += 1
					sPage = rtfDoc.DocumentLayout.GetPage(lPageCount)
				Loop

				' Only documents of two or more pages are trimmed, so a single blank page is kept.
				If lPageCount > 1 Then

					Dim areas As LayoutPageAreaCollection = rtfDoc.DocumentLayout.GetPage(lPageCount - 1).PageAreas

					' The range starts one position before the last page's first area and ends at
					' the end of its last area. For example, a first area with Start 100 and a
					' last area with Start 100 and Length 3 give start 99 and length 100+3-100+1 =
					' 4.
					Dim lRange As DocumentRange = rtfDoc.Document.CreateRange(areas(0).Range.Start - 1, areas(areas.Count - 1).Range.Start + areas(areas.Count - 1).Range.Length - areas(0).Range.Start + 1)

					Dim sRange As String = rtfDoc.Document.GetText(lRange)

					' Carriage returns, line feeds and surrounding whitespace are stripped before
					' the test, so a page holding only empty paragraphs counts as blank and is
					' deleted along with the character before it.
					If sRange.Replace(vbCr, String.Empty).Replace(vbLf, String.Empty).Trim = String.Empty Then
						rtfDoc.Document.Delete(lRange)
					End If

				End If

				Using mStream As New MemoryStream

					' The control receives the edited document as in-memory RTF, not the original
					' file, so the deletion carries over.
					rtfDoc.SaveDocument(mStream, DocumentFormat.Rtf)

					' Saving leaves the position at the end of the stream, so it is rewound for
					' the control to read from the start.
					mStream.Seek(0, SeekOrigin.Begin)

					rtfCtrl.LoadDocument(mStream, DocumentFormat.Rtf)

				End Using
				End Using

			End If

		Catch ex As Exception

			' This procedure reports through GeneralError, while the others here use
			' GeneralErrorNoDialog.
			GeneralError(reflection.MethodInfo.GetCurrentMethod.Name, ex)

		End Try

	End Sub
	'***************************************************************************************************************************************************************************************************************************
	' Procedure:    RTFAddPaginationFooter
	' Purpose:      Adds a footer with text, page number and an optional watermark
	' Arguments:    rtfCtrl		The control containing the RTF document
	'               sFooter		Footer text
	'               bWatermark	Watermark displayed or not
	'***************************************************************************************************************************************************************************************************************************
	Friend Sub RTFAddPaginationFooter(ByVal rtfCtrl As Global.DevExpress.XtraRichEdit.RichEditControl, ByVal sFooter As String, ByVal bWatermark As Boolean)

		Dim sWatermarkFile As String

		Try

			' Outside release mode a fixed help image is used; in release mode the file name comes
			' from the company settings.
			If Not gbReleaseMode Then
				sWatermarkFile = gsSystemPath & "\Help\Images\Misc\HelpWatermark.png"
			Else
				sWatermarkFile = gsSystemPath & "\Styles\Reports\" & udtCompany.Watermark
			End If

			If Not IsNothing(rtfCtrl) Then

				' The Finally blocks pair EndUpdateFooter and EndUpdate with their Begin calls, so
				' both run even if the footer edit throws.
				rtfCtrl.BeginUpdate()
				Try

				' Only section 0's footer is written; the loop at the end links the later sections
				' to it.
				Dim Section As Section = rtfCtrl.Document.Sections(0)
				Dim sd = Section.BeginUpdateFooter()
				Try

				Dim docRange As DocumentRange

				' The text goes at the footer's end, then the PAGE field goes at the new end, so
				' the footer reads as the text, a space and the page number.
				docRange = sd.InsertText(sd.CreatePosition(sd.Range.End.ToInt), sFooter & " ")

				Dim NewPAGEField As Field = sd.Fields.Create(sd.CreatePosition(sd.Range.End.ToInt), "PAGE")

				Dim shpWatermark As Shape

				If bWatermark Then

					'   If the watermark doesnt exist, just bypass it
					If File.Exists(sWatermarkFile) Then
						' The shape gets a new Bitmap built from the loaded image, so the image
						' can be disposed when the Using block ends.
						Using imgWatermark As Image = Image.FromFile(Path.GetFullPath(sWatermarkFile))
						shpWatermark = sd.Shapes.InsertPicture(sd.CreatePosition(sd.Range.End.ToInt), New Bitmap(imgWatermark))
						End Using

						' The offsets are read in the document's current unit, which
						' SetRTFPageStyle sets from this same udtGlobal.iUnits, so each unit
						' system has its own pair of values.
						Select Case udtGlobal.iUnits

							Case enumUOM.Metric

								shpWatermark.OffsetX = 180.0F
								shpWatermark.OffsetY = 280.0F

							Case Else ' Imperial

								shpWatermark.OffsetX = 7.25F
								shpWatermark.OffsetY = 10.375F

						End Select

					End If

				End If

				Dim csp As CharacterProperties
				Dim pp As ParagraphProperties

				' The formatting covers the whole footer range, so it is applied only after all
				' the content has been inserted.
				csp = sd.BeginUpdateCharacters(sd.Range)
				csp.Bold = True
				csp.FontSize = 8.0F
				csp.FontName = "Verdana"
				csp.ForeColor = Color.DarkSlateGray
				sd.EndUpdateCharacters(csp)

				pp = sd.BeginUpdateParagraphs(sd.Range)
				pp.Alignment = ParagraphAlignment.Center
				sd.EndUpdateParagraphs(pp)

				' With DifferentFirstPage off, the first page shows this footer too.
				Section.DifferentFirstPage = False

				' Updating the fields makes the PAGE field display its computed number.
				sd.Fields.Update()
				Finally
				Section.EndUpdateFooter(sd)
				End Try
				Finally
				rtfCtrl.EndUpdate()
				End Try

				' This loop runs after EndUpdate. With one section the range 1 To 0 is empty, so
				' nothing changes.
				For iSectionCounter As Integer = 1 To rtfCtrl.Document.Sections.Count - 1
					Dim sec As Section = rtfCtrl.Document.Sections(iSectionCounter)
					' The value is 0.25 inch, or its millimetre equivalent in metric mode.
					sec.Margins.Top = If(udtGlobal.iUnits = enumUOM.Metric, 0.25F * 25.4F, 0.25F)
					' Each later section is linked to the footer of the section before it, so they
					' all chain back to section 0's footer.
					sec.LinkFooterToPrevious()
					sec.DifferentFirstPage = False
				Next

			End If

		Catch ex As Exception

			GeneralErrorNoDialog(reflection.MethodInfo.GetCurrentMethod.Name, ex)

		End Try

	End Sub

	''' <summary>Units of measure of udtGlobal.iUnits: 0 inches, 1 centimetres.</summary>
	Friend Enum enumUOM
		Imperial = 0
		''' <summary>
		''' Metric selects millimetres and A4 paper in SetRTFPageStyle, and the metric watermark
		''' offsets in RTFAddPaginationFooter.
		''' </summary>
		Metric = 1
	End Enum

End Module
