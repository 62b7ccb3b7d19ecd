Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Office.Layout

Module modWordProcessor

    ''' <summary>
    ''' Shared by every routine in this module. Each append overwrites it with the range just added,
    ''' so it holds only the most recent one.
    ''' </summary>
    Dim range As DocumentRange = Nothing

    Friend Sub InsertLabelAndText(ByVal sLabel As String, ByVal sStyle As String, ByVal iAlign As Integer, ByVal iIndent As Integer, ByVal colColor As Color, ByVal sText As String)

        Try
            ' Add label to beginning of text variable
            sText = sLabel + sText

            ' Append text to doc and insert return before the main section content 
            doc.BeginUpdate()
            ' The range is captured from the text alone, before the line break is appended, so the
            ' styles below do not reach the break.
            range = doc.AppendText(sText)
            doc.AppendText(vbNewLine)
            doc.EndUpdate()

            ' Formatting is applied in a second update block, once the appended text is in place.
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetParagraphStyles(range, "ParStyle")
            SetCharacterStyles(range, sStyle)
            doc.EndUpdate()

            ' Set the label with the highlighting color.
            SetHighlightedText(sLabel, colColor)

        Catch ex As Exception
            ' Errors are reported through GeneralError with this method's name and are not
            ' rethrown, so callers go on building the document after a failed step.
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertTitle(ByVal sCharStyle As String, ByVal iAlign As Integer, ByVal iIndent As Integer, ByVal sTitle As String, ByVal sTitleText As String)

        Try
            ' Insert return with style
            doc.BeginUpdate()
            range = doc.AppendText(sTitle + sTitleText)
            doc.AppendText(vbLf)
            doc.AppendText(vbNewLine)
            doc.EndUpdate()

            ' Set label text alignment and indentation, text style, section title properties and bold text to all input text
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetCharacterStyles(range, sCharStyle)
            doc.EndUpdate()

            ' An empty title skips highlighting. The title and text are still styled as one range.
            If sTitle <> "" Then
                SetHighlightedText(sTitle, udtGuideText.cSectionTitleColor)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertHeader(ByVal sCharStyle As String, ByVal iAlign As Integer, ByVal iIndent As Integer, ByVal sTitle As String, ByVal sTitleText As String)

        Try
            ' Insert return with style
            doc.BeginUpdate()
            ' Two leading line feeds separate a header from the preceding content.
            ' InsertInfoHeader omits them.
            doc.AppendText(vbLf)
            doc.AppendText(vbLf)
            range = doc.AppendText(sTitle + sTitleText)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetCharacterStyles(range, sCharStyle)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub InsertInfoHeader(ByVal sCharStyle As String, ByVal iAlign As Integer, ByVal iIndent As Integer, ByVal sTitle As String, ByVal sTitleText As String)

        Try
            ' Insert return with style
            doc.BeginUpdate()
            range = doc.AppendText(sTitle + sTitleText)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetCharacterStyles(range, sCharStyle)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertSubHeader(ByVal sCharStyle As String, ByVal iAlign As Integer, ByVal iIndent As Integer, ByVal sTitle As String, ByVal sTitleText As String)

        Try
            ' Insert return with style
            doc.BeginUpdate()
            ' Same layout as InsertHeader: two line feeds before the text and one after.
            doc.AppendText(vbLf)
            doc.AppendText(vbLf)
            range = doc.AppendText(sTitle + sTitleText)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetCharacterStyles(range, sCharStyle)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertSectionDivider(ByVal iAlign As Integer, ByVal iIndent As Integer)
        Try
            ' Insert 2 returns with style
            doc.BeginUpdate()
            doc.AppendText(vbLf)
            range = doc.AppendText(udtGuideText.SectionDividerStyle)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetCharacterStyles(range, "SectionDivider")
            doc.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub InsertInfoSectionDivider(ByVal iAlign As Integer, ByVal iIndent As Integer)
        Try
            ' Insert 2 returns with style
            doc.BeginUpdate()
            doc.AppendText(vbLf)
            ' A fixed dash line is used here, whereas InsertSectionDivider takes its text from
            ' udtGuideText.SectionDividerStyle.
            range = doc.AppendText("---------------------------------")
            doc.AppendText(vbLf)
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, iAlign, iIndent)
            SetCharacterStyles(range, "SectionDivider")
            doc.EndUpdate()
        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub InsertSectionDividerTable()
        ' This sub contains code to create an inserted section divider table.

        Dim iRow As Integer
        Dim iCol As Integer
        Dim iRows As Integer
        Dim iCols As Integer
        Dim CurTable As Table
        Dim sStyleNum As String = udtGuideText.SectionDividerStyle
        Dim sStyleTitle As String = ""
        Dim NewCell As TableCell = Nothing ' Default

        iCols = 1

        Try
            Dim iTableCount = doc.Tables.Count

            Dim FirstTable As Table = doc.Tables.Create(doc.Range.End, 1, 1)

            ' The table is created 1 x 1. Appending a cell gives the row two cells, which is why
            ' iCols is 1.
            FirstTable.Rows(0).Cells.Append()
            ' iTableCount was read before Create, so this zero-based index points at the table
            ' just created at the document end.
            CurTable = doc.Tables(iTableCount)
            modWordTables.SetColumnWidth(CurTable, 4)

            AddTableCells(CurTable, iRows, "SectionDividerStyle", "SectionDividerStyle", sStyleNum, sStyleTitle)

            With CurTable
                .BeginUpdate()
                ' Both loop bounds are inclusive, so rows 0 to iRows and columns 0 to iCols are
                ' visited. With iCols = 1 that covers columns 0 and 1.
                For iRow = 0 To iRows
                    For iCol = 0 To iCols
                        NewCell = CType(CurTable.Rows(iRow).Cells(iCol), TableCell)

                        SetTableCells(NewCell, 0.3, Color.White)
                        ChangeCellLineStyle(NewCell, 0)
                    Next iCol
                Next iRow
                .EndUpdate()
            End With

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub InsertCopyright()
        ' This sub adds a copyright line to the end of the legal file.  

        Try
            ' Add a return and copyright line.
            doc.BeginUpdate()
            doc.AppendText(vbNewLine)
            range = doc.AppendText("Copyright: 1995-Present BrivoMex Software, Inc.  All Rights Reserved.")
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 1, 15)
            SetCharacterStyles(range, "FooterStyle")
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

    Friend Sub AppendParagraphText(ByVal sText As String)

        ' This sub appends a sentence or set of sentences to any part of the
        ' Legal file.  

        Try
            ' Append text to doc and insert return
            doc.BeginUpdate()
            range = doc.AppendText(sText)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            ' Set text alignment and indentation, text style, and bold text to all input text
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 4, 0)
            SetParagraphStyles(range, "ParStyle")
            SetCharacterStyles(range, "BodyStyle")
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub AppendParagraphTextBold(ByVal sText As String)

        ' This sub appends a sentence or set of sentences to any part of the
        ' Legal file.  

        Try
            ' Append text to doc and insert return
            doc.BeginUpdate()
            range = doc.AppendText(sText)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            ' Set text alignment and indentation, text style, and bold text to all input text
            doc.BeginUpdate()
            ' Differs from AppendParagraphText only in using BodyStyleBold.
            ParagraphAlignmentStyle(range, 4, 0)
            SetParagraphStyles(range, "ParStyle")
            SetCharacterStyles(range, "BodyStyleBold")
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub AppendLineFeedText(ByVal iNum As Integer)

        ' This sub is used to add or insert carriage return lines.

        Dim iIndex As Integer

        Try

            doc.BeginUpdate()
            ' An iNum of 0 or less appends nothing and leaves range as it was.
            For iIndex = 0 To iNum - 1
                range = doc.AppendText(vbCrLf)
            Next
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub AppendIndentedParagraphText(ByVal sText As String, ByVal bBold As Boolean)

        ' This sub appends a sentence or set of sentences to any part of the
        ' Legal file.  

        Try
            ' Append text to doc and insert return
            doc.BeginUpdate()
            range = doc.AppendText(sText)
            doc.AppendText(vbCrLf)
            doc.EndUpdate()

            ' Set text alignment and indentation, text style, and bold text to all input text
            doc.BeginUpdate()
            ' Same as AppendParagraphText except for the indent of 5 and the choice between the
            ' bold and regular body style.
            ParagraphAlignmentStyle(range, 4, 5)
            SetParagraphStyles(range, "ParStyle")
            If bBold = True Then
                SetCharacterStyles(range, "BodyStyleBold")
            Else
                SetCharacterStyles(range, "BodyStyle")
            End If
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub
    Friend Sub InsertHyperlink(ByVal sLinkText As String, ByVal sLink As String, ByVal sToolTipText As String, ByVal iAlignment As Integer, ByVal iIndent As Integer)

        ' This sub is used to insert text from a defined text string variable into the
        ' body of the doc.  

        Try
            ' Turn on the update property of the doc object to begin inserting text
            doc.BeginUpdate()

            ' Create hyperlink at the end of the document
            Dim hyperlinks = doc.Hyperlinks
            Dim hyperlinkCount As Integer = hyperlinks.Count

            Dim importantNotePosition As DocumentPosition = doc.Range.End
            doc.Hyperlinks.Create(doc.InsertText(importantNotePosition, sLinkText))
            ' hyperlinkCount was read before Create, so it is the index of the new hyperlink as
            ' long as that link is the last in the collection. The link text was just inserted at
            ' the document end, which is what this relies on.
            doc.Hyperlinks(hyperlinkCount).NavigateUri = sLink
            doc.Hyperlinks(hyperlinkCount).ToolTip = sToolTipText
            ' FindAll returns every whole-word match of the link text in the document. The last
            ' match is taken because the link text was just inserted at the end. With no match,
            ' the link still exists but gets no alignment or HyperlinkStyle.
            Dim Ranges = doc.FindAll(sLinkText, SearchOptions.WholeWord)
            If Ranges.Length > 0 Then
                ParagraphAlignmentStyle(Ranges(Ranges.Length - 1), iAlignment, iIndent)
                SetCharacterStyles(Ranges(Ranges.Length - 1), "HyperlinkStyle")
            End If
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertCoverTitle(ByVal sTitle As String, ByVal sTitleText As String)

        Try
            ' Insert text for title and insert return
            doc.BeginUpdate()
            range = doc.AppendText(sTitle + sTitleText)
            doc.AppendText(vbLf)
            doc.EndUpdate()

            ' Set label title properties.
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 2, 0)
            SetCharacterStyles(range, "CoverTitle")
            doc.EndUpdate()

            ' With an empty sTitleText the whole range is the title and keeps only CoverTitle.
            ' Otherwise the first sTitle.Length characters also get section title formatting.
            If sTitleText <> "" Then
                SetSectionTitleProperties(range, sTitle.Length)
            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertStepLabel(ByVal sText As String)

        Try
            ' Add blank line and insert text with return
            doc.BeginUpdate()
            ' One line break before and two after set the step label apart, while only the label
            ' text itself is in range.
            doc.AppendText(vbCrLf)
            range = doc.AppendText(sText)
            doc.AppendText(vbCrLf)
            doc.AppendText(vbCrLf)
            doc.EndUpdate()

            ' Set text alignment and indentation, text style, and bold text to all input text
            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 4, 25)
            SetCharacterStyles(range, "StepLabel")
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertTextWithLabel(ByVal sTitle As String, ByVal sText As String, ByVal iNumTabs As Integer)

        ' This sub inserts the label value of the current text item with the value of the current text value.
        ' These values are provided as input arguements.
        Try
            ' Insert text for title and text, then insert return
            doc.BeginUpdate()

            ' Inserts tabs between the title and the body text based on the inputted number of tabs.

            Select Case iNumTabs
                Case 1
                    range = doc.AppendText(sTitle + vbTab + sText)
                Case 2
                    range = doc.AppendText(sTitle + vbTab + vbTab + sText)
                Case 3
                    range = doc.AppendText(sTitle + vbTab + vbTab + vbTab + sText)
                Case 4
                    range = doc.AppendText(sTitle + vbTab + vbTab + vbTab + vbTab + sText)
                ' Any iNumTabs outside 1 to 4, including 0 or a negative value, appends only the
                ' title and an extra line break, and sText is not written. The title length then
                ' covers the whole range.
                Case Else
                    range = doc.AppendText(sTitle)
                    doc.AppendText(vbNewLine)
            End Select

            doc.AppendText(vbNewLine)

            doc.EndUpdate()

            ' Set text alignment and indentation, text style, and bold text to all input text
            doc.BeginUpdate()
            SetParagraphStyles(range, "ParStyle")
            SetCharacterStyles(range, "BodyStyle")
            doc.EndUpdate()

            ' Runs after the body style has been set, so the label formatting is the last one
            ' applied to the title characters.
            SetStepLabelProperties(range, sTitle.Length)

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    ''' <summary>
    ''' The range parameter hides the module-level range. It is passed ByVal, so reassigning it here
    ''' changes only the local copy.
    ''' </summary>
    Friend Sub SetStepLabelProperties(ByVal range As DocumentRange, ByVal iTitleLength As Integer)

        ' Used to set properties for all character activities.
        ' uses DevExpress file API Object Model

        Dim charPr As CharacterProperties

        Try
            ' Create CharacterProperties object and return formattings of the text at the start of beginning of the range
            doc.BeginUpdate()

            ' This allows the method to be executed for range values that are dependent on the inputted independent range value.
            ' For example: If the independent value is the beginning of the sentence/paragraph, the Range object is redefined as shown
            ' below, where the right hand side.Start value is the location of the start of the sentence/paragraph section to change the
            ' Range object to a smaller range in the text.

            range = doc.CreateRange(range.Start, iTitleLength)     ' For the start of a text section.

            ' Allow the paragraph to be accessed and modified.
            charPr = doc.BeginUpdateCharacters(range)

            charPr.FontSize = udtGuideText.StepLabelFontSize
            charPr.FontName = udtGuideText.sStepLabelFont
            charPr.ForeColor = udtGuideText.cStepLabelColor
            charPr.Bold = True

            doc.EndUpdateCharacters(charPr)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub SetSectionTitleProperties(ByVal range As DocumentRange, ByVal iTitleLength As Integer)

        ' Set section title character properties.
        ' uses DevExpress file API Object Model

        Dim charPr As CharacterProperties

        Try
            ' Create CharacterProperties object and return formattings of the text at the start of beginning of the range
            doc.BeginUpdate()
            range = doc.CreateRange(range.Start, iTitleLength)     ' For the start of a text section.

            ' Allow the paragraph to be accessed and modified.
            charPr = doc.BeginUpdateCharacters(range)

            charPr.FontSize = udtGuideText.SectionTitleFontSize
            charPr.FontName = udtGuideText.sSectionTitleFont
            charPr.ForeColor = udtGuideText.cSectionTitleColor
            charPr.Bold = True

            doc.EndUpdateCharacters(charPr)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub SetNoteProperties(ByVal range As DocumentRange, ByVal iTitleLength As Integer)

        ' Used to set properties for note text.
        ' uses DevExpress file API Object Model

        Dim charPr As CharacterProperties

        Try
            ' Create CharacterProperties object and return formattings of the text at the start of beginning of the range
            doc.BeginUpdate()

            range = doc.CreateRange(range.Start, iTitleLength)     ' For the start of a text section.

            ' Allow the paragraph to be accessed and modified.
            charPr = doc.BeginUpdateCharacters(range)

            charPr.FontName = udtGuideText.sBodyFont
            charPr.FontSize = udtGuideText.BodyFontSize
            ' Note labels are always red, unlike SetLabelProperties, which takes its colour from
            ' udtGuideText.
            charPr.ForeColor = Color.Red
            charPr.Bold = True

            doc.EndUpdateCharacters(charPr)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub SetLabelProperties(ByVal range As DocumentRange, ByVal iTitleLength As Integer)

        ' Used to set properties for all character activities.
        ' uses DevExpress file API Object Model

        Dim charPr As CharacterProperties

        Try
            ' Create CharacterProperties object and return formattings of the text at the start of beginning of the range
            doc.BeginUpdate()
            range = doc.CreateRange(range.Start, iTitleLength)     ' For the start of a text section.

            ' Allow the paragraph to be accessed and modified.
            charPr = doc.BeginUpdateCharacters(range)

            charPr.FontName = udtGuideText.sBodyFont
            charPr.FontSize = udtGuideText.BodyFontSize
            charPr.ForeColor = udtGuideText.cBulletColor
            charPr.Bold = True

            doc.EndUpdateCharacters(charPr)
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub AppendFooterText(ByVal sText As String)

        ' This sub appends a sentence or set of sentences to any part of the
        ' Legal file.

        Try
            ' Append text to doc and insert return and center text
            doc.BeginUpdate()
            range = doc.AppendText(sText)
            doc.AppendText(vbNewLine)
            doc.EndUpdate()

            doc.BeginUpdate()
            ParagraphAlignmentStyle(range, 2, 0)
            SetCharacterStyles(range, "BodyStyle")
            doc.EndUpdate()

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try

    End Sub

    Friend Sub InsertDivider()

        Try
            doc.BeginUpdate()
            doc.AppendText(vbNewLine)

            ' With dividers turned off, a blank line takes the divider's place so the vertical
            ' spacing stays the same. That blank range is left unstyled.
            If udtGuideText.IncludeSectionDividers = True Then
                range = doc.AppendText(udtGuideText.SectionDividerStyle)
                doc.AppendText(vbNewLine)
            Else
                range = doc.AppendText(vbNewLine)
            End If

            doc.AppendText(vbNewLine)
            doc.EndUpdate()

            If udtGuideText.IncludeSectionDividers = True Then

                doc.BeginUpdate()
                ParagraphAlignmentStyle(range, 2, 0)
                SetCharacterStyles(range, "SectionDivider")
                doc.EndUpdate()

            End If

        Catch ex As Exception
            Dim sProcName As String = System.Reflection.MethodBase.GetCurrentMethod().Name
            GeneralError(sProcName, ex)
        End Try
    End Sub

End Module
