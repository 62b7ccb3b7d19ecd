' Writes the Pattern Libraries chapter of the help text as HTML, one section per procedure, each
' building on the caller's sBodyText passed ByRef, so the call order sets the order of the
' content. Every section follows one pattern: headings, paragraph rows and notes come through
' modHelpHTML, and bullet lists are opened and closed around arrow items through modHTML.
' Screenshots are placed by loading the shared sImageName and sCaption fields and calling
' PlaceArticleImageBelow. Dividers separate images. The divider after a section's last image is
' written only when gbPrintDoc is set, except in PLBookIntro, which always writes it. Only
' PLBookIntro writes an H1, and PLDesignSettings writes no heading at all.
Imports modHelp = RalvaNor.modHelpHTML
Imports modHTML = RalvaNor.modHTML

Friend Module modPLGuide
    ''' <summary>
    ''' Built once, when the module is first used, from gsSystemPath. If gsSystemPath is set or
    ''' changed later, this folder keeps the earlier value. The path ends in a backslash, so image
    ''' names below are appended without one.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span handed to every CreateBulletListRowHTML call here. It is kept as text because
    ''' that call takes a string.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"
    ''' <summary>
    ''' Scratch fields shared by every procedure. Each image block sets the file name and caption
    ''' together just before PlaceArticleImageBelow, so a block that set only one would reuse the
    ''' other from the previous image.
    ''' </summary>
    Private sImageName As String
    Private sCaption As String

    ''' <summary>
    ''' Opens the chapter: the H1 is written only here, followed by the introduction H2, two
    ''' paragraphs and the home screen image.
    ''' </summary>
    Friend Sub PLBookIntro(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH1("Chapter 9: Pattern Libraries", sBodyText)
        modHelpHTML.InsertHelpH2("Introduction to the Pattern Libraries", sBodyText)

        ' Each InsertHelpRow call adds one paragraph row, with the text passed exactly as written.
        modHelpHTML.InsertHelpRow("In the Cameo Pattern Libraries, you can create hundreds of garment styles drafted to the measurements entered and the design and fit settings selected. All of the library functions can be accessed from the Home screen. Library home screens will vary among the libraries.", sBodyText)

        modHelpHTML.InsertHelpRow("After you have taken body measurements and sewn and fit the fit garments, choose the desired garment type from the library Home screen to design your own custom fit styles.", sBodyText)

        ' The full path is gsSystemPath followed by \Help\Images\homescreens\wlbhome.png.
        sImageName = sImagePath & "homescreens\wlbhome.png"
        sCaption = "Library Home Screen"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        ' Unlike the other sections, the closing divider here is written whether or not gbPrintDoc
        ' is set.
        modHTML.InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the Designing Styles section: heading, two paragraphs, a twelve-item bullet list,
    ''' then four screenshots.
    ''' </summary>
    Friend Sub PLDesignStyles(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Designing Styles", sBodyText)
        modHelpHTML.InsertHelpRow("Once on the selected garment style screen, you will see the patterns drafted on the left on the Patterns tab. The Style Summary, Fit Defaults Summary, Design Defaults Summary, and Finished Garment Dimensions will also be available on tabs on the left side of the screen. ", sBodyText)
        modHelpHTML.InsertHelpRow("The style options and settings will be displayed on tabs on the right side of the screen. Each garment style screen opens with patterns for the the classic style for that garment type. The classic style for each garment type most closely matches the fitting garments that were sewn and tested.", sBodyText)

        'Bullet list
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Each item calls GetArrowColor afresh, so the arrow colour is whatever it returns at that
        ' call. The list opened just above must be closed by EndBulletListRowHTML before any other
        ' row is added.
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The Design Styles screens display the garment drafting screens with the patterns drafted on the Patterns tab on the left side of the screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Front and back sketches will appear in the windows below the patterns.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The style options (darts, collars, sleeve, pockets, etc.) and settings will be displayed on tabs on the right side of the screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Design your style by selecting the clicking on the corresponding style option buttons.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns will appear and update automatically as you click.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Select from the available tabs on the right side of the Design Styles screen to choose Darts, Sleeves, Collars, Details, and Pockets.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Patterns can be further manipulated by changing the design settings such as armhole depth, neckline depth, neckline width, button size, flare, and length.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To change the design and fit settings, click the Settings tab on any garment design screen. The settings available for the style options chosen will be enabled.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Some options will not be available depending upon the option buttons selected. For example, if the raglan bodice is chosen, the only sleeve available will be the raglan sleeve since it is not possible to sew other sleeve types into a raglan bodice.", sBodyText)
        ' Doubled quotes are VB's escape for one quote, so the string carries a real HTML span
        ' with class textHelpLabel. Item text is markup, not plain text.
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the <span class=""textHelpLabel"">Summary</span> tab to view the style summary.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the<span class=""textHelpLabel"">Defaults</span> tab to view a list of the current default design and fit settings.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose the<span class=""textHelpLabel"">Dimensions</span> tab to view a list of garment dimensions for the currently selected style options.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Screenshots for this section come from the lib subfolder. Each one is set, placed, then
        ' followed by a divider before the next file name is loaded.
        sImageName = sImagePath & "lib\DesignStyleScreen.png"
        sCaption = "Designing Styles"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\PatternsTab.png"
        sCaption = "Patterns Tab"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\Sketches.png"
        sCaption = "Style Sketches"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\ComponentsTab.png"
        sCaption = "Components and Settings Tabs"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        ' The divider after the last image is conditional. With gbPrintDoc it separates this
        ' section from what follows; otherwise the section ends on the image.
        If gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the settings explanation with no heading of its own, so any title for this part has
    ''' to come from text written before it.
    ''' </summary>
    Friend Sub PLDesignSettings(ByRef sBodyText As String)
        modHelpHTML.InsertHelpRow("Design and fit settings are those settings that allow you to customize the style options you have chosen to improve the fit or create a new style.", sBodyText)

        ' Every CreateBulletListRowHTML here is paired with EndBulletListRowHTML, with only arrow
        ' items between them. Notes and images are written after the list is closed.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Design and fit settings are typically found on the Settings tab on the selected style screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Design and fit settings can also be found on the Sleeves, Collars, Details, and Pockets tabs.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Available settings will be dependent upon the style options chosen on the Styles tab.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Settings that cannot be applied to the selected the style options will be disabled.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Notes go through InsertHelpNoteHTML rather than InsertHelpRow. The second note carries
        ' an inline span, so note text is also markup.
        modHelpHTML.InsertHelpNoteHTML("Fit and design settings will vary among the Cameo Pattern Libraries.", sBodyText)
        ' A similar factory-settings warning appears in PLDefaultSettings with different wording
        ' and no span. Changing one leaves the other as it was.
        modHelpHTML.InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  <span class=""textHelpLabel"">Factory settings ARE NOT our recommendations for your personal settings</span>.  They are simply a place for the program to start.  Your fitting garments and personal preferences will help you determine design and fit settings.", sBodyText)

        sImageName = sImagePath & "lib\TopsSettingsTab.png"
        sCaption = "Tops Fit and Design Settings"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        ' As in the other sections, the trailing divider is written only for the printed document.
        If gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the Defaults section: heading, three paragraphs, three notes, an eleven-step list,
    ''' one more note after the list, then four screenshots.
    ''' </summary>
    Friend Sub PLDefaultSettings(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Fit and Design Defaults", sBodyText)
        modHelpHTML.InsertHelpRow("After you have completed your fitting garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of the settings used fitting such as armhole depth, ease, neckline depth, etc.", sBodyText)
        modHelpHTML.InsertHelpRow("Once saved, these Defaults will be recalled and used to make the initial settings for each of the garment types.  Defaults must be saved for each measurement chart while it is loaded and for each garment type.", sBodyText)
        modHelpHTML.InsertHelpRow("We highly recommend that you review the Design and Fit Settings Guide to better understand how each setting affects drafting the patterns.  The Defaults Summaries can be viewed on each garment style screen by clicking on the corresponding tab.", sBodyText)
        modHelpHTML.InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  Factory settings ARE NOT our recommendations for your personal settings.  They are simply a place for the program to start.  Your fitting garments and personal preferences will determine your default fit settings.", sBodyText)
        ' The escaped quotes put the checkbox label in literal quotation marks in the output. The
        ' leading space in this note and the next is part of the passed text.
        modHelpHTML.InsertHelpNoteHTML(" If you make desired settings on any garment style screen and want to save these settings as defaults for future garments, choose Defaults on the garment screen top toolbar.  If ""Always set current settings as defaults on Defaults screen"" is checked on the System Settings screen, the program will fill in the default settings on the Defaults screen with the settings from the current style screen as a shortcut.", sBodyText)
        modHelpHTML.InsertHelpNoteHTML(" The Defaults screen can only be accessed from the Classic Interface.", sBodyText)

        ' Eleven steps follow, from loading a chart to the settings being recalled, with one
        ' GetArrowColor call per step.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To set Defaults for a measurement chart, first load the measurement chart on the Measurements screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose a garment type on the Home screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose Defaults on the garment screen tool bar.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The Default Settings screen will appear with the settings set for the garment type.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To set defaults, choose the desired tab at the top of the Defaults Settings screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Make any desired changes to the available default settings.  As you select a setting, a description of that setting will appear on the Settings Description tab on right side of the screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To view the summary, click on the Defaults Summary Tab on the right side of the Defaults screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Once you have made any desired changes to the settings, select the garment types to which to apply the settings.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Select to save the settings for the currently loaded measurement chart only or to save for all future measurement charts.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Press the <span class=""textHelpLabel"">Save</span> button to save the default settings as indicated.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The default settings will be recalled the next time the program is launched, the measurement chart is loaded, and the garment type is chosen.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)
        ' This note comes after the list is closed, so it renders below the steps rather than as a
        ' list item.
        modHelpHTML.InsertHelpNoteHTML(" Settings made on the Defaults screen Overlay tab will be used to display the Fit Garment Overlay.", sBodyText)

        sImageName = sImagePath & "lib\Defaults.png"
        sCaption = "Fit and Design Default Settings"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\DefaultsGarments.png"
        sCaption = "Defaults Garments Options"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\DefaultsOverlay.png"
        sCaption = "Overlay Defaults"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\ToolbarOverlay.png"
        sCaption = "Show/Hide Overlay"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        If gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Covers three screens in one call: Save Style, Print Style and Print, each with its own H2,
    ''' bullet list and screenshots. Dividers between the three parts are unconditional; only the
    ''' last one depends on gbPrintDoc.
    ''' </summary>
    Friend Sub PLSavePrintStyles(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Save Style Screen", sBodyText)
        ' The Save Style part gives one paragraph and one note before its bullet list.
        modHelpHTML.InsertHelpRow("To save a style including the style record, patterns, and summary first make all the desired style option selections and design and fit settings on the garment type screen.  A style record will be created in the database using the name you entered.  You can recall this style record and make changes to the style options or settings for the saved style OR you can draft the patterns for the style using a different measurement chart.", sBodyText)
        ' The flip note appears twice, once for saving and once for printing, with only the final
        ' verb changed.
        modHelpHTML.InsertHelpNoteHTML("Cameo patterns automatically draft for the left side of the body.  If you are using measurements for the right side of the body, you can choose to flip the patterns before saving.", sBodyText)

        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""textHelpLabel"">Save</span> on the top toolbar on the Design Style screen screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for your style in the textbox in the upper left corner of the Save Style screen OR choose an existing style from the list box on the left should you wish to replace the existing style with the current one.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to save the patterns with the fit garment overlay.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to flip the patterns for the right side of the body.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to add a print calibration square to your patterns.  This calibration square can be measured after printing your patterns on paper or projecting them to be certain they printed to the correct scale.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "After entering a style name or selecting an existing style from the list box, press Save on the Save Style toolbar.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The saved style will now be available on the Style Catalog screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The patterns will be saved in the Patterns folders.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The style summary and style sketches will be saved in the Styles\Summaries folders.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Points to the Printing articles; both titles match leaves added under Printing in
        ' SetArticlesTree.
        modHelpHTML.InsertHelpNoteHTML("To create PDF patterns files, see the articles - Printing to PDF and Projecting Your Patterns on the Articles tab.", sBodyText)

        ' Three Save Style screenshots follow, each followed by a divider. The last divider leads
        ' into the Print Style heading.
        sImageName = sImagePath & "lib\ToolbarSave.png"
        sCaption = "Save on the Design Screen Toolbar"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\SaveStyleScreen.png"
        sCaption = "Save Style Screen"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\SaveStyleImagesTab.png"
        sCaption = "Save Style Screen Images"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        ' The second part starts here. The divider just written separates it from the last Save
        ' Style image.
        modHelpHTML.InsertHelpH2("Print Style Screen", sBodyText)
        modHelpHTML.InsertHelpRow("To print a style including the patterns and summary first make all of the desired style option selections and design and fit settings on the garment type screen. ", sBodyText)
        modHelpHTML.InsertHelpNoteHTML("Cameo patterns automatically draft for the left side of the body.  If you are using measurements for the right side of the body, you can choose to flip the patterns before printing.", sBodyText)

        ' The Print Style steps: seven items, opened and closed around the arrow items like every
        ' list here.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""textHelpLabel"">Print</span> on the top toolbar on the Design Style screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Enter a name for your style in the textbox OR choose an existing style from the list box on the left and press Next.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The Print Style screen will appear with all of the patterns drafted for the style, the front and back sketch, and the style summary.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to print the patterns with the fit garment overlay.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to flip the patterns for the right side of the body.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Check whether to include a print calibration square.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Press Print Patterns on the toolbar to go to the Print screen.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "lib\StyleName.png"
        sCaption = "Print Style Name"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\PrintStyleScreen.png"
        sCaption = "Print Style Screen"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\PrintStyleToolbar.png"
        sCaption = "Print Style Screen"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        modHelpHTML.InsertHelpH2("Print Screen", sBodyText)
        ' This part styles labels with the txt-dkbluebold class instead of the textHelpLabel class
        ' used elsewhere.
        modHelpHTML.InsertHelpRow("The <span class=""txt-dkbluebold"">PRINT</span> screen provides the options for printing your patterns.", sBodyText)
        ' The shortest list in the module, with two items, still needs the closing
        ' EndBulletListRowHTML.
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Click on <span class=""txt-dkbluebold"">PRINT PATTERNS</span> on the <span class=""txt-dkbluebold"">PRINT STYLE</span>.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "The <span class=""txt-dkbluebold"">PRINT</span> screen displays your patterns on a grid created for the paper size you selected.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Print Screen is the last image of the procedure, so only the conditional divider follows
        ' it.
        sImageName = sImagePath & "lib\PrintScreen.png"
        sCaption = "Print Screen"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        If gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)
    End Sub

    ''' <summary>
    ''' Appends the Style Catalog section: heading, paragraph, a ten-step list, two notes and seven
    ''' screenshots.
    ''' </summary>
    Friend Sub PLStyleCatalog(ByRef sBodyText As String)
        modHelpHTML.InsertHelpH2("Style Catalog", sBodyText)
        modHelpHTML.InsertHelpRow("Style records created with <span class=""textHelpLabel"">Save</span> can be opened and edited by choosing Style Catalog on the Home screen bottom panel.  You can choose any measurement chart for Style Catalog.", sBodyText)

        'Bullet list
        modHTML.CreateBulletListRowHTML(sColSpan, sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To edit an existing style, first load the desired measurement chart on the Measurements screen.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Choose <span class=""textHelpLabel"">Style Catalog</span> on the Home screen bottom panel.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Select the desired style name from the list on the left or click on the style image view the style summary, notes, and any images associated with the style record.", sBodyText)
        ' The inline span emphasises part of the item; the text after the closing span is plain.
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To set a style as active or inactive, check or uncheck the Style is Active box.  <span class=""textHelpLabel"">Making a style inactive, does not delete the style.</span>  It only hides the style name in the list box, if Show All Styles is not checked.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Add photos and notes as desired.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Update</span> on the Style Catalog toolbar after making all desired changes to the style record.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Patterns</span> on the Style Catalog toolbar to reopen the patterns on the garment type screen to draft to a new measurement chart or make changes to the style options or design and fit settings.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Delete</span> on the Style Catalog toolbar to delete the style record, summary, and patterns.  This command CANNOT be undone.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "Press <span class=""textHelpLabel"">Pattern Design</span> on the Style Catalog toolbar to open the patterns in the Pattern Design module.", sBodyText)
        modHTML.AppendBulletItemHTMLArrow(GetArrowColor(), "To print the Style Summary, select the Style Summary tab and press the <span class=""textHelpLabel"">Report</span> button.", sBodyText)
        modHTML.EndBulletListRowHTML(sBodyText)

        ' Both notes follow the closed list and come before the screenshots.
        modHelpHTML.InsertHelpNoteHTML("<span class=""textHelpLabel"">Update</span> only makes changes to the style record such as notes and photos.  It will not make or save any changes to the style options and design settings that you chose on the garment design screen when drafting the patterns.  <span class=""textHelpLabel"">Update</span> does not save changes made to the Yardage Details.  See Edit Patterns for details on making changes to the patterns.", sBodyText)
        modHelpHTML.InsertHelpNoteHTML("The Style Summary displayed on the Style Catalog page DOES NOT contain the finished garment dimensions.  The patterns must be drafted first using the desired measurement chart before the garment dimensions can be calculated.", sBodyText)

        ' This image comes from the HomeScreens folder and the rest from lib, all under
        ' sImagePath.
        sImageName = sImagePath & "HomeScreens\StyleCatalogHome.png"
        sCaption = "Style Catalog on Library Home Screen"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        ' Six more lib screenshots follow, each separated by an unconditional divider except after
        ' the last.
        sImageName = sImagePath & "lib\StyleCatalog.png"
        sCaption = "Style Catalog"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\StyleCatalogToolbar.png"
        sCaption = "Style Catalog Toolbar"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\StyleCatalogSummary.png"
        sCaption = "Style Catalog Summary"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\StyleCatalogPrintSummary.png"
        sCaption = "Style Catalog Print Summary"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\StyleCatalogPatternsToolbar.png"
        sCaption = "Patterns on Style Catalog Toolbar"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        modHTML.InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "lib\StyleCatalogOpenedPatterns.png"
        sCaption = "Patterns Opened from Style Catalog"
        modHTML.PlaceArticleImageBelow(sBodyText, sImageName, sCaption)

        ' Ends the chapter's last section the same way as the others, with the divider written
        ' only for the printed document.
        If gbPrintDoc Then modHTML.InsertHelpImageDivider(sBodyText)
    End Sub
End Module
