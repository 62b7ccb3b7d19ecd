' Places pictures from image files into the shared document `doc`, either as borderless tables
' with one row of pictures and a row of captions, or as pictures floating at the end of the text,
' and writes the front and back drawings out to PNG files. The Load methods build file paths and
' captions from global records and pass them to the Place methods. Each table-based Place method
' creates a table at the end of `doc` and fills its picture cells through InsertPictureIntoTable,
' which caps the picture width with SetImageSize. It then inserts a caption into each caption cell
' and formats every cell. LoadTechDrawings reads files written by SaveTempTechDrawings or
' SaveStyleTechDrawings, and placement skips files that are missing, so the drawings must be saved
' first.
Imports System.IO
Imports System.Reflection
Imports DevExpress.Office
Imports DevExpress.Office.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Module modWordImages
    ''' <summary>
    ''' Holds the picture inserted by the latest PlaceLogoImage call; InsertPictureIntoTable
    ''' declares its own local of the same name, so it does not change this field.
    ''' </summary>
    Private picture As Shape = Nothing
    ''' <summary>
    ''' Shared by every caption step and overwritten by each call; it holds the text range just
    ''' inserted so the alignment and character-style calls apply to that caption only.
    ''' </summary>
    Private range As DocumentRange = Nothing

    ' One image and caption below displaying as a table
    Friend Sub PlaceImagesOneWithCaptionWORD(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl, ByVal sImageName As String, ByVal sImageTitle As String, ByVal nTableWidth As Single, ByVal iPicSize As Integer, ByVal iAlignment As Integer)
        ' Builds a 2-row, 1-column table whose top cell holds the picture and whose bottom cell
        ' holds the caption; iPicSize is the largest picture width in pixels.
        Try
            ' `Not` binds looser than `=`, so this reads "file missing, or gbPrintImages is
            ' False". `Or` evaluates both sides, and either one ends the call before any table is
            ' added.
            If Not File.Exists(sImageName) = True Or gbPrintImages = False Then Exit Sub

            ' The table count is taken before Create. When the new table is added at the end of
            ' the document, this count is its index.
            Dim nTableIndex As Integer = doc.Tables.Count
            Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

            tbl = doc.Tables.Create(doc.Range.End, 2, 1, AutoFitBehaviorType.FixedColumnWidth)

            Dim c As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            ' Only 2 (center) and 1 (left) set an alignment. Any other value leaves the table at
            ' its default alignment.
            Select Case iAlignment
                Case 2
                    'Center
                    tbl.TableAlignment = TableRowAlignment.Center
                Case 1
                    'Left
                    tbl.TableAlignment = TableRowAlignment.Left
            End Select

            ' Fetches the table again from the document's collection by the index saved before
            ' Create, so later edits go through that collection entry.
            tbl = doc.Tables(nTableIndex)
            tbl.SetPreferredWidth(nTableWidth, WidthType.Fixed)
            c = tbl(0, 0)
            InsertPictureIntoTable(rtfCtrl, c, iPicSize, sImageName)

            c = tbl(1, 0)
            ' The caption goes at the start of the second-row cell, and `range` keeps exactly that
            ' text for the next two style calls.
            range = doc.InsertSingleLineText(c.Range.Start, sImageTitle)
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 2, 0)
            SetCharacterStyles(range, "ImageCaption")
            doc.EndUpdate()

            ' For Each made me not able to change the fonts and got caption out of the table so wont need selection just one.
            tbl.BeginUpdate()

            ' Each cell in turn is passed to SetTableCells and ChangeCellLineStyle with the same
            ' settings; two iterations cover both rows of the single column.
            For i As Integer = 0 To 1
                c = tbl(i, 0)
                SetTableCells(c, 0.3F, Color.White)
                ChangeCellLineStyle(c, 0)
            Next

            tbl.EndUpdate()

        Catch ex As Exception
            ' The name of the failing method is passed along with the exception, so a report can
            ' identify which placement failed.
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    ' This function places two pics and their captions in a table
    Friend Sub PlaceImagesTwoWithCaptionWORD(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl, ByVal sImageName1 As String, ByVal sImageName2 As String, ByVal sImageTitle1 As String, ByVal sImageTitle2 As String)
        'Three settings at 200, 400 , 600

        Dim iPicSize1 As Integer = 340

        ' Lays out two pictures side by side. Row 0 holds the pictures, row 1 is an empty spacer,
        ' and row 2 holds the captions. Both pictures are capped at 340 pixels wide.
        Try
            ' If either file is missing or gbPrintImages is False, nothing is added, not even the
            ' table.
            If Not File.Exists(sImageName1) = True Or Not File.Exists(sImageName2) = True Or gbPrintImages = False Then Exit Sub

            Dim nTableIndex As Integer = doc.Tables.Count
            Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

            tbl = doc.Tables.Create(doc.Range.End, 3, 1, AutoFitBehaviorType.FixedColumnWidth)

            Dim c As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            tbl.TableAlignment = TableRowAlignment.Center
            ' Row 1 receives no content and is fixed at exactly 0.6 inch, so it acts as a constant
            ' gap between the pictures and their captions.
            tbl.Rows(1).HeightType = HeightType.Exact
            tbl.Rows(1).Height = Units.InchesToDocumentsF(0.6F)
            ' Adds a cell to row 0 so there is room for the second picture. The steps below also
            ' address column 1 in rows 1 and 2.
            tbl.Rows(0).Cells.Append()
            ' Both cells of the spacer row get a fixed width of 1.5 inches, converted to document
            ' units.
            tbl(1, 0).PreferredWidthType = WidthType.Fixed
            tbl(1, 0).PreferredWidth = Units.InchesToDocumentsF(1.5F)
            tbl(1, 1).PreferredWidthType = WidthType.Fixed
            tbl(1, 1).PreferredWidth = Units.InchesToDocumentsF(1.5F)
            tbl = doc.Tables(nTableIndex)

            tbl.BeginUpdate()

            ' Add my first image
            c = tbl(0, 0)
            ' The first picture goes into the left cell of the top row. Its caption goes into the
            ' same column of row 2, so each picture and its caption stay vertically aligned.
            InsertPictureIntoTable(rtfCtrl, c, iPicSize1, sImageName1)

            c = tbl(2, 0)
            range = doc.InsertSingleLineText(c.Range.Start, sImageTitle1)
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 2, 0)
            SetCharacterStyles(range, "ImageCaption")
            doc.EndUpdate()

            ' Add my second Image
            c = tbl(0, 1)
            InsertPictureIntoTable(rtfCtrl, c, iPicSize1, sImageName2)

            c = tbl(2, 1)
            range = doc.InsertSingleLineText(c.Range.Start, sImageTitle2)
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 2, 0)
            SetCharacterStyles(range, "ImageCaption")
            doc.EndUpdate()

            tbl.EndUpdate()

            ' For Each made me not able to change the fonts and got caption out of the table so wont need selection just each.
            tbl.BeginUpdate()

            ' Walks all three rows and two columns, six cells in total, to give each one the same
            ' formatting.
            For i As Integer = 0 To 2 ' rows
                For j As Integer = 0 To 1 ' cells in row
                    c = tbl(i, j)
                    SetTableCells(c, 0.3F, Color.White)
                    ChangeCellLineStyle(c, 0)
                Next
            Next

            tbl.EndUpdate()

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    'Three images with three captions
    Friend Sub PlaceImagesThreeWithCaptionWORD(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl, ByVal sImageName1 As String, ByVal sImageName2 As String, ByVal sImageName3 As String, ByVal sImageTitle1 As String, ByVal sImageTitle2 As String, ByVal sImageTitle3 As String)
        'Three settings at 200, 400 , 600

        Dim iPicSize As Integer = 200

        ' Three pictures in a row with captions underneath, each capped at 200 pixels wide. Unlike
        ' the one- and two-picture versions, this method does not test gbPrintImages or exit
        ' early, so the table is always built.
        Try

            ' Dont check here as I want them spaced

            Dim nTableIndex As Integer = doc.Tables.Count
            Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

            ' The table starts with 3 rows and 2 columns. The Append below adds a cell to row 0 so
            ' it can hold a third picture.
            tbl = doc.Tables.Create(doc.Range.End, 3, 2, AutoFitBehaviorType.FixedColumnWidth)

            Dim c As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            tbl.TableAlignment = TableRowAlignment.Center
            tbl.Rows(1).HeightType = HeightType.Exact
            tbl.Rows(1).Height = Units.InchesToDocumentsF(0.6F)
            tbl.Rows(0).Cells.Append()

            tbl(1, 0).PreferredWidthType = WidthType.Fixed
            tbl(1, 0).PreferredWidth = Units.InchesToDocumentsF(1.5F)
            tbl(1, 1).PreferredWidthType = WidthType.Fixed
            tbl(1, 1).PreferredWidth = Units.InchesToDocumentsF(1.5F)

            tbl = doc.Tables(nTableIndex)

            tbl.BeginUpdate()

            ' Add my first image

            If File.Exists(sImageName1) Then
                c = tbl(0, 0)
                InsertPictureIntoTable(rtfCtrl, c, iPicSize, sImageName1)

                c = tbl(2, 0)
                ' Only the first caption is inserted with a line break in front of it.
                range = doc.InsertSingleLineText(c.Range.Start, vbNewLine & sImageTitle1)
                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()
            End If

            'Add my second image
            If File.Exists(sImageName2) Then
                c = tbl(0, 1)
                InsertPictureIntoTable(rtfCtrl, c, iPicSize, sImageName2)

                c = tbl(2, 1)
                range = doc.InsertSingleLineText(c.Range.Start, sImageTitle2)
                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()
            End If

            'Add my third image
            If File.Exists(sImageName3) Then
                ' Column 2 of row 0 comes from the appended cell. The third caption goes into the
                ' same column of row 2.
                c = tbl(0, 2)
                InsertPictureIntoTable(rtfCtrl, c, iPicSize, sImageName3)

                c = tbl(2, 2)
                range = doc.InsertSingleLineText(c.Range.Start, sImageTitle3)

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
                doc.EndUpdate()
            End If

            tbl.EndUpdate()

            ' For Each made me not able to change the fonts and got caption out of the table so wont need selection just each.
            tbl.BeginUpdate()

            ' Formats a 3 by 3 grid of cells; index (i, j) is read for every row and for columns 0
            ' to 2.
            For i As Integer = 0 To 2 ' rows
                For j As Integer = 0 To 2 ' cells in row
                    c = tbl(i, j)
                    SetTableCells(c, 0.3F, Color.White)
                    ChangeCellLineStyle(c, 0)
                Next
            Next

            tbl.EndUpdate()

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    'Place image logo files at top of report
    Friend Sub PlaceLogoImage(ByVal sImageName As String)
        ' Inserts a logo at the end of the document without a table. It keeps the picture's native
        ' size and centers it on its own line.
        Try
            If Not File.Exists(sImageName) = True Or gbPrintImages = False Then Exit Sub

            picture = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))
            Dim width As Single = picture.PictureFormat.Picture.SizeInPixels.Width
            Dim height As Single = picture.PictureFormat.Picture.SizeInPixels.Height
            ' Aspect-ratio locking is set after insertion, so any later resize keeps the picture's
            ' proportions.
            picture.LockAspectRatio = True

            ' TopAndBottom wrapping keeps text from flowing beside the logo. Positioning relative
            ' to the line keeps it at the insertion point instead of at a fixed spot on the page.
            picture.TextWrapping = TextWrappingType.TopAndBottom

            picture.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Line
            picture.HorizontalAlignment = ShapeHorizontalAlignment.Center

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    Private Sub InsertPictureIntoTable(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl, ByVal cell As TableCell, ByVal iPicSize As Integer, ByVal sImageName As String)
        ' Puts a picture at the start of a table cell. Its width is capped at iPicSize pixels, and
        ' the pixel size is then converted to document units using the control's DPI.
        Try
            Dim iHeight As Single
            Dim iWidth As Single

            Dim picture As Shape = doc.Shapes.InsertPicture(cell.Range.Start, DocumentImageSource.FromFile(sImageName))
            ' If the insert returns Nothing, no sizing is done and the cell is left as it is.
            If picture Is Nothing = False Then
                iWidth = picture.PictureFormat.Picture.SizeInPixels.Width
                iHeight = picture.PictureFormat.Picture.SizeInPixels.Height
                ' Worked example: an 800x600 picture with iPicSize 200 becomes 200x150 pixels. A
                ' 150x100 picture stays 150x100.
                SetImageSize(iPicSize, iWidth, iHeight)
                ' The size is converted with the DPI of the control passed in. The same pixel size
                ' can therefore give a different printed size on another control.
                picture.Size = Units.PixelsToDocuments(New Size(CInt(iWidth), CInt(iHeight)), rtfCtrl.DpiX, rtfCtrl.DpiY)
                picture.HorizontalAlignment = ShapeHorizontalAlignment.Right
                ' Inline wrapping keeps the picture inside the cell's text flow, so it moves with
                ' the table instead of floating over it.
                picture.TextWrapping = TextWrappingType.InLineWithText

                picture.LockAspectRatio = True
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Images no wider than iSize keep their size. A wider one is scaled down to width iSize,
    ''' and the height is scaled in proportion. For example, 500x400 with
    ''' iSize 340 becomes 340x272.
    ''' </summary>
    Private Sub SetImageSize(ByVal iSize As Integer, ByRef nWidth As Single, ByRef nHeight As Single)
        Try
            If nWidth > iSize Then
                ' The height is computed before nWidth is overwritten, because it needs the
                ' original width. nWidth is greater than iSize here, so the divisor is never zero.
                nHeight = nHeight * iSize / nWidth
                nWidth = iSize
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    'Place image in fabric yardage report
    Friend Sub PlaceYardageLayoutImages(ByVal sImageName As String, ByVal sImageTitle As String)
        ' Fixed for this report: pictures are capped at 925 pixels wide, and 8.5 is passed as the
        ' table's preferred width.
        Dim iPicSize As Integer = 925
        Dim nTableWidth As Single = 8.5

        Try
            ' Follows the same layout as PlaceImagesOneWithCaptionWORD: a picture cell on top and
            ' a caption cell below.
            If Not File.Exists(sImageName) = True Or gbPrintImages = False Then Exit Sub

            Dim nTableIndex As Integer = doc.Tables.Count
            Dim tbl As DevExpress.XtraRichEdit.API.Native.Table

            tbl = doc.Tables.Create(doc.Range.End, 2, 1, AutoFitBehaviorType.FixedColumnWidth)

            Dim c As DevExpress.XtraRichEdit.API.Native.TableCell = Nothing
            tbl.TableAlignment = TableRowAlignment.Center

            tbl = doc.Tables(nTableIndex)
            tbl.SetPreferredWidth(nTableWidth, WidthType.Fixed)

            c = tbl(0, 0)

            ' Pixel-to-document conversion uses the global rtfYardage control, not a control
            ' passed in by the caller.
            InsertPictureIntoTable(rtfYardage, c, iPicSize, sImageName)

            c = tbl(1, 0)
            range = doc.InsertSingleLineText(c.Range.Start, sImageTitle)
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 2, 0)
            SetCharacterStyles(range, "ImageCaption")
            doc.EndUpdate()

            ' For Each made me not able to change the fonts and got caption out of the table so wont need selection just one.
            tbl.BeginUpdate()

            ' Formats both cells of the single column the same way.
            For i As Integer = 0 To 1
                c = tbl(i, 0)
                SetTableCells(c, 0.3F, Color.White)
                ChangeCellLineStyle(c, 0)
            Next

            tbl.EndUpdate()

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    'Place single picture in report at 6 inches
    Friend Sub PlaceImageWithCaptionBelowNoTable(ByVal sImageName As String, ByVal sImageTitle As String)
        ' Inserts one picture at the end of the document without a table, capped at 925 pixels
        ' wide. The caption, if given, is appended after it as plain text.
        Dim shape As Shape
        Dim iPicSize = 925
        Dim nHeight As Single
        Dim nWidth As Single

        Try

            If Not File.Exists(sImageName) = True Or gbPrintImages = False Then Exit Sub

            ' Opening the file as a Bitmap throws if it cannot be read as an image. The exception
            ' goes to the Catch block before anything is inserted. The bitmap is released at once
            ' so the file is not held open.
            Dim SourceImage As New Drawing.Bitmap(sImageName)
            SourceImage.Dispose()

            shape = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))

            nWidth = shape.PictureFormat.Picture.SizeInPixels.Width
            nHeight = shape.PictureFormat.Picture.SizeInPixels.Height
            ' For example, a 1850x1200 picture is reduced to 925x600 pixels before conversion with
            ' the DPI of rtfYardage.
            SetImageSize(iPicSize, nWidth, nHeight)
            shape.Size = Units.PixelsToDocuments(New Size(CInt(nWidth), CInt(nHeight)), rtfYardage.DpiX, rtfYardage.DpiY)

            shape.LockAspectRatio = True
            shape.TextWrapping = TextWrappingType.TopAndBottom
            shape.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Line
            shape.HorizontalAlignment = ShapeHorizontalAlignment.Center

            ' An empty title adds no caption text, so the picture is the last thing appended.
            If Not sImageTitle = "" Then
                range = doc.AppendText(sImageTitle)
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "ImageCaption")
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    'Place images below text
    Friend Sub PlaceImageWithCaptionBelow(ByVal bInsertDivider As Boolean, ByVal sImageName As String, ByVal sImageTitle As String)
        ' Appends a picture below the existing text, optionally preceded by a section divider, and
        ' then appends an optional caption.
        Try
            Dim shape As Shape
            ' Starts at 0. It is passed to InsertSectionDivider and later to
            ' ParagraphAlignmentStyle for the caption.
            Dim iSection As Integer = 0

            If Not File.Exists(sImageName) = True Or gbPrintImages = False Then Exit Sub

            If bInsertDivider = True Then

                InsertSectionDivider(2, iSection)
                ' A line feed after the divider starts the picture on a new line.
                doc.AppendText(ControlChars.Lf)

            End If

            shape = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))
            ' Scales the inserted size by the picture's resolution divided by 100. A 96-dpi
            ' picture becomes 0.96 of its inserted size, and a 300-dpi picture becomes three times
            ' as large.
            shape.Size = New Size(CInt(shape.Width * shape.PictureFormat.Picture.HorizontalResolution / 100), CInt(shape.Height * shape.PictureFormat.Picture.VerticalResolution / 100))

            shape.LockAspectRatio = True
            shape.TextWrapping = TextWrappingType.TopAndBottom
            shape.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Line
            shape.HorizontalAlignment = ShapeHorizontalAlignment.Center
            ' Centering is measured against the text column, not the page.
            shape.RelativeHorizontalPosition = ShapeRelativeHorizontalPosition.Column

            If Not sImageTitle = "" Then

                ' The caption starts on a new paragraph below the picture. The closing line feed
                ' separates it from whatever is appended next.
                doc.AppendText(ControlChars.CrLf)

                range = doc.AppendText(sImageTitle)
                ParagraphAlignmentStyle(range, 2, iSection)
                SetCharacterStyles(range, "ImageCaption")
                doc.AppendText(ControlChars.Lf)

            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    Friend Sub PlaceArticleLogoImage(ByVal sImageName As String)
        ' Places an article logo at the end of the document at the left edge of the column, scaled
        ' by its resolution in the same way as PlaceImageWithCaptionBelow.
        Try
            Dim shape As Shape

            If Not File.Exists(sImageName) = True Or gbPrintImages = False Then Exit Sub

            shape = doc.Shapes.InsertPicture(doc.Range.End, DocumentImageSource.FromFile(sImageName))
            shape.Size = New Size(CInt(shape.Width * shape.PictureFormat.Picture.HorizontalResolution / 100), CInt(shape.Height * shape.PictureFormat.Picture.VerticalResolution / 100))
            shape.LockAspectRatio = True
            shape.TextWrapping = TextWrappingType.TopAndBottom
            ' Positioned relative to the paragraph instead of the line, so the logo stays attached
            ' to its anchoring paragraph.
            shape.RelativeVerticalPosition = ShapeRelativeVerticalPosition.Paragraph
            shape.HorizontalAlignment = ShapeHorizontalAlignment.Left
            shape.RelativeHorizontalPosition = ShapeRelativeHorizontalPosition.Column

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub

    'Loads 3 pictures and their captions to the measurement pics table  
    Friend Sub LoadMeasPics(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl)
        ' Photo file names from udtMeas are combined with this folder to make full paths.
        Dim sPath As String = gsSystemPath & "\Charts\Photos\"
        Dim sImageName1 As String = ""
        Dim sImageName2 As String = ""
        Dim sCaption1 As String = ""
        Dim sCaption2 As String = ""
        Dim sImageName3 As String = ""
        Dim sCaption3 As String = ""
        Dim bHavePhoto As Boolean

        Try
            ' Nothing is placed unless at least one of the three photo names is non-empty.
            If udtMeas.Photo1 <> String.Empty Or _
                  udtMeas.Photo2 <> String.Empty Or _
                  udtMeas.Photo3 <> String.Empty Then


                ' A path is built for any non-empty name, but a caption is set only when the file
                ' exists.
                If udtMeas.Photo1 <> "" Then
                    sImageName1 = sPath & udtMeas.Photo1
                    If File.Exists(sImageName1) Then
                        sCaption1 = "Front View"
                        bHavePhoto = True
                    End If
                End If

                If udtMeas.Photo2 <> "" Then
                    sImageName2 = sPath & udtMeas.Photo2
                    If File.Exists(sImageName2) Then
                        sCaption2 = "Back View"
                        bHavePhoto = True
                    End If
                End If

                If udtMeas.Photo3 <> "" Then
                    sImageName3 = sPath & udtMeas.Photo3
                    If File.Exists(sImageName3) Then
                        sCaption3 = "Side View"
                        bHavePhoto = True
                    End If
                End If

                ' The three-picture table is created only if at least one photo file was found.
                ' Missing photos leave empty slots, so front, back and side keep their columns.
                If bHavePhoto = True Then PlaceImagesThreeWithCaptionWORD(rtfCtrl, sImageName1, sImageName2, sImageName3, sCaption1, sCaption2, sCaption3)

            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try

    End Sub
    Friend Sub LoadStylePics(ByVal rtfCtrl As RichEditControl)
        ' The photos folder comes from GetFilePathForSummaries for the current giGarmentType.
        Dim sPath As String = GetFilePathForSummaries(giGarmentType) & "\Photos\"
        Dim sImageName1 As String = ""
        Dim sCaption1 As String = ""
        Dim sImageName2 As String = ""
        Dim sCaption2 As String = ""
        Dim sImageName3 As String = ""
        Dim sCaption3 As String = ""

        Try

            If udtStyle.FrontView <> String.Empty Or _
               udtStyle.BackView <> String.Empty Or _
               udtStyle.SideView <> String.Empty Then


                ' Each view's path and caption are set only when its field is non-empty. Existence
                ' is checked later by PlaceImagesThreeWithCaptionWORD, which skips files that are
                ' missing.
                If udtStyle.FrontView <> String.Empty Then
                    sImageName1 = sPath & udtStyle.FrontView
                    sCaption1 = "Front View"
                End If

                If udtStyle.BackView <> String.Empty Then
                    sImageName2 = sPath & udtStyle.BackView
                    sCaption2 = "Back View"
                End If

                If udtStyle.SideView <> String.Empty Then
                    sImageName3 = sPath & udtStyle.SideView
                    sCaption3 = "Side View"
                End If


                ' Runs whenever any view name is set, even if none of the files exist. In that
                ' case an empty three-column table is added.
                PlaceImagesThreeWithCaptionWORD(rtfCtrl, sImageName1, sImageName2, sImageName3, sCaption1, sCaption2, sCaption3)

            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try


    End Sub
    'Load the technical drawings if they exist
    Friend Sub LoadTechDrawings(ByVal rtfCtrl As DevExpress.XtraRichEdit.RichEditControl)
        Dim sPath As String
        Dim sImageName1 As String
        Dim sImageName2 As String
        Dim sCaption1 As String
        Dim sCaption2 As String = ""

        Try
            ' gbOpenStyle chooses between files named after the style under the Images folder and
            ' the fixed Temp_ files in udtImagePath.Temp. These are the names the two Save methods
            ' below write.
            If gbOpenStyle = True Then
                sPath = GetFilePathForSummaries(giGarmentType) & "\Images\"
            Else
                sPath = udtImagePath.Temp
            End If

            If gbOpenStyle = True Then
                sImageName1 = sPath & udtStyle.StyleName & "_Front.png"
            Else
                sImageName1 = sPath & "Temp_Front.png"
            End If

            sCaption1 = "Front View"

            ' For garment type 9 or collection "PMB04" there is no back drawing, so only the front
            ' one is placed.
            If giGarmentType = 9 Or gsCollection = "PMB04" Then
                sImageName2 = ""
            Else
                If gbOpenStyle = True Then
                    sImageName2 = sPath & udtStyle.StyleName & "_Back.png"
                Else
                    sImageName2 = sPath & "Temp_Back.png"
                End If

                sCaption2 = "Back View"
            End If

            If giGarmentType = 9 Or gsCollection = "PMB04" Then
                ' Front drawing only: table width 4, a 340-pixel width cap and alignment 1, which
                ' gives a left-aligned table.
                PlaceImagesOneWithCaptionWORD(rtfCtrl, sImageName1, sCaption1, 4, 340, 1)
            Else
                ' Both drawings are placed. The two-picture method adds nothing if either file is
                ' missing.
                PlaceImagesTwoWithCaptionWORD(rtfCtrl, sImageName1, sImageName2, sCaption1, sCaption2)
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralErrorNoDialog(sMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the current front and back drawings to the temp folder under the fixed names that
    ''' LoadTechDrawings reads when gbOpenStyle is False.
    ''' </summary>
    Friend Sub SaveTempTechDrawings()
        Dim sImageName As String
        Dim nWidth As Long = 0
        Dim nHeight As Long = 0

        Dim sPath As String = udtImagePath.Temp
        Try

            sImageName = sPath & "Temp_Front.png"

            ' A file that FileInUse reports as busy is not rewritten, so any copy already on disk
            ' stays in place. A drawing object that is Nothing is also skipped.
            If Not FileInUse(sImageName) Then
                If Not gsDrawFrontCAD Is Nothing Then
                    gsDrawFrontCAD.SaveBitmap(sImageName, nWidth, nHeight)
                End If

            End If

            ' The same type 9 or "PMB04" test as LoadTechDrawings, so no back drawing is written
            ' for the cases where none is placed.
            If giGarmentType = 9 Or gsCollection = "PMB04" Then Exit Sub

            sImageName = sPath & "Temp_Back.png"

            If Not FileInUse(sImageName) Then
                If Not gsDrawBackCAD Is Nothing Then
                    gsDrawBackCAD.SaveBitmap(sImageName, nWidth, nHeight)
                End If
            End If

        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try

    End Sub
    ''' <summary>
    ''' Writes the drawings under the style's name in the Images folder. These are the files
    ''' LoadTechDrawings reads when gbOpenStyle is True.
    ''' </summary>
    Friend Sub SaveStyleTechDrawings()

        Dim sPath As String = GetFilePathForSummaries(giGarmentType) & "\Images\"
        Dim sImageName As String
        Dim nWidth As Long = 0
        Dim nHeight As Long = 0

        Try

            sImageName = sPath & udtStyle.StyleName & "_Front.png"

            If Not FileInUse(sImageName) Then
                If Not gsDrawFrontCAD Is Nothing Then
                    gsDrawFrontCAD.SaveBitmap(sImageName, nWidth, nHeight)
                End If

            End If

            ' Stops after the front drawing for the single-view cases, matching the one-picture
            ' layout used when placing them.
            If giGarmentType = 9 Or gsCollection = "PMB04" Then Exit Sub

            sImageName = sPath & udtStyle.StyleName & "_Back.png"

            If Not FileInUse(sImageName) Then
                If Not gsDrawBackCAD Is Nothing Then
                    gsDrawBackCAD.SaveBitmap(sImageName, nWidth, nHeight)
                End If
            End If
        Catch ex As Exception
            Dim sMethodName As String = MethodBase.GetCurrentMethod.Name
            GeneralError(sMethodName, ex)
        End Try


    End Sub

End Module
