''' <summary>
''' Writes the help text for the pattern library chapter, with one method per section, each adding
''' content to a body string that the caller passes by reference. The methods combine headings, text
''' rows, notes, bullet lists and screenshots through shared helpers, always in the same order
''' within a section. The image fields are scratch state reused by every method, so each
''' screenshot's path and caption are set immediately before PlaceArticleImageBelow. The divider
''' after a section's final screenshot is written only when gbPrintDoc is True, except in
''' PLBookIntro, where it is unconditional.
''' </summary>
Module modPLGuide
    ''' <summary>
    ''' Built once from gsSystemPath when the module is initialized, so a later change to
    ''' gsSystemPath does not reach it. The trailing backslash lets relative names append directly:
    ''' with gsSystemPath set to C:\App, "lib\Defaults.png" becomes
    ''' C:\App\Help\Images\lib\Defaults.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Full path of the next screenshot. Every method overwrites it before each
    ''' PlaceArticleImageBelow call, so it carries nothing meaningful between calls.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Caption paired with sImageName. Both must be set before each image call, or the previous
    ''' screenshot's value is passed again.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Column span passed as text to every CreateBulletListRowHTML call, so all lists in this
    ''' module share it.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Opens the chapter and is the only method here that writes an H1 heading. It has no bullet
    ''' list: just two text rows and the library home screen image.
    ''' </summary>
    Friend Sub PLBookIntro(ByRef sBodyText As String)

        ' The same ByRef string is handed to each helper in turn, so the order of calls below is
        ' the order in which content is requested.
        InsertHelpH1("Chapter 9: Pattern Libraries", sBodyText)

        InsertHelpH2("Introduction to the Pattern Libraries", sBodyText)

        InsertHelpRow("In the Cameo Pattern Libraries, you can create hundreds of garment styles drafted to the measurements entered and the design and fit settings selected. All of the library functions can be accessed from the Home screen. Library home screens will vary among the libraries.", sBodyText)

        InsertHelpRow("After you have taken body measurements and sewn and fit the fit garments, choose the desired garment type from the library Home screen to design your own custom fit styles.", sBodyText)

        ' Resolves under Help\Images\homescreens. Every other screenshot in this module except one
        ' comes from the lib subfolder.
        sImageName = sImagePath & "homescreens\wlbhome.png"
        sCaption = "Library Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


    End Sub
    ''' <summary>
    ''' Style screen section: one H2, two rows, one bullet list, then four screenshots.
    ''' </summary>
    Friend Sub PLDesignStyles(ByRef sBodyText As String)

        InsertHelpH2("Designing Styles", sBodyText)

        InsertHelpRow("Once on the selected garment style screen, you will see the patterns drafted on the left on the Patterns tab. The Style Summary, Fit Defaults Summary, Design Defaults Summary, and Finished Garment Dimensions will also be available on tabs on the left side of the screen. ", sBodyText)

        InsertHelpRow("The style options and settings will be displayed on tabs on the right side of the screen. Each garment style screen opens with patterns for the the classic style for that garment type. The classic style for each garment type most closely matches the fitting garments that were sewn and tested.", sBodyText)

        ' The items belong between this call and EndBulletListRowHTML; every list in this module
        ' is opened and closed by this pair.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is evaluated again for each item, so every arrow gets whatever it returns
        ' at that moment.
        AppendBulletItemHTMLArrow(GetArrowColor, "The Design Styles screens display the garment drafting screens with the patterns drafted on the Patterns tab on the left side of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Front and back sketches will appear in the windows below the patterns.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "The style options (darts, collars, sleeve, pockets, etc.) and settings will be displayed on tabs on the right side of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Design your style by selecting the clicking on the corresponding style option buttons.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will appear and update automatically as you click.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select from the available tabs on the right side of the Design Styles screen to choose Darts, Sleeves, Collars, Details, and Pockets.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "Patterns can be further manipulated by changing the design settings such as armhole depth, neckline depth, neckline width, button size, flare, and length.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To change the design and fit settings, click the Settings tab on any garment design screen. The settings available for the style options chosen will be enabled.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Some options will not be available depending upon the option buttons selected. For example, if the raglan bodice is chosen, the only sleeve available will be the raglan sleeve since it is not possible to sew other sleeve types into a raglan bodice.", sBodyText)

        ' Item text carries HTML markup. The doubled quotes in the VB literal become single
        ' double-quotes, giving class="textHelpLabel".
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose the <span class=""textHelpLabel"">Summary</span> tab to view the style summary.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose the<span class=""textHelpLabel"">Defaults</span> tab to view a list of the current default design and fit settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose the<span class=""textHelpLabel"">Dimensions</span> tab to view a list of garment dimensions for the currently selected style options.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "lib\DesignStyleScreen.png"
        sCaption = "Designing Styles"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        ' Each screenshot follows the same three steps (path, caption, place), and a divider
        ' separates it from the next one.
        sImageName = sImagePath & "lib\PatternsTab.png"
        sCaption = "Patterns Tab"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\Sketches.png"
        sCaption = "Style Sketches"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\ComponentsTab.png"
        sCaption = "Components and Settings Tabs"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Writes no heading of its own, unlike the other section methods, and starts directly with a
    ''' text row. It holds one list, two notes and a single screenshot.
    ''' </summary>
    Friend Sub PLDesignSettings(ByRef sBodyText As String)

        InsertHelpRow("Design and fit settings are those settings that allow you to customize the style options you have chosen to improve the fit or create a new style.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Design and fit settings are typically found on the Settings tab on the selected style screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Design and fit settings can also be found on the Sleeves, Collars, Details, and Pockets tabs.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Available settings will be dependent upon the style options chosen on the Styles tab.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Settings that cannot be applied to the selected the style options will be disabled.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' Notes go through InsertHelpNoteHTML instead of InsertHelpRow, and they can carry the
        ' same span markup as list items.
        InsertHelpNoteHTML("Fit and design settings will vary among the Cameo Pattern Libraries.", sBodyText)
        InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  <span class=""textHelpLabel"">Factory settings ARE NOT our recommendations for your personal settings</span>.  They are simply a place for the program to start.  Your fitting garments and personal preferences will help you determine design and fit settings." _
            & "", sBodyText)

        ' This single screenshot is also the final one, so its divider is the one governed by
        ' gbPrintDoc.
        sImageName = sImagePath & "lib\TopsSettingsTab.png"
        sCaption = "Tops Fit and Design Settings"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Defaults section: three rows and three notes come before the list, one note follows it, and
    ''' four screenshots close the section.
    ''' </summary>
    Friend Sub PLDefaultSettings(ByRef sBodyText As String)

        InsertHelpH2("Fit and Design Defaults", sBodyText)

        InsertHelpRow("After you have completed your fitting garments and are satisfied with the fit, the program provides the ability for you to choose your own default settings for many of the settings used fitting such as armhole depth, ease, neckline depth, etc.", sBodyText)
        InsertHelpRow("Once saved, these Defaults will be recalled and used to make the initial settings for each of the garment types.  Defaults must be saved for each measurement chart while it is loaded and for each garment type.", sBodyText)
        InsertHelpRow("We highly recommend that you review the Design and Fit Settings Guide to better understand how each setting affects drafting the patterns.  The Defaults Summaries can be viewed on each garment style screen by clicking on the corresponding tab.", sBodyText)

        InsertHelpNoteHTML("The program requires initial settings to draft patterns.  When you launch the program for the first time, the patterns will be drafted to factory settings.  Factory settings ARE NOT our recommendations for your personal settings.  They are simply a place for the program to start.  Your fitting garments and personal preferences will determine your default fit settings.", sBodyText)

        ' The doubled quotes inside the literal print the checkbox label wrapped in double quotes.
        InsertHelpNoteHTML(" If you make desired settings on any garment style screen and want to save these settings as defaults for future garments, choose Defaults on the garment screen top toolbar.  If ""Always set current settings as defaults on Defaults screen"" is checked on the System Settings screen, the program will fill in the default settings on the Defaults screen with the settings from the current style screen as a shortcut.", sBodyText)

        InsertHelpNoteHTML(" The Defaults screen can only be accessed from the Classic Interface.", sBodyText)


        CreateBulletListRowHTML(sColSpan, sBodyText)
        ' Items follow the user's sequence: load a chart, pick a garment type, open Defaults,
        ' edit, choose the garment types and chart scope, then save.
        AppendBulletItemHTMLArrow(GetArrowColor, "To set Defaults for a measurement chart, first load the measurement chart on the Measurements screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "Choose a garment type on the Home screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose Defaults on the garment screen tool bar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Default Settings screen will appear with the settings set for the garment type.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "To set defaults, choose the desired tab at the top of the Defaults Settings screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Make any desired changes to the available default settings.  As you select a setting, a description of that setting will appear on the Settings Description tab on right side of the screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To view the summary, click on the Defaults Summary Tab on the right side of the Defaults screen.", sBodyText)

        AppendBulletItemHTMLArrow(GetArrowColor, "Once you have made any desired changes to the settings, select the garment types to which to apply the settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select to save the settings for the currently loaded measurement chart only or to save for all future measurement charts.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""textHelpLabel"">Save</span> button to save the default settings as indicated.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The default settings will be recalled the next time the program is launched, the measurement chart is loaded, and the garment type is chosen.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' This call comes after EndBulletListRowHTML, so the note follows the list instead of
        ' joining it.
        InsertHelpNoteHTML(" Settings made on the Defaults screen Overlay tab will be used to display the Fit Garment Overlay.", sBodyText)


        sImageName = sImagePath & "lib\Defaults.png"
        sCaption = "Fit and Design Default Settings"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\DefaultsGarments.png"
        sCaption = "Defaults Garments Options"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\DefaultsOverlay.png"
        sCaption = "Overlay Defaults"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\ToolbarOverlay.png"
        sCaption = "Show/Hide Overlay"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)

    End Sub
    ''' <summary>
    ''' Covers three screens in one method, each opened by its own H2: Save Style, Print Style and
    ''' Print. Every screenshot except the method's final one gets an unconditional divider, since
    ''' more content follows within the method.
    ''' </summary>
    Friend Sub PLSavePrintStyles(ByRef sBodyText As String)

        InsertHelpH2("Save Style Screen", sBodyText)

        InsertHelpRow("To save a style including the style record, patterns, and summary first make all the desired style option selections and design and fit settings on the garment type screen.  A style record will be created in the database using the name you entered.  You can recall this style record and make changes to the style options or settings for the saved style OR you can draft the patterns for the style using a different measurement chart.", sBodyText)
        InsertHelpNoteHTML("Cameo patterns automatically draft for the left side of the body.  If you are using measurements for the right side of the body, you can choose to flip the patterns before saving.", sBodyText)

        ' Each of the three lists in this method opens here or at its own CreateBulletListRowHTML
        ' call, and closes before that section's screenshots.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Save</span> on the top toolbar on the Design Style screen screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for your style in the textbox in the upper left corner of the Save Style screen OR choose an existing style from the list box on the left should you wish to replace the existing style with the current one.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to save the patterns with the fit garment overlay.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to flip the patterns for the right side of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to add a print calibration square to your patterns.  This calibration square can be measured after printing your patterns on paper or projecting them to be certain they printed to the correct scale.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "After entering a style name or selecting an existing style from the list box, press Save on the Save Style toolbar.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The saved style will now be available on the Style Catalog screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The patterns will be saved in the Patterns folders.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The style summary and style sketches will be saved in the Styles\Summaries folders.", sBodyText)
        EndBulletListRowHTML(sBodyText)
        ' The two topic names cited here match topics under the Printing heading that
        ' SetArticlesTree adds to tvArticles.
        InsertHelpNoteHTML("To create PDF patterns files, see the articles - Printing to PDF and Projecting Your Patterns on the Articles tab.", sBodyText)


        sImageName = sImagePath & "lib\ToolbarSave.png"
        sCaption = "Save on the Design Screen Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\SaveStyleScreen.png"
        sCaption = "Save Style Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\SaveStyleImagesTab.png"
        sCaption = "Save Style Screen Images"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        ' Second section. The image fields are simply overwritten here; nothing is reset between
        ' sections.
        InsertHelpH2("Print Style Screen", sBodyText)

        InsertHelpRow("To print a style including the patterns and summary first make all of the desired style option selections and design and fit settings on the garment type screen. ", sBodyText)
        ' Matches the note in the save section except for its last word, so wording changes to one
        ' need checking against the other.
        InsertHelpNoteHTML("Cameo patterns automatically draft for the left side of the body.  If you are using measurements for the right side of the body, you can choose to flip the patterns before printing.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Print</span> on the top toolbar on the Design Style screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Enter a name for your style in the textbox OR choose an existing style from the list box on the left and press Next.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The Print Style screen will appear with all of the patterns drafted for the style, the front and back sketch, and the style summary.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to print the patterns with the fit garment overlay.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to flip the patterns for the right side of the body.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Check whether to include a print calibration square.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press Print Patterns on the toolbar to go to the Print screen.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "lib\StyleName.png"
        sCaption = "Print Style Name"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\PrintStyleScreen.png"
        sCaption = "Print Style Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\PrintStyleToolbar.png"
        sCaption = "Print Style Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        ' Third section. Its text marks screen names with the txt-dkbluebold class and capital
        ' letters instead of the textHelpLabel spans used elsewhere.
        InsertHelpH2("Print Screen", sBodyText)

        InsertHelpRow("The <span class=""txt-dkbluebold"">PRINT</span> screen provides the options for printing your patterns.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Click on <span class=""txt-dkbluebold"">PRINT PATTERNS</span> on the <span class=""txt-dkbluebold"">PRINT STYLE</span>.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "The <span class=""txt-dkbluebold"">PRINT</span> screen displays your patterns on a grid created for the paper size you selected.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Only this final screenshot of the method has its divider tied to gbPrintDoc.
        sImageName = sImagePath & "lib\PrintScreen.png"
        sCaption = "Print Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)


    End Sub
    ''' <summary>
    ''' Style Catalog section: one H2, one row, a bullet list, two notes after it, then seven
    ''' screenshots.
    ''' </summary>
    Friend Sub PLStyleCatalog(ByRef sBodyText As String)

        InsertHelpH2("Style Catalog", sBodyText)

        InsertHelpRow("Style records created with <span class=""textHelpLabel"">Save</span> can be opened and edited by choosing Style Catalog on the Home screen bottom panel.  You can choose any measurement chart for Style Catalog.", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To edit an existing style, first load the desired measurement chart on the Measurements screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Choose <span class=""textHelpLabel"">Style Catalog</span> on the Home screen bottom panel.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Select the desired style name from the list on the left or click on the style image view the style summary, notes, and any images associated with the style record.", sBodyText)
        ' Here the span wraps a whole sentence, not just a label, to set the warning apart.
        AppendBulletItemHTMLArrow(GetArrowColor, "To set a style as active or inactive, check or uncheck the Style is Active box.  <span class=""textHelpLabel"">Making a style inactive, does not delete the style.</span>  It only hides the style name in the list box, if Show All Styles is not checked.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Add photos and notes as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Update</span> on the Style Catalog toolbar after making all desired changes to the style record.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Patterns</span> on the Style Catalog toolbar to reopen the patterns on the garment type screen to draft to a new measurement chart or make changes to the style options or design and fit settings.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Delete</span> on the Style Catalog toolbar to delete the style record, summary, and patterns.  This command CANNOT be undone.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press <span class=""textHelpLabel"">Pattern Design</span> on the Style Catalog toolbar to open the patterns in the Pattern Design module.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "To print the Style Summary, select the Style Summary tab and press the <span class=""textHelpLabel"">Report</span> button.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        ' Both notes follow the list. The first one names the Edit Patterns topic in plain text
        ' only, with no link markup.
        InsertHelpNoteHTML("<span class=""textHelpLabel"">Update</span> only makes changes to the style record such as notes and photos.  It will not make or save any changes to the style options and design settings that you chose on the garment design screen when drafting the patterns.  <span class=""textHelpLabel"">Update</span> does not save changes made to the Yardage Details.  See Edit Patterns for details on making changes to the patterns.", sBodyText)
        InsertHelpNoteHTML("The Style Summary displayed on the Style Catalog page DOES NOT contain the finished garment dimensions.  The patterns must be drafted first using the desired measurement chart before the garment dimensions can be calculated.", sBodyText)

        ' The only screenshot in this method from the HomeScreens folder; the rest come from lib.
        sImageName = sImagePath & "HomeScreens\StyleCatalogHome.png"
        sCaption = "Style Catalog on Library Home Screen"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\StyleCatalog.png"
        sCaption = "Style Catalog"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\StyleCatalogToolbar.png"
        sCaption = "Style Catalog Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\StyleCatalogSummary.png"
        sCaption = "Style Catalog Summary"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\StyleCatalogPrintSummary.png"
        sCaption = "Style Catalog Print Summary"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\StyleCatalogPatternsToolbar.png"
        sCaption = "Patterns on Style Catalog Toolbar"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "lib\StyleCatalogOpenedPatterns.png"
        sCaption = "Patterns Opened from Style Catalog"
        PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        If gbPrintDoc Then InsertHelpImageDivider(sBodyText)


    End Sub

End Module
