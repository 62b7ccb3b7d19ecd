' Inserts images into the shared rich-edit document in one of two ways: inside borderless tables
' with a caption row, or as free-standing centered pictures followed by a caption. Every placement
' reads the picture's pixel size, caps its width through SetImageSize while keeping its
' proportions, and converts the result to document units using a control's DPI. Table layouts
' create a table at the end of the document, fill the picture cells through
' InsertPictureIntoTable, write captions with InsertSingleLineText, and then restyle every cell.
' Each procedure catches its own exceptions and reports them instead of passing them on.
Imports System.Drawing
Imports System.Reflection
Imports System.IO
Imports System.Runtime.InteropServices.Marshal 'provides access to windows api
Imports DevExpress.Office.Utils
Imports DevExpress.XtraRichEdit.API.Native

Module modSYSWordImages
    '--------Images--------
    Dim picture As Shape = Nothing

    ''' <summary>
    ''' Range of the caption text inserted most recently; each procedure reassigns it right before
    ''' styling it, so no call depends on a value left behind by an earlier one.
    ''' </summary>
    Dim range As DocumentRange = Nothing
    '*************************************************************************************************
    '* Procedure: 	PlaceImagesOneWithCaptionWORD
    '* Purpose:		Places one image in a table with the specified header caption
    '*************************************************************************************************
    Friend Sub PlaceImagesOneWithCaptionWORD(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl,
                                             sImageName As String, sImageTitle As String, nTableWidth As Single,
                                             iPicSize As Integer, iAlignment As Integer)

        Try

            ' Both conditions are always evaluated because And does not short-circuit; nothing is
            ' inserted unless the file exists and the global image switch is on.
            If File.Exists(sImageName) And gbPrintImages = True Then
                Dim tableCount As Integer = doc.Tables.Count
                ' The new table has two rows and one column: row 0 takes the picture and row 1
                ' takes the caption.
                Dim table As Table = doc.Tables.Create(doc.Range.End, 2, 1, AutoFitBehaviorType.FixedColumnWidth)
                Dim tblCell As TableCell = Nothing

                ' An iAlignment of 2 centers the table and 1 aligns it left; any other value keeps
                ' the table's default alignment.
                Select Case iAlignment
                    Case 2
                        table.TableAlignment = TableRowAlignment.Center
                    Case 1
                        table.TableAlignment = TableRowAlignment.Left
                End Select

                ' Tables are indexed from zero, so the count read before Create is the index the
                ' new table takes, because it was added after all existing tables at the document
                ' end.
                table = doc.Tables(tableCount)
                table.SetPreferredWidth(nTableWidth, DevExpress.XtraRichEdit.API.Native.WidthType.Fixed)

                tblCell = table.Rows(0).Cells(0)
                ' iPicSize is the largest picture width in pixels; narrower pictures keep their
                ' own size.
                InsertPictureIntoTable(rtfCtrl, tblCell, iPicSize, sImageName)

                tblCell = table.Rows(1).Cells(0)
                ' Inserting at the start of the caption cell returns the range of the new text,
                ' which the styling calls below need.
                range = doc.InsertSingleLineText(tblCell.Range.Start, sImageTitle)

                ' BeginUpdate and EndUpdate must stay paired, or the document is left in a
                ' suspended update state.
                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()

                table.BeginUpdate()
                ' Both rows are restyled after their content is inserted, so the cell settings
                ' apply to the finished picture and caption cells.
                For r As Integer = 0 To 1
                    tblCell = table.Rows(r).Cells(0)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next r
                table.EndUpdate()

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	PlaceImagesTwoWithCaptionWORD
    '* Purpose:		Places two images side by side in a table, with specified header captions for each
    '*************************************************************************************************
    Friend Sub PlaceImagesTwoWithCaptionWORD(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl,
                                             sImageName1 As String, sImageName2 As String,
                                             sImageTitle1 As String, sImageTitle2 As String)
        ' Width cap in pixels for each of the two pictures.
        Dim iSize As Integer = 340
        Try

            If File.Exists(sImageName1) And File.Exists(sImageName2) And gbPrintImages = True Then
                Dim tableCount As Integer = doc.Tables.Count
                ' Three rows and one column to start: pictures in row 0, a fixed-height spacer in
                ' row 1, and captions in row 2.
                Dim table As Table = doc.Tables.Create(doc.Range.End, 3, 1, AutoFitBehaviorType.FixedColumnWidth)
                Dim tblCell As TableCell = Nothing

                table.TableAlignment = TableRowAlignment.Center
                table.Rows(1).HeightType = HeightType.Exact
                ' An exact height keeps the spacer row at 0.6 inch no matter what content it
                ' holds.
                table.Rows(1).Height = Units.InchesToDocumentsF(0.6) '- set table row height to spacing between pictures
                ' Appending a cell to row 0 gives the two side-by-side picture slots; cell 0 holds
                ' image 1 and cell 1 holds image 2.
                table.Rows(0).Cells.Append() 'add one more cell to the first row
                ' The table(row, column) indexer addresses spacer row cells directly to fix their
                ' widths at 1.5 inches.
                table(1, 0).PreferredWidthType = WidthType.Fixed
                table(1, 0).PreferredWidth = Units.InchesToDocumentsF(1.5)
                table(1, 1).PreferredWidthType = WidthType.Fixed
                table(1, 1).PreferredWidth = Units.InchesToDocumentsF(1.5)

                ' Reselects the new table by the index it occupies at the document end, as in the
                ' single-image layout.
                table = doc.Tables(tableCount)
                table.BeginUpdate()
                tblCell = table.Rows(0).Cells(0)
                InsertPictureIntoTable(rtfCtrl, tblCell, iSize, sImageName1)
                tblCell = table.Rows(2).Cells(0)
                ' Caption 1 goes into row 2, column 0, directly beneath image 1.
                range = doc.InsertSingleLineText(tblCell.Range.Start, sImageTitle1)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()

                ' The second picture and caption follow the same sequence in column 1.
                tblCell = table.Rows(0).Cells(1)
                InsertPictureIntoTable(rtfCtrl, tblCell, iSize, sImageName2)
                tblCell = table.Rows(2).Cells(1)
                range = doc.InsertSingleLineText(tblCell.Range.Start, sImageTitle2)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()
                table.EndUpdate()

                table.BeginUpdate()
                ' The loop covers rows 0 to 2 and columns 0 to 1, restyling each cell in the
                ' table's three-row layout.
                For y As Integer = 0 To 2
                    For x As Integer = 0 To 1
                        tblCell = table.Rows(y).Cells(x)
                        SetTableCells(tblCell, 0.3, Color.White)
                        ChangeCellLineStyle(tblCell, 0)
                    Next x
                Next y
                table.EndUpdate()

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	PlaceImagesThreeWithCaptionWORD
    '* Purpose:		Places three images side by side in a table with specified header captions
    '*************************************************************************************************
    Friend Sub PlaceImagesThreeWithCaptionWORD(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl,
                                               sImageName1 As String, sImageName2 As String, sImageName3 As String,
                                               sImageTitle1 As String, sImageTitle2 As String, sImageTitle3 As String)

        ' A smaller width cap is used because three pictures share a row.
        Dim iSize As Integer = 200

        Try

            ' This layout is built without checking the image switch or the files, so the table
            ' always appears; only the slots whose files exist receive a picture and caption.
            Dim tableCount As Integer = doc.Tables.Count
            ' Three rows and two columns; one more cell is then appended to row 0 for the third
            ' picture slot.
            Dim table As Table = doc.Tables.Create(doc.Range.End, 3, 2, AutoFitBehaviorType.FixedColumnWidth)
            Dim tblCell As TableCell = Nothing

            table.TableAlignment = TableRowAlignment.Center
            table.Rows(1).HeightType = HeightType.Exact
            table.Rows(1).Height = Units.InchesToDocumentsF(0.6) '- set table row height to spacing between pictures
            table.Rows(0).Cells.Append() 'add one more cell to the first row
            table(1, 0).PreferredWidthType = WidthType.Fixed
            table(1, 0).PreferredWidth = Units.InchesToDocumentsF(1.5)
            table(1, 1).PreferredWidthType = WidthType.Fixed
            table(1, 1).PreferredWidth = Units.InchesToDocumentsF(1.5)

            ' Reselects the table by its end-of-document index before filling it.
            table = doc.Tables(tableCount)
            table.BeginUpdate()

            ' Each of the three slots is handled on its own, so a missing file leaves only that
            ' slot empty.
            If File.Exists(sImageName1) = True Then
                tblCell = table.Rows(0).Cells(0)
                InsertPictureIntoTable(rtfCtrl, tblCell, iSize, sImageName1)
                tblCell = table.Rows(2).Cells(0)
                ' Caption 1 is prefixed with a line break, so its text begins on a second line;
                ' the other captions have no prefix.
                range = doc.InsertSingleLineText(tblCell.Range.Start, vbCrLf & sImageTitle1)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()

            End If

            If File.Exists(sImageName2) = True Then
                tblCell = table.Rows(0).Cells(1)
                InsertPictureIntoTable(rtfCtrl, tblCell, iSize, sImageName2)
                tblCell = table.Rows(2).Cells(1)
                range = doc.InsertSingleLineText(tblCell.Range.Start, sImageTitle2)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()

            End If

            ' The third picture goes into column 2 of row 0, the cell that was appended above, and
            ' its caption goes into column 2 of row 2.
            If File.Exists(sImageName3) = True Then
                tblCell = table.Rows(0).Cells(2)
                InsertPictureIntoTable(rtfCtrl, tblCell, iSize, sImageName3)
                tblCell = table.Rows(2).Cells(2)
                range = doc.InsertSingleLineText(tblCell.Range.Start, sImageTitle3)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()
            End If

            ' Closes the update opened before the slots were filled; the cell styling then runs in
            ' its own update block.
            table.EndUpdate()

            table.BeginUpdate()
            ' Restyles rows 0 to 2 and columns 0 to 2 in turn.
            For y As Integer = 0 To 2
                For x As Integer = 0 To 2
                    tblCell = table.Rows(y).Cells(x)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next x
            Next y
            table.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	InsertPictureIntoTable
    '* Purpose:		Used in image table insertions
    '*************************************************************************************************
    Private Sub InsertPictureIntoTable(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl,
                                       ByVal cell As TableCell, ByVal iPicSize As Integer, ByVal sImageName As String)
        Dim nHeight As Single
        Dim nWidth As Single

        Try

            ' The picture is inserted at the cell start so it lands inside that cell.
            Dim picture As Shape = doc.Shapes.InsertPicture(cell.Range.Start, DocumentImageSource.FromFile(sImageName))

            ' Sizing is applied only when the insert returns a shape.
            If picture IsNot Nothing Then

                ' The source size in pixels is read here, SetImageSize scales it, and the result
                ' is converted with the control's DPI so the displayed size matches those pixels.
                nWidth = picture.PictureFormat.Picture.SizeInPixels.Width
                nHeight = picture.PictureFormat.Picture.SizeInPixels.Height

                SetImageSize(iPicSize, nWidth, nHeight)
                picture.Size = Units.PixelsToDocuments(New Size(CInt(nWidth), CInt(nHeight)), rtfCtrl.DpiX, rtfCtrl.DpiY)
                picture.HorizontalAlignment = ShapeHorizontalAlignment.Right
                ' Inline wrapping keeps the picture in the cell's text flow, so the cell grows to
                ' fit it.
                picture.TextWrapping = TextWrappingType.InLineWithText
                picture.LockAspectRatio = True

            End If

        Catch ex As Exception
            ' Errors are handled here, so the calling layout keeps building its table even if one
            ' picture fails.
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	SetImageSize
    '* Purpose:		Changes image size to specified pixel WIDTH
    '*************************************************************************************************
    Private Sub SetImageSize(ByVal iSize As Integer, ByRef nWidth As Single, ByRef nHeight As Single)

        Try

            ' Only width is limited: a picture no wider than iSize keeps both dimensions, however
            ' tall it is.
            If nWidth > iSize Then
                ' Height is scaled before width is overwritten, because the ratio needs the
                ' original width; for example, 800x600 with a cap of 340 gives a height of
                ' 600*340/800 = 255 and a width of 340.
                nHeight = nHeight * iSize / nWidth
                nWidth = iSize
            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	PlaceImageWithCaptionBelowNoTable475
    '* Purpose:		Places image and caption below with no wrapping around other text - 475 pixels
    '*************************************************************************************************
    Friend Sub PlaceImageWithCaptionBelowNoTable475(ByVal sImageName As String, ByVal sImageTitle As String)
        ' This procedure and PlaceImageWithCaptionBelowNoTable925 differ only in this width cap.
        Dim iSize As Integer = 475
        Dim nHeight As Single
        Dim nWidth As Single
        Dim picture As Shape

        Try

            If File.Exists(sImageName) And gbPrintImages = True Then
                ' The picture is added at the current end of the document and is not placed in a
                ' table.
                picture = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))
                nWidth = picture.PictureFormat.Picture.SizeInPixels.Width
                nHeight = picture.PictureFormat.Picture.SizeInPixels.Height
                SetImageSize(iSize, nWidth, nHeight)

                ' Sizing here uses the global rtfEdit control's DPI, because no control is passed
                ' in.
                picture.Size = Units.PixelsToDocuments(New Size(CInt(nWidth), CInt(nHeight)), rtfEdit.DpiX, rtfEdit.DpiY)
                picture.LockAspectRatio = True
                ' Top-and-bottom wrapping stops text from flowing beside the picture; the picture
                ' is positioned relative to its paragraph and centered.
                picture.TextWrapping = TextWrappingType.TopAndBottom
                picture.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Paragraph
                picture.HorizontalAlignment = ShapeHorizontalAlignment.Center

                ' The caption is appended only when text is given, after the picture, so it
                ' follows the image in the document.
                If sImageTitle <> "" Then
                    range = doc.AppendText(sImageTitle)
                    ParagraphAlignmentStyle(range, 2, 0)
                    SetCharacterStyles(range, "ImageCaption")
                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	PlaceImageWithCaptionBelowNoTable925
    '* Purpose:		Places image and caption below with no wrapping around other text - 925 pixels
    '*************************************************************************************************
    Friend Sub PlaceImageWithCaptionBelowNoTable925(ByVal sImageName As String, ByVal sImageTitle As String)
        ' Same steps as the 475-pixel version, with a wider cap for large images.
        Dim iSize As Integer = 925
        Dim nHeight As Single
        Dim nWidth As Single
        Dim picture As Shape

        Try

            ' Inserts nothing unless the file exists and the image switch is on.
            If File.Exists(sImageName) And gbPrintImages = True Then
                picture = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))
                nWidth = picture.PictureFormat.Picture.SizeInPixels.Width
                nHeight = picture.PictureFormat.Picture.SizeInPixels.Height
                SetImageSize(iSize, nWidth, nHeight)

                ' Uses the global rtfEdit control's DPI to convert the scaled pixel size.
                picture.Size = Units.PixelsToDocuments(New Size(CInt(nWidth), CInt(nHeight)), rtfEdit.DpiX, rtfEdit.DpiY)
                picture.LockAspectRatio = True
                picture.TextWrapping = TextWrappingType.TopAndBottom
                picture.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Paragraph
                picture.HorizontalAlignment = ShapeHorizontalAlignment.Center

                ' An empty title adds no caption text.
                If sImageTitle <> "" Then
                    range = doc.AppendText(sImageTitle)
                    ParagraphAlignmentStyle(range, 2, 0)
                    SetCharacterStyles(range, "ImageCaption")
                End If

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	LoadMeasPics
    '* Purpose:		Loads the three images for an inspection report into ms word
    '*************************************************************************************************
    Friend Sub LoadMeasPics(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl) 'loads images into ms word to put into an inspection order with (3) images

        ' Photo names from udtMeas are file names relative to this folder.
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"
        Dim sImage1 As String = ""
        Dim sCaption1 As String = ""
        Dim sImage2 As String = ""
        Dim sCaption2 As String = ""
        Dim sImage3 As String = ""
        Dim sCaption3 As String = ""

        Try

            ' Each photo is resolved separately; an empty name leaves its path empty, and
            ' File.Exists rejects that path, so the slot stays blank.
            If udtMeas.Photo1 <> String.Empty Or udtMeas.Photo2 <> String.Empty Or udtMeas.Photo3 <> String.Empty Then
                If udtMeas.Photo1 <> "" Then
                    sImage1 = sPath & udtMeas.Photo1
                    ' A caption is set only when the photo file exists, so a slot never shows a
                    ' caption without a picture.
                    If File.Exists(sImage1) Then sCaption1 = "Front View"
                End If

                If udtMeas.Photo2 <> "" Then
                    sImage2 = sPath & udtMeas.Photo2
                    If File.Exists(sImage2) Then sCaption2 = "Back View"
                End If

                If udtMeas.Photo3 <> "" Then
                    sImage3 = sPath & udtMeas.Photo3
                    If File.Exists(sImage3) Then sCaption3 = "Side View"
                End If
            End If

            ' Called even when no photo is named, so the three-slot table is still created.
            PlaceImagesThreeWithCaptionWORD(rtfCtrl, sImage1, sImage2, sImage3, sCaption1, sCaption2, sCaption3)

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            ' Errors here are reported through the no-dialog handler, unlike the other procedures
            ' in this module.
            GeneralErrorNoDialog(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	PlaceLogoImage
    '* Purpose:		Puts the company logo image at the end of the document
    '*************************************************************************************************
    Friend Sub PlaceLogoImage()
        ' Width cap for the logo in pixels.
        Dim iSize As Integer = 375
        Dim nHeight As Single
        Dim nWidth As Single
        Dim sCompanyWebsite As String = udtCompany.Website
        ' The logo is read from a fixed path under the system folder, not from a caller-supplied
        ' name.
        Dim sImageName As String = gsSystemPath & "\Styles\Reports\company_logo.png"

        Try

            If File.Exists(sImageName) And gbPrintImages = True Then
                ' Uses the module-level picture field rather than a local variable.
                picture = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))
                nWidth = picture.PictureFormat.Picture.SizeInPixels.Width
                nHeight = picture.PictureFormat.Picture.SizeInPixels.Height
                SetImageSize(iSize, nWidth, nHeight)

                ' Sized and positioned like the free-standing images: the width is capped,
                ' proportions are kept, the logo is centered, and text wraps above and below it.
                picture.Size = Units.PixelsToDocuments(New Size(CInt(nWidth), CInt(nHeight)), rtfEdit.DpiX, rtfEdit.DpiY)
                picture.LockAspectRatio = True
                picture.TextWrapping = TextWrappingType.TopAndBottom
                picture.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Paragraph
                picture.HorizontalAlignment = ShapeHorizontalAlignment.Center

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    '*************************************************************************************************
    '* Procedure: 	PlaceYardageLayoutImages
    '* Purpose:		Puts the yardage layout image into the overview page
    '*************************************************************************************************
    Friend Sub PlaceYardageLayoutImages(ByVal sImageName As String, ByVal sImageTitle As String)
        ' Width cap for the layout picture; nTableWidth is passed to SetPreferredWidth as a fixed
        ' width.
        Dim iSize As Integer = 700
        Dim nTableWidth As Single = 8.5

        Try

            ' Only the file is checked here; the image switch is not consulted, so this picture is
            ' placed even when other images are turned off.
            If File.Exists(sImageName) Then
                Dim tableCount As Integer = doc.Tables.Count
                Dim table As Table = doc.Tables.Create(doc.Range.End, 2, 1, AutoFitBehaviorType.FixedColumnWidth)
                Dim tblCell As TableCell = Nothing

                table.TableAlignment = TableRowAlignment.Center
                ' Reselects the new table by the index it takes at the end of the document.
                table = doc.Tables(tableCount)
                table.SetPreferredWidth(nTableWidth, DevExpress.XtraRichEdit.API.Native.WidthType.Fixed)

                tblCell = table.Rows(0).Cells(0)
                ' Uses the global rtfEdit control for the DPI conversion.
                InsertPictureIntoTable(rtfEdit, tblCell, iSize, sImageName)

                tblCell = table.Rows(1).Cells(0)
                range = doc.InsertSingleLineText(tblCell.Range.Start, sImageTitle)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()

                table.BeginUpdate()
                ' Restyles both the picture row and the caption row once their content is in
                ' place.
                For r As Integer = 0 To 1
                    tblCell = table.Rows(r).Cells(0)
                    SetTableCells(tblCell, 0.3, Color.White)
                    ChangeCellLineStyle(tblCell, 0)
                Next r
                table.EndUpdate()

            End If

        Catch ex As Exception
            Dim sProcName As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

End Module
