''' <summary>
''' Builds the Style Manager chapter of the help content as HTML. Each Friend Sub covers one section
''' or lesson and appends headings, text rows, notes, bullet or numbered lists and screenshots to
''' the caller's string, which is passed ByRef. The subs only ever append, so the order in which the
''' caller invokes them is the order of the sections in the output. Each screenshot path is built in
''' the shared sImageName field just before it is passed to PlaceArticleImageBelow. The global
''' gbPrintDoc adds the chapter heading and trailing dividers for print output, and a
''' cross-reference note for online output.
''' </summary>
Module modStyleMgr

    ''' <summary>
    ''' Scratch holder for the full path of the next screenshot. Every sub overwrites it right
    ''' before each PlaceArticleImageBelow call, so its value between calls means nothing and
    ''' nothing reads it later.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Evaluated once, when the module is first initialized, so gsSystemPath must already hold its
    ''' final value by then; later changes to gsSystemPath are not seen here. The base ends in a
    ''' backslash, so relative names must not start with one. For example, root &amp;
    ''' "\Help\Images\" &amp; "StyleMgr\StyleSheet.png" gives
    ''' root\Help\Images\StyleMgr\StyleSheet.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span passed to every bullet and numbered list row in this module, so all lists in the
    ''' chapter span the same three columns. Changing it here changes every list at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Chapter opener. In print mode it starts with the chapter H1. Online output starts directly
    ''' with the intro row. It ends on the home screen screenshot without a divider.
    ''' </summary>
    Friend Sub StyleManager(ByRef sBodyText As String)

        If gbPrintDoc Then
            InsertHelpH1("Chapter 5: Style Manager", sBodyText)
        End If

        InsertHelpRow("The Cameo Home screen provides links to all Style Manager functions.  To access a desired feature, simply click on it on the Home screen.", sBodyText)
        ' Create/End calls must bracket the items. An AppendBulletItemHTMLArrow call placed after
        ' EndBulletListRowHTML would be appended outside the list row.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Item text is inserted as HTML, so inline span and strong tags are allowed. Doubled
        ' quotes ("") are the VB escape for the literal quotes around the class attribute.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkgray""><strong>Style Sheets:</strong></span> launches the Create/Edit Style Sheet screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkgray""><strong>Pattern Sheets:</strong></span> launches the Create/Edit Pattern Sheet screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkgray""><strong>Materials and Vendors:</strong></span> launches the Create/Edit Materials and Vendors screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-med txt-dkgray""><strong>Specification Sheets:</strong></span> launches the Create/Edit Specification, Sewing Specification, and Costing screens.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Path is assembled into the shared field and consumed by the next call, before anything
        ' else can overwrite it.
        sImageName = sImagePath & "stylemgr\stylemgrhome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Manager")

    End Sub

    ''' <summary>
    ''' Style Sheets section: an H2 with intro rows and a field list, then one H3 block per tab of
    ''' the style sheet screen (schedules, patterns, images, color palettes, overview). Each
    ''' screenshot is followed by a divider, except the last one, which gets its divider only in
    ''' print mode.
    ''' </summary>
    Friend Sub SMStyleSheets(ByRef sBodyText As String)

        InsertHelpH2("Style Sheets", sBodyText)

        InsertHelpRow("In Cameo, styles are described and tracked via a Style Sheet.", sBodyText)
        InsertHelpRow("Style Sheets are used to create and track styles throughout the Cameo system. Style sheets are REQUIRED for Made to Fit, Grading, and Marker Layout.", sBodyText)
        InsertHelpRow("Style Sheets must be created first before Pattern Sheets and Spec Sheets can be created and before Made to Fit, Grading, and Marker Layout can be used.", sBodyText)
        InsertHelpRow("The following information can be entered and tracked.", sBodyText)
        ' The asterisks in the bullet items below mark the required fields this row announces.
        ' Keep the markers and this sentence consistent when the field list changes.
        InsertHelpRow("Asterisks denote required fields.", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Style Number*", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Style Name", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Body Type*", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Garment Type*", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Season*", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Date Created", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Description", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Color Palette", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' From here on every image follows the same two-step pattern: set sImageName, then place
        ' the image. A divider separates it from whatever comes next.
        sImageName = sImagePath & "StyleMgr\StyleSheetHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheets on Home Screen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\StyleSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Style Sheet")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Style Schedules", sBodyText)

        ' One long row carries the whole paragraph. Double spaces between sentences are kept as
        ' written and passed through unchanged.
        InsertHelpRow("Relevant target dates can be tracked for each style.  Date tracking is NOT required for Cameo to function correctly. Both target dates for completion of key processes and the actual completion dates can be tracked as well as the personnel responsible for each milestone.  Milestone names can also be edited as desired.", sBodyText)
        InsertHelpRow("The following default key target dates can be tracked in the Style Manager:", sBodyText)
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Style Initiated", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Materials", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sample Garments", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Sample Markers", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Costing", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Grading", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Production Markers", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Garment and Sewing Specifications", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Cutting", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Production", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Ship Date", sBodyText)
        EndBulletListRowHTML(sBodyText)
        sImageName = sImagePath & "StyleMgr\StyleSheetSchedules.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Schedules")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Patterns", sBodyText)

        InsertHelpRow("If a pattern sheet has been created for the style, you can view the patterns on the Patterns tab.", sBodyText)
        sImageName = sImagePath & "StyleMgr\StyleSheetPatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Images", sBodyText)
        ' An H4 sits directly under the H3 with no text between them. The heading level depends
        ' only on which Insert call is used, not on any nesting state.
        InsertHelpH4("Style Sketches and Technical Drawings", sBodyText)
        InsertHelpRow("Style sketches, fashion illustrations, and technical drawing can be attached to a style sheet to create marketing publications.  Formats for images include bitmaps, jpegs, and png files.", sBodyText)
        sImageName = sImagePath & "StyleMgr\StyleSheetImages.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sketches and Technical Drawings")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Color Palettes", sBodyText)

        InsertHelpRow("Color palettes can be created for any style and displayed on the style sheet.  Color palette are saved separately from the Style Sheet.  If a Style Sheet is deleted, the Color Palette will still exist and may be chosen for another Style Sheet.  Color palettes can be saved with the style sheet and included in marketing publications.", sBodyText)
        sImageName = sImagePath & "StyleMgr\Colors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Colors")
        InsertHelpImageDivider(sBodyText)
        ' Two screenshots in a row, each with its own divider, so that both images are separated
        ' from each other and from the next heading.
        sImageName = sImagePath & "StyleMgr\ColorPalettes.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Color Palettes")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Overview", sBodyText)
        InsertHelpRow("Overview provides a spreadsheet view of all styles in the program.", sBodyText)
        sImageName = sImagePath & "StyleMgr\StyleSheetOverview.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheets Overview")
        ' Closing divider only when building the print document, so the online article ends on its
        ' last image.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Pattern Sheets section. Prerequisites and restrictions are shown as note blocks rather than
    ''' plain rows. The setup screenshot is taken from the learning\sm folder that SMProject2 also
    ''' uses. The closing Style Sheet Patterns tab image reuses the file shown in SMStyleSheets.
    ''' </summary>
    Friend Sub SMPatternSheets(ByRef sBodyText As String)

        InsertHelpH2("Pattern Sheets", sBodyText)

        InsertHelpRow("The Style Manager provides a mechanism for setting up pattern information. In Style Manager you can create a Pattern Sheet, edit a Pattern Sheet, copy a Pattern Sheet, and delete a Pattern Sheet.", sBodyText)
        InsertHelpRow("The Pattern Sheet identifies the number of patterns in the style, the name of each pattern, the type of each pattern, the number and location of any darts on the pattern, and the side of the body the pattern fits.", sBodyText)
        InsertHelpRow("Once a pattern sheet has been created and saved for the style, you can view the patterns and pattern details by opening the Style Sheet and clicking on the Patterns tab on the Create/Edit Styles screen.", sBodyText)
        InsertHelpNoteHTML("Creating a Pattern Sheet is required for Made to Fit, Grading, and Marker Layout to function.", sBodyText)
        InsertHelpNoteHTML("A Style Sheet must first be created in the Style Manager and patterns must exist prior to creating a Pattern Sheet.", sBodyText)
        ' Note text may carry inline HTML. The strong tags emphasize the restriction on adding or
        ' deleting patterns.
        InsertHelpNoteHTML("Once a pattern sheet has been create and saved for a style, you can make changes to the pattern information saved for the patterns but you <strong>cannot add or delete patterns</strong> for an existing pattern sheet.", sBodyText)
        sImageName = sImagePath & "StyleMgr\PatternSheetHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheets on Home Screen")
        InsertHelpImageDivider(sBodyText)
        ' Path differs only in letter case from the one used for the same screenshot in
        ' SMProject2.
        sImageName = sImagePath & "learning\sm\PatternSheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Setup")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\PatternSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\StyleSheetPatterns.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheets Patterns Tab")
        ' Print-only closing divider, matching the other sections.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Materials and Vendors section: three explanatory rows, then five screenshots covering the
    ''' home screen, the material record, swatches and stripes, and vendor records. The trailing
    ''' spaces inside some row strings are passed through unchanged.
    ''' </summary>
    Friend Sub SMMaterialSheets(ByRef sBodyText As String)

        InsertHelpH2("Material and Vendors", sBodyText)
        InsertHelpRow("Materials and Vendors provides input screens for creating records for materials and trims used in Marker Layout.  The price of materials and trims can be saved with the record and used in the Cameo Costing Sheets.  A swatch of each material or trim can be saved with the materials record.", sBodyText)
        InsertHelpRow("Stripes and plaids can be created and saved with the materials record to be used in Marker Layout as guides for matching stripes/plaids when creating the marker.  ", sBodyText)
        InsertHelpRow("Vendor information can also be saved.  Vendor information is optional. ", sBodyText)
        sImageName = sImagePath & "StyleMgr\MaterialsHome.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Materials Sheets on Home Screen")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\MaterialSheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Material Record")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\stripes2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Swatches and Stripes/Plaids")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\stripes1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create Stripes/Plaids")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "StyleMgr\vendors2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Vendor Records")
        ' Print-only closing divider.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Opens the projects part with its own H1 in both modes, unlike StyleManager, whose H1 is
    ''' print-only. Lesson 1 walks through creating the Cameo_100 style sheet that the later lessons
    ''' select.
    ''' </summary>
    Friend Sub SMProject1(ByRef sBodyText As String)

        InsertHelpH1("Style Manager Projects", sBodyText)

        ' Online output only: a note pointing to the projects guide, plus a screenshot of the help
        ' guides.
        If Not gbPrintDoc Then
            InsertHelpNoteHTML("The Style Manager projects can also be found in the Cameo Projects Guide.", sBodyText)
            ' Built from gsSystemPath directly instead of sImagePath. The result is the same
            ' string: root & "\Help\Images\" & "learning\intro\helpguides.png". Both forms must
            ' change together if the image root moves.
            sImageName = gsSystemPath & "\Help\Images\learning\intro\helpguides.png"
            PlaceArticleImageBelow(sBodyText, sImageName, "Help Guides")
            InsertHelpImageDivider(sBodyText)
        End If

        InsertHelpH2("Lesson 1:  Create Style Sheet", sBodyText)

        ' Prerequisite notes come before the steps, so readers see them first.
        InsertHelpNoteHTML("<strong> The Pattern Design Project MUST be completed prior to continuing with the Style Sheet project.</strong>", sBodyText)
        InsertHelpNoteHTML("<strong> The Line for Line projects should be completed prior to continuing with the Style Sheet project.</strong>", sBodyText)
        InsertHelpRow("The Cameo Made to Fit, Grading, and Marker Layout modules require a Style and Pattern Sheet for patterns that will be altered and a Material Record for patterns that will be laid in Marker Layout.", sBodyText)
        ' Numbered list row. The leading True is forwarded unchanged, and every numbered list in
        ' this module passes True.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To create the style sheet, choose Style Sheets on the Cameo Home Screen under Style Manager.", sBodyText)
        AppendNumberedListItemHTML("Set Women as the Body Type.", sBodyText)
        AppendNumberedListItemHTML("Enter Cameo_100 for the Style Number.", sBodyText)
        ' This item is advice rather than an action, but it sits inside the numbered sequence, so
        ' it gets a number like the steps around it.
        AppendNumberedListItemHTML("It is not necessary to enter information into all the fields.  The fields with asterisks must have an entry.", sBodyText)
        AppendNumberedListItemHTML("Enter Flared Skirt Project as the Style Name.", sBodyText)
        AppendNumberedListItemHTML("Select Spring for the Season and Skirt for the Garment Type.", sBodyText)
        AppendNumberedListItemHTML("Press the Open button on the Sketch tab and browse to the \Styles\Images\Sketches\Women folder and open Project_Skirt.png.", sBodyText)
        AppendNumberedListItemHTML("Click on the Tech Drawing tab and press the Open button.", sBodyText)
        AppendNumberedListItemHTML("Browse to the TechDrawings/Women folder and open the Cameo_100_Skirt.png file that was created in the Line for Line project.", sBodyText)
        AppendNumberedListItemHTML("Press Save.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' The two screenshots share the caption "Style Sheet". Only the file name tells them
        ' apart.
        sImageName = sImagePath & "learning\sm\stylesheet.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\sm\stylesheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Style Sheet")
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Lesson 2 has two H3 parts. The setup part picks the Cameo_100 style from Lesson 1 and opens
    ''' the pattern file. The second part describes each of the three patterns in its own numbered
    ''' list.
    ''' </summary>
    Friend Sub SMProject2(ByRef sBodyText As String)

        InsertHelpH2("Lesson 2:  Create Pattern Sheet", sBodyText)

        InsertHelpNoteHTML("<strong> The Pattern Design and Style Sheet Projects MUST be completed prior to continuing with the Pattern Sheet Project.</strong>", sBodyText)
        InsertHelpH3("Pattern Sheet Setup", sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' "Patten" is part of the displayed text and is emitted exactly as written.
        AppendNumberedListItemHTML("To create the Pattern Sheet, choose Patten Sheets on the Cameo Home screen under Style Manager.", sBodyText)
        AppendNumberedListItemHTML("Set Women as the Body Type on the Pattern Sheet Setup screen.", sBodyText)
        AppendNumberedListItemHTML("Choose Cameo_100 from the Styles list and press Next.", sBodyText)
        AppendNumberedListItemHTML("To open the pattern file, press Open.", sBodyText)
        AppendNumberedListItemHTML("Browse to the Patterns\Women\Skirts folder, click on the file Project_Flared_Skirt.pat, and press Open.", sBodyText)
        AppendNumberedListItemHTML("Press Next and the Pattern Information screen will open.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\sm\patternsheet1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Setup")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\sm\patternsheet2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Add Patterns")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH3("Create the Pattern Sheet", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The pattern count entered here (3) matches the three per-pattern lists that follow:
        ' front, back and waistband. Adding a pattern to the lesson means adding another block and
        ' changing this number.
        AppendNumberedListItemHTML("Enter 3 for the number of patterns.", sBodyText)
        AppendNumberedListItemHTML("To set the information for the skirt front, enter Front for the Pattern Name.", sBodyText)
        AppendNumberedListItemHTML("Choose Front from the Pattern Type drop down box.", sBodyText)
        AppendNumberedListItemHTML("Choose LEFT for the Side of the Body.", sBodyText)
        AppendNumberedListItemHTML("The skirt front has one dart located below the natural waistline of the body.  Choose 1 from the Waist Lower drop down box.", sBodyText)
        AppendNumberedListItemHTML("Select the skirt front pattern by dragging a selection window around the skirt front pattern to select it.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to save the Skirt Front information.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        ' A divider with no image between the front and back blocks, used only as a visual
        ' separator between the per-pattern lists.
        InsertHelpImageDivider(sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To set the information for the skirt back, enter Back for the Pattern Name.", sBodyText)
        AppendNumberedListItemHTML("Choose Back from the Pattern Type drop down box.", sBodyText)
        AppendNumberedListItemHTML("Choose LEFT for the Side of the Body.", sBodyText)
        AppendNumberedListItemHTML("The skirt back has one dart located below the natural waistline of the body.  Choose 1 from the Waist Lower drop down box.", sBodyText)
        AppendNumberedListItemHTML("Select the skirt back pattern by dragging a selection window around the skirt back pattern to select it.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to save the Skirt Back information.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        InsertHelpImageDivider(sBodyText)
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To set the information for the waistband, enter Waistband for the Pattern Name.", sBodyText)
        AppendNumberedListItemHTML("Choose Waistband from the Pattern Type drop down box.", sBodyText)
        ' The waistband uses BOTH for the side and has no dart step, unlike the front and back
        ' blocks.
        AppendNumberedListItemHTML("Choose BOTH for the Side of the Body.", sBodyText)
        AppendNumberedListItemHTML("Select the skirt waistband pattern by dragging a selection window around the skirt waistband pattern to select it.", sBodyText)
        AppendNumberedListItemHTML("Press the Apply button to save the Skirt Waistband information.", sBodyText)
        ' The final Save step appears only in the last block, after all three patterns have been
        ' applied.
        AppendNumberedListItemHTML("Press the Save button to save the pattern sheet.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\sm\patternsheetinfo.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Information")
        InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "learning\sm\patternsheet3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Pattern Sheet Information")
        ' Print-only closing divider after the second information screenshot.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

    ''' <summary>
    ''' Lesson 3: a single numbered list of material record fields, followed by one screenshot. The
    ''' material code matches the style number from Lesson 1 except for its separator (a space here,
    ''' an underscore there).
    ''' </summary>
    Friend Sub SMProject3(ByRef sBodyText As String)

        InsertHelpH2("Lesson 3:  Create Material Record", sBodyText)

        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        AppendNumberedListItemHTML("To create a Material Record, select Materials Sheets on the Cameo Home screen under Style Manager.", sBodyText)
        AppendNumberedListItemHTML("The Materials Sheets screen will appear.", sBodyText)
        AppendNumberedListItemHTML("Enter Denim for the Name.", sBodyText)
        AppendNumberedListItemHTML("Enter Cameo 100 for the Code.", sBodyText)
        AppendNumberedListItemHTML("Select Self for the Group.", sBodyText)
        ' Width and selvage values are instructional text only. Nothing in this module parses or
        ' checks them.
        AppendNumberedListItemHTML("Enter 60 for the Width and .5 for the top and bottom selvages.", sBodyText)
        AppendNumberedListItemHTML("Select One Way for the Direction.", sBodyText)
        AppendNumberedListItemHTML("Select Flat for the Spread Type.", sBodyText)
        AppendNumberedListItemHTML("Enter 10.99 for the price and select yards or meters as the units.", sBodyText)
        AppendNumberedListItemHTML("Press the Open button on the Swatches tab and browse to the Styles\Images\Swatches folder and open denim.png.", sBodyText)
        AppendNumberedListItemHTML("To add the Materials Record, press Save.", sBodyText)
        AppendNumberedListItemHTML("Press Done to return to the Style Manager screen.", sBodyText)
        EndNumberedListRowHTML(sBodyText)
        sImageName = sImagePath & "learning\sm\materialsheet.png"
        ' The caption argument is left empty for this screenshot, unlike every other image in the
        ' module.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        ' Print-only closing divider, ending the chapter's last section in the same way as the
        ' others.
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub

End Module
