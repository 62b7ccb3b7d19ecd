''' <summary>
''' Builds the printing chapter of the help text by passing one string, held by reference, through a
''' series of helpers for headings, paragraphs, notes, arrow bullet lists and captioned screenshots.
''' Each of the three subs produces one section and hands that same string to every helper in turn,
''' so the text follows the order of the calls, and the caller decides the order of the sections.
''' The subs share the module fields: an image path rebuilt before each picture, a caption used for
''' the PDF pictures, and one column-span value used by every bullet list. The global gbPrintDoc
''' adds a chapter heading at the start and a divider after the last image of each section.
''' </summary>
Module modPrinting
    ''' <summary>
    ''' Scratch field holding the full path of the next screenshot. It is overwritten just before
    ''' each PlaceArticleImageBelow call, so its value between sections carries no meaning and must
    ''' not be relied on.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Only the three PDF images in PrintIntro take their caption from this field. Every other
    ''' image passes a literal caption directly.
    ''' </summary>
    Private sCaption As String
    ''' <summary>
    ''' Initialized once, when the module is first used, from whatever gsSystemPath holds at that
    ''' moment. gsSystemPath must therefore be set before any member here is called, and later
    ''' changes to it are not picked up. The trailing backslash lets relative names be joined
    ''' directly, for example gsSystemPath followed by \Help\Images\print\PrintMarks.png.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Passed as the first argument to every CreateBulletListRowHTML call in this module, so all
    ''' bullet lists here share one value. Changing it here changes them all.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Writes the introduction: driver requirements, banner and tractor-feed paper, cutters, the
    ''' print screen, the modules that can print, and printing to PDF. The sections always appear in
    ''' this order, each one an H2 followed by its rows, lists and images.
    ''' </summary>
    Friend Sub PrintIntro(ByRef sBodyText As String)
        ' The H1 chapter title appears only when building the printed document. Otherwise the
        ' section starts directly with its first H2.
        If gbPrintDoc Then
            Call InsertHelpH1("Chapter 3: Printing/Plotting/Cutting", sBodyText)
        End If

        Call InsertHelpH2("Printer and Plotter Drivers", sBodyText)
        Call InsertHelpRow("<strong>Cameo does not ship with printer, plotter, or cutter drivers.</strong> Printer and plotter functions are solely determined by the driver for the printer, plotter, or cutter. For example, if your driver does not have a Custom Paper Size option, Cameo cannot provide one.", sBodyText)
        Call InsertHelpRow("If the printer or plotter driver has not been installed, install the correct driver through the Add Printer icon in the Windows Control Panel. Cameo supports all printers and plotters that work with current versions of Windows. Set the custom paper size to the maximum length and width allowed by the driver.", sBodyText)

        Call InsertHelpH2("Tractor-feed or Banner Paper", sBodyText)
        Call InsertHelpRow("It is possible to use banner paper or tractor feed paper in bubble jet, ink jet, and laser printers. Tractor feed paper is less expensive than banner paper, but you will have to tear off the tractor edges before inserting the paper into your printer. Follow the instructions in your printer's user's guide for printing on banner paper, if this setting is available.", sBodyText)
        Call InsertHelpRow("If using a tractor feed printer, select Custom Size or User-Defined for the type of paper if available with your printer driver. Set the maximum length and width allowed in the printer driver. The maximum length is solely dependent upon your printer driver and the width of the printer carriage.", sBodyText)

        Call InsertHelpH2("Automatic Cutters", sBodyText)
        Call InsertHelpRow("Single ply or low ply automatic cutters can be used to cut patterns, layouts, and markers created in Cameo. Interfacing with an automatic cutter will depend upon the device's properties. Please contact the device manufacturer for technical support on your particular cutting device.", sBodyText)

        Call InsertHelpH2("Cameo Print Screen", sBodyText)
        ' Each bullet list is opened here, filled with arrow items, then closed by
        ' EndBulletListRowHTML. Removing the closing call or placing other content between the two
        ' would leave the list unfinished in the body text.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        ' GetArrowColor is evaluated again for every item, so each bullet gets whatever color it
        ' returns at the time of that call.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Cameo Print screen displays all patterns in a grid drawn to the selected paper size and paper orientation. ", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "The Cameo Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Review the <strong>Help Center Print Screen</strong> topics for details on the Cameo Print Screen tools.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' Folder names are written in both lower case ("print") and mixed case ("Print") across
        ' this module. On a case-insensitive Windows file system both resolve to the same folder.
        sImageName = sImagePath & "print\printscreen.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Cameo Print Screen")
        ' A divider follows each screenshot, keeping consecutive images visually separate in the
        ' body text.
        Call InsertHelpImageDivider(sBodyText)

        ' This six-item list names the modules, but only four screenshots follow. Fit Garments and
        ' Pattern Libraries share one image.
        Call InsertHelpRow("Patterns can be printed from the following Cameo modules:", sBodyText)
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Pattern Design", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Made to Fit", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Grading", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Marker Layout", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Fit Garments", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Pattern Libraries", sBodyText)
        Call EndBulletListRowHTML(sBodyText)
        ' These screenshots come from other modules' image subfolders under the same root, not
        ' from the print folder.
        sImageName = sImagePath & "mtf\mtf14.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Client Patterns in Made to Fit")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "grd\grdprint2.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Graded Nest in Grading")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "lyt\lyt14.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Marker")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "lib\printstylescreen.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print from Libraries and Fit Garments")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH2("Printing to PDF", sBodyText)
        Call InsertHelpRow("PDF files are most typically opened by Adobe Reader or programs such as Word. Patterns and Cameo Reports can be saved to the PDF file format.", sBodyText)
        Call InsertHelpRow("Patterns from all modules and libraries can be PRINTED to a PDF file.  Reports can be saved to PDF.", sBodyText)
        ' Printed as a highlighted note rather than a normal row. PrintAssembly repeats the same
        ' text, so any change to the wording must be made in both places.
        Call InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
        Call InsertHelpRow("If you are unfamiliar with printing to PDF, see the article Printing to PDF on the Help Center Articles tab. ", sBodyText)
        ' For each of the three PDF images, the path and the caption are set together before the
        ' image is placed, so each caption matches the picture placed with it.
        sImageName = sImagePath & "Print\PDFFile.png"
        sCaption = "PDF Document"
        Call PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Print\PrintPDFDriver.png"
        sCaption = "PDF Printer Driver"
        Call PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "Print\HelpPrintPDF.png"
        sCaption = "Printing to PDF Article"
        Call PlaceArticleImageBelow(sBodyText, sImageName, sCaption)
        ' In the printed document a divider follows the last image as well. In the other mode the
        ' section ends on the image itself, while every earlier image in the section still gets
        ' its divider.
        If gbPrintDoc Then
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Writes the print-screen reference: an H2 with notes, then one H3 followed by an H4 for each
    ''' tool. Most tools show a pair of Before and After screenshots, each followed by a divider.
    ''' </summary>
    Friend Sub PrintingPatterns(ByRef sBodyText As String)
        Call InsertHelpH2("Print Patterns Screen", sBodyText)
        Call InsertHelpRow("The Cameo Print Patterns screen displays all patterns in a grid drawn to the selected paper size and paper orientation. The Cameo Print Screen provides several tools for arranging your patterns to print as efficiently as possible.", sBodyText)
        ' Notes are added one per call, so each appears as its own note block in the order given.
        Call InsertHelpNoteHTML(" To move patterns around on the print screen, the MUST be grouped prior to opening the Print screen.", sBodyText)
        Call InsertHelpNoteHTML(" See the article - Printing to PDF - for details on printing patterns to a PDF file.", sBodyText)
        Call InsertHelpNoteHTML(" See the article - Custom Paper Sizes - for details on how to create additional paper size choices for your printer.", sBodyText)

        sImageName = sImagePath & "print\PrintScreen.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Print Screen")
        Call InsertHelpImageDivider(sBodyText)

        ' This H3 groups every H4 tool subsection that follows, through Middle Mouse Button.
        Call InsertHelpH3("Print Screen Tools", sBodyText)

        Call InsertHelpH4("Scale", sBodyText)
        Call InsertHelpRow("Set the drawing scale to full, half, quarter scale, or fit to paper from the drop down list box.  Quarter scale patterns are useful for checking the patterns prior to printing in full scale.  They allow you to see changes in ease and other design options.", sBodyText)
        ' Before and After images are placed in this fixed order, so readers see the change a tool
        ' makes from top to bottom.
        sImageName = sImagePath & "print\PrintScaleBefore.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Scale Patterns Before")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "print\PrintScaleAfter.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Scale Patterns After")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Rotate Patterns", sBodyText)
        Call InsertHelpRow("When Select Pattern is highlighted and a pattern is selected, the Rotate button becomes active.  Press the Rotate button to rotate the pattern piece 90 degrees on screen.", sBodyText)
        sImageName = sImagePath & "print\PrintRotateBefore.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Rotate Patterns Before")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "print\PrintRotateAfter.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Rotate Patterns After")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Flip Patterns", sBodyText)
        Call InsertHelpRow("When Select Page is highlighted and a pattern is selected, the Flip buttons become active. Press the Flip Horizontal or Flip Vertical button to flip the selected pattern around a horizontal or vertical axis.", sBodyText)
        sImageName = sImagePath & "print\PrintFlipBefore.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Flip Patterns Before")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "print\PrintFlipAfter.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Flip Patterns After")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("All to Black", sBodyText)
        Call InsertHelpRow("If using a color printer, you can set to print all colors in black by checking the All to Black box.  This setting can be set as a default in the System Settings.", sBodyText)
        sImageName = sImagePath & "print\PrintAlltoBlack.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "All to Black")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Line Width", sBodyText)
        Call InsertHelpRow("Set the line width to either, normal, medium, or bold to increase or decrease the thickness of the printed lines.  This setting can be set as a default in the System Settings.", sBodyText)
        sImageName = sImagePath & "print\PrintLineWidthNormal.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Line Width Normal")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "print\PrintLineWidthBold.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Line Width Bold")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Select Pattern", sBodyText)
        Call InsertHelpRow("Click on a pattern to select it.  It will turn red when selected.  The pattern can now be dragged to a new location.  If a pattern is dragged outside the page grid, additional rows and columns will be added.", sBodyText)
        sImageName = sImagePath & "print\PrintSelectPattern.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Pattern")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Select Page", sBodyText)
        Call InsertHelpRow("In Select Page, each sheet of paper is represented by a black line on the screen and can be selected individually by clicking inside the page.  Clicking on the page will change the page color to yellow.  When pages have been selected and turned yellow, only the yellow pages will print.  To deselect a page, click on it a second time and the page will change back to white.", sBodyText)
        sImageName = sImagePath & "print\PrintSelectPage.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Select Page")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Set Up", sBodyText)
        ' This subsection has no Before and After pair. Instead, three screenshots follow in
        ' sequence.
        Call InsertHelpRow("The Print Setup button launches the properties screen for your printer driver. On the print properties screen, you can select page size, page orientation, and other functions offered by your printer driver.  Please note, we do not ship with printer drivers and cannot override the functions of the drivers installed on your computer.", sBodyText)

        ' The same caption is reused for all three setup screenshots, the button, the setup screen
        ' and the legal-size choice, so only the image itself tells them apart.
        sImageName = sImagePath & "print\PrintSetupButton.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Printer Setup")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "print\PrintSetupScreen.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Printer Setup")
        Call InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "print\PrintSetupLegal.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Printer Setup")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Update Preview", sBodyText)
        Call InsertHelpRow("The update preview button will remove rows or columns of blank pages.", sBodyText)
        ' The note adds a condition to the preceding row. It must stay directly after that row so
        ' the two read together.
        Call InsertHelpNoteHTML("Update Preview will only remove blank pages when an entire row or entire column is blank.  It cannot remove blank pages inside a pattern that are necessary to creating the full size pattern..", sBodyText)
        sImageName = sImagePath & "print\PrintUpdatePreviewBefore.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Update Print Preview Before")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "print\PrintUpdatePreviewAfter.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Update Print Preview After")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Pop Up Menu", sBodyText)
        ' As in every other subsection, a single row of text is followed by one screenshot and its
        ' divider.
        Call InsertHelpRow("Most of the print screen functions are also available on the pop up menu.  Right mouse click to display the pop up menu.", sBodyText)
        sImageName = sImagePath & "print\PrintPopUp.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Pop Up Menu")
        Call InsertHelpImageDivider(sBodyText)

        Call InsertHelpH4("Middle Mouse Button", sBodyText)
        Call InsertHelpRow("If you have a three button mouse with a middle mouse button or a scroll wheel, you can select or deselect pages to print by clicking the middle mouse button or clicking down on the scroll wheel.", sBodyText)
        sImageName = sImagePath & "print\MiddleMouse.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Middle Mouse Button")
        ' The same rule as at the end of PrintIntro applies here: the closing divider is written
        ' only for the printed document.
        If gbPrintDoc Then
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub

    ''' <summary>
    ''' Writes the assembly instructions: the PDF-first note, a six-item bullet list on registration
    ''' marks, numbering and overlap, then three screenshots. The last screenshot's divider depends
    ''' on gbPrintDoc, as in the other two sections.
    ''' </summary>
    Friend Sub PrintAssembly(ByRef sBodyText As String)
        Call InsertHelpH2("Assembling the Patterns", sBodyText)
        Call InsertHelpRow("Follow the steps below to assemble your printed patterns.", sBodyText)
        Call InsertHelpNoteHTML("We highly recommend that you print your patterns to a PDF file first before sending them to your printer.  The PDF document will allow you to review the pages exactly as they will print including registration marks and row and column numbering to determine if there are any issues with the patterns to be printed.  Reviewing the PDF document prior to printing will help you avoid wasting paper.", sBodyText)
        ' The list reuses the shared column span, so it matches the layout of the lists in
        ' PrintIntro.
        Call CreateBulletListRowHTML(sColSpan, sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Patterns will print with 1/4 pie-shaped or L-shaped registration marks in each corner. ", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "Each page will be numbered with a row and column according to the number of pages needed to create the patterns.", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "If Pie Marks are selected, overlap each page matching the pie wedges by butting the pie wedges together to form a circle. ", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "If L Marks are selected, overlap each page matching the L-shaped markings to form a cross.", sBodyText)
        ' Strong markup is embedded directly in the item text, so this bullet renders in bold
        ' inside the arrow list.
        Call AppendBulletItemHTMLArrow(GetArrowColor, "<strong>The pages MUST overlap.  The amount of overlap may vary depending upon how the printer pulls the paper through the machine.  We have no control over this behavior.</strong>", sBodyText)
        Call AppendBulletItemHTMLArrow(GetArrowColor, "To reduce the number of pages to assemble, try legal size or banner paper. You can create inexpensive banner paper from dot-matrix style paper by tearing the holes off the sides.", sBodyText)
        Call EndBulletListRowHTML(sBodyText)

        ' The registration-mark image is placed first because it illustrates the pie and L marks
        ' described in the list just above.
        sImageName = sImagePath & "print\PrintMarks.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "")
        Call InsertHelpImageDivider(sBodyText)
        sImageName = sImagePath & "print\PrinterNumbers.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Row and Column and Page Numbering")
        Call InsertHelpImageDivider(sBodyText)

        ' The final image ends the chapter's assembly section. Whether a divider follows it
        ' depends on gbPrintDoc, exactly as in the two earlier sections.
        sImageName = sImagePath & "print\PageLayout.png"
        Call PlaceArticleImageBelow(sBodyText, sImageName, "Page Layout")
        If gbPrintDoc Then
            Call InsertHelpImageDivider(sBodyText)
        End If
    End Sub
End Module
