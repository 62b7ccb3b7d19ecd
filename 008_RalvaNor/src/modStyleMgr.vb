' Builds the Style Manager chapter of the help content by appending headings, text rows, notes,
' bullet and numbered lists and screenshots to a caller-supplied sBodyText string. Each Friend sub
' covers one topic or lesson and passes the same string through a fixed series of helper calls, so
' the order of the calls is the order of the output. All subs share two module fields: sImageName
' is reassigned before every image is placed, and sImagePath is fixed from gsSystemPath when the
' module's fields are first initialized. The global gbPrintDoc switches between print and
' on-screen layouts: it decides the chapter heading, a cross-reference block in the projects part,
' and whether a closing divider follows each topic's last image.
Option Compare Binary
Option Explicit On
Option Strict On

Imports MsgBox = DevExpress.XtraEditors.XtraMessageBox

Module modStyleMgr
    ''' <summary>
    ''' Holds the full path of the next screenshot. Every sub assigns it just before each
    ''' PlaceArticleImageBelow call, so its value matters only between those two lines and carries
    ''' nothing from one topic to the next.
    ''' </summary>
    Dim sImageName As String
    ''' <summary>
    ''' Evaluated once, when the module's shared fields are first initialized, so gsSystemPath must
    ''' already hold the intended base folder by then, and a later change to gsSystemPath is not
    ''' seen here. The trailing backslash lets each sub append a relative path: gsSystemPath &amp;
    ''' "\Help\Images\" &amp; "StyleMgr\StyleSheet.png" gives
    ''' gsSystemPath\Help\Images\StyleMgr\StyleSheet.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"

    ''' <summary>
    ''' Passed as the span argument to every bullet and numbered list row opened in this module, so
    ''' changing this one value changes all of them together.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Opens the chapter. In print mode it first writes the Chapter 5 H1; on screen the text starts
    ''' directly with the introduction row. Then comes one bullet per Home-screen link and the
    ''' Home-screen screenshot, with no divider after the image in either mode.
    ''' </summary>
    Friend Sub StyleManager(ByRef sBodyText As String) 'LFL8 print
        If gbPrintDoc Then
            Call InsertHelpH1("Chapter 5: Style Manager", sBodyText)
        End If

        Call InsertHelpRow("The Cameo Home screen provides links to all Style Manager functions.  To access a desired feature, simply click on it on the Home screen.", sBodyText)
        ' Bullet rows are bracketed: CreateBulletListRowHTML opens the row, the items are
        ' appended, and EndBulletListRowHTML closes it before any image or text row follows. The
        ' same pairing holds for every list in this module.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is called again for every item rather than once per list. Item text is raw
        ' HTML, so the span and strong tags go into sBodyText as markup; the doubled quotes are VB
        ' string escapes and come out as single quotes.
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Style Sheets:</strong></span> launches the Create/Edit Style Sheet screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Pattern Sheets:</strong></span> launches the Create/Edit Pattern Sheet screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Materials and Vendors:</strong></span> launches the Create/Edit Materials and Vendors screen.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "<span class=""txt-med txt-dkgray""><strong>Specification Sheets:</strong></span> launches the Create/Edit Specification, Sewing Specification, and Costing screens.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "stylemgr\stylemgrhome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Manager")
    End Sub

    ''' <summary>
    ''' Style Sheets topic: introduction rows, the field list, then H3 sections for schedules,
    ''' patterns, images, color palettes and the spreadsheet overview, each followed by its
    ''' screenshots. Every screenshot is followed by a divider except the last one, whose divider is
    ''' written only in print mode.
    ''' </summary>
    Friend Sub SMStyleSheets(ByRef sBodyText As String)
        Call InsertHelpH2("Style Sheets", sBodyText)

        Call InsertHelpRow("In Cameo, styles are described and tracked via a Style Sheet.", sBodyText) 'LFL8
        Call InsertHelpRow("Style Sheets are used to create and track styles throughout the Cameo system. Style sheets are REQUIRED for Made to Fit, Grading, and Marker Layout.", sBodyText)
        Call InsertHelpRow("Style Sheets must be created first before Pattern Sheets and Spec Sheets can be created and before Made to Fit, Grading, and Marker Layout can be used.", sBodyText)

        Call InsertHelpRow("The following information can be entered and tracked.", sBodyText)
        Call InsertHelpRow("Asterisks denote required fields.", sBodyText)

        ' The asterisk that marks a required field is plain text inside each item string, matching
        ' the row just above that explains it.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Style Number*", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Style Name", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Body Type*", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Garment Type*", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Season*", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Date Created", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Description", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Color Palette", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "StyleMgr\StyleSheetHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheets on Home Screen")
        ' Image-then-divider is the repeating unit for consecutive screenshots in every topic.
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleMgr\StyleSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Style Sheet")
        Call InsertHelpImageDivider(sBodyText)

        ' The twelve bullets are the default milestone names that the row above mentions, entered
        ' as literal strings.
        Call InsertHelpH3("Style Schedules", sBodyText)
        Call InsertHelpRow("Relevant target dates can be tracked for each style.  Date tracking is NOT required for Cameo to function correctly. Both target dates for completion of key processes and the actual completion dates can be tracked as well as the personnel responsible for each milestone.  Milestone names can also be edited as desired.", sBodyText) 'LFL7
        Call InsertHelpRow("The following default key target dates can be tracked in the Style Manager:", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Style Initiated", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Materials", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Sample Garments", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Sample Markers", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Costing", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Grading", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Production Markers", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Garment and Sewing Specifications", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Cutting", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Production", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor(), "Ship Date", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "StyleMgr\StyleSheetSchedules.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Schedules")
        Call InsertHelpImageDivider(sBodyText)


        Call InsertHelpH3("Patterns", sBodyText)
        Call InsertHelpRow("If a pattern sheet has been created for the style, you can view the patterns on the Patterns tab.", sBodyText)

        ' The same StyleSheetPatterns.png screenshot is shown again at the end of SMPatternSheets
        ' under a different caption.
        sImageName = sImagePath & "StyleMgr\StyleSheetPatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Images", sBodyText) 'LFL6
        ' H4 under the Images H3, so the levels step down from H2 topic to H3 section to H4
        ' subsection.
        Call InsertHelpH4("Style Sketches and Technical Drawings", sBodyText)
        Call InsertHelpRow("Style sketches, fashion illustrations, and technical drawing can be attached to a style sheet to create marketing publications.  Formats for images include bitmaps, jpegs, and png files.", sBodyText) 'LFL7

        sImageName = sImagePath & "StyleMgr\StyleSheetImages.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sketches and Technical Drawings")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH3("Color Palettes", sBodyText)
        Call InsertHelpRow("Color palettes can be created for any style and displayed on the style sheet.  Color palette are saved separately from the Style Sheet.  If a Style Sheet is deleted, the Color Palette will still exist and may be chosen for another Style Sheet.  Color palettes can be saved with the style sheet and included in marketing publications.", sBodyText) 'LFL7

        ' Two screenshots in a row, Colors.png then ColorPalettes.png, each followed by its own
        ' divider.
        sImageName = sImagePath & "StyleMgr\Colors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Colors")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleMgr\ColorPalettes.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Color Palettes")
        Call InsertHelpImageDivider(sBodyText)


        ' This Overview is an H3 section inside the Style Sheets topic, not a chapter heading.
        Call InsertHelpH3("Overview", sBodyText)
        Call InsertHelpRow("Overview provides a spreadsheet view of all styles in the program.", sBodyText) 'LFL5

        sImageName = sImagePath & "StyleMgr\StyleSheetOverview.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheets Overview") 'LFL7
        ' The closing divider appears only in print mode. On screen the topic ends at its final
        ' image, while printed topics get a separator before whatever the caller adds next.
        If gbPrintDoc Then
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Pattern Sheets topic: three prose rows, then three notes covering prerequisites and the rule
    ''' against adding or deleting patterns, then four screenshots. The second screenshot comes from
    ''' the learning\sm folder that the projects also use.
    ''' </summary>
    Friend Sub SMPatternSheets(ByRef sBodyText As String)
        Call InsertHelpH2("Pattern Sheets", sBodyText)
        Call InsertHelpRow("The Style Manager provides a mechanism for setting up pattern information. In Style Manager you can create a Pattern Sheet, edit a Pattern Sheet, copy a Pattern Sheet, and delete a Pattern Sheet.", sBodyText)
        Call InsertHelpRow("The Pattern Sheet identifies the number of patterns in the style, the name of each pattern, the type of each pattern, the number and location of any darts on the pattern, and the side of the body the pattern fits.", sBodyText)
        Call InsertHelpRow("Once a pattern sheet has been created and saved for the style, you can view the patterns and pattern details by opening the Style Sheet and clicking on the Patterns tab on the Create/Edit Styles screen.", sBodyText)
        ' Notes go through InsertHelpNoteHTML instead of InsertHelpRow, and their text can carry
        ' inline HTML, such as the strong tag in the third note.
        Call InsertHelpNoteHTML("Creating a Pattern Sheet is required for Made to Fit, Grading, and Marker Layout to function.", sBodyText)
        Call InsertHelpNoteHTML("A Style Sheet must first be created in the Style Manager and patterns must exist prior to creating a Pattern Sheet.", sBodyText)
        Call InsertHelpNoteHTML("Once a pattern sheet has been create and saved for a style, you can make changes to the pattern information saved for the patterns but you <strong>cannot add or delete patterns</strong> for an existing pattern sheet.", sBodyText)

        sImageName = sImagePath & "StyleMgr\PatternSheetHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheets on Home Screen")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\sm\PatternSheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Setup")
        Call InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "StyleMgr\PatternSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleMgr\StyleSheetPatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheets Patterns Tab")
        ' Same print-only closing divider as at the end of SMStyleSheets.
        If gbPrintDoc Then
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Materials and Vendors topic: three prose rows, then five screenshots in this order: home,
    ''' record, swatches, stripe creation, vendors. Two of the rows end with trailing spaces, which
    ''' go into sBodyText as written.
    ''' </summary>
    Friend Sub SMMaterialSheets(ByRef sBodyText As String)
        Call InsertHelpH2("Material and Vendors", sBodyText)
        Call InsertHelpRow("Materials and Vendors provides input screens for creating records for materials and trims used in Marker Layout.  The price of materials and trims can be saved with the record and used in the Cameo Costing Sheets.  A swatch of each material or trim can be saved with the materials record.", sBodyText) 'LFL7
        Call InsertHelpRow("Stripes and plaids can be created and saved with the materials record to be used in Marker Layout as guides for matching stripes/plaids when creating the marker.  ", sBodyText)
        Call InsertHelpRow("Vendor information can also be saved.  Vendor information is optional. ", sBodyText)

        sImageName = sImagePath & "StyleMgr\MaterialsHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Materials Sheets on Home Screen")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleMgr\MaterialSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Material Record")
        Call InsertHelpImageDivider(sBodyText)

        ' stripes2.png comes before stripes1.png, so the swatch view is shown before the
        ' stripe-creation screen, and the captions follow that order.
        sImageName = sImagePath & "StyleMgr\stripes2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Swatches and Stripes/Plaids")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleMgr\stripes1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Stripes/Plaids")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "StyleMgr\vendors2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Vendor Records")
        ' Print-only closing divider, as in the other topic subs.
        If gbPrintDoc Then
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Opens the projects part with its own H1 and then Lesson 1. SMProject2 and SMProject3 begin
    ''' with H2 headings only, so they nest under this H1 only when called after this sub. The
    ''' on-screen help also gets a note pointing to the Projects Guide with its screenshot; the
    ''' printed document leaves that block out.
    ''' </summary>
    Friend Sub SMProject1(ByRef sBodyText As String)

        Call InsertHelpH1("Style Manager Projects", sBodyText)

        If Not gbPrintDoc Then 'LFL5
            Call InsertHelpNoteHTML("The Style Manager projects can also be found in the Cameo Projects Guide.", sBodyText) 'LFL4

            ' Built from gsSystemPath at call time rather than from sImagePath, but it yields the
            ' same prefix: gsSystemPath\Help\Images\ followed by learning\intro\helpguides.png.
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")

            ' This divider sits inside the on-screen block, so print mode skips it along with the
            ' note and image.
            Call InsertHelpImageDivider(sBodyText)
        End If

        Call InsertHelpH2("Lesson 1:  Create Style Sheet", sBodyText)

        ' The prerequisite notes are bolded inline. The space at the start of the strong tag is
        ' written to the output as it stands.
        Call InsertHelpNoteHTML("<strong> The Pattern Design Project MUST be completed prior to continuing with the Style Sheet project.</strong>", sBodyText)
        Call InsertHelpNoteHTML("<strong> The Line for Line projects should be completed prior to continuing with the Style Sheet project.</strong>", sBodyText)

        Call InsertHelpRow("The Cameo Made to Fit, Grading, and Marker Layout modules require a Style and Pattern Sheet for patterns that will be altered and a Material Record for patterns that will be laid in Marker Layout.", sBodyText)

        ' Every numbered list in this module is opened with True as the first argument together
        ' with the shared span. The ten steps below go in as items until EndNumberedListRowHTML
        ' closes the list.
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("To create the style sheet, choose Style Sheets on the Cameo Home Screen under Style Manager.", sBodyText)
        Call AppendNumberedListItemHTML("Set Women as the Body Type.", sBodyText)
        Call AppendNumberedListItemHTML("Enter Cameo_100 for the Style Number.", sBodyText)
        Call AppendNumberedListItemHTML("It is not necessary to enter information into all the fields.  The fields with asterisks must have an entry.", sBodyText) 'LFL6
        Call AppendNumberedListItemHTML("Enter Flared Skirt Project as the Style Name.", sBodyText)

        Call AppendNumberedListItemHTML("Select Spring for the Season and Skirt for the Garment Type.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Open button on the Sketch tab and browse to the \Styles\Images\Sketches\Women folder and open Project_Skirt.png.", sBodyText)
        Call AppendNumberedListItemHTML("Click on the Tech Drawing tab and press the Open button.", sBodyText)
        Call AppendNumberedListItemHTML("Browse to the TechDrawings/Women folder and open the Cameo_100_Skirt.png file that was created in the Line for Line project.", sBodyText) 'LFL4
        Call AppendNumberedListItemHTML("Press Save.", sBodyText)


        Call EndNumberedListRowHTML(sBodyText)

        ' The two screenshots share the caption Style Sheet. The divider between them is always
        ' written; the one after the second is written only in print mode.
        sImageName = sImagePath & "learning\sm\stylesheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\sm\stylesheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")

        If gbPrintDoc Then 'LFL5
            Call InsertHelpImageDivider(sBodyText)
        End If

    End Sub

    ''' <summary>
    ''' Lesson 2 has two H3 parts. The first holds the setup steps and two screenshots. The second
    ''' holds the pattern entry, split into three numbered lists (front, back, waistband) with
    ''' dividers between them. The first step of the second part asks for 3 patterns, one for each
    ''' list that follows.
    ''' </summary>
    Friend Sub SMProject2(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 2:  Create Pattern Sheet", sBodyText)

        Call InsertHelpNoteHTML("<strong> The Pattern Design and Style Sheet Projects MUST be completed prior to continuing with the Pattern Sheet Project.</strong>", sBodyText) 'LFL3

        Call InsertHelpH3("Pattern Sheet Setup", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("To create the Pattern Sheet, choose Patten Sheets on the Cameo Home screen under Style Manager.", sBodyText)
        Call AppendNumberedListItemHTML("Set Women as the Body Type on the Pattern Sheet Setup screen.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Cameo_100 from the Styles list and press Next.", sBodyText)
        Call AppendNumberedListItemHTML("To open the pattern file, press Open.", sBodyText)
        Call AppendNumberedListItemHTML("Browse to the Patterns\Women\Skirts folder, click on the file Project_Flared_Skirt.pat, and press Open.", sBodyText)
        Call AppendNumberedListItemHTML("Press Next and the Pattern Information screen will open.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\sm\patternsheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Setup")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "learning\sm\patternsheet2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Add Patterns")
        Call InsertHelpImageDivider(sBodyText)

        ' Each of the three lists below is closed before its divider, so no list stays open across
        ' the content that separates them.
        Call InsertHelpH3("Create the Pattern Sheet", sBodyText)
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("Enter 3 for the number of patterns.", sBodyText)
        Call AppendNumberedListItemHTML("To set the information for the skirt front, enter Front for the Pattern Name.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Front from the Pattern Type drop down box.", sBodyText)
        Call AppendNumberedListItemHTML("Choose LEFT for the Side of the Body.", sBodyText)
        Call AppendNumberedListItemHTML("The skirt front has one dart located below the natural waistline of the body.  Choose 1 from the Waist Lower drop down box.", sBodyText)

        Call AppendNumberedListItemHTML("Select the skirt front pattern by dragging a selection window around the skirt front pattern to select it.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Apply button to save the Skirt Front information.", sBodyText)

        ' The list is closed before the divider, so the divider falls between the front and back
        ' lists rather than inside one.
        Call EndNumberedListRowHTML(sBodyText)
        Call InsertHelpImageDivider(sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("To set the information for the skirt back, enter Back for the Pattern Name.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Back from the Pattern Type drop down box.", sBodyText)
        Call AppendNumberedListItemHTML("Choose LEFT for the Side of the Body.", sBodyText)
        Call AppendNumberedListItemHTML("The skirt back has one dart located below the natural waistline of the body.  Choose 1 from the Waist Lower drop down box.", sBodyText)

        Call AppendNumberedListItemHTML("Select the skirt back pattern by dragging a selection window around the skirt back pattern to select it.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Apply button to save the Skirt Back information.", sBodyText)

        Call EndNumberedListRowHTML(sBodyText)
        Call InsertHelpImageDivider(sBodyText)

        ' The waistband list has no dart step and ends with the overall Save, so the pattern sheet
        ' is saved once, after all three Apply steps.
        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("To set the information for the waistband, enter Waistband for the Pattern Name.", sBodyText)
        Call AppendNumberedListItemHTML("Choose Waistband from the Pattern Type drop down box.", sBodyText)
        Call AppendNumberedListItemHTML("Choose BOTH for the Side of the Body.", sBodyText)

        Call AppendNumberedListItemHTML("Select the skirt waistband pattern by dragging a selection window around the skirt waistband pattern to select it.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Apply button to save the Skirt Waistband information.", sBodyText)
        Call AppendNumberedListItemHTML("Press the Save button to save the pattern sheet.", sBodyText)

        Call EndNumberedListRowHTML(sBodyText)

        sImageName = sImagePath & "learning\sm\patternsheetinfo.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Information")
        Call InsertHelpImageDivider(sBodyText)

        ' Both final screenshots share the caption Pattern Sheet Information. As elsewhere, only
        ' the print layout adds a divider after the last one.
        sImageName = sImagePath & "learning\sm\patternsheet3.png"

        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Information")

        If gbPrintDoc Then 'LFL5
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Lesson 3, the material record: one numbered list of twelve steps and a single screenshot.
    ''' Unlike Lessons 1 and 2, it writes no prerequisite note.
    ''' </summary>
    Friend Sub SMProject3(ByRef sBodyText As String)
        Call InsertHelpH2("Lesson 3:  Create Material Record", sBodyText)

        Call CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        Call AppendNumberedListItemHTML("To create a Material Record, select Materials Sheets on the Cameo Home screen under Style Manager.", sBodyText)
        Call AppendNumberedListItemHTML("The Materials Sheets screen will appear.", sBodyText)
        Call AppendNumberedListItemHTML("Enter Denim for the Name.", sBodyText)
        Call AppendNumberedListItemHTML("Enter Cameo 100 for the Code.", sBodyText)

        Call AppendNumberedListItemHTML("Select Self for the Group.", sBodyText)
        Call AppendNumberedListItemHTML("Enter 60 for the Width and .5 for the top and bottom selvages.", sBodyText)
        Call AppendNumberedListItemHTML("Select One Way for the Direction.", sBodyText)
        Call AppendNumberedListItemHTML("Select Flat for the Spread Type.", sBodyText)
        Call AppendNumberedListItemHTML("Enter 10.99 for the price and select yards or meters as the units.", sBodyText)

        Call AppendNumberedListItemHTML("Press the Open button on the Swatches tab and browse to the Styles\Images\Swatches folder and open denim.png.", sBodyText)
        Call AppendNumberedListItemHTML("To add the Materials Record, press Save.", sBodyText)
        Call AppendNumberedListItemHTML("Press Done to return to the Style Manager screen.", sBodyText)
        Call EndNumberedListRowHTML(sBodyText)


        ' The only screenshot in this lesson, placed after the numbered list is closed.
        sImageName = sImagePath & "learning\sm\materialsheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")

        ' Print-only divider, matching the end of every other sub in this module except
        ' StyleManager.
        If gbPrintDoc Then 'LFL5
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub
End Module
