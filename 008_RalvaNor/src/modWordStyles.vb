' Builds and applies the named paragraph and character styles of the rich-edit document held in
' doc, and fills the udtGuideText settings those styles are built from. SetWordCharacterStyles
' sets fonts, colors, sizes, margins and the divider strings. AddParagraphStyles and
' AddCharacterStyles then create each style only if its name is not yet in the document, so
' settings changed later do not reach styles that already exist. SetParagraphStyles,
' SetCharacterStyles, SetStepLabelProperties, ParagraphAlignmentStyle and SetHighlightedText
' format a range or found text between paired BeginUpdate and EndUpdate calls. AddCharacterStyles,
' SetCharacterStyles, SetHighlightedText, SetStepLabelProperties and ParagraphAlignmentStyle catch
' exceptions and hand them to GeneralError with their own method name; the other methods let
' exceptions reach the caller.
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Office.Utils
Imports System.Reflection
Module modWordStyles

    ''' <summary>
    ''' Module-level paragraph properties handle, written only by ParagraphAlignmentStyle;
    ''' SetParagraphStyles declares its own local pp that hides this one, so the two never share
    ''' state.
    ''' </summary>
    Dim pp As ParagraphProperties = Nothing

    ''' <summary>
    ''' Applies the paragraph style named by sStyle to every paragraph in Range. Only "ParStyle" is
    ''' recognised; any other name leaves ps as Nothing, and that Nothing is still assigned to the
    ''' range's style. If AddParagraphStyles has not run, the lookup finds no style and the same
    ''' happens. There is no Try here, so failures go to the caller.
    ''' </summary>
    Friend Sub SetParagraphStyles(ByVal Range As DocumentRange, ByVal sStyle As String)
        Dim sParaFormat = doc.ParagraphStyles.Item("ParStyle")
        Dim ps As ParagraphStyle = Nothing
        Select Case sStyle
            Case "ParStyle"
                ps = sParaFormat
        End Select
        ' BeginUpdateParagraphs returns the properties of the paragraphs covered by Range; the
        ' change only takes effect when EndUpdateParagraphs is called with that same object.
        Dim pp As ParagraphProperties = doc.BeginUpdateParagraphs(Range)
        pp.Style = ps
        doc.EndUpdateParagraphs(pp)

    End Sub

    ''' <summary>
    ''' Creates the "ParStyle" paragraph style once. If a style of that name is already in the
    ''' document it is left exactly as it is, so repeated calls add nothing and never change an
    ''' existing style's settings.
    ''' </summary>
    Friend Sub AddParagraphStyles()
        Dim cStyle = doc.ParagraphStyles.Item("ParStyle")
        If cStyle Is Nothing Then
            cStyle = doc.ParagraphStyles.CreateNew()
            cStyle.Name = "ParStyle"
            cStyle.Alignment = ParagraphAlignment.Left
            cStyle.LineSpacingType = ParagraphLineSpacing.Multiple
            ' With Multiple spacing, a multiplier of 1.25 makes each line a quarter taller than
            ' single spacing.
            cStyle.LineSpacingMultiplier = 1.25
            ' The style can only be found by name after Add; SetParagraphStyles looks it up by
            ' this exact name.
            doc.ParagraphStyles.Add(cStyle)
        End If
    End Sub

    ''' <summary>
    ''' Creates the 18 character styles that SetCharacterStyles selects from, each only when no
    ''' style of that name exists yet. All are children of the built-in "Default Paragraph Font" and
    ''' most take font, size and color from udtGuideText, so SetWordCharacterStyles must have filled
    ''' those fields first; a style created from unset fields keeps those values, because later
    ''' calls skip names already present.
    ''' </summary>
    Friend Sub AddCharacterStyles()
        ' All lookups happen before any creation, so each variable records whether its style
        ' existed when the method started.
        Dim cCharStyleTitle = doc.CharacterStyles.Item("SectionTitle")
        Dim cCharStyleStepLabel = doc.CharacterStyles.Item("StepLabel")
        Dim cCharStyleIndentedLabel = doc.CharacterStyles.Item("IndentedLabel")
        Dim cCharStyleBody = doc.CharacterStyles.Item("BodyStyle")
        Dim cCharStyleBodyBold = doc.CharacterStyles.Item("BodyStyleBold")
        Dim cCharStyleNote = doc.CharacterStyles.Item("NoteStyle")
        Dim cCharStyleBullet = doc.CharacterStyles.Item("BulletStyle")
        Dim cCharStyleHyperlink = doc.CharacterStyles.Item("HyperlinkStyle")
        Dim cCharStyleTableBody = doc.CharacterStyles.Item("TableBodyStyle")
        Dim cCharStyleFooter = doc.CharacterStyles.Item("FooterStyle")
        Dim cCharStyleImageCaption = doc.CharacterStyles.Item("ImageCaption")
        Dim cCharStyleH1 = doc.CharacterStyles.Item("H1Title")
        Dim cCharStyleH2 = doc.CharacterStyles.Item("H2Title")
        Dim cCharStyleH3 = doc.CharacterStyles.Item("H3Title")
        Dim cCharSectionDivider = doc.CharacterStyles.Item("SectionDividerStyle")
        Dim cCharTableDivider = doc.CharacterStyles.Item("TableCellDividerStyle")
        Dim cCharCoverTitle = doc.CharacterStyles.Item("CoverTitle")
        Dim cCharStyleImageDivider = doc.CharacterStyles.Item("ImageDividerStyle")

        ' One Try covers every creation: an exception part-way leaves the styles added so far in
        ' place and skips the rest, and a later call creates only the ones still missing.
        Try
            If cCharCoverTitle Is Nothing Then
                cCharCoverTitle = doc.CharacterStyles.CreateNew
                cCharCoverTitle.Name = "CoverTitle"
                cCharCoverTitle.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharCoverTitle.ForeColor = Color.Black
                cCharCoverTitle.FontName = udtGuideText.sSectionTitleFont
                ' One point larger than the section title, e.g. 14 + 1 = 15 with the defaults from
                ' SetWordCharacterStyles, and always black rather than the section title color.
                cCharCoverTitle.FontSize = udtGuideText.SectionTitleFontSize + 1
                cCharCoverTitle.Bold = True
                doc.CharacterStyles.Add(cCharCoverTitle)
            End If
            If cCharStyleTitle Is Nothing Then
                cCharStyleTitle = doc.CharacterStyles.CreateNew
                cCharStyleTitle.Name = "SectionTitle"
                cCharStyleTitle.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleTitle.ForeColor = udtGuideText.cSectionTitleColor
                cCharStyleTitle.FontName = udtGuideText.sSectionTitleFont
                cCharStyleTitle.FontSize = udtGuideText.SectionTitleFontSize
                cCharStyleTitle.Bold = True
                doc.CharacterStyles.Add(cCharStyleTitle)
            End If
            ' H1, H2 and H3 use fixed sizes of 12, 11.5 and 11.25 and fixed colors instead of
            ' udtGuideText values; only their font follows the section title font.
            If cCharStyleH1 Is Nothing Then
                cCharStyleH1 = doc.CharacterStyles.CreateNew
                cCharStyleH1.Name = "H1Title"
                cCharStyleH1.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleH1.ForeColor = Color.RoyalBlue
                cCharStyleH1.FontName = udtGuideText.sSectionTitleFont
                cCharStyleH1.FontSize = 12
                cCharStyleH1.Bold = True
                doc.CharacterStyles.Add(cCharStyleH1)
            End If
            If cCharStyleH2 Is Nothing Then
                cCharStyleH2 = doc.CharacterStyles.CreateNew
                cCharStyleH2.Name = "H2Title"
                cCharStyleH2.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleH2.ForeColor = Color.DarkMagenta
                cCharStyleH2.FontName = udtGuideText.sSectionTitleFont
                cCharStyleH2.FontSize = 11.5
                cCharStyleH2.Bold = True
                doc.CharacterStyles.Add(cCharStyleH2)
            End If
            If cCharStyleH3 Is Nothing Then
                cCharStyleH3 = doc.CharacterStyles.CreateNew
                cCharStyleH3.Name = "H3Title"
                cCharStyleH3.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleH3.ForeColor = Color.DarkOliveGreen
                cCharStyleH3.FontName = udtGuideText.sSectionTitleFont
                cCharStyleH3.FontSize = 11.25
                cCharStyleH3.Bold = True
                doc.CharacterStyles.Add(cCharStyleH3)
            End If

            ' StepLabel and IndentedLabel get identical settings and differ only in name, so
            ' callers can mark the two kinds of text separately while they look the same.
            If cCharStyleStepLabel Is Nothing Then
                cCharStyleStepLabel = doc.CharacterStyles.CreateNew
                cCharStyleStepLabel.Name = "StepLabel"
                cCharStyleStepLabel.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleStepLabel.ForeColor = udtGuideText.cStepLabelColor
                cCharStyleStepLabel.FontName = udtGuideText.sBodyFont
                cCharStyleStepLabel.FontSize = udtGuideText.StepLabelFontSize
                cCharStyleStepLabel.Bold = True
                doc.CharacterStyles.Add(cCharStyleStepLabel)
            End If
            If cCharStyleIndentedLabel Is Nothing Then
                cCharStyleIndentedLabel = doc.CharacterStyles.CreateNew
                cCharStyleIndentedLabel.Name = "IndentedLabel"
                cCharStyleIndentedLabel.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleIndentedLabel.ForeColor = udtGuideText.cStepLabelColor
                cCharStyleIndentedLabel.FontName = udtGuideText.sBodyFont
                cCharStyleIndentedLabel.FontSize = udtGuideText.StepLabelFontSize
                cCharStyleIndentedLabel.Bold = True
                doc.CharacterStyles.Add(cCharStyleIndentedLabel)
            End If

            If cCharStyleImageCaption Is Nothing Then
                cCharStyleImageCaption = doc.CharacterStyles.CreateNew
                cCharStyleImageCaption.Name = "ImageCaption"
                cCharStyleImageCaption.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleImageCaption.ForeColor = Color.Black
                cCharStyleImageCaption.FontName = udtGuideText.sBodyFont
                ' Caption text is two points above body text, e.g. 10 + 2 = 12 with the defaults,
                ' and black regardless of cBodyColor.
                cCharStyleImageCaption.FontSize = udtGuideText.BodyFontSize + 2
                cCharStyleImageCaption.Bold = True
                ' Spacing is set only on ImageCaption, BodyStyle, TableBodyStyle and FooterStyle;
                ' the other styles keep what they inherit.
                cCharStyleImageCaption.Spacing = 2
                doc.CharacterStyles.Add(cCharStyleImageCaption)
            End If

            If cCharStyleBody Is Nothing Then
                cCharStyleBody = doc.CharacterStyles.CreateNew
                cCharStyleBody.Name = "BodyStyle"
                cCharStyleBody.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleBody.ForeColor = udtGuideText.cBodyColor
                cCharStyleBody.FontName = udtGuideText.sBodyFont
                cCharStyleBody.FontSize = udtGuideText.BodyFontSize
                cCharStyleBody.Bold = False
                cCharStyleBody.Spacing = 2
                doc.CharacterStyles.Add(cCharStyleBody)
            End If
            If cCharStyleTableBody Is Nothing Then
                cCharStyleTableBody = doc.CharacterStyles.CreateNew
                cCharStyleTableBody.Name = "TableBodyStyle"
                cCharStyleTableBody.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleTableBody.ForeColor = udtGuideText.cTableBodyColor
                cCharStyleTableBody.FontName = udtGuideText.sBodyFont
                cCharStyleTableBody.FontSize = udtGuideText.TableBodyFontSize
                cCharStyleTableBody.Bold = False
                cCharStyleTableBody.Spacing = 2
                doc.CharacterStyles.Add(cCharStyleTableBody)
            End If

            ' Same color, font and size as BodyStyle, but bold and without the extra Spacing.
            If cCharStyleBodyBold Is Nothing Then
                cCharStyleBodyBold = doc.CharacterStyles.CreateNew
                cCharStyleBodyBold.Name = "BodyStyleBold"
                cCharStyleBodyBold.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleBodyBold.ForeColor = udtGuideText.cBodyColor
                cCharStyleBodyBold.FontName = udtGuideText.sBodyFont
                cCharStyleBodyBold.FontSize = udtGuideText.BodyFontSize
                cCharStyleBodyBold.Bold = True
                doc.CharacterStyles.Add(cCharStyleBodyBold)
            End If
            ' Footer ignores the body color and size: fixed 8 point gray bold, with only the font
            ' taken from sBodyFont.
            If cCharStyleFooter Is Nothing Then
                cCharStyleFooter = doc.CharacterStyles.CreateNew
                cCharStyleFooter.Name = "FooterStyle"
                cCharStyleFooter.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleFooter.ForeColor = Color.Gray
                cCharStyleFooter.FontName = udtGuideText.sBodyFont
                cCharStyleFooter.FontSize = 8
                cCharStyleFooter.Bold = True
                cCharStyleFooter.Spacing = 2
                doc.CharacterStyles.Add(cCharStyleFooter)
            End If

            ' SectionDividerStyle and ImageDividerStyle below get identical settings, both from
            ' the section divider color and size.
            If cCharSectionDivider Is Nothing Then
                cCharSectionDivider = doc.CharacterStyles.CreateNew
                cCharSectionDivider.Name = "SectionDividerStyle"
                cCharSectionDivider.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharSectionDivider.ForeColor = udtGuideText.cSectionDividerColor
                cCharSectionDivider.FontName = udtGuideText.sBodyFont
                cCharSectionDivider.FontSize = udtGuideText.SectionDividerFontSize
                cCharSectionDivider.Bold = True
                doc.CharacterStyles.Add(cCharSectionDivider)
            End If
            ' NoteStyle matches BodyStyle in color, font, size and weight, but sets no Spacing.
            If cCharStyleNote Is Nothing Then
                cCharStyleNote = doc.CharacterStyles.CreateNew
                cCharStyleNote.Name = "NoteStyle"
                cCharStyleNote.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleNote.ForeColor = udtGuideText.cBodyColor
                cCharStyleNote.FontName = udtGuideText.sBodyFont
                cCharStyleNote.FontSize = udtGuideText.BodyFontSize
                cCharStyleNote.Bold = False
                doc.CharacterStyles.Add(cCharStyleNote)
            End If


            If cCharStyleHyperlink Is Nothing Then
                cCharStyleHyperlink = doc.CharacterStyles.CreateNew
                cCharStyleHyperlink.Name = "HyperlinkStyle"
                cCharStyleHyperlink.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleHyperlink.ForeColor = Color.DarkGreen
                cCharStyleHyperlink.FontName = udtGuideText.sBodyFont
                ' One point above body text, e.g. 11 with the default body size of 10.
                cCharStyleHyperlink.FontSize = udtGuideText.BodyFontSize + 1
                cCharStyleHyperlink.Bold = True
                doc.CharacterStyles.Add(cCharStyleHyperlink)
            End If
            If cCharStyleBullet Is Nothing Then
                cCharStyleBullet = doc.CharacterStyles.CreateNew
                cCharStyleBullet.Name = "BulletStyle"
                cCharStyleBullet.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleBullet.ForeColor = udtGuideText.cBulletColor
                cCharStyleBullet.FontName = udtGuideText.sBodyFont
                cCharStyleBullet.FontSize = udtGuideText.BulletFontSize
                cCharStyleBullet.Bold = False
                doc.CharacterStyles.Add(cCharStyleBullet)
            End If

            If cCharTableDivider Is Nothing Then
                cCharTableDivider = doc.CharacterStyles.CreateNew
                cCharTableDivider.Name = "TableCellDividerStyle"
                cCharTableDivider.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                ' White, 12 point and bold, all fixed rather than taken from udtGuideText; only
                ' the font follows sBodyFont.
                cCharTableDivider.ForeColor = Color.White
                cCharTableDivider.FontName = udtGuideText.sBodyFont
                cCharTableDivider.FontSize = 12
                cCharTableDivider.Bold = True
                doc.CharacterStyles.Add(cCharTableDivider)
            End If
            If cCharStyleImageDivider Is Nothing Then
                cCharStyleImageDivider = doc.CharacterStyles.CreateNew
                cCharStyleImageDivider.Name = "ImageDividerStyle"
                cCharStyleImageDivider.Parent = doc.CharacterStyles.Item("Default Paragraph Font")
                cCharStyleImageDivider.ForeColor = udtGuideText.cSectionDividerColor
                cCharStyleImageDivider.FontName = udtGuideText.sBodyFont
                cCharStyleImageDivider.FontSize = udtGuideText.SectionDividerFontSize
                cCharStyleImageDivider.Bold = True
                doc.CharacterStyles.Add(cCharStyleImageDivider)
            End If


        Catch ex As Exception
            ' The name passed to GeneralError is read by reflection, so the report names whichever
            ' method actually failed.
            Dim sMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try



    End Sub

    ''' <summary>
    ''' Applies the character style named by sStyle to Range. Both "SectionDivider" and
    ''' "SectionDividerStyle" select the section divider style, while the image divider style is
    ''' selected only by "ImageDivider". An unmatched name leaves sCharacterFormat as Nothing, and
    ''' that Nothing is still assigned to the range.
    ''' </summary>
    Friend Sub SetCharacterStyles(ByVal Range As DocumentRange, ByVal sStyle As String)
        Dim sCharacterFormat As CharacterStyle = Nothing

        ' Styles are looked up by name on every call, so the result reflects whatever
        ' AddCharacterStyles has created by then; a style not yet created comes back as Nothing.
        Dim cCharStyleTitle = doc.CharacterStyles.Item("SectionTitle")
        Dim cCharStyleStepLabel = doc.CharacterStyles.Item("StepLabel")
        Dim cCharStyleIndentedLabel = doc.CharacterStyles.Item("IndentedLabel")
        Dim cCharStyleBody = doc.CharacterStyles.Item("BodyStyle")
        Dim cCharStyleBodyBold = doc.CharacterStyles.Item("BodyStyleBold")
        Dim cCharStyleNote = doc.CharacterStyles.Item("NoteStyle")
        Dim cCharStyleBullet = doc.CharacterStyles.Item("BulletStyle")
        Dim cCharStyleHyperlink = doc.CharacterStyles.Item("HyperlinkStyle")
        Dim cCharStyleTableBody = doc.CharacterStyles.Item("TableBodyStyle")
        Dim cCharStyleFooter = doc.CharacterStyles.Item("FooterStyle")
        Dim cCharStyleImageCaption = doc.CharacterStyles.Item("ImageCaption")
        Dim cCharStyleH1 = doc.CharacterStyles.Item("H1Title")
        Dim cCharStyleH2 = doc.CharacterStyles.Item("H2Title")
        Dim cCharStyleH3 = doc.CharacterStyles.Item("H3Title")

        Dim cCharStyleSectionDivider = doc.CharacterStyles.Item("SectionDividerStyle")
        Dim cCharStyleTableCell = doc.CharacterStyles.Item("TableCellDividerStyle")
        Dim cCharCoverTitle = doc.CharacterStyles.Item("CoverTitle")
        Dim cCharStyleImageDivider = doc.CharacterStyles.Item("ImageDividerStyle")

        Try
            Dim cha As CharacterProperties
            Select Case sStyle
                Case "CoverTitle"
                    sCharacterFormat = cCharCoverTitle
                Case "SectionTitle"
                    sCharacterFormat = cCharStyleTitle
                Case "BodyStyleBold"
                    sCharacterFormat = cCharStyleBodyBold
                Case "H1Title"
                    sCharacterFormat = cCharStyleH1
                Case "H2Title"
                    sCharacterFormat = cCharStyleH2
                Case "H3Title"
                    sCharacterFormat = cCharStyleH3
                Case "SectionDividerStyle"
                    sCharacterFormat = cCharStyleSectionDivider
                Case "StepLabel"
                    sCharacterFormat = cCharStyleStepLabel
                Case "IndentedLabel"
                    sCharacterFormat = cCharStyleIndentedLabel
                Case "BodyStyle"
                    sCharacterFormat = cCharStyleBody
                Case "ImageCaption"
                    sCharacterFormat = cCharStyleImageCaption
                Case "FooterStyle"
                    sCharacterFormat = cCharStyleFooter
                Case "TableBodyStyle"
                    sCharacterFormat = cCharStyleTableBody
                Case "BulletStyle"
                    sCharacterFormat = cCharStyleBullet
                Case "NoteStyle"
                    sCharacterFormat = cCharStyleNote
                Case "HyperlinkStyle"
                    sCharacterFormat = cCharStyleHyperlink
                Case "SectionDivider"
                    sCharacterFormat = cCharStyleSectionDivider
                Case "TableCellDividerStyle"
                    sCharacterFormat = cCharStyleTableCell
                Case "ImageDivider"
                    sCharacterFormat = cCharStyleImageDivider
            End Select
            ' The style is committed only when EndUpdateCharacters receives the same object that
            ' BeginUpdateCharacters returned.
            cha = doc.BeginUpdateCharacters(Range)
            cha.Style = sCharacterFormat
            doc.EndUpdateCharacters(cha)
        Catch ex As Exception
            Dim sMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Recolors and bolds one occurrence of sFormattedText: FindAll returns every whole-word match,
    ''' and only the last element of that array is changed. E.g. with three matches the array has
    ''' length 3 and index 2 is formatted, while the other two keep their formatting. With no match,
    ''' nothing changes.
    ''' </summary>
    Friend Sub SetHighlightedText(ByVal sFormattedText As String, ByVal sColor As Color)
        Try
            Dim foundRanges() = doc.FindAll(sFormattedText, SearchOptions.WholeWord)
            If foundRanges.Length > 0 Then
                Dim cCha = doc.BeginUpdateCharacters(foundRanges(foundRanges.Length - 1))
                cCha.ForeColor = sColor
                cCha.Bold = True
                doc.EndUpdateCharacters(cCha)
            End If
        Catch ex As Exception
            Dim sMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Formats iTitleLength positions starting at range.Start as a step label, using direct
    ''' formatting from udtGuideText rather than the StepLabel style; it uses sStepLabelFont,
    ''' whereas the StepLabel style uses sBodyFont. E.g. a range starting at position 40 with
    ''' iTitleLength 8 formats positions 40 to 47, and the original end of range is ignored.
    ''' </summary>
    Friend Sub SetStepLabelProperties(ByVal range As DocumentRange, ByVal iTitleLength As Integer)
        Try

            ' BeginUpdate and EndUpdate group the character change into one update of the
            ' document.
            doc.BeginUpdate()
            Dim s As DocumentPosition = range.Start
            ' The ByVal parameter is replaced by a new range of length iTitleLength from the same
            ' start; the caller's variable still refers to its own range.
            range = doc.CreateRange(s, iTitleLength)
            Dim cCha2 = doc.BeginUpdateCharacters(range)
            cCha2.FontSize = udtGuideText.StepLabelFontSize
            cCha2.FontName = udtGuideText.sStepLabelFont
            cCha2.ForeColor = udtGuideText.cStepLabelColor
            cCha2.Bold = True
            doc.EndUpdateCharacters(cCha2)
            doc.EndUpdate()
        Catch ex As Exception
            Dim sMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Sets alignment and left indent for the paragraphs in Range from two integer codes. iAligment
    ''' 3 is center, 2 is right, 4 is justify and any other value is left. iIndent 25, 5 and 75 mean
    ''' 0.25, 0.5 and 0.75 inch. Any other indent value resets the indent to 0 under justify and
    ''' leaves it unchanged under left. Center and right never change the indent.
    ''' </summary>
    Friend Sub ParagraphAlignmentStyle(ByVal Range As DocumentRange, ByVal iAligment As Integer, ByVal iIndent As Integer)
        Try
            ' Stores the properties in the module-level pp rather than a local; each call replaces
            ' it.
            pp = doc.BeginUpdateParagraphs(Range)
            Select Case iAligment
                Case 3
                    pp.Alignment = ParagraphAlignment.Center

                Case 2
                    pp.Alignment = ParagraphAlignment.Right

                Case 4
                    pp.Alignment = ParagraphAlignment.Justify
                    Select Case iIndent
                        Case 25
                            ' InchesToDocumentsF converts inches into the document's own units,
                            ' here 0.25 inch.
                            pp.LeftIndent = Units.InchesToDocumentsF(0.25)
                        Case 5
                            pp.LeftIndent = Units.InchesToDocumentsF(0.5)
                        Case 75
                            pp.LeftIndent = Units.InchesToDocumentsF(0.75)
                        Case Else
                            pp.LeftIndent = Units.InchesToDocumentsF(0)
                    End Select
                Case Else
                    pp.Alignment = ParagraphAlignment.Left
                    Select Case iIndent
                        Case 5
                            pp.LeftIndent = Units.InchesToDocumentsF(0.5)
                        Case 25
                            pp.LeftIndent = Units.InchesToDocumentsF(0.25)
                        Case 75
                            pp.LeftIndent = Units.InchesToDocumentsF(0.75)
                    End Select
            End Select
            doc.EndUpdateParagraphs(pp)
        Catch ex As Exception
            Dim sMethod As String = MethodBase.GetCurrentMethod().Name
            GeneralError(sMethod, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Turns the numeric iSectionDividerStyle (0 to 10) into the text line stored in
    ''' SectionDividerStyle; any other number leaves the previous string in place. The strings
    ''' differ in length, so the dividers are not all the same width.
    ''' </summary>
    Friend Sub SetSectionDividerStyles()
        Select Case udtGuideText.iSectionDividerStyle
            Case 0
                udtGuideText.SectionDividerStyle =
                    "____________________________________"
            Case 1
                udtGuideText.SectionDividerStyle =
                    "-----------------------------------"
            Case 2
                udtGuideText.SectionDividerStyle =
                    "=============================="
            Case 3
                udtGuideText.SectionDividerStyle =
                    "+++++++++++++++++++++++++++++++++++++++++++++"
            Case 4
                udtGuideText.SectionDividerStyle =
                    "*********************************************"
            Case 5
                udtGuideText.SectionDividerStyle =
                    "~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~"
            Case 6
                udtGuideText.SectionDividerStyle =
                    "^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^^"
            Case 7
                udtGuideText.SectionDividerStyle =
                    "...................................................."
            Case 8
                udtGuideText.SectionDividerStyle =
                    "--.--.--.--.--.--.--.--.--.--.--.--.--.--.--.--"
            Case 9
                udtGuideText.SectionDividerStyle =
                    "--- --- --- --- --- --- --- --- --- --- --- --- --- --- ---"
            Case 10
                udtGuideText.SectionDividerStyle =
                    "<><><><><><><><><><><><><><><><><>"
        End Select
    End Sub

    ''' <summary>
    ''' Fills udtGuideText with the default margins, fonts, colors and sizes that AddCharacterStyles
    ''' reads, so it must run before that method for the styles to get these values.
    ''' </summary>
    Friend Sub SetWordCharacterStyles()
        Dim sFont As String = "Verdana"
        Dim sFont2 As String = "Lucida Sans"

        ' iUnits 1 selects margins of 13, 13, 13 and 19; any other value selects 0.75 on all four
        ' sides. The numbers are stored as given, with no conversion here.
        If udtGlobal.iUnits = 1 Then
            udtGuideText.marginLeft = 13
            udtGuideText.marginRight = 13
            udtGuideText.marginTop = 13
            udtGuideText.marginBottom = 19
        Else
            udtGuideText.marginLeft = 0.75
            udtGuideText.marginRight = 0.75
            udtGuideText.marginTop = 0.75
            udtGuideText.marginBottom = 0.75
        End If


        udtGuideText.IncludeImageDividers = True
        udtGuideText.IncludeSectionDividers = True

        ' Index 2 picks the "=" line in SetSectionDividerStyles.
        udtGuideText.iSectionDividerStyle = 2   '=
        udtGuideText.cSectionDividerColor = Color.DarkGoldenrod
        udtGuideText.SectionDividerFontSize = 12

        udtGuideText.cSectionTitleColor = Color.SaddleBrown
        udtGuideText.sSectionTitleFont = sFont2
        udtGuideText.SectionTitleFontSize = 14

        udtGuideText.cStepLabelColor = Color.Black
        udtGuideText.sStepLabelFont = sFont
        udtGuideText.StepLabelFontSize = 10

        udtGuideText.cBodyColor = Color.Black
        udtGuideText.sBodyFont = sFont
        udtGuideText.BodyFontSize = 10

        udtGuideText.cTableBodyColor = Color.Black
        udtGuideText.sTableBodyFont = sFont
        udtGuideText.TableBodyFontSize = 10

        udtGuideText.cBulletColor = Color.DodgerBlue
        udtGuideText.sBulletFont = sFont
        udtGuideText.BulletFontSize = 12
        ' 183 falls into GetBulletIndex's Case Else, which also returns 183, so the default bullet
        ' is the dot.
        udtGuideText.BulletSymbol = 183
        ' Must run before the next line, which copies the section divider string just built into
        ' ImageDividerStyle, so both dividers use the same text.
        SetSectionDividerStyles()
        udtGuideText.ImageDividerStyle = modWordGlobals.udtGuideText.SectionDividerStyle
    End Sub

    ''' <summary>
    ''' Maps BulletSymbol to the character code of the bullet glyph. Codes 1 to 6 select the listed
    ''' symbols; every other value, including the default 183 set by SetWordCharacterStyles, returns
    ''' 183, so a raw 183 and an unknown index both give the dot.
    ''' </summary>
    Friend Function GetBulletIndex() As Integer
        Select Case udtGuideText.BulletSymbol
            Case 1  'o
                Return 111
            Case 2  '~
                Return 126
            Case 3  '>
                Return 62
            Case 4  '*
                Return 42
            Case 5  '+
                Return 43
            Case 6
                Return 187  '>>
            Case Else
                Return 183  'dot
        End Select

    End Function
End Module
