''' <summary>
''' Builds four help articles about printing by passing text, headings, notes, list items and image
''' paths to help-formatting helpers, all of which share one body string. Each Friend method takes
''' the caller's string ByRef and hands that same variable to every helper in turn, so the order of
''' calls is the order in which content reaches the helpers. Image entries are formed by joining a
''' relative path onto a base folder computed once from gsSystemPath. Each image path is held
''' briefly in a module-level scratch field, then passed to PlaceArticleImageBelow. List items are
''' added only between a matching Create…RowHTML and End…RowHTML call, and every list opened here is
''' closed before the next image, heading or divider.
''' </summary>
Module modArticlesPrinting

    ''' <summary>
    ''' Scratch field shared by all four methods. Each image step assigns a complete path here and
    ''' passes it on at once, so no method depends on a value left by an earlier call. Its contents
    ''' afterward are just the last path built.
    ''' </summary>
    Private sImageName As String
    ''' <summary>
    ''' Evaluated once, when the module is first accessed, so gsSystemPath must already hold its
    ''' final value by then; a later change to gsSystemPath is not picked up. For example, with
    ''' gsSystemPath = "C:\App" the base becomes "C:\App\Help\Images\". The trailing backslash lets
    ''' the relative article paths be appended directly.
    ''' </summary>
    Private ReadOnly sImagePath As String = gsSystemPath & "\Help\Images\"
    ''' <summary>
    ''' Column span passed as a string to every list-row opener in the module, so all bullet and
    ''' numbered lists here share one span. Editing this single value changes every list at once.
    ''' </summary>
    Private ReadOnly sColSpan As String = "3"

    ''' <summary>
    ''' Produces the custom-paper-size article in order: title, intro, a run of reference
    ''' screenshots, two notes, the numbered steps, and then one captioned screenshot per
    ''' illustrated step. The caller's sBodyText goes unchanged to every helper, so whatever those
    ''' helpers do to it ends up in the caller's variable.
    ''' </summary>
    Friend Sub CustomPaperSizesArticle(ByRef sBodyText As String)

        ' Each article in this module opens with a single H1 title before any other content.
        InsertHelpH1("Custom Paper Sizes for Windows 11", sBodyText)

        InsertHelpRow("If you have a large format printer or plotter or you wish to create PDF patterns for copy shop or projector printing, you can set custom paper sizes for the PDF writer using the Print Server Properties for devices and printers.", sBodyText)

        ' The relative part uses forward slashes after the backslash-terminated base, giving for
        ' example "C:\App\Help\Images\articles/custompapersizes/projectors.png". The PDF and
        ' PDFDriver articles use backslashes instead, so both separator styles occur in this
        ' module.
        sImageName = sImagePath & "articles/custompapersizes/projectors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Projector Printing")
        ' A divider follows each screenshot in this article except the final one (custom8), so the
        ' article does not end on a divider. If an image is added at the end, the image before it
        ' needs a divider.
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/printdrivers.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Server Properties")
        InsertHelpImageDivider(sBodyText)

        InsertHelpRow("Custom paper sizes that you create here can be used when printing directly to printers and plotters that are connected to your computer and for printing to PDF for copy shop and projector printing.", sBodyText)


        sImageName = sImagePath & "articles/custompapersizes/papersize3648.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Paper Sizes")
        InsertHelpImageDivider(sBodyText)


        InsertHelpRow("Paper sizes for projector printing can also be created here. PDF files for projector printing are typically AO size - approximately 33.1 x 46.8 inches  (841 x 1189 mm).  Likely a paper size of 36 X 48 inches (915 X 1220 mm) will work.", sBodyText)

        InsertHelpRow("Check with the company that makes your projector for additional details.  The goal is to create a paper size large enough that all patterns will fit inside the paper grid and not cross pages.", sBodyText)


        sImageName = sImagePath & "articles/custompapersizes/aopapersize.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Paper Sizes")
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "articles/custompapersizes/printscreenbefore.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Letter Paper Size")
        InsertHelpImageDivider(sBodyText)


        sImageName = sImagePath & "articles/custompapersizes/printscreenafter.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "AO Paper Size")
        InsertHelpImageDivider(sBodyText)


        ' Notes use the HTML variant of the note helper, which is the variant the next note needs
        ' for its embedded span markup.
        InsertHelpNoteHTML("Maximum paper length possible will vary from driver to driver. You may have to experiment with various paper lengths to optimize printing.  Printing width will be determined by the printer or plotter that you are using.", sBodyText)


        ' The doubled quotes are Visual Basic's escape for a literal quote character, so the
        ' helper receives class="txt-dkbluebold" inside the span.
        InsertHelpNoteHTML("Microsoft Print to PDF ships with Windows 11.  However, it may not allow larger paper sizes.  You may need to install another PDF driver to create PDFs in large format for plotters or projector printing.  See our article on <span class=""txt-dkbluebold"">INSTALLING A PDF DRIVER</span> for additional details.", sBodyText)

        ' This article introduces its steps with an H3, while the other articles mark their
        ' sections with H2.
        InsertHelpH3("To set custom paper sizes:", sBodyText)

        ' Opens the numbered list. All twelve steps below must stay between this call and
        ' EndNumberedListRowHTML, and the list is closed before the step screenshots begin. Every
        ' numbered-list opener in this module passes True.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)
        ' The $ prefix makes these interpolated strings, but none contains a placeholder, so each
        ' evaluates to exactly its literal text.
        AppendNumberedListItemHTML($"Choose Devices and Printers from the Control Panel.", sBodyText)
        AppendNumberedListItemHTML($"Choose Printers and Scanners on the Bluetooth and Devices screen.", sBodyText)
        AppendNumberedListItemHTML($"Scroll down to Related Settings and choose Print server properties.", sBodyText)
        AppendNumberedListItemHTML($"Once the Print Server Properties screen appears, click the Drivers tab.", sBodyText)
        AppendNumberedListItemHTML($"Select the desired printer driver or PDF writer.", sBodyText)
        AppendNumberedListItemHTML($"Click the Forms tab and check the Create a new form check box.", sBodyText)
        AppendNumberedListItemHTML($"Enter a form name for your new paper size.  Be certain to enter a name that is NOT already on your computer.", sBodyText)
        AppendNumberedListItemHTML($"Select the Units - Metric or English.", sBodyText)
        AppendNumberedListItemHTML($"Enter the Width and Height for the new paper size.", sBodyText)
        AppendNumberedListItemHTML($"Press the Save Form button.", sBodyText)
        AppendNumberedListItemHTML($"You can create as many sizes as you want.", sBodyText)
        AppendNumberedListItemHTML($"Close the screen when you are finished creating paper sizes.", sBodyText)
        EndNumberedListRowHTML(sBodyText)

        ' Screenshots custom1 to custom8 follow the list in step order, and each caption names the
        ' step it shows. There are eight images for twelve steps, so images and list items do not
        ' pair one-to-one.
        sImageName = sImagePath & "articles/custompapersizes/custom1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Control Panel - Devices and Printers")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Bluetooth and Devices")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print Server Properties")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Printer Driver")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Create New Form")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Enter Form Name")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom7.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Set Units and Paper Width and Height")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/custompapersizes/custom8.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save Form")

    End Sub

    ''' <summary>
    ''' Produces the printing-to-PDF walkthrough as eight short bullet blocks, each opened and
    ''' closed around its bullets. The screenshot that illustrates each block is placed after it.
    ''' This keeps every screenshot outside a list, directly below the instructions it shows.
    ''' </summary>
    Friend Sub PrintingPDFArticle(ByRef sBodyText As String)

        InsertHelpH1("Printing to PDF", sBodyText)

        InsertHelpH2("Introduction", sBodyText)

        ' The two spans use the doubled-quote escape so the class attribute arrives quoted. The
        ' article titles they contain are plain styled text, not links to the other methods here.
        InsertHelpRow("This tutorial will illustrate using the PDF writer to print patterns to PDF from any Thimbleworks program.  Also, see our article on <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> and <span class=""txt-dkbluebold"">INSTALLING A PDF DRIVER</span> for additional details.", sBodyText)

        InsertHelpH2("Printing Patterns from Thimbleworks Programs", sBodyText)

        ' The first block has five bullets; every later block is opened and closed the same way
        ' around one to five bullets.
        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' GetArrowColor is evaluated once per bullet, so each item receives whatever it yields at
        ' that moment rather than one value fetched for the whole list.
        AppendBulletItemHTMLArrow(GetArrowColor, $"To print your patterns using the PDF writer, create your patterns as desired.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">PRINT OR PRINT PATTERNS</span> button in your software to go to the Print screen.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"The Printer Properties screen should appears.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Select CutePDF from the drop-down list of printer names.", sBodyText)
        ' The entire bullet text is wrapped in a span with a different class from the other
        ' bullets, so this warning is styled apart from its neighbours.
        AppendBulletItemHTMLArrow(GetArrowColor, "<span class=""txt-dkredbold"">DO NOT check the Print to File box.</span>", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' This article builds its paths with backslashes after the base, for example
        ' "C:\App\Help\Images\articles\PDF\printerdriver.png".
        sImageName = sImagePath & "articles\PDF\printerdriver.png"
        ' An empty caption is passed for these step screenshots. Only the last two images in this
        ' article, savedfolder and PDFAdobe, carry captions.
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        ' A one-bullet list is still opened and closed as a full list row, keeping the formatting
        ' consistent with the longer blocks.
        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">PROPERTIES</span> button.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\printproperties.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">ADVANCED</span> button.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\printadvanced.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Select the desired paper size from drop-down box.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"If you do not see the paper size you want, you may need to create a custom paper size.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\papersize.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Press OK.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Once on the print screen, you will see the paper grid with your patterns laid out on it.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Select and move the patterns around as desired to maximize paper usage.  Use the Rotate and Flip buttons, as needed.", sBodyText)
        ' Quoted span markup appears only in some bullets. The others are plain interpolated
        ' literals with no placeholders.
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">UPDATE PREVIEW</span> button, if necessary, to remove any empty columns to the right of the patterns.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, "Press the <span class=""txt-dkbluebold"">PRINT</span> button when satisfied with the layout of your patterns.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\printscreen.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Press Yes to start printing.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\startprint.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"The CutePDF Save As screen will appear.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Enter a name for the PDF file and select the location to save the file and press Save.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\PDFSave.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "")
        InsertHelpImageDivider(sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"CutePDF will create the PDF file in the location you specified.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Browse to the location in File Explorer and double click on the PDF file to open it in Acrobat Reader.", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"You can also save the file to an external drive if printing from a different computer or to take to a printing service.", sBodyText)
        EndBulletListRowHTML(sBodyText)

        sImageName = sImagePath & "articles\PDF\savedfolder.png"
        ' The closing pair of images carries captions because no bullet block follows to describe
        ' them.
        PlaceArticleImageBelow(sBodyText, sImageName, "Finding the File")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles\PDF\PDFAdobe.png"
        ' The final image has no divider after it, matching the end of the other articles that use
        ' dividers.
        PlaceArticleImageBelow(sBodyText, sImageName, "Patterns opened Adobe Reader")

    End Sub

    ''' <summary>
    ''' Produces the PDF-driver article: title, six background paragraphs, four notes, a five-step
    ''' numbered list, then five captioned screenshots. No bullet lists are used here. All list
    ''' items sit inside one numbered-list pair.
    ''' </summary>
    Friend Sub PDFDriversArticle(ByRef sBodyText As String)

        InsertHelpH1("Installing a PDF Driver", sBodyText)

        InsertHelpH2("Introduction", sBodyText)

        InsertHelpRow("PDF stands for Portable Document Format.  It is a file format that was created to represent documents independent of specific application software and operating systems such as Windows or Mac.  Each PDF file contains all the information needed to display the document as it looked when it was created by the application.  all the graphics, fonts, font properties, text, and layout are included in the PDF file.", sBodyText)

        InsertHelpRow("The beauty of the PDF format is that it can be opened on virtually any device including computers running the Windows, Mac or Linux operating systems, iPad or Android tablets, and smart phones.  The PDF document retains the exact layout and scale of all the objects in the document just as they were when originally created.  PDF printing allows you to preview the print document before sending it to your printer as well as take the PDF file to another location for printing to a larger device.", sBodyText)

        InsertHelpRow("The PDF format is perfect for printing sewing patterns to their exact dimensions.  It also makes it possible to create sewing patterns and tile them across multiple pages such that they can be pieced together after printing to create the full size sewing pattern.  Printing to PDF also allows you to preview your patterns before sending them to your printer.", sBodyText)

        InsertHelpRow("Patterns printed to the PDF format can also be used in projector printing.  PDF files for projector printing are typically AO size - approximately 33.1 x 46.8 inches or 841 x 1189 mm.  Recommended sizes may vary by projector.  Likely a paper size of 36 X 48 inches (915 X 1220 mm) will work.  Check with the company that makes your projector.", sBodyText)

        InsertHelpRow("Many programs such as Illustrator, PhotoShop, Corel Draw, Word, Word Perfect, etc. have the capability to export directly to PDF.  For programs such as Cameo or Cameo that do not have direct export to PDF, there is a very simple solution for creating PDF files.   There are numerous free PDF writers available via the internet that will allow you to print patterns to the PDF format.  The one we recommend for Thimbleworks programs is CutePDF.", sBodyText)

        InsertHelpRow("This tutorial will illustrate downloading and installing a PDF writer and for print patterns to PDF from any Thimbleworks program  See our articles on <span class=""txt-dkbluebold"">PRINTING TO PDF</span> and <span class=""txt-dkbluebold"">CUSTOM PAPER SIZES</span> for additional details.", sBodyText)

        ' Four notes come before the numbered steps, two under the introduction and two under the
        ' download heading. Each uses the HTML note helper, though none contains markup.
        InsertHelpNoteHTML($"Microsoft Print to PDF ships with Windows 11.  However, it may not allow larger paper sizes.  You may need to install another PDF driver such as CutePDF shown here to create PDFs in large format for plotters or projector printing.", sBodyText)

        InsertHelpNoteHTML($"Terminology and steps may vary among the various versions of Windows and the web browser you use.", sBodyText)

        InsertHelpH2("Download and Install the PDF Writer", sBodyText)

        InsertHelpNoteHTML($"CutePDF is NOT a Thimbleworks program.", sBodyText)
        InsertHelpNoteHTML($"We cannot provide technical support for CutePDF.", sBodyText)

        ' Opens the only list in this article. The five steps must remain between this call and
        ' EndNumberedListRowHTML.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        ' This item is not interpolated because it contains escaped quotes for the span's class
        ' attribute rather than placeholders.
        AppendNumberedListItemHTML("Go to <span class=""txt-dkbluebold"">http://www.cutepdf.com</span> to download the free CutePDF setup file.", sBodyText)
        AppendNumberedListItemHTML($"Save the cutePDF.exe file to your Downloads folder.", sBodyText)
        AppendNumberedListItemHTML($"Browse to your Downloads folder in Windows Explorer and double click on the file to run the installation.", sBodyText)
        AppendNumberedListItemHTML($"Follow the prompts to complete the installation.", sBodyText)
        AppendNumberedListItemHTML($"The CutePDF driver will now appear in your list of Devices and Printers.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Unlike the other articles, these five screenshots are placed one after another with no
        ' InsertHelpImageDivider between them.
        sImageName = sImagePath & "articles\PDFDriver\CutePDF1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Download Free CutePDF Writer")

        sImageName = sImagePath & "articles\PDFDriver\CutePDF2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save file in Firefox")

        sImageName = sImagePath & "articles\PDFDriver\CutePDF3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Save to Downloads Folder")

        ' This image keeps the same folder but has a descriptive file name rather than the
        ' numbered sequence of its neighbours.
        sImageName = sImagePath & "articles\PDFDriver\browserinstallers.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Where to Find Install File")

        sImageName = sImagePath & "articles\PDFDriver\CutePDF5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "CutePDF in Devices and Printers")

    End Sub

    ''' <summary>
    ''' Produces the projector article: intro and three notes, one image, two short reference lists
    ''' each followed by a divider, an eight-step numbered list, then six step screenshots. Paths
    ''' use forward slashes, like the custom-paper-size article.
    ''' </summary>
    Friend Sub ProjectorPrintingArticle(ByRef sBodyText As String)

        InsertHelpH1("Projector Printing Your Patterns", sBodyText)

        InsertHelpRow("Projecting digital sewing patterns directly onto fabric is the latest trend in our sewing world.  Projecting your patterns directly onto the fabric will save you time and paper.  In general, patterns created in Thimbleworks programs are already compatible with projector printing.  They just need to be printed to a PDF driver instead of a printer.  This article provides general information, tips, and resources on projector printing patterns.", sBodyText)

        ' The three notes appear before any image, so all caveats come ahead of the illustrations.
        InsertHelpNoteHTML($"Please note, not all projectors can read all PDF files.  You will need to consult the documentation for your projector for calibration and file format compatibility.", sBodyText)

        InsertHelpNoteHTML($"Large format paper sizes for projector printing can be created in the Windows Print Server Properties.  PDF files for projector printing are typically AO size - approximately 33.1 x 46.8 inches (841 x 1189 mm).  Recommended sizes may vary by projector.  Likely a paper size of 36 X 48 inches (915 X 1220 mm) will work.  Check with the company that makes your projector for additional details.  The goal is to create a paper size large enough that all patterns will fit inside the paper grid and not cross pages.", sBodyText)

        InsertHelpNoteHTML($"Microsoft Print to PDF ships with Windows 11, but it does not allow larger paper sizes.  You will need to install another PDF driver, such as CutePDF, to create PDFs in large format for plotters or projector printing.", sBodyText)

        ' The only image before the reference lists. Its divider separates it from the "Additional
        ' Articles" heading.
        sImageName = sImagePath & "articles/Projector/projectors.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Projector Printing")
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Additional Articles", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' These bullets are plain titles only. Nothing here calls or links to the methods in this
        ' module that build those articles.
        AppendBulletItemHTMLArrow(GetArrowColor, $"Installing a PDF Driver", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Custom Paper Sizes", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Printing to PDF", sBodyText)

        EndBulletListRowHTML(sBodyText)

        ' Here a divider follows a list instead of an image, separating the two reference sections
        ' from each other and from the steps below.
        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Additional Resources", sBodyText)

        CreateBulletListRowHTML(sColSpan, sBodyText)

        ' Resource names are passed as plain text. No markup or address is attached to them.
        AppendBulletItemHTMLArrow(GetArrowColor, $"ProjectorSewing.com", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Projector Sewing Facebook Groups", sBodyText)
        AppendBulletItemHTMLArrow(GetArrowColor, $"Projector Sewing on the Craft Weekly blog", sBodyText)

        EndBulletListRowHTML(sBodyText)

        InsertHelpImageDivider(sBodyText)

        InsertHelpH2("Projecting Printing Patterns from Thimbleworks Programs", sBodyText)

        ' All eight steps must stay between this call and the EndNumberedListRowHTML that follows
        ' them, before any screenshot is placed.
        CreateNumberedListRowHTML(True, sColSpan, sBodyText)

        AppendNumberedListItemHTML($"Daft your patterns as desired in any Thimbleworks program.", sBodyText)
        AppendNumberedListItemHTML($"Before prining your patterns to the PDF file, add a calibration square to the patterns.  Cameo programs can automatically add a calibration square.  For Cameo, use the Rectangle tool to draw a square the desired size.", sBodyText)
        AppendNumberedListItemHTML($"Choose to print your patterns as you normally would choosing a PDF driver as your printer.", sBodyText)
        AppendNumberedListItemHTML($"Set the paper size to a large format page size such as AO to allow all the patterns to fit inside the page grid.", sBodyText)
        AppendNumberedListItemHTML($"Position your patterns on the page inside the page grid.  Rotate or flip patterns as needed.", sBodyText)
        AppendNumberedListItemHTML($"Choose the Bold line width and set All to Black to make it easier to see the patterns when projected.", sBodyText)
        AppendNumberedListItemHTML($"Press the Print button. The program will display the number of pages to print and the page size.", sBodyText)
        AppendNumberedListItemHTML($" will display a dialog box to name the PDF file.  Enter a name for your file, browse to the location to save it and press Save to create the file.", sBodyText)

        EndNumberedListRowHTML(sBodyText)

        ' Images image1 to image6 follow the steps in order. Each has a divider except the last,
        ' which ends the article without one.
        sImageName = sImagePath & "articles/Projector/image1.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select PDF driver")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/Projector/image2.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Select Page Size")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/Projector/image3.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Thimbleworks Print Screen Before")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/Projector/image4.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Thimbleworks Print Screen After")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/Projector/image5.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "Print to PDF")
        InsertHelpImageDivider(sBodyText)

        sImageName = sImagePath & "articles/Projector/image6.png"
        PlaceArticleImageBelow(sBodyText, sImageName, "PDF file open in Adobe Reader")

    End Sub

End Module
